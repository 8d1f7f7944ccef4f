Imports System.IO
Imports ISH.ISH2DEngine.ISHGraphObjects
Imports ISH.ISHCollections
Imports ISH.PlugInLib
Imports ISH.XMLStructure
Imports LROOESecure
Imports ISHPlugIn

''' <summary>The rules, branches and error paths that the jobs rest on.</summary>
Public Class RuleTests

    <Fact>
    Public Sub OnlyOneElementWithAnIdOfThePatternsShowsThePanel()
        Using host As New PlugInHost()
            Dim p = host.PlugIn
            ' With two elements selected at once the panel stays hidden and the label for "nothing
            ' selected" is shown instead.
            host.SelectElements(JobTests.StoredRoom, JobTests.NewRoom)
            Assert.False(p.panFL.Visible)
            Assert.True(p.lblNotSelected.Visible)
            ' A single element is not enough on its own: this id leaves the panel hidden while the
            ' next one shows it, so the check turns on the form of the id.
            p.SelectedGraphElementsChanged(New ISHHashArrayList From {New ISHGBase("ROOM", "1000-01-E01-0001")})
            Assert.False(p.panFL.Visible)
            p.SelectedGraphElementsChanged(New ISHHashArrayList From {New ISHGBase("ROOM", "P00001-001-E01-0001")})
            Assert.True(p.panFL.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ARoomWithNoStoredRowShowsTheDefaultsAndCanBeSaved()
        Using host As New PlugInHost()
            Dim p = host.PlugIn
            ' A lookup category with no entries.
            p.cbRadlastkategorie.DataSource = CType(p.cbRadlastkategorie.DataSource, DataTable).Clone()
            host.SelectElements(JobTests.StoredRoom)
            ' Selecting the room with no stored row runs while any dialog is answered with OK, and
            ' the returned collection must be empty.
            Assert.Empty(PlugInHost.Answering(Sub() host.SelectElements(JobTests.NewRoom), DialogResult.OK))
            Assert.True(p.panFL.Visible)
            ' Each combo shows its first entry, the empty one none.
            Assert.All(p.TableLayoutPanel1.Controls.OfType(Of ComboBox)().Where(Function(c) c.Items.Count > 0), Sub(c) Assert.Equal(0, c.SelectedIndex))
            ' The cleared category has no entries, so it was left out of the check above and has
            ' no selection at all.
            Assert.Equal(-1, p.cbRadlastkategorie.SelectedIndex)
            ' The numeric fields, the date, the text and the crisis flag all start unset rather
            ' than holding a value of their own.
            Assert.False(p.nupDeckennutzlast.IsValueSet)
            Assert.False(p.dtpRaumzuordnung.Checked)
            Assert.Equal("", p.txtRaumzuordnung.Text)
            Assert.False(p.Krisenraum.Checked)
            Assert.Equal({"", "", ""}, {p.lblNutzwertVal.Text, p.lblSicherheitswertigkeitVal.Text, p.lblSicherheitswertigkeitkorrVal.Text})
            Assert.True(p.cmdZuw.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub WithoutAnyRightTheControlIsDisabledAndTitledSo()
        ' The delegate clears the rights before the plug-in comes up, so it loads disabled and its
        ' header title names the missing read rights.
        Using host As New PlugInHost(AddressOf LROOESecurityProvider.ClearRights)
            Dim p = host.PlugIn
            Assert.False(p.Enabled)
            Assert.Equal("DalviDex - Raumzusatzdaten (keine Leserechte)", p.panTop.Controls.OfType(Of ucHeader)().Single().Title)
            ' With no rights the export trigger is hidden as well as disabled.
            Assert.False(p.btnTriggerStatKennExport.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub WithoutTheDataSourceItSaysSoAndPublishesNothing()
        ' An empty project is made active, so the configured data source cannot be found.
        Using host As New PlugInHost(Sub() XMLProject.ActiveProject = New XMLProject())
            Dim p = host.PlugIn
            Assert.True(p.lblNoDataSource.Visible)
            Assert.False(p.lblNotSelected.Visible)
            ' Without the source no elements data provider is registered and nothing is published.
            Assert.Empty(p.PlugInManager.ElementsDataProviders)
            Assert.Empty(PlugInHost.Published())
        End Using
    End Sub

    <Fact>
    Public Sub AnUncheckedDateIsSavedAsNull()
        Using host As New PlugInHost()
            host.SelectElements(JobTests.StoredRoom)
            ' An unchecked picker must reach the table as DBNull, not as whatever date the picker
            ' still holds.
            host.PlugIn.dtpRaumzuordnung.Checked = False
            JobTests.Save(host.PlugIn, "Die Daten wurden erfolgreich zugewiesen!")
            Assert.Equal(DBNull.Value, JobTests.ZusatzRow(JobTests.StoredRoom)("Raumzuordnung"))
        End Using
    End Sub

    <Fact>
    Public Sub AFailedSaveSaysSo()
        Using host As New PlugInHost()
            host.SelectElements(JobTests.StoredRoom)
            ' Renaming the table makes the save fail, so the error message is the one expected.
            PlugInHost.Query("rename table talnetro.t_raum_zusatz to talnetro.t_raum_zusatz_weg")
            Try
                JobTests.Save(host.PlugIn, "Fehler bei der Zuweisung!")
            Finally
                ' The rename is undone in Finally so that later tests find the table even when the
                ' assertion fails.
                PlugInHost.Query("rename table talnetro.t_raum_zusatz_weg to talnetro.t_raum_zusatz")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub RoomsWithDifferingValuesShowTheDefault()
        Using host As New PlugInHost()
            Dim ds = XMLProject.ActiveProject.GetDataSource(ISHPlugIn.My.Settings.DataSource)
            Dim table = DBLayer.GetRaumdaten(ds, JobTests.StoredRoom)
            ' Merging the second room's rows into the first table gives UpdateCombos one table
            ' holding both rooms.
            table.Merge(DBLayer.GetRaumdaten(ds, JobTests.ReadOnlyRoom), True, MissingSchemaAction.Add)
            host.PlugIn.UpdateCombos(table)
            ' Both hold "ja"; the factors are 1.20 and 1.00.
            Assert.Equal("ja", host.PlugIn.cbBelegbar.SelectedValue)
            Assert.False(host.PlugIn.nupNutzwertfaktor.IsValueSet)
        End Using
    End Sub

    <Fact>
    Public Sub ADrawingWithNoRoomsPublishesNothing()
        ' The drawing holds only a WINDOW element and no ROOM, so loading it should publish
        ' nothing.
        Dim drawing As String = Path.GetTempFileName()
        File.WriteAllText(drawing, "<drawing><WINDOW rkvid=""100001-001-E01-F001"" /></drawing>")
        Try
            Using host As New PlugInHost(drawing:=drawing)
                Assert.Empty(PlugInHost.Published())
            End Using
        Finally
            ' The temporary file is deleted even when the host or the assertion throws.
            File.Delete(drawing)
        End Try
    End Sub
End Class
