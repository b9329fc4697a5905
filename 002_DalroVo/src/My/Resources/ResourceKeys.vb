Namespace Global.ResourceStrings

    ''' <summary>The names of DalroVo's resources: each id stands as its own text.</summary>
    Friend NotInheritable Class ResourceKeys
        Public Shared Function GetString(ByVal id As Integer) As String
            Return id.ToString()
        End Function
    End Class

End Namespace
