' Validates the form's inputs in a fixed order: the text boxes, then the soil grid, then the
' field-test grid, then the toolbar selection and the optional grouting range. ValidateInput stops
' at the first failure, shows a localized message from cCommon.RM, sometimes moves focus to the
' control at fault, and returns False. The soil loop builds the column 0 total that the field-test
' depth check needs, so the soil grid must be checked first.
Imports System.Math
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Chart
Imports System.Drawing.Color


Namespace FenneTix
Partial Public Class frmLiquefaction
    Inherits System.Windows.Forms.Form


    Private Function ValidateInput() As Boolean

        Dim i, j, r, c As Integer
        ' Starts at 0 and collects the column 0 values of every soil data row.
        Dim sum As Single
        If Val(txtER.Text) <= 0 Or Val(txtER.Text) >= 100 Then
            MsgBox(cCommon.RM.GetString("msg_CheckEmbankmentRatio"), MsgBoxStyle.Exclamation)
            txtER.Select()
            Return False
        End If

        ' Val of blank text is 0, which passes the < 0 test, so blank text is rejected separately.
        If Val(txtGWT.Text) < 0 Or txtGWT.Text.Trim = "" Then
            MsgBox(cCommon.RM.GetString("msg_CheckGwt"), MsgBoxStyle.Exclamation)
            txtGWT.Select()
            Return False
        End If
        ' The loops below skip row 0 and the last row, so a count of 2 or fewer leaves no data
        ' rows.
        If dgFieldTest.Rows.Count <= 2 Then
            MsgBox(cCommon.RM.GetString("msg_NoFieldTest"), MsgBoxStyle.Exclamation)
            dgFieldTest.Select()
            Return False
        End If

        If dgSoil.Rows.Count <= 2 Then
            MsgBox(cCommon.RM.GetString("msg_NoSoil"), MsgBoxStyle.Exclamation)
            dgSoil.Select()
            Return False
        End If


        ' The last column is not checked. Each cell is checked for Nothing before any numeric
        ' test.
        For j = 1 To dgSoil.Rows.Count - 2
            For r = 0 To dgSoil.Cols.Count - 2
                If dgSoil.Rows(j)(r) Is Nothing Then
                    dgSoil.Row = j
                    dgSoil.Col = r
                    dgSoil.Select()
                    MsgBox(cCommon.RM.GetString("msg_CheckSoilInput") & j & cCommon.RM.GetString("msg_CheckSoilInput1"), MsgBoxStyle.Exclamation)
                    Return False
                End If
                If r = 0 Then
                    sum = sum + Val(dgSoil.Rows(j)(0).ToString())
                End If
                ' Val gives 0 for non-numeric text, so such text in columns 0, 2 or 4 fails the
                ' positive test.
                If r = 0 Or r = 2 Or r = 4 Then
                    If Val(dgSoil.Rows(j)(r)) <= 0 Then
                        MsgBox(cCommon.RM.GetString("msg_CheckSoilLayer1") & j, MsgBoxStyle.Exclamation)
                        Return False
                    End If
                ElseIf r = CSL_SOIL_FC Then
                    If Val(dgSoil.Rows(j)(r)) < 0 Or Val(dgSoil.Rows(j)(r)) > 100 Then
                        MsgBox(cCommon.RM.GetString("msg_CheckSoilLayer2") & j & cCommon.RM.GetString("msg_CheckSoilLayer3"), MsgBoxStyle.Exclamation)
                        Return False
                    End If
                End If
            Next
        Next

        For i = 1 To dgFieldTest.Rows.Count - 2
            If dgFieldTest.Rows(i)(0) Is Nothing Or dgFieldTest.Rows(i)(1) Is Nothing Then
                MsgBox(cCommon.RM.GetString("msg_NoFieldTestValue") & i, MsgBoxStyle.Exclamation)
                Return False
            End If
            If Val(dgFieldTest.Rows(i)(0)) <= 0 Then
                dgFieldTest.Row = i
                MsgBox(cCommon.RM.GetString("msg_FieldTestNotZero") & i, MsgBoxStyle.Exclamation)
                Return False
            End If
            If Val(dgFieldTest.Rows(i)(1)) < 0 Then
                MsgBox(cCommon.RM.GetString("msg_FieldTestPositive") & i, MsgBoxStyle.Exclamation)
                Return False
            End If
        Next

        ' Uses the last data row, e.g. soil column 0 values 2, 3 and 5 give sum 10, so a last
        ' field-test value of 12 fails and 10 passes.
        If Val(dgFieldTest.Rows(dgFieldTest.Rows.Count - 2)(0).ToString()) > sum Then

            MsgBox(cCommon.RM.GetString("msg_FieldTestMaxDepth1") & sum & cCommon.RM.GetString("msg_FieldTestMaxDepth2") & Val(dgFieldTest.Rows(dgFieldTest.Rows.Count - 2)(0).ToString()) & cCommon.RM.GetString("msg_FieldTestMaxDepth3"), MsgBoxStyle.Exclamation)
            Return False

        End If

        Dim t = tlbCRR.Items
        ' Exits on the first checked item among the first ten. Reaching c = 9 unchecked means none
        ' is checked, so btnCRR8 is checked before failing.
        For c = 0 To 9
            If CType(t.Item(c), System.Windows.Forms.ToolStripButton).Checked = True Then Exit For
            If c = 9 Then
                MsgBox(cCommon.RM.GetString("msg_Unchecked"), MsgBoxStyle.Exclamation)
                btnCRR8.Checked = True
                Return False
            End If
        Next

        ' Applies only when chkGI is ticked: from must be at least 0, to above 0, and to at least
        ' from.
        If (Val(txtGIfrom.Text) < 0 Or Val(txtGIto.Text) <= 0 Or Val(txtGIto.Text) < Val(txtGIfrom.Text)) And chkGI.Checked Then
            MsgBox(cCommon.RM.GetString("msg_GroutingCheck"), MsgBoxStyle.Exclamation)
            txtGIfrom.Select()
            Return False
        End If

        Return True

    End Function


End Class
End Namespace
