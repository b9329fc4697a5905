' A dialog that edits the shield, time and discharge values on a Cls_Loading object and plots feed
' weight against skin dose using that object's Give_Load_by_Dose. Load sets up the chart, copies
' any positive stored values into the text boxes and plots them when shield and time are both set.
' CalcValues writes the boxes back into cls and redraws the curve. Save sets blnConfirmed for the
' caller to read after the form closes, and Cancel clears it.
Imports C1.Win.C1Chart
Namespace FenneTix
Public Class frmLoading
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Must be assigned before the form loads, since Load and CalcValues read and write it
    ''' directly.
    ''' </summary>
    Friend cls As Cls_Loading = Nothing
    Public blnConfirmed As Boolean = False
    Private Sub frmLoading_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ds As C1.Win.C1Chart.ChartDataSeries
        With Me.chLoading
            .ChartGroups(0).ChartData.SeriesList.Clear()
            .ChartGroups(0).ChartData.SeriesList.AddNewSeries()
            ds = .ChartGroups(0).ChartData(0)        'C1.Win.C1Chart.ChartDataSeries
            ds.SymbolStyle.Shape = SymbolShapeEnum.None
            ds.LineStyle.Color = Color.Purple
            ds.LineStyle.Thickness = 2
            ds = Nothing
            With .ChartArea
                .AxisX.GridMajor.Visible = True
                .AxisX.Compass = CompassEnum.North
                .AxisX.Text = "Feed Weight (lb)"
                .AxisX.Thickness = 1
                .AxisY.Min = 0
                .AxisY.Thickness = 1
                .AxisY.Text = "Skin Dose (rem)"
                ' The dose axis is reversed, so zero dose sits at the top next to the weight axis
                ' placed on the north edge.
                .AxisY.Reversed = True
                .AxisY.GridMajor.Visible = True
            End With
            .BackColor = System.Drawing.Color.Transparent
            .ChartArea.PlotArea.BackColor = Color.White
            .Legend.Compass = CompassEnum.South
            .UseAntiAliasedGraphics = True
            .Style.Border.BorderStyle = BorderStyleEnum.None
            With .ChartArea.Style
                .Border.BorderStyle = BorderStyleEnum.None
                .Border.Rounding.All = 0
                .BackColor = Color.Transparent
            End With
        End With
        ' Swaps the unit text in the labels only when metric units are active.
        Label1.Text = Label1.Text.Replace("(lb)", CStr(IIf(Units = UnitSystem.Metric, "(kg)", "(lb)")))
        Label2.Text = Label2.Text.Replace("(lb)", CStr(IIf(Units = UnitSystem.Metric, "(kg)", "(lb)")))
        If cls.sngShield > 0 Then txtB.Text = cls.sngShield
        If cls.sngAcTime > 0 Then txtL.Text = cls.sngAcTime
        If cls.sngDisAhr > 0 Then txtP.Text = cls.sngDisAhr
        ' Checking the box fires CheckedChanged, which also calls CalcValues, so the curve gets
        ' computed twice here.
        If cls.sngShield > 0 And cls.sngAcTime > 0 Then
            chkData.Checked = True
            CalcValues()
        End If
    End Sub
    Private Sub chkData_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkData.CheckedChanged
        On Error Resume Next
        txtB.Enabled = chkData.Checked
        txtL.Enabled = chkData.Checked
        txtP.Enabled = chkData.Checked
        btnPlot.Enabled = chkData.Checked
        txtB.Select()
        CalcValues()
    End Sub
    Private Sub CalcValues()
        Dim sB As Single
        Dim i As Single
        With Me.chLoading
            ' The dose range is five times the shield entry, so a shield of 2 gives doses from 0
            ' to 10.
            sB = 5 * Val(txtB.Text)
            .ChartGroups(0).ChartData(0).X.Clear()
            .ChartGroups(0).ChartData(0).Y.Clear()
            ' Values are stored before the guard, so a zero or invalid shield still reaches cls
            ' and the cleared series leaves an empty chart.
            cls.sngShield = Val(txtB.Text)
            cls.sngAcTime = Val(txtL.Text)
            cls.sngDisAhr = Val(txtP.Text)
            If cls.sngShield <= 0 Then Exit Sub
            ' The step is evaluated once, with i at 0, so it is sB/50: a shield of 2 steps by 0.2.
            For i = 0 To sB Step (sB - i) / 50
                ' Each point pairs the computed load on X with its dose on Y.
                .ChartGroups(0).ChartData(0).X.Add(cls.Give_Load_by_Dose(i))
                .ChartGroups(0).ChartData(0).Y.Add(i)
            Next
        End With
    End Sub
    Private Sub btnPlot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlot.Click
        CalcValues()
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If chkData.Checked = True Then
            CalcValues()
        Else
            ' Zeroed values are not copied into the boxes on the next Load.
            cls.sngShield = 0
            cls.sngAcTime = 0
            cls.sngDisAhr = 0
        End If
        blnConfirmed = True
        Me.Close()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        blnConfirmed = False
        Me.Close()
    End Sub
    Private Sub frmLoading_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        On Error Resume Next
        ' Both help paths open the same entry.
        OpenFile(Me, "9964")
    End Sub
    Private Sub lnkHelp5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkHelp5.Click
        On Error Resume Next
        OpenFile(Me, "9964")
    End Sub
End Class
End Namespace
