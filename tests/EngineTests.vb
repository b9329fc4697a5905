Imports FenneTix

Public Class EngineTests

    ' Built as frmLiquefaction.Calculation.vb builds it: 3 m sand (18 kN/m3) over 5 m sand (19) over 4 m clay
    ' not checked, FC 5 %, water at 2 m, SPT 8 / 10 / 12 at 1.5 / 5 / 9 m, ER 60 %, M 7.5, PGA 0.3 g.
    Private Function Profile(allMethods As Boolean) As clsLiqCalculationParameters
        Dim p As New clsLiqCalculationParameters
        With p.SPTCorrections
            .IsDefault = False : .ApplyCorrections = True : .BoreholeDiameter = 1 : .EnergyRatio = 60
            .Sampler = 1 : .OverburdenMethod = 1 : .Update()
        End With
        p.TestType = clsLiqCalculationParameters.enTestType.SPT_N
        p.FieldTests.Add(New clsFieldTests(1.5, 8))
        p.FieldTests.Add(New clsFieldTests(5, 10))
        p.FieldTests.Add(New clsFieldTests(9, 12))
        p.SoilMedia.GWT.Exists = True : p.SoilMedia.GWT.Level = 2
        p.SoilMedia.AddLayer(3, 18, enSoilType.Sand, 5, 0.2, True, 0)
        p.SoilMedia.AddLayer(5, 19, enSoilType.Sand, 5, 0.2, True, 0)
        p.SoilMedia.AddLayer(4, 17, enSoilType.Clay, 80, 0.002, False, 40)
        p.SeismicInfo.M = 7.5 : p.SeismicInfo.PGA = 0.3 : p.SeismicInfo.UseSimplifiedCSR = True
        p.SeismicInfo.DistanceToFault = 20
        p.AmaxFactor = 1
        With p.CRRMethods
            .Method1 = True
            .Method2 = allMethods : .Method3 = allMethods : .Method4 = allMethods : .Method5 = allMethods
            .Method6 = allMethods : .Method7 = allMethods : .Method8 = allMethods : .Method9 = allMethods : .Method10 = allMethods
        End With
        Return p
    End Function

    <Fact>
    Public Sub NCEER1997AtFiveMetresMatchesTheHandCalculation()
        Dim p = Profile(False)
        p.Calculate()
        Dim r = p.Results(1)
        ' sigma = 18*3 + 19*2 = 92 kPa; sigma' = 92 - 3*9.807 = 62.579; rd = 1 - 0.00765*5 = 0.96175
        ' CSR = 0.65*0.3*92/62.579*0.96175 = 0.2757
        ' N60 = 10*CR(0.85) = 8.5; CN = sqrt(101.325/62.579) = 1.2725; N1_60 = 10.816 (FC 5: cs = N1_60)
        ' CRR = 1/(34-N) + N/135 + 50/(10N+45)^2 - 1/200 = 0.1204; MSF = 10^2.24/7.5^2.56 = 0.9996; Ksigma 1
        ' FS = 0.1204*0.9996/0.2757 = 0.4365
        ' N1_60cs(IB) = 10.818, Dr = sqrt(N/46) = 0.4849, gmax = glim = 1.859(1.1-Dr)^3 = 0.4325 (FS < Falpha 0.895)
        ' ev = 1.5 exp(-2.5 Dr) min(0.08, gmax) = 0.03570; dz = (5+9)/2 - (1.5+5)/2 = 3.75; dS = 0.1339 m
        Assert.Equal(92.0!, r.Sigma, 3)
        Assert.Equal(62.579!, r.SigmaEff, 3)
        Assert.Equal(0.2757!, r.CSR, 4)
        Assert.Equal(10.816!, r.CorrectedTestValue.SPT_BaseValue, 3)
        Assert.Equal(0.1204!, r.CRR_NCEER1997, 4)
        Assert.Equal(0.4365!, r.SF_NCEER1997, 4)
        Assert.Equal(r.SF_NCEER1997, r.SafetyFactor)
        Assert.Equal(3.57!, r.dVstrain, 2)
        Assert.Equal(0.1339!, r.dVD, 4)
        ' Above the water nothing settles, and the clay adds nothing: the surface value is the 5 m one.
        Assert.Equal(0.1339!, p.Results(0).VD, 4)
        Assert.Equal(0.1339!, p.Movements.Estimates.Estimate1, 4)
        ' The clay layer is not checked: the display marks the row by SafetyFactor -1.
        Assert.Equal(-1.0!, p.Results(2).SafetyFactor)
        Assert.Equal(0.0!, p.Results(2).dVD)
    End Sub

    <Fact>
    Public Sub EveryCRRMethodGivesAValue()
        Dim p = Profile(True)
        p.Calculate()
        Dim r = p.Results(1)
        Dim crr = {r.CRR_NCEER1997, r.CRR_BoulangerIdriss2004, r.CRR_VancouverTaskForce2007, r.CRR_CetinSeed2004, r.CRR_ChineseCode,
                   r.CRR_Seed1993, r.CRR_JapanBridgeCode, r.CRR_TokimatsuYoshimi1983, r.CRR_Shibata1981, r.CRR_Kokusho1983}
        Dim sf = {r.SF_NCEER1997, r.SF_BoulangerIdriss2004, r.SF_VancouverTaskForce2007, r.SF_CetinSeed2004, r.SF_ChineseCode,
                  r.SF_Seed1993, r.SF_JapanBridgeCode, r.SF_TokimatsuYoshimi1983, r.SF_Shibata1981, r.SF_Kokusho1983}
        For i = 0 To 9
            Assert.InRange(crr(i), 0.01!, 1.0!)
            Assert.InRange(sf(i), 0.01!, 5.0!)
        Next
        Assert.Equal(crr.Average(), r.CRR_ave, 4)
        Assert.Equal(sf.Average(), r.SafetyFactor, 4)
    End Sub

    ' Youd & Perkins at M 7.5: no distance gives no level, a far site (LSI about 1.4) the lowest, a near one the highest.
    <Theory>
    <InlineData(0, "LSI=-1")>
    <InlineData(100, "LSI=5")>
    <InlineData(5, "LSI=70")>
    Public Sub TheLSIIsShownAsItsLevel(distance As Double, level As String)
        Dim p = Profile(False)
        p.SeismicInfo.DistanceToFault = distance
        p.Calculate()
        Assert.Equal(level, p.Movements.Estimates.LSI)
    End Sub

End Class
