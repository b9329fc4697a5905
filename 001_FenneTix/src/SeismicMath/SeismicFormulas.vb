' Gathers conversion-factor helpers in a module, so callers invoke them without an instance; each
' takes a unit enum or Single values and returns one Single.
Namespace SeismicMath
Partial Module SeismicFormulas

#Region " convert "

    ''' <summary>
    ''' u defaults to the DensityUnit member whose value is 1.
    ''' </summary>
    Public Function ComputeMomentMagnitudeFactor(ByVal pressure As PressureUnit, ByVal q As Single, Optional ByVal u As DensityUnit = CType(1, DensityUnit)) As Single
        Return 0
    End Function

    Public Function ConvertTo(ByVal q As Single, ByVal c As Single) As Single
        Return 0
    End Function

    Public Function ComputeSiteClassFactor(ByVal length As LengthUnit) As Single
        Return 0
    End Function

    Public Function ComputeBasinFactor(ByVal area As AreaUnit) As Single
        Return 0
    End Function

    Public Function ComputeDistanceFactor(ByVal cb As Single) As Single
        Return 0
    End Function

#End Region

End Module
End Namespace
