Imports ISH.XMLStructure

''' <summary>
''' Reads and writes the rooms' additional data; values always go as parameters.
''' </summary>
Public Class DBLayer

    ''' <summary>The rows of the view for that RKV ID, all columns.</summary>
    Public Shared Function GetRaumdaten(ds As ISHDataSource, rkvId As String) As DataTable
        Return ds.RunQuery("select * from " & DalviDex.ViewName & " where rkv_id = @rkv_id",
                           New Dictionary(Of String, Object) From {{"@rkv_id", rkvId}})
    End Function

    ''' <summary>Insert writes rkv_id, zone and the columns; Update writes zone and the columns of the row with that rkv_id.</summary>
    Public Shared Sub InsertUpdateRaumdaten(ds As ISHDataSource, row As DataRow, tableName As String, columns As IEnumerable(Of String), mode As InsertUpdateManager.Mode)
        Dim cols As List(Of String) = columns.ToList()
        Dim values As New Dictionary(Of String, Object) From {{"@rkv_id", row("rkv_id")}, {"@zone", row("zone")}}
        cols.ForEach(Sub(col) values("@" & col) = row(col))

        Dim sql As String
        If mode = InsertUpdateManager.Mode.Insert Then
            sql = String.Format("insert into {0} (rkv_id, zone, {1}) values (@rkv_id, @zone, {2})", tableName,
                                String.Join(", ", cols), String.Join(", ", cols.Select(Function(col) "@" & col)))
        Else
            sql = String.Format("update {0} set zone = @zone, {1} where rkv_id = @rkv_id", tableName,
                                String.Join(", ", cols.Select(Function(col) col & " = @" & col)))
        End If
        ds.RunQuery(sql, values)
    End Sub

    ''' <summary>Deletes the rows of the IDs in the quoted, comma-separated list, for example 'a','b'.</summary>
    Public Shared Sub DeleteRaumdatenByRKVID(ds As ISHDataSource, tableName As String, ids As String)
        Dim values As New Dictionary(Of String, Object)
        For Each id As String In ids.Split(","c)
            values("@id" & values.Count) = id.Trim().Trim("'"c)
        Next
        ds.RunQuery(String.Format("delete from {0} where rkv_id in ({1})", tableName, String.Join(", ", values.Keys)), values)
    End Sub

End Class
