' Members of the ComponentOne grid that the main window calls beyond the stand-in's own files.
Namespace C1.Win.C1FlexGrid
    Partial Public Class C1FlexGrid
        ''' <summary>
        ''' Ends the cell edit in progress, keeping what was typed.
        ''' </summary>
        Public Function FinishEditing() As Boolean
            Return EndEdit()
        End Function
    End Class
End Namespace
