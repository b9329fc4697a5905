' Stand-in for the ComponentOne grid's data maps (part of the C1FlexGrid stand-in): a column with a DataMap
' (stored value -> display text) stores the value, shows its text and is edited with a drop-down of the texts.
Imports System.Collections

Namespace C1.Win.C1FlexGrid

    Partial Public Class Column
        Private _map As IDictionary

        Public Property DataMap As IDictionary
            Get
                Return _map
            End Get
            Set(value As IDictionary)
                _map = value : g.SyncView()
            End Set
        End Property

        ' A display text, written by code or picked in the drop-down, is stored as its value.
        Friend Function MapIn(v As Object) As Object
            If _map Is Nothing OrElse v Is Nothing OrElse _map.Contains(v) Then Return v
            For Each e As DictionaryEntry In _map
                If String.Equals(CStr(e.Value), v.ToString(), StringComparison.OrdinalIgnoreCase) Then Return e.Key
            Next
            Return v
        End Function

        Friend Function MapOut(v As Object) As Object
            Return If(_map IsNot Nothing AndAlso v IsNot Nothing AndAlso _map.Contains(v), _map(v), v)
        End Function
    End Class

    Partial Public Class C1FlexGrid
        ' A mapped column is shown as a drop-down of the display texts, the others as text boxes.
        Private Sub SyncMappedColumns()
            For c = 0 To ColList.Count - 1
                Dim m = ColList(c).DataMap
                If (m IsNot Nothing) = (TypeOf Columns(c) Is DataGridViewComboBoxColumn) Then Continue For
                Dim v As DataGridViewColumn = New DataGridViewTextBoxColumn
                If m IsNot Nothing Then
                    Dim box As New DataGridViewComboBoxColumn With {.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing}
                    box.Items.AddRange(m.Values.Cast(Of Object).ToArray())
                    v = box
                End If
                Columns.RemoveAt(c) : Columns.Insert(c, v)
            Next
        End Sub
    End Class

End Namespace
