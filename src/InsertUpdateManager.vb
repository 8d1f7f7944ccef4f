''' <summary>
''' Picks whether DBLayer.InsertUpdateRaumdaten inserts a row or updates the row with that rkv_id.
''' </summary>
Public Class InsertUpdateManager
    Public Enum Mode
        Insert
        Update
    End Enum
End Class
