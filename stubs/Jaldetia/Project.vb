' Stand-in for the maker's shared libraries (JaldetiaTools, NovoTools, BelbeVan), which are not to be had:
' only the members that the project's files call, with plain working behaviour.
Namespace JaldetiaTools
    Partial Public Class Project
        Public Sub New(Optional ByVal loadSettings As Boolean = False)
        End Sub
    End Class
End Namespace

Namespace NovoTools
    Public Class Project
        Inherits JaldetiaTools.Project
        Public Sub New(Optional ByVal loadSettings As Boolean = False)
            MyBase.New(loadSettings)
        End Sub
    End Class
End Namespace

Namespace BelbeVan
    Public Class Project
        Inherits JaldetiaTools.Project
        Public Sub New(Optional ByVal loadSettings As Boolean = False)
            MyBase.New(loadSettings)
        End Sub
    End Class
End Namespace
