''' <summary>
''' How a log token was delimited: bare, in quotes, or in brackets.
''' </summary>
Friend Enum LogTokenKind
    Plain
    Quoted
    Bracketed
End Enum
