' Holds a lower and an upper single-precision bound; nothing here requires Lower to stay at or
' below Upper.
Namespace FenneTix
Public Structure stLowerUpper
    Dim Lower As Single
    Dim Upper As Single
End Structure
End Namespace
