' Fills the result tabs and summary labels from a finished analysis, styles each grid's columns,
' and handles copying, CSV export, file drag-and-drop and closing while the background worker
' runs. BindResults hands each named DataTable to BindGrid, which finds the grid with the same key
' in the shared grids collection; ResetUiForAnalysis empties those grids and labels again. The
' formatting and tooltip handlers turn raw BytesSent numbers into readable text only when cells
' are shown, so the stored values stay numeric. Copy and export read FormattedValue, so clipboard
' text and CSV match what the grid displays. Plain data holders for parsed entries, counters,
' parse errors and format detection follow.
Imports System.ComponentModel
Imports System.Globalization
Imports System.IO
Imports System.Text

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub BindResults(output As AnalysisOutput)
        Dim results As AnalysisResults = output.Results

        ' The same string is used as the table name and as the grid key, so every key listed here
        ' must exist in grids, because BindGrid indexes it directly.
        BindGrid("summary", output.Tables("summary"))
        BindGrid("urls", output.Tables("urls"))
        BindGrid("endpoints", output.Tables("endpoints"))
        BindGrid("domains", output.Tables("domains"))
        BindGrid("ips", output.Tables("ips"))
        BindGrid("statuses", output.Tables("statuses"))
        BindGrid("status_classes", output.Tables("status_classes"))
        BindGrid("methods", output.Tables("methods"))
        BindGrid("hosts", output.Tables("hosts"))
        BindGrid("user_agents", output.Tables("user_agents"))
        BindGrid("agents", output.Tables("agents"))
        BindGrid("referrers", output.Tables("referrers"))
        BindGrid("days", output.Tables("days"))
        BindGrid("hours", output.Tables("hours"))
        BindGrid("formats", output.Tables("formats"))
        BindGrid("extra_fields", output.Tables("extra_fields"))
        BindGrid("errors", output.Tables("errors"))

        ' "N0" with the current culture adds group separators and no decimals, so 1234567 shows as
        ' "1,234,567" under an English culture or with spaces under a Russian one.
        totalValueLabel.Text = results.TotalLines.ToString("N0", CultureInfo.CurrentCulture)
        parsedValueLabel.Text = results.ParsedLines.ToString("N0", CultureInfo.CurrentCulture)
        errorsValueLabel.Text = results.FailedLines.ToString("N0", CultureInfo.CurrentCulture)
        uniqueIpValueLabel.Text = results.IpAddresses.Count.ToString("N0", CultureInfo.CurrentCulture)
        trafficValueLabel.Text = AnalysisResults.HumanizeBytes(results.TotalBytesSent)

        ' The period is shown only when both ends are known; one known timestamp alone still gives
        ' the fallback text. The "dd.MM HH:mm" pattern has no year, so a range crossing New Year
        ' reads like "31.12 23:50 — 01.01 00:10".
        If results.FirstTimestamp.HasValue AndAlso results.LastTimestamp.HasValue Then
            periodValueLabel.Text = results.FirstTimestamp.Value.ToString("dd.MM HH:mm") &
                                    " — " &
                                    results.LastTimestamp.Value.ToString("dd.MM HH:mm")
        Else
            periodValueLabel.Text = "Дата не определена"
        End If
    End Sub

    Private Sub BindGrid(key As String, table As DataTable)
        Dim grid As DataGridView = grids(key)
        ' Under Mono a grid on a tab page not shown yet has no handle, and binds again when its tab
        ' is first shown, dropping the captions and formats set below. Its handle is made first.
        Dim gridHandle As IntPtr = grid.Handle
        ' With the grid's default automatic column generation, binding creates one column per
        ' DataColumn and sets its DataPropertyName to the column name, which the checks below rely
        ' on.
        grid.DataSource = table
        For Each column As DataGridViewColumn In grid.Columns
            ' Automatic sorting orders rows by the underlying cell value, so the BytesSent column
            ' still sorts by byte count even though its text is humanized.
            column.MinimumWidth = 70
            column.SortMode = DataGridViewColumnSortMode.Automatic

            Dim sourceColumn As DataColumn = Nothing
            ' A header is replaced only by a non-blank DataColumn.Caption; otherwise it keeps the
            ' generated header, which is the column name.
            If Not String.IsNullOrEmpty(column.DataPropertyName) AndAlso table.Columns.Contains(column.DataPropertyName) Then
                sourceColumn = table.Columns(column.DataPropertyName)
                If Not String.IsNullOrWhiteSpace(sourceColumn.Caption) Then
                    column.HeaderText = sourceColumn.Caption
                End If
            End If

            ' FillWeight only matters for columns that size in Fill mode, where width is shared in
            ' proportion: a count column at 24 beside one text column at 100 gets about 24/124,
            ' roughly 19%, of the fill width.
            If column.DataPropertyName = "RequestCount" OrElse column.DataPropertyName = "LineNumber" Then
                column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                column.DefaultCellStyle.Format = "N0"
                column.FillWeight = 24
            ElseIf column.DataPropertyName = "BytesSent" Then
                ' Показываем человеческое представление, но сохраняем исходное число для сортировки.
                column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' No Format string is set here, because the cell text for this column is produced
                ' in GridCellFormatting.
                column.FillWeight = 32
            ElseIf column.DataPropertyName = "SharePercent" Then
                column.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' "N4" always shows four decimals, so a share of 12.5 is displayed as 12.5000,
                ' with the culture's decimal separator.
                column.DefaultCellStyle.Format = "N4"
                column.FillWeight = 22
            Else
                column.FillWeight = 100
            End If
        Next

        ' These run after the loop and overwrite weights by column position rather than by name.
        ' The Count checks keep index access in range for tables with fewer columns. In the
        ' summary, for example, the value column gets 100/142, about 70%, of the pair's width.
        If key = "summary" AndAlso grid.Columns.Count >= 2 Then
            grid.Columns(0).FillWeight = 42 ' Показатель
            grid.Columns(1).FillWeight = 100 ' Значение — получает основное место
        ElseIf key = "errors" AndAlso grid.Columns.Count >= 3 Then
            grid.Columns(0).FillWeight = 18
            grid.Columns(1).FillWeight = 50
            grid.Columns(2).FillWeight = 180
        ElseIf key = "user_agents" AndAlso grid.Columns.Count > 0 Then
            grid.Columns(0).FillWeight = 260
        ElseIf (key = "urls" OrElse key = "endpoints") AndAlso grid.Columns.Count > 0 Then
            grid.Columns(0).FillWeight = 180
        End If
    End Sub

    ''' <summary>
    ''' Puts the form into its running state: stored results are dropped, browse, start and export
    ''' are disabled, cancel is enabled, and progress, status and summary labels return to their
    ''' placeholders.
    ''' </summary>
    Private Sub ResetUiForAnalysis()
        currentResults = Nothing
        browseButton.Enabled = False
        startButton.Enabled = False
        startButton.ForeColor = Color.White
        startButton.UseVisualStyleBackColor = False
        cancelAnalysisButton.Enabled = True
        exportButton.Enabled = False
        analysisProgressBar.Value = 0
        progressLabel.Text = "0%"
        detectedLabel.Text = "Формат: определение по образцу строк…"
        statusLabel.Text = "Определение кодировки и структуры выбранных файлов…"
        totalValueLabel.Text = "—"
        parsedValueLabel.Text = "—"
        errorsValueLabel.Text = "—"
        uniqueIpValueLabel.Text = "—"
        trafficValueLabel.Text = "—"
        periodValueLabel.Text = "—"
        ' DataSource is cleared first because Rows.Clear throws InvalidOperationException on a
        ' data-bound grid. Clearing the columns removes the generated ones, so the next BindGrid
        ' starts from a fresh set.
        For Each grid As DataGridView In grids.Values
            grid.DataSource = Nothing
            grid.Rows.Clear()
            grid.Columns.Clear()
        Next
    End Sub

    ''' <summary>
    ''' Acts only on data cells of BytesSent columns; header cells arrive with a negative index and
    ''' are skipped, as are null and DBNull values, which the grid then shows in its usual way.
    ''' </summary>
    Private Sub GridCellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
        Dim grid As DataGridView = TryCast(sender, DataGridView)
        If grid Is Nothing Then
            Return
        End If
        If e.ColumnIndex < 0 Then
            Return
        End If
        If e.RowIndex < 0 Then
            Return
        End If
        If grid.Columns(e.ColumnIndex).DataPropertyName <> "BytesSent" Then
            Return
        End If
        If e.Value Is Nothing Then
            Return
        End If
        If e.Value Is DBNull.Value Then
            Return
        End If

        ' Convert.ToInt64 accepts any numeric value or numeric string. Setting FormattingApplied
        ' stops the grid from applying its own formatting to the replaced text. When conversion
        ' throws, for example on non-numeric text or a value outside the Long range, the cell
        ' keeps its original value.
        Try
            e.Value = AnalysisResults.HumanizeBytes(Convert.ToInt64(e.Value, CultureInfo.InvariantCulture))
            e.FormattingApplied = True
        Catch

            ' Форматирование не должно завершать программу даже в редком некорректном объекте таблицы.

        End Try
    End Sub

    ''' <summary>
    ''' Complements GridCellFormatting by showing the exact count behind the humanized text. It
    ''' reads the cell's Value rather than FormattedValue, so it gets the raw number: 1536 becomes
    ''' "1,536 байт" under an English culture.
    ''' </summary>
    Private Sub GridCellToolTipTextNeeded(sender As Object, e As DataGridViewCellToolTipTextNeededEventArgs)
        Dim grid As DataGridView = TryCast(sender, DataGridView)
        If grid Is Nothing Then
            Return
        End If
        If e.ColumnIndex < 0 Then
            Return
        End If
        If e.RowIndex < 0 Then
            Return
        End If
        If grid.Columns(e.ColumnIndex).DataPropertyName <> "BytesSent" Then
            Return
        End If

        Dim rawValue As Object = grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
        If rawValue Is Nothing Then
            Return
        End If
        If rawValue Is DBNull.Value Then
            Return
        End If

        Try
            e.ToolTipText = Convert.ToInt64(rawValue, CultureInfo.InvariantCulture).ToString("N0", CultureInfo.CurrentCulture) &
                            " байт"
        Catch
            ' An empty tooltip text means no tooltip is shown for that cell.
            e.ToolTipText = String.Empty
        End Try
    End Sub

    ''' <summary>
    ''' Moves the current cell to the right-clicked cell, so the context menu copy commands act on
    ''' it rather than on the earlier selection. Clicks on headers, where an index is -1, are
    ''' ignored.
    ''' </summary>
    Private Sub GridCellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs)
        If e.Button = MouseButtons.Right AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            Dim grid As DataGridView = DirectCast(sender, DataGridView)
            grid.CurrentCell = grid.Rows(e.RowIndex).Cells(e.ColumnIndex)
            grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Enables the copy items only when the menu was opened over a grid that has a current cell,
    ''' and puts the column header into their captions.
    ''' </summary>
    Private Sub GridContextMenuOpening(sender As Object, e As CancelEventArgs)
        Dim grid As DataGridView = TryCast(gridContextMenu.SourceControl, DataGridView)
        Dim hasCell As Boolean = grid IsNot Nothing AndAlso grid.CurrentCell IsNot Nothing
        copyCellMenuItem.Enabled = hasCell
        copyRowMenuItem.Enabled = hasCell
        copyColumnMenuItem.Enabled = hasCell
        If hasCell Then
            copyCellMenuItem.Text = "Копировать значение: " & grid.Columns(grid.CurrentCell.ColumnIndex).HeaderText
            copyColumnMenuItem.Text = "Копировать весь столбец: " & grid.Columns(grid.CurrentCell.ColumnIndex).HeaderText
        Else
            copyCellMenuItem.Text = "Копировать значение ячейки"
            copyColumnMenuItem.Text = "Копировать весь столбец"
        End If
    End Sub

    ''' <summary>
    ''' Copies FormattedValue, so a BytesSent cell gives its humanized text rather than the raw byte
    ''' count.
    ''' </summary>
    Private Sub CopyCellClick(sender As Object, e As EventArgs)
        Dim grid As DataGridView = GetContextGrid()
        If grid Is Nothing Then
            Return
        End If
        If grid.CurrentCell Is Nothing Then
            Return
        End If
        TrySetClipboard(Convert.ToString(grid.CurrentCell.FormattedValue, CultureInfo.CurrentCulture))
    End Sub

    Private Sub CopyRowClick(sender As Object, e As EventArgs)
        Dim grid As DataGridView = GetContextGrid()
        If grid Is Nothing Then
            Return
        End If
        If grid.CurrentCell Is Nothing Then
            Return
        End If
        Dim values As New List(Of String)
        ' Only visible columns are taken, in the order of the Columns collection, and they are
        ' joined by tabs so the row pastes into a spreadsheet as separate cells.
        Dim row As DataGridViewRow = grid.Rows(grid.CurrentCell.RowIndex)
        For Each column As DataGridViewColumn In grid.Columns
            If column.Visible Then
                values.Add(Convert.ToString(row.Cells(column.Index).FormattedValue, CultureInfo.CurrentCulture))
            End If
        Next
        TrySetClipboard(String.Join(vbTab, values.ToArray()))
    End Sub

    Private Sub CopyColumnClick(sender As Object, e As EventArgs)
        Dim grid As DataGridView = GetContextGrid()
        If grid Is Nothing Then
            Return
        End If
        If grid.CurrentCell Is Nothing Then
            Return
        End If
        ' Produces the header line, then one line for every row except the new-row placeholder,
        ' always for the column of the current cell.
        Dim columnIndex As Integer = grid.CurrentCell.ColumnIndex
        Dim builder As New StringBuilder()
        builder.AppendLine(grid.Columns(columnIndex).HeaderText)
        For Each row As DataGridViewRow In grid.Rows
            If row.IsNewRow Then
                Continue For
            End If
            builder.AppendLine(Convert.ToString(row.Cells(columnIndex).FormattedValue, CultureInfo.CurrentCulture))
        Next
        ' Removes the line break left by the last AppendLine; a grid with no rows copies the
        ' header alone.
        TrySetClipboard(builder.ToString().TrimEnd(ControlChars.Cr, ControlChars.Lf))
    End Sub

    ''' <summary>
    ''' Only e.Control is checked, so Ctrl+Shift+C also matches. Marking the key handled and
    ''' suppressed stops the grid's own Ctrl+C copy, so only the current cell's displayed text is
    ''' copied.
    ''' </summary>
    Private Sub GridKeyDown(sender As Object, e As KeyEventArgs)
        If e.Control AndAlso e.KeyCode = Keys.C Then
            Dim grid As DataGridView = DirectCast(sender, DataGridView)
            If grid.CurrentCell IsNot Nothing Then
                TrySetClipboard(Convert.ToString(grid.CurrentCell.FormattedValue, CultureInfo.CurrentCulture))
                e.Handled = True
                e.SuppressKeyPress = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing when the context menu was not opened over a DataGridView.
    ''' </summary>
    Private Function GetContextGrid() As DataGridView
        Return TryCast(gridContextMenu.SourceControl, DataGridView)
    End Function

    ''' <summary>
    ''' Any exception from the clipboard, such as another process holding it, is shown in a warning
    ''' box and the status text is left unchanged.
    ''' </summary>
    Private Sub TrySetClipboard(text As String)
        Try
            Clipboard.SetText(If(text, String.Empty))
            statusLabel.Text = "Значение скопировано в буфер обмена."
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "Не удалось скопировать", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the grid that is the first control on the selected tab. A grid with no columns has
    ''' not been bound since the last reset, so the user gets an information message instead of an
    ''' empty file.
    ''' </summary>
    Private Sub ExportClick(sender As Object, e As EventArgs)
        If resultsTabs.SelectedTab Is Nothing Then
            Return
        End If
        If resultsTabs.SelectedTab.Controls.Count = 0 Then
            Return
        End If

        Dim grid As DataGridView = TryCast(resultsTabs.SelectedTab.Controls(0), DataGridView)
        If grid Is Nothing OrElse grid.Columns.Count = 0 Then
            MessageBox.Show(Me, "В выбранной вкладке пока нет данных.", "Экспорт CSV", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Using dialog As New SaveFileDialog()
            dialog.Title = "Экспорт текущей таблицы"
            dialog.Filter = "CSV UTF-8 (*.csv)|*.csv"
            ' The suggested file name is the tab caption with characters that are invalid in file
            ' names replaced.
            dialog.FileName = MakeSafeFileName(resultsTabs.SelectedTab.Text) & ".csv"
            If dialog.ShowDialog(Me) <> DialogResult.OK Then
                Return
            End If

            Try
                ExportGridToCsv(grid, dialog.FileName)
                statusLabel.Text = "CSV сохранён: " & dialog.FileName
            Catch ex As Exception
                MessageBox.Show(Me, ex.Message, "Ошибка экспорта", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Writes semicolon-separated CSV with a UTF-8 byte order mark and overwrites any existing
    ''' file, because the append argument is False. A header line comes first, then one line per
    ''' row, using visible columns only.
    ''' </summary>
    Private Shared Sub ExportGridToCsv(grid As DataGridView, filePath As String)
        Using writer As New StreamWriter(filePath, False, New UTF8Encoding(True))
            Dim headerValues As New List(Of String)
            For Each column As DataGridViewColumn In grid.Columns
                If column.Visible Then
                    headerValues.Add(CsvEscape(column.HeaderText))
                End If
            Next
            writer.WriteLine(String.Join(";", headerValues.ToArray()))

            For Each row As DataGridViewRow In grid.Rows
                If row.IsNewRow Then
                    Continue For
                End If
                Dim values As New List(Of String)
                For Each column As DataGridViewColumn In grid.Columns
                    If Not column.Visible Then
                        Continue For
                    End If
                    ' FormattedValue is written, so the CSV holds display text such as grouped
                    ' counts and humanized byte sizes, not the raw numbers.
                    values.Add(CsvEscape(Convert.ToString(row.Cells(column.Index).FormattedValue, CultureInfo.CurrentCulture)))
                Next
                writer.WriteLine(String.Join(";", values.ToArray()))
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Every field is quoted and inner quotes are doubled, so He said "hi" becomes "He said
    ''' ""hi""", and a null value becomes "".
    ''' </summary>
    Private Shared Function CsvEscape(value As String) As String
        If value Is Nothing Then
            value = String.Empty
        End If
        Return """" & value.Replace("""", """""") & """"
    End Function

    ''' <summary>
    ''' Each character that Path.GetInvalidFileNameChars reports for the platform becomes an
    ''' underscore; on Windows "Codes: 2xx" becomes "Codes_ 2xx".
    ''' </summary>
    Private Shared Function MakeSafeFileName(value As String) As String
        Dim result As String = value
        For Each invalidChar As Char In Path.GetInvalidFileNameChars()
            result = result.Replace(invalidChar, "_"c)
        Next
        Return result
    End Function

    ''' <summary>
    ''' The copy cursor is offered only when the worker is idle and the dragged data carries file
    ''' paths; otherwise the drop is refused.
    ''' </summary>
    Private Sub FormDragEnter(sender As Object, e As DragEventArgs)
        If Not analysisWorker.IsBusy AndAlso e.Data IsNot Nothing AndAlso e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' The same checks are repeated on drop because the worker may have started between DragEnter
    ''' and the drop. All dropped paths are handed on as they are.
    ''' </summary>
    Private Sub FormDragDrop(sender As Object, e As DragEventArgs)
        If analysisWorker.IsBusy Then
            Return
        End If
        If e.Data Is Nothing Then
            Return
        End If
        If Not e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Return
        End If
        Dim paths As String() = TryCast(e.Data.GetData(DataFormats.FileDrop), String())
        If paths IsNot Nothing AndAlso paths.Length > 0 Then
            SetSelectedFiles(paths, True)
        End If
    End Sub

    ''' <summary>
    ''' Answering No cancels the close. Answering Yes only requests cancellation, which sets a flag
    ''' the worker must check, and lets the form close without waiting for the worker to stop.
    ''' </summary>
    Private Sub MainFormClosing(sender As Object, e As FormClosingEventArgs)
        If analysisWorker.IsBusy Then
            Dim answer As DialogResult = MessageBox.Show(
                Me,
                "Анализ ещё выполняется. Остановить его и закрыть программу?",
                "Закрытие программы",
                MessageBoxButtons.YesNo,
                MessageBoxIcon.Question)

            If answer = DialogResult.No Then
                e.Cancel = True
            Else
                analysisWorker.CancelAsync()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A failure to start the browser or shell is reported in an error box instead of being thrown
    ''' to the caller.
    ''' </summary>
    Private Sub OpenWebPage(address As String)
        Try
            Process.Start(address)
        Catch ex As Exception
            MessageBox.Show(
                "Не удалось открыть ссылку." & Environment.NewLine & ex.Message,
                "Ошибка",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub siteLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles siteLink.LinkClicked
        OpenWebPage("https://maker-site.example/")
    End Sub

    Private Sub blogLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles blogLink.LinkClicked
        OpenWebPage("https://maker-blog.example/")
    End Sub

    Private Sub androidGamesLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles androidGamesLink.LinkClicked
        OpenWebPage("https://maker-site.example/android-games")
    End Sub

    Private Sub androidAppsLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles androidAppsLink.LinkClicked
        OpenWebPage("https://maker-site.example/android-apps")
    End Sub

    Private Sub webServicesLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles webServicesLink.LinkClicked
        OpenWebPage("https://maker-site.example/web-services")
    End Sub

    Private Sub windowsAppsLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles windowsAppsLink.LinkClicked
        OpenWebPage("https://maker-site.example/windows-apps")
    End Sub

    ''' <summary>
    ''' Groups the values kept for one input file: its path, length, detected encoding and detection
    ''' result.
    ''' </summary>
    Private Class LogFileWorkItem
        Public Property FilePath As String
        Public Property FileLength As Long
        Public Property FileEncoding As Encoding
        Public Property Detection As DetectionResult
    End Class

End Class

''' <summary>
''' Text properties start as empty strings rather than Nothing, so readers can use them without null
''' checks; Timestamp stays Nothing when no date was obtained.
''' </summary>
Public Class ParsedLogEntry
    Public Property Host As String = String.Empty
    Public Property IpAddress As String = String.Empty
    Public Property Identity As String = String.Empty
    Public Property AuthUser As String = String.Empty
    Public Property Timestamp As DateTimeOffset?
    Public Property Method As String = String.Empty
    Public Property RequestTarget As String = String.Empty
    Public Property Protocol As String = String.Empty
    Public Property StatusCode As String = String.Empty
    Public Property BytesSent As Long
    Public Property Referrer As String = String.Empty
    Public Property UserAgent As String = String.Empty
    Public Property Endpoint As String = String.Empty
    Public Property TargetDomain As String = String.Empty
    Public Property ExtraFields As New List(Of String)
    Public Property FormatName As String = "Неизвестный"
    Public Property StructureDescription As String = String.Empty
End Class


''' <summary>
''' Add counts every call but adds only positive byte values, so Add(500), Add(0) and Add(-1) leave
''' Count at 3 and Bytes at 500.
''' </summary>
Public Class StatBucket
    Public Property Count As Long
    Public Property Bytes As Long
    Public Sub Add(bytesValue As Long)
        Count += 1
        If bytesValue > 0 Then
            Bytes += bytesValue
        End If
    End Sub
End Class


''' <summary>
''' Holds the line number, the reason and the text of a line that failed to parse.
''' </summary>
Public Class ParseErrorInfo
    Public Property LineNumber As Long
    Public Property Reason As String
    Public Property LineText As String
End Class


''' <summary>
''' Holds the chosen format with its confidence percentage, the structure text, the encoding name
''' and the number of sample lines.
''' </summary>
Public Class DetectionResult
    Public Property FormatName As String
    Public Property ConfidencePercent As Integer
    Public Property StructureDescription As String
    Public Property EncodingName As String
    Public Property SampleLines As Integer
End Class
