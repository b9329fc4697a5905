' Stand-in for the maker's seismic-info record (BelbeVan.Project.stSeismicInfo, reached through the
' inherited JaldetiaTools.Project): the fields that the seismic dialog edits and the calculation reads.
Namespace JaldetiaTools
    Partial Public Class Project
        ''' <summary>
        ''' Design earthquake and site geometry. M is the moment magnitude, PGA the peak ground
        ''' acceleration in g, Slope in %, H (free-face height), L (distance to it), the ignore depths
        ''' and DistanceToFault in m and km, ResidualPhi in degrees. Custom_CSR holds "depth,csr" pairs
        ''' separated by "|".
        ''' </summary>
        Public Structure stSeismicInfo
            Public IsGentlySloped As Boolean
            Public Slope, H, L, M, PGA As Single
            Public IgnoreBelow2H, IgnoreBelowDepth_Lateral, IgnoreBelowDepth_Settlement As Boolean
            Public Lateral_IgnoreDepth, Settlement_IgnoreDepth As Single
            Public Custom_PGA As Single
            Public UseConstantPGA, UseSimplifiedCSR As Boolean
            Public DistanceToFault, ResidualPhi As Single
            Public IgnoreFoS As Boolean
            Public IgnoreFoS_Limit As Single
            Public Custom_CSR As String
        End Structure
    End Class
End Namespace
