' Loads extra room data for the rooms of a document and publishes it room by room through the
' plug-in manager. PublishAll collects floor ids from the document, queries
' talnetro.qrr_raumdaten_zusatz for rows whose rkv_id starts with one of them, and passes the rows
' to the list overload of PublishData. That overload turns each row into a dictionary of string
' properties using PropDefs, publishes it keyed by RKV_ID, and then sends one closing
' notification. Both steps need the constructor that takes a manager and a data source. Every
' exception is logged and swallowed.
Imports ISH
Imports ISH.PlugInLib
Imports ISH.BLL.Common
Imports ISH.XMLStructure
Imports ISH.XMLStructure.XMLDocument

Namespace Zusatzdaten
Public Class TalnetroZusatzDataProvider
    Implements IElementsDataProvider

    ''' <summary>
    ''' Category given to every published property.
    ''' </summary>
    Const DalviDexKat As String = "TalneTro Raumzusatz"

    ''' <summary>
    ''' Set only by the two-argument constructor; with the parameterless one it stays Nothing, so
    ''' publishing throws and the error is only logged.
    ''' </summary>
    Private ReadOnly m_PManager As PlugInLib.PlugInManager
    Private ReadOnly m_ds As ISH.XMLStructure.ISHDataSource
    Private ReadOnly m_Log As log4net.ILog = log4net.LogManager.GetLogger(GetType(TalnetroZusatzDataProvider))
    ''' <summary>
    ''' Each entry maps a property name to a column of talnetro.qrr_raumdaten_zusatz and a display
    ''' label; every column named here must exist in that result.
    ''' </summary>
    Private ReadOnly PropDefs As New List(Of PropDefinition) From {
        New PropDefinition("TalneTroBodenkonstruktion", "bodenkonstruktion", "Bodenkonstruktion"),
            New PropDefinition("TalneTroBelegbar", "belegbar", "Belegbar"),
            New PropDefinition("TalneTroDeckenart", "Deckenart", "Deckenart"),
            New PropDefinition("TalneTroDeckenkonstruktion", "Deckenkonstruktion", "Deckenkonstruktion"),
            New PropDefinition("TalneTroDeckennutzlast", "Deckennutzlast", "Deckennutzlast"),
            New PropDefinition("TalneTroMietzustand", "Mietzustand", "Mietzustand"),
            New PropDefinition("TalneTroNutzwertfaktor", "Nutzwertfaktor", "Nutzwertfaktor"),
            New PropDefinition("TalneTroSicherheitsklasseNr", "Sicherheitsklasse", "Sicherheitsklasse Nr"),
            New PropDefinition("TalneTroSicherheitsklasse", "Sicherheitsklasse_Display", "Sicherheitsklasse"),
            New PropDefinition("TalneTroSicherheitsklasseText", "Sicherheitsklasse_Text", "Sicherheitsklasse Text"),
            New PropDefinition("TalneTroSicherheitszone", "Sicherheitszone", "Sicherheitszone"),
            New PropDefinition("TalneTroSicherheitsfaktor", "Sicherheitsfaktor", "Sicherheitsfaktor"),
            New PropDefinition("TalneTroSicherheitskorrekturfaktor", "Sicherheitskorrekturfaktor",
                               "Sicherheitskorrekturfaktor"),
            New PropDefinition("TalneTroZoneLang", "Zone_Lang", "ZoneLang"),
            New PropDefinition("TalneTroEinzelraumanspruch", "Einzelraumanspruch", "Einzelraumanspruch"),
            New PropDefinition("TalneTroNutzwert", "Raumnutzwert", "Raumnutzwert"),
            New PropDefinition("TalneTroSicherheitswertigkeit", "Sicherheitswertigkeit", "Sicherheitswertigkeit"),
            New PropDefinition("TalneTroSicherheitswertigkeitKorr", "SicherheitswertigkeitKorrigiert",
                               "Sicherheitswertigkeit Korrigiert"),
            New PropDefinition("TalneTroZone", "Zone", "Zone"),
            New PropDefinition("APBerechnet", "APBerechnet", "AP Berechnet"),
            New PropDefinition("RZRadlastwert", "RZRadlastwert", "RZRadlastwert"),
            New PropDefinition("RZRadlastkategorie", "RZRadlastkategorie", "RZRadlastkategorie"),
            New PropDefinition("Raumzuordnung", "Raumzuordnung", "Raumzuordnung bis"),
            New PropDefinition("RaumzuordnungBemerkung", "RaumzuordnungBemerkung", "Raumzuordnung Bemerkung"),
            New PropDefinition("RaumzuordnungErreicht", "RaumzuordnungErreicht", "Raumzuordnung Erreicht"),
            New PropDefinition("Krisenraum", "Krisenraum", "Krisenraum")
        }

    ''' <summary>
    ''' A value type, so the lambda in PublishData reads each entry as a copy.
    ''' </summary>
    Private Structure PropDefinition

        Public name As String
        Public columnname As String
        Public displayname As String

        Public Sub New(name As String, columnname As String, displayname As String)
            Me.name = name
            Me.columnname = columnname
            Me.displayname = displayname
        End Sub

    End Structure

    Public Sub New()
    End Sub

    Public Sub New(ByVal PManager As PlugInLib.PlugInManager, ByVal ds As XMLStructure.ISHDataSource)

        m_PManager = PManager
        m_ds = ds

    End Sub

