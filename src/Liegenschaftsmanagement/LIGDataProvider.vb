' Publishes property-management values for the graphic objects of an XML document as dictionaries
' of named property values through the plug-in manager. PublishAll first builds a cached map from
' Liegenschaft, Objekt and Geschoss keys to names. For every object with an RKV id, it publishes
' the names matching the hyphen-separated prefixes of that id. For objects with GewerkID 206, it
' also finds the parcel row by the node's KG and GNR values and publishes the liegid,
' Wirtschaftskoerper and one group of values per use section. A final empty publication follows
' the loop.
Imports TORTERIO
Imports TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects
Imports TORTERIO.PlugInLib
Imports TORTERIO.XMLStructure

Namespace Liegenschaftsmanagement

''' <summary>
''' Instances made with the parameterless constructor have no data source, so the queries in
''' PublishAll fail and the exception is only logged.
''' </summary>
Public Class LIGDataProvider
    Implements TORTERIO.XMLStructure.IElementsDataProvider
    Private m_ds As TORTERIO.XMLStructure.TORTERIODataSource
    ''' <summary>
    ''' Maps keys of three depths to display names: liegid to name_clean, rkv_id to obj_name_clean
    ''' and rkv_key to the Geschoss name. It is filled on the first PublishAll and never rebuilt. On
    ''' a duplicate key the first row wins, and Liegenschaft rows are added before objects, objects
    ''' before Geschosse.
    ''' </summary>
    Private m_NameList As Dictionary(Of String, String)

    Public Sub New()
        MyBase.New
        LogHandler.LogDebug(GetType(LIGDataProvider), "LIGDataProvider: Initialisiert")
    End Sub
    Public Sub New(ByVal ds As TORTERIODataSource)
        MyBase.New
        Me.m_ds = ds
        LogHandler.LogDebug(GetType(LIGDataProvider), "LIGDataProvider: Initialisiert")
    End Sub

