Imports System.Reflection
Imports System.Text.RegularExpressions
Imports ISH.PlugInLib
Imports ISH.XMLStructure.XMLDocument
Imports ISHPlugIn

''' <summary>One test for each job of DalviDex, run as a user runs it in the example host.</summary>
Public Class JobTests
    ' 34.50 m², factors 1.20, 2.00 and 1.50.
    Public Const StoredRoom As String = "100001-001-E01-0001"
    ' No stored row.
    Public Const NewRoom As String = "100001-001-E01-0003"
    ' Its floor has the read right only.
    Public Const ReadOnlyRoom As String = "100001-001-E02-0001"
    ''' <summary>
    ''' The target and source fields of the lines that publish a room's data, in the "target source
    ''' key" format of PlugInManager.PublishInformation; the room's RKV ID follows as the key.
    ''' </summary>
    Public Const Collector As String = "ISHPlugIn.LROOEDataCollector DalviDexData "

    ''' <summary>
    ''' Reads the room's stored row over the test's own connection, not the plug-in's; it gives
    ''' Nothing when the room has no row, as after a delete, and throws if the rkv_id is stored
    ''' twice.
    ''' </summary>
    Public Shared Function ZusatzRow(rkvId As String) As DataRow
        Return PlugInHost.Query("select * from talnetro.t_raum_zusatz where rkv_id = @p0", rkvId).Rows.Cast(Of DataRow)().SingleOrDefault()
    End Function

    ''' <summary>
    ''' Clicks save and answers every message box with OK; the first lines of the box texts must
    ''' match expected in order and in count, so a missing or extra box fails the test.
    ''' </summary>
    Public Shared Sub Save(plugIn As DalviDex, ParamArray expected As String())
        Assert.Equal(expected, PlugInHost.Answering(Sub() plugIn.cmdZuw.PerformClick(), DialogResult.OK).
                     Select(Function(text) text.Split(ControlChars.Lf)(0).Trim()))
    End Sub

    <Fact>
    Public Sub Job1_OpeningFillsTheCombosRegistersTheProviderAndPublishesTheRooms()
        Using host As New PlugInHost()
            Dim p = host.PlugIn
            Assert.Equal("DalviDex - Raumzusatzdaten", p.panTop.Controls.OfType(Of ucHeader)().Single().Title)
            Assert.Equal(0, host.Form.Icon.ToBitmap().GetPixel(8, 8).A)
            Assert.Equal({"Ja", "Nein"}, p.cbBelegbar.Items.Cast(Of DataRowView)().Select(Function(r) r("displayname")))
            Assert.Equal({"10 kN", "20 kN", "5 kN"}, p.cbRadlastkategorie.Items.Cast(Of DataRowView)().Select(Function(r) r("displayname")))
            Assert.True(p.lblNotSelected.Visible)
            Assert.False(p.lblNoDataSource.Visible)
            Assert.IsType(Of Zusatzdaten.TalnetroZusatzDataProvider)(p.PlugInManager.ElementsDataProviders("DalviDexData"))
            Dim published = PlugInHost.Published()
            ' Contains, not Equal: opening publishes every stored room, and this only checks that
            ' the stored room is among them.
            Assert.Contains(published, Function(line) line.StartsWith(Collector & StoredRoom & " "))
            ' The last line has an empty key and no properties, so the "{0} {1} {2}" format leaves
            ' a trailing space after the source.
            Assert.Equal("Eigenschaftenfärbung DalviDexData ", published.Last())
        End Using
    End Sub

    <Fact>
    Public Sub Job2_SelectingAStoredRoomShowsItsDataAndAreaValuesAndPublishesIt()
        Using host As New PlugInHost()
            Dim p = host.PlugIn
            ' Clears what opening published, so the lines read below come from the selection
            ' alone.
            PlugInHost.Published()
            host.SelectElements(StoredRoom)
            Assert.True(p.panFL.Visible)
            Assert.False(p.lblNotSelected.Visible)
            Assert.Equal("estrich", p.cbBodenkonstruktion.SelectedValue)
            Assert.Equal("Klasse 2", p.cbSicherheitsklasse.Text)
            Assert.Equal(500D, CDec(p.nupDeckennutzlast.Value))
            Assert.True(p.dtpRaumzuordnung.Checked)
            Assert.Equal(New Date(2027, 6, 30), p.dtpRaumzuordnung.Value.Date)
            Assert.Equal("bis Umbau", p.txtRaumzuordnung.Text)
            Assert.True(p.Krisenraum.Checked)
            ' Each area value is the stored 34.50 m² times one factor: 34.50 × 1.20 = 41.4, × 2.00
            ' = 69 and × 1.50 = 51.75, with trailing zeros dropped in the labels.
            Assert.Equal({"41.4", "69", "51.75"}, {p.lblNutzwertVal.Text, p.lblSicherheitswertigkeitVal.Text, p.lblSicherheitswertigkeitkorrVal.Text})
            Dim published = PlugInHost.Published()
            ' Selecting one room publishes two lines, with the room's own collector line first.
            Assert.Equal(2, published.Length)
            Assert.StartsWith(Collector & StoredRoom & " ", published(0))
        End Using
    End Sub

    <Fact>
    Public Sub Job3_ChangingAFactorUpdatesItsAreaValueAtOnce()
        Using host As New PlugInHost()
            Dim p = host.PlugIn
            host.SelectElements(StoredRoom)
            ' Setting Value goes through the Value setter of NullableNumericUpDown and raises
            ' ValueChanged, so the label shows 34.50 × 2 = 69 without a save.
            p.nupNutzwertfaktor.Value = 2D
            Assert.Equal("69", p.lblNutzwertVal.Text)
            ' As the user types: emptied, then the earlier value again.
            p.nupNutzwertfaktor.Text = ""
            ' Empty text takes the branch of TakeUserEdit that sets DBNull, and with no factor the
            ' area label goes blank instead of showing 0.
            Assert.Equal("", p.lblNutzwertVal.Text)
            Assert.Equal(DBNull.Value, p.nupNutzwertfaktor.Value)
            ' Typed "1.2" is parsed as a Decimal and gives 34.50 × 1.2 = 41.4 again.
            p.nupNutzwertfaktor.Text = "1.2"
            Assert.Equal("41.4", p.lblNutzwertVal.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Job4_SaveInsertsANewRoomAndUpdatesAStoredOne()
        Using host As New PlugInHost()
            Dim p = host.PlugIn
            ' NewRoom has no stored row, so the save below has to create one.
            host.SelectElements(NewRoom)
            p.cbBelegbar.SelectedValue = "nein"
            p.nupNutzwertfaktor.Value = 1.5D
            p.txtRaumzuordnung.Text = "neu"
            PlugInHost.Published()
            Save(p, "Die Daten wurden erfolgreich zugewiesen!")
            Assert.Equal("nein", ZusatzRow(NewRoom)("belegbar"))
            ' Four collector lines: the three stored rooms that Job7 lists plus the room just
            ' inserted, so a save republishes every stored room and not only the saved one.
            Assert.Equal(4, PlugInHost.Published().Count(Function(line) line.StartsWith(Collector)))

            ' StoredRoom already has a row, so this save updates it.
            host.SelectElements(StoredRoom)
            p.nupSicherheitsfaktor.Value = 3D
            Save(p, "Die Daten wurden erfolgreich zugewiesen!")
            Assert.Equal(3D, CDec(ZusatzRow(StoredRoom)("sicherheitsfaktor")))

            ' Reselecting reads the rows back from the database, which shows that the insert
            ' stored the combo value, the factor and the text.
            host.SelectElements(NewRoom)
            Assert.Equal("nein", p.cbBelegbar.SelectedValue)
            Assert.Equal(1.5D, CDec(p.nupNutzwertfaktor.Value))
            Assert.Equal("neu", p.txtRaumzuordnung.Text)
            host.SelectElements(StoredRoom)
            ' The stored second factor is now 3, so the label shows 34.50 × 3 = 103.5.
            Assert.Equal("103.5", p.lblSicherheitswertigkeitVal.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Job5_DeleteRemovesTheRoomsRowOnlyAfterYes()
        Using host As New PlugInHost()
            Dim p = host.PlugIn
            host.SelectElements(StoredRoom)
            ' The designer keeps the button hidden, so it runs through its Click.
            Dim click As Action = Sub() GetType(Button).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(p.cmdZuwLoe, {EventArgs.Empty})
            ' Answering No ends the job after the question: only one box shows, and the row stays.
            Assert.Equal({"Wollen Sie die Daten zu den selektierten Räumen wirklich löschen?"}, PlugInHost.Answering(click, DialogResult.No))
            Assert.NotNull(ZusatzRow(StoredRoom))

            PlugInHost.Published()
            ' Yes confirms the delete, and the second box, answered with OK, reports that it is
            ' done.
            Assert.Equal("Die Raumzuweisungen wurden erfolgreich gelöscht!", PlugInHost.Answering(click, DialogResult.Yes, DialogResult.OK)(1))
            Assert.Null(ZusatzRow(StoredRoom))
            Dim published = PlugInHost.Published()
            ' Of the three stored rooms, two are still published, and no line names the deleted
            ' room.
            Assert.Equal(2, published.Count(Function(line) line.StartsWith(Collector)))
            Assert.DoesNotContain(published, Function(line) line.Contains(StoredRoom))
            ' After the delete the form is cleared: the factor is empty, its area label is blank
            ' and the checkbox is unchecked.
            Assert.False(p.nupNutzwertfaktor.IsValueSet)
            Assert.Equal("", p.lblNutzwertVal.Text)
            Assert.False(p.Krisenraum.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub Job6_StatisticsButtonQueuesTheEventAndAbortsThePendingOne()
        Using host As New PlugInHost()
            Dim p = host.PlugIn
            ' This button is visible, so PerformClick works here, unlike with the hidden delete
            ' button.
            Assert.True(p.btnTriggerStatKennExport.Visible)
            ' Yes confirms the dispatch, and OK closes the notice that follows.
            Dim texts = PlugInHost.Answering(Sub() p.btnTriggerStatKennExport.PerformClick(), DialogResult.Yes, DialogResult.OK)
            Assert.StartsWith("Der Versand wurde eingeleitet.", texts(1))
            ' Ordered by id: the pending event from the sample data, now aborted by
            ' PMClient.CreateEventAbortExsisting, then the new pending event that the click queued
            ' with DalviDex as its source.
            Dim events = PlugInHost.Query("select status, source from ish.pm_event where event_group = @p0 and event_name = @p1 order by id",
                                          "Dataimport", "API_OutgoingStatisticalpostingroomarea").Rows.Cast(Of DataRow)()
            Assert.Equal({"aborted", "pending"}, events.Select(Function(row) row("status")))
            Assert.Equal("DalviDex", events.Last()("source"))
        End Using
    End Sub

    <Fact>
    Public Sub Job7_TheCurrentDrawingPublishesEveryStoredRoomOfItsFloors()
        Using host As New PlugInHost()
            PlugInHost.Published()
            ' Called directly, as the host's Shown handler calls it, so the plug-in publishes
            ' again for the current drawing.
            host.PlugIn.XMLDocChanged(XMLDoc.CurrentXMLDoc)
            Dim published = PlugInHost.Published()
            ' Only the target, source and key fields are compared: the three stored rooms of
            ' floors 100001-001-E01 and 100001-001-E02, which are the first 14 characters of each
            ' RKV ID, then the Eigenschaftenfärbung line; NewRoom has no row and is left out.
            Assert.Equal({Collector & StoredRoom, Collector & "100001-001-E01-0002", Collector & ReadOnlyRoom, "Eigenschaftenfärbung DalviDexData"},
                         published.Select(Function(line) String.Join(" ", line.Split(" "c).Take(3)).Trim()))
            ' Each property is rendered as " Name=Value", so 26 matches means 26 properties are
            ' published for the stored room.
            Assert.Equal(26, Regex.Matches(published(0), " \w+=").Count)
            ' The published value keeps four decimals, 41.4000, where the label shows 41.4.
            Assert.Contains(" TalneTroNutzwert=41.4000 ", published(0))
        End Using
    End Sub

    <Fact>
    Public Sub Job8_TheWriteRightOnTheRoomsFloorEnablesEditing()
        Using host As New PlugInHost()
            Dim p = host.PlugIn
            ' The floor of ReadOnlyRoom has only the read right, so its data shows, but the panel,
            ' the save button and the factor are disabled.
            host.SelectElements(ReadOnlyRoom)
            Assert.True(p.panFL.Visible)
            Assert.False(p.panFL.Enabled)
            Assert.False(p.cmdZuw.Enabled)
            Assert.False(p.nupNutzwertfaktor.Enabled)
            ' The floor of StoredRoom grants write, so the same controls are enabled again on the
            ' next selection.
            host.SelectElements(StoredRoom)
            Assert.True(p.cmdZuw.Enabled)
            Assert.True(p.nupNutzwertfaktor.Enabled)
        End Using
    End Sub
End Class
