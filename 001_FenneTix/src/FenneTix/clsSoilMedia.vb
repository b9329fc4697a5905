Imports System.Math

Namespace FenneTix
Public Class clsSoilMedia

    Public Layers As List(Of clsSoilLayer)
    Public GWT As WaterLevelReading

    Public Sub New()
        Layers = New List(Of clsSoilLayer)
    End Sub

    ''' <summary>
    ''' The new layer goes below all existing ones, because depth lookups walk Layers in list order.
    ''' Layers must therefore be added from the surface downward.
    ''' </summary>
    Public Sub AddLayer(ByVal t As Single, ByVal u As Single, ByVal st As enSoilType, ByVal f As Single, Optional ByVal d As Single = 0, Optional ByVal chk As Boolean = True, Optional ByVal _Su As Single = 0)
        Dim Lyr As New clsSoilLayer(t, u, st, f, d, chk, _Su)
        Layers.Add(Lyr)
    End Sub

    ''' <summary>
    ''' Returns the vertical stress at depth z by walking Layers in list order from the surface
    ''' down. Example: a 2 m layer at 18 over a 3 m layer at 20, with z = 3.5, gives 18*2 + 20*1.5 =
    ''' 66. With IsEffective and the water at 3.5 or deeper, each weight drops by 10, giving 8*2 +
    ''' 10*1.5 = 31. Because of AndAlso, GWT.Depth is read only when IsEffective is True.
    ''' </summary>
    Public Function getSigmaV(ByVal z As Single, Optional ByVal IsEffective As Boolean = False) As Single
        '' find layer at z
        Dim thk As Single = 0, sv As Single = 0, _gw As Single = 0

        '' no effective stress for modes below GWT
        If (IsEffective = True) AndAlso (z > GWT.Depth) Then IsEffective = False

        '' get GWT
        _gw = IIf(IsEffective, 10, 0)

        For Each lyr As clsSoilLayer In Layers
            ' At an interface, z counts the upper layer in full. The next layer then adds (z -
            ' thk) = 0, so the result is the stress at the boundary. Zero-thickness layers pass
            ' through here and add nothing.
            If (z >= (thk + lyr.Thickness)) Then
                '' sum current stress
                sv += (lyr.UnitWeight - _gw) * lyr.Thickness

                '' update thickness
                thk += lyr.Thickness
            Else
                '' finally use as much of this layer
                sv += (lyr.UnitWeight - _gw) * (z - thk)
                Return sv
            End If
        Next

        ' Reached only when z is at or below the base of the last layer. This includes z exactly
        ' equal to the total thickness, so those depths give 0 rather than the full-column stress.
        Return 0
    End Function

    Public Function getUnitWeight_At(ByVal z As Single, Optional ByVal IsEffective As Boolean = False) As Single
        Dim thk As Single = 0

        '' no effective stress for modes below GWT
        If (IsEffective = True) AndAlso (z > GWT.Depth) Then IsEffective = False

        '' get GWT
        Dim _gw As Single = IIf(IsEffective, 10, 0)

        '' return unit weight at depth z
        For Each lyr As clsSoilLayer In Layers
            ' The <= test assigns a depth that lies exactly on an interface to the upper layer.
            ' Zero-thickness layers are skipped and never supply the value. A negative z returns
            ' the first non-empty layer, and a z below the profile falls through to 0.
            If ((lyr.Thickness > 0) AndAlso (z <= (thk + lyr.Thickness))) Then Return lyr.UnitWeight - _gw

            '' update thickness
            thk += lyr.Thickness
        Next

        '' no layer found
        Return 0
    End Function

    Public Function getSu_At(ByVal z As Single) As Single
        Dim thk As Single = 0

        '' return su at depth z
        For Each lyr As clsSoilLayer In Layers
            ' This uses the same lookup as getUnitWeight_At, so interface depths take the upper
            ' layer's Su. Below the profile it returns 0, which equals the constructor default for
            ' Su.
            If ((lyr.Thickness > 0) AndAlso (z <= (thk + lyr.Thickness))) Then Return lyr.Su

            '' update thickness
            thk += lyr.Thickness
        Next

        '' no layer found
        Return 0
    End Function

    ''' <summary>
    ''' Returns the thickness-weighted mean unit weight from the surface down to z. With the layers
    ''' above, z = 3.5 gives 66 / 3.5 = 18.86. A z at or above 0 leaves ss at 0 and returns 0, and a
    ''' z below the profile averages every layer.
    ''' </summary>
    Public Function getUnitWeight_AverageAbove(ByVal z As Single, Optional ByVal IsEffective As Boolean = False) As Single
        Dim thk As Single = 0, wt As Single = 0, ss As Single = 0, lt As Single = 0

        '' no effective stress for modes below GWT
        If (IsEffective = True) AndAlso (z > GWT.Depth) Then IsEffective = False

        '' get GWT
        Dim _gw As Single = IIf(IsEffective, 10, 0)

        '' sum all weights and thickness
        For Each lyr As clsSoilLayer In Layers
            '' ignore layers below z
            If (z <= thk) Then Exit For
            ' Only the layer that holds z is cut to z - thk. A zero-thickness layer takes the Else
            ' branch with lt = 0, so it adds neither weight nor thickness.
            If ((lyr.Thickness > 0) AndAlso (z <= (thk + lyr.Thickness))) Then lt = z - thk Else lt = lyr.Thickness

            '' sum
            wt += (lyr.UnitWeight - _gw) * lt
            ss += lt

            '' update thickness
            thk += lyr.Thickness
        Next

        '' compute average
        If (ss > 0) Then Return wt / ss Else Return 0
    End Function

End Class

Public Class clsSoilLayer

    Public Thickness As Single
    Public UnitWeight As Single
    Public SoilType As enSoilType
    Public FinesContent As Single
    Public D50 As Single
    Public Su As Single
    Public CheckLiquefaction As Boolean

    ''' <summary>
    ''' Any soil type not matched below falls back to the clay value.
    ''' </summary>
    Public Shared Function getDefaultD50(ByVal st As enSoilType) As Single
        If (st = enSoilType.Gravelly) Then Return 0.004
        If (st = enSoilType.Sand) Then Return 0.0002
        If (st = enSoilType.Silt) Then Return 0.00002
        If (st = enSoilType.Clay) Then Return 0.000005
        Return 0.000005
    End Function

    Public Sub New(ByVal t As Single, ByVal u As Single, _
                                    ByVal st As enSoilType, _
                                    ByVal f As Single, _
                                    Optional ByVal d As Single = 0, _
                                    Optional ByVal chk As Boolean = True, _
                                    Optional ByVal _Su As Single = 0)

        Thickness = t
        UnitWeight = u
        SoilType = st
        FinesContent = f
        D50 = d
        Su = _Su

        '' enforce bounds on D50
        D50 = Max(D50, 0.000005)
        ' With the line above, this clamps D50 to the range 0.000005 to 5.86. The default d = 0
        ' becomes 0.000005, and getDefaultD50 is not applied here, so a type-based D50 must be
        ' passed in.
        D50 = Min(D50, 5.86)

        CheckLiquefaction = chk
    End Sub

