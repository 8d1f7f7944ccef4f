' Stand-in for the host's project structure (ISH.XMLStructure): projects, data sources, data providers.
Imports ISH.XMLStructure.XMLDocument
Imports MySqlConnector

Namespace ISH.XMLStructure

    Public Class XMLProject
        Public Shared Property ActiveProject As XMLProject

        Public ReadOnly Property DataSources As New Dictionary(Of String, ISHDataSource)

        ''' <summary>The data source registered under that name, else Nothing.</summary>
        Public Function GetDataSource(name As String) As ISHDataSource
            Dim ds As ISHDataSource = Nothing
            DataSources.TryGetValue(name, ds)
            Return ds
        End Function
    End Class

    ''' <summary>A data source over MariaDB; each connection speaks the SQL-Server-style SQL of the plug-ins.</summary>
    Public Class ISHDataSource
        Private ReadOnly m_ConnectionString As String
        Private m_Connection As MySqlConnection

        Public Sub New(connectionString As String)
            m_ConnectionString = connectionString
        End Sub

        Public Function RunQuery(sql As String) As DataTable
            Return RunQuery(sql, Nothing)
        End Function

        ''' <summary>Runs the SQL with its values as parameters; a statement with no result gives an empty table.</summary>
        Public Function RunQuery(sql As String, parameters As IDictionary(Of String, Object)) As DataTable
            If m_Connection Is Nothing Then
                m_Connection = New MySqlConnection(m_ConnectionString)
                m_Connection.Open()
                Using mode As New MySqlCommand("SET SESSION sql_mode = 'MSSQL'", m_Connection)
                    mode.ExecuteNonQuery()
                End Using
            End If
            Using cmd As New MySqlCommand(sql, m_Connection)
                If parameters IsNot Nothing Then
                    For Each p In parameters
                        cmd.Parameters.AddWithValue(p.Key, If(p.Value, DBNull.Value))
                    Next
                End If
                Dim table As New DataTable
                Using adapter As New MySqlDataAdapter(cmd)
                    adapter.Fill(table)
                End Using
                Return table
            End Using
        End Function

        Public Sub CloseConnection()
            If m_Connection IsNot Nothing Then
                m_Connection.Dispose()
                m_Connection = Nothing
            End If
        End Sub
    End Class

    Public Interface IElementsDataProvider
        ReadOnly Property Name As String
        ReadOnly Property ProvidedName As String
        ReadOnly Property ProvidedName2 As String
        ReadOnly Property ProvidedName3 As String
        ReadOnly Property SupportsPublishDataByData As Boolean
        ReadOnly Property SupportsPublishDataByDoc As Boolean
        ReadOnly Property SupportsPulishAll As Boolean
        ReadOnly Property SupportsQuery As Boolean
        Function PublishAll(Doc As XMLDoc) As Integer
        Function PublishData(Doc As XMLDoc) As Integer
        Function PublishData(data As System.Collections.IList) As Integer
        Function QueryData(Doc As XMLDoc) As Object
    End Interface

End Namespace
