' Stand-in for the host's plug-in library (ISH.PlugInLib); the host program itself is not rebuilt.
Imports ISH.ISHCollections
Imports ISH.XMLStructure
Imports ISH.XMLStructure.XMLDocument

Namespace ISH.PlugInLib

    <AttributeUsage(AttributeTargets.Class)>
    Public Class PlugInInfoAttribute
        Inherits Attribute

        Public ReadOnly Property Name As String
        Public ReadOnly Property Visible As Boolean
        Public ReadOnly Property Caption As String

        Public Sub New(name As String, visible As Boolean, caption As String)
            Me.Name = name
            Me.Visible = visible
            Me.Caption = caption
        End Sub
    End Class

    <AttributeUsage(AttributeTargets.Class)>
    Public Class SecurityInfoAttribute
        Inherits Attribute

        Public ReadOnly Property Names As String()

        Public Sub New(names As String())
            Me.Names = names
        End Sub
    End Class

    ''' <summary>The base of a plug-in control; the host sets its form, menu and manager before it loads.</summary>
    Public MustInherit Class AbstractPlugInUC
        Inherits UserControl

        Public Property ContainerForm As Form
        Public Property ContainerFormMenu As MenuStrip
        Public Property PlugInManager As PlugInManager

        ''' <summary>The host calls this when a drawing becomes current.</summary>
        Public Overridable Sub XMLDocChanged(ByVal CurrXMLDoc As XMLDoc)
        End Sub

        ''' <summary>The host calls this when the selection in the drawing changes.</summary>
        Public Overridable Sub SelectedGraphElementsChanged(ByVal Elements As ISHHashArrayList)
        End Sub
    End Class

    Public Class PlugInManager
        Private ReadOnly m_Log As log4net.ILog = log4net.LogManager.GetLogger(GetType(PlugInManager))

        Public ReadOnly Property ElementsDataProviders As New Dictionary(Of String, IElementsDataProvider)

        ''' <summary>Hands information on to the other plug-ins: here one log line per call.</summary>
        Public Sub PublishInformation(target As String, source As String, key As String, properties As Dictionary(Of String, PropertyValue))
            Dim line As String = String.Format("{0} {1} {2}", target, source, key)
            If properties IsNot Nothing Then
                line &= " " & String.Join(" ", properties.Values.Select(Function(p) p.Name & "=" & p.Value))
            End If
            m_Log.Info(line)
        End Sub
    End Class

    Public Class PropertyValue
        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As String

        Public Sub New(name As String, value As String, displayName As String, category As String, description As String, typeName As String)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

    ''' <summary>The host's header; its report and help functions are the host's and are not rebuilt.</summary>
    Public Class ucHeader
        Inherits UserControl

        Private ReadOnly m_Title As New Label With {.Dock = DockStyle.Fill, .Font = New Drawing.Font("Arial", 14.0!, Drawing.FontStyle.Bold)}

        Public Property ShowReports As Boolean
        Public Property ShowHelp As Boolean

        Public Sub New()
            Controls.Add(m_Title)
        End Sub

        Public Property Title As String
            Get
                Return m_Title.Text
            End Get
            Set(value As String)
                m_Title.Text = value
            End Set
        End Property
    End Class

End Namespace
