' Shows a loading dialog. The user enters an angle in degrees (txtB), a period (txtP) and a value
' in txtL. DrawPlot passes them, with the liquid's density, to the StatusReport held in
' _loadRequest, which draws on chLoading. Save or Cancel hides the form and leaves the outcome in
' blnConfirmed for the caller to read. _loadRequest must be set before the plot or the data check
' box is used, since both call it without a null check.
Imports DalroVo.InstructRevProc
Imports Analysis.SiteModel

Namespace FenneTix
Partial Public Class frmLoading
#If False Then ' the dialog on a load-request type no file holds; frmLoading.vb is the one in use
    Friend _loadRequest As StatusReport
    Public blnConfirmed As Boolean

    Private Sub chkData_CheckedChanged(sender As Object, e As EventArgs)
        ' Checking the box shows the data view and stops there; unchecking it restores the plot on
        ' this form.
        If chkData.Checked = True Then _loadRequest.ShowData() : Exit Sub
        _loadRequest.RestorePlot(Me)
    End Sub

    Private Sub txtB_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub DrawPlot()
        On Error GoTo OnErr

        Dim dblW As Double
        Dim dblRho As Double
        Dim dblMassFlow As Double

        ' The box is cleared so that it matches the plot about to be drawn.
        chkData.Checked = False

        ' Converts degrees to radians: 90 in txtB gives 90 / 180 * π ≈ 1.571. Val reads a leading
        ' number and gives 0 for blank or unreadable text.
        dblW = Val(txtB.Text) / 180 * Math.PI
        dblRho = _loadRequest.Liquid.Density_15
        dblMassFlow = _loadRequest.Liquid.Density_15

        ' The period is passed as its absolute value, so -4 and 4 plot alike. The density is
        ' multiplied by 1000 before the call.
        Call _loadRequest.PlotLoading(dblMassFlow,
                                      dblW,
                                      Math.Abs(Val(txtP.Text)),
                                      (dblRho * 1000),
                                      Val(txtL.Text),
                                      chLoading)
        Exit Sub
OnErr:
        MsgBox("Error on 'Plot Location': " & vbCrLf & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "JaldetiaMETER - Service Arm Sealant Application")

    End Sub

    Private Sub btnPlot_Click(sender As Object, e As EventArgs) Handles btnPlot.Click
        On Error GoTo OnErr
        Call DrawPlot()
        Exit Sub
OnErr:
        MsgBox("Error on 'Plot Button': " & vbCrLf & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "FenneTix - Loading/Unloading Operation")
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        On Error GoTo OnErr
        ' False tells the caller the dialog was dismissed. Hide keeps the form and its field
        ' values for the next showing.
        blnConfirmed = False
        Me.Hide()
        Exit Sub
OnErr:

        MsgBox("Error on 'Cancel Button': " & vbCrLf & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "FenneTix - Slope and Placement Condition")
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        On Error GoTo OnErr
        ' Each zero check names its field, focuses it and leaves the dialog open. Val gives 0 for
        ' blank or non-numeric text, so those are refused as well, while negative values pass.
        If Val(txtL.Text) = 0 Then MsgBox("Top of Loading tempearture cannot be zero.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "FenneTix - Slope and Placement Condition") : txtL.Focus() : Exit Sub
        If Val(txtP.Text) = 0 Then MsgBox("Loading Period cannot be zero.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "FenneTix - Slope and Placement Condition") : txtP.Focus() : Exit Sub
        blnConfirmed = True
        Me.Hide()
        Exit Sub
OnErr:
        MsgBox("Error on 'Save Button': " & vbCrLf & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "FenneTix - Slope and Placement Condition")
    End Sub

    Private Sub LongLine_Place_Closing(sender As Object, e As ComponentModel.CancelEventArgs)

    End Sub

    Private Sub lnkHelp_Click(sender As Object, e As EventArgs)

    End Sub
#End If
End Class
End Namespace
