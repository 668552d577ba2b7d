''' <summary>
''' Does what OleDbDataAdapter.Fill(DataSet, recordset, table) does, which Mono's OleDb cannot: it
''' copies the recordset's fields and rows into a new table of that name. Each column takes the
''' type of its values: one type where they share it, Decimal where they are mixed numbers,
''' String otherwise.
''' </summary>
Public Class RecordsetAdapter

    Public Function Fill(ByVal dataSet As DataSet, ByVal recordset As ADODB.Recordset, ByVal tableName As String) As Integer
        Dim fieldCount As Integer = recordset.Fields.Count
        Dim rows As New List(Of Object())
        While Not recordset.EOF
            Dim values(fieldCount - 1) As Object
            For i As Integer = 0 To fieldCount - 1
                values(i) = recordset.Fields(i).Value
            Next
            rows.Add(values)
            recordset.MoveNext()
        End While

        Dim table As New DataTable(tableName)
        For i As Integer = 0 To fieldCount - 1
            Dim columnType As Type = Nothing
            For Each values As Object() In rows
                If values(i) Is Nothing OrElse IsDBNull(values(i)) Then Continue For
                Dim valueType As Type = values(i).GetType
                If columnType Is Nothing OrElse columnType Is valueType Then
                    columnType = valueType
                ElseIf IsNumeric(values(i)) AndAlso columnType IsNot GetType(String) AndAlso Not TypeOf values(i) Is String Then
                    columnType = GetType(Decimal)
                Else
                    columnType = GetType(String)
                End If
            Next
            table.Columns.Add(recordset.Fields(i).Name, If(columnType, GetType(String)))
        Next
        For Each values As Object() In rows
            table.Rows.Add(values)
        Next
        dataSet.Tables.Add(table)
        Return rows.Count
    End Function

End Class
