' Stand-in for the gINT automation server (ProgId "GINT.GINTApplication", reached late-bound through
' CreateObject), which is not to be had: a plain reader of the project file it is given, a SQLite file here.
' Its tables: POINT (one row a location, key POINTID; its columns are the location's properties), SAMPLE
' (the sample visits in order, key POINTID; its columns are the visit's properties) and PROJECT (FEET:
' non-zero for a project in feet).
Imports System.Runtime.InteropServices
Imports Mono.Data.Sqlite

<ProgId("GINT.GINTApplication")>
Public Class GINTApplication
    Public Sub ActivateProject(ByVal authorizationFile As String)
    End Sub

    Public Function OpenProject(ByVal projectFile As String, ByVal folder As String, ByVal option1 As Integer, ByVal option2 As Integer, ByVal option3 As Boolean) As GINTProject
        Return New GINTProject(IO.Path.Combine(folder, projectFile))
    End Function

    Public Sub CloseProject(ByVal project As Object)
    End Sub

    Public Sub Quit()
    End Sub
End Class

Public Class GINTProject
    Friend ReadOnly Points, Samples As New DataTable
    Public ReadOnly FEET As Integer

    Friend Sub New(ByVal projectFile As String)
        Dim projectRow As New DataTable
        Using cn As New SqliteConnection("Data Source=" & projectFile & ";FailIfMissing=True")
            cn.Open()
            Call New SqliteDataAdapter("select * from POINT order by rowid", cn).Fill(Points)
            Call New SqliteDataAdapter("select * from SAMPLE order by rowid", cn).Fill(Samples)
            Call New SqliteDataAdapter("select FEET from PROJECT", cn).Fill(projectRow)
        End Using
        If projectRow.Rows.Count > 0 Then FEET = Val(projectRow.Rows(0)(0).ToString)
    End Sub

    ''' <summary>A cursor on the first location; MoveNext advances it.</summary>
    Public ReadOnly Property Locations As GINTLocation
        Get
            Return New GINTLocation(Me, 0)
        End Get
    End Property

    Public Sub MoveNext(ByVal cursor As GINTLocation)
        cursor.Index += 1
    End Sub

    Public Sub Release()
    End Sub

    ''' <summary>The location at a zero-based position, given as text.</summary>
    Public Function GetLocation(ByVal position As String) As GINTLocation
        Return New GINTLocation(Me, CInt(position))
    End Function
End Class

Public Class GINTLocation
    Private ReadOnly project As GINTProject
    Friend Index As Integer

    Friend Sub New(ByVal project As GINTProject, ByVal index As Integer)
        Me.project = project
        Me.Index = index
    End Sub

    ''' <summary>0 while the cursor stands on a location, 1 past the last.</summary>
    Public ReadOnly Property INCLUDE As Integer
        Get
            Return If(Index < project.Points.Rows.Count, 0, 1)
        End Get
    End Property

    Public ReadOnly Property NAME As String
        Get
            Return [Property]("POINTID", 0)
        End Get
    End Property

    Public ReadOnly Property TOP_DPTH As Double
        Get
            Return Val([Property]("TOP_DPTH", 0))
        End Get
    End Property

    Private ReadOnly Property Visits As List(Of DataRow)
        Get
            Return project.Samples.Rows.Cast(Of DataRow).Where(Function(r) r("POINTID").ToString = NAME).ToList
        End Get
    End Property

    Public ReadOnly Property Sample_Visits As Integer
        Get
            Return Visits.Count
        End Get
    End Property

    ''' <summary>A property of the location (visit 0) or of its sample visit 1, 2...; "" when it has none.</summary>
    Public Function [Property](ByVal name As String, ByVal visit As Integer) As String
        Dim row As DataRow = If(visit = 0, project.Points.Rows(Index), Visits(visit - 1))
        If Not row.Table.Columns.Contains(name) OrElse IsDBNull(row(name)) Then Return ""
        Return Convert.ToString(row(name), Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Sub CloseProject()
    End Sub
End Class
