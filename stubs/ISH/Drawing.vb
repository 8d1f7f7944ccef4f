' Stand-in for the host's drawing: a document read from an XML file, its graph elements and the selection.
Imports ISH.ISH2DEngine.ISHGraphObjects
Imports ISH.ISHCollections

Namespace ISH.XMLStructure.XMLDocument

    Public Class XMLDoc
        Public Shared Property CurrentXMLDoc As XMLDoc

        Public ReadOnly Property XMLPath As String
        Public ReadOnly Property GraphElements As List(Of ISHGBase)
        Public Property SelectedElements As New ISHHashArrayList

        ''' <summary>Reads the drawing: each element below the root is a graph element, its name the kind (ROOM, WINDOW).</summary>
        Public Sub New(path As String)
            XMLPath = path
            GraphElements = XDocument.Load(path).Root.Elements().
                Select(Function(e) New ISHGBase(e.Name.LocalName, e.@rkvid)).ToList()
        End Sub
    End Class

End Namespace

Namespace ISH.ISH2DEngine.ISHGraphObjects

    Public Class ISHGBase
        Public ReadOnly Property Kind As String
        Public ReadOnly Property RKVId As String

        Public Sub New(kind As String, rkvId As String)
            Me.Kind = kind
            Me.RKVId = rkvId
        End Sub

        Public Overrides Function ToString() As String
            Return Kind & " " & RKVId
        End Function
    End Class

End Namespace

Namespace ISH.ISHCollections

    ''' <summary>The selected graph elements.</summary>
    Public Class ISHHashArrayList
        Inherits ArrayList
    End Class

End Namespace
