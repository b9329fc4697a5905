Imports FenneTix

Public Class SoilModelTests

    ' 2 m at 18 kN/m3 over 3 m at 19 kN/m3, water table at 1 m.
    Private Function Profile() As clsSoilMedia
        Dim soil As New clsSoilMedia
        soil.AddLayer(2, 18, enSoilType.Sand, 5)
        soil.AddLayer(3, 19, enSoilType.Silt, 40)
        soil.GWT.Level = 1
        Return soil
    End Function

    <Fact>
    Public Sub StressesAboveAndBelowTheWaterLevel()
        Dim soil = Profile()
        ' At 0.5 m, above the water table: 18 × 0.5 = 9 kPa, and the effective stress equals the
        ' total stress.
        Assert.Equal(9.0!, soil.getSigmaV(0.5), 3)
        Assert.Equal(9.0!, soil.getSigmaV(0.5, True), 3)
        ' 18 × 2 + 19 × 2 = 74 kPa; the effective stress removes the water pressure of the 3 m
        ' below the water table, at 9.807 per metre.
        Assert.Equal(74.0!, soil.getSigmaV(4), 3)
        Assert.Equal(74 - 3 * 9.807!, soil.getSigmaV(4, True), 3)
    End Sub

    <Fact>
    Public Sub StressAtALayerBoundaryAndBelowTheProfile()
        Dim soil = Profile()
        Assert.Equal(36.0!, soil.getSigmaV(2), 3)
        ' 8 m lies below the 5 m profile, and the result is the full column weight, 36 + 19 × 3 =
        ' 93.
        Assert.Equal(93.0!, soil.getSigmaV(8), 3)
    End Sub

    <Fact>
    Public Sub NoWaterTableMeansEffectiveEqualsTotal()
        Dim soil = Profile()
        ' With Exists off, the level of 1 m still set on the profile is ignored.
        soil.GWT.Exists = False
        Assert.Equal(74.0!, soil.getSigmaV(4, True), 3)
    End Sub

    <Fact>
    Public Sub DefaultD50FollowsTheSoilTypeInMillimetres()
        Assert.Equal(0.002!, clsSoilLayer.getDefaultD50(enSoilType.Clay), 5)
        Assert.Equal(0.02!, clsSoilLayer.getDefaultD50(enSoilType.Silt), 5)
        Assert.Equal(0.2!, clsSoilLayer.getDefaultD50(enSoilType.Sand), 5)
        Assert.Equal(2.0!, clsSoilLayer.getDefaultD50(enSoilType.Gravel), 5)
        Assert.Equal(0.2!, New clsSoilLayer(1, 18, enSoilType.Sand, 0).D50, 5)
        Assert.Equal(0.5!, New clsSoilLayer(1, 18, enSoilType.Sand, 0, 0.5).D50, 5)
    End Sub

End Class