#Region "IDataProvider implementation"

    ''' <summary>
    ''' The same string is used as the information name when PublishAll publishes the per-object
    ''' names.
    ''' </summary>
    Public ReadOnly Property Name() As String Implements IElementsDataProvider.Name
        Get
            Return "LIGManData"
        End Get
    End Property

    Public ReadOnly Property ProvidedName() As String Implements TORTERIO.XMLStructure.IElementsDataProvider.ProvidedName
        Get
            Return "Liegenschaftsmanagement"
        End Get
    End Property

    Public ReadOnly Property ProvidedName2() As String Implements TORTERIO.XMLStructure.IElementsDataProvider.ProvidedName2
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property ProvidedName3() As String Implements TORTERIO.XMLStructure.IElementsDataProvider.ProvidedName3
        Get
            Return String.Empty
        End Get
    End Property

    ''' <summary>
    ''' The function never assigns a return value, so it yields 0. Any exception is caught and
    ''' logged, so a failure part way skips the remaining objects and the final publication without
    ''' reaching the caller.
    ''' </summary>
    Public Function PublishAll(ByVal Doc As TORTERIO.XMLStructure.XMLDocument.XMLDoc) As Integer Implements IElementsDataProvider.PublishAll
        Try
            Dim splitChar = "-"c
            Dim ldDict As Dictionary(Of String, PropertyValue)
            Dim grstDict As Dictionary(Of String, PropertyValue)
            Dim propValue As PropertyValue
            Dim cKeyName As String
            Dim domainName As Object
            Dim objLand As Dictionary(Of String, DataRow)

            Dim dtAbschn As DataTable
            ' The three list queries run only while the map is still Nothing, that is, once per
            ' instance.
            If m_NameList Is Nothing Then
                Dim dtLieg = TORTERIO.BLL.FMLiegenschaftsLayer.SelectLiegList(Me.m_ds, True, Nothing)
                Dim dtObjekt = TORTERIO.BLL.FMObjektLayer.SelectObjektList(Me.m_ds, True, True, String.Empty, Nothing)
                Dim dtGeschoss = TORTERIO.BLL.FMObjektLayer.SelectGeschossNameList(Me.m_ds)

                m_NameList = New Dictionary(Of String, String)()
                For Each rowLieg As DataRow In dtLieg.Rows
                    If Not m_NameList.ContainsKey(CType(rowLieg("liegid"), String)) Then m_NameList.Add(CType(rowLieg("liegid"), String), CType(rowLieg("name_clean"), String))
                Next
                For Each rowObj As DataRow In dtObjekt.Rows
                    Dim objID = CType(rowObj("rkv_id"), String)
                    If Not m_NameList.ContainsKey(objID) Then m_NameList.Add(objID, CType(rowObj("obj_name_clean"), String))
                Next

                For Each rowGss As DataRow In dtGeschoss.Rows
                    If Not m_NameList.ContainsKey(CType(rowGss("rkv_key"), String)) Then
                        m_NameList.Add(CType(rowGss("rkv_key"), String), CType(rowGss("name"), String))
                    End If
                Next
            End If

            'Attribute holen
            Dim fieldPropertyTypeName = GetType(System.String).FullName
            Dim attrCapLieg As String = "Objekteigenschaften"

            Dim cIDString As String
            ' Keyed by KGNR and GstNr joined with a hyphen, for example KGNR 123 and GstNr 45 give
            ' "123-45"; the same form is later built from each node's KG and GNR fields.
            objLand = New Dictionary(Of String, DataRow)
            'Da in der LDB ein Alleinstellungsmerkmal wie z.B. die Grundstücksnummer fehlt, können zum Auffinden nur KG und GNr dienen
            If (From tBase As TORTERIOGBase In Doc.GraphDoc.GraphObjects Where tBase.GewerkID = 206).Count > 0 Then
                'Da das GEOlfa derzeit nicht OBJ-ID oder ID bereitstellt, dient die Kombination von KG und GNr als Kennzeichnung
                Dim strSQLlandWalk = ""
                strSQLlandWalk += "select grst.*,lieg.Wirtschaftskoerper" & vbCrLf
                strSQLlandWalk += ",stueck.ANMERKUNG" & vbCrLf
                strSQLlandWalk += " from T_LIEG_ZUW_GRST grst" & vbCrLf
                strSQLlandWalk += "left join T_LIEGENSCHAFT lieg on grst.liegid = lieg.liegid" & vbCrLf
                strSQLlandWalk += "left join LDB_TBLGrundstueck stueck on stueck.KGNR = grst.KGNR and stueck.GSTNR = grst.GSTNR" & vbCrLf

                Dim dtLandWalk = m_ds.RunQuery(strSQLlandWalk)

                For Each rowLand As DataRow In dtLandWalk.Rows
                    ' Only the first row per KGNR-GstNr pair is kept, so a parcel that joins to
                    ' several rows publishes the liegid and Wirtschaftskoerper of just one.
                    If Not objLand.ContainsKey(CType(rowLand("KGNR") & "-" & rowLand("GstNr"), String)) Then
                        objLand.Add(CType(rowLand("KGNR") & "-" & rowLand("GstNr"), String), rowLand)

                    End If

                Next
                Dim strSQLAbschn = ""
                ' Returns the use sections of all parcels; each one is matched to a parcel later,
                ' per object, by comparing kgnr and gstnr.
                strSQLAbschn += "select ab.ABSCHNNR,ab.eznr,ab.FLAECHE, art.BENUETZARTBEZ,ab.gstnr,ab.kgnr,ab.hauptwidmung,ab.Unterwidmung,Grund.ANMERKUNG,nutz.NUBEZ " & vbCrLf
                strSQLAbschn += "from LDB_TBLBenuetzAbschn ab" & vbCrLf
                strSQLAbschn += "left join LDB_TBLBenuetzArt art on art.BENUETZARTNR = ab.BENUETZARTNR" & vbCrLf
                strSQLAbschn += "left join LDB_TBLNutzung nutz on nutz.NUNR = ab.NUNR" & vbCrLf
                strSQLAbschn += "left join LDB_TBLGrundstueck grund on grund.KGNR = ab.KGNR and grund.GSTNR = ab.GSTNR" & vbCrLf


                dtAbschn = m_ds.RunQuery(strSQLAbschn)

            End If
            ' Each object is handled by two independent checks, the RKV name lookup and the
            ' GewerkID 206 parcel data, and one object can trigger both.
            For Each tBase As TORTERIOGBase In CType(Doc.GraphDoc.GraphObjects, ArrayList)
                If tBase.RKVId <> String.Empty Then
                    'Einzelne Elemente
                    ldDict = New Dictionary(Of String, PropertyValue)
                    ' The id's prefixes are looked up with growing depth: for "12-3-1" the keys
                    ' tried are "12", "12-3" and "12-3-1", giving the Liegenschaft, Objekt and
                    ' Geschoss name. Split returns at least one element, so the first check always
                    ' passes for a non-empty id.
                    Dim RKVIds() As String = tBase.RKVId.Split(splitChar)

                    If RKVIds.Length > 0 Then
                        cIDString = RKVIds(0)
                        If m_NameList.ContainsKey(cIDString) Then
                            cKeyName = "LIG_LiegName"
                            domainName = m_NameList(cIDString)

                            propValue = New PropertyValue(cKeyName, domainName, "Liegenschaftsname", attrCapLieg, String.Empty, fieldPropertyTypeName)
                            ldDict.Add(propValue.Name, propValue)
                        End If
                    End If

                    ' Parts beyond the third are ignored, and a prefix missing from the map simply
                    ' leaves that name out.
                    If RKVIds.Length > 1 Then
                        cIDString = RKVIds(0) & "-" & RKVIds(1)
                        If m_NameList.ContainsKey(cIDString) Then
                            cKeyName = "LIG_ObjName"
                            domainName = m_NameList(cIDString)

                            propValue = New PropertyValue(cKeyName, domainName, "Objektname", attrCapLieg, String.Empty, fieldPropertyTypeName)
                            ldDict.Add(propValue.Name, propValue)
                        End If
                    End If

                    If RKVIds.Length > 2 Then
                        cIDString = RKVIds(0) & "-" & RKVIds(1) & "-" & RKVIds(2)
                        If m_NameList.ContainsKey(cIDString) Then
                            cKeyName = "LIG_GesName"
                            domainName = m_NameList(cIDString)

                            propValue = New PropertyValue(cKeyName, domainName, "Geschossname", attrCapLieg, String.Empty, fieldPropertyTypeName)
                            ldDict.Add(propValue.Name, propValue)
                        End If
                    End If

                    ' The dictionary is published under the full RKV id even when no prefix
                    ' matched and it is empty.
                    PlugInManager.Instance.PublishInformation("GarlaRen.DRARALIODataCollector", "LIGManData", tBase.RKVId, ldDict)

                End If
                If tBase.GewerkID = 206 Then

                    Dim cGraphNode As TORTERIOGraphNode = tBase.AttachedObjects

                    ' Objects without an attached node, or whose node lacks either the KG or the
                    ' GNR field, get no parcel data.
                    If Not cGraphNode Is Nothing AndAlso cGraphNode.ThemeFieldValColl.ContainsKey("KG") AndAlso cGraphNode.ThemeFieldValColl.ContainsKey("GNR") Then
                        Dim KGString As String = cGraphNode.ThemeFieldValColl("KG")
                        Dim GNRString As String = cGraphNode.ThemeFieldValColl("GNR")
                        If objLand.ContainsKey(KGString & "-" & GNRString) Then
                            Dim dr As DataRow = objLand(KGString & "-" & GNRString)
                            grstDict = New Dictionary(Of String, PropertyValue)
                            cKeyName = "LIG_GRST_LIEGID"
                            domainName = dr("Liegid")

                            propValue = New PropertyValue(cKeyName, domainName, "LIEGID", "Liegenschaftsinformation", String.Empty, fieldPropertyTypeName)
                            grstDict.Add(propValue.Name, propValue)
                            cKeyName = "LIG_GRST_Wirtschaftskoerper"
                            domainName = dr("wirtschaftskoerper")

                            propValue = New PropertyValue(cKeyName, domainName, "Wirtschaftskörper", "Liegenschaftsinformation", String.Empty, fieldPropertyTypeName)
                            grstDict.Add(propValue.Name, propValue)

                            ' Numbering counts only the rows matching this parcel, starting at 1.
                            ' The first match gives the keys ending in 1 with the group "Abschnitt
                            ' 1", the second those ending in 2. The suffix keeps the dictionary
                            ' keys unique across sections.
                            Dim Abschn As Integer = 1
                            ' The whole section table is scanned for every 206 object, so the work
                            ' grows with objects times sections.
                            For Each drAbs As DataRow In dtAbschn.Rows
                                If drAbs("kgnr") = KGString AndAlso drAbs("gstnr") = GNRString Then
                                    cKeyName = "LIG_GRST_Abschnitt" & Abschn
                                    domainName = drAbs("abschnnr")

                                    propValue = New PropertyValue(cKeyName, domainName, "Abschnittnr.", "Abschnitt " & Abschn, String.Empty, fieldPropertyTypeName)
                                    grstDict.Add(propValue.Name, propValue)
                                    cKeyName = "LIG_GRST_Flaeche" & Abschn
                                    domainName = drAbs("flaeche")

                                    propValue = New PropertyValue(cKeyName, domainName, "Fläche", "Abschnitt " & Abschn, String.Empty, fieldPropertyTypeName)
                                    grstDict.Add(propValue.Name, propValue)
                                    cKeyName = "LIG_GRST_Vermietet" & Abschn
                                    domainName = drAbs("benuetzartbez")

                                    propValue = New PropertyValue(cKeyName, domainName, "Art", "Abschnitt " & Abschn, String.Empty, fieldPropertyTypeName)
                                    grstDict.Add(propValue.Name, propValue)
                                    cKeyName = "LIG_GRST_Haupt" & Abschn
                                    domainName = drAbs("Hauptwidmung")

                                    propValue = New PropertyValue(cKeyName, domainName, "Hauptwidmung", "Abschnitt " & Abschn, String.Empty, fieldPropertyTypeName)
                                    grstDict.Add(propValue.Name, propValue)
                                    cKeyName = "LIG_GRST_Unter" & Abschn
                                    domainName = drAbs("Unterwidmung")

                                    propValue = New PropertyValue(cKeyName, domainName, "Unterwidmung", "Abschnitt " & Abschn, String.Empty, fieldPropertyTypeName)
                                    grstDict.Add(propValue.Name, propValue)
                                    cKeyName = "LIG_GRST_Anmerkung" & Abschn
                                    domainName = drAbs("Anmerkung")

                                    propValue = New PropertyValue(cKeyName, domainName, "Anmerkung", "Abschnitt " & Abschn, String.Empty, fieldPropertyTypeName)
                                    grstDict.Add(propValue.Name, propValue)
                                    cKeyName = "LIG_GRST_Nutzung" & Abschn
                                    domainName = drAbs("Nubez")

                                    propValue = New PropertyValue(cKeyName, domainName, "Nutzung", "Abschnitt " & Abschn, String.Empty, fieldPropertyTypeName)
                                    grstDict.Add(propValue.Name, propValue)
                                    Abschn = Abschn + 1
                                End If
                            Next

                            ' Parcel data is keyed by the object's Name, not its RKV id, and uses
                            ' its own information name, so it never overwrites the per-id
                            ' publication.
                            PlugInManager.Instance.PublishInformation("GarlaRen.DRARALIODataCollector", "LIGManDataGRST", tBase.Name, grstDict)


                        End If
                    End If
                End If
            Next

            ' Sent once after the loop, with no id and no data, and only if every object was
            ' processed without an exception.
            PlugInManager.Instance.PublishInformation("Eigenschaftenfärbung", "LIGManData", Nothing, Nothing)
        Catch ex As Exception
            LogHandler.LogError(GetType(LIGDataProvider), "LIGDataProvider", ex)
        End Try
    End Function

    Public Function PublishData(ByVal Doc As TORTERIO.XMLStructure.XMLDocument.XMLDoc) As Integer Implements IElementsDataProvider.PublishData

    End Function

    Public Function PublishData(ByVal data As System.Collections.IList) As Integer Implements TORTERIO.XMLStructure.IElementsDataProvider.PublishData

    End Function

    Public Function QueryData(ByVal Doc As TORTERIO.XMLStructure.XMLDocument.XMLDoc) As Object Implements TORTERIO.XMLStructure.IElementsDataProvider.QueryData

    End Function

    ''' <summary>
    ''' Whole-document publishing and per-document publishing are reported as supported; publishing
    ''' from a data list and querying are not.
    ''' </summary>
    Public ReadOnly Property SupportsPublishDataByData() As Boolean Implements TORTERIO.XMLStructure.IElementsDataProvider.SupportsPublishDataByData
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property SupportsPublishDataByDoc() As Boolean Implements IElementsDataProvider.SupportsPublishDataByDoc
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property SupportsPulishAll() As Boolean Implements IElementsDataProvider.SupportsPulishAll
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property SupportsQuery() As Boolean Implements TORTERIO.XMLStructure.IElementsDataProvider.SupportsQuery
        Get
            Return False
        End Get
    End Property

#End Region
End Class
End Namespace
