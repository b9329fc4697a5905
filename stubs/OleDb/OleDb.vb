' Stand-in for System.Data.OleDb as DalroVo uses it (Mono's OleDb types throw): compiled into DalroVo,
' it hands the SQL on to SQLite (Mono.Data.Sqlite). A project database (.gpj, .gtt, .mdb) is a SQLite
' file here; of a Jet/ACE connection string only "Data Source=" is read.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Class OleDbConnection
        Friend cn As SqliteConnection

        ''' <summary>
        ''' Unlike the real OleDbConnection, this class has no ConnectionString to set later, so a
        ''' connection made with this constructor can never be opened.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Dim m = Text.RegularExpressions.Regex.Match(connectionString, "Data Source=([^;]*)", Text.RegularExpressions.RegexOptions.IgnoreCase)
            cn = New SqliteConnection("Data Source=" & m.Groups(1).Value.Trim() & ";FailIfMissing=True")
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(cn Is Nothing, ConnectionState.Closed, cn.State)
            End Get
        End Property

        Public Sub Open()
            If cn Is Nothing Then Throw New InvalidOperationException("The ConnectionString property has not been initialized.")
            cn.Open()
        End Sub

        Public Sub Close()
            If cn IsNot Nothing Then cn.Close()
        End Sub

        ''' <summary>"TABLES": one row per table or view, in column TABLE_NAME.</summary>
        Public Function GetSchema(ByVal collectionName As String, ByVal restrictionValues() As String) As DataTable
            ' Both arguments are ignored here: any collection name gives only the sorted table and
            ' view names in one TABLE_NAME column, while the real OleDbConnection also returns
            ' TABLE_TYPE and other columns and filters by the restrictions.
            Dim dt As New DataTable(collectionName)
            Using da As New SqliteDataAdapter("select name as TABLE_NAME from sqlite_master where type in ('table','view') and name not like 'sqlite%' order by name", cn)
                da.Fill(dt)
            End Using
            Return dt
        End Function
    End Class

    Friend Class OleDbParameterCollection
        Friend ReadOnly cmd As SqliteCommand

        Friend Sub New(ByVal cmd As SqliteCommand)
            Me.cmd = cmd
        End Sub

        ''' <summary>Parameters are positional ("?"), as in OLE DB.</summary>
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            cmd.Parameters.Add(New SqliteParameter With {.Value = value})
        End Sub
    End Class

    Friend Class OleDbCommand
        Private ReadOnly cmd As SqliteCommand
        Public ReadOnly Parameters As OleDbParameterCollection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            cmd = New SqliteCommand(cmdText, connection.cn)
            Parameters = New OleDbParameterCollection(cmd)
        End Sub

        Public Function ExecuteScalar() As Object
            Return cmd.ExecuteScalar()
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(cmd.ExecuteReader())
        End Function
    End Class

    Friend Class OleDbDataReader
        Private ReadOnly rdr As SqliteDataReader

        Friend Sub New(ByVal rdr As SqliteDataReader)
            Me.rdr = rdr
        End Sub

        Public Function Read() As Boolean
            Return rdr.Read()
        End Function

        Public ReadOnly Property HasRows As Boolean
            Get
                Return rdr.HasRows
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal i As Integer) As Object
            Get
                Return rdr(i)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return rdr(name)
            End Get
        End Property

        Public Sub Close()
            rdr.Close()
        End Sub
    End Class

    Friend Class OleDbDataAdapter
        Private ReadOnly da As SqliteDataAdapter

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            da = New SqliteDataAdapter(selectCommandText, selectConnection.cn)
        End Sub

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Return da.Fill(dataTable)
        End Function
    End Class

End Namespace