End Class

Public Class clsLiqAnalysisResult
    Public Depth As Single
    Public Rd As Single
    Public Rd_IB As Single
    Public Cn As Single
    Public Co As Single
    Public CorrectionDetails As stCorrectionDetails
    Public SigmaEff As Single
    Public Sigma As Single
    Public TestValue As Single
    Public CorrectedTestValue As stCorrected
    Public CSR As Single
    Public CSR_IB As Single
    Public SafetyFactor As Single
    Public Ksigma As stKsigma
    Public dz As Single
    Public z_t As Single
    Public z_b As Single
    Public dLDI As Single
    Public LDI As Single
    Public LD As Single
    Public dVstrain As Single
    Public dVD As Single
    Public VD As Single
    Public ResidualStrength As stResidualStrength
    Public DrySand As stDrySand

    Public CRR_ave As Single
    Public CRR_VancouverTaskForce2007 As Single
    Public CRR_NCEER1997 As Single
    Public CRR_ChineseCode As Single
    Public CRR_Seed1993 As Single
    Public CRR_TokimatsuYoshimi1983 As Single
    Public CRR_Kokusho1983 As Single
    Public CRR_JapanBridgeCode As Single
    Public CRR_Shibata1981 As Single
    Public CRR_BoulangerIdriss2004 As Single
    Public CRR_CetinSeed2004 As Single

    Public SF_VancouverTaskForce2007 As Single
    Public SF_NCEER1997 As Single
    Public SF_ChineseCode As Single
    Public SF_Seed1993 As Single
    Public SF_TokimatsuYoshimi1983 As Single
    Public SF_Kokusho1983 As Single
    Public SF_JapanBridgeCode As Single
    Public SF_Shibata1981 As Single
    Public SF_BoulangerIdriss2004 As Single
    Public SF_CetinSeed2004 As Single

    Public PL As Single
    Public PL_CetinSeed2004 As Single

    Public InferredDr As Single

    Public FinesContent As Single
    Public MaxShearStrain As Single

    Public Structure stCorrectionDetails
        Public Cr As Single
        Public Cb As Single
        Public Cs As Single
        Public Ce As Single
    End Structure

    Public Structure stCorrected
        Public SPT_NCEER_Vancouver As Single
        Public SPT_Cetin As Single
        Public SPT_BoulangerIdriss As Single
        Public SPT_Others As Single
        Public SPT_BaseValue As Single
        Public Vs As Single
        Public BPT As Single
        Public MSF_IB As Single
        Public MSF_Others As Single
    End Structure

    Public Structure stKsigma
        Public Vancouver2007 As Single
        Public NCEER1997 As Single
        Public BoulangerIdriss2004 As Single
        Public Cetin2004 As Single
    End Structure

    Public Structure stResidualStrength
        Public IdrissBoulanger As stLowerUpper
    End Structure

    Public Structure stDrySand
        Public T_ave As Single
        Public N1_60 As Single
        Public N1_60cs As Single
        Public Vs As Single
        Public Vs_cs As Single
        Public ShearStrain As Single
        Public dS As Single
        Public dS_accum As Single
        Public Vol_Strain_1 As Single
        Public Vol_Strain_M As Single
        Public Vol_Strain_lim As Single
        Public G0 As Single
        Public K0 As Single
        Public AlphaFactor As Single
        Public BetaFactor As Single

        ''' <summary>
        ''' Calculate changes this structure's own fields, so it must be called on the DrySand field
        ''' itself. Calling it on a copy held in a local variable leaves the stored result
        ''' unchanged.
        ''' </summary>
        Public Sub Calculate(ByVal _z As Single, ByVal _dz As Single, ByVal _SigmaV As Single, ByVal _unitWeight As Single, ByVal _PGA As Single, ByVal _M As Single, ByVal _Rd As Single)
            ' sr is 0.65 * SigmaV / 100 * PGA * Rd * T_ave. For example, SigmaV 100, PGA 0.3, Rd
            ' 0.95 and T_ave 1 give 0.185, then G0 = Sqrt(0.185 / 0.0001) = 43 and K0 = 50 / 43 =
            ' 1.16. A negative sr makes G0 NaN.
            Dim sr As Single
            Dim Vol_Strain As Single

            '' compute average shear stress factor over layer
            T_ave = (sofStenvikJames1981(_unitWeight * _z) + sofStenvikJames1981(_unitWeight * _z + _dz)) / 2.0

            '' compute average shear stress ratio over layer
            sr = 0.65 * _SigmaV / 100 * _PGA * _Rd * T_ave

            '' compute G0
            G0 = Sqrt(sr / 0.0001)

            '' compute K0
            K0 = 0.5 * 100 / G0

            '' corrected (for number of cycles) cyclic stress ratio
            AlphaFactor = 1 - exp(AlphaFactor * log(_M)) : BetaFactor = exp(BetaFactor * log(_M))
            sr = sr * Interpolate_Linear(AlphaFactor, 1, BetaFactor, 1.5, exp(AlphaFactor * log(_M)))

            '' correct SPT number for equivalent vertical stress
            N1_60cs = Interpolate_Logarithmic(N1_60, 1, 70, _SigmaV, 100)

            '' use this ratio directly to select the FIGURE curve
            Vs_cs = getDrySandVolumetricStrainLimit(N1_60cs / sr)

            '' shear strain
            ShearStrain = sr / G0

            '' 40 y-partitions for integration for dry sand
            dS = ShearStrain / 40.0
            ' The accumulator restarts at 0 on each call, so this integration carries nothing over
            ' from an earlier layer.
            dS_accum = 0

            '' value of Volume Strain
            Vol_Strain_M = 0.0

            '' initialize with volumetric strain
            Vol_Strain_lim = Vs_cs

            '' integrate
            Do While (dS_accum <= Vs_cs)
                '' increment shear strain
                Vol_Strain_1 = Vol_Strain_M
                Vol_Strain_M = _N * dS_accum

                '' update Vol_Strain_lim
                If ((Vol_Strain_M > ShearStrain / 2.0) AndAlso (Vol_Strain_lim = Vs_cs)) Then
                    ' At this point Vol_Strain still holds the previous increment's average,
                    ' because it is recomputed below. The comparison with Vs_cs keeps the update
                    ' to the first crossing while the limit is still unchanged.
                    Vol_Strain_lim = Vol_Strain
                End If

                '' average volumetric strain for this increment
                Vol_Strain = (Vol_Strain_M + Vol_Strain_1) / 2.0
                Vs += (_N * dS / G0) / ((K0 / 100) + (Vol_Strain / 2.0))

                '' increment
                dS_accum += dS
            Loop

            '' select the value of Vol_Strain in Vs_cs that corresponds
            '' to 1/2 max shear strain limit (Vol_Strain_lim)

            '' waiting a full cycle of reversal permits the excess
            '' pore pressure in a dry sand to dissipate and equalize
            '' throughout the deposit. Therefore, whatever
            '' volumetric strains occur during previous half cycles is
            '' negated or compensated for when the pore pressure is
            '' equalized with reversal of shear stress on the
            '' following half cycle. Therefore, the amount of
            '' volumetric strain that accumulates in half cycles
            '' remains limited. The extent or amount of volumetric
            '' strain in half cycles before the current half cycle
            '' plays no part in computing the current volumetric
            '' strain. The maximum amount of volumetric strain in
            '' half cycles is limited to a volumetric strain
            '' associated with half the shear strain at the current
            '' state of equalized pore pressure.
        End Sub
    End Structure

    ''' <summary>
    ''' Only these four fields are set here. Every other field and nested structure keeps its zero
    ''' default until the caller fills it.
    ''' </summary>
    Public Sub New(ByVal _z As Single, ByVal _rd As Single, ByVal _tv As Single, ByVal _csr As Single)
        Depth = _z
        Rd = _rd
        TestValue = _tv
        CSR = _csr
    End Sub

End Class

Public Class clsFieldTests
    Public Depth As Single
    Public TestValue As Single
    Public Sub New(ByVal _z As Single, ByVal _tv As Single)
        Depth = _z
        TestValue = _tv
    End Sub
End Class

End Namespace
