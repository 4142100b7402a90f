''' <summary>
''' Three states with default values: TooMuch 0, TooLess 1, Equals 2.
''' </summary>
Public Enum InputStates
    TooMuch
    TooLess
    Equals
End Enum
