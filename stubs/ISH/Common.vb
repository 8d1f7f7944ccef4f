' Stand-in for the host's business layer (ISH.BLL.Common): object keys, error logging, value checks.
Imports ISH.ISH2DEngine.ISHGraphObjects
Imports ISH.XMLStructure.XMLDocument

Namespace ISH.BLL.Common

    ''' <summary>A floor's ID is the first 14 characters of an element's RKV ID.</summary>
    Public Class ObjectKeyProvider
        Public Const FloorIdLength As Integer = 14

        ''' <summary>The distinct floor IDs of the doc's rooms, Nothing when there are none.</summary>
        Public Shared Function GetFloorIds_FromROOMs_Arr(doc As XMLDoc) As String()
            Return GetFloorIds(doc.GraphElements, "ROOM")
        End Function

        ''' <summary>The floor IDs of the rooms selected in the current drawing.</summary>
        Public Shared Function GetFloorIds_FromROOMs_Arr() As String()
            Return GetFloorIds(SelectedElements(), "ROOM")
        End Function

        ''' <summary>The floor IDs of the windows selected in the current drawing.</summary>
        Public Shared Function GetFloorIds_FromWINDOWs_Arr() As String()
            Return GetFloorIds(SelectedElements(), "WINDOW")
        End Function

        Private Shared Function SelectedElements() As IEnumerable(Of ISHGBase)
            If XMLDoc.CurrentXMLDoc Is Nothing Then Return Enumerable.Empty(Of ISHGBase)()
            Return XMLDoc.CurrentXMLDoc.SelectedElements.Cast(Of ISHGBase)()
        End Function

        Private Shared Function GetFloorIds(elements As IEnumerable(Of ISHGBase), kind As String) As String()
            Dim ids As String() = elements.
                Where(Function(e) e.Kind = kind AndAlso e.RKVId IsNot Nothing AndAlso e.RKVId.Length >= FloorIdLength).
                Select(Function(e) e.RKVId.Substring(0, FloorIdLength)).Distinct().ToArray()
            Return If(ids.Length = 0, Nothing, ids)
        End Function
    End Class

    Public Class LogHandler
        Public Shared Sub LogError(type As Type, text As String, ex As Exception)
            log4net.LogManager.GetLogger(type).Error(text, ex)
        End Sub

        ''' <summary>Logs the error and shows the text to the user.</summary>
        Public Shared Sub ShowError(type As Type, text As String, ex As Exception)
            LogError(type, text, ex)
            MessageBox.Show(text, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub
    End Class

    Public Class FMCommon
        ''' <summary>False for Nothing, DBNull and the empty string.</summary>
        Public Shared Function IsSomething(value As Object) As Boolean
            Return value IsNot Nothing AndAlso value IsNot DBNull.Value AndAlso value.ToString() <> ""
        End Function
    End Class

End Namespace
