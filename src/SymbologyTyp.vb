''' <summary>
''' Gives the dimension class that Typ returns. Unknown has value zero and is the default.
''' </summary>
Public Enum SymbologyTyp
    unknown
    Bar1D
    Bar2D
End Enum
