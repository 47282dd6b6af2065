Imports System.Text
Imports ApacheLogAnalyzer

''' <summary>
''' Parsing is checked on single lines. Encoding and format detection are checked on temporary
''' files.
''' </summary>
Public Class ApacheLogParserTests
    Private Const Agent As String = "Mozilla/5.0 (X11) Gecko/20100101 Firefox/118.0"

    ''' <summary>
    ''' The parser's error message is the assertion text, so a failed parse reports its reason.
    ''' </summary>
    Private Shared Function Parse(line As String) As ParsedLogEntry
        Dim entry As ParsedLogEntry = Nothing
        Dim errorMessage As String = Nothing
        Assert.True(New ApacheLogParser().ParseLine(line, entry, errorMessage), errorMessage)
        Return entry
    End Function

    ''' <summary>
    ''' A host-like field before the address adds vhost. Two quoted fields after the size make
    ''' Combined. Unquoted trailing fields become extra_N and add "+ дополнительные поля".
    ''' </summary>
    <Theory>
    <InlineData("203.0.113.5 - - [10/Oct/2023:13:55:36 +0300] ""GET / HTTP/1.1"" 200 512",
                "Common Log Format", "[1] remote_addr → [2] ident → [3] auth_user → [4] time → [5] request → [6] status → [7] bytes")>
    <InlineData("203.0.113.5 - - [10/Oct/2023:13:55:36 +0300] ""GET / HTTP/1.1"" 200 512 ""-"" """ & Agent & """",
                "Combined Log Format", "[1] remote_addr → [2] ident → [3] auth_user → [4] time → [5] request → [6] status → [7] bytes → [8] referer → [9] user_agent")>
    <InlineData("shop.example 203.0.113.5 - - [10/Oct/2023:13:55:36 +0300] ""GET / HTTP/1.1"" 200 512 ""-"" """ & Agent & """",
                "VHost Combined", "[1] vhost → [2] remote_addr → [3] ident → [4] auth_user → [5] time → [6] request → [7] status → [8] bytes → [9] referer → [10] user_agent")>
    <InlineData("shop.example 203.0.113.5 - - [10/Oct/2023:13:55:36 +0300] ""GET / HTTP/1.1"" 200 512",
                "VHost Common", "[1] vhost → [2] remote_addr → [3] ident → [4] auth_user → [5] time → [6] request → [7] status → [8] bytes")>
    <InlineData("203.0.113.5 - - [10/Oct/2023:13:55:36 +0300] ""GET / HTTP/1.1"" 200 512 ""-"" """ & Agent & """ 0.042 TLSv1.3",
                "Combined + дополнительные поля", "[1] remote_addr → [2] ident → [3] auth_user → [4] time → [5] request → [6] status → [7] bytes → [8] referer → [9] user_agent → [10] extra_1 → [11] extra_2")>
    <InlineData("203.0.113.5 - - [10/Oct/2023:13:55:36 +0300] ""GET / HTTP/1.1"" 200 512 0.042",
                "Common + дополнительные поля", "[1] remote_addr → [2] ident → [3] auth_user → [4] time → [5] request → [6] status → [7] bytes → [8] extra_1")>
    Public Sub LinesAreNamedByTheirFormatAndStructure(line As String, formatName As String, fieldLayout As String)
        Dim entry As ParsedLogEntry = Parse(line)
        Assert.Equal(formatName, entry.FormatName)
        Assert.Equal(fieldLayout, entry.StructureDescription)
    End Sub

    <Theory>
    <InlineData("   ", "Пустая строка")>
    <InlineData("203.0.113.5 - [10/Oct/2023:13:55:36 +0300]", "Слишком мало полей")>
    <InlineData("203.0.113.5 - - 200 512 GET", "Не найден HTTP-запрос")>
    Public Sub UnreadableLinesFailWithTheirReason(line As String, reason As String)
        Dim entry As ParsedLogEntry = Nothing
        Dim errorMessage As String = Nothing
        Assert.False(New ApacheLogParser().ParseLine(line, entry, errorMessage))
        Assert.Equal(reason, errorMessage)
        ' On failure the entry stays Nothing.
        Assert.Null(entry)
    End Sub

    <Fact>
    Public Sub FieldsAreReadByTheirShape()
        ' The comma after the address is removed. The request splits into the first word, the last
        ' word, and everything between them as the target, so "/a b" keeps its space.
        Dim entry As ParsedLogEntry = Parse("shop.example 203.0.113.5, - alice [10/Oct/2023:13:55:36 +0300] ""POST /a b HTTP/1.1"" 404 - ""https://Search.Example/q"" """ & Agent & """")
        Assert.Equal({"shop.example", "203.0.113.5", "-", "alice", "POST", "/a b", "HTTP/1.1", "404", "https://Search.Example/q", Agent},
                     {entry.Host, entry.IpAddress, entry.Identity, entry.AuthUser, entry.Method, entry.RequestTarget, entry.Protocol, entry.StatusCode, entry.Referrer, entry.UserAgent})
        ' A "-" size counts as nothing sent.
        Assert.Equal(0L, entry.BytesSent)
        ' A host name in place of the address leaves the address empty; the status is no address.
        Dim named As ParsedLogEntry = Parse("client.example.net - - [10/Oct/2023:13:55:36 +0300] ""GET / HTTP/1.1"" 200 512")
        Assert.Equal({"", "200"}, {named.IpAddress, named.StatusCode})
    End Sub

    <Fact>
    Public Sub DatesReadWithOrWithoutAColonInTheOffset()
        Dim expected As New DateTimeOffset(2023, 10, 10, 13, 55, 36, TimeSpan.FromHours(3))
        Assert.Equal(expected, Parse("203.0.113.5 - - [10/Oct/2023:13:55:36 +0300] ""GET / HTTP/1.1"" 200 1").Timestamp)
        Assert.Equal(expected, Parse("203.0.113.5 - - [10/Oct/2023:13:55:36 +03:00] ""GET / HTTP/1.1"" 200 1").Timestamp)
        ' A bracketed field that is no date is still taken as the time, and left empty.
        Dim undated As ParsedLogEntry = Parse("203.0.113.5 - - [yesterday] ""GET / HTTP/1.1"" 200 1")
        ' The bracketed field is used up as the time, so it does not show up again as an extra
        ' field.
        Assert.Null(undated.Timestamp)
        Assert.Empty(undated.ExtraFields)
    End Sub

    <Fact>
    Public Sub UserAgentAndReferrerAreChosenByContentThenByPosition()
        ' A URL-like agent is still the agent; the referrer is the other quoted field.
        Dim scored As ParsedLogEntry = Parse("203.0.113.5 - - [10/Oct/2023:13:55:36 +0300] ""GET / HTTP/1.1"" 200 1 ""https://a.example/"" ""curl/8.0 (https://b.example/)""")
        Assert.Equal("curl/8.0 (https://b.example/)", scored.UserAgent)
        Assert.Equal("https://a.example/", scored.Referrer)

        ' With no agent that scores, the last remaining quoted field is the agent and the first the referrer.
        Dim unscored As ParsedLogEntry = Parse("203.0.113.5 - - [10/Oct/2023:13:55:36 +0300] ""GET / HTTP/1.1"" 200 1 ""local"" ""probe""")
        Assert.Equal("probe", unscored.UserAgent)
        Assert.Equal("local", unscored.Referrer)

        ' A single remaining field that looks like a referrer is not taken as the agent.
        Dim referrerOnly As ParsedLogEntry = Parse("203.0.113.5 - - [10/Oct/2023:13:55:36 +0300] ""GET / HTTP/1.1"" 200 1 ""https://a.example/""")
        Assert.Equal("", referrerOnly.UserAgent)
        Assert.Equal("https://a.example/", referrerOnly.Referrer)
    End Sub

    <Theory>
    <InlineData("http://Proxy.Example:8080/path/x?y=1", "/path/x", "proxy.example")>
    <InlineData("/go?site=Example.com%3A8080%2Fpath", "/go", "example.com")>
    <InlineData("/go?a=1&URL=https%3A%2F%2FNews.Example%2Fitem", "/go", "news.example")>
    <InlineData("/go?target=//cdn.example/lib.js", "/go", "cdn.example")>
    <InlineData("/go?host=[::1]:80", "/go", "[::1]:80")>
    <InlineData("/go?q=1", "/go", "")>
    <InlineData("?", "/", "")>
    Public Sub EndpointAndTargetDomainComeFromTheRequestTarget(target As String, endpoint As String, domain As String)
        ' The endpoint is the path without its query string. The domain comes from an absolute
        ' target, or from a query value that looks like a host, which is percent-decoded and
        ' lower-cased, with any port dropped except for a bracketed address.
        Dim entry As ParsedLogEntry = Parse("203.0.113.5 - - [10/Oct/2023:13:55:36 +0300] ""GET " & target & " HTTP/1.1"" 200 1")
        Assert.Equal(endpoint, entry.Endpoint)
        Assert.Equal(domain, entry.TargetDomain)
    End Sub

    <Fact>
    Public Sub EncodingComesFromTheByteOrderMarkThenStrictUtf8ThenCodePage1251()
        ' The helper writes each byte set to a temporary file, because DetectEncoding takes a
        ' path.
        Dim detect As Func(Of Byte(), Encoding) =
            Function(bytes)
                Dim filePath As String = Path.GetTempFileName()
                File.WriteAllBytes(filePath, bytes)
                Return ApacheLogParser.DetectEncoding(filePath)
            End Function
        Dim text As String = "GET /путь"

        Assert.Equal(Encoding.UTF8.GetPreamble(), detect(New UTF8Encoding(True).GetPreamble().Concat(Encoding.ASCII.GetBytes("x")).ToArray()).GetPreamble())
        Assert.Equal(1200, detect(Encoding.Unicode.GetPreamble().Concat(Encoding.Unicode.GetBytes(text)).ToArray()).CodePage)
        Assert.Equal(1201, detect(Encoding.BigEndianUnicode.GetPreamble().Concat(Encoding.BigEndianUnicode.GetBytes(text)).ToArray()).CodePage)
        ' Plain UTF-8 is expected to come back with no byte order mark, so text written back out
        ' with that encoding gains none.
        Dim plainUtf8 As Encoding = detect(Encoding.UTF8.GetBytes(text))
        Assert.Equal(65001, plainUtf8.CodePage)
        Assert.Empty(plainUtf8.GetPreamble())
        ' Cyrillic bytes in code page 1251 are not valid UTF-8, so the expected result falls back
        ' to 1251.
        Assert.Equal(1251, detect(Encoding.GetEncoding(1251).GetBytes(text)).CodePage)

        ' A 64 KB sample that ends inside a two-byte character is still UTF-8.
        Dim cut As Byte() = Encoding.UTF8.GetBytes(New String("a"c, 65535) & "ж")
        ' The text is 65535 one-byte letters plus a two-byte letter, 65537 bytes in all, so a
        ' 65536-byte sample ends in the middle of that last character.
        Assert.Equal(65001, detect(cut).CodePage)
    End Sub

    <Fact>
    Public Sub DetectFileReportsTheCommonestFormatAndItsShareOfTheSample()
        Dim filePath As String = Path.GetTempFileName()
        File.WriteAllText(filePath, String.Join(vbLf,
            "203.0.113.5 - - [10/Oct/2023:13:55:36 +0300] ""GET / HTTP/1.1"" 200 1 ""-"" """ & Agent & """",
            "",
            "203.0.113.5 - - [10/Oct/2023:13:55:37 +0300] ""GET / HTTP/1.1"" 200 1 ""-"" """ & Agent & """",
            "203.0.113.5 - - [10/Oct/2023:13:55:38 +0300] ""GET / HTTP/1.1"" 200 1",
            "broken"))

        ' The blank line is not counted, which leaves 4 sample lines. Two of those four are
        ' Combined, giving 50%, while the Common line and the broken line count against it.
        Dim detection As DetectionResult = New ApacheLogParser().DetectFile(filePath, New UTF8Encoding(False))
        Assert.Equal("Combined Log Format", detection.FormatName)
        Assert.Equal(50, detection.ConfidencePercent)
        Assert.Equal(4, detection.SampleLines)
        Assert.Equal("utf-8", detection.EncodingName)
        Assert.StartsWith("[1] remote_addr", detection.StructureDescription)
    End Sub
End Class
