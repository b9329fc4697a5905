' Describes one soil layer and whether it is checked for liquefaction. When no D50 is given, the
' constructor fills in a default for the layer's soil type.
Namespace FenneTix
Public Class clsSoilLayer
    Public Thickness As Single
    Public UnitWeight As Single    'kN/m3
    Public SoilType As enSoilType
    Public FinesContent As Single
    Public D50 As Single    'In mm
    Public Su As Single     'Undrained shear strength
    Public CheckLiquefaction As Boolean = True

    ''' <summary>
    ''' Defaults in mm are 0.2 for sand, 0.02 for silt, 2 for gravel and 0.002 for clay. Any other
    ''' type leaves the Select without a Return, so the function yields 0.
    ''' </summary>
    Public Shared Function getDefaultD50(ByVal st As enSoilType) As Single
        Select Case st
            Case enSoilType.Sand : Return 0.2
            Case enSoilType.Silt : Return 2 / 100
            Case enSoilType.Gravel : Return 2
            Case enSoilType.Clay : Return 0.2 / 100
        End Select
    End Function

    Public Sub New(ByVal t As Single, ByVal u As Single, ByVal st As enSoilType, ByVal f As Single, Optional ByVal d As Single = 0, Optional ByVal chk As Boolean = True, Optional ByVal _Su As Single = 0)
        Thickness = t
        UnitWeight = u
        SoilType = st
        FinesContent = f
        ' A D50 of exactly 0, which is also the default, is always replaced by the type default,
        ' so a layer cannot store zero.
        D50 = IIf(d = 0.0!, getDefaultD50(st), d)
        CheckLiquefaction = chk
        Su = _Su
    End Sub

End Class
End Namespace
