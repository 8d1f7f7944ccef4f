' Stand-in for the client of the host's process manager (ISH.PM.Runtime.ClientInterface). The server that
' runs the events is not rebuilt; the client's own work, queueing the event, is done in the event table.
Imports ISH.XMLStructure

Namespace ISH.PM.Runtime.ClientInterface

    Public Class PMClient
        ''' <summary>Marks pending events of that group and name aborted and queues the new event as pending.</summary>
        Public Shared Sub CreateEventAbortExsisting(ds As ISHDataSource, group As String, eventName As String, source As String, data As Object, priority As Integer)
            Dim values As New Dictionary(Of String, Object) From {
                {"@group", group}, {"@name", eventName}, {"@source", source}, {"@data", data}, {"@priority", priority}}
            ds.RunQuery("UPDATE ish.pm_event SET status = 'aborted' WHERE event_group = @group AND event_name = @name AND status = 'pending'", values)
            ds.RunQuery("INSERT INTO ish.pm_event (event_group, event_name, source, data, priority, status, created) " &
                        "VALUES (@group, @name, @source, @data, @priority, 'pending', NOW())", values)
        End Sub
    End Class

End Namespace
