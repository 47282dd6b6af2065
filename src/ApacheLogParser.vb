' Parses a single Apache access-log line by splitting it into plain, quoted and bracketed tokens.
' Roles are then given to tokens by their content rather than their position: date, request,
' status, bytes, address, virtual host, identity, user, user agent and referrer, with any
' leftovers kept as extra fields. One set of used token indexes and one index-to-name map are
' passed through these steps, so each token ends with exactly one name, and later finders skip
' indexes that earlier ones claimed. DetectFile runs ParseLine over up to 250 non-blank lines and
' reports the most frequent format name and structure with a confidence percentage. DetectEncoding
' picks the encoding that DetectFile should read the file with.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Net
Imports System.Text

Public Class ApacheLogParser
    ''' <summary>
    ''' Query parameter names whose value ExtractTargetDomain reports as the requested domain. Keys
    ''' are lowercased before the lookup, and the first matching parameter in the query wins.
    ''' </summary>
    Private Shared ReadOnly TargetParameterNames As String() = {"url", "domain", "host", "site", "target"}

    ''' <summary>
    ''' Returns True with entry filled in, or False with errorMessage set and entry left as Nothing.
    ''' It fails only on a blank line, on fewer than four tokens, or when no quoted token can serve
    ''' as the request; every other field is optional and keeps its default when not found. The
    ''' order of the finders matters: the date comes first because the request search prefers tokens
    ''' after it, status and bytes are searched relative to the request, and the host is judged by
    ''' the token just before the address.
    ''' </summary>
    Public Function ParseLine(line As String, ByRef entry As ParsedLogEntry, ByRef errorMessage As String) As Boolean
        entry = Nothing
        errorMessage = String.Empty

        If String.IsNullOrWhiteSpace(line) Then
            errorMessage = "Пустая строка"
            Return False
        End If

        Dim tokens As List(Of LogToken) = Tokenize(line)
        If tokens.Count < 4 Then
            errorMessage = "Слишком мало полей"
            Return False
        End If

        ' Returns the first bracketed token that parses as a date. If none parses, it falls back
        ' to the first bracketed token at all, and it returns -1 only when the line has no
        ' brackets.
        Dim timeIndex As Integer = FindDateIndex(tokens)
        Dim requestIndex As Integer = FindRequestIndex(tokens, timeIndex)
        If requestIndex < 0 Then
            errorMessage = "Не найден HTTP-запрос"
            Return False
        End If

        Dim statusIndex As Integer = FindStatusIndex(tokens, requestIndex)
        Dim bytesIndex As Integer = FindBytesIndex(tokens, statusIndex, requestIndex)
        ' Independent of the date and the request: this is the first plain token anywhere in the
        ' line that passes IsIpAddress.
        Dim ipIndex As Integer = FindIpIndex(tokens)
        Dim hostIndex As Integer = FindHostIndex(tokens, ipIndex, timeIndex)

        Dim result As New ParsedLogEntry()
        Dim usedTokens As New HashSet(Of Integer)()
        Dim fieldNames As New Dictionary(Of Integer, String)()

        If hostIndex >= 0 Then
            result.Host = tokens(hostIndex).Text
            MarkField(usedTokens, fieldNames, hostIndex, "vhost")
        End If

        If ipIndex >= 0 Then
            result.IpAddress = tokens(ipIndex).Text.Trim().TrimEnd(","c)
            MarkField(usedTokens, fieldNames, ipIndex, "remote_addr")
        End If

        ' Identity and auth user are looked for only strictly between the address and the time. In
        ' the seven-token example, the two "-" tokens at indexes 1 and 2 become ident and
        ' auth_user.
        If ipIndex >= 0 AndAlso timeIndex > ipIndex Then
            Dim identityIndex As Integer = FindNextUnmarkedPlain(tokens, usedTokens, ipIndex + 1, timeIndex - 1)
            If identityIndex >= 0 Then
                result.Identity = tokens(identityIndex).Text
                MarkField(usedTokens, fieldNames, identityIndex, "ident")
            End If

            ' Starts after whichever is later, the identity or the address. When no identity was
            ' found, identityIndex is -1, so the search restarts just after the address.
            Dim authUserIndex As Integer = FindNextUnmarkedPlain(tokens, usedTokens, Math.Max(identityIndex, ipIndex) + 1, timeIndex - 1)
            If authUserIndex >= 0 Then
                result.AuthUser = tokens(authUserIndex).Text
                MarkField(usedTokens, fieldNames, authUserIndex, "auth_user")
            End If
        End If

        ' The time token is marked even when its text fails to parse. An unparseable bracketed
        ' value therefore still shows as "time" in the structure, is not listed as an extra, and
        ' leaves Timestamp at its default.
        If timeIndex >= 0 Then
            Dim parsedDate As DateTimeOffset
            If TryParseApacheDate(tokens(timeIndex).Text, parsedDate) Then
                result.Timestamp = parsedDate
            End If
            MarkField(usedTokens, fieldNames, timeIndex, "time")
        End If

        ' The request token is always marked, even when FindRequestIndex picked it by its
        ' last-resort rule and it does not look like HTTP.
        ParseRequest(tokens(requestIndex).Text, result.Method, result.RequestTarget, result.Protocol)
        result.Endpoint = ExtractEndpoint(result.RequestTarget)
        result.TargetDomain = ExtractTargetDomain(result.RequestTarget)
        MarkField(usedTokens, fieldNames, requestIndex, "request")

        If statusIndex >= 0 Then
            result.StatusCode = tokens(statusIndex).Text
            MarkField(usedTokens, fieldNames, statusIndex, "status")
        End If

        If bytesIndex >= 0 Then
            Dim bytesValue As Long
            ' IsByteCountToken also accepts "-", which fails this parse, so such a line records 0
            ' bytes.
            If Long.TryParse(tokens(bytesIndex).Text, NumberStyles.Integer, CultureInfo.InvariantCulture, bytesValue) Then
                result.BytesSent = bytesValue
            Else
                result.BytesSent = 0
            End If
            MarkField(usedTokens, fieldNames, bytesIndex, "bytes")
        End If

        ' Every quoted token except the request competes for user agent and referrer. The date is
        ' bracketed and the address and host are plain, so none of them can enter this list.
        Dim quotedCandidates As New List(Of Integer)()
        For index As Integer = 0 To tokens.Count - 1
            If tokens(index).Kind = LogTokenKind.Quoted AndAlso index <> requestIndex Then
                quotedCandidates.Add(index)
            End If
        Next

        Dim userAgentIndex As Integer = FindUserAgentIndex(tokens, quotedCandidates)
        If userAgentIndex >= 0 Then
            result.UserAgent = tokens(userAgentIndex).Text
            MarkField(usedTokens, fieldNames, userAgentIndex, "user_agent")
        End If

        Dim referrerIndex As Integer = FindReferrerIndex(tokens, quotedCandidates, userAgentIndex)
        If referrerIndex >= 0 Then
            result.Referrer = tokens(referrerIndex).Text
            MarkField(usedTokens, fieldNames, referrerIndex, "referer")
        End If

        ' This runs only when no candidate reached a score of 20. It reads the marks set so far,
        ' so the referrer chosen above is already excluded.
        If userAgentIndex < 0 Then
            Dim fallbackUserAgentIndex As Integer = FindFallbackUserAgentIndex(tokens, usedTokens)
            If fallbackUserAgentIndex >= 0 AndAlso fallbackUserAgentIndex <> referrerIndex Then
                result.UserAgent = tokens(fallbackUserAgentIndex).Text
                MarkField(usedTokens, fieldNames, fallbackUserAgentIndex, "user_agent")
            End If
        End If

        ' When nothing looked like a referrer, the first quoted token still unmarked becomes the
        ' referrer. This happens after the user-agent fallback has made its pick.
        If referrerIndex < 0 Then
            Dim fallbackReferrerIndex As Integer = FindFirstUnmarkedQuoted(tokens, usedTokens)
            If fallbackReferrerIndex >= 0 Then
                result.Referrer = tokens(fallbackReferrerIndex).Text
                MarkField(usedTokens, fieldNames, fallbackReferrerIndex, "referer")
            End If
        End If

        ' Whatever is still unmarked is kept in line order and named extra_1, extra_2 and so on.
        ' After this every token has a name, so lines with the same layout give equal structure
        ' strings.
        Dim extraIndex As Integer = 0
        For index As Integer = 0 To tokens.Count - 1
            If Not usedTokens.Contains(index) Then
                extraIndex += 1
                result.ExtraFields.Add(tokens(index).Text)
                MarkField(usedTokens, fieldNames, index, "extra_" & extraIndex.ToString(CultureInfo.InvariantCulture))
            End If
        Next

        ' The format name depends only on which fields ended up filled, so it must come after
        ' every assignment, extras included.
        result.FormatName = DetermineFormatName(result)
        result.StructureDescription = BuildDetectedStructure(tokens.Count, fieldNames)

        entry = result
        Return True
    End Function

    ''' <summary>
    ''' Opens the file with FileShare.ReadWrite so that a log still being written can be read. Only
    ''' non-blank lines count toward the 250-line sample. Lines that ParseLine rejects still count
    ''' in the denominator but add to no variant, so confidence is the share of sampled lines whose
    ''' format name equals the most common one; for example, 180 of 250 gives 72.
    ''' </summary>
    Public Function DetectFile(filePath As String, encoding As Encoding) As DetectionResult
        ' Format names are grouped ignoring case, while structures must match exactly.
        Dim formatVariants As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        Dim structureVariants As New Dictionary(Of String, Integer)(StringComparer.Ordinal)
        Dim parsedLines As Integer = 0

        Using stream As New FileStream(filePath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            ' Passing True lets a byte order mark in the file override the given encoding; the
            ' reader buffer is 64 KB.
            Using reader As New StreamReader(stream, encoding, True, 64 * 1024)
                While Not reader.EndOfStream AndAlso parsedLines < 250
                    Dim line As String = reader.ReadLine()
                    If String.IsNullOrWhiteSpace(line) Then
                        Continue While
                    End If

                    parsedLines += 1
                    Dim parsed As ParsedLogEntry = Nothing
                    Dim parseError As String = String.Empty
                    If ParseLine(line, parsed, parseError) Then
                        Increment(formatVariants, parsed.FormatName)
                        Increment(structureVariants, parsed.StructureDescription)
                    End If
                End While
            End Using
        End Using

        Dim bestFormat As String = "Формат не определён"
        Dim bestFormatCount As Integer = 0
        ' Strict greater-than keeps, on a tie, the variant the loop reached first. When nothing
        ' parsed, the default label is kept.
        For Each item In formatVariants
            If item.Value > bestFormatCount Then
                bestFormatCount = item.Value
                bestFormat = item.Key
            End If
        Next

        Dim bestStructure As String = "Структура не определена"
        Dim bestStructureCount As Integer = 0
        For Each item In structureVariants
            If item.Value > bestStructureCount Then
                bestStructureCount = item.Value
                bestStructure = item.Key
            End If
        Next

        ' Confidence stays 0 when no line was sampled, which also avoids dividing by zero.
        Dim confidence As Integer = 0
        If parsedLines > 0 AndAlso bestFormatCount > 0 Then
            confidence = CInt(Math.Round((bestFormatCount * 100.0R) / parsedLines))
        End If

        ' EncodingName reports the encoding that was passed in, even if the reader switched to
        ' another one because of a byte order mark.
        Return New DetectionResult() With {
            .FormatName = bestFormat,
            .ConfidencePercent = confidence,
            .StructureDescription = bestStructure,
            .EncodingName = encoding.WebName,
            .SampleLines = parsedLines
        }
    End Function

    ''' <summary>
    ''' Reads at most the first 64 KB once. A byte order mark decides first. Otherwise the sample is
    ''' decoded as strict UTF-8, and any invalid sequence sends the result to code page 1251. An
    ''' empty file passes the UTF-8 check and gets UTF-8 without a BOM.
    ''' </summary>
    Public Shared Function DetectEncoding(filePath As String) As Encoding
        Dim bytesRead As Integer
        ' VB array bounds are inclusive, so this buffer holds 65536 bytes.
        Dim buffer(65535) As Byte
        Using stream As New FileStream(filePath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            bytesRead = stream.Read(buffer, 0, buffer.Length)
        End Using

        If bytesRead >= 3 AndAlso buffer(0) = &HEF AndAlso buffer(1) = &HBB AndAlso buffer(2) = &HBF Then
            Return New UTF8Encoding(True)
        End If

        ' Both two-byte UTF-16 marks are checked only after the three-byte UTF-8 mark has been
        ' ruled out.
        If bytesRead >= 2 AndAlso buffer(0) = &HFF AndAlso buffer(1) = &HFE Then
            Return Encoding.Unicode
        End If

        If bytesRead >= 2 AndAlso buffer(0) = &HFE AndAlso buffer(1) = &HFF Then
            Return Encoding.BigEndianUnicode
        End If

        ' A full buffer may end in the middle of a multi-byte character. The loop walks back over
        ' up to three continuation bytes (10xxxxxx). If it lands on a lead byte (11xxxxxx), the
        ' check stops just before that byte, so a character cut off by the read limit is not taken
        ' as invalid.
        Dim checkLength As Integer = bytesRead
        If bytesRead = buffer.Length Then
            Dim leadIndex As Integer = bytesRead - 1
            While leadIndex > 0 AndAlso leadIndex > bytesRead - 4 AndAlso (buffer(leadIndex) And &HC0) = &H80
                leadIndex -= 1
            End While
            ' If the last byte is itself a lead byte, the loop does not move and only that byte is
            ' dropped. If the loop ends on an ASCII byte, the full length is checked.
            If buffer(leadIndex) >= &HC0 Then
                checkLength = leadIndex
            End If
        End If

        Try
            ' With throwOnInvalidBytes set, GetString throws DecoderFallbackException instead of
            ' substituting replacement characters. The decoded text is discarded; only the absence
            ' of an exception matters.
            Dim utf8Strict As New UTF8Encoding(False, True)
            utf8Strict.GetString(buffer, 0, checkLength)
            Return New UTF8Encoding(False)
        Catch ex As DecoderFallbackException
            Return Encoding.GetEncoding(1251)
        End Try
    End Function

    ''' <summary>
    ''' Splits on whitespace into three kinds of token. A quoted token runs to the next unescaped
    ''' double quote, and a backslash makes the next character literal while being dropped itself. A
    ''' bracketed token runs to the next ']' with no escaping. An unterminated quote or bracket
    ''' takes the rest of the line. Quotes and brackets start a token only as its first character;
    ''' inside a plain token they are ordinary characters.
    ''' </summary>
    Private Shared Function Tokenize(line As String) As List(Of LogToken)
        Dim tokens As New List(Of LogToken)()
        Dim index As Integer = 0

        While index < line.Length
            While index < line.Length AndAlso Char.IsWhiteSpace(line(index))
                index += 1
            End While

            If index >= line.Length Then
                Exit While
            End If

            ' For example, `"a \"b\" c"` yields the quoted text a "b" c, and `""` yields a quoted
            ' token with empty text.
            If line(index) = """"c Then
                index += 1
                Dim builder As New StringBuilder()
                Dim escaping As Boolean = False

                While index < line.Length
                    Dim c As Char = line(index)
                    If escaping Then
                        builder.Append(c)
                        escaping = False
                    ElseIf c = "\"c Then
                        escaping = True
                    ElseIf c = """"c Then
                        index += 1
                        Exit While
                    Else
                        builder.Append(c)
                    End If

                    index += 1
                End While

                tokens.Add(New LogToken() With {.Text = builder.ToString(), .Kind = LogTokenKind.Quoted})
            ElseIf line(index) = "["c Then
                index += 1
                Dim startIndex As Integer = index
                While index < line.Length AndAlso line(index) <> "]"c
                    index += 1
                End While

                Dim bracketValue As String = line.Substring(startIndex, index - startIndex)
                If index < line.Length AndAlso line(index) = "]"c Then
                    index += 1
                End If

                tokens.Add(New LogToken() With {.Text = bracketValue, .Kind = LogTokenKind.Bracketed})
            Else
                Dim startIndex As Integer = index
                While index < line.Length AndAlso Not Char.IsWhiteSpace(line(index))
                    index += 1
                End While

                tokens.Add(New LogToken() With {.Text = line.Substring(startIndex, index - startIndex), .Kind = LogTokenKind.Plain})
            End If
        End While

        Return tokens
    End Function

    Private Shared Function FindDateIndex(tokens As List(Of LogToken)) As Integer
        Dim fallbackIndex As Integer = -1
        For index As Integer = 0 To tokens.Count - 1
            If tokens(index).Kind = LogTokenKind.Bracketed Then
                If fallbackIndex < 0 Then
                    fallbackIndex = index
                End If

                Dim parsedDate As DateTimeOffset
                If TryParseApacheDate(tokens(index).Text, parsedDate) Then
                    Return index
                End If
            End If
        Next
        Return fallbackIndex
    End Function

    ''' <summary>
    ''' Three passes of falling strictness: first an HTTP-looking quoted token after the date, then
    ''' one anywhere, then any quoted token after the date. Without a date and without an
    ''' HTTP-looking token it returns -1, which makes ParseLine fail.
    ''' </summary>
    Private Shared Function FindRequestIndex(tokens As List(Of LogToken), dateIndex As Integer) As Integer
        Dim index As Integer

        If dateIndex >= 0 Then
            For index = dateIndex + 1 To tokens.Count - 1
                If tokens(index).Kind = LogTokenKind.Quoted AndAlso LooksLikeHttpRequest(tokens(index).Text) Then
                    Return index
                End If
            Next
        End If

        For index = 0 To tokens.Count - 1
            If tokens(index).Kind = LogTokenKind.Quoted AndAlso LooksLikeHttpRequest(tokens(index).Text) Then
                Return index
            End If
        Next

        If dateIndex >= 0 Then
            For index = dateIndex + 1 To tokens.Count - 1
                If tokens(index).Kind = LogTokenKind.Quoted Then
                    Return index
                End If
            Next
        End If

        Return -1
    End Function

    ''' <summary>
    ''' A blank value, a quoted "-", or a value with no word before its first space fails. Known
    ''' methods pass on their first word alone; any other first word passes only if "HTTP/" appears
    ''' somewhere, so "FOO /x HTTP/1.1" passes and "FOO /x" does not.
    ''' </summary>
    Private Shared Function LooksLikeHttpRequest(value As String) As Boolean
        If String.IsNullOrWhiteSpace(value) OrElse value = "-" Then
            Return False
        End If

        Dim firstSpaceIndex As Integer = value.IndexOf(" "c)
        If firstSpaceIndex <= 0 Then
            Return False
        End If

        Dim methodName As String = value.Substring(0, firstSpaceIndex).ToUpperInvariant()
        Select Case methodName
            Case "GET", "POST", "HEAD", "PUT", "DELETE", "PATCH", "OPTIONS", "CONNECT", "TRACE", "PROPFIND", "MKCOL"
                Return True
            Case Else
                Return value.IndexOf("HTTP/", StringComparison.OrdinalIgnoreCase) >= 0
        End Select
    End Function

    ''' <summary>
    ''' Searches after the request first and then before it, returning the first plain token that is
    ''' a status code.
    ''' </summary>
    Private Shared Function FindStatusIndex(tokens As List(Of LogToken), requestIndex As Integer) As Integer
        Dim index As Integer
        For index = requestIndex + 1 To Math.Min(tokens.Count - 1, requestIndex + 5)
            If IsStatusToken(tokens(index)) Then
                Return index
            End If
        Next

        For index = requestIndex + 1 To tokens.Count - 1
            If IsStatusToken(tokens(index)) Then
                Return index
            End If
        Next

        For index = 0 To requestIndex - 1
            If IsStatusToken(tokens(index)) Then
                Return index
            End If
        Next

        Return -1
    End Function

    Private Shared Function IsStatusToken(token As LogToken) As Boolean
        If token.Kind <> LogTokenKind.Plain Then
            Return False
        End If

        Dim value As Integer
        ' Requires exactly three characters and a value from 100 to 599, so "200" passes while
        ' "2000" and "099" fail.
        Return token.Text.Length = 3 AndAlso Integer.TryParse(token.Text, value) AndAlso value >= 100 AndAlso value <= 599
    End Function

    ''' <summary>
    ''' Checks up to five tokens starting just after the status, or just after the request when no
    ''' status was found. For example, with the status at index 5 it checks indexes 6 to 10, capped
    ''' at the last token.
    ''' </summary>
    Private Shared Function FindBytesIndex(tokens As List(Of LogToken), statusIndex As Integer, requestIndex As Integer) As Integer
        Dim startIndex As Integer = If(statusIndex >= 0, statusIndex + 1, requestIndex + 1)
        For index As Integer = startIndex To Math.Min(tokens.Count - 1, startIndex + 4)
            If IsByteCountToken(tokens(index)) Then
                Return index
            End If
        Next

        Return -1
    End Function

    Private Shared Function IsByteCountToken(token As LogToken) As Boolean
        If token.Kind <> LogTokenKind.Plain Then
            Return False
        End If

        ' A lone dash is accepted as a byte count and is stored as 0 by ParseLine.
        If token.Text = "-" Then
            Return True
        End If

        Dim numericValue As Long
        Return Long.TryParse(token.Text, NumberStyles.Integer, CultureInfo.InvariantCulture, numericValue) AndAlso numericValue >= 0
    End Function

    Private Shared Function FindIpIndex(tokens As List(Of LogToken)) As Integer
        For index As Integer = 0 To tokens.Count - 1
            If tokens(index).Kind = LogTokenKind.Plain AndAlso IsIpAddress(tokens(index).Text) Then
                Return index
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Only the token immediately before the address can be the virtual host, and a plain "-" there
    ''' is rejected. When the address is the second token, the token before it is accepted as is.
    ''' Otherwise it is accepted only if a date follows the address and the token looks like a host
    ''' name. An ipIndex of 0 or -1 means no host.
    ''' </summary>
    Private Shared Function FindHostIndex(tokens As List(Of LogToken), ipIndex As Integer, dateIndex As Integer) As Integer
        If ipIndex <= 0 Then
            Return -1
        End If

        Dim candidateIndex As Integer = ipIndex - 1
        Dim candidateText As String = tokens(candidateIndex).Text
        If tokens(candidateIndex).Kind = LogTokenKind.Plain AndAlso
           (candidateText = "-" OrElse IsIpAddress(candidateText)) Then
            Return -1
        End If

        If ipIndex = 1 Then
            Return candidateIndex
        End If

        If dateIndex > ipIndex AndAlso LooksLikeHost(candidateText) Then
            Return candidateIndex
        End If

        Return -1
    End Function

    ''' <summary>
    ''' Accepts any text containing a dot or a colon, or "localhost" in any case. For example,
    ''' "example.com" and "site:8080" pass, while "www" fails.
    ''' </summary>
    Private Shared Function LooksLikeHost(value As String) As Boolean
        If String.IsNullOrWhiteSpace(value) Then
            Return False
        End If

        If value.IndexOf("."c) < 0 AndAlso value.IndexOf(":"c) < 0 AndAlso Not value.Equals("localhost", StringComparison.OrdinalIgnoreCase) Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' IPAddress.TryParse also accepts short forms such as a bare number, so an IPv4 address must
    ''' also have four dotted parts. Otherwise a status or byte count would pass as the address.
    ''' </summary>
    Private Shared Function IsIpAddress(value As String) As Boolean
        If String.IsNullOrWhiteSpace(value) Then
            Return False
        End If

        Dim trimmedValue As String = value.Trim().TrimEnd(","c)
        Dim parsed As IPAddress = Nothing
        Return IPAddress.TryParse(trimmedValue, parsed) AndAlso
               (parsed.AddressFamily <> Sockets.AddressFamily.InterNetwork OrElse trimmedValue.Split("."c).Length = 4)
    End Function

    ''' <summary>
    ''' The range is inclusive and clamped to the list. It returns -1 when the range is empty, for
    ''' example when the time token directly follows the address.
    ''' </summary>
    Private Shared Function FindNextUnmarkedPlain(tokens As List(Of LogToken), used As HashSet(Of Integer), startIndex As Integer, endIndex As Integer) As Integer
        If startIndex < 0 Then
            startIndex = 0
        End If

        For index As Integer = startIndex To Math.Min(endIndex, tokens.Count - 1)
            If Not used.Contains(index) AndAlso tokens(index).Kind = LogTokenKind.Plain Then
                Return index
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' The highest score wins, and a tie keeps the earlier candidate. The threshold of 20 rejects
    ''' values that only have a slash and a space, which score 15, for example "a/b c".
    ''' </summary>
    Private Shared Function FindUserAgentIndex(tokens As List(Of LogToken), candidates As List(Of Integer)) As Integer
        Dim bestIndex As Integer = -1
        Dim bestScore As Integer = 0

        For Each candidateIndex As Integer In candidates
            Dim score As Integer = GetUserAgentScore(tokens(candidateIndex).Text)
            If score > bestScore Then
                bestScore = score
                bestIndex = candidateIndex
            End If
        Next

        If bestScore >= 20 Then
            Return bestIndex
        End If

        Return -1
    End Function

    ''' <summary>
    ''' Scores are additive. A typical browser string containing Mozilla/, AppleWebKit/ and Chrome/
    ''' scores 100+80+40+10+5 = 235, while "curl/7.0" scores 80+10 = 90. "-" and blank values score
    ''' 0.
    ''' </summary>
    Private Shared Function GetUserAgentScore(value As String) As Integer
        If String.IsNullOrWhiteSpace(value) OrElse value = "-" Then
            Return 0
        End If

        Dim lowerValue As String = value.ToLowerInvariant()
        Dim score As Integer = 0

        If lowerValue.Contains("mozilla/") Then
            score += 100
        End If

        If lowerValue.Contains("chrome/") OrElse lowerValue.Contains("safari/") OrElse lowerValue.Contains("firefox/") OrElse lowerValue.Contains("edg/") Then
            score += 80
        End If

        If lowerValue.Contains("bot") OrElse lowerValue.Contains("crawler") OrElse lowerValue.Contains("spider") Then
            score += 90
        End If

        If lowerValue.Contains("curl/") OrElse lowerValue.Contains("wget/") Then
            score += 80
        End If

        If lowerValue.Contains("applewebkit/") OrElse lowerValue.Contains("gecko/") Then
            score += 40
        End If

        If lowerValue.IndexOf("/"c) >= 0 Then
            score += 10
        End If

        If lowerValue.IndexOf(" "c) >= 0 Then
            score += 5
        End If

        Return score
    End Function

    ''' <summary>
    ''' Returns the first candidate in line order that is not the user agent and is either "-" or an
    ''' absolute URI.
    ''' </summary>
    Private Shared Function FindReferrerIndex(tokens As List(Of LogToken), candidates As List(Of Integer), userAgentIndex As Integer) As Integer
        For Each candidateIndex As Integer In candidates
            If candidateIndex <> userAgentIndex AndAlso IsReferrerValue(tokens(candidateIndex).Text) Then
                Return candidateIndex
            End If
        Next

        Return -1
    End Function

    Private Shared Function IsReferrerValue(value As String) As Boolean
        If value = "-" Then
            Return True
        End If

        Dim uri As Uri = Nothing
        Return Uri.TryCreate(value, UriKind.Absolute, uri)
    End Function

    Private Shared Function FindFirstUnmarkedQuoted(tokens As List(Of LogToken), used As HashSet(Of Integer)) As Integer
        For index As Integer = 0 To tokens.Count - 1
            If tokens(index).Kind = LogTokenKind.Quoted AndAlso Not used.Contains(index) Then
                Return index
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Only unmarked quoted tokens are considered. With two or more, the last one is taken. With
    ''' exactly one, it is taken only if it does not look like a referrer, leaving it for the
    ''' referrer fallback.
    ''' </summary>
    Private Shared Function FindFallbackUserAgentIndex(tokens As List(Of LogToken), used As HashSet(Of Integer)) As Integer
        Dim candidates As New List(Of Integer)()

        For index As Integer = 0 To tokens.Count - 1
            If tokens(index).Kind = LogTokenKind.Quoted AndAlso Not used.Contains(index) Then
                candidates.Add(index)
            End If
        Next

        If candidates.Count >= 2 Then
            Return candidates(candidates.Count - 1)
        End If

        If candidates.Count = 1 AndAlso Not IsReferrerValue(tokens(candidates(0)).Text) Then
            Return candidates(0)
        End If

        Return -1
    End Function

    ''' <summary>
    ''' Negative indexes are ignored, so callers may pass a finder result without checking it.
    ''' Marking an index again overwrites its name.
    ''' </summary>
    Private Shared Sub MarkField(used As HashSet(Of Integer), fieldNames As Dictionary(Of Integer, String), index As Integer, fieldName As String)
        If index < 0 Then
            Return
        End If

        used.Add(index)
        fieldNames(index) = fieldName
    End Sub

    ''' <summary>
    ''' Lists named tokens by 1-based position joined by arrows, for example "[1] remote_addr → [2]
    ''' ident → [3] auth_user". Indexes without a name are skipped.
    ''' </summary>
    Private Shared Function BuildDetectedStructure(tokenCount As Integer, fieldNames As Dictionary(Of Integer, String)) As String
        Dim parts As New List(Of String)()

        For index As Integer = 0 To tokenCount - 1
            Dim fieldName As String = String.Empty
            If fieldNames.TryGetValue(index, fieldName) Then
                parts.Add(String.Format(CultureInfo.InvariantCulture, "[{0}] {1}", index + 1, fieldName))
            End If
        Next

        Return String.Join(" → ", parts.ToArray())
    End Function

    ''' <summary>
    ''' Apache writes the offset as -0700, while the zzz pattern expects hh:mm, so a colon goes
    ''' before the last two digits: "…:36 -0700" becomes "…:36 -07:00". The exact patterns allow a
    ''' colon or a space between date and time, with or without an offset. A general
    ''' invariant-culture parse is the last resort.
    ''' </summary>
    Private Shared Function TryParseApacheDate(rawValue As String, ByRef value As DateTimeOffset) As Boolean
        Dim normalized As String = rawValue.Trim()

        If normalized.Length >= 5 Then
            Dim tzIndex As Integer = normalized.Length - 5
            If normalized(tzIndex) = "+"c OrElse normalized(tzIndex) = "-"c Then
                If normalized(normalized.Length - 3) <> ":"c Then
                    normalized = normalized.Insert(normalized.Length - 2, ":")
                End If
            End If
        End If

        Dim formats As String() = {
            "dd/MMM/yyyy:HH:mm:ss zzz",
            "dd/MMM/yyyy:HH:mm:ss",
            "dd/MMM/yyyy HH:mm:ss zzz",
            "dd/MMM/yyyy HH:mm:ss"
        }

        If DateTimeOffset.TryParseExact(normalized, formats, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, value) Then
            Return True
        End If

        Return DateTimeOffset.TryParse(normalized, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, value)
    End Function

    ''' <summary>
    ''' Splits on the first and last spaces so that a target containing spaces stays whole: "GET /a
    ''' b HTTP/1.1" gives GET, "/a b" and HTTP/1.1. Two words give a method and a target with no
    ''' protocol. A single word becomes the target alone. Blank or "-" leaves all three empty.
    ''' </summary>
    Private Shared Sub ParseRequest(request As String, ByRef method As String, ByRef target As String, ByRef protocol As String)
        method = String.Empty
        target = String.Empty
        protocol = String.Empty

        If String.IsNullOrWhiteSpace(request) Then
            Return
        End If

        If request = "-" Then
            Return
        End If

        Dim firstSpaceIndex As Integer = request.IndexOf(" "c)
        Dim lastSpaceIndex As Integer = request.LastIndexOf(" "c)

        If firstSpaceIndex > 0 Then
            method = request.Substring(0, firstSpaceIndex).Trim()

            If lastSpaceIndex > firstSpaceIndex Then
                target = request.Substring(firstSpaceIndex + 1, lastSpaceIndex - firstSpaceIndex - 1).Trim()
                protocol = request.Substring(lastSpaceIndex + 1).Trim()
            Else
                target = request.Substring(firstSpaceIndex + 1).Trim()
            End If
        Else
            target = request.Trim()
        End If
    End Sub

    Private Shared Function ExtractEndpoint(requestTarget As String) As String
        If String.IsNullOrWhiteSpace(requestTarget) Then
            Return String.Empty
        End If

        Dim uri As Uri = Nothing
        ' Mono also reads a plain path such as /a?b as an absolute file URI; that stays a path.
        If Uri.TryCreate(requestTarget, UriKind.Absolute, uri) AndAlso Not uri.IsFile Then
            If Not String.IsNullOrWhiteSpace(uri.AbsolutePath) Then
                Return uri.AbsolutePath
            End If
            Return "/"
        End If

        Dim queryIndex As Integer = requestTarget.IndexOf("?"c)
        Dim endpoint As String = If(queryIndex >= 0, requestTarget.Substring(0, queryIndex), requestTarget)

        If String.IsNullOrWhiteSpace(endpoint) Then
            Return "/"
        End If

        Return endpoint
    End Function

    ''' <summary>
    ''' For an absolute target, returns its host in lowercase. Otherwise it returns the value of the
    ''' first query parameter listed in TargetParameterNames, decoded and normalized; for example,
    ''' "/go?URL=https%3A%2F%2FExample.com%2Fp" gives "example.com". It returns empty when there is
    ''' no query, when the query is empty after "?", or when no parameter name matches.
    ''' </summary>
    Private Shared Function ExtractTargetDomain(requestTarget As String) As String
        If String.IsNullOrWhiteSpace(requestTarget) Then
            Return String.Empty
        End If

        Dim uri As Uri = Nothing
        If Uri.TryCreate(requestTarget, UriKind.Absolute, uri) AndAlso Not String.IsNullOrWhiteSpace(uri.Host) Then
            Return uri.Host.ToLowerInvariant()
        End If

        Dim queryIndex As Integer = requestTarget.IndexOf("?"c)
        If queryIndex < 0 OrElse queryIndex = requestTarget.Length - 1 Then
            Return String.Empty
        End If

        Dim queryString As String = requestTarget.Substring(queryIndex + 1)
        Dim segments As String() = queryString.Split("&"c)

        For Each segment As String In segments
            Dim separatorIndex As Integer = segment.IndexOf("="c)
            Dim rawKey As String = If(separatorIndex >= 0, segment.Substring(0, separatorIndex), segment)
            Dim rawValue As String = If(separatorIndex >= 0, segment.Substring(separatorIndex + 1), String.Empty)
            Dim key As String = SafeUrlDecode(rawKey).Trim().ToLowerInvariant()

            If Array.IndexOf(TargetParameterNames, key) >= 0 Then
                Return NormalizeDomainValue(SafeUrlDecode(rawValue))
            End If
        Next

        Return String.Empty
    End Function

    ''' <summary>
    ''' Turns '+' into a space before percent-decoding. If decoding throws UriFormatException, the
    ''' raw value is returned.
    ''' </summary>
    Private Shared Function SafeUrlDecode(value As String) As String
        If String.IsNullOrEmpty(value) Then
            Return String.Empty
        End If

        Try
            Return Uri.UnescapeDataString(value.Replace("+", " "))
        Catch ex As UriFormatException
            Return value
        End Try
    End Function

    ''' <summary>
    ''' Tries an absolute URI first, then a scheme-relative "//host/…" by prefixing http:. Failing
    ''' both, it treats the text as a bare host: leading slashes are stripped, the text is cut at
    ''' the first '/', '?' or '#', a numeric port is dropped, trailing dots are trimmed, and the
    ''' result is lowercased. For example, "/Example.com.:443?x" gives "example.com".
    ''' </summary>
    Private Shared Function NormalizeDomainValue(value As String) As String
        Dim normalized As String = value.Trim()
        If normalized.Length = 0 Then
            Return String.Empty
        End If

        Dim absoluteUri As Uri = Nothing
        If Uri.TryCreate(normalized, UriKind.Absolute, absoluteUri) AndAlso Not String.IsNullOrWhiteSpace(absoluteUri.Host) Then
            Return absoluteUri.Host.ToLowerInvariant()
        End If

        If normalized.StartsWith("//", StringComparison.Ordinal) AndAlso
           Uri.TryCreate("http:" & normalized, UriKind.Absolute, absoluteUri) Then
            Return absoluteUri.Host.ToLowerInvariant()
        End If

        normalized = normalized.TrimStart("/"c)

        Dim cut As New List(Of Integer)()
        Dim slashIndex As Integer = normalized.IndexOf("/"c)
        Dim queryIndex As Integer = normalized.IndexOf("?"c)
        Dim fragmentIndex As Integer = normalized.IndexOf("#"c)

        If slashIndex >= 0 Then cut.Add(slashIndex)
        If queryIndex >= 0 Then cut.Add(queryIndex)
        If fragmentIndex >= 0 Then cut.Add(fragmentIndex)

        If cut.Count > 0 Then
            cut.Sort()
            normalized = normalized.Substring(0, cut(0))
        End If

        Dim portIndex As Integer = normalized.LastIndexOf(":"c)
        ' The port is dropped only when there is exactly one colon, so IPv6-style text with
        ' several colons stays intact.
        If portIndex > 0 AndAlso normalized.IndexOf(":"c) = portIndex Then
            Dim possiblePort As String = normalized.Substring(portIndex + 1)
            Dim parsedPort As Integer
            If Integer.TryParse(possiblePort, parsedPort) Then
                normalized = normalized.Substring(0, portIndex)
            End If
        End If

        Return normalized.Trim().TrimEnd("."c).ToLowerInvariant()
    End Function

    ''' <summary>
    ''' The name depends on three flags only: a virtual host, a referrer or user agent, and extra
    ''' fields. Host outranks referrer or user agent, and each name has a suffixed variant when
    ''' extras exist. The checks run from most specific to least specific, so their order must be
    ''' kept.
    ''' </summary>
    Private Shared Function DetermineFormatName(entry As ParsedLogEntry) As String
        Dim hasHost As Boolean = Not String.IsNullOrWhiteSpace(entry.Host)
        Dim hasReferrerOrUserAgent As Boolean = Not String.IsNullOrWhiteSpace(entry.Referrer) OrElse Not String.IsNullOrWhiteSpace(entry.UserAgent)
        Dim hasExtraFields As Boolean = entry.ExtraFields.Count > 0

        If hasHost AndAlso hasReferrerOrUserAgent AndAlso hasExtraFields Then
            Return "VHost Combined + дополнительные поля"
        End If

        If hasHost AndAlso hasReferrerOrUserAgent Then
            Return "VHost Combined"
        End If

        If hasHost AndAlso hasExtraFields Then
            Return "VHost Common + дополнительные поля"
        End If

        If hasHost Then
            Return "VHost Common"
        End If

        If hasReferrerOrUserAgent AndAlso hasExtraFields Then
            Return "Combined + дополнительные поля"
        End If

        If hasReferrerOrUserAgent Then
            Return "Combined Log Format"
        End If

        If hasExtraFields Then
            Return "Common + дополнительные поля"
        End If

        Return "Common Log Format"
    End Function

    ''' <summary>
    ''' A key seen for the first time starts at 1.
    ''' </summary>
    Private Shared Sub Increment(dictionary As Dictionary(Of String, Integer), key As String)
        If dictionary.ContainsKey(key) Then
            dictionary(key) += 1
        Else
            dictionary(key) = 1
        End If
    End Sub
End Class