#Region "IElementsDataProvider Members"
    ''' <summary>
    ''' Same string that PublishData passes as the provider name to PublishInformation.
    ''' </summary>
    Public ReadOnly Property Name() As String Implements XMLStructure.IElementsDataProvider.Name

        Get
            Return "DalviDexData"
        End Get

    End Property

    Public ReadOnly Property ProvidedName() As String Implements XMLStructure.IElementsDataProvider.ProvidedName
        Get
            Return "TALNETRO_Raumauswahl"
        End Get
    End Property

    Public ReadOnly Property ProvidedName2() As String Implements IElementsDataProvider.ProvidedName2
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property ProvidedName3() As String Implements IElementsDataProvider.ProvidedName3
        Get
            Return String.Empty
        End Get
    End Property

    ''' <summary>
    ''' No Return statement is reached, so the result is always the Integer default 0.
    ''' </summary>
    Public Function PublishAll(ByVal Doc As XMLDoc) As Integer Implements XMLStructure.IElementsDataProvider.PublishAll

        Try

            Dim floorIds() As String = ObjectKeyProvider.GetFloorIds_FromROOMs_Arr(Doc)

            m_Log.Debug($"DalviDexDataDataProvider - Doc: {Doc.XMLPath}")

            ' When no floor ids come back, nothing is queried or published, not even the closing
            ' notification.
            If (floorIds IsNot Nothing) Then

                Dim filteredFloorIDs As New List(Of String)

                For Each floorId As String In floorIds

                    ' The policy is only written to the debug log; every floor id is added
                    ' whatever it contains.
                    Dim policy As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicyProjectDependend("TALNETRO_Raumauswahl", floorId)
                    m_Log.Debug($"DalviDexDataDataProvider - Doc Policy: {policy.ToString}")

                    filteredFloorIDs.Add(floorId)

                Next

                If (filteredFloorIDs.Count > 0) Then
                    ' Builds a SQL IN list by hand: each id is wrapped in single quotes and inner
                    ' quotes are doubled, so the ids A and B'C become 'A','B''C'. The list is
                    ' built from floorIds, and the query matches it against the first 14
                    ' characters of rkv_id.
                    Dim filter As String = String.Join(",", floorIds.[Select](Function(gesID) String.Format("'{0}'", Replace(gesID, "'", "''"))))

                    'hier das Datenset holen
                    Dim dataTable As DataTable = m_ds.RunQuery(
                        String.Format("select * from {0} where left(rkv_id ,14) in ({1})", "talnetro.qrr_raumdaten_zusatz",
                                      filter))

                    ' DataTable.Select() with no arguments returns every row as a DataRow array,
                    ' which is an IList, so the list overload below is the one that runs.
                    PublishData(dataTable.Select())
                End If
            End If
        Catch ex As Exception
            LogHandler.LogError(GetType(TalnetroZusatzDataProvider), "Fehler beim publizieren der Daten im TalneTro-Raumzusatmanagement.",
                                ex)
        End Try
    End Function

    ''' <summary>
    ''' Empty body, so it returns 0 and publishes nothing.
    ''' </summary>
    Function PublishData(ByVal Doc As XMLDoc) As Integer Implements XMLStructure.IElementsDataProvider.PublishData


    End Function

    ''' <summary>
    ''' Hier die Daten bekommen
    ''' </summary>
    ''' <param name="data"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function PublishData(ByVal data As System.Collections.IList) As Integer Implements IElementsDataProvider.PublishData

        Try


            Dim rkvid As String
            Dim Props As Dictionary(Of String, PropertyValue)
            Dim prop As PropertyValue
            ' Every item must be a DataRow with an RKV_ID column. A failing cast or a missing
            ' column jumps to the Catch, and all later rows go unpublished.
            For Each dr As DataRow In data
                rkvid = dr("RKV_ID").ToString
                Props = New Dictionary(Of String, PropertyValue)

                ' Produces one PropertyValue per PropDefs entry, in list order. ToString turns
                ' DBNull into an empty string, and every value is typed as String.
                For Each prop In PropDefs.Select(Function(propdef)
                    Return New PropertyValue(propdef.name,
                                             dr.Item(propdef.columnname).ToString,
                                             propdef.displayname,
                                             DalviDexKat, "", GetType(String).FullName)

                                             End Function)
                    ' Add throws on a duplicate key; the names in PropDefs are all distinct, so
                    ' each row fills exactly one entry per definition.
                    Props.Add(prop.Name, prop)
                Next
                ' Sends one message per row to the LROOEDataCollector target, keyed by that row's
                ' RKV_ID string.
                m_PManager.PublishInformation("ISHPlugIn.LROOEDataCollector", "DalviDexData", rkvid, Props)

            Next
            ' Sent once after the loop, even when there were zero rows. It carries no key or data
            ' and is skipped if any row failed.
            m_PManager.PublishInformation("Eigenschaftenfärbung", "DalviDexData", Nothing, Nothing)

        Catch ex As Exception
            LogHandler.LogError(GetType(TalnetroZusatzDataProvider), "Fehler beim publizieren der Daten im TalneTro-Raumzusatmanagement.",
                                ex)
        End Try


    End Function

    ''' <summary>
    ''' Returns Nothing; SupportsQuery reports False for the same reason.
    ''' </summary>
    Function QueryData(ByVal Doc As XMLDoc) As Object Implements XMLStructure.IElementsDataProvider.QueryData

    End Function

    ''' <summary>
    ''' False even though PublishAll itself calls the list-based PublishData internally.
    ''' </summary>
    Public ReadOnly Property SupportsPublishDataByData() As Boolean Implements XMLStructure.IElementsDataProvider.SupportsPublishDataByData
        Get
            Return False
        End Get
    End Property


    ''' <summary>
    ''' True, although the document-based PublishData does nothing.
    ''' </summary>
    Public ReadOnly Property SupportsPublishDataByDoc() As Boolean Implements XMLStructure.IElementsDataProvider.SupportsPublishDataByDoc
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property SupportsPulishAll() As Boolean Implements XMLStructure.IElementsDataProvider.SupportsPulishAll
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Grundsätzlich unterstützen wir kein Query
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property SupportsQuery() As Boolean Implements XMLStructure.IElementsDataProvider.SupportsQuery
        Get
            Return False
        End Get
    End Property

#End Region

End Class

End Namespace
