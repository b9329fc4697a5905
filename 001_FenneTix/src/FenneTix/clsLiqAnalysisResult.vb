' Holds one depth's liquefaction-analysis results: stresses, correction factors, corrected test
' values, CRR and SF values for each named method, and increment terms such as dz, dLDI and dVD.
' Related values are grouped in nested structures. Only stDrySand carries logic; it turns its
' stored velocity or blow-count inputs into the settlement of a sublayer of thickness _dz.
Imports System.Math
Namespace FenneTix
Public Class clsLiqAnalysisResult

    Public Depth As Single
    Public Rd, Rd_IB As Single
    Public Cn, Co As Single
    Public CorrectionDetails As stCorrectionDetails
    Public SigmaEff, Sigma As Single
    Public TestValue As Single
    Public CorrectedTestValue As stCorrected
    Public CSR, CSR_IB As Single
    Public SafetyFactor As Single
    Public Ksigma As stKsigma
    Public dz As Single
    Public z_t, z_b As Single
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
    Public InferredDr As Single     'Unit: %
    Public FinesContent As Single
    Public MaxShearStrain As Single


    Public Structure stCorrectionDetails
        Public Cr As Single
        Public Cb As Single
        Public Cs As Single   'Liner
        Public Ce As Single
    End Structure

    ''' <summary>
    ''' Callers must fill Vs and Vs_cs, or N1_60 and N1_60cs, before calling Calculate. Calculate
    ''' overwrites every other field except dS_accum.
    ''' </summary>
    Public Structure stDrySand
        Public T_ave As Single
        Public N1_60 As Single
        Public N1_60cs As Single
        Public Vs As Single
        Public Vs_cs As Single
        Public ShearStrain As Single
        Public dS As Single
        Public dS_accum As Single
        Public Vol_Strain_1 As Single   'Volumetric Strain for single amplitude stress
        Public Vol_Strain_M As Single   'Volumetric Strain for multiple amplitude stress
        Public Vol_Strain_lim As Single
        Public G0 As Single
        Public K0 As Single
        Public _a As Single
        Public _b As Single

        Public Sub Calculate(ByVal _z As Single, ByVal _dz As Single, ByVal _SigmaV As Single, ByVal _unitWeight As Single, ByVal _PGA As Single, ByVal _M As Single, ByVal _Rd As Single)
            Dim sFin As Single
            Dim phi_deg As Integer = 30
            Dim Rfe As Integer = 1
            ' With phi fixed at 30 degrees and Rfe at 1, K0 is always 1 - sin 30° = 0.5, because 1
            ' raised to any power is 1. That makes _Sigma_ave two thirds of _SigmaV, so 150 gives
            ' 100.
            K0 = (1 - Sin(phi_deg * PI / 180)) * Rfe ^ (Sin(phi_deg * PI / 180))
            Dim _Sigma_ave As Single = (1 + 2 * K0) / 3 * _SigmaV
            _a = 0.0389 * _Sigma_ave / 95.76 + 0.124
            _b = 6400 * (_Sigma_ave / 95.76) ^ (-0.6)
            ' A positive Vs selects the velocity-based path. Otherwise G0 and sFin come from N1_60
            ' and N1_60cs; for example, N1_60cs = 13 gives sFin = sqrt(0.25)*100 = 50.
            If Vs > 0 Then
                G0 = _unitWeight / 9.81 * Vs ^ 2
                sFin = 17.974 * (Vs_cs / 100) ^ 1.976
            Else
                G0 = 42804.72 * N1_60 ^ 0.33333 * Sqrt(_Sigma_ave / 95.76)
                sFin = Sqrt(N1_60cs / 52) * 100
            End If
            T_ave = 0.65 * _PGA * _SigmaV * _Rd
            ' Scales T_ave/G0 by (1 + _a*exp(_b*T_ave/G0))/(1 + _a), then multiplies by 100 so the
            ' result is a percentage, like the volumetric strains below.
            ShearStrain = (1 + _a * Exp(_b * T_ave / G0)) / (1 + _a) * T_ave / G0 * 100
            Vol_Strain_1 = 0.329 * (sFin / 100) ^ (-2.68) * ShearStrain
            ' For _M = 7.5 this gives 0.26*7.5 - 0.96 = 0.99, so the single-amplitude strain is
            ' scaled by 1.98.
            Dim M As Single = 0.26 * _M - 0.96
            Vol_Strain_lim = 1.5 * Exp(-0.025 * sFin)
            ' The multiple-amplitude strain is capped at Vol_Strain_lim; for sFin = 50 the cap is
            ' 1.5*exp(-1.25), about 0.43.
            Vol_Strain_M = System.Math.Min(2 * M * Vol_Strain_1, Vol_Strain_lim)
            ' Dividing the percentage by 100 turns it into a fraction, so dS has the same units as
            ' _dz.
            dS = Vol_Strain_M / 100 * _dz
        End Sub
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

    ''' <summary>
    ''' Sets only depth, Rd, test value and CSR; every other member keeps its zero default until
    ''' assigned.
    ''' </summary>
    Public Sub New(ByVal _z As Single, ByVal _rd As Single, ByVal _tv As Single, ByVal _csr As Single)
        Depth = _z
        Rd = _rd
        TestValue = _tv
        CSR = _csr
    End Sub

End Class
End Namespace
