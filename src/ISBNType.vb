''' <summary>
''' Enumerates two ISBN kinds, ISBN10 and ISBN13, valued 0 and 1.
''' </summary>
Public Enum ISBNType
    ISBN10
    ISBN13
End Enum
