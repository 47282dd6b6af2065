''' <summary>
''' Token shapes Tokenize emits: bare words, double-quoted text, or bracketed text.
''' </summary>
Public Enum LogTokenKind
    Plain
    Quoted
    Bracketed
End Enum
