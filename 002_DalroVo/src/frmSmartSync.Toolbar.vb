' Toolbar handlers for the form: they pick or reload the data file and export the SPT preview
' grid. The open handler stores the chosen file and its database type in the General module, then
' calls LoadGINT and LoadMySettings in that order. The Captions and Names buttons act as a pair
' whose checked states are kept opposite, and either one reloads only when a file name is set. The
' save and print handlers work on dgTests and show any exception in a message box.
Imports System.Data.OleDb
Imports C1.Win.C1FlexGrid
Imports System.Environment

Partial Public Class frmSmartSync
    Inherits System.Windows.Forms.Form

    Private Sub btnShowCaptions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnShowCaptions.Click
        On Error Resume Next

        ' Keeps the pair exclusive: checking Captions unchecks Names, and unchecking it checks
        ' Names.
        btnShowNames.Checked = Not btnShowCaptions.Checked

        ' A blank file name means no data file has been chosen yet, so only the button states
        ' change.
        If General.dataFilename.Trim = "" Then
            Return
        End If

        LoadGINT(MetricOutputUnits)

    End Sub

    Private Sub btnShowNames_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnShowNames.Click
        On Error Resume Next
        btnShowCaptions.Checked = Not btnShowNames.Checked

        If General.dataFilename.Trim = "" Then
            Return
        End If

        LoadGINT(MetricOutputUnits)

    End Sub

    Private Sub btnGallaRa_Click(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        Shell(strIDgBoreholes, AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub btnImportGAEA_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImportGAEA.Click, btnT_Access.Click

        Try

            Dim OpenFileDialog1 As New OpenFileDialog
            With OpenFileDialog1
                .Title = strBrowse4datF
                .Filter = strGaeaWellFilter
                ' The file name is cleared, so the dialog opens with no file preselected.
                .FileName = "" 'not important what it is - what is important is the Folder to start browsing from.
                ' The Access button opens the dialog on the Access entry of the filter.
                .FilterIndex = IIf(sender Is btnT_Access, 2, 1)

                Select Case .ShowDialog
                    Case DialogResult.Cancel
                        Return
                End Select

                General.dataFilename = .FileName

                ' After ShowDialog, FilterIndex holds the filter entry the user ended on. Entry 1
                ' means GAEA and any other entry means Access, whichever button opened the dialog.
                If .FilterIndex = 1 Then
                    General.DatabaseType = SmartSync.enDatabaseType.GAEA
                Else
                    General.DatabaseType = SmartSync.enDatabaseType.Access
                End If

                LoadGINT(MetricOutputUnits)
                LoadMySettings("")

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the SPT preview as an Excel sheet, as comma-separated text or as a picture
    ''' </summary>
    Private Sub btnT_Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnT_SaveExcel.Click, btnT_SaveText.Click, btnT_SaveImage.Click
        Try
            Dim SaveFileDialog1 As New SaveFileDialog
            With SaveFileDialog1
                ' The dialog title comes from the text of the clicked toolbar item, so all three
                ' save buttons share this handler.
                .Title = CType(sender, ToolStripItem).Text
                If sender Is btnT_SaveExcel Then
                    .Filter = "Excel Files (*.xls)|*.xls"
                ElseIf sender Is btnT_SaveText Then
                    .Filter = "Text Files (*.csv)|*.csv"
                Else
                    .Filter = "PNG Images (*.png)|*.png"
                End If
                If .ShowDialog = DialogResult.Cancel Then Return

                If sender Is btnT_SaveExcel Then
                    ' IncludeFixedCells also writes the fixed header rows and columns, not just
                    ' the data cells.
                    dgTests.SaveExcel(.FileName, "SPT", FileFlags.IncludeFixedCells)
                ElseIf sender Is btnT_SaveText Then
                    dgTests.SaveGrid(.FileName, FileFormatEnum.TextComma, FileFlags.IncludeFixedCells)
                Else
                    ' The bitmap is the grid's current on-screen size, so the picture shows the
                    ' grid as it is drawn at that size.
                    Dim bmp As New Bitmap(dgTests.Width, dgTests.Height)
                    dgTests.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
                    bmp.Save(.FileName, System.Drawing.Imaging.ImageFormat.Png)
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub btnT_Print_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnT_Print.Click
        Try
            dgTests.PrintGrid(Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class
