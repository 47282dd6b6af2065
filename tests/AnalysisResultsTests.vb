Imports System.Globalization
Imports ApacheLogAnalyzer

''' <summary>
''' Each test builds a fresh AnalysisResults, feeds it entries or failures directly, and checks the
''' grouped dictionaries, built tables or formatted text, so no parser or file is involved.
''' </summary>
Public Class AnalysisResultsTests
    ''' <summary>
    ''' The constructor runs before every test, and the invariant culture fixes the separators in
    ''' expected strings such as "1,023.00 Б" and "33.33%" whatever the machine's culture is.
    ''' </summary>
    Public Sub New()
        CultureInfo.CurrentCulture = CultureInfo.InvariantCulture
    End Sub

    ''' <summary>
    ''' Entry sets only the fields these tests vary. Every other field keeps its default, and each
    ''' entry sends 100 bytes unless told otherwise, which is why three entries total 300 bytes
    ''' below.
    ''' </summary>
    Private Shared Function Entry(Optional status As String = "200", Optional agent As String = "", Optional referrer As String = "",
                                  Optional time As String = Nothing, Optional bytes As Long = 100) As ParsedLogEntry
        ' The CType is needed because VB would otherwise type If(..., Nothing, DateTimeOffset) as
        ' a non-nullable DateTimeOffset and turn Nothing into its default value instead of leaving
        ' Timestamp empty.
        Return New ParsedLogEntry() With {
            .StatusCode = status, .UserAgent = agent, .Referrer = referrer, .BytesSent = bytes,
            .Timestamp = If(time Is Nothing, CType(Nothing, DateTimeOffset?), DateTimeOffset.Parse(time, CultureInfo.InvariantCulture))}
    End Function

    ''' <summary>
    ''' The expected classes follow the leading digit for 1xx, 4xx and 5xx. A code starting with 0
    ''' and a dash both fall into "Прочие".
    ''' </summary>
    <Theory>
    <InlineData("404", "4xx — ошибки клиента")>
    <InlineData("503", "5xx — ошибки сервера")>
    <InlineData("101", "1xx — информационные")>
    <InlineData("099", "Прочие")>
    <InlineData("-", "Прочие")>
    Public Sub StatusesFallIntoTheirClass(status As String, statusClass As String)
        Dim results As New AnalysisResults()
        results.AddEntry(Entry(status:=status))
        ' Comparing the whole key collection with a one-item array also checks that one entry
        ' creates exactly one class.
        Assert.Equal({statusClass}, results.StatusClasses.Keys)
    End Sub

    ''' <summary>
    ''' Edge, Opera and the Yandex browser also carry Chrome and Safari tokens, and plain Chrome
    ''' carries Safari, yet each expects its more specific family. The Safari case carries no Chrome
    ''' token.
    ''' </summary>
    <Theory>
    <InlineData("Mozilla/5.0 (compatible; Googlebot/2.1)", "Googlebot")>
    <InlineData("Mozilla/5.0 (compatible; YandexBot/3.0)", "YandexBot")>
    <InlineData("Mozilla/5.0 (compatible; bingbot/2.0)", "Bingbot")>
    <InlineData("Yahoo! Slurp", "Другой робот")>
    <InlineData("Mozilla/5.0 AppleWebKit/537.36 Chrome/118.0 Safari/537.36 Edg/118.0", "Microsoft Edge")>
    <InlineData("Mozilla/5.0 AppleWebKit/537.36 Chrome/118.0 Safari/537.36 OPR/104.0", "Opera")>
    <InlineData("Mozilla/5.0 AppleWebKit/537.36 Chrome/118.0 YaBrowser/23.9 Safari/537.36", "Яндекс Браузер")>
    <InlineData("Mozilla/5.0 AppleWebKit/537.36 Chrome/118.0 Safari/537.36", "Google Chrome")>
    <InlineData("Mozilla/5.0 (X11) Gecko/20100101 Firefox/118.0", "Mozilla Firefox")>
    <InlineData("Mozilla/5.0 (Macintosh) AppleWebKit/605.1.15 Version/17.0 Safari/605.1.15", "Safari")>
    <InlineData("curl/8.0", "curl")>
    <InlineData("Wget/1.21", "wget")>
    <InlineData("-", "Не указан")>
    <InlineData("probe", "Другой User-Agent")>
    Public Sub AgentsFallIntoTheirBrowserOrRobotFamily(agent As String, family As String)
        Dim results As New AnalysisResults()
        results.AddEntry(Entry(agent:=agent))
        Assert.Equal({family}, results.UserAgentFamilies.Keys)
    End Sub

    <Fact>
    Public Sub ReferrerHostsDaysAndHoursCountOnlyLinesThatHaveThem()
        Dim results As New AnalysisResults()
        ' Only the first referrer yields a host, lower-cased. The third line has no time, so it
        ' adds no day or hour, but it still counts as parsed and still adds its 100 bytes.
        results.AddEntry(Entry(referrer:="https://Search.Example/q?x=1", time:="2023-10-10T23:30:00+03:00"))
        results.AddEntry(Entry(referrer:="-", time:="2023-10-11T00:10:00+03:00"))
        results.AddEntry(Entry(referrer:="not a url"))

        Assert.Equal({"search.example"}, results.ReferrerHosts.Keys)
        ' Keys keep each line's own offset.
        Assert.Equal({"2023-10-10", "2023-10-11"}, results.Days.Keys)
        ' Hour keys drop the minutes, so 23:30 goes to "23:00" and 00:10 to "00:00".
        Assert.Equal({"2023-10-10 23:00", "2023-10-11 00:00"}, results.Hours.Keys)
        Assert.Equal(New DateTimeOffset(2023, 10, 10, 23, 30, 0, TimeSpan.FromHours(3)), results.FirstTimestamp)
        Assert.Equal(New DateTimeOffset(2023, 10, 11, 0, 10, 0, TimeSpan.FromHours(3)), results.LastTimestamp)
        Assert.Equal(3L, results.ParsedLines)
        Assert.Equal(300L, results.TotalBytesSent)
    End Sub

    <Fact>
    Public Sub GroupTablesSortByCountOrByTimeWithSharesOfParsedLinesAndARowCap()
        Dim results As New AnalysisResults()
        For Each status As String In {"404", "200", "200", "302", "200", "404", "500"}
            ' The date takes the status's first digit, so 2xx falls on the 12th, 3xx on the 13th,
            ' 4xx on the 14th and 5xx on the 15th. Only the 500 line sends a negative size.
            results.AddEntry(Entry(status:=status, time:="2023-10-1" & status(0) & "T10:00:00+00:00", bytes:=If(status = "500", -5, 1024)))
        Next

        ' Shares are out of the seven parsed lines, rounded to four places: 3/7 gives 42.8571 and
        ' 2/7 gives 28.5714. Bytes are 3 × 1024 = 3072 for status 200.
        Dim byCount As DataTable = results.BuildGroupTable(results.StatusCodes, "HTTP-статус", False, 3)
        Assert.Equal({"GroupValue", "RequestCount", "SharePercent", "BytesSent"}, byCount.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName))
        Assert.Equal({"HTTP-статус", "Запросы", "Доля, %", "Отдано данных"}, byCount.Columns.Cast(Of DataColumn)().Select(Function(c) c.Caption))
        ' Ties are ordered by key; the fourth row is cut.
        Assert.Equal({"200|3|42.8571|3072", "404|2|28.5714|2048", "302|1|14.2857|1024"},
                     byCount.Rows.Cast(Of DataRow)().Select(Function(row) String.Join("|", row.ItemArray)))

        ' Passing True orders the rows by key instead of by count, so the 12th, with three
        ' requests, is not moved to the top. No row cap is passed here.
        Dim byTime As DataTable = results.BuildGroupTable(results.Days, "День", True)
        Assert.Equal({"2023-10-12", "2023-10-13", "2023-10-14", "2023-10-15"}, byTime.Rows.Cast(Of DataRow)().Select(Function(row) row(0).ToString()))
        ' The day of the 500 line shows 0 bytes, because StatBucket.Add ignores a size that is not
        ' positive.
        Assert.Equal(0L, byTime.Rows(3)("BytesSent"))
    End Sub

    <Fact>
    Public Sub SummaryAndErrorsTablesReportTheRun()
        Dim results As New AnalysisResults()
        ' TotalLines is set by hand, so 1 parsed line out of 3 gives 33.33%, and 1536 bytes, which
        ' is 1.5 × 1024, gives "1.50 КБ".
        results.TotalLines = 3
        results.AddEntry(Entry(time:="2023-10-10T13:55:36+03:00", bytes:=1536))
        results.AddFailure(2, "a.log: Пустая строка", "")
        ' A 1300-character line is used to check that the fragment keeps 1200 characters followed
        ' by an ellipsis.
        results.AddFailure(3, "a.log: Слишком мало полей", New String("x"c, 1300))
        results.Detection = New DetectionResult() With {.FormatName = "Combined Log Format", .ConfidencePercent = 75, .EncodingName = "utf-8", .StructureDescription = "[1] remote_addr"}

        Dim summary As Dictionary(Of String, String) = results.BuildSummaryTable().Rows.Cast(Of DataRow)().ToDictionary(Function(row) row(0).ToString(), Function(row) row(1).ToString())
        Assert.Equal("3", summary("Всего строк"))
        Assert.Equal("1", summary("Успешно разобрано"))
        Assert.Equal("2", summary("Не удалось разобрать"))
        Assert.Equal("33.33%", summary("Процент разбора"))
        Assert.Equal("1.50 КБ", summary("Отдано данных"))
        ' The period start is expected with its seconds and its +03:00 offset.
        Assert.Equal("10.10.2023 13:55:36 +03:00", summary("Начало периода"))
        Assert.Equal("75%", summary("Уверенность определения"))
        Assert.False(summary.ContainsKey("Ограничены по памяти"))

        Dim errors As DataTable = results.BuildErrorsTable()
        Assert.Equal({"Строка", "Причина", "Фрагмент"}, errors.Columns.Cast(Of DataColumn)().Select(Function(c) c.Caption))
        Assert.Equal(3L, errors.Rows(1)("LineNumber"))
        Assert.Equal(New String("x"c, 1200) & "…", errors.Rows(1)("Fragment"))
    End Sub

    ''' <summary>
    ''' After 250 failures all of them are counted, but only 200 are kept. The last kept line number
    ''' is 200, so later failures are the ones dropped.
    ''' </summary>
    <Fact>
    Public Sub OnlyTheFirst200FailuresAreKept()
        Dim results As New AnalysisResults()
        For lineNumber As Long = 1 To 250
            results.AddFailure(lineNumber, "x", "y")
        Next
        Assert.Equal(250L, results.FailedLines)
        Assert.Equal(200, results.ParseErrors.Count)
        Assert.Equal(200L, results.ParseErrors.Last().LineNumber)
    End Sub

    ''' <summary>
    ''' Units step by 1024 and stop at terabytes, so 3 × 1024⁵ shows as 3,072.00 ТБ. A negative size
    ''' shows as zero bytes.
    ''' </summary>
    <Theory>
    <InlineData(-1L, "0.00 Б")>
    <InlineData(1023L, "1,023.00 Б")>
    <InlineData(1536L, "1.50 КБ")>
    <InlineData(5L * 1024 * 1024 * 1024, "5.00 ГБ")>
    <InlineData(3L * 1024 * 1024 * 1024 * 1024 * 1024, "3,072.00 ТБ")>
    Public Sub HumanizeBytesUsesBinaryUnitsUpToTerabytes(bytesValue As Long, expected As String)
        Assert.Equal(expected, AnalysisResults.HumanizeBytes(bytesValue))
    End Sub
End Class
