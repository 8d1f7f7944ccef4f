Imports ISH.ISHCollections
Imports ISH.PlugInLib
Imports ISH.XMLStructure
Imports ISH.XMLStructure.XMLDocument
Imports LROOESecure

''' <summary>
''' A short example host: it loads the data source, the user and the rights from its App.config and the
''' drawing, and shows DalviDex beside a list of the drawing's elements, as the CAD host does.
''' </summary>
Public Module Host

    Public Sub Main(args As String())
        log4net.Config.BasicConfigurator.Configure()
        LoadHost(ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None))
        XMLDoc.CurrentXMLDoc = New XMLDoc(If(args.Length > 0, args(0), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "drawing.xml")))
        Application.Run(CreateHostForm(New ISHPlugIn.DalviDex()))
    End Sub

    ''' <summary>Registers the data source named by the plug-in's setting, and the user and rights, from the config.</summary>
    Public Sub LoadHost(config As Configuration)
        Dim dataSource As String = ISHPlugIn.My.Settings.DataSource
        XMLProject.ActiveProject = New XMLProject()
        XMLProject.ActiveProject.DataSources(dataSource) = New ISHDataSource(config.ConnectionStrings.ConnectionStrings(dataSource).ConnectionString)

        Dim settings As KeyValueConfigurationCollection = config.AppSettings.Settings
        LROOESecurityProvider.CurrentUser = New LROOESecurityUser With {.ID = CInt(settings("UserID").Value)}
        LROOESecurityProvider.ClearRights()
        For Each key As String In settings.AllKeys.Where(Function(k) k.StartsWith("Right "))
            Dim parts As String() = key.Split(" "c)
            Dim value As String = settings(key).Value
            LROOESecurityProvider.SetRight(parts(1), If(parts.Length > 2, parts(2), Nothing), value.Contains("read"), value.Contains("write"))
        Next
    End Sub

    ''' <summary>The host's form: a menu strip, the drawing's elements and the plug-in, set up before it loads.</summary>
    Public Function CreateHostForm(plugIn As AbstractPlugInUC) As Form
        Dim info = plugIn.GetType().GetCustomAttributes(GetType(PlugInInfoAttribute), False).Cast(Of PlugInInfoAttribute)().First()
        Dim form As New Form With {.Text = info.Caption, .Size = New Size(1250, 820)}
        Dim menu As New MenuStrip()
        menu.Items.Add("Datei")
        Dim elements As New ListBox With {.Dock = DockStyle.Left, .Width = 260, .SelectionMode = SelectionMode.MultiExtended}
        elements.Items.AddRange(XMLDoc.CurrentXMLDoc.GraphElements.ToArray())

        plugIn.Dock = DockStyle.Fill
        plugIn.ContainerForm = form
        plugIn.ContainerFormMenu = menu
        plugIn.PlugInManager = New PlugInManager()
        form.Controls.Add(plugIn)
        form.Controls.Add(elements)
        form.Controls.Add(menu)
        form.MainMenuStrip = menu

        AddHandler elements.SelectedIndexChanged,
            Sub()
                Dim selected As New ISHHashArrayList()
                selected.AddRange(elements.SelectedItems)
                XMLDoc.CurrentXMLDoc.SelectedElements = selected
                plugIn.SelectedGraphElementsChanged(selected)
            End Sub
        ' After the plug-in has loaded, the drawing becomes current.
        AddHandler form.Shown, Sub() plugIn.XMLDocChanged(XMLDoc.CurrentXMLDoc)
        Return form
    End Function

End Module
