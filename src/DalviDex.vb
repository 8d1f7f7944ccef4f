' Shows and edits additional room data for a room picked in the graphics view, inside a plug-in
' panel. On load it finds the project's data source, works out read and write rights, fills the
' combo boxes from a lookup table, registers a data provider with the plug-in manager and
' publishes all data for the current document. A single selected element with a room-style key
' stores the quoted keys in m_rkvid and recomputes rights for the key prefixes. RefreshData then
' loads the rows, sums their areas and sets each edit control through UpdateCombos. The assign and
' delete buttons write or remove rows for the stored keys and republish; editControls, m_rkvid,
' m_ds, m_SecPolicy and raumflaechen carry the state between these steps.
Imports ISH
Imports ISH.BLL
Imports ISH.BLL.Common
Imports ISH.ISH2DEngine
Imports ISH.ISH2DEngine.ISHGraphObjects
Imports ISH.ISHCollections
Imports ISH.PlugInLib
Imports ISH.XMLStructure
Imports ISH.XMLStructure.XMLDocument
Imports LROOESecure
Imports ISH.PM.Runtime.ClientInterface

''' <summary>
''' The plug-in is registered as "DalviDex" and protected by the same security name as ProvidedName.
''' </summary>
<PlugInInfo("DalviDex", True, "DalviDex"), _
SecurityInfo(New String() {"TALNETRO_Raumauswahl"})> _
Public Class DalviDex
    ' ReSharper disable MemberCanBePrivate.Global
    ' ReSharper disable UnusedMember.Global
    ' ReSharper disable UnusedAutoPropertyAccessor.Global

#Region "Declarations"
    'Schutzbereiche
    Private m_ds As ISHDataSource
    ''' <summary>
    ''' Holds a comma-separated list of single-quoted keys, for example 'A' and 'B' stored as
    ''' 'A','B'. RefreshData, cmdZuw_Click and cmdZuwLoe_Click split it and strip the quotes. It
    ''' stays Nothing until a matching selection arrives.
    ''' </summary>
    Private m_rkvid As String
    Private m_DataProvider As Zusatzdaten.TalnetroZusatzDataProvider
    ''' <summary>
    ''' Read by AllowRead and AllowWrite. It is first set in CheckRights from the selected floors
    ''' and then replaced on every matching selection from the key prefixes.
    ''' </summary>
    Private m_SecPolicy As LROOESecurityPolicy
    ''' <summary>
    ''' Keeps -1 when no current user is known at load time.
    ''' </summary>
    Private m_UID As Integer = -1

    ''' <summary>
    ''' Security name for reading and writing room data, checked both globally and per project.
    ''' </summary>
    Public Const ProvidedName As String = "TALNETRO_Raumauswahl"
    ''' <summary>
    ''' Security name whose write right alone decides whether the export button is shown.
    ''' </summary>
    Public Const ProvidedNameStatKennzahlen As String = "TALNETRO_StatKennzahlen"

    ''' <summary>
    ''' Target table for the insert, update and delete calls in the button handlers.
    ''' </summary>
    Public Const TableName As String = "talnetro.t_raum_zusatz"
    Public Const ViewName As String = "talnetro.qrr_raumdaten_zusatz"

    ''' <summary>
    ''' Each control's Tag starts with its column name before the first ';'. For combo boxes the
    ''' same part is also the lookup category in FillCombos, so column and category names must
    ''' match.
    ''' </summary>
    Private editControls As New List(Of Control)
    ''' <summary>
    ''' Sum of the "flaeche" column over the loaded rows. UpdateAreaLabels multiplies it by each
    ''' factor.
    ''' </summary>
    Private raumflaechen As Double = 0
    Private Shared ReadOnly m_CurrentLieg As String = String.Empty
#End Region

#Region "Properties"
    ''' <summary>
    ''' Depends on m_SecPolicy, so CheckRights must have run before this is read.
    ''' </summary>
    Public ReadOnly Property AllowWrite() As Boolean
        Get
            Return m_SecPolicy.AllowWrite
        End Get
    End Property

    Public ReadOnly Property AllowRead() As Boolean
        Get
            Return m_SecPolicy.AllowRead
        End Get
    End Property
#End Region

