Public Class InsertUpateManager
    Public Enum Mode
        Insert
        Update
    End Enum
End Class
