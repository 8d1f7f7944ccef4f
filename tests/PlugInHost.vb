Imports System.Configuration
Imports System.IO
Imports System.Reflection
Imports ISH.XMLStructure.XMLDocument
Imports ISHPlugIn
Imports MySqlConnector

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' DalviDex in the example host's form, with the example's settings and drawing, on the sample data
''' reloaded afresh; the published information is read from the log.
''' </summary>
Public Class PlugInHost
    Implements IDisposable

    Public Shared ReadOnly Log As New log4net.Appender.MemoryAppender()
    Private Shared ReadOnly Config As Configuration = ConfigurationManager.OpenExeConfiguration(GetType(Example.Host).Assembly.Location)
    Private Shared ReadOnly ConnectionString As String = Config.ConnectionStrings.ConnectionStrings(ISHPlugIn.My.Settings.DataSource).ConnectionString

    Public ReadOnly Form As Form
    Public ReadOnly PlugIn As DalviDex
    Public ReadOnly Elements As ListBox

    Shared Sub New()
        log4net.Config.BasicConfigurator.Configure(Log)
    End Sub

    ''' <summary>Starts the host; configure runs after the example's settings are loaded, before the plug-in loads.</summary>
    Public Sub New(Optional configure As Action = Nothing, Optional drawing As String = "drawing.xml")
        Query(File.ReadAllText(Path.Combine(RepoDir, "stubs", "sql", "sample.sql")))
        Example.Host.LoadHost(Config)
        XMLDoc.CurrentXMLDoc = New XMLDoc(Path.Combine(RepoDir, "stubs", "data", drawing))
        If configure IsNot Nothing Then configure()
        Log.Clear()
        PlugIn = New DalviDex()
        Form = Example.Host.CreateHostForm(PlugIn)
        Elements = Form.Controls.OfType(Of ListBox)().Single()
        Form.Show()
        Application.DoEvents()
    End Sub

    Public Shared ReadOnly Property RepoDir As String
        Get
            Return Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        End Get
    End Property

    ''' <summary>Selects these elements of the drawing in the host's list, as a user does.</summary>
    Public Sub SelectElements(ParamArray rkvIds As String())
        Elements.ClearSelected()
        For i As Integer = 0 To Elements.Items.Count - 1
            If rkvIds.Contains(Elements.Items(i).RKVId) Then Elements.SetSelected(i, True)
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>The published lines since the last call.</summary>
    Public Shared Function Published() As String()
        Dim lines = Log.GetEvents().Where(Function(e) e.LoggerName = "ISH.PlugInLib.PlugInManager").Select(Function(e) e.RenderedMessage).ToArray()
        Log.Clear()
        Return lines
    End Function

    ''' <summary>Runs the action, answering each message box with the next answer; returns the boxes' texts.</summary>
    Public Shared Function Answering(action As Action, ParamArray answers As DialogResult()) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                If box Is Nothing Then Return
                Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
                texts.Add(CStr(box.GetType().GetField("msgbox_text", flags).GetValue(box)))
                Dim buttons = CType(box.GetType().GetField("buttons", flags).GetValue(box), Button())
                buttons.First(Function(b) b IsNot Nothing AndAlso b.Text = answers(texts.Count - 1).ToString()).PerformClick()
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>Runs the SQL on its own connection, with the values as @p0, @p1, ...</summary>
    Public Shared Function Query(sql As String, ParamArray values As Object()) As DataTable
        Using connection As New MySqlConnection(ConnectionString)
            connection.Open()
            Dim command As New MySqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim table As New DataTable
            Using adapter As New MySqlDataAdapter(command)
                adapter.Fill(table)
            End Using
            Return table
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        Application.DoEvents()
    End Sub
End Class
