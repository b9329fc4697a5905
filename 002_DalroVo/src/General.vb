Imports System.Data.OleDb

''' <summary>
''' All queries below run on this one shared connection, so it must be open before any of them is
''' called.
''' </summary>
Module General
    Public dataFilename As String = ""
    Friend gINTcnn As New OleDbConnection
    Public DatabaseType As SmartSync.enDatabaseType = SmartSync.enDatabaseType.gINT
    Friend Function getTablesList() As List(Of String)
        getTablesList = Nothing

        Dim Table As New List(Of String)
        Dim dt As DataTable
        ' Four restriction entries, all left Nothing, so GetSchema applies no filter and lists
        ' every TABLES row the provider reports.
        Dim sSchema() As String = New String(3) {}
        Dim sTable As String

        Try
            dt = gINTcnn.GetSchema("TABLES", sSchema)

            For i As Integer = 0 To dt.Rows.Count - 1
                ' Names are upper-cased, so callers must compare table names in upper case.
                sTable = dt.Rows(i).Item("Table_NAME").ToString.ToUpper

                Table.Add(sTable)
            Next

            dt = Nothing

            Return Table
        Catch ex As Exception
            ' On failure the message is shown and the function returns Nothing rather than an
            ' empty list.
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns only Numeric or Character (no Date) fields !!!
    ''' </summary>
    ''' <param name="ShowNames">instead of Captions</param>
    Friend Function getFieldsList(ByVal tbl As String, ByVal ShowNames As Boolean) As List(Of String)
        getFieldsList = Nothing
        Dim dt As DataTable
        Dim da As OleDbDataAdapter
        Dim Field As New List(Of String)

        dt = New DataTable
        Try
            ' Fill loads every row of the table even though only the column types and names are
            ' read.
            da = New OleDbDataAdapter("select * From " & tbl.Trim & " ", gINTcnn)
            da.Fill(dt)

            For i As Integer = 0 To dt.Columns.Count - 1

                ' Columns of these four types are skipped. Every other type, such as String,
                ' Double or Int16, is listed.
                If dt.Columns(i).DataType.Name = "Date" Or
                    dt.Columns(i).DataType.Name = "Single" Or
                    dt.Columns(i).DataType.Name = "Decimal" Or
                    dt.Columns(i).DataType.Name = "Int32" Then
                    Debug.Print(dt.Columns(i).DataType.Name)

                ElseIf ShowNames Then
                    Field.Add(dt.Columns(i).ColumnName)
                Else
                    Field.Add(dt.Columns(i).Caption)
                End If
            Next

            Return Field

        Catch ex As Exception
            ' This one error is kept silent. Any other error is shown and the function returns
            ' Nothing.
            If Not ex.Message.Contains("DATABASE IS NOT OPEN") Then
                MsgBox(ex.Message)
            End If
        Finally
            dt = Nothing
        End Try
    End Function

    Friend Function getPureText(ByVal str1 As String) As String
        On Error Resume Next
        ' Each Replace removes every occurrence, and the order matters: the longer codes that end
        ' in "\par" go first, before their parts are removed. For example, "\fs14\f0Sand\par"
        ' loses "\fs14\f0" and then "\par", leaving "Sand".
        str1 = str1.Replace("\733", "")
        str1 = str1.Replace("\fs2\f4\par", "")
        str1 = str1.Replace("\plain\f0\fs20\par", "")
        str1 = str1.Replace("\fs14\f0\par", "")
        str1 = str1.Replace("\fs14\f1\par", "")
        str1 = str1.Replace("\fs14\f0", "")
        str1 = str1.Replace("\plain\f0", "")
        str1 = str1.Replace("\fs14\f1", "")
        str1 = str1.Replace("\par", "")

        For c As Int16 = 1 To 100
            ' Any digit after "\fs14\f" is left in place, so "\fs14\f2Clay" becomes "2Clay".
            str1 = str1.Replace("\fs14\f", "")
        Next

        Return str1
    End Function
    Friend Function getProjectTitle(ByVal strTable As String, ByVal strField As String) As String
        On Error Resume Next
        ' With On Error Resume Next, an empty table makes ExecuteScalar return Nothing. The
        ' ToString call then fails and the function returns Nothing.
        If (strTable = "" Or strField = "") Then Return Nothing

        Dim cmd As New OleDbCommand("select [" & strField & "] From " & strTable & " ", gINTcnn)
        Return getPureText(cmd.ExecuteScalar.ToString)

    End Function

    ''' <summary>
    ''' The water level of one borehole, from its row in the Boreholes table
    ''' </summary>
    ''' <param name="strBoreholeTable">Borehole table name</param>
    ''' <param name="strTitleField">Name of field that has the borehole titles</param>
    ''' <param name="strGWTField">Name of field with Water Level</param>
    Friend Function getGWT(ByVal strBoreholeTable As String, ByVal strTitleField As String, ByVal strBoreholeTitle As String, ByVal strGWTField As String) As String
        On Error Resume Next
        If (strBoreholeTable = "" Or strTitleField = "" Or strBoreholeTitle = "" Or strGWTField = "") Then Return Nothing

        Dim cmd As New OleDbCommand("select [" & strGWTField & "] From " & strBoreholeTable & " " & _
                                    "where [" & strTitleField & "]=?", gINTcnn)
        cmd.Parameters.AddWithValue("?", strBoreholeTitle)

        ' Only the first matching row is read. The level is written with a decimal point whatever
        ' the culture, as Val reads it back; a Null level gives "".
        getGWT = Convert.ToString(cmd.ExecuteScalar, Globalization.CultureInfo.InvariantCulture)

    End Function


    ''' <summary>
    ''' Return a list of boreholes titles based on the supplied table and field
    ''' </summary>
    Friend Function getBoreholesList(ByVal strTable As String, ByVal strField As String) As List(Of String)
        On Error Resume Next
        If (strTable = "" Or strField = "") Then Return Nothing

        Dim cmd As New OleDbCommand("select [" & strField & "] From " & strTable & " ", gINTcnn)
        Dim rdr As OleDbDataReader
        Dim BoreholeTitles As New List(Of String)

        rdr = cmd.ExecuteReader
        If rdr Is Nothing Then Return BoreholeTitles
        While rdr.Read
            ' Null values become "" and duplicates are kept, in the order the provider returns
            ' them.
            BoreholeTitles.Add(rdr(0).ToString)
        End While
        rdr.Close()

        Return BoreholeTitles
    End Function

    ''' <summary>
    ''' COORDS SOLO QUIEN LOS TENGA TODOS, de lo contrario empty -
    ''' </summary>
    ''' <param name="strBHname">Name of borehole - e.g. MW-1</param>
    ''' <param name="strBHID_ForeignField">Linking field in coords table to match pointID; likely [POINTID] field name</param>
    ''' <param name="strCoordsTable">e.g. MW_Coordinates</param>
    Friend Function getCoordinates(ByVal strBHname As String, ByVal strBHID_ForeignField As String, ByVal strCoordsTable As String, ByVal strXField As String, ByVal strYField As String, ByVal strZField As String) As SmartSync.stCoordinates
        On Error Resume Next

        If (strCoordsTable = "" Or strBHname = "" Or strBHID_ForeignField = "") Then Return Nothing

        Dim BH As New SmartSync.stCoordinates

        Dim cmd As New OleDbCommand("select * From " & strCoordsTable & " where [" & strBHID_ForeignField & "] = ?", gINTcnn)
        cmd.Parameters.AddWithValue("?", strBHname)

        Dim rdr As OleDbDataReader
        rdr = cmd.ExecuteReader
        ' An empty stCoordinates is returned when there is no reader, and also when no row
        ' matches.
        If rdr Is Nothing Then Return BH

        If rdr.HasRows Then
            ' Only the first matching row is used.
            rdr.Read()
            ' An empty field name gives "" for that axis instead of a lookup.
            If strXField <> strEMPTY Then
                BH.X = Convert.ToString(rdr(strXField), Globalization.CultureInfo.InvariantCulture)
            Else
                BH.X = ""
            End If

            If strYField <> strEMPTY Then
                BH.Y = Convert.ToString(rdr(strYField), Globalization.CultureInfo.InvariantCulture)
            Else
                BH.Y = ""
            End If

            If strZField <> strEMPTY Then
                BH.Z = Convert.ToString(rdr(strZField), Globalization.CultureInfo.InvariantCulture)
            Else
                BH.Z = ""
            End If

        End If
        rdr.Close()

        Return BH
    End Function

    ''' <summary>
    ''' Return a list of soil layers starting w/ the shallowest
    ''' </summary>
    ''' <param name="strBoreholeTitleField">title of Field (strings) in the Borehole table that has the Borehole titles</param>
    ''' <param name="strTable">e.g. Soil_Layer table</param>
    ''' <param name="strFromField">Egt: From_Depth</param>
    ''' <param name="strSymbolField">egt: Description</param>
    ''' Note That some values are Null - e.g. ToDepth
    Friend Function getSoilLayers(ByVal BHname As String, ByVal strBoreholeTitleField As String, ByVal strTable As String, ByVal strFromField As String, ByVal strToField As String, ByVal strSymbolField As String, ByVal xFactor As Single) As List(Of SmartSync.stData_SoilLayer)
        On Error Resume Next
        If (strTable = "" Or strSymbolField = "" Or strFromField = "") Then Return Nothing

        Dim soilLayer As New SmartSync.stData_SoilLayer
        Dim soilLayers As New List(Of SmartSync.stData_SoilLayer)
        ' Ordering by the From field puts the shallowest layer first.
        Dim cmd As New OleDbCommand("select * From " & strTable & " where [" & strBoreholeTitleField & "] = ? order by [" & strFromField & "] ", gINTcnn)
        cmd.Parameters.AddWithValue("?", If(BHname, ""))


        Dim rdr As OleDbDataReader
        rdr = cmd.ExecuteReader
        If rdr Is Nothing Then Return Nothing

        If rdr.HasRows Then
            While rdr.Read
                soilLayer = New SmartSync.stData_SoilLayer
                ' Both depths are scaled by the same factor. For example, with xFactor 0.3048, a
                ' From of 10 becomes 3.048.
                soilLayer.FromDepth = Val(rdr(strFromField)) * xFactor
                soilLayer.ToDepth = Val(rdr(strToField)) * xFactor

                soilLayer.Lithology = getPureText(rdr(strSymbolField))
                ' Lithology and Symbol both come from the same field.
                soilLayer.Symbol = getPureText(rdr(strSymbolField))

                ' A layer is kept only when ToDepth is greater than FromDepth, so zero-thickness
                ' or inverted rows are dropped.
                If soilLayer.ToDepth > soilLayer.FromDepth Then soilLayers.Add(soilLayer)
            End While
        End If

        rdr.Close()

        Return soilLayers

    End Function

    ''' <summary>
    ''' Return a list of all Test Depths at selected Borehole
    ''' </summary>
    ''' <param name="strBoreholeTitle">Name of Borehole (must match Borehole field in strTestTable) to search for</param>
    ''' <param name="strTestTable">Test table to Search</param>
    ''' <param name="strDepthField">Test table Depth field to be added to list</param>
    ''' strBoreholeField - Defaults to "POINTID" - obsolete
    ''' <returns>list(of Single)</returns>
    Friend Function getAllDepth_Tests(ByVal strBoreholeTitle As String, ByVal strTestTable As String, ByVal strDepthField As String, Optional ByVal strBoreholeField As String = "POINTID") As List(Of Single)
        On Error Resume Next
        If (strTestTable = "" Or strDepthField = "") Then Return Nothing

        ' Depths come back in ascending order.
        Dim cmd As New OleDbCommand("select [" & strDepthField & "] From " & strTestTable & " where [" & strBoreholeField & "] = ? order by [" & strDepthField & "] ", gINTcnn)
        cmd.Parameters.AddWithValue("?", If(strBoreholeTitle, ""))
        Dim rdr As OleDbDataReader
        Dim TestDepths As New List(Of Single)

        rdr = cmd.ExecuteReader
        If rdr Is Nothing Then Return Nothing

        If rdr.HasRows Then
            While rdr.Read
                ' If a depth is Null, CSng fails and Resume Next skips this Add, so that row is
                ' left out.
                TestDepths.Add(CSng(rdr(0)))
            End While
        End If

        rdr.Close()

        Return TestDepths
    End Function

    ''' <summary>
    ''' Get All SPT and Pushes at selected BH at Z depth
    ''' {Testtype}
    ''' </summary>
    ''' <param name="strTestTable">SPT Table</param>
    ''' <param name="strDepthField">Depth Field</param>
    ''' <param name="Z">Depth to match (assumes entire table meters)</param>
    ''' <param name="strBlowsFields">? Field names</param>
    ''' <param name="strBoreholeName">Name of BH in [POINTID] field of strTestTable</param>
    ''' <param name="strBoreholeField">Defaults to [POINTID] field of strTestTable test blows table</param>
    Friend Function getAllSPTblows_AtDepth(ByVal strTestTable As String, ByVal strDepthField As String, ByVal Z As Single, ByVal strBlowsFields As String, ByVal strBoreholeName As String, ByVal strBoreholeField As String) As List(Of String)
        On Error Resume Next
        If (strTestTable = "" Or strDepthField = "") Then Return Nothing

        ' Z is matched by exact equality, so it should be a depth read back from the same field,
        ' such as a value from getAllDepth_Tests. It goes in as the Double of its seven digits
        ' (CDec), so 12.3 stays 12.3 and no decimal comma reaches the SQL.
        Dim cmd As New OleDbCommand("select * From " & strTestTable & " where [" & strDepthField & "] = ? and [" & strBoreholeField & "] = ?", gINTcnn)
        cmd.Parameters.AddWithValue("?", CDbl(CDec(Z)))
        cmd.Parameters.AddWithValue("?", If(strBoreholeName, ""))

        Dim i As Integer
        ' The field names are split on "|" and empty entries are skipped. For example, "N1|N2||N3"
        ' gives three values, in that order.
        Dim BlowFields As String() = strBlowsFields.Split("|")
        Dim rdr As OleDbDataReader

        Dim vals As New List(Of String)

        rdr = cmd.ExecuteReader
        If rdr Is Nothing Then Return Nothing

        If rdr.HasRows Then
            ' Only the first row at this depth and borehole is read.
            rdr.Read()

            For i = 0 To UBound(BlowFields)
                If BlowFields(i) <> "" Then
                    If IsDBNull(rdr.Item(BlowFields(i))) Then
                        ' A Null blow count is kept as "" so that each position still lines up
                        ' with its field name.
                        vals.Add("")
                    Else
                        vals.Add(Convert.ToString(rdr.Item(BlowFields(i)), Globalization.CultureInfo.InvariantCulture))
                    End If
                End If
            Next
        End If


        rdr.Close()

        Return vals

    End Function


End Module
