' Represents a soil column as layers stacked top first, plus a groundwater reading. Depth queries
' walk Layers, building each layer's top d and bottom zz from running thickness sums. List order
' is depth order, so AddLayer calls must run from the surface down.
Imports System.Math

Namespace FenneTix
Public Class clsSoilMedia

    Public Layers As New List(Of clsSoilLayer)
    Public GWT As WaterLevelReading

    Public Sub New()
        ' Groundwater counts as present by default, so water below GWT.Level affects results until
        ' a caller clears Exists.
        GWT.Exists = True
    End Sub

    Public Sub AddLayer(ByVal t As Single, ByVal u As Single, ByVal st As enSoilType, ByVal f As Single, Optional ByVal d As Single = 0, Optional ByVal chk As Boolean = True, Optional ByVal _Su As Single = 0)
        Layers.Add(New clsSoilLayer(t, u, st, f, d, chk, _Su))
    End Sub

    Public Function getSigmaV(z As Single, Optional IsEffective As Boolean = False) As Single

        Dim s As Single
        Dim d As Single
        Dim zz As Single

        For Each layer As clsSoilLayer In Layers
            zz = d + layer.Thickness
            If z < d Then Exit For
            If z >= zz Then
                s += layer.UnitWeight * layer.Thickness
            Else
                ' Only the part of this layer above z counts; d then passes z and the next pass
                ' exits. For example, layers 2 thick at 18 and 3 thick at 20 with z = 4 give 36 +
                ' 2*20 = 76.
                s += layer.UnitWeight * (z - d)
            End If

            d = zz
        Next

        If GWT.Exists And GWT.Level < z Then
            ' Pore pressure uses 9.807 as the unit weight of water and applies only below the
            ' water table, so Level 1 and z 4 give 76 - 29.42 = 46.58.
            If IsEffective Then s = s - (z - GWT.Level) * 9.807
        End If

        Return s

    End Function
    
    Public Function getUnitWeight_At(z As Single, Optional IsEffective As Boolean = False) As Single
        Dim d As Single, zz As Single

        For Each layer As clsSoilLayer In Layers
            zz = d + layer.Thickness
            ' A boundary depth belongs to the deeper layer, and a z past the last layer returns 0.
            ' Below the water table the submerged weight is returned whatever IsEffective is.
            If z >= d And z < zz Then
                If GWT.Exists Then
                    If GWT.Level < z Then
                        Return layer.UnitWeight - 9.807
                    Else
                        Return layer.UnitWeight
                    End If
                Else
                    Return layer.UnitWeight
                End If
            End If
            d = zz
        Next

    End Function

    Public Function getSu_At(z As Single) As Single
        Dim d As Single, zz As Single

        For Each layer As clsSoilLayer In Layers
            zz = d + layer.Thickness
            If z >= d And z < zz Then
                Return layer.Su
            End If
            d = zz
        Next

    End Function
    
    Public Function getUnitWeight_AverageAbove(z As Single, Optional IsEffective As Boolean = False) As Single
        Dim sv As Single
        Dim d As Single, zz As Single

        For Each layer As clsSoilLayer In Layers
            zz = d + layer.Thickness
            If d >= z Then Exit For
            If z >= zz Then
                sv += layer.Thickness * layer.UnitWeight
            Else
                sv += (z - d) * layer.UnitWeight
                Exit For
            End If
            d = zz
        Next
        ' The summed weight is divided by z, so z = 4 above gives 76 / 4 = 19; a z of 0 or less
        ' returns 0.
        If z > 0 Then getUnitWeight_AverageAbove = sv / z

    End Function

End Class

End Namespace
