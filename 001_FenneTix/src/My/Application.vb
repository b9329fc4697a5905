Namespace My
    ''' <summary>
    ''' The start: the program runs its main window.
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.FenneTix.frmLiquefaction
        End Sub
    End Class
End Namespace
