Namespace FenneTix
''' <summary>
''' The program's string table: messages and captions by name, from cCommon.resx.
''' </summary>
Public NotInheritable Class cCommon
    Public Shared ReadOnly RM As New Resources.ResourceManager(GetType(cCommon))
End Class

''' <summary>
''' Stand-in for the program's hidden string table: the text of an id is the id itself.
''' </summary>
Public NotInheritable Class StringTable
    Public Shared Function GetText(ByVal id As Integer) As String
        Return id.ToString()
    End Function
End Class

''' <summary>
''' Stand-in for the hidden string table as the report and help routines reach it: the id itself.
''' </summary>
Public Module r
    Public Function GetString(ByVal id As Integer) As String
        Return id.ToString()
    End Function
End Module
End Namespace
