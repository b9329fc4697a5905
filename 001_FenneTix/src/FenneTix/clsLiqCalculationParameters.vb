Imports System.Math

Namespace FenneTix
''' <summary>
''' The liquefaction engine. The caller fills the inputs in SI units (m, kN/m3, kPa, m/s; PGA in g),
''' calls Calculate and reads one clsLiqAnalysisResult per field-test depth from Results, and the
''' whole-profile estimates from Movements. Each CRR_* is the method's CRR for M 7.5 and 1 atm (the
''' Chinese code's is the equivalent CSR * N / Ncr); SF_* = CRR * MSF * Ksigma / CSR, at most FS_MAX.
''' </summary>
Public Class clsLiqCalculationParameters

    Const Pa As Double = 101.325, CRR_MAX As Double = 2, FS_MAX As Double = 5

    Public Enum enTestType
        SPT_N = 1
        BPT_N = 2
        Vs = 3
    End Enum

    ' The window sets the other Becker methods as its combo index + 2.
    Public Enum enBDTMethod
        HarderSeed = 1
    End Enum

    Public Structure stOptions
        Public ExcludeFinesCorrection As Boolean    ' frmOptions' "Exclude FC correction"
    End Structure

    Public Structure stUserCSR
        Public Depth, CSR As Single
        Public Sub New(ByVal _z As Single, ByVal _csr As Single)
            Depth = _z : CSR = _csr
        End Sub
    End Structure

    Public Structure stSPTCorrections
        Public IsDefault, ApplyCorrections As Boolean
        Public BoreholeDiameter, Sampler, OverburdenMethod As Integer   ' 1-based combo codes
        Public EnergyRatio As Single    ' %
        Public Ce, Cb, Cs As Single

        ''' <summary>
        ''' Sets Ce, Cb and Cs from the codes (Youd et al. 2001, Table 2): diameter 1 = 65-115 mm, 2 =
        ''' 150 mm, 3 = 200 mm; sampler 1 = standard, 2 = without liners. Without corrections the
        ''' entered N is taken as N60.
        ''' </summary>
        Public Sub Update()
            If IsDefault Then EnergyRatio = 60 : BoreholeDiameter = 1 : Sampler = 1 : OverburdenMethod = 1
            Ce = EnergyRatio / 60
            Cb = If(BoreholeDiameter = 3, 1.15, If(BoreholeDiameter = 2, 1.05, 1))
            Cs = If(Sampler = 2, 1.2, 1)
            If Not ApplyCorrections Then Ce = 1 : Cb = 1 : Cs = 1
        End Sub
    End Structure

    Public Structure stBDTCorrection
        Public Method As enBDTMethod
        Public ApplyDepthCorrection As Boolean
        Public DepthCorrectionMethod As Integer
    End Structure

    Public Structure stEarthquake
        Public Method As Integer
    End Structure

    Public Structure stGroundImprovement
        Public GIEnabled As Boolean
        Public GIFrom, GITo As Single
    End Structure

    ' Method1..10: NCEER 1997, Boulanger & Idriss 2004, Vancouver 2007, Cetin & Seed 2004, Chinese
    ' code, Seed 1993, Japan bridge code, Tokimatsu & Yoshimi 1983, Shibata 1981, Kokusho 1983.
    Public Structure stCRRMethods
        Public Method1, Method2, Method3, Method4, Method5, Method6, Method7, Method8, Method9, Method10 As Boolean
    End Structure

    ''' <summary>
    ''' In m: 1 liquefaction settlement, 2 LDI, 3 Zhang et al. (2004) lateral displacement, 4 Youd et
    ''' al. (2002) lateral spread (-1 where the method does not apply), 5 dry-sand settlement.
    ''' </summary>
    Public Structure stEstimates
        Public Estimate1, Estimate2, Estimate3, Estimate4, Estimate5 As Single
        Public LSI As String
    End Structure

    Public Structure stMovements
        Public Estimates As stEstimates
        Public Combined As Single   ' total settlement: saturated plus dry sand
    End Structure

    Public FileName As String = ""
    Public Options As stOptions
    Public SeismicInfo As BelbeVan.Project.stSeismicInfo
    Public UserCSRList As New List(Of stUserCSR)
    Public Earthquake As stEarthquake
    Public SPTCorrections As stSPTCorrections
    Public BDTCorrection As stBDTCorrection
    Public TestType As enTestType = enTestType.SPT_N
    Public FieldTests As New List(Of clsFieldTests)
    Public SoilMedia As New clsSoilMedia
    Public GroundImprovement As stGroundImprovement
    Public AmaxFactor As Single = 1
    Public CRRMethods As stCRRMethods
    Public Results As New List(Of clsLiqAnalysisResult)
    Public Movements As stMovements

    ''' <summary>The smallest factor of safety of the profile, -1 when no depth was checked.</summary>
    Public Function GetSummaryValue() As Single
        Dim fs = Results.Where(Function(r) r.SafetyFactor >= 0).Select(Function(r) r.SafetyFactor)
        Return If(fs.Any, fs.Min, -1)
    End Function

    Public Sub Calculate()
        Dim si As BelbeVan.Project.stSeismicInfo = SeismicInfo, M As Double = si.M
        Dim amax As Double = si.PGA * If(AmaxFactor > 0, AmaxFactor, 1)
        Dim gwt As Double = If(SoilMedia.GWT.Exists, SoilMedia.GWT.Level, Double.MaxValue)
        Dim use() As Boolean = {CRRMethods.Method1, CRRMethods.Method2, CRRMethods.Method3, CRRMethods.Method4, CRRMethods.Method5, CRRMethods.Method6, CRRMethods.Method7, CRRMethods.Method8, CRRMethods.Method9, CRRMethods.Method10}
        If Not use.Contains(True) Then use = Enumerable.Repeat(True, 10).ToArray
        Dim tests = FieldTests.OrderBy(Function(t) t.Depth).ToList
        SPTCorrections.Update()
        Results = New List(Of clsLiqAnalysisResult)
        Dim T15, F15, D15 As Double

        For i As Integer = 0 To tests.Count - 1
            Dim z As Double = tests(i).Depth, N As Double = tests(i).TestValue
            Dim r As New clsLiqAnalysisResult(z, RdNCEER(z), N, 0)
            Results.Add(r)
            r.z_t = If(i = 0, 0, (tests(Max(i - 1, 0)).Depth + z) / 2)
            r.z_b = If(i = tests.Count - 1, 2 * z - r.z_t, (z + tests(Min(i + 1, tests.Count - 1)).Depth) / 2)
            r.dz = r.z_b - r.z_t
            Dim layer = LayerAt(z)
            Dim fc As Double = If(Options.ExcludeFinesCorrection, 0, layer.FinesContent)
            r.FinesContent = layer.FinesContent
            r.Sigma = SoilMedia.getSigmaV(z)
            r.SigmaEff = SoilMedia.getSigmaV(z, True)
            Dim sv As Double = r.Sigma, se As Double = r.SigmaEff
            r.Rd_IB = RdIdriss(z, M)
            If Not si.UseSimplifiedCSR AndAlso UserCSRList IsNot Nothing AndAlso UserCSRList.Count > 0 Then
                Dim pts = UserCSRList.OrderBy(Function(p) p.Depth).ToList
                r.CSR = Interpolate(z, pts.Select(Function(p) CDbl(p.Depth)).ToArray, pts.Select(Function(p) CDbl(p.CSR)).ToArray)
                r.CSR_IB = r.CSR
            Else
                ' Seed & Idriss (1971): CSR = 0.65 amax/g sigma/sigma' rd
                r.CSR = 0.65 * amax * sv / se * r.Rd
                r.CSR_IB = 0.65 * amax * sv / se * r.Rd_IB
            End If

            Dim saturated As Boolean = z > gwt
            Dim checkedRow As Boolean = layer.CheckLiquefaction AndAlso layer.SoilType <> enSoilType.Clay AndAlso
                Not (GroundImprovement.GIEnabled AndAlso z >= GroundImprovement.GIFrom AndAlso z <= GroundImprovement.GITo)
            Dim crr(9), k(9), csr(9) As Double
            For j = 0 To 9 : csr(j) = r.CSR : Next
            csr(1) = r.CSR_IB
            Dim N1, N1csIB, N1cs, Dr As Double

            If TestType = enTestType.Vs Then
                ' Andrus & Stokoe (2000): Vs1 = Vs (Pa/sigma')^0.25, CRR = 0.022 (Vs1/100)^2 + 2.8 (1/(Vs1* - Vs1) - 1/Vs1*)
                r.Cn = (Pa / se) ^ 0.25
                Dim vs1 As Double = N * r.Cn, vsStar As Double = If(fc <= 5, 215, If(fc >= 35, 200, 215 - 0.5 * (fc - 5)))
                r.CorrectedTestValue.Vs = vs1
                Dim c As Double = If(vs1 >= vsStar, CRR_MAX, Min(CRR_MAX, 0.022 * (vs1 / 100) ^ 2 + 2.8 * (1 / (vsStar - vs1) - 1 / vsStar)))
                r.Ksigma.NCEER1997 = KsigmaNCEER(se, 0)
                For j = 0 To 9 : crr(j) = c : k(j) = MsfIdriss(M) * r.Ksigma.NCEER1997 : Next
                r.DrySand.Vs = N : r.DrySand.Vs_cs = vs1
            Else
                Dim N60 As Double
                If TestType = enTestType.BPT_N Then
                    ' Harder & Seed (1986): the corrected Becker count N_BC read as N60
                    r.CorrectionDetails.Ce = 1 : r.CorrectionDetails.Cb = 1 : r.CorrectionDetails.Cs = 1
                    r.CorrectionDetails.Cr = If(BDTCorrection.ApplyDepthCorrection, RodCorrection(z), 1)
                    r.CorrectedTestValue.BPT = N * r.CorrectionDetails.Cr
                Else
                    r.CorrectionDetails.Ce = SPTCorrections.Ce : r.CorrectionDetails.Cb = SPTCorrections.Cb
                    r.CorrectionDetails.Cs = SPTCorrections.Cs
                    r.CorrectionDetails.Cr = If(SPTCorrections.ApplyCorrections, RodCorrection(z), 1)
                End If
                With r.CorrectionDetails
                    r.Co = .Ce * .Cb * .Cs * .Cr
                End With
                N60 = N * r.Co
                r.Cn = OverburdenFactor(N60, se)
                N1 = r.Cn * N60
                r.CorrectedTestValue.SPT_BaseValue = N1
                ' Youd et al. (2001): N1_60cs = alpha + beta N1_60
                Dim a As Double = If(fc <= 5, 0, If(fc >= 35, 5, Exp(1.76 - 190 / fc ^ 2)))
                Dim b As Double = If(fc <= 5, 1, If(fc >= 35, 1.2, 0.99 + fc ^ 1.5 / 1000))
                N1cs = a + b * N1
                ' Idriss & Boulanger (2004): dN = exp(1.63 + 9.7/(FC+0.01) - (15.7/(FC+0.01))^2)
                N1csIB = N1 + Exp(1.63 + 9.7 / (fc + 0.01) - (15.7 / (fc + 0.01)) ^ 2)
                r.CorrectedTestValue.SPT_NCEER_Vancouver = N1cs
                r.CorrectedTestValue.SPT_BoulangerIdriss = N1csIB
                ' Idriss & Boulanger (2008): Dr = sqrt(N1_60cs / 46)
                Dr = Min(1, Sqrt(N1csIB / 46))
                r.InferredDr = Dr * 100

                r.Ksigma.NCEER1997 = KsigmaNCEER(se, Dr)
                Dim kIB As Double = KsigmaIB(se, N1csIB)
                r.Ksigma.BoulangerIdriss2004 = kIB
                r.Ksigma.Vancouver2007 = Min(1, kIB)
                r.Ksigma.Cetin2004 = (se / Pa) ^ (-3.7 / 13.32)

                crr(0) = CrrNCEER(N1cs) : k(0) = MsfIdriss(M) * r.Ksigma.NCEER1997
                crr(1) = CrrBoulangerIdriss(N1csIB) : k(1) = Min(1.8, 6.9 * Exp(-M / 4) - 0.058) * kIB
                ' Vancouver Task Force (2007): the Youd et al. (2001) curve with the Boulanger & Idriss Ksigma, at most 1
                crr(2) = crr(0) : k(2) = MsfIdriss(M) * r.Ksigma.Vancouver2007
                crr(3) = CrrCetinSeed(N1, fc, se, M, r.CSR, r.PL_CetinSeed2004) : k(3) = (M / 7.5) ^ (-29.53 / 13.32) * r.Ksigma.Cetin2004
                crr(4) = FsChineseCode(N60, z, Min(gwt, z), amax) * r.CSR : k(4) = 1
                ' Seed 1993: the Seed et al. (1985) curve (as fitted in Youd et al. 2001) with the Seed & Idriss (1982) MSF table
                crr(5) = crr(0) : k(5) = Interpolate(M, {5.25, 6, 6.75, 7.5, 8.5}, {1.5, 1.32, 1.13, 1, 0.89}) * r.Ksigma.NCEER1997
                Dim N1jp As Double = 170 * N60 / (se + 70)   ' N1 = 1.7 N / (sigma' + 0.7), sigma' in kgf/cm2
                crr(6) = CrrJapanBridgeCode(N1jp, fc) : k(6) = MsfIdriss(M)
                crr(7) = CrrTokimatsuYoshimi(N1jp, fc) : k(7) = 6.5 / (M - 1)
                crr(8) = CrrShibata(N1jp, layer.D50) : k(8) = MsfIdriss(M)
                ' Kokusho (1983): R = 0.0042 Dr, Dr (%) = 21 sqrt(N1 / 1.7) after Meyerhof (1957)
                crr(9) = 0.0042 * Min(100, 21 * Sqrt(N1jp / 1.7)) : k(9) = MsfIdriss(M)
                ' Boulanger & Idriss (2012): PL = Phi((ln(CSR*) - f(N) + 2.67) / 0.13), in %
                r.PL = 100 * Phi((Log(r.CSR_IB / k(1)) - Log(crr(1)) - 2.8 + 2.67) / 0.13)
                r.DrySand.N1_60 = N1 : r.DrySand.N1_60cs = N1cs
            End If

            Dim sf(9) As Double
            For j = 0 To 9
                sf(j) = If(saturated AndAlso csr(j) > 0, Min(FS_MAX, crr(j) * k(j) / csr(j)), FS_MAX)
            Next
            If Not saturated Then r.PL = 0 : r.PL_CetinSeed2004 = 0
            r.CRR_NCEER1997 = crr(0) : r.CRR_BoulangerIdriss2004 = crr(1) : r.CRR_VancouverTaskForce2007 = crr(2)
            r.CRR_CetinSeed2004 = crr(3) : r.CRR_ChineseCode = crr(4) : r.CRR_Seed1993 = crr(5)
            r.CRR_JapanBridgeCode = crr(6) : r.CRR_TokimatsuYoshimi1983 = crr(7) : r.CRR_Shibata1981 = crr(8) : r.CRR_Kokusho1983 = crr(9)
            r.SF_NCEER1997 = sf(0) : r.SF_BoulangerIdriss2004 = sf(1) : r.SF_VancouverTaskForce2007 = sf(2)
            r.SF_CetinSeed2004 = sf(3) : r.SF_ChineseCode = sf(4) : r.SF_Seed1993 = sf(5)
            r.SF_JapanBridgeCode = sf(6) : r.SF_TokimatsuYoshimi1983 = sf(7) : r.SF_Shibata1981 = sf(8) : r.SF_Kokusho1983 = sf(9)
            r.CRR_ave = Enumerable.Range(0, 10).Where(Function(j) use(j)).Average(Function(j) crr(j))
            r.SafetyFactor = Enumerable.Range(0, 10).Where(Function(j) use(j)).Average(Function(j) sf(j))
            r.ResidualStrength.IdrissBoulanger.Lower = -1
            r.ResidualStrength.IdrissBoulanger.Upper = -1

            If Not checkedRow Then
                r.SafetyFactor = -1
            ElseIf TestType <> enTestType.Vs AndAlso saturated Then
                Dim fs As Double = r.SafetyFactor
                ' Idriss & Boulanger (2008), after Yoshimine et al. (2006): maximum shear strain
                Dim gLim As Double = Max(0, 1.859 * (1.1 - Dr) ^ 3)
                Dim Nf As Double = Max(7, N1csIB), Fa As Double = 0.032 + 0.69 * Sqrt(Nf) - 0.13 * Nf
                Dim g As Double = If(fs >= 2, 0, If(fs <= Fa, gLim, Min(gLim, 0.035 * (1 - Fa) * (2 - fs) / (fs - Fa))))
                If si.IgnoreFoS AndAlso fs > si.IgnoreFoS_Limit Then g = 0
                ' Ishihara & Yoshimine (1992) as fitted by Idriss & Boulanger (2008): ev = 1.5 exp(-2.5 Dr) min(0.08, gmax)
                Dim ev As Double = 1.5 * Exp(-2.5 * Dr) * Min(0.08, g)
                r.MaxShearStrain = g * 100 : r.dVstrain = ev * 100
                If Not (si.IgnoreBelowDepth_Settlement AndAlso z > si.Settlement_IgnoreDepth) Then r.dVD = ev * r.dz
                ' Zhang et al. (2004): LDI is the integral of gmax over depth
                If Not ((si.IgnoreBelowDepth_Lateral AndAlso z > si.Lateral_IgnoreDepth) OrElse
                        (si.IgnoreBelow2H AndAlso Not si.IsGentlySloped AndAlso z > 2 * si.H)) Then r.dLDI = g * r.dz
                ' Idriss & Boulanger (2007): Sr/sigma' = exp(N/16 + ((N-16)/21.2)^3 - 3) (x (1 + exp(N/2.4 - 6.6)) without void redistribution) <= tan(phi)
                Dim Nsr As Double = N1 + Interpolate(fc, {0, 10, 25, 50, 75}, {0, 1, 2, 4, 5})
                Dim lo As Double = Exp(Nsr / 16 + ((Nsr - 16) / 21.2) ^ 3 - 3), up As Double = lo * (1 + Exp(Nsr / 2.4 - 6.6))
                Dim tanPhi As Double = If(si.ResidualPhi > 0, Tan(si.ResidualPhi * PI / 180), Double.MaxValue)
                r.ResidualStrength.IdrissBoulanger.Lower = Min(lo, tanPhi) * se
                r.ResidualStrength.IdrissBoulanger.Upper = Min(up, tanPhi) * se
                ' Youd et al. (2002): T15, F15 and D50_15 of the saturated layers with N1_60 <= 15
                If N1 <= 15 Then T15 += r.dz : F15 += layer.FinesContent * r.dz : D15 += layer.D50 * r.dz
            End If
            If Not saturated AndAlso layer.SoilType <> enSoilType.Clay AndAlso (r.DrySand.N1_60 > 0 OrElse r.DrySand.Vs > 0) Then
                r.DrySand.Calculate(z, r.dz, sv, layer.UnitWeight, amax, M, r.Rd)
            End If
        Next

        ' Settlements and LDI accumulate from the base up, so the top row holds the surface value.
        Dim vd, ldi, ds As Double
        For i As Integer = Results.Count - 1 To 0 Step -1
            With Results(i)
                vd += .dVD : ldi += .dLDI : ds += .DrySand.dS
                .VD = vd : .LDI = ldi : .DrySand.dS_accum = ds
            End With
        Next
        With Movements.Estimates
            .Estimate1 = vd : .Estimate2 = ldi : .Estimate5 = ds
            ' Zhang et al. (2004): LD = (S + 0.2) LDI for 0.2 < S < 3.5 %; LD = 6 (L/H)^-0.8 LDI for 4 < L/H < 40
            Dim LH As Double = If(si.H > 0, si.L / si.H, 0)
            If si.IsGentlySloped Then
                .Estimate3 = If(si.Slope > 0.2 AndAlso si.Slope < 3.5, (si.Slope + 0.2) * ldi, -1)
            Else
                .Estimate3 = If(LH > 4 AndAlso LH < 40, 6 * LH ^ -0.8 * ldi, -1)
            End If
            ' Youd, Hansen & Bartlett (2002): log DH = b0 + 1.532 M - 1.406 log R* - 0.012 R + b log(S or W) + 0.540 log T15 + 3.413 log(100 - F15) - 0.795 log(D50_15 + 0.1)
            Dim R As Double = si.DistanceToFault, geo As Double = If(si.IsGentlySloped, si.Slope, If(si.L > 0, 100 * si.H / si.L, 0))
            If T15 > 0 AndAlso geo > 0 AndAlso TestType <> enTestType.Vs Then
                Dim logDH As Double = If(si.IsGentlySloped, -16.213 + 0.338 * Log10(geo), -16.713 + 0.592 * Log10(geo)) + 1.532 * M -
                    1.406 * Log10(R + 10 ^ (0.89 * M - 5.64)) - 0.012 * R + 0.54 * Log10(T15) + 3.413 * Log10(100 - F15 / T15) - 0.795 * Log10(D15 / T15 + 0.1)
                .Estimate4 = 10 ^ logDH
            Else
                .Estimate4 = -1
            End If
            ' Youd & Perkins (1987): log LSI = -3.49 - 1.86 log R + 0.98 M, at most 100; shown as its level (5 below the lowest, -1 with no distance R)
            Dim lsi As Double = Min(100, 10 ^ (-3.49 - 1.86 * Log10(R) + 0.98 * M))
            .LSI = "LSI=" & If(R > 0, Max(5, {70, 50, 30, 10}.FirstOrDefault(Function(b) lsi >= b)), -1)
            Movements.Combined = vd + ds
        End With
    End Sub

    Private Function LayerAt(z As Double) As clsSoilLayer
        Dim d As Double
        For Each l As clsSoilLayer In SoilMedia.Layers
            If z < d + l.Thickness Then Return l
            d += l.Thickness
        Next
        Return SoilMedia.Layers.Last
    End Function

    ' Liao & Whitman (1986), in Youd et al. (2001)
    Private Shared Function RdNCEER(z As Double) As Double
        Return If(z <= 9.15, 1 - 0.00765 * z, If(z <= 23, 1.174 - 0.0267 * z, If(z <= 30, 0.744 - 0.008 * z, 0.5)))
    End Function

    ' Idriss (1999): ln rd = -1.012 - 1.126 sin(z/11.73 + 5.133) + (0.106 + 0.118 sin(z/11.28 + 5.142)) M
    Private Shared Function RdIdriss(z As Double, M As Double) As Double
        If z > 34 Then Return 0.12 * Exp(0.22 * M)
        Return Exp(-1.012 - 1.126 * Sin(z / 11.73 + 5.133) + (0.106 + 0.118 * Sin(z / 11.28 + 5.142)) * M)
    End Function

    ' Idriss, in Youd et al. (2001): MSF = 10^2.24 / M^2.56
    Private Shared Function MsfIdriss(M As Double) As Double
        Return 10 ^ 2.24 / M ^ 2.56
    End Function

    ' Hynes & Olsen (1999), in Youd et al. (2001): (sigma'/Pa)^(f-1), f 0.75 / 0.65 / 0.6 for Dr < 60 / < 80 / >= 80 %
    Private Shared Function KsigmaNCEER(se As Double, Dr As Double) As Double
        Return If(se <= Pa, 1, (se / Pa) ^ (If(Dr < 0.6, 0.75, If(Dr < 0.8, 0.65, 0.6)) - 1))
    End Function

    ' Boulanger & Idriss (2004): 1 - C ln(sigma'/Pa) <= 1.1, C = 1/(18.9 - 2.55 sqrt(N1_60cs)) <= 0.3
    Private Shared Function KsigmaIB(se As Double, N As Double) As Double
        Return Min(1.1, 1 - Min(0.3, 1 / (18.9 - 2.55 * Sqrt(Min(N, 37)))) * Log(se / Pa))
    End Function

    ' Youd et al. (2001), Table 2: rod length taken as the depth
    Private Shared Function RodCorrection(z As Double) As Double
        Return If(z < 3, 0.75, If(z < 4, 0.8, If(z < 6, 0.85, If(z < 10, 0.95, 1))))
    End Function

    ''' <summary>
    ''' CN at most 1.7 by SPTCorrections.OverburdenMethod: 2 Kayen et al. (1992) 2.2/(1.2 + sigma'/Pa),
    ''' 3 Idriss & Boulanger (2004) (Pa/sigma')^m with m = 0.784 - 0.0768 sqrt(N1_60), else Liao &
    ''' Whitman (1986) (Pa/sigma')^0.5.
    ''' </summary>
    Private Function OverburdenFactor(N60 As Double, se As Double) As Double
        Select Case SPTCorrections.OverburdenMethod
            Case 2 : Return Min(1.7, 2.2 / (1.2 + se / Pa))
            Case 3
                Dim cn As Double = 1
                For i = 1 To 20
                    cn = Min(1.7, (Pa / se) ^ (0.784 - 0.0768 * Sqrt(Min(46, cn * N60))))
                Next
                Return cn
            Case Else : Return Min(1.7, Sqrt(Pa / se))
        End Select
    End Function

    ' Youd et al. (2001): 1/(34 - N) + N/135 + 50/(10 N + 45)^2 - 1/200, for N1_60cs < 30
    Private Shared Function CrrNCEER(N As Double) As Double
        If N >= 30 Then Return CRR_MAX
        Return 1 / (34 - N) + N / 135 + 50 / (10 * N + 45) ^ 2 - 1 / 200
    End Function

    ' Idriss & Boulanger (2004): exp(N/14.1 + (N/126)^2 - (N/23.6)^3 + (N/25.4)^4 - 2.8)
    Private Shared Function CrrBoulangerIdriss(N As Double) As Double
        Return Min(CRR_MAX, Exp(N / 14.1 + (N / 126) ^ 2 - (N / 23.6) ^ 3 + (N / 25.4) ^ 4 - 2.8))
    End Function

    ''' <summary>
    ''' Cetin et al. (2004), deterministic at PL 15 %: exp((N1_60 (1 + 0.004 FC) - 29.53 ln M - 3.70
    ''' ln(sigma'/Pa) + 0.05 FC + 16.85 + 2.70 inv-Phi(PL)) / 13.32), FC within 5..35 (0 below 5),
    ''' here for M 7.5 and 1 atm. PL (%) is returned for the CSR given.
    ''' </summary>
    Private Shared Function CrrCetinSeed(N1 As Double, fc As Double, se As Double, M As Double, csr As Double, ByRef PL As Single) As Double
        fc = If(fc < 5, 0, Min(fc, 35))
        Dim core As Double = N1 * (1 + 0.004 * fc) + 0.05 * fc + 16.85
        PL = 100 * Phi(-(core - 13.32 * Log(csr) - 29.53 * Log(M) - 3.7 * Log(se / Pa)) / 2.7)
        Return Min(CRR_MAX, Exp((core - 29.53 * Log(7.5) + 2.7 * -1.036433) / 13.32))
    End Function

    ''' <summary>
    ''' GB 50011-2010 4.3.4: Ncr = N0 beta (ln(0.6 ds + 1.5) - 0.1 dw) sqrt(3/rho_c), N0 7/10/12/16/19
    ''' at 0.10/0.15/0.20/0.30/0.40 g, beta 0.80 (first group), rho_c 3 (no clay content in the
    ''' input). Returns N / Ncr, the factor of safety.
    ''' </summary>
    Private Shared Function FsChineseCode(N As Double, ds As Double, dw As Double, amax As Double) As Double
        Dim Ncr As Double = Interpolate(amax, {0.1, 0.15, 0.2, 0.3, 0.4}, {7, 10, 12, 16, 19}) * 0.8 * (Log(0.6 * ds + 1.5) - 0.1 * dw)
        Return If(Ncr > 0, Min(FS_MAX, N / Ncr), FS_MAX)
    End Function

    ' JRA (1996): Na = c1 N1 + c2; RL = 0.0882 sqrt(Na/1.7) (+ 1.6e-6 (Na - 14)^4.5 from Na 14), cw 1
    Private Shared Function CrrJapanBridgeCode(N1 As Double, fc As Double) As Double
        Dim c1 As Double = If(fc < 10, 1, If(fc < 60, (fc + 40) / 50, fc / 20 - 1))
        Dim Na As Double = c1 * N1 + If(fc < 10, 0, (fc - 10) / 18)
        Return Min(CRR_MAX, 0.0882 * Sqrt(Na / 1.7) + If(Na >= 14, 0.0000016 * (Na - 14) ^ 4.5, 0))
    End Function

    ' Tokimatsu & Yoshimi (1983): 0.45 x 0.57 (16 sqrt(Na)/100 + (16 sqrt(Na)/80)^14), Na = N1 + dNf
    Private Shared Function CrrTokimatsuYoshimi(N1 As Double, fc As Double) As Double
        Dim Na As Double = N1 + If(fc <= 5, 0, If(fc <= 10, fc - 5, 0.1 * fc + 4))
        Return Min(CRR_MAX, 0.45 * 0.57 * (0.16 * Sqrt(Na) + (0.2 * Sqrt(Na)) ^ 14))
    End Function

    ' Shibata (1981) column: the D50 form of the Japanese codes of that time (Iwasaki et al. 1978;
    ' Tatsuoka et al. 1980): 0.0882 sqrt(N1/1.7) + 0.19 | 0.225 log(0.35/D50) | -0.05 for D50 < 0.05 | to 0.6 | above, mm
    Private Shared Function CrrShibata(N1 As Double, D50 As Double) As Double
        Dim t As Double = If(D50 < 0.05, 0.19, If(D50 <= 0.6, 0.225 * Log10(0.35 / D50), -0.05))
        Return Max(0, Min(CRR_MAX, 0.0882 * Sqrt(N1 / 1.7) + t))
    End Function

    ' Linear interpolation in ascending xs, held at the end values
    Private Shared Function Interpolate(x As Double, xs() As Double, ys() As Double) As Double
        If x <= xs(0) Then Return ys(0)
        For i = 1 To xs.Length - 1
            If x <= xs(i) Then Return ys(i - 1) + (ys(i) - ys(i - 1)) * (x - xs(i - 1)) / (xs(i) - xs(i - 1))
        Next
        Return ys(ys.Length - 1)
    End Function

    ' Standard normal distribution (Abramowitz & Stegun 7.1.26)
    Private Shared Function Phi(x As Double) As Double
        Dim t As Double = 1 / (1 + 0.3275911 * Abs(x) / Sqrt(2))
        Dim e As Double = 1 - t * (0.254829592 + t * (-0.284496736 + t * (1.421413741 + t * (-1.453152027 + t * 1.061405429)))) * Exp(-x * x / 2)
        Return If(x >= 0, (1 + e) / 2, (1 - e) / 2)
    End Function

End Class
End Namespace
