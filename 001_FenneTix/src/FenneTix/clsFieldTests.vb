' Holds one field test reading as a pair of depth and test value.
Namespace FenneTix
Public Class clsFieldTests
    Public Depth As Single
    Public TestValue As Single
    Public Sub New(ByVal _z As Single, ByVal _tv As Single)
        Depth = _z
        TestValue = _tv
    End Sub
End Class
End Namespace
