' Opens a web help page when a label on the form is clicked.
Option Strict Off
Option Explicit On
Imports JaldetiaTools.clsSymphony
Imports DalroVo
Namespace FenneTix
Partial Public Class frmLiquefaction
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    Private Sub Label3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label3.Click
        ' Any error raised by ShowHelp is skipped, so a failed open never interrupts the form.
        On Error Resume Next
        Help.ShowHelp(Me, "http://www.vendor.example/Decline_of_use.html")
    End Sub
#End Region 
End Class
End Namespace
