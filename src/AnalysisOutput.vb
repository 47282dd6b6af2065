' Collects per-line statistics from parsed log entries into grouped, case-insensitive counters and
' turns them into display tables. A caller feeds each parsed entry to AddEntry and each
' unparseable line to AddFailure, sets TotalLines and Detection itself, and then calls the Build
' methods. Every group dictionary has a cap on distinct keys, and keys past the cap fold into one
' overflow row. Share percentages use ParsedLines as the denominator, so tables should be built
' only after all entries are added. AnalysisOutput pairs the results with named tables looked up
' without regard to case.
Imports System.Globalization

Public Class ProgressInfo
    Public Property LinesProcessed As Long
    Public Property BytesRead As Long
    Public Property TotalBytes As Long
    Public Property LinesPerSecond As Long
    Public Property Message As String
    Public Property Detection As DetectionResult
End Class

Public Class AnalysisOutput
    Public Property Results As AnalysisResults
    Public Property Tables As Dictionary(Of String, DataTable) = New Dictionary(Of String, DataTable)(StringComparer.OrdinalIgnoreCase)
End Class

Public Class AnalysisResults
    ''' <summary>
    ''' Cap on distinct keys in one group. Once it is reached, keys already present keep counting
    ''' and new keys go to OverflowKey, which is itself added past the cap, so a group can hold cap
    ''' + 1 entries.
    ''' </summary>
    Private Const MaxUniqueKeysPerGroup As Integer = 1000000
    Private Const OverflowKey As String = "(прочие значения после лимита)"

    ''' <summary>
    ''' Keys are compared ignoring case, so "GET" and "get" fall into the same bucket. Keys are
    ''' stored after Normalize has trimmed them or swapped in a placeholder.
    ''' </summary>
    Public ReadOnly Hosts As Dictionary(Of String, StatBucket) = CreateDictionary()
    Public ReadOnly IpAddresses As Dictionary(Of String, StatBucket) = CreateDictionary()
    Public ReadOnly Methods As Dictionary(Of String, StatBucket) = CreateDictionary()
    Public ReadOnly RequestTargets As Dictionary(Of String, StatBucket) = CreateDictionary()
    Public ReadOnly Endpoints As Dictionary(Of String, StatBucket) = CreateDictionary()
    Public ReadOnly TargetDomains As Dictionary(Of String, StatBucket) = CreateDictionary()
    Public ReadOnly StatusCodes As Dictionary(Of String, StatBucket) = CreateDictionary()
    Public ReadOnly StatusClasses As Dictionary(Of String, StatBucket) = CreateDictionary()
    Public ReadOnly UserAgents As Dictionary(Of String, StatBucket) = CreateDictionary()
    Public ReadOnly UserAgentFamilies As Dictionary(Of String, StatBucket) = CreateDictionary()
    Public ReadOnly ReferrerHosts As Dictionary(Of String, StatBucket) = CreateDictionary()
    Public ReadOnly Days As Dictionary(Of String, StatBucket) = CreateDictionary()
    Public ReadOnly Hours As Dictionary(Of String, StatBucket) = CreateDictionary()
    Public ReadOnly Formats As Dictionary(Of String, StatBucket) = CreateDictionary()
    Public ReadOnly ExtraFieldCounts As Dictionary(Of String, StatBucket) = CreateDictionary()

    Public ReadOnly ParseErrors As List(Of ParseErrorInfo) = New List(Of ParseErrorInfo)()
    ''' <summary>
    ''' Names of the groups that reached the key cap. The summary table lists them.
    ''' </summary>
    Public ReadOnly TruncatedGroups As HashSet(Of String) = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>
    ''' Nothing in this class sets TotalLines, so the caller must set it. ParsePercent and the
    ''' summary read it.
    ''' </summary>
    Public Property TotalLines As Long
    Public Property ParsedLines As Long
    Public Property FailedLines As Long
    Public Property TotalBytesSent As Long
    ''' <summary>
    ''' Both stay Nothing until an entry with a timestamp arrives, and the summary then shows a
    ''' dash.
    ''' </summary>
    Public Property FirstTimestamp As DateTimeOffset?
    Public Property LastTimestamp As DateTimeOffset?
    Public Property Detection As DetectionResult

    Private Shared Function CreateDictionary() As Dictionary(Of String, StatBucket)
        Return New Dictionary(Of String, StatBucket)(StringComparer.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Counts the entry once in each group it yields a key for. TargetDomains and ReferrerHosts are
    ''' skipped when their key is empty, and Days and Hours are skipped when there is no timestamp,
    ''' so the shares in those groups can add up to less than 100%.
    ''' </summary>
    Public Sub AddEntry(entry As ParsedLogEntry)
        ParsedLines += 1
        ' Negative byte counts add nothing to the overall total.
        TotalBytesSent += Math.Max(0L, entry.BytesSent)

        AddToGroup(Hosts, Normalize(entry.Host, "(хост не указан)"), entry.BytesSent, "Хосты")
        AddToGroup(IpAddresses, Normalize(entry.IpAddress, "(IP не указан)"), entry.BytesSent, "IP-адреса")
        AddToGroup(Methods, Normalize(entry.Method, "(метод не указан)"), entry.BytesSent, "Методы")
        AddToGroup(RequestTargets, Normalize(entry.RequestTarget, "(URL не указан)"), entry.BytesSent, "Полные URL")
        AddToGroup(Endpoints, Normalize(entry.Endpoint, "(путь не указан)"), entry.BytesSent, "Разделы сайта")
        If Not String.IsNullOrWhiteSpace(entry.TargetDomain) Then
            ' The domain is used as given, with no Normalize trimming or placeholder.
            AddToGroup(TargetDomains, entry.TargetDomain, entry.BytesSent, "Целевые домены")
        End If

        Dim status As String = Normalize(entry.StatusCode, "(статус не указан)")
        AddToGroup(StatusCodes, status, entry.BytesSent, "HTTP-статусы")
        ' The class comes from the normalized status, so the placeholder for a missing status
        ' falls into "Прочие".
        AddToGroup(StatusClasses, GetStatusClass(status), entry.BytesSent, "Классы статусов")
        AddToGroup(UserAgents, Normalize(entry.UserAgent, "(User-Agent не указан)"), entry.BytesSent, "User-Agent")
        ' The family is worked out from the raw User-Agent, not the trimmed one.
        AddToGroup(UserAgentFamilies, GetUserAgentFamily(entry.UserAgent), entry.BytesSent, "Браузеры и роботы")

        Dim referrerHost As String = GetHostFromUrl(entry.Referrer)
        If Not String.IsNullOrWhiteSpace(referrerHost) Then
            AddToGroup(ReferrerHosts, referrerHost, entry.BytesSent, "Источники переходов")
        End If

        If entry.Timestamp IsNot Nothing Then
            Dim timestamp As DateTimeOffset = entry.Timestamp.Value
            If FirstTimestamp Is Nothing OrElse timestamp < FirstTimestamp Then
                FirstTimestamp = timestamp
            End If
            If LastTimestamp Is Nothing OrElse timestamp > LastTimestamp Then
                LastTimestamp = timestamp
            End If
            ' Keys are formatted in the timestamp's own offset, not UTC, with zero-padded
            ' year-first fields and the hour rounded down to :00. This keeps ordinal sorting
            ' chronological within one offset.
            AddToGroup(Days, timestamp.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture), entry.BytesSent, "Дни")
            AddToGroup(Hours, timestamp.ToString("yyyy-MM-dd HH:00", CultureInfo.InvariantCulture), entry.BytesSent, "Часы")
        End If

        AddToGroup(Formats, Normalize(entry.FormatName, "Неизвестный"), entry.BytesSent, "Форматы")
        ' The key is the number of extra fields as text, such as "0" or "3".
        AddToGroup(ExtraFieldCounts, entry.ExtraFields.Count.ToString(CultureInfo.InvariantCulture), entry.BytesSent, "Дополнительные поля")
    End Sub

    ''' <summary>
    ''' Every failure is counted, but only the first 200 are kept. Null text is stored as empty, and
    ''' text longer than 1200 characters is cut and given an ellipsis, so a fragment is at most 1201
    ''' characters.
    ''' </summary>
    Public Sub AddFailure(lineNumber As Long, reason As String, lineText As String)
        FailedLines += 1
        If ParseErrors.Count < 200 Then
            Dim fragment As String = If(lineText, String.Empty)
            If fragment.Length > 1200 Then
                fragment = fragment.Substring(0, 1200) & "…"
            End If
            ParseErrors.Add(New ParseErrorInfo() With {.LineNumber = lineNumber, .Reason = reason, .LineText = fragment})
        End If
    End Sub

    ''' <summary>
    ''' A known key adds to its existing bucket. An unknown key gets a new bucket while the group is
    ''' under the cap. Otherwise the group is marked as truncated and the value goes to the shared
    ''' overflow bucket.
    ''' </summary>
    Private Sub AddToGroup(target As Dictionary(Of String, StatBucket), key As String, bytesValue As Long, groupName As String)
        Dim bucket As StatBucket = Nothing

        If target.TryGetValue(key, bucket) Then
            bucket.Add(bytesValue)
            Return
        End If

        If target.Count < MaxUniqueKeysPerGroup Then
            bucket = New StatBucket()
            bucket.Add(bytesValue)
            target.Add(key, bucket)
            Return
        End If

        TruncatedGroups.Add(groupName)
        ' The overflow bucket is created on first use and reused after that.
        If Not target.TryGetValue(OverflowKey, bucket) Then
            bucket = New StatBucket()
            target(OverflowKey) = bucket
        End If
        bucket.Add(bytesValue)
    End Sub

    ''' <summary>
    ''' Null, whitespace or "-" become the placeholder, and anything else is trimmed. For example, "
    ''' GET " becomes "GET".
    ''' </summary>
    Private Shared Function Normalize(value As String, emptyValue As String) As String
        If String.IsNullOrWhiteSpace(value) OrElse value = "-" Then Return emptyValue
        Return value.Trim()
    End Function

    ''' <summary>
    ''' Only exactly three characters with a leading digit are classified. For example, "404" maps
    ''' to 4xx, while "4040", a placeholder, or a leading 0 or 6–9 falls through to "Прочие".
    ''' </summary>
    Private Shared Function GetStatusClass(status As String) As String
        If status IsNot Nothing AndAlso status.Length = 3 AndAlso Char.IsDigit(status(0)) Then
            Select Case status(0)
                Case "1"c : Return "1xx — информационные"
                Case "2"c : Return "2xx — успешно"
                Case "3"c : Return "3xx — перенаправления"
                Case "4"c : Return "4xx — ошибки клиента"
                Case "5"c : Return "5xx — ошибки сервера"
            End Select
        End If
        Return "Прочие"
    End Function

    ''' <summary>
    ''' Order matters. Bot words are checked first, so a Googlebot string that also holds "chrome/"
    ''' is counted as a robot. Edge, Opera and the Yandex browser are tested before Chrome because
    ''' their strings also contain "chrome/". Safari is matched only when "chrome/" is absent.
    ''' </summary>
    Private Shared Function GetUserAgentFamily(userAgent As String) As String
        If String.IsNullOrWhiteSpace(userAgent) OrElse userAgent = "-" Then Return "Не указан"
        Dim value As String = userAgent.ToLowerInvariant()
        If value.Contains("bot") OrElse value.Contains("crawler") OrElse value.Contains("spider") OrElse value.Contains("slurp") Then
            If value.Contains("googlebot") Then Return "Googlebot"
            If value.Contains("yandex") Then Return "YandexBot"
            If value.Contains("bingbot") Then Return "Bingbot"
            Return "Другой робот"
        End If
        If value.Contains("edg/") OrElse value.Contains("edge/") Then Return "Microsoft Edge"
        If value.Contains("opr/") OrElse value.Contains("opera") Then Return "Opera"
        If value.Contains("yabrowser") Then Return "Яндекс Браузер"
        If value.Contains("chrome/") OrElse value.Contains("crios/") Then Return "Google Chrome"
        If value.Contains("firefox/") OrElse value.Contains("fxios/") Then Return "Mozilla Firefox"
        If value.Contains("safari/") AndAlso Not value.Contains("chrome/") Then Return "Safari"
        If value.Contains("curl/") Then Return "curl"
        If value.Contains("wget/") Then Return "wget"
        Return "Другой User-Agent"
    End Function

    Private Shared Function GetHostFromUrl(value As String) As String
        If String.IsNullOrWhiteSpace(value) OrElse value = "-" Then Return String.Empty
        Dim parsedUri As Uri = Nothing
        ' Only absolute URIs yield a host, which is lowercased. A relative referrer such as
        ' "/page" returns empty and is skipped by AddEntry.
        If Uri.TryCreate(value, UriKind.Absolute, parsedUri) Then Return parsedUri.Host.ToLowerInvariant()
        Return String.Empty
    End Function

    ''' <summary>
    ''' Column names are fixed and captions hold the display text. Chronological mode sorts keys as
    ''' strings, which suits the zero-padded Day and Hour keys. Otherwise rows are ordered by count,
    ''' highest first, with ties broken by key. At most maxRows rows are emitted.
    ''' </summary>
    Public Function BuildGroupTable(source As Dictionary(Of String, StatBucket), firstColumnName As String, Optional chronological As Boolean = False, Optional maxRows As Integer = 5000) As DataTable
        Dim table As DataTable = New DataTable()

        Dim firstColumn As DataColumn = table.Columns.Add("GroupValue", GetType(String))
        firstColumn.Caption = firstColumnName

        Dim requestColumn As DataColumn = table.Columns.Add("RequestCount", GetType(Long))
        requestColumn.Caption = "Запросы"

        Dim shareColumn As DataColumn = table.Columns.Add("SharePercent", GetType(Decimal))
        shareColumn.Caption = "Доля, %"

        Dim bytesColumn As DataColumn = table.Columns.Add("BytesSent", GetType(Long))
        bytesColumn.Caption = "Отдано данных"

        Dim ordered = If(chronological,
                         source.OrderBy(Function(item) item.Key, StringComparer.OrdinalIgnoreCase),
                         source.OrderByDescending(Function(item) item.Value.Count).ThenBy(Function(item) item.Key, StringComparer.OrdinalIgnoreCase))
        ' Max(1) avoids dividing by zero when nothing was parsed. For example, 3 hits out of 8
        ' parsed lines gives 37.5, rounded to four decimal places.
        Dim totalRequests As Decimal = Math.Max(1D, CDec(ParsedLines))
        Dim count As Integer = 0
        For Each item In ordered
            If count >= maxRows Then Exit For
            Dim share As Decimal = Decimal.Round(CDec(item.Value.Count) * 100D / totalRequests, 4)
            table.Rows.Add(item.Key, item.Value.Count, share, item.Value.Bytes)
            count += 1
        Next

        Return table
    End Function

    Public Function BuildErrorsTable() As DataTable
        Dim table As DataTable = New DataTable()
        Dim lineColumn As DataColumn = table.Columns.Add("LineNumber", GetType(Long))
        lineColumn.Caption = "Строка"
        Dim reasonColumn As DataColumn = table.Columns.Add("Reason", GetType(String))
        reasonColumn.Caption = "Причина"
        Dim lineTextColumn As DataColumn = table.Columns.Add("Fragment", GetType(String))
        lineTextColumn.Caption = "Фрагмент"

        ' One row per stored error, so there are never more than 200 rows.
        For Each errorInfo As ParseErrorInfo In ParseErrors
            table.Rows.Add(errorInfo.LineNumber, errorInfo.Reason, errorInfo.LineText)
        Next

        Return table
    End Function

    ''' <summary>
    ''' Counts use the current culture's digit grouping. The Detection rows appear only when
    ''' Detection is set, and the truncation row appears only when some group hit the cap.
    ''' </summary>
    Public Function BuildSummaryTable() As DataTable
        Dim table As DataTable = New DataTable()
        Dim metricColumn As DataColumn = table.Columns.Add("Metric", GetType(String))
        metricColumn.Caption = "Показатель"
        Dim valueColumn As DataColumn = table.Columns.Add("Value", GetType(String))
        valueColumn.Caption = "Значение"

        table.Rows.Add("Всего строк", TotalLines.ToString("N0", CultureInfo.CurrentCulture))
        table.Rows.Add("Успешно разобрано", ParsedLines.ToString("N0", CultureInfo.CurrentCulture))
        table.Rows.Add("Не удалось разобрать", FailedLines.ToString("N0", CultureInfo.CurrentCulture))
        table.Rows.Add("Процент разбора", String.Format(CultureInfo.CurrentCulture, "{0:N2}%", ParsePercent))
        table.Rows.Add("Уникальных IP", IpAddresses.Count.ToString("N0", CultureInfo.CurrentCulture))
        table.Rows.Add("Уникальных URL", RequestTargets.Count.ToString("N0", CultureInfo.CurrentCulture))
        table.Rows.Add("Уникальных User-Agent", UserAgents.Count.ToString("N0", CultureInfo.CurrentCulture))
        table.Rows.Add("Отдано данных", HumanizeBytes(TotalBytesSent))
        table.Rows.Add("Начало периода", If(FirstTimestamp Is Nothing, "—", FirstTimestamp.Value.ToString("dd.MM.yyyy HH:mm:ss zzz")))
        table.Rows.Add("Конец периода", If(LastTimestamp Is Nothing, "—", LastTimestamp.Value.ToString("dd.MM.yyyy HH:mm:ss zzz")))
        If Detection IsNot Nothing Then
            table.Rows.Add("Определённый формат", Detection.FormatName)
            table.Rows.Add("Уверенность определения", Detection.ConfidencePercent.ToString(CultureInfo.CurrentCulture) & "%")
            table.Rows.Add("Кодировка", Detection.EncodingName)
            table.Rows.Add("Структура", Detection.StructureDescription)
        End If
        If TruncatedGroups.Count > 0 Then
            table.Rows.Add("Ограничены по памяти", String.Join(", ", TruncatedGroups.ToArray()))
        End If

        Return table
    End Function

    Public ReadOnly Property ParsePercent As Decimal
        Get
            ' Returns 0 when TotalLines was never set. For example, 950 parsed out of 1000 gives
            ' 95.00.
            If TotalLines <= 0 Then Return 0D
            Return Decimal.Round(CDec(ParsedLines) * 100D / CDec(TotalLines), 2)
        End Get
    End Property

    ''' <summary>
    ''' Divides by 1024 until the value is under 1024 or the unit reaches ТБ. For example, 1536
    ''' gives "1.50 КБ" with the culture's separator. Negative input shows as 0.00 Б, and sizes
    ''' above the largest unit stay in ТБ.
    ''' </summary>
    Public Shared Function HumanizeBytes(bytesValue As Long) As String
        Dim size As Double = Math.Max(0L, bytesValue)
        Dim units As String() = {"Б", "КБ", "МБ", "ГБ", "ТБ"}
        Dim index As Integer = 0
        While size >= 1024D AndAlso index < units.Length - 1
            size /= 1024D
            index += 1
        End While
        Return String.Format(CultureInfo.CurrentCulture, "{0:N2} {1}", size, units(index))
    End Function
End Class
