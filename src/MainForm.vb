' Lets the user pick Apache log files, analyzes them on a BackgroundWorker and shows the grouped
' results in a set of grids. SetSelectedFiles validates and de-duplicates paths, and
' BeginSelectedFilesAnalysis hands a copy of them to the worker. WorkerDoWork then detects each
' file's encoding and format, streams every line through one ApacheLogParser into a single
' AnalysisResults, and builds the tables. Progress uses one scale: 0–92 while reading bytes, 93–99
' while building the 17 tables, and 100 when finished. WorkerProgressChanged and WorkerCompleted
' run on the UI thread and are the only places the worker's output reaches the controls.
Imports System.ComponentModel
Imports System.Globalization
Imports System.IO

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Sets up the designer controls and the grid map. It also forces white text on the start
    ''' button, and turning UseVisualStyleBackColor off is what lets the button's own BackColor show
    ''' instead of the themed background.
    ''' </summary>
    Public Sub New()
        ' Эта строка обязательна для конструктора дизайнера.
        InitializeComponent()
        ' Эти строки лучше держать в коде: так пользовательский вид не ломается при случайных правках в Designer.
        startButton.ForeColor = Color.White
        startButton.UseVisualStyleBackColor = False

        ' Keys are compared ignoring case, so a lookup by "Summary" finds the "summary" grid.
        grids = New Dictionary(Of String, DataGridView)(StringComparer.OrdinalIgnoreCase)
        ' Starts as an empty array rather than Nothing, so Length checks work before anything has
        ' been selected.
        selectedFiles = New String() {}

        ' When the form is hosted on a design surface, it stops here so that no grids are
        ' registered and no handlers are attached.
        If LicenseManager.UsageMode = LicenseUsageMode.Designtime Then
            Return
        End If

        RegisterGrids()
        RegisterEvents()

        ' If the icon cannot be extracted, the error is ignored and the form keeps its default
        ' icon.
        Try
            Me.Icon = Icon.ExtractAssociatedIcon(Application.ExecutablePath)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Maps the 17 keys to grids. The keys are the same strings BuildAnalysisOutput uses when it
    ''' stores tables in output.Tables.
    ''' </summary>
    Private Sub RegisterGrids()
        grids("summary") = summaryGrid
        grids("urls") = urlsGrid
        grids("endpoints") = endpointsGrid
        grids("domains") = domainsGrid
        grids("ips") = ipsGrid
        grids("statuses") = statusesGrid
        grids("status_classes") = statusClassesGrid
        grids("methods") = methodsGrid
        grids("hosts") = hostsGrid
        grids("user_agents") = userAgentsGrid
        grids("agents") = agentFamiliesGrid
        grids("referrers") = referrersGrid
        grids("days") = daysGrid
        grids("hours") = hoursGrid
        grids("formats") = formatsGrid
        grids("extra_fields") = extraFieldsGrid
        grids("errors") = errorsGrid
    End Sub

    ''' <summary>
    ''' Must run after RegisterGrids, because the loop below only attaches the per-grid handlers to
    ''' grids that are already in the map.
    ''' </summary>
    Private Sub RegisterEvents()
        AddHandler browseButton.Click, AddressOf BrowseClick
        AddHandler startButton.Click, AddressOf StartClick
        AddHandler cancelAnalysisButton.Click, AddressOf CancelClick
        AddHandler exportButton.Click, AddressOf ExportClick

        AddHandler analysisWorker.DoWork, AddressOf WorkerDoWork
        AddHandler analysisWorker.ProgressChanged, AddressOf WorkerProgressChanged
        AddHandler analysisWorker.RunWorkerCompleted, AddressOf WorkerCompleted

        AddHandler gridContextMenu.Opening, AddressOf GridContextMenuOpening
        AddHandler copyCellMenuItem.Click, AddressOf CopyCellClick
        AddHandler copyRowMenuItem.Click, AddressOf CopyRowClick
        AddHandler copyColumnMenuItem.Click, AddressOf CopyColumnClick

        ' Every registered grid shares the same four handlers, so the sender tells them apart.
        For Each grid As DataGridView In grids.Values
            AddHandler grid.CellMouseDown, AddressOf GridCellMouseDown
            AddHandler grid.CellFormatting, AddressOf GridCellFormatting
            AddHandler grid.CellToolTipTextNeeded, AddressOf GridCellToolTipTextNeeded
            AddHandler grid.KeyDown, AddressOf GridKeyDown
        Next

        AddHandler Me.DragEnter, AddressOf FormDragEnter
        AddHandler Me.DragDrop, AddressOf FormDragDrop
        AddHandler Me.FormClosing, AddressOf MainFormClosing
    End Sub

    ''' <summary>
    ''' A successful selection passes True, so picking files starts the analysis immediately.
    ''' </summary>
    Private Sub BrowseClick(ByVal sender As Object, ByVal e As EventArgs)
        Using dialog As New OpenFileDialog()
            dialog.Title = "Выберите один или несколько логов Apache"
            dialog.Filter = "Логи Apache (*.log;*.txt)|*.log;*.txt|Все файлы (*.*)|*.*"
            dialog.CheckFileExists = True
            dialog.Multiselect = True

            If dialog.ShowDialog(Me) = DialogResult.OK Then
                SetSelectedFiles(dialog.FileNames, True)
            End If
        End Using
    End Sub

    Private Sub StartClick(ByVal sender As Object, ByVal e As EventArgs)
        BeginSelectedFilesAnalysis()
    End Sub

    ''' <summary>
    ''' Skips blank and missing paths and drops repeats, comparing each candidate ignoring case
    ''' against the full paths already kept. The paths that remain become the new selection.
    ''' </summary>
    Private Sub SetSelectedFiles(ByVal files As String(), ByVal startAutomatically As Boolean)
        ' A Nothing input leaves the current selection untouched.
        If files Is Nothing Then
            Return
        End If

        Dim uniqueFiles As New List(Of String)()

        For Each candidate As String In files
            If String.IsNullOrWhiteSpace(candidate) OrElse Not File.Exists(candidate) Then
                Continue For
            End If

            Dim duplicate As Boolean = False
            For Each existing As String In uniqueFiles
                If String.Equals(existing, candidate, StringComparison.OrdinalIgnoreCase) Then
                    duplicate = True
                    Exit For
                End If
            Next

            If Not duplicate Then
                uniqueFiles.Add(Path.GetFullPath(candidate))
            End If
        Next

        ' When no usable file remains, the previous selection stays in effect and only a warning
        ' is shown.
        If uniqueFiles.Count = 0 Then
            MessageBox.Show(Me, "Не найдено ни одного доступного файла журнала.", "Файлы не найдены", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        selectedFiles = uniqueFiles.ToArray()

        ' One file shows its full path. Several files show a count and their names, for example
        ' three files give "3 файлов: a.log; b.log; c.log". The tooltip below always lists the
        ' full paths.
        If selectedFiles.Length = 1 Then
            fileTextBox.Text = selectedFiles(0)
        Else
            Dim names As New List(Of String)()
            For Each selectedFile As String In selectedFiles
                names.Add(Path.GetFileName(selectedFile))
            Next
            fileTextBox.Text = selectedFiles.Length.ToString(CultureInfo.CurrentCulture) & " файлов: " & String.Join("; ", names.ToArray())
        End If

        interfaceToolTip.SetToolTip(fileTextBox, String.Join(Environment.NewLine, selectedFiles))
        ' The start button stays disabled while an analysis is running; a new selection made
        ' during a run is only used by the next run.
        startButton.Enabled = (Not analysisWorker.IsBusy)
        statusLabel.Text = "Файлы выбраны. Анализ запускается автоматически…"

        If startAutomatically Then
            BeginSelectedFilesAnalysis()
        End If
    End Sub

    ''' <summary>
    ''' Refuses to start while the worker is busy or nothing is selected. If any selected file has
    ''' vanished, it aborts before the UI is reset, so the previous results stay visible.
    ''' </summary>
    Private Sub BeginSelectedFilesAnalysis()
        If analysisWorker.IsBusy Then
            Return
        End If

        If selectedFiles Is Nothing OrElse selectedFiles.Length = 0 Then
            MessageBox.Show(Me, "Сначала выберите один или несколько файлов журнала Apache.", "Файлы не выбраны", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        For Each selectedFile As String In selectedFiles
            If Not File.Exists(selectedFile) Then
                MessageBox.Show(Me, "Файл больше не существует:" & Environment.NewLine & selectedFile, "Файл не найден", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
        Next

        ResetUiForAnalysis()
        ' The worker gets a clone of the array, so a later SetSelectedFiles on the UI thread
        ' cannot change the list being analyzed.
        analysisWorker.RunWorkerAsync(DirectCast(selectedFiles.Clone(), String()))
    End Sub

    ''' <summary>
    ''' CancelAsync only sets CancellationPending, and WorkerDoWork notices it at its next check.
    ''' Disabling the button prevents repeated requests until WorkerCompleted runs.
    ''' </summary>
    Private Sub CancelClick(ByVal sender As Object, ByVal e As EventArgs)
        If analysisWorker.IsBusy Then
            cancelAnalysisButton.Enabled = False
            statusLabel.Text = "Остановка анализа…"
            analysisWorker.CancelAsync()
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and never touches controls; it talks to the UI only through
    ''' ReportProgress and e.Result. It checks for cancellation before each file, on every line and
    ''' between phases. Setting e.Cancel and returning is what makes WorkerCompleted see Cancelled.
    ''' </summary>
    Private Sub WorkerDoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        Dim worker As BackgroundWorker = DirectCast(sender, BackgroundWorker)
        Dim files As String() = DirectCast(e.Argument, String())
        Dim parser As New ApacheLogParser()
        Dim workItems As New List(Of LogFileWorkItem)()
        Dim totalBytes As Long = 0

        For Each logFile As String In files
            If worker.CancellationPending Then
                e.Cancel = True
                Return
            End If

            Dim item As New LogFileWorkItem()
            item.FilePath = logFile
            ' The lengths measured in this first pass are summed into totalBytes, which is the
            ' denominator for byte-based progress.
            item.FileLength = New FileInfo(logFile).Length
            item.FileEncoding = ApacheLogParser.DetectEncoding(logFile)
            item.Detection = parser.DetectFile(logFile, item.FileEncoding)
            workItems.Add(item)
            totalBytes += item.FileLength
        Next

        ' Reports the combined detection at 0% so the format label appears before the long full
        ' pass begins.
        Dim detection As DetectionResult = CombineDetections(workItems)
        worker.ReportProgress(0, New ProgressInfo() With {
            .Message = "Структура определена. Начинается полный анализ…",
            .Detection = detection,
            .TotalBytes = totalBytes
        })

        Dim aggregateResults As New AnalysisResults()
        aggregateResults.Detection = detection

        Dim watch As Stopwatch = Stopwatch.StartNew()
        Dim lastReportMilliseconds As Long = 0
        Dim processedBytesBeforeFile As Long = 0
        Dim totalLines As Long = 0
        Dim fileIndex As Integer = 0

        ' Second pass: every line of every file goes into the same aggregateResults, with files
        ' processed in the order they were selected.
        For Each item As LogFileWorkItem In workItems
            If worker.CancellationPending Then
                e.Cancel = True
                Return
            End If

            fileIndex += 1
            ' FileShare.ReadWrite lets the log be read even while another process still holds it
            ' open for writing.
            Using logStream As New FileStream(item.FilePath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                ' Passing True lets a byte order mark override the detected encoding. The 65536
                ' argument is the read buffer size.
                Using reader As New StreamReader(logStream, item.FileEncoding, True, 65536)
                    Do While Not reader.EndOfStream
                        If worker.CancellationPending Then
                            e.Cancel = True
                            Return
                        End If

                        Dim line As String = reader.ReadLine()
                        ' The line counter runs across all files, so the number given to
                        ' AddFailure is global. The file-name prefix on the error text identifies
                        ' which file the line came from.
                        totalLines += 1
                        aggregateResults.TotalLines += 1

                        Dim entry As ParsedLogEntry = Nothing
                        Dim errorText As String = String.Empty
                        If parser.ParseLine(line, entry, errorText) Then
                            aggregateResults.AddEntry(entry)
                        Else
                            aggregateResults.AddFailure(totalLines, Path.GetFileName(item.FilePath) & ": " & errorText, line)
                        End If

                        Dim elapsed As Long = watch.ElapsedMilliseconds
                        ' Throttles progress reports to every 1000th line, or once 250 ms have
                        ' passed since the last report, whichever comes first.
                        If totalLines Mod 1000 = 0 OrElse (elapsed - lastReportMilliseconds) >= 250 Then
                            lastReportMilliseconds = elapsed
                            ' Position is where the reader's buffer has read up to, so it can run
                            ' ahead of the lines handled so far. Math.Min caps it at the length
                            ' measured earlier in case the file grew. Example: with two 100 MB
                            ' files and the second read to 50 MB, bytesRead is 150 MB and percent
                            ' is 150 * 92 \ 200 = 69.
                            Dim bytesRead As Long = processedBytesBeforeFile + Math.Min(logStream.Position, item.FileLength)
                            Dim percent As Integer = 0
                            If totalBytes > 0 Then
                                ' Integer division keeps the value whole. The cap at 92 reserves
                                ' 93–100 for table building and completion.
                                percent = CInt(Math.Min(92L, bytesRead * 92L \ totalBytes))
                            End If
                            Dim linesPerSecond As Long = 0
                            If watch.Elapsed.TotalSeconds > 0 Then
                                linesPerSecond = CLng(totalLines / watch.Elapsed.TotalSeconds)
                            End If
                            worker.ReportProgress(percent, New ProgressInfo() With {
                                .LinesProcessed = totalLines,
                                .BytesRead = bytesRead,
                                .TotalBytes = totalBytes,
                                .LinesPerSecond = linesPerSecond,
                                .Message = String.Format(CultureInfo.CurrentCulture, "Анализ файла {0} из {1}: {2}", fileIndex, workItems.Count, Path.GetFileName(item.FilePath))
                            })
                        End If
                    Loop
                End Using
            End Using

            ' Adds the recorded length rather than bytes actually read, so the next file's
            ' progress starts exactly at the previous files' share of totalBytes.
            processedBytesBeforeFile += item.FileLength
        Next

        ' 93 marks the end of reading; the stage reports from AddPreparedTable continue from here.
        worker.ReportProgress(93, New ProgressInfo() With {
            .LinesProcessed = aggregateResults.TotalLines,
            .BytesRead = totalBytes,
            .TotalBytes = totalBytes,
            .LinesPerSecond = If(watch.Elapsed.TotalSeconds > 0, CLng(aggregateResults.TotalLines / watch.Elapsed.TotalSeconds), 0),
            .Message = "Анализ завершён. Формирование сгруппированных таблиц…"
        })

        If worker.CancellationPending Then
            e.Cancel = True
            Return
        End If

        ' On cancellation BuildAnalysisOutput returns a partial output, and the check that follows
        ' discards it.
        Dim output As AnalysisOutput = BuildAnalysisOutput(aggregateResults, worker)
        If worker.CancellationPending Then
            e.Cancel = True
            Return
        End If

        worker.ReportProgress(100, New ProgressInfo() With {
            .LinesProcessed = aggregateResults.TotalLines,
            .BytesRead = totalBytes,
            .TotalBytes = totalBytes,
            .LinesPerSecond = If(watch.Elapsed.TotalSeconds > 0, CLng(aggregateResults.TotalLines / watch.Elapsed.TotalSeconds), 0),
            .Message = "Анализ и группировка завершены."
        })

        ' The result is only assigned after a full, uncancelled run.
        e.Result = output
    End Sub

    ''' <summary>
    ''' Merges the per-file detections into one. Confidence is the rounded average, for example 90
    ''' and 75 give 82.5, which Math.Round turns into 82 by rounding half to even. SampleLines is
    ''' summed, and distinct structures and encodings are joined. A single distinct format name is
    ''' kept; otherwise the result is reported as mixed, which also happens when every name is
    ''' blank.
    ''' </summary>
    Private Shared Function CombineDetections(ByVal items As List(Of LogFileWorkItem)) As DetectionResult
        If items.Count = 0 Then
            Return New DetectionResult() With {
                .FormatName = "Неизвестный",
                .ConfidencePercent = 0,
                .StructureDescription = "Нет файлов для анализа",
                .EncodingName = "Не определена",
                .SampleLines = 0
            }
        End If

        Dim formats As New List(Of String)()
        Dim structures As New List(Of String)()
        Dim encodings As New List(Of String)()
        Dim confidenceSum As Integer = 0
        Dim sampleLinesSum As Integer = 0

        For Each item As LogFileWorkItem In items
            Dim detection As DetectionResult = item.Detection
            confidenceSum += detection.ConfidencePercent
            sampleLinesSum += detection.SampleLines
            AddUniqueText(formats, detection.FormatName)
            AddUniqueText(structures, detection.StructureDescription)
            AddUniqueText(encodings, detection.EncodingName)
        Next

        Dim formatName As String
        If formats.Count = 1 Then
            formatName = formats(0)
        Else
            formatName = "Смешанные форматы"
        End If

        Return New DetectionResult() With {
            .FormatName = formatName,
            .ConfidencePercent = CInt(Math.Round(confidenceSum / items.Count)),
            .StructureDescription = String.Join(" | ", structures.ToArray()),
            .EncodingName = String.Join(", ", encodings.ToArray()),
            .SampleLines = sampleLinesSum
        }
    End Function

    ''' <summary>
    ''' Ignores blank values and compares ignoring case. The first spelling seen is kept and the
    ''' insertion order is preserved.
    ''' </summary>
    Private Shared Sub AddUniqueText(ByVal values As List(Of String), ByVal value As String)
        If String.IsNullOrWhiteSpace(value) Then
            Return
        End If

        For Each existing As String In values
            If String.Equals(existing, value, StringComparison.OrdinalIgnoreCase) Then
                Return
            End If
        Next

        values.Add(value)
    End Sub

    ''' <summary>
    ''' Builds the 17 tables in a fixed order, one per grid key, and stops early when cancellation
    ''' is requested. Among the group tables, only the ones for days and hours pass True as the
    ''' third argument.
    ''' </summary>
    Private Shared Function BuildAnalysisOutput(ByVal results As AnalysisResults, ByVal worker As BackgroundWorker) As AnalysisOutput
        Dim output As New AnalysisOutput()
        output.Results = results

        ' The counter is passed ByRef, so each AddPreparedTable call advances it by one and the
        ' progress percentage rises stage by stage.
        Dim stage As Integer = 0
        AddPreparedTable(output, "summary", results.BuildSummaryTable(), worker, stage, 17, "Подготовка общей сводки…")
        If worker.CancellationPending Then
            Return output
        End If

        AddPreparedTable(output, "urls", results.BuildGroupTable(results.RequestTargets, "URL", False, 5000), worker, stage, 17, "Группировка полных URL…")
        If worker.CancellationPending Then
            Return output
        End If

        AddPreparedTable(output, "endpoints", results.BuildGroupTable(results.Endpoints, "Раздел сайта", False, 5000), worker, stage, 17, "Группировка разделов сайта…")
        If worker.CancellationPending Then
            Return output
        End If

        AddPreparedTable(output, "domains", results.BuildGroupTable(results.TargetDomains, "Целевой домен", False, 5000), worker, stage, 17, "Группировка целевых доменов…")
        If worker.CancellationPending Then
            Return output
        End If

        AddPreparedTable(output, "ips", results.BuildGroupTable(results.IpAddresses, "IP-адрес", False, 5000), worker, stage, 17, "Группировка IP-адресов…")
        If worker.CancellationPending Then
            Return output
        End If

        AddPreparedTable(output, "statuses", results.BuildGroupTable(results.StatusCodes, "HTTP-статус", False, 5000), worker, stage, 17, "Группировка HTTP-статусов…")
        If worker.CancellationPending Then
            Return output
        End If

        AddPreparedTable(output, "status_classes", results.BuildGroupTable(results.StatusClasses, "Класс статуса", False, 5000), worker, stage, 17, "Группировка классов статусов…")
        If worker.CancellationPending Then
            Return output
        End If

        AddPreparedTable(output, "methods", results.BuildGroupTable(results.Methods, "Метод", False, 5000), worker, stage, 17, "Группировка методов…")
        If worker.CancellationPending Then
            Return output
        End If

        AddPreparedTable(output, "hosts", results.BuildGroupTable(results.Hosts, "Хост", False, 5000), worker, stage, 17, "Группировка виртуальных хостов…")
        If worker.CancellationPending Then
            Return output
        End If

        AddPreparedTable(output, "user_agents", results.BuildGroupTable(results.UserAgents, "User-Agent", False, 5000), worker, stage, 17, "Группировка точных User-Agent…")
        If worker.CancellationPending Then
            Return output
        End If

        AddPreparedTable(output, "agents", results.BuildGroupTable(results.UserAgentFamilies, "Браузер / робот", False, 5000), worker, stage, 17, "Группировка браузеров и роботов…")
        If worker.CancellationPending Then
            Return output
        End If

        AddPreparedTable(output, "referrers", results.BuildGroupTable(results.ReferrerHosts, "Источник перехода", False, 5000), worker, stage, 17, "Группировка источников переходов…")
        If worker.CancellationPending Then
            Return output
        End If

        AddPreparedTable(output, "days", results.BuildGroupTable(results.Days, "День", True, 5000), worker, stage, 17, "Статистика по дням…")
        If worker.CancellationPending Then
            Return output
        End If

        AddPreparedTable(output, "hours", results.BuildGroupTable(results.Hours, "Час", True, 5000), worker, stage, 17, "Статистика по часам…")
        If worker.CancellationPending Then
            Return output
        End If

        AddPreparedTable(output, "formats", results.BuildGroupTable(results.Formats, "Формат строки", False, 5000), worker, stage, 17, "Подготовка форматов строк…")
        If worker.CancellationPending Then
            Return output
        End If

        AddPreparedTable(output, "extra_fields", results.BuildGroupTable(results.ExtraFieldCounts, "Число дополнительных полей", False, 5000), worker, stage, 17, "Подготовка дополнительных полей…")
        If worker.CancellationPending Then
            Return output
        End If

        AddPreparedTable(output, "errors", results.BuildErrorsTable(), worker, stage, 17, "Подготовка ошибок разбора…")

        Return output
    End Function

    ''' <summary>
    ''' Stores the table under its key, then maps the stage to 93 + floor(stage * 6 / totalStages).
    ''' With 17 stages, stage 1 gives 93, stage 9 gives 96 and stage 17 gives 99. Math.Max guards
    ''' against a zero stage count, and Math.Min keeps 100 reserved for the final report.
    ''' </summary>
    Private Shared Sub AddPreparedTable(
            ByVal output As AnalysisOutput,
            ByVal key As String,
            ByVal table As DataTable,
            ByVal worker As BackgroundWorker,
            ByRef stage As Integer,
            ByVal totalStages As Integer,
            ByVal message As String)

        output.Tables(key) = table
        stage += 1
        Dim percent As Integer = 93 + CInt(Math.Floor(stage * 6R / Math.Max(1, totalStages)))
        ' These reports carry only a message, with TotalBytes left at 0, so WorkerProgressChanged
        ' shows just the percentage for them.
        worker.ReportProgress(Math.Min(99, percent), New ProgressInfo() With {.Message = message})
    End Sub

    ''' <summary>
    ''' Clamps the value to 0–100 before assigning it to the progress bar.
    ''' </summary>
    Private Sub WorkerProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs)
        analysisProgressBar.Value = Math.Max(0, Math.Min(100, e.ProgressPercentage))

        ' Any user state that is not a ProgressInfo only moves the bar.
        Dim info As ProgressInfo = TryCast(e.UserState, ProgressInfo)
        If info Is Nothing Then
            Return
        End If

        ' Only the first report from WorkerDoWork carries a Detection, so the format label and its
        ' tooltip are set once per run.
        If info.Detection IsNot Nothing Then
            detectedLabel.Text = String.Format(CultureInfo.CurrentCulture, "Формат: {0} ({1}%)", info.Detection.FormatName, info.Detection.ConfidencePercent)
            interfaceToolTip.SetToolTip(detectedLabel, info.Detection.StructureDescription & Environment.NewLine & "Кодировка: " & info.Detection.EncodingName)
        End If

        ' Reading-phase reports carry TotalBytes and get the detailed text; table-building reports
        ' fall through to the plain percentage.
        If info.TotalBytes > 0 Then
            progressLabel.Text = String.Format(CultureInfo.CurrentCulture, "{0}% • {1:N0} строк • {2:N0} стр/с • {3} / {4}", e.ProgressPercentage, info.LinesProcessed, info.LinesPerSecond, AnalysisResults.HumanizeBytes(info.BytesRead), AnalysisResults.HumanizeBytes(info.TotalBytes))
        Else
            progressLabel.Text = e.ProgressPercentage.ToString(CultureInfo.CurrentCulture) & "%"
        End If

        ' An empty message keeps the previous status text.
        If Not String.IsNullOrWhiteSpace(info.Message) Then
            statusLabel.Text = info.Message
        End If
    End Sub

    ''' <summary>
    ''' The buttons are restored whatever the outcome. Cancelled and Error are checked before
    ''' e.Result is read, because reading Result throws in either of those cases.
    ''' </summary>
    Private Sub WorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
        browseButton.Enabled = True
        startButton.Enabled = selectedFiles IsNot Nothing AndAlso selectedFiles.Length > 0
        cancelAnalysisButton.Enabled = False

        If e.Cancelled Then
            analysisProgressBar.Value = 0
            progressLabel.Text = "Остановлено"
            statusLabel.Text = "Анализ остановлен пользователем."
            Return
        End If

        If e.Error IsNot Nothing Then
            analysisProgressBar.Value = 0
            progressLabel.Text = "Ошибка"
            statusLabel.Text = "Не удалось обработать выбранные файлы."
            MessageBox.Show(Me, e.Error.Message, "Ошибка анализа", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Dim output As AnalysisOutput = TryCast(e.Result, AnalysisOutput)
        If output Is Nothing OrElse output.Results Is Nothing Then
            statusLabel.Text = "Анализ завершился без результата."
            Return
        End If

        ' The results are kept in currentResults, and export is enabled only after a run that
        ' produced output.
        currentResults = output.Results
        BindResults(output)
        exportButton.Enabled = True
        analysisProgressBar.Value = 100
        progressLabel.Text = String.Format(CultureInfo.CurrentCulture, "100% • {0:N0} строк • {1}", currentResults.TotalLines, AnalysisResults.HumanizeBytes(currentResults.TotalBytesSent))
        ' ParsePercent is shown with two decimals next to the parsed and total line counts.
        statusLabel.Text = String.Format(CultureInfo.CurrentCulture, "Готово: разобрано {0:N0} из {1:N0} строк ({2:N2}%). Файлов: {3}.", currentResults.ParsedLines, currentResults.TotalLines, currentResults.ParsePercent, selectedFiles.Length)
    End Sub
End Class
