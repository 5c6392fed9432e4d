' Loads the data shown on the tabs of the property editor: the object-type and owner lookup lists,
' the responsible persons per object, plan files from disk and from the drawing table, secondary
' addresses and land-register parcels. Each loader catches its own exceptions and reports them in
' a message box or through LogHandler, so a failing loader does not stop the caller from running
' the next one. OpenLookUpData opens and closes the data source connection around its queries, and
' OpenPlanData does the same only around its drawing query. GetObjekttypen and GetEigentuemer only
' build SQL text, which OpenLookUpData runs, and AddControlParsers rebuilds the map from control
' names to parsers.
Imports System.IO
Imports TORTERIO
Imports TORTERIO.BLL
Imports com = TORTERIO.PlugInLib.Common
Imports TORTERIO.PlugInLib
Imports System.Data
#If Not OLDXML = 1 Then
Imports TORTERIO.XMLStructure
Imports TORTERIO.XMLStructure.XMLDefinitionsAndStructures
#End If

Partial Public Class LiegBearbeitung
    Inherits System.Windows.Forms.UserControl

#Region "Open Data"
    ''' <summary>
    ''' Binds both lookup combo boxes and then loads the parcel data through ReadGBData, all on one
    ''' open connection; nothing happens when m_DataSource is Nothing.
    ''' </summary>
    Private Sub OpenLookUpData()
        Try
            If Not m_DataSource Is Nothing Then
                m_DataSource.OpenConnection()
                Try
                    ' Change tracking is off while the lists are bound. It is reset after the last
                    ' step, or in the handler below when a step fails.
                    m_ChangeTrackingDisabled = True
                    ' Add and Edit run the same query here; any other mode leaves the DataSource
                    ' unchanged but still sets ValueMember below.
                    If m_LiegMode = ModeEnum.Add Then
                        cmbObjTyp.DataSource = m_DataSource.RunQuery(LiegBearbeitung.GetObjekttypen)
                    ElseIf m_LiegMode = ModeEnum.Edit Then
                        cmbObjTyp.DataSource = m_DataSource.RunQuery(LiegBearbeitung.GetObjekttypen)
                    End If
                    cmbObjTyp.ValueMember = "Objekttyp"
                    cmbObjTyp.SelectionLength = 0

                    ' Add passes False, which hides owners whose upper-cased name is AUFGELASSEN;
                    ' Edit passes True, so a record that already has that owner still finds it in
                    ' the list.
                    If m_LiegMode = ModeEnum.Add Then
                        cmbEigVerhaeltnisse.DataSource = m_DataSource.RunQuery(GetEigentuemer(False))
                    ElseIf m_LiegMode = ModeEnum.Edit Then
                        cmbEigVerhaeltnisse.DataSource = m_DataSource.RunQuery(GetEigentuemer(True))
                    End If
                    cmbEigVerhaeltnisse.ValueMember = "Eigentuemer"
                    cmbEigVerhaeltnisse.SelectionLength = 0

                    ' ReadGBData gets a new command from the connection opened above, so it must
                    ' run before the connection is closed.
                    ReadGBData(m_DataSource.Connection.CreateCommand)
                    m_ChangeTrackingDisabled = False
                Catch ex As Exception
                    m_ChangeTrackingDisabled = False
                    MsgBox("Fehler beim Laden der Lookupdaten!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler...")
                End Try
                ' Placed after the inner Try so the connection is closed both on success and after
                ' a failure that was already reported.
                m_DataSource.CloseConnection()
            End If
        Catch ex As Exception
            ' Reached when OpenConnection itself or the final close fails; CloseConnection is
            ' called here even though the open may not have succeeded.
            m_DataSource.CloseConnection()
            MsgBox("Fehler beim Laden der Lookupdaten!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler...")
        End Try
    End Sub
    'Allgemeine Tabs

    Private Sub OpenObjData(ByVal tCmd As IDbCommand)
        ' Fills lstObjMan with eight fixed role rows in three groups and one column per object of
        ' the property, so each cell holds the names for one role on one object; tCmd is only used
        ' for its connection, and a property without objects gets a cleared list.
        Try

            Dim dtObj = BLL.FMLiegenschaftsLayer.GetObjekteByLiegId(m_DataSource, m_LiegId)
            If dtObj.Rows.Count > 0 Then
                'Create ListView Items for columns dynamically
                Dim lgMan = New ListViewGroup("ObjMan", "Objektbetreuung")
                lstObjMan.Groups.Add(lgMan)
                Dim lgBrand = New ListViewGroup("Brand", "Brandschutz")
                lstObjMan.Groups.Add(lgBrand)
                Dim lgBau = New ListViewGroup("Bau", "Baubetreuung")
                lstObjMan.Groups.Add(lgBau)
                Dim item1 = lstObjMan.Items.Add("Objektmanagement Intern")
                item1.Group = lgMan
                Dim item2 = lstObjMan.Items.Add("Objektmanagement Extern")
                item2.Group = lgMan
                Dim item3 = lstObjMan.Items.Add("Objektbetreuung Intern")
                item3.Group = lgMan
                Dim item4 = lstObjMan.Items.Add("Objektbetreuung Extern")
                item4.Group = lgMan

                Dim itemB5 = lstObjMan.Items.Add("Brandschutzbeauftragter")
                itemB5.Group = lgBrand
                Dim itemB6 = lstObjMan.Items.Add("Vertretung")
                itemB6.Group = lgBrand

                Dim itemB7 = lstObjMan.Items.Add("Hochbau")
                itemB7.Group = lgBau
                Dim itemB8 = lstObjMan.Items.Add("Haustechnik")
                itemB8.Group = lgBau
                ' One column is added per object, and each row item gets one subitem per object.
                ' An object without a detail row adds a column with empty subitems.
                For Each dr As DataRow In dtObj.Rows
                    lstObjMan.Columns.Add("Objekt " & dr.Item("objid"), 200)
                    Dim dt = BLL.FMLiegenschaftsLayer.GetObjekteByLiegIUndObjektId(m_DataSource, m_LiegId, CStr(dr.Item("objid")))
                    If dt.Rows.Count > 0 Then
                        Dim drobj = dt.Rows(0)
                        ' Each role value is passed through PNRs2Names with its own new command
                        ' from the same connection; adding item2 before item1 does not matter
                        ' because each item keeps its own subitem list.
                        item2.SubItems.Add(PNRs2Names(drobj.Item("MANAGEMENT_EXT").ToString(), tCmd.Connection.CreateCommand))
                        item1.SubItems.Add(PNRs2Names(drobj.Item("MANAGEMENT_INT").ToString(), tCmd.Connection.CreateCommand))
                        item3.SubItems.Add(PNRs2Names(drobj.Item("BETREUUNG_INT").ToString(), tCmd.Connection.CreateCommand))
                        item4.SubItems.Add(PNRs2Names(drobj.Item("BETREUUNG_EXT").ToString(), tCmd.Connection.CreateCommand))
                        itemB5.SubItems.Add(PNRs2Names(drobj.Item("BRAND_BEAUF").ToString(), tCmd.Connection.CreateCommand))
                        itemB6.SubItems.Add(PNRs2Names(drobj.Item("BRAND_VERTRET").ToString(), tCmd.Connection.CreateCommand))
                        itemB7.SubItems.Add(PNRs2Names(drobj.Item("BETR_HOCHBAU").ToString(), tCmd.Connection.CreateCommand))
                        itemB8.SubItems.Add(PNRs2Names(drobj.Item("BETR_HAUSTECH").ToString(), tCmd.Connection.CreateCommand))
                    Else
                        item1.SubItems.Add("")
                        item2.SubItems.Add("")
                        item3.SubItems.Add("")
                        item4.SubItems.Add("")
                        itemB5.SubItems.Add("")
                        itemB6.SubItems.Add("")
                        itemB7.SubItems.Add("")
                        itemB8.SubItems.Add("")
                    End If
                    dt.Dispose()
                Next
                dtObj.Dispose()
            Else
                lstObjMan.Clear()
            End If
        Catch ex As Exception
            MsgBox("Fehler beim Laden der Objektspezifischen Daten!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler...")
        End Try
    End Sub

    '
    'Plandokumente öffnen
    '
    Private Sub OpenPlanData()
        ' Finds a base path through m_PManager, lists the plan files of each plan group that has
        ' extensions, then adds the drawing records to the scan group; a
        ' DirectoryNotFoundException or UnauthorizedAccessException anywhere ends loading
        ' silently, other errors show a message.
        Try
            Dim p = String.Empty
            p = CStr(m_PManager.QueryInformation(m_LiegId, "FMS Baum", "LIGMan"))
            ' The fallback keys have the form "<LiegId>-<objID>", and the first object that
            ' returns a path wins.
            If p Is Nothing Then
                'Fallback: try the objects of the property one after another
                Dim dt = TORTERIO.BLL.FMObjektLayer.GetAlleObjekteZuEinerLiegenschaft(m_DataSource, m_LiegId)
                For Each row As DataRow In dt.Rows
                    p = CStr(m_PManager.QueryInformation(m_LiegId & "-" & row.Item("objID"), "FMS Baum", "LIGMan"))
                    If Not p Is Nothing Then
                        Exit For
                    End If
                Next
            End If

            If p Is Nothing Then
                lbFehlerPlan.Visible = True
                lbFehlerPlan.Text = "Stammpfad für das Laden des Planverzeichnis konnte nicht gefunden werden."
                lstPlanDir.Visible = False
            Else
                ' Keeps only the folder part including the trailing separator; for example
                ' "X\Y\plan.dwg" becomes "X\Y\", and a path without a separator becomes an empty
                ' string, which then fails Directory.Exists.
                p = p.Substring(0, InStrRev(p, Path.DirectorySeparatorChar))
                Dim liegFolder() As String = Nothing
                If Directory.Exists(p) Then
                    ' Only folders directly below the base path named "<LiegId>_" plus anything
                    ' are found, and only the first match is used.
                    liegFolder = Directory.GetDirectories(p, m_LiegId & "_*", SearchOption.TopDirectoryOnly)
                End If
                If Not liegFolder Is Nothing AndAlso liegFolder.Length > 0 Then
                    ' The drawing root folder name comes from PropertyService, with "PLANARCHIV"
                    ' when the setting is absent.
                    Dim searchPath = System.IO.Path.Combine(liegFolder(0), PropertyService.[Get](Of String)("RKVView.Liegenschaftsmanagement.DrawingRootFolder", "PLANARCHIV"))
                    For Each plangroup As LiegtMgmt.PlanGroup In m_plangroups
                        ' A plan group with an empty Ext gets no ListView group in this loop.
                        If plangroup.Ext <> String.Empty Then
                            Dim lvgroup = lstPlanDir.Groups.Add(plangroup.GrpName, plangroup.GrpName)

                            Dim scanPath = System.IO.Path.Combine(searchPath, plangroup.DirName)
                            Dim di As New DirectoryInfo(scanPath)
                            If Directory.Exists(di.FullName) Then
                                ' Access denied on one group folder skips only that group, and the
                                ' remaining groups are still listed.
                                Try
                                Dim elements() As FileInfo = Nothing
                                ' Ext holds semicolon-separated patterns such as "*.pdf;*.dwg";
                                ' each batch is appended by growing the array and copying the
                                ' batch into its tail, so 3 pdf files and then 2 dwg files give an
                                ' array of 5 with the dwg files copied from index 3.
                                For Each ext In plangroup.Ext.Split(";"c)
                                    Dim currentElement() As FileInfo = di.GetFiles(ext)
                                    If elements Is Nothing Then
                                        elements = currentElement
                                    Else
                                        Array.Resize(Of FileInfo)(elements, elements.Length + currentElement.Length)
                                        currentElement.CopyTo(elements, elements.Length - currentElement.Length)
                                    End If
                                Next

                                For Each dr In elements
                                    Dim n = System.IO.Path.GetFileNameWithoutExtension(dr.FullName)
                                    ' Key and text are the file name without extension, which the
                                    ' drawing loop below uses to match records against files
                                    ' already listed; Tag keeps the full path.
                                    Dim lvItem = lstPlanDir.Items.Add(n, n, "")
                                    lvItem.SubItems.Add(Format(dr.LastWriteTime, "dd.MM.yyyy HH:mm"))
                                    lvItem.Group = lvgroup
                                    lvItem.Tag = dr.FullName
                                Next
                                Catch uaex As UnauthorizedAccessException
                                    'skip only this group
                                End Try

                            End If
                        End If
                    Next
                End If

                'work through all groups unless we find one with Scan in the name - we want to show the scans all the time...
                'Scanordner anzeigen
                Dim scangroup As LiegtMgmt.PlanGroup = Nothing
                ' The scan group is the first plan group whose name contains "scan" in any case;
                ' it is looked up even when no property folder was found.
                For Each pg As LiegtMgmt.PlanGroup In m_plangroups
                    If pg.GrpName <> String.Empty Then
                        If pg.GrpName.ToLower Like "*scan*" Then
                            scangroup = pg
                            Exit For
                        End If
                    End If
                Next
                If Not scangroup Is Nothing Then

                    Dim lvg As ListViewGroup = Nothing
                    ' Reuses the ListView group already created by the file scan for the same
                    ' name, otherwise adds it.
                    If lstPlanDir.Groups(scangroup.GrpName) Is Nothing Then
                        lvg = lstPlanDir.Groups.Add(scangroup.GrpName, scangroup.GrpName)
                    Else
                        lvg = lstPlanDir.Groups(scangroup.GrpName)
                    End If
                    If Not lvg Is Nothing Then
                        Try
                            m_DataSource.OpenConnection()
                            ' The property id has its single quotes doubled before it is placed in
                            ' the query text.
                            Dim dt = m_DataSource.RunQuery("SELECT distinct T_DWG.*,fmsproject.dwf FROM T_DWG INNER JOIN fmsProject on T_DWG.DWG_PRJNummer=fmsProject.RKV_KEY WHERE T_DWG.DWG_PRJNummer='" & Replace(m_LiegId, "'", "''") & "' ORDER BY dwg_Planart,rkv_view_namesort")
                            For Each dr As DataRow In dt.Rows
                                ' The key is "<DWG_PRJNummer>-<dwg_nummer>"; the default file
                                ' treats dwf as a folder, so dwf "P:\plans" and key "123-4" give
                                ' "P:\plans\123-4.pdf".
                                Dim s As String = dr.Item("dwg_PRJnummer") & "-" & dr.Item("dwg_nummer")
                                Dim fn = System.IO.Path.GetDirectoryName(dr.Item("dwf").ToString & "\") & "\" & s & ".pdf"
                                Dim lvItem As ListViewItem
                                ' A file with the same name found by the scan is removed and
                                ' re-added, and its file path replaces the default one; otherwise
                                ' a new item gets an empty subitem so SubItems(1) exists below.
                                If lstPlanDir.Items.ContainsKey(s) Then
                                    lvItem = lstPlanDir.Items.Item(s)
                                    'Set Name to trigger Name Sort by Windows
                                    lvItem.Name = s
                                    lstPlanDir.Items.Remove(lvItem)
                                    lstPlanDir.Items.Add(lvItem)

                                    fn = CStr(lvItem.Tag)
                                Else

                                    lvItem = Me.lstPlanDir.Items.Add(s, "", "")
                                    lvItem.SubItems.Add("")
                                End If
                                Dim fd As String
                                If System.IO.File.Exists(fn) Then
                                    Dim fi As System.IO.FileInfo = New System.IO.FileInfo(fn)
                                    fd = Format(fi.LastWriteTime, "dd.MM.yyyy HH:mm")
                                Else
                                    fd = "Plan nicht vorhanden!"
                                End If
                                ' The text is replaced by a description built from plan type,
                                ' project name, floor name, remarks and the drawing number in
                                ' brackets.
                                lvItem.Text = dr.Item("dwg_Planart") & " " & dr.Item("DWG_PRJName") & " " &
                                              dr.Item("DWG_GeschossName") & " " & dr.Item("DWG_Anmerkungen") & " (" & dr.Item("dwg_nummer") & ")"
                                lvItem.SubItems(1).Text = fd
                                lvItem.Tag = fn
                                lvItem.Group = lvg
                            Next
                            dt.Dispose()
                            m_DataSource.CloseConnection()
                        Catch ex As Exception
                            m_DataSource.CloseConnection()
                            MsgBox("Fehler beim Laden der Plandaten!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler...")
                        End Try
                    End If

                Else
                    MsgBox("Fehler beim Laden der Plandaten - keine Planscangruppe definiert!", MsgBoxStyle.Critical, "Plandaten...")
                End If
            End If
        Catch dnfex As DirectoryNotFoundException
            'Just ignore this, for reason : no pics in this folder!
        Catch uaex As UnauthorizedAccessException
            'just ignore 
        Catch ex As Exception
            MsgBox("Fehler beim Laden der Plandaten!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler...")
        End Try

    End Sub


    '
    'Nebenadressen öffnen
    '
    Private Sub OpenNAdrs()
        ' Lists each object of the property with its name, main address and secondary addresses,
        ' using m_DataSource without opening a connection here.
        Try
            Dim dtObj As DataTable = m_DataSource.RunQuery("SELECT * FROM T_OBJEKT WHERE LIEGID='" & Replace(m_LiegId, "'", "''") & "'")
            lstNAdr.Columns.Add("Objekte").Width = 190
            lstNAdr.Columns.Add("Hauptadresse").Width = 170

            For Each drObj As DataRow In dtObj.Rows
                'Nebenadressen zum Objekt laden sofern vorhanden
                Dim dtNAdr As DataTable = m_DataSource.RunQuery("SELECT * FROM T_OBJEKT_ADR WHERE LIEGID='" & Replace(m_LiegId, "'", "''") & "' AND OBJID='" & Replace(drObj("OBJID").ToString, "'", "''") & "'")

                ' An object without BEZ is shown as "Objekt <OBJID>"; the main address is filled
                ' only when both street and house number are present.
                Dim lvItem = lstNAdr.Items.Add(IIf(IsDBNull(drObj("BEZ")), "Objekt " & drObj("OBJID").ToString, drObj("BEZ")))
                If Not IsDBNull(drObj.Item("STRASSE")) AndAlso Not IsDBNull(drObj.Item("HAUSNR")) Then
                    lvItem.SubItems.Add(drObj.Item("STRASSE").ToString & " " & drObj.Item("HAUSNR").ToString)
                Else
                    lvItem.SubItems.Add("")
                End If
                ' colCnt restarts at 3 for each object and a column is added only while the list
                ' has fewer columns, so the column count grows to the largest address count; for
                ' example 2 addresses on A and 3 on B add "Adresse 1" and "Adresse 2" for A and
                ' only "Adresse 3" for B.
                Dim colCnt As Int32 = 3
                For Each drAdr As DataRow In dtNAdr.Rows
                    If lstNAdr.Columns.Count < colCnt Then
                        lstNAdr.Columns.Add("Adresse " & CStr(colCnt - 2) & " / Bezeichnung").Width = 170
                    End If
                    lvItem.SubItems.Add(drAdr.Item("STRASSE").ToString & "  " & drAdr.Item("HAUSNR").ToString & " / " & drAdr.Item("bezeichnung").ToString)
                    colCnt += 1
                Next
                dtNAdr.Dispose()

            Next
            dtObj.Dispose()
        Catch ex As Exception
            MsgBox("Fehler beim Laden der Nebenadressen!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler...")
        End Try
    End Sub

    Private Sub OpenGBData()
        ' Combines the assigned and the manually assigned parcels, preserving changes and ignoring
        ' columns missing from the first table, then fills the parcel number, EZ number and total
        ' area boxes.
        Try
            Dim dtGrStZG As DataTable = BLL.FMLiegenschaftsLayer.GetLiegZugwGrst(m_DataSource, m_LiegId)
            Dim dtGrStZM As DataTable = BLL.FMLiegenschaftsLayer.GetLiegZugwGrst_Man(m_DataSource, m_LiegId)
            'combine
            dtGrStZG.Merge(dtGrStZM, True, Data.MissingSchemaAction.Ignore)

            Dim sumFl As Double
            txtGrundStNr.Text = ""
            txtEinlagezahl.Text = ""
            txtGrundStFlaecheltGrundbuch.Text = ""
            For Each drGrStZG As DataRow In dtGrStZG.Rows
                ' Prefixing "; " lets the first entry match too, and the trailing ";" stops
                ' partial matches; with "12; 15; " a second 15 is skipped, while 1 is added
                ' because "; 1;" does not occur.
                If Not ("; " & txtGrundStNr.Text).Contains("; " & drGrStZG.Item("GSTNR") & ";") Then
                    txtGrundStNr.Text &= drGrStZG.Item("GSTNR") & "; "
                End If
                If Not ("; " & txtEinlagezahl.Text).Contains("; " & drGrStZG.Item("EZNR") & ";") Then
                    txtEinlagezahl.Text &= drGrStZG.Item("EZNR") & "; "
                End If
                ' NULL areas are skipped, so a property without any areas shows 0.
                If Not IsDBNull(drGrStZG.Item("SumFLAECHE")) Then
                    sumFl = sumFl + drGrStZG.Item("SumFLAECHE")
                End If
            Next
            ' N0 rounds to whole square metres with the current culture's group separator, for
            ' example 1234.6 shown as 1,235 under an English culture.
            txtGrundStFlaecheltGrundbuch.Text = Format(sumFl, "N0") & " m²"

            dtGrStZG.Dispose()
        Catch ex As Exception
            LogHandler.ShowError(GetType(LiegBearbeitung), "Fehler beim laden der Grundstücksdaten" & vbNewLine & ex.Message, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Builds the query for the distinct object types; rows whose type is empty or only spaces are
    ''' excluded by the trimmed length test.
    ''' </summary>
    Public Shared Function GetObjekttypen() As String
        Try
            Dim t As String

            t = "SELECT DISTINCT T_LIEGENSCHAFT.Objekttyp" & vbNewLine
            t &= "From T_LIEGENSCHAFT WHERE Len(RTrim(T_LIEGENSCHAFT.Objekttyp + ''))>0"
            GetObjekttypen = t

        Catch ex As Exception
            LogHandler.ShowError(GetType(LiegBearbeitung), "Fehler beim Befüllen der Objekttypen " & vbNewLine & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Builds the query for the distinct non-blank owners; with ShowAufgelassene False it appends a
    ''' condition dropping AUFGELASSEN in any case.
    ''' </summary>
    Public Shared Function GetEigentuemer(ByVal ShowAufgelassene As Boolean) As String
        Try
            Dim Strsql As String = ""

            Strsql &= vbTab & "Select  DISTINCT T_LIEGENSCHAFT.Eigentuemer" & vbNewLine
            Strsql &= vbTab & "From T_LIEGENSCHAFT Where Len(RTrim(T_LIEGENSCHAFT.Eigentuemer + ''))>0" & vbNewLine
            If ShowAufgelassene = False Then
                Strsql += "and upper(Eigentuemer) <> 'AUFGELASSEN'" & vbNewLine
            End If
            GetEigentuemer = Strsql
        Catch ex As Exception
            LogHandler.ShowError(GetType(LiegBearbeitung), "Fehler beim Befüllen der Eigentümer " & vbNewLine & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Clearing first means repeated calls start from an empty map, keyed by control Name.
    ''' </summary>
    Private Sub AddControlParsers()
        m_ControlParsers.Clear()


        If m_LiegMode = ModeEnum.Add Then
            ' The id parser is registered only in Add mode, so in Edit mode txtLIEGID has no
            ' parser in this map.
            m_ControlParsers.Add(txtLIEGID.Name, New LiegIdParser("Keine Gültige Liegenschafts ID!"))
        End If

        m_ControlParsers.Add(txtx_Koord.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Koordinate!", True))
        m_ControlParsers.Add(txty_Koord.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Koordinate!", True))


        ' Every value box in WertControls gets the same amount parser, the same parser type used
        ' for the coordinates and tbGstFl.
        For Each dummy As WertControlGroup In WertControls
            m_ControlParsers.Add(dummy.ValueBox.Name, New TORTERIO.Parsers.DoubleParser("Kein gültiger Betrag!", True))
        Next

        ' Street, house number and town get a NullValueParser instead of a numeric one.
        m_ControlParsers.Add(txtStrasse.Name, New NullValueParser)
        m_ControlParsers.Add(txtHausNr.Name, New NullValueParser)
        m_ControlParsers.Add(txtOrt.Name, New NullValueParser)

        m_ControlParsers.Add(tbGstFl.Name, New TORTERIO.Parsers.DoubleParser("Kein gültiger Betrag!", True))


    End Sub
#End Region
End Class
