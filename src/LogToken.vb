''' <summary>
''' One field of a log line: its text with the quotes or brackets removed, and how it was
''' delimited.
''' </summary>
Public Class LogToken
    Public Property Text As String
    Public Property Kind As LogTokenKind
End Class