#Region "Control Initialization"
    ' ReSharper disable once EmptyConstructor
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' The order matters here. editControls is filled before CheckDataSource because
    ''' CheckDataSource disables those controls, and CheckRights enables them again according to
    ''' AllowWrite.
    ''' </summary>
    Private Sub FLMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitializeControlState()
        editControls = New List(Of Control) From {cbBodenkonstruktion, cbBelegbar, cbDeckenart, cbDeckenkonstruktion, nupDeckennutzlast,
                                                  cbMietzustand, nupNutzwertfaktor, nupSicherheitsfaktor, cbSicherheitsklasse, cbSicherheitszone,
                                                  nupSicherheitskorrekturfaktor, cbRadlastkategorie, dtpRaumzuordnung, txtRaumzuordnung, Krisenraum}
        If CheckDataSource() Then

            'Rechte prüfen
            CheckRights()

            ' Must follow CheckDataSource, because the lookup queries run against m_ds.
            FillCombos()

            RegisterProvider()

            ' The provider exists from here on, and XMLDocChanged republishes through it.
            m_DataProvider.PublishAll(XMLDoc.CurrentXMLDoc)

            If (LROOESecurityProvider.CurrentUser IsNot Nothing) Then
                m_UID = LROOESecurityProvider.CurrentUser.ID
            End If

        End If
        ' Runs even without a data source, so m_SecPolicy is always set before AllowWrite is read.
        ' It also leaves the edit controls enabled exactly when writing is allowed, while panFL
        ' stays hidden.
        CheckRights()
        LoadHeader()
    End Sub

    ''' <summary>
    ''' Skipped when no provider was registered, which happens when the project has no data source.
    ''' </summary>
    Public Overrides Sub XMLDocChanged(ByVal CurrXMLDoc As XMLDocument.XMLDoc)
        If m_DataProvider IsNot Nothing Then
            m_DataProvider.PublishAll(XMLDoc.CurrentXMLDoc)
        End If
    End Sub

    ''' <summary>
    ''' Returns True and stores m_ds only when the active project exists and has the configured data
    ''' source. Both branches hide panFL and disable the edit controls; only the label shown
    ''' differs.
    ''' </summary>
    Private Function CheckDataSource() As Boolean
        'Aktives Projekt auf Datensource prüfen
        If (XMLProject.ActiveProject IsNot Nothing AndAlso _
           XMLProject.ActiveProject.GetDataSource(My.Settings.DataSource) IsNot Nothing) Then

            'Datenquelle vorhanden
            lblNoDataSource.Visible = False
            ' With a data source present, the panel waits for a room to be selected.
            lblNotSelected.Visible = True

            editControls.ForEach(Sub(ctrl As Control) ctrl.Enabled = False)

            panFL.Visible = False

            'Datensource setzen
            m_ds = XMLProject.ActiveProject.GetDataSource(My.Settings.DataSource)
            Return True
        Else

            'Keine Datenquelle vorhanden
            lblNoDataSource.Visible = True
            lblNotSelected.Visible = False
            editControls.ForEach(Sub(ctrl As Control) ctrl.Enabled = False)
            panFL.Visible = False

            Return False
        End If
    End Function

    ''' <summary>
    ''' Without the global read right the whole control is disabled. The project-dependent policy is
    ''' then built from the floors of the selected rooms, or of the selected windows if no room is
    ''' selected.
    ''' </summary>
    Private Sub CheckRights()
        If Not LROOESecurityProvider.GetInheritedSecPolicy(ProvidedName).AllowRead Then
            Enabled = False
        End If
        Dim strProjects As String() = ObjectKeyProvider.GetFloorIds_FromROOMs_Arr()
        'Wenn kein Raum angewählt, dann Etagen der Türen
        If strProjects Is Nothing Then
            strProjects = ObjectKeyProvider.GetFloorIds_FromWINDOWs_Arr()
        End If
        ' An empty array keeps the policy call from receiving Nothing when neither source returns
        ' floors.
        If strProjects Is Nothing Then
            strProjects = New String() {}
        End If
        m_SecPolicy = LROOESecurityProvider.GetInheritedSecPolicyProjectDependend(ProvidedName, strProjects)
        Dim secpolicyStatKennzahlen As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicy(ProvidedNameStatKennzahlen)
        ' The export button follows a separate policy from the editing rights.
        btnTriggerStatKennExport.Visible = secpolicyStatKennzahlen.AllowWrite
        editControls.ForEach(Sub(ctrl As Control) ctrl.Enabled = AllowWrite)
    End Sub

    Private Sub InitializeControlState()
        BackColor = Color.White

        ContainerFormMenu.Visible = False
        ' Builds the window icon from the bitmap resource's icon handle.
        ContainerForm.Icon = Icon.FromHandle(My.Resources.PlugInIcon.GetHicon)
        panFL.Dock = DockStyle.Fill

        ' manually call the resize routine because itll fail if the size doesnt change after initialization
        FLMain_Resize(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Centres each label horizontally in panMain and places it at half of panFL's height. Integer
    ''' rounding applies: width 401 and label width 100 give 200.5 - 50 = 150.5, which becomes X =
    ''' 150 by rounding half to even.
    ''' </summary>
    Private Sub FLMain_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        'Meldung zentrieren
        lblNoDataSource.Location = New Point(panMain.Width / 2 - lblNoDataSource.Width / 2, panFL.Height / 2)
        lblNotSelected.Location = New Point(panMain.Width / 2 - lblNotSelected.Width / 2, panFL.Height / 2)
    End Sub

    ''' <summary>
    ''' The header title checks only the global read right, not the project-dependent policy held in
    ''' m_SecPolicy.
    ''' </summary>
    Private Sub LoadHeader()
        Dim uc As New ucHeader()
        panTop.Controls.Add(uc)
        uc.ShowReports = False
        uc.ShowHelp = False

        If LROOESecurityProvider.GetInheritedSecPolicy(ProvidedName).AllowRead Then
            uc.Title = My.Resources.strPlugInTitle
        Else
            uc.Title = My.Resources.strPlugInTitleNoRights
        End If

        uc.Dock = DockStyle.Fill
    End Sub
#End Region

#Region "Databinding"

    ''' <summary>
    ''' A provider with the same name is replaced rather than added, so a second load does not add
    ''' another entry under that name.
    ''' </summary>
    Private Sub RegisterProvider()
        m_DataProvider = New Zusatzdaten.TalnetroZusatzDataProvider(PlugInManager, m_ds)
        If PlugInManager.ElementsDataProviders.ContainsKey(m_DataProvider.Name) Then
            PlugInManager.ElementsDataProviders(m_DataProvider.Name) = m_DataProvider
        Else
            PlugInManager.ElementsDataProviders.Add(m_DataProvider.Name, m_DataProvider)
        End If
    End Sub

    ''' <summary>
    ''' Only a selection of exactly one element is handled. Anything else, or a key that does not
    ''' match, hides the panel through SetUIControlState(False).
    ''' </summary>
    Public Overloads Overrides Sub SelectedGraphElementsChanged(ByVal Elements As ISHHashArrayList)
        Try


            If Elements.Count = 1 Then
                Dim RKVID As String = CType(Elements(0), ISHGBase).RKVId
                ' With Like, ? matches any one character and * any rest. For example "AB1234-567X"
                ' matches: six characters, a hyphen, three characters, then anything. Every key
                ' that matches the second pattern also matches the first.
                If RKVID Like "??????-???*" OrElse _
                    RKVID Like "P?????-???*" Then
                    raumflaechen = 0

                    Dim ids As String = ""
                    Dim gesstr As String = ""

                    For Each elem As ISHGBase In Elements
                        If (elem.RKVId <> String.Empty) Then
                            ids &= "'" & elem.RKVId & "',"
                            ' The first 14 characters are used as the project id for rights. A key
                            ' of 14 characters or fewer adds nothing, and the split below then
                            ' yields one empty string.
                            If elem.RKVId.Length > 14 Then
                                gesstr &= elem.RKVId.Substring(0, 14) & ","
                            End If
                        End If
                    Next

                    ' Removes the trailing comma left by the loop, so 'A', becomes 'A'.
                    ids = ids.TrimEnd(","c)
                    gesstr = gesstr.TrimEnd(","c)

                    m_rkvid = ids
                    m_SecPolicy = LROOESecurityProvider.GetInheritedSecPolicyProjectDependend(ProvidedName, gesstr.Split(","c).Select(Function(gesID As String) gesID.Trim("'"c)).ToArray)

                    'sicherheitshalber ganz klar Angaben zurücksetzen
                    SetUIControlState(True)
                    ' Runs after the panel is made visible, so RefreshData can still disable
                    ' buttons or the panel based on the new rights.
                    RefreshData()

                    Exit Sub
                End If
            End If

            SetUIControlState(False)

        Catch ex As Exception
            ' On any error the panel is hidden as well, so stale values are not left editable.
            LogHandler.ShowError(GetType(DalviDex), "Fehler beim laden der Daten." & vbNewLine & ex.Message, ex)
            SetUIControlState(False)
        End Try
    End Sub

    ''' <summary>
    ''' Controls are enabled only when both the argument and AllowWrite are true. Visibility follows
    ''' the argument alone, so users without the write right still see the data read-only.
    ''' </summary>
    Private Sub SetUIControlState(enabled As Boolean)
        cmdZuw.Enabled = If(AllowWrite = False, False, enabled)
        cmdZuwLoe.Enabled = If(AllowWrite = False, False, enabled)
        For Each editControl As Control In editControls
            editControl.Enabled = If(AllowWrite = False, False, enabled)
        Next
        lblNotSelected.Visible = Not enabled
        panFL.Visible = enabled
        panFL.Enabled = If(AllowWrite = False, False, enabled)
    End Sub

    ''' <summary>
    ''' Loads the rows for every stored key and merges them into one table, adding missing columns
    ''' to it. All rows are published, then the empty case is handled or the area is summed and the
    ''' controls are set.
    ''' </summary>
    Private Sub RefreshData()
        'Zuerst die einzelnen ids herauslösen
        Dim einzelids() As String = m_rkvid.Split(","c)
        If AllowRead Then
            Dim table As New DataTable
            For Each ID As String In einzelids
                table.Merge(DBLayer.GetRaumdaten(m_ds, (ID.Replace("'", ""))), True, MissingSchemaAction.Add)
            Next
            m_DataProvider.PublishData(table.Select())

            ' With no stored rows, the controls are reset so values from the previous selection do
            ' not remain. With the write right, Save stays enabled so a new row can be created.
            If table.Rows.Count < 1 Then
                'Kontrollen wieder zurücksetzen. Dann könnten alte Daten drin stehen.
                Dim leer As String = ""
                lblNutzwertVal.Text = leer
                lblSicherheitswertigkeitVal.Text = leer
                lblSicherheitswertigkeitkorrVal.Text = leer

                editControls.ForEach(Sub(ctrl As Control) SetControlDefaultValue(ctrl))
                cmdZuw.Enabled = AllowWrite
                cmdZuwLoe.Enabled = AllowWrite
                Exit Sub
            Else

                ' Example: two rows with areas 12.5 and 7.5 give raumflaechen = 20.
                raumflaechen = 0
                For Each row As DataRow In table.Rows
                    raumflaechen += row("flaeche")
                Next
                UpdateAreaLabels()

                cmdZuw.Enabled = AllowWrite
                cmdZuwLoe.Enabled = AllowWrite
            End If
            ' Reached only when rows exist, because the empty case exits early.
            UpdateCombos(table)

        Else
            ' Without the read right nothing is loaded and the panel only becomes disabled.
            panFL.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each control shows a value only when all rows agree on its column. For instance, two rooms
    ''' with different Belegbar values make Single throw, and the check box is reset to unchecked.
    ''' </summary>
    Public Sub UpdateCombos(dt As DataTable)
        For Each editControl As Control In editControls
            Try
                Dim value = dt.AsEnumerable().
                    Select(Function(row) row(GetColFromControl(editControl))).
                    Distinct().
                    Single()
                SetControlValue(editControl, value)
            Catch ex As InvalidOperationException
                'none or more than one distinct value
                SetControlDefaultValue(editControl)
            End Try
        Next
    End Sub


    ''' <summary>
    ''' Matches exact control types only, so a derived control type is left unchanged.
    ''' </summary>
    Public Sub SetControlValue(control As Control, value As Object)
        Dim t = control.GetType()
        If t = GetType(ComboBox) Then
            DirectCast(control, ComboBox).SelectedValue = value
        ElseIf t = GetType(NullableNumericUpDown) Then
            DirectCast(control, NullableNumericUpDown).Value = value
        ElseIf t = GetType(DateTimePicker) Then
            Dim dtp = DirectCast(control, DateTimePicker)
            If Not FMCommon.IsSomething(value) Then
                'DBNull.Value, Nothing, Empty
                dtp.Checked = False
            Else
                dtp.Checked = True
                dtp.Value = CDate(value)
            End If
        ElseIf t = GetType(TextBox) Then
            ' A DBNull value becomes an empty string through ToString.
            DirectCast(control, TextBox).Text = value.ToString()
        ElseIf t = GetType(CheckBox) Then
            Dim checkValue As Boolean = False
            ' Nothing, DBNull and empty text all map to unchecked before CBool is tried.
            If value IsNot Nothing AndAlso value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(value.ToString()) Then
                checkValue = CBool(value)
            End If
            DirectCast(control, CheckBox).Checked = checkValue
        End If
    End Sub

    ''' <summary>
    ''' An unchecked date picker returns Date.MinValue as a marker, which cmdZuw_Click turns into
    ''' DBNull for date columns. Control types that are not handled return Nothing.
    ''' </summary>
    Public Function GetControlValue(control As Control) As Object
        Dim t = control.GetType()
        If t = GetType(ComboBox) Then
            Return DirectCast(control, ComboBox).SelectedValue
        ElseIf t = GetType(NullableNumericUpDown) Then
            Return DirectCast(control, NullableNumericUpDown).Value
        ElseIf t = GetType(DateTimePicker) Then
            Dim ctrl = DirectCast(control, DateTimePicker)
            Return If(ctrl.Checked, ctrl.Value, Date.MinValue)
        ElseIf t = GetType(TextBox) Then
            Return DirectCast(control, TextBox).Text
        ElseIf t = GetType(CheckBox) Then
            Return DirectCast(control, CheckBox).Checked
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' A combo box falls back to its first lookup entry, or to no selection when the list is empty.
    ''' </summary>
    Public Sub SetControlDefaultValue(control As Control)
        Dim t = control.GetType()
        If t = GetType(ComboBox) Then
            DirectCast(control, ComboBox).SelectedIndex = If(DirectCast(control, ComboBox).Items.Count > 0, 0, -1)
        ElseIf t = GetType(NullableNumericUpDown) Then
            DirectCast(control, NullableNumericUpDown).Value = DBNull.Value
        ElseIf t = GetType(DateTimePicker) Then
            DirectCast(control, DateTimePicker).Checked = False
        ElseIf t = GetType(TextBox) Then
            DirectCast(control, TextBox).Text = Nothing
        ElseIf t = GetType(CheckBox) Then
            DirectCast(control, CheckBox).Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The category comes from the first Tag part, with single quotes doubled so it stays inside
    ''' the SQL literal. Each lookup row supplies a value and a displayname column.
    ''' </summary>
    Private Sub FillCombos()
        For Each cmb As ComboBox In editControls.Where(Function(ctrl As Control) TypeOf (ctrl) Is ComboBox)
            Dim tagParts As String() = cmb.Tag.ToString.Split(";"c)

            Dim dt As DataTable = m_ds.RunQuery("Select  distinct [key] As value,value As displayname from talnetro.raumlookup where Kategorie = '" & tagParts.First.Replace("'", "''") & "'  order by displayname")
            cmb.DataSource = dt
        Next
    End Sub
#End Region

#Region "Events"

    ''' <summary>
    ''' After the question, rows are deleted for all keys in m_rkvid, quoted list included, and the
    ''' data is republished. RefreshData runs whether the user answers Yes or No.
    ''' </summary>
    Private Sub cmdZuwLoe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZuwLoe.Click
        Try

            If MsgBox("Wollen Sie die Daten zu den selektierten Räumen wirklich löschen?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                DBLayer.DeleteRaumdatenByRKVID(m_ds, TableName, m_rkvid)
                MsgBox("Die Raumzuweisungen wurden erfolgreich gelöscht!", MsgBoxStyle.Information, "Löschen...")

                m_DataProvider.PublishAll(XMLDoc.CurrentXMLDoc)
            End If

            RefreshData()

        Catch ex As Exception
            MsgBox("Fehler beim Löschen der Zuweisungen!", MsgBoxStyle.Critical, "Löschen...")
            ' On failure the data source connection is closed before returning.
            m_ds.CloseConnection()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Existing rows are loaded per key only to obtain the table schema and to choose between
    ''' insert and update. The new row is built from the control values and is not added to the
    ''' table.
    ''' </summary>
    Private Sub cmdZuw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZuw.Click
        'Zuerst die einzelnen ids herauslösen
        Try
            Dim einzelids() As String = m_rkvid.Split(","c)
            For Each ID As String In einzelids
                ID = ID.Replace("'", "")
                Dim table As DataTable = DBLayer.GetRaumdaten(m_ds, ID)
                Dim row = table.NewRow()

                For Each editControl In editControls
                    Dim col As String = GetColFromControl(editControl)
                    Dim value As Object = GetControlValue(editControl)
                    ' Converts the Date.MinValue marker from GetControlValue into a database null
                    ' for date columns.
                    If table.Columns(col).DataType = GetType(Date) AndAlso value = Date.MinValue Then
                        value = DBNull.Value
                    End If

                    row(col) = value
                Next

                ' rkv_id and zone are set here and are not part of the column list built from
                ' editControls that is passed to the insert or update call.
                row("rkv_id") = ID
                row("zone") = lbZoneVal.Text
                ' Zero existing rows for the key means insert; otherwise the existing data is
                ' updated.
                Dim mode As InsertUpdateManager.Mode = If(table.Rows.Count = 0, InsertUpdateManager.Mode.Insert, InsertUpdateManager.Mode.Update)
                DBLayer.InsertUpdateRaumdaten(m_ds, row, TableName, editControls.Select(New Func(Of Control, String)(AddressOf GetColFromControl)), mode)
            Next

            MsgBox("Die Daten wurden erfolgreich zugewiesen!", MsgBoxStyle.Information, "Zuweisen...")

            ' Only republishes; the controls keep the values the user entered.
            m_DataProvider.PublishAll(XMLDoc.CurrentXMLDoc)

        Catch ex As Exception
            MsgBox("Fehler bei der Zuweisung!" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Zuweisen...")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' For example, a Tag of "cat;x" yields "cat".
    ''' </summary>
    Private Shared Function GetColFromControl(ctrl As Control) As String
        Return ctrl.Tag.ToString().Split(";"c).First()
    End Function


    ''' <summary>
    ''' Each factor change recomputes the derived area labels from the current raumflaechen.
    ''' </summary>
    Private Sub nupNutzwertfaktor_ValueChanged(sender As Object, e As EventArgs) Handles nupNutzwertfaktor.ValueChanged
        Try
            UpdateAreaLabels()
        Catch ex As Exception
            LogHandler.ShowError(GetType(DalviDex), "Fehler beim Ändern der Daten", ex)
        End Try
    End Sub

    Private Sub nupSicherheitsfaktor_ValueChanged(sender As Object, e As EventArgs) Handles nupSicherheitsfaktor.ValueChanged
        Try
            UpdateAreaLabels()
        Catch ex As Exception
            LogHandler.ShowError(GetType(DalviDex), "Fehler beim Ändern der Daten", ex)
        End Try
    End Sub

    Private Sub nupSicherheitskorrekturfaktor_ValueChanged(sender As Object, e As EventArgs) Handles nupSicherheitskorrekturfaktor.ValueChanged
        Try
            UpdateAreaLabels()
        Catch ex As Exception
            LogHandler.ShowError(GetType(DalviDex), "Fehler beim Ändern der Daten", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each label shows area times factor, or stays empty while the factor is unset. Example: area
    ''' 20 and factor 1.5 give "30". Formatting uses the current culture.
    ''' </summary>
    Private Sub UpdateAreaLabels()
        lblNutzwertVal.Text = If(nupNutzwertfaktor.IsValueSet, String.Format("{0}", raumflaechen * nupNutzwertfaktor.Value), "")
        lblSicherheitswertigkeitVal.Text = If(nupSicherheitsfaktor.IsValueSet, String.Format("{0}", raumflaechen * nupSicherheitsfaktor.Value), "")
        lblSicherheitswertigkeitkorrVal.Text = If(nupSicherheitskorrekturfaktor.IsValueSet, String.Format("{0}", raumflaechen * nupSicherheitskorrekturfaktor.Value), "")

    End Sub

    ''' <summary>
    ''' After confirmation, starts the "API_OutgoingStatisticalpostingroomarea" event of type
    ''' "Dataimport" through PMClient. The following message only reports that sending has started.
    ''' </summary>
    Private Sub btnTriggerStatKennExport_Click(sender As Object, e As EventArgs) Handles btnTriggerStatKennExport.Click
        Try
            If MessageBox.Show("Wollen Sie alle Statistischen Kennzahlen an SAP übermitteln lassen?", "Statistische Kennzahlen senden", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                'Event  auslösen
                PMClient.CreateEventAbortExsisting(m_ds, "Dataimport", "API_OutgoingStatisticalpostingroomarea",
                                                   "DalviDex", Nothing, 0)
                MessageBox.Show("Der Versand wurde eingeleitet. Bis zur Ankunft können einige Minuten vergehen.", "Statistische Kennzahlen senden", MessageBoxButtons.OK)
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(DalviDex), "Fehler beim Exportieren der Statistischen Kennzahlen", ex)
        End Try
    End Sub

#End Region

    Private Sub TableLayoutPanel1_Paint(sender As Object, e As PaintEventArgs) Handles TableLayoutPanel1.Paint

    End Sub
End Class
