Imports System.Reflection
Imports System.Text
Imports ApacheLogAnalyzer

''' <summary>
''' Tests MainForm end to end through FormDriver, always on its shared single-threaded UI thread:
''' they choose or drop log files, wait for the background analysis, then read the labels, the
''' DataTables bound to the grids, the message box captions, the exported CSV and the clipboard.
''' Results are read only after WaitForAnalysis, because the worker binds them on completion.
''' LongLog is written once per run and shared, so every test that needs an analysis still running
''' when it acts uses the same 100000-line file.
''' </summary>
Public Class MainFormTests
    ''' <summary>
    ''' A combined-format line with referrer and agent; its 2048 bytes show as 2048 / 1024 = "2.00
    ''' КБ".
    ''' </summary>
    Private Const CombinedLine As String = "203.0.113.5 - - [10/Oct/2023:13:55:36 +0300] ""GET /shop/item?id=7 HTTP/1.1"" 200 2048 ""https://search.example/q"" ""Mozilla/5.0 (X11) Gecko/20100101 Firefox/118.0"""
    ''' <summary>
    ''' A common-format line whose size is "-", which counts as 0 bytes.
    ''' </summary>
    Private Const CommonLine As String = "198.51.100.7 - bob [11/Oct/2023:08:05:00 +0300] ""POST /login HTTP/1.1"" 302 -"

    ''' <summary>A log long enough that its analysis is still running when the test acts.</summary>
    Private Shared ReadOnly LongLog As New Lazy(Of String)(
        Function() FormDriver.WriteLog(String.Concat(Enumerable.Repeat(CombinedLine & vbLf, 100000)), name:="long.log"))

    <Fact>
    Public Sub ChoosingFilesShowsThemAndStartsTheAnalysis()
        ' Together with the second file this gives 4 lines: 3 parse, "garbage" fails, 2 distinct
        ' IPs, and 2048 + 2048 + 0 = 4096 bytes, shown as "4.00 КБ".
        Dim first As String = FormDriver.WriteLog(CombinedLine & vbLf & CombinedLine & vbLf)
        ' The second file is in code page 1251, and its request names a Cyrillic path.
        Dim second As String = FormDriver.WriteLog(CommonLine.Replace("/login", "/вход") & vbLf & "garbage" & vbLf, Encoding.GetEncoding(1251), "other.log")
        FormDriver.Run(
            Sub(driver)
                ' ChooseFiles types both quoted paths into the open dialog, and the chosen files
                ' start the analysis without a click on the start button.
                driver.ChooseFiles(first, second)
                driver.WaitForAnalysis()

                ' More than one file shows as a count and the names joined with "; ".
                Assert.Equal("2 файлов: access.log; other.log", driver.Text("fileTextBox"))
                Assert.Equal("Формат: Смешанные форматы (75%)", driver.Text("detectedLabel"))
                ' 4 total, 3 parsed, 1 error, and the period runs from the first file's time to
                ' the second's.
                Assert.Equal({"4", "3", "1", "2", "4.00 КБ", "10.10 13:55 — 11.10 08:05"},
                             {"totalValueLabel", "parsedValueLabel", "errorsValueLabel", "uniqueIpValueLabel", "trafficValueLabel", "periodValueLabel"}.Select(Function(name) driver.Text(name)))
                ' The share is 3 / 4 = 75.00%, written with the invariant culture that FormDriver
                ' sets.
                Assert.Equal("Готово: разобрано 3 из 4 строк (75.00%). Файлов: 2.", driver.Text("statusLabel"))
                Assert.True(driver.Find(Of Button)("exportButton").Enabled)
                ' Every one of the 17 tables is bound, and the failure names its file.
                For Each grid As DataGridView In driver.Find(Of TabControl)("resultsTabs").TabPages.Cast(Of TabPage)().Select(Function(page) page.Controls(0))
                    ' Each tab holds its grid as its first control, so all 17 must have a
                    ' DataTable after the run.
                    Assert.IsType(Of DataTable)(grid.DataSource)
                Next
                Dim failure As DataRow = DirectCast(driver.Grid("errorsGrid").DataSource, DataTable).Rows(0)
                ' The failing line is number 4, counted across both files (2 + 2), and its reason
                ' is prefixed with the file it came from.
                Assert.Equal({"4", "other.log: Слишком мало полей", "garbage"}, failure.ItemArray.Select(Function(value) value.ToString()))
                ' The request path must come through the 1251 decoding as Cyrillic text.
                Assert.Contains("/вход", DirectCast(driver.Grid("urlsGrid").DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(row) row(0).ToString()))
            End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingOnlyMissingFilesSaysSoAndStartsNothing()
        FormDriver.Run(
            Sub(driver)
                ' Only a missing path is dropped, so no file is left to analyse.
                driver.Drop(Path.Combine(Path.GetTempPath(), "missing-" & Guid.NewGuid().ToString("N") & ".log"))

                Assert.Equal({"Файлы не найдены"}, driver.Messages)
                Assert.False(driver.Worker.IsBusy)
                ' The text box keeps its placeholder, since nothing was accepted.
                Assert.Equal("Файлы логов не выбраны", driver.Text("fileTextBox"))
            End Sub)
    End Sub

    <Fact>
    Public Sub DroppedFilesAreAnalysedAndRefusedWhileAnAnalysisRuns()
        FormDriver.Run(
            Sub(driver)
                ' The first drop is accepted with Copy and starts the long analysis, which is
                ' still running when the next drop comes.
                Assert.Equal(DragDropEffects.Copy, driver.Drop(LongLog.Value))
                Assert.True(driver.Worker.IsBusy)
                Assert.Equal(LongLog.Value, driver.Text("fileTextBox"))

                ' While the worker is busy the drag is refused at DragEnter with None, so
                ' OnDragDrop is never raised and the text box keeps the first file.
                Assert.Equal(DragDropEffects.None, driver.Drop(FormDriver.WriteLog(CommonLine)))
                Assert.Equal(LongLog.Value, driver.Text("fileTextBox"))
            End Sub)
    End Sub

    <Fact>
    Public Sub AnalyseRunsAgainOnTheChosenFilesAndStopsWhenOneIsGone()
        Dim logFile As String = FormDriver.WriteLog(CombinedLine & vbLf)
        FormDriver.Run(
            Sub(driver)
                driver.ChooseFiles(logFile)
                driver.WaitForAnalysis()
                ' The line is appended after the first run, so only a fresh read of the file can
                ' give the new count.
                File.AppendAllText(logFile, CommonLine & vbLf)

                driver.Click("startButton")
                driver.WaitForAnalysis()
                ' One combined line plus the appended common line gives 2.
                Assert.Equal("2", driver.Text("totalValueLabel"))

                File.Delete(logFile)
                driver.Click("startButton")
                ' Once the remembered file is deleted, the start button reports it and the worker
                ' stays idle.
                Assert.Equal({"Файл не найден"}, driver.Messages)
                Assert.False(driver.Worker.IsBusy)
            End Sub)
    End Sub

    <Fact>
    Public Sub StopCancelsTheRunningAnalysisAndBindsNothing()
        FormDriver.Run(
            Sub(driver)
                driver.ChooseFiles(LongLog.Value)
                ' Cancel is clicked straight after choosing, while the long log is still being
                ' read; WaitForAnalysis then waits for the completion event.
                driver.Click("cancelAnalysisButton")
                driver.WaitForAnalysis()

                Assert.Equal("Остановлено", driver.Text("progressLabel"))
                Assert.Equal("Анализ остановлен пользователем.", driver.Text("statusLabel"))
                ' A cancelled run binds no results, so the labels keep their dash and export stays
                ' off.
                Assert.Equal("—", driver.Text("totalValueLabel"))
                Assert.Null(driver.Grid("summaryGrid").DataSource)
                Assert.False(driver.Find(Of Button)("exportButton").Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub TabsOpenedAfterTheAnalysisKeepTheirCaptionsAndFormats()
        FormDriver.Run(
            Sub(driver)
                driver.ChooseFiles(FormDriver.WriteLog(CombinedLine & vbLf))
                driver.WaitForAnalysis()
                ' The ips tab is shown only after the run, so its grid is set up late and must
                ' still get its captions and formats.
                driver.ShowTab("ipsTab")

                Dim grid As DataGridView = driver.Grid("ipsGrid")
                Assert.Equal({"IP-адрес", "Запросы", "Доля, %", "Отдано данных"}, grid.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.HeaderText))
                ' Counts use N0, and the share uses N4, four decimals.
                Assert.Equal("N0", grid.Columns(1).DefaultCellStyle.Format)
                Assert.Equal("N4", grid.Columns(2).DefaultCellStyle.Format)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExportWritesTheCurrentTabAsShown()
        Dim target As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".csv")
        ' The agent now holds backslash-escaped quotes, which the parser turns into plain quote
        ' marks.
        Dim quotedAgentLine As String = CombinedLine.Replace("(X11)", "\""X11\""")
        FormDriver.Run(
            Sub(driver)
                driver.ChooseFiles(FormDriver.WriteLog(quotedAgentLine & vbLf))
                driver.WaitForAnalysis()
                driver.ShowTab("userAgentsTab")

                ' Set before the click, so the watcher types this path into the save dialog the
                ' export opens.
                driver.DialogFileNames = target
                driver.Click("exportButton")

                Dim bytes As Byte() = File.ReadAllBytes(target)
                ' The file starts with the UTF-8 byte order mark EF BB BF.
                Assert.Equal({&HEF, &HBB, &HBF}, bytes.Take(3).Select(Function(b) CInt(b)))
                ' Every field is quoted and separated by semicolons, inner quotes are doubled, and
                ' the share and size are written as the grid shows them.
                Assert.Equal({"""User-Agent"";""Запросы"";""Доля, %"";""Отдано данных""",
                              """Mozilla/5.0 """"X11"""" Gecko/20100101 Firefox/118.0"";""1"";""100.0000"";""2.00 КБ"""},
                             File.ReadAllLines(target, Encoding.UTF8))
            End Sub)
    End Sub

    <Fact>
    Public Sub ExportOfATabWithNoDataSaysSo()
        FormDriver.Run(
            Sub(driver)
                ' The handler is called by reflection, since the export button stays disabled
                ' until an analysis has run.
                GetType(MainForm).GetMethod("ExportClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(driver.Form, {Nothing, EventArgs.Empty})
                driver.Pump()

                Assert.Equal({"Экспорт CSV"}, driver.Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub GridCopiesTheCellTheRowOrTheColumn()
        FormDriver.Run(
            Sub(driver)
                driver.ChooseFiles(FormDriver.WriteLog(CombinedLine & vbLf & CommonLine & vbLf))
                driver.WaitForAnalysis()
                Dim grid As DataGridView = driver.Grid("ipsGrid")
                driver.ShowTab("ipsTab")
                ' A right mouse down on column 3 of row 1 makes that cell current before the menu
                ' opens.
                driver.RaiseProtected("OnCellMouseDown", New DataGridViewCellMouseEventArgs(3, 1, 5, 5, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)), grid)
                Dim menu As ContextMenuStrip = grid.ContextMenuStrip
                ' The right click ends in the context-menu message, which opens the grid's menu.
                Dim contextMessage As Message = Message.Create(grid.Handle, &H7B, grid.Handle, New IntPtr(-1))
                ' WndProc is protected, so it is reached by reflection.
                GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {contextMessage})
                driver.Pump()

                Dim copied As Func(Of String, String) =
                    Function(itemName)
                        ' Each menu item replaces the clipboard text, which is read right after
                        ' the click.
                        menu.Items(itemName).PerformClick()
                        Return Clipboard.GetText()
                    End Function
                Assert.Equal("2.00 КБ", copied("copyCellMenuItem"))
                Assert.Equal(String.Join(vbTab, "203.0.113.5", "1", "50.0000", "2.00 КБ"), copied("copyRowMenuItem"))
                ' The copied column starts with the header, then every row: "-" gives 0.00 Б and
                ' 2048 gives 2.00 КБ.
                Assert.Equal(String.Join(Environment.NewLine, "Отдано данных", "0.00 Б", "2.00 КБ"), copied("copyColumnMenuItem"))
                menu.Close()

                grid.CurrentCell = grid.Rows(0).Cells(0)
                ' Ctrl+C copies the current cell, here row 0, column 0.
                driver.RaiseProtected("OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.C), grid)
                Assert.Equal("198.51.100.7", Clipboard.GetText())
            End Sub)
    End Sub

    <Fact>
    Public Sub SizesShowAsTextStayNumericAndTheTooltipGivesTheExactCount()
        FormDriver.Run(
            Sub(driver)
                ' 1536000 bytes is 1536000 / 1048576 ≈ 1.4648, shown as "1.46 МБ".
                driver.ChooseFiles(FormDriver.WriteLog(CombinedLine.Replace(" 2048 ", " 1536000 ") & vbLf))
                driver.WaitForAnalysis()
                Dim grid As DataGridView = driver.Grid("methodsGrid")

                ' The cell keeps the Long value, and only its formatted value is text.
                Assert.Equal(1536000L, grid.Rows(0).Cells(3).Value)
                Assert.Equal("1.46 МБ", grid.Rows(0).Cells(3).FormattedValue)
                ' The tooltip request is built with its non-public constructor, then answered by
                ' the grid's own handler.
                Dim tooltip As DataGridViewCellToolTipTextNeededEventArgs = DirectCast(Activator.CreateInstance(
                    GetType(DataGridViewCellToolTipTextNeededEventArgs), BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Object() {Nothing, 0, 3}, Nothing), DataGridViewCellToolTipTextNeededEventArgs)
                driver.RaiseProtected("OnCellToolTipTextNeeded", tooltip, grid)
                ' The tooltip gives the exact count, with invariant digit grouping.
                Assert.Equal("1,536,000 байт", tooltip.ToolTipText)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClosingDuringAnAnalysisAsksAndNoKeepsTheWindowOpen()
        FormDriver.Run(
            Sub(driver)
                driver.ChooseFiles(LongLog.Value)
                ' The watcher answers the close question with this button while Close waits on it.
                driver.Answer = DialogResult.No
                driver.Form.Close()
                ' With No the close is cancelled, and the window and the worker both keep going.
                Assert.True(driver.Form.Visible)
                Assert.True(driver.Worker.IsBusy)

                driver.Answer = DialogResult.Yes
                driver.Form.Close()
                ' With Yes the window closes while the worker is still finishing, so the test
                ' waits for it before the driver is disposed.
                Assert.False(driver.Form.Visible)
                driver.WaitForAnalysis()
                Assert.Equal({"Закрытие программы", "Закрытие программы"}, driver.Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub HeaderLinksThatCannotOpenTheirPageSaySo()
        ' With no program on the path to open a web page, every link shows why it failed.
        Dim savedPath As String = Environment.GetEnvironmentVariable("PATH")
        ' PATH points only to the temporary folder, so no program there can open a page.
        Environment.SetEnvironmentVariable("PATH", Path.GetTempPath())
        Try
            FormDriver.Run(
                Sub(driver)
                    For Each link As LinkLabel In driver.Find(Of FlowLayoutPanel)("linksPanel").Controls
                        ' Each link's click handler is raised directly with its first link.
                        driver.RaiseProtected("OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)), link)
                    Next
                    ' Six links, each showing an "Ошибка" box.
                    Assert.Equal(Enumerable.Repeat("Ошибка", 6), driver.Messages)
                End Sub)
        Finally
            ' PATH is restored even if the test fails, since it is shared by the whole process.
            Environment.SetEnvironmentVariable("PATH", savedPath)
        End Try
    End Sub
End Class
