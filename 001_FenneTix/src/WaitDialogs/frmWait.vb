' Wait form whose constructor only calls InitializeComponent.
Namespace WaitDialogs
Friend Class frmWait
 
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
