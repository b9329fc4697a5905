Imports System.Math
Namespace Correlations
Partial Module modCorrelations

    ''' <summary>
    ''' Returns a String because one method yields formula text, and numeric results are rounded to
    ''' whole m/s. An omitted or zero N60 falls back to N.
    ''' </summary>
    Function getVs(ByVal method As enVsCorrelation, ByVal N As Single, Optional ByVal N60 As Single = Nothing, Optional ByVal z As Single = 1) As String
        'm/s
        If N60 = Nothing Then N60 = N
        ' The cap applies only to the two methods that use N60_capped.
        Dim N60_capped As Single = Math.Min(N60, 67)
        ' Each branch assigns a Double to the String result, which Visual Basic converts to text
        ' implicitly, and the rounding after the block parses it back. A method that matches no
        ' case leaves the result unset.
        Select Case method
            ' Example: N = 10 gives 76 * 10^0.33 = 76 * 2.138 = 162.49, returned as "162".
            Case enVsCorrelation.Ohta_Goto_1978_Holocene_clay : getVs = 76 * N ^ 0.33
            Case enVsCorrelation.Ohta_Goto_1978_Holocene_sand : getVs = 92.1 * N ^ 0.329
            Case enVsCorrelation.Other_Soils : getVs = 90 * N ^ 0.341
            ' This branch and the Imai and Yokota branches below read N60 rather than N, so with
            ' N60 omitted they use N.
            Case enVsCorrelation.Imai_and_Tonouchi1982 : getVs = 102 * N60 ^ 0.29
            Case enVsCorrelation.Imai_and_Yokota_1980_clay : getVs = 81 * N60 ^ 0.33
            Case enVsCorrelation.Imai_and_Yokota_1980_loamb : getVs = 114 * N60 ^ 0.29
            Case enVsCorrelation.Imai_and_Yokota_1980_loams : getVs = 97 * N60 ^ 0.32
            ' Example: N60 = 80 is capped to 67, giving 75.4 * 67^0.351 ≈ 75.4 * 4.375 ≈ 329.9,
            ' returned as "330". Any N60 above 67 yields this same value.
            Case enVsCorrelation.Ohsaki_and_Iwasaki_1973 : getVs = 75.4 * N60_capped ^ 0.351
            Case enVsCorrelation.Seed_and_Idriss1981 : getVs = 97 * N60_capped ^ 0.314
            Case enVsCorrelation.Tsuchida_1970 : getVs = 87 * N ^ 0.36
            ' The Rollins cases share the base 53.5 * N^0.17 * z^0.193 and differ only in the two
            ' trailing factors.
            Case enVsCorrelation.Rollins_et_al_1998_Gravel : getVs = 53.5 * N ^ 0.17 * z ^ 0.193 * 1 * 1
            ' With z left at its default of 1, z^0.193 is 1 and depth drops out, so each Rollins
            ' branch then depends on N alone. The same holds for the other branches that use z.
            Case enVsCorrelation.Rollins_et_al_1998_Gravel_saturated : getVs = 53.5 * N ^ 0.17 * z ^ 0.193 * 1 * 1.45
            Case enVsCorrelation.Rollins_et_al_1998_Other_soils : getVs = 53.5 * N ^ 0.17 * z ^ 0.193 * 1 * 1.07
            Case enVsCorrelation.Rollins_et_al_1998_Other_soils_saturated : getVs = 53.5 * N ^ 0.17 * z ^ 0.193 * 1 * 1.15
            Case enVsCorrelation.Rollins_et_al_1998_Uncemented_youngger : getVs = 53.5 * N ^ 0.17 * z ^ 0.193 * 1.3 * 1
            Case enVsCorrelation.Rollins_et_al_1998_Uncemented_youngger_Gravel_saturated : getVs = 53.5 * N ^ 0.17 * z ^ 0.193 * 1.3 * 1.45
            Case enVsCorrelation.Rollins_et_al_1998_Uncemented_youngger_Other_soils : getVs = 53.5 * N ^ 0.17 * z ^ 0.193 * 1.3 * 1.07
            Case enVsCorrelation.Rollins_et_al_1998_Uncemented_youngger_Other_soils_saturated : getVs = 53.5 * N ^ 0.17 * z ^ 0.193 * 1.3 * 1.15
            Case enVsCorrelation.Hatanaka_Uchida_1996 : getVs = 100 * N ^ 0.3333
            Case enVsCorrelation.Uchida_1995 : getVs = 80 * N ^ 0.3333
            Case enVsCorrelation.ASCE41_13 : getVs = 51.5 * N ^ 0.516
            ' The exponent is 1/2.9.
            Case enVsCorrelation.ASCE41_13_shear_modulus : getVs = (N / 1.6000000000000001E-06) ^ 0.34482758620689657
            ' This branch reads both N60 and z, as does the FEMA branch below, so depth matters
            ' here only when z is passed.
            Case enVsCorrelation.ASCE41_13_rock : getVs = 134 * N60 ^ 0.2 * z ^ 0.3
            Case enVsCorrelation.All_Soils : getVs = 85 * N60 ^ 0.31
            Case enVsCorrelation.NEHRPIX : getVs = 125 * N60 ^ 0.3
            Case enVsCorrelation.FEMA273_shear_modulus : getVs = 105.8 * N60 ^ 0.187 * z ^ 0.179
            ' This result is text, so the rounding below skips it.
            Case enVsCorrelation.Japanese_NDEMC : getVs = "Vs_40m=" & Math.Round(53 * Exp(0.011 * N)) & "*Depth^0.25" & Math.Round(23.291 * Log(N) + 405.61)
            ' From here to the end, every branch reads only N and ignores N60 and z.
            Case enVsCorrelation.Chinese_JTJ004 : getVs = 27 * N ^ 0.73
            Case enVsCorrelation.Chinese_JTJ004_Highways : getVs = 22 * N ^ 0.77
            Case enVsCorrelation.Chinese_JTJ004_Rail : getVs = 19 * N ^ 0.85
            Case enVsCorrelation.Chinese_Water_TB : getVs = 22 * N ^ 0.85
            Case enVsCorrelation.Chinese_JTJ004_Revised_2011 : getVs = 121 * N ^ 0.27
            Case enVsCorrelation.Chinese_JTJ004_Revised_2011_Water : getVs = 144 * N ^ 0.31
            Case enVsCorrelation.Chinese_JTJ004_Revised_2011_Highways : getVs = 106 * N ^ 0.32
            Case enVsCorrelation.Korean_Geotech : getVs = 57 * N ^ 0.49
            Case enVsCorrelation.McGann_et_al_2015 : getVs = 100 * N ^ 0.29
            Case enVsCorrelation.McGann_et_al_2015_beach_sand : getVs = 56 * N ^ 0.5
            Case enVsCorrelation.McGann_et_al_2015_play_sand : getVs = 61 * N ^ 0.5
            ' With N = 0, this branch and every other pure power law of N returns "0", because
            ' zero raised to a positive exponent is zero.
            Case enVsCorrelation.Imai_1997_Sand : getVs = 32 * N ^ 0.5
            Case enVsCorrelation.Butler_et_al : getVs = 19 * N ^ 0.6
            Case enVsCorrelation.Fung_et_al_2009_Desert : getVs = 82 * N ^ 0.39
            Case enVsCorrelation.Fung_et_al_2009_Other : getVs = 59 * N ^ 0.47
        End Select
        ' Example: Imai and Tonouchi with N60 = 10 gives 198.87, returned as "199". Math.Round
        ' rounds halves to even.
        If IsNumeric(getVs) Then getVs = Math.Round(CDbl(getVs))
    End Function


End Module
End Namespace
