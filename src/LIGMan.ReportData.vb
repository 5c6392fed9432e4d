' Handles a report's data-update event in one of two ways. Word and Excel reports are built here
' from the property universe dataset, written to a file, and the user is offered to open it. Other
' named reports get a copy of the event's table, reshaped or enriched, assigned back as
' UpdatedData. These reports are the PC inventory, the property data sheet datasets, the person
' reminders and the defect report. Every branch reads through m_datasource. The person-reminder
' branch also depends on m_ListSelLiegIDs and m_SecPolicy, and all exceptions end in a single
' error display.
Imports TORTERIO.Win.Controls
Imports FM = TORTERIO.BLL.FMCommon
Imports FMLIG = TORTERIO.BLL.FMLiegenschaftsLayer
Imports WebNum = TORTERIO.BLL.RunningInWebservice
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports TORTERIO.TORTERIOGeometrics
Imports TORTERIO.DAL
Imports TORTERIO.Win.TreeView
Imports TORTERIO.Win.Docking
Imports TORTERIO.BLL.UniversHelper
Imports TORTERIO.Win.MessageBox
Imports TORTERIO.BLL.LROOE
Imports TORTERIO.BLL.Report
Imports TORTERIO.BLL.Base
Imports TORTERIO.BLL
Imports MDI = TORTERIO.Win.MDI
Imports TORTERIO.BLL.FMLocalization
Imports FMDate = TORTERIO.Utilites.DateAndTimeFunctions
Imports FMVertrag = TORTERIO.BLL.FMVertragLayer
Imports TORTERIO.BLL.Plugin
Imports System.Security.Cryptography
Imports System.IO
Imports TORTERIO.Win.Forms
Imports TORTERIO.Win
Imports TORTERIO.Utilites.Extension
Imports System.IO.Compression
Imports TORTERIO.BLL.FMWebPlan

Partial Public Class LIGMan
    Inherits TORTERIO.PlugInLib.AbstractPlugInUC


#Region "Universe"

#Region "GraphicalReports"
#End Region 'GraphicalReports

#Region "Reports"
    ''' <summary>
    ''' ReportType is tested before ReportName, so a Word or Excel report never reaches the
    ''' name-based branches, and those two branches leave UpdatedData untouched. The other branches
    ''' work on e.Data.Copy, so the caller's table is not modified. Where UpdatedData is assigned
    ''' early, an exception later leaves it holding the copy in whatever state it had reached.
    ''' </summary>
    Private Sub UpdateReportDataset(ByVal sender As Object, ByVal e As TORTERIO.BLL.LROOE.UpdateReportDataSetEventArgs)
        Try
            If e.ReportType = UpdateReportDataSetEventArgs.ReportTypes.Word Then
                ' The Using block disposes the dataset after the document is written; the IDs come
                ' from GetLigIDsForReport, the same source the Excel branch uses.
                Using ds As DataSet = FMLIG.GetLigUniverse(m_datasource, GetLigIDsForReport())
                    If Not ds Is Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables.Contains("Liegenschaften") Then
                        ' The timestamp format has seconds resolution (14 digits), so two runs in
                        ' the same second produce the same file name in the user's documents
                        ' folder.
                        Dim _filepath As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), e.ReportName & "_" & Now.ToString("yyyyMMddHHmmss") & ".docx")

                        Word.NewWordFromTemplate(m_datasource, e.ReportPath, _filepath, ds.Tables("Liegenschaften"))
                        ' The open prompt only appears when the document file actually exists
                        ' after generation.
                        If IO.File.Exists(_filepath) Then
                            If MsgBox("Möchten Sie den Bericht öffnen?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Bericht...") = MsgBoxResult.Yes Then
                                Process.Start(_filepath)
                            End If
                        End If
                    End If
                End Using
            ElseIf e.ReportType = UpdateReportDataSetEventArgs.ReportTypes.Excel Then
                Using ds As DataSet = FMLIG.GetLigUniverse(m_datasource, GetLigIDsForReport())
                    If Not ds Is Nothing AndAlso ds.Tables.Count > 0 Then
                        ' The output location is not computed here; it is read back from
                        ' OutPutPath of this config after WriteExcel has run.
                        Dim _cfg_excel As New ExcelReportConfig(e.ReportName, e.ReportPath)
                        ' Display names are fetched before RemoveTabColumnsFromTable runs and
                        ' applied after it, so only the columns that survive the removal get
                        ' captions.
                        Dim Coldisplaynameslookup As Dictionary(Of String, String) = Word.GetColumnDisplayNames(m_datasource, 0, ds.DataSetName)
                        RemoveTabColumnsFromTable(ds, Nothing, Nothing)

                        If Not Coldisplaynameslookup Is Nothing AndAlso Coldisplaynameslookup.Count > 0 Then
                            'Spaltennamen ändern
                            For Each dt As DataTable In ds.Tables
                                For Each dc As DataColumn In dt.Columns

                                    ' Only Caption changes and ColumnName stays as it was, so
                                    ' later lookups by column name keep working; columns without
                                    ' an entry keep their default caption.
                                    If Coldisplaynameslookup.ContainsKey(dc.ColumnName) Then dc.Caption = Coldisplaynameslookup(dc.ColumnName)
                                Next
                                dt.AcceptChanges()
                            Next
                        End If

                        ' Every table of the dataset is passed in one call together with the
                        ' config that carries the report name and template path.
                        Excel.WriteExcel(m_datasource, ds, _cfg_excel, True)
                        If IO.File.Exists(_cfg_excel.OutPutPath) Then
                            If MsgBox("Möchten Sie den Bericht öffnen?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Bericht...") = MsgBoxResult.Yes Then
                                Process.Start(_cfg_excel.OutPutPath)
                            End If
                        End If
                    End If
                End Using
            ElseIf e.ReportName = "PCInventar" Then
                ' PCInventar turns the incoming rows (one per room and department assignment) into
                ' one row per department and room, with a device count split across departments.
                e.UpdatedData = e.Data.Copy
                ' All six columns are created without a type and therefore hold strings, so the
                ' counts and areas written later are stored as text.
                Dim co As New System.Data.DataTable
                co.Columns.Add("Abtname")
                co.Columns.Add("RKV_ID")
                co.Columns.Add("Anzahl")
                co.Columns.Add("Nutzung")

                co.Columns.Add("Tuersnr")
                co.Columns.Add("Flaeche")

                'Datensätze für Nutzung auslesen
                Dim rkvidarray As New Dictionary(Of String, DataRow)
                ' The property ID is the first six characters of the first row's rkv_id; an empty
                ' table or a shorter ID throws and ends in the outer error handler.
                Dim liegid As String = e.UpdatedData.Rows(0)("rkv_id").ToString.Substring(0, 6)
                ' The LIKE prefix selects every room whose rkv_id starts with the property ID;
                ' single quotes are doubled so the ID cannot break the literal.
                Dim strsqlraeume As String = "select * from qrr_raum where rkv_id like '" & liegid.Replace("'", "''") & "%'"
                Dim _dtraum As DataTable = m_datasource.RunQuery(strsqlraeume)

                For Each _dr As DataRow In _dtraum.Rows
                    ' Dictionary.Add throws on a duplicate rkv_id, so the room query must return
                    ' each room once.
                    rkvidarray.Add(_dr("rkv_id"), _dr)
                Next


                ' Counts input rows per room, including repeated department names. Values are kept
                ' as strings and converted back with CInt.
                Dim dicrkvid_anzahlabt As New Dictionary(Of String, String)
                ' Distinct department names per room; the set size decides later whether the
                ' room's count has to be split.
                Dim dicrkvid_abtarray As New Dictionary(Of String, HashSet(Of String))

                For Each dr As DataRow In e.UpdatedData.Rows
                    ' Rows without an rkv_id are ignored here and in the second pass, so they
                    ' never appear in the output.
                    If Not dr("rkv_id").ToString = String.Empty Then
                        Dim _id As String = dr("rkv_id")
                        Dim _abtname As String = dr("name").ToString
                        If _abtname = String.Empty Then
                            _abtname = "(keine Abteilung zugeordnet)"

                        End If
                        If Not dicrkvid_abtarray.ContainsKey(_id) Then
                            dicrkvid_abtarray.Add(_id, New HashSet(Of String))
                        End If
                        If Not dicrkvid_abtarray(_id).Contains(_abtname) Then
                            dicrkvid_abtarray(_id).Add(_abtname)
                        End If

                        ' The count is increased by removing and re-adding the key. Example: three
                        ' rows for one room leave the value 3 after the third row.
                        If dicrkvid_anzahlabt.ContainsKey(_id) Then
                            Dim _anzahl As Integer = CInt(dicrkvid_anzahlabt(_id))
                            dicrkvid_anzahlabt.Remove(_id)
                            dicrkvid_anzahlabt.Add(_id, _anzahl + 1)
                        Else
                            dicrkvid_anzahlabt.Add(_id, 1)
                        End If
                    End If
                Next

                'Mehrfachzuordnung aufteilen
                Dim dicabtnameanzahl_keyrkvid As New Dictionary(Of String, Dictionary(Of String, Integer))

                ' Second pass: each department initially gets the room's full count, so a room
                ' shared by two departments would be counted twice until the split below replaces
                ' those values.
                For Each dr As DataRow In e.UpdatedData.Rows
                    If dr("rkv_id").ToString = String.Empty Then Continue For
                    Dim _id As String = dr("rkv_id")
                    Dim _abtname As String = dr("name").ToString
                    If _abtname = String.Empty Then
                        _abtname = "(keine Abteilung zugeordnet)"

                    End If
                    If Not dicabtnameanzahl_keyrkvid.ContainsKey(_abtname) Then
                        dicabtnameanzahl_keyrkvid.Add(_abtname, New Dictionary(Of String, Integer))
                    End If

                    If Not dicabtnameanzahl_keyrkvid(_abtname).ContainsKey(_id) Then
                        ' The stored string count is converted to Integer by the dictionary's
                        ' value type.
                        dicabtnameanzahl_keyrkvid(_abtname).Add(_id, dicrkvid_anzahlabt(_id))
                    End If

                Next
                ' Holds only the split shares of shared rooms, kept apart so the dictionary being
                ' enumerated above is not changed during the loop.
                Dim dicnewabtnameanzahl_keyrkvid As New Dictionary(Of String, Dictionary(Of String, Integer))


                For Each _abkey As String In dicabtnameanzahl_keyrkvid.Keys
                    For Each _rkvid As String In dicabtnameanzahl_keyrkvid(_abkey).Keys
                        ' Rooms assigned to a single department keep their full count.
                        If dicrkvid_abtarray(_rkvid).Count > 1 Then
                            'Mehrfachzuordnung vorhanden
                            Dim _halfanzahl As Integer = CInt(dicrkvid_anzahlabt(_rkvid))
                            ' All shares except the last alternate between ceiling and floor of
                            ' this value. The last share takes the remainder, so the shares always
                            ' add up to the room's count.
                            Dim _halfanzahldouble As Double = _halfanzahl / dicrkvid_abtarray(_rkvid).Count
                            Dim _arrhalfanzahl As New List(Of Integer)
                            Dim _togetheranzahl As Integer = 0
                            ' Example: a count of 7 over three departments gives 7/3 = 2.33; i=0
                            ' takes the ceiling 3, i=1 the floor 2, and the last share is 7 - 5 =
                            ' 2, giving 3, 2, 2.
                            For i As Integer = 0 To dicrkvid_abtarray(_rkvid).Count - 2
                                Dim _newanzahl As Integer
                                If (i Mod 2) <> 0 Then
                                    _newanzahl = Math.Floor(_halfanzahldouble)
                                Else
                                    _newanzahl = Math.Ceiling(_halfanzahldouble)
                                End If
                                _arrhalfanzahl.Add(_newanzahl)
                                _togetheranzahl += _newanzahl

                            Next
                            Dim _newanzahllast As Integer = _halfanzahl - _togetheranzahl
                            _arrhalfanzahl.Add(_newanzahllast)
                            Dim _c As Integer = 0
                            ' Shares are handed out in the set's enumeration order, so that order
                            ' decides which department receives the larger share.
                            For Each _key As String In dicrkvid_abtarray(_rkvid)
                                If Not dicnewabtnameanzahl_keyrkvid.ContainsKey(_key) Then
                                    dicnewabtnameanzahl_keyrkvid.Add(_key, New Dictionary(Of String, Integer))
                                End If
                                ' When a department is seen for the same room again, the share it
                                ' got first is kept.
                                If Not dicnewabtnameanzahl_keyrkvid(_key).ContainsKey(_rkvid) Then

                                    dicnewabtnameanzahl_keyrkvid(_key).Add(_rkvid, _arrhalfanzahl(_c))
                                End If
                                _c += 1
                            Next


                        End If
                    Next
                Next

                ' Overwrites the full counts with the split shares. Every key here was built from
                ' the same input rows, so the target entries already exist.
                For Each _abkey As String In dicnewabtnameanzahl_keyrkvid.Keys
                    For Each _rkvid As String In dicnewabtnameanzahl_keyrkvid(_abkey).Keys
                        dicabtnameanzahl_keyrkvid(_abkey)(_rkvid) = dicnewabtnameanzahl_keyrkvid(_abkey)(_rkvid)
                    Next
                Next

                'Neues Dataset erstellen
                For Each _abkey As String In dicabtnameanzahl_keyrkvid.Keys

                    ' One output row per department and room pair; the counts are the split shares
                    ' where a room was shared.
                    For Each _rkvid As String In dicabtnameanzahl_keyrkvid(_abkey).Keys
                        Dim dr As DataRow = co.NewRow
                        dr("abtname") = _abkey
                        dr("rkv_id") = _rkvid
                        dr("anzahl") = dicabtnameanzahl_keyrkvid(_abkey)(_rkvid)
                        ' Rooms missing from the room query keep empty usage, door number and area
                        ' fields.
                        If rkvidarray.ContainsKey(_rkvid) Then
                            dr("nutzung") = rkvidarray(_rkvid)("Nutzung")
                            dr("Tuersnr") = rkvidarray(_rkvid)("tuersnr")
                            dr("Flaeche") = rkvidarray(_rkvid)("flaeche")

                        End If
                        co.Rows.Add(dr)
                    Next
                Next
                ' The reshaped table replaces the copy, so the report receives different columns
                ' than it was given.
                e.UpdatedData = co
            ElseIf e.ReportName.Contains("Liegenschaftsdatenblatt") Then
                ' The property data sheet branches work on a copy and are selected by the dataset
                ' name; a dataset name without a matching branch is returned as an unchanged copy.
                e.UpdatedData = e.Data.Copy
                '----------------------------------------------------------------------------------------------------------
                'Liegenschaftsdatenblatt2011
                If e.DataSetName = "FM_LIEG_T_LIEG_Liegblatt1_Grundinfo" Then
                    ' The two added columns receive file URLs to logo images written to the temp
                    ' folder below.
                    e.UpdatedData.Columns.Add("logo0", GetType(String))
                    e.UpdatedData.Columns.Add("logo1", GetType(String))
                    Dim dt As DataTable = e.UpdatedData

                    Dim dt_additional As New DataTable
                    ' All area and parking figures come from the first row's liegid and are
                    ' written to every row. The same dt_additional table is passed to all three
                    ' area calls.
                    Dim dblNettoFlaeche As Double = FM.GetNettoFlaeche(m_datasource, dt.Rows(0)("liegid"), dt_additional, False)
                    Dim BruttoFlaeche As Double = FM.GetBruttoFlaeche(m_datasource, dt.Rows(0)("liegid"), dt_additional)
                    Dim NettoFlaecheohneNOF As Double = FM.GetNettoFlaecheOhneNOF(m_datasource, dt.Rows(0)("liegid"), dt_additional)
                    Dim anzahlparkplaetze As Integer = FM.GetAnzahlParkplatz(m_datasource, dt.Rows(0)("liegid"))
                    Dim CAFMBetreuer As String = ""
                    Dim Brandbeauftragter As String = ""
                    Dim ArrBrandbeauftragterPNR As New List(Of String)
                    Dim ArrCAFMBetreuerPNR As New List(Of String)

                    ' Distinct person values are concatenated with no separator added here; the
                    ' later split on semicolons relies on the separators already contained in the
                    ' values.
                    For Each dr As DataRow In dt.Rows
                        If Not IsDBNull(dr("cafm_betr")) Then
                            If Not ArrCAFMBetreuerPNR.Contains(dr("cafm_betr")) Then
                                CAFMBetreuer &= dr("cafm_betr")
                                ArrCAFMBetreuerPNR.Add(dr("cafm_betr"))
                            End If
                        End If

                        If Not IsDBNull(dr("brand_beauf")) Then
                            If Not ArrBrandbeauftragterPNR.Contains(dr("brand_beauf")) Then Brandbeauftragter &= dr("brand_beauf")
                            ArrBrandbeauftragterPNR.Add(dr("brand_beauf"))
                        End If
                    Next

                    Dim arrCAFMB_PNR As String() = CAFMBetreuer.ToString.Split(";")
                    Dim strSQLCAFMB_PNR As String = ""

                    ' The loop stops at Length - 2, so the text after the final semicolon is
                    ' skipped. Example: "A;B;" splits into "A", "B" and "", and only A and B are
                    ' resolved.
                    For i As Integer = 0 To arrCAFMB_PNR.Length - 2
                        strSQLCAFMB_PNR &= FM.GetIdentFromPNR(m_datasource, arrCAFMB_PNR(i)) & ","
                    Next
                    Dim arrBraB_PNR As String() = Brandbeauftragter.ToString.Split(";")
                    Dim strSQLBraB_PNR As String = ""

                    For i As Integer = 0 To arrBraB_PNR.Length - 2
                        strSQLBraB_PNR &= FM.GetIdentFromPNR(m_datasource, arrBraB_PNR(i)) & ","
                    Next

                    For Each dr As DataRow In dt.Rows
                        ' TrimEnd removes the trailing comma left by the join, so each row gets a
                        ' comma-separated list of resolved idents.
                        dr("cafm_betr") = strSQLCAFMB_PNR.ToString.TrimEnd(",")
                        dr("brand_beauf") = strSQLBraB_PNR.ToString.TrimEnd(",")
                        dr("nettoflaeche") = dblNettoFlaeche
                        dr("bruttoflaeche") = BruttoFlaeche
                        dr("NettoFlaecheFON") = NettoFlaecheohneNOF
                        dr("parkplaetze") = anzahlparkplaetze

                        'logo1 editieren

                        Dim pfadTemp As String = System.IO.Path.GetTempPath
                        ' The temp file names are fixed, so each row deletes and rewrites the same
                        ' two files; every row's URL points to whatever the latest row left there.
                        If IO.File.Exists(pfadTemp & "\logo0.jpg") Then IO.File.Delete(pfadTemp & "\logo0.jpg")
                        If IO.File.Exists(pfadTemp & "\logo1.jpg") Then IO.File.Delete(pfadTemp & "\logo1.jpg")

                        ' The first two documents of this property in the category
                        ' LiegenschaftUebersicht become logo0 and logo1; liegid is inserted
                        ' unquoted.
                        Dim strSQLSelectLogo As String = "select * from ixdoc where rkvid=" & dr("liegid") & " and categories='LiegenschaftUebersicht'"
                        Dim objDtLogos As System.Data.DataTable = m_datasource.RunQuery(strSQLSelectLogo)
                        If objDtLogos.Rows.Count > 0 Then
                            ' The file location is assembled as path\label.ext from the document
                            ' record.
                            Dim pfad As String = objDtLogos.Rows(0)("path") & "\" & objDtLogos.Rows(0)("label") & "." & objDtLogos.Rows(0)("ext")
                            If IO.File.Exists(pfad) Then
                                Dim img As Image = Drawing.Image.FromFile(pfad)
                                Dim myCallBack As New Drawing.Image.GetThumbnailImageAbort(AddressOf ThumbnailCallback)
                                ' The thumbnail uses the image's own width and height, so the
                                ' image is re-rendered at full size. The abort callback and
                                ' callback data are arguments that GetThumbnailImage requires.
                                Dim myThumbnail As Image = img.GetThumbnailImage(img.Width, img.Height, myCallBack, New IntPtr(100))
                                myThumbnail.Save(pfadTemp & "\logo0.jpg", Drawing.Imaging.ImageFormat.Jpeg)
                                dr("logo0") = "file:///" & pfadTemp & "\logo0.jpg"

                            End If

                            ' A second matching document fills logo1 the same way.
                            If objDtLogos.Rows.Count > 1 Then
                                Dim pfad1 As String = objDtLogos.Rows(1)("path") & "\" & objDtLogos.Rows(1)("label") & "." & objDtLogos.Rows(1)("ext")
                                If IO.File.Exists(pfad1) Then
                                    Dim img As Image = Drawing.Image.FromFile(pfad1)
                                    Dim myCallBack As New Drawing.Image.GetThumbnailImageAbort(AddressOf ThumbnailCallback)
                                    Dim myThumbnail As Image = img.GetThumbnailImage(img.Width, img.Height, myCallBack, New IntPtr(100))
                                    myThumbnail.Save(pfadTemp & "\logo1.jpg", Drawing.Imaging.ImageFormat.Jpeg)
                                    dr("logo1") = "file:///" & pfadTemp & "\logo1.jpg"
                                End If
                            End If
                        End If


                    Next

                ElseIf e.DataSetName = "FM_LIEG_T_LIEG_Liegblatt4_Energie" Then
                ElseIf e.DataSetName = "LiegDatenRenreDex" Then
                    ' For each row, the first document of the property in category 1755 becomes
                    ' logo0.
                    Dim dtLiegDatenRenreDex As DataTable = e.UpdatedData
                    For Each dr As DataRow In dtLiegDatenRenreDex.Rows
                        ' Unlike the data sheet query above, liegid is quoted here with single
                        ' quotes doubled.
                        Dim strSQLSelectLogo As String = "select * from ixdoc where rkvid='" & dr("liegid").ToString.Replace("'", "''") & "' and ID in (select DocID from T_DOC_EXT where CategoryID=1755)"
                        Dim objDtLogos As DataTable = m_datasource.RunQuery(strSQLSelectLogo)

                        If objDtLogos.Rows.Count > 0 Then

                            'logo ausgeben 
                            Dim _doc As TORTERIO.BLL.Documents.Document = TORTERIO.BLL.Documents.DocumentHelper.LoadDocument(objDtLogos.Rows(0)("id"), m_datasource)
                            ' When the document has stored binary data, it is written to the temp
                            ' folder under a new GUID name with the document's extension.
                            ' Otherwise the URL points at the file location recorded in the
                            ' document row.
                            If Not _doc.Data Is Nothing Then
                                Dim filepath As String = TORTERIO.Utilites.Info.TempFolder
                                filepath = IO.Path.Combine(filepath, System.Guid.NewGuid.ToString & IO.Path.GetExtension(_doc.DestFile))
                                _doc.Save(filepath)
                                Dim docpath As String = "file:///" & filepath
                                dr("logo0") = docpath
                            Else
                                ' This path is built the same way as the logo paths above:
                                ' path\label.ext.
                                Dim docpath As String = "file:///" & objDtLogos.Rows(0)("path") & "\" & objDtLogos.Rows(0)("label") & "." & objDtLogos.Rows(0)("ext")
                                dr("logo0") = docpath
                            End If

                        End If

                    Next
                ElseIf e.DataSetName = "LiegUebersicht" OrElse e.DataSetName.Contains("NGFBGF") Then
                    'Brutto und Nettoflächen aktualisieren
                    For Each dr As DataRow In e.UpdatedData.Rows
                        ' Each row gets its own dt_additional table, passed to both area calls.
                        Dim dt_additional As New DataTable

                        dr("BGF") = FormatNumber(FM.GetBruttoFlaeche(m_datasource, dr("LiegID"), dt_additional), 2)
                        dr("NGF") = FormatNumber(FM.GetNettoFlaeche(m_datasource, dr("LiegID"), dt_additional, False), 2)
                        ' The formatted strings written just above are replaced here by the raw
                        ' values, so the row ends up with unformatted numbers.
                        dr("BGF") = FM.GetBruttoFlaeche(m_datasource, dr("LiegID"), dt_additional)
                        dr("NGF") = FM.GetNettoFlaeche(m_datasource, dr("LiegID"), dt_additional, False)
                    Next
                ElseIf e.DataSetName = "Vertrag" Then
                    Dim dtVertrag As DataTable = e.UpdatedData
                    For Each dr As DataRow In dtVertrag.Rows
                        ' An empty result from ToString covers DBNull, so missing amounts and
                        ' areas become 0 before the division below uses them.
                        If dr("BKAkonto").ToString = "" Then dr("BKAkonto") = 0
                        If dr("MietflaecheMV").ToString = "" Then dr("MietflaecheMV") = 0
                        If IsDBNull(dr("VertragsID")) Then
                            dr("aktuelleMiete") = 0
                            dr("MieteProM2") = 0
                        Else
                            ' The current rent is the latest price history entry of the contract;
                            ' rows without a contract ID get 0 for both rent fields.
                            dr("aktuelleMiete") = CDbl(TORTERIO.BLL.FMProzessDokumente.GetLetztePreishistorieVertragsID(m_datasource, dr("VertragsID")))
                            ' Example: a rent of 1200 over 80 m² gives 15 per m². An area of 0
                            ' returns 0 instead of dividing, which would give Infinity.
                            dr("MieteProM2") = If(CDbl(dr("MietflaecheMV")) = 0, 0, CDbl(TORTERIO.BLL.FMProzessDokumente.GetLetztePreishistorieVertragsID(m_datasource, dr("VertragsID")) / dr("MietflaecheMV")))
                        End If

                    Next
                ElseIf e.DataSetName = "Mieter" Then
                    Dim dtMieter As DataTable = e.UpdatedData
                    For Each dr As DataRow In dtMieter.Rows
                        If dr("BK").ToString = "" Then dr("BK") = 0
                        If dr("hzk").ToString = "" Then dr("hzk") = 0

                    Next
                End If
            ElseIf e.ReportName.Contains("Erinnerungen Personen") Then
                ' For each reminder row, the property is looked up through the person assignment
                ' table. The join uses the first six characters of rkv_id and is limited to
                ' versions with BER_ID 2 and Bestand 1.
                Dim dtOrg As DataTable = e.Data.Copy
                For Each dr As DataRow In dtOrg.Rows
                    Dim strsql As String = ""
                    strsql &= " select lieg.LIEGID,lieg.Wirtschaftskoerper,lieg.Strasse + ' ' + lieg.Hausnr + ', ' + lieg.PLZ + ' ' + lieg.Ort  as adresse from t_fm_belegpers bpers" & vbNewLine
                    strsql &= " left join T_LIEGENSCHAFT lieg on lieg.LIEGID = left(bpers.rkv_id,6) " & vbNewLine
                    strsql &= "  where bpers.version_id in (select id from t_fm_version where BER_ID=2 and Bestand=1 )" & vbNewLine
                    ' splitpnr takes precedence; pnr is used only when splitpnr is empty, and both
                    ' values have their quotes doubled.
                    If dr("splitpnr").ToString <> String.Empty Then
                        strsql &= "  and PNR='" & dr("splitpnr").ToString.Replace("'", "''") & "'" & vbNewLine
                    Else
                        strsql &= "  and PNR='" & dr("pnr").ToString.Replace("'", "''") & "'" & vbNewLine
                    End If
                    strsql &= "  and lieg.LIEGID is not null" & vbNewLine
                    Dim _dt As DataTable = m_datasource.RunQuery(strsql)
                    ' Only the first match is used. Rows without a match keep their original
                    ' Wirtschaftskoerper, Adresse and liegid values.
                    If _dt.Rows.Count > 0 Then
                        dr("Wirtschaftskoerper") = _dt.Rows(0)("wirtschaftskoerper").ToString
                        dr("Adresse") = _dt.Rows(0)("adresse").ToString
                        dr("liegid") = _dt.Rows(0)("liegid").ToString
                    End If
                Next
                'Datensätze entfernen, deren Liegenschaft nicht ausgewählt ist
                Dim _deleterows As New ArrayList
                ' Rows to remove are collected first and removed afterwards, because removing from
                ' Rows while enumerating it would break the For Each.
                For Each dr As DataRow In dtOrg.Rows
                    If Not m_ListSelLiegIDs.Contains(dr("liegid").ToString) Then
                        _deleterows.Add(dr)
                    End If
                Next
                For Each dr As DataRow In _deleterows
                    dtOrg.Rows.Remove(dr)
                Next
                'Nun noch auf Liegenschaftsberechtigung prüfen
                If m_SecPolicy.GroupLevel > 100 Then
                    ' The per-property read check only runs when GroupLevel is above 100; lower
                    ' levels keep every row of the selected properties.
                    _deleterows = New ArrayList
                    For Each dr As DataRow In dtOrg.Rows
                        Try
                            ' The permission is resolved per row from the plug-in's ProvidedName
                            ' and the row's LIEGID.
                            If Not TORTERIO.BLL.LROOE.LROOESecurityProvider.GetInheritedSecPolicyProjectDependend(ProvidedName, dr("LIEGID")).AllowRead Then
                                _deleterows.Add(dr)
                            End If
                        Catch ex As Exception
                            ' A failing permission lookup counts as no read access, so the row is
                            ' removed.
                            _deleterows.Add(dr)
                        End Try
                    Next
                    For Each dr As DataRow In _deleterows
                        dtOrg.Rows.Remove(dr)
                    Next
                End If

                ' The filtered copy is the result; it holds only rows of selected properties,
                ' limited to readable properties where the permission check ran.
                e.UpdatedData = dtOrg

            ElseIf e.ReportName.Contains("Mitteilungsbericht") Then
                Dim dtOrg As DataTable = e.Data.Copy
                ' Only the defect dataset is enriched; any other dataset of this report leaves
                ' UpdatedData unset.
                If e.DataSetName = "MitteilungsberichtMangel" Then
                    Dim RowstoAdd As New List(Of DataRow)
                    ' Each defect row gets the header image (document 294) and, when it has a
                    ' plan, overview images; its photos are collected as extra rows.
                    For Each dr As DataRow In dtOrg.Rows

                        'Headerbild
                        dr("HeaderBild") = GetDocumentImageCorrected(m_datasource, 294, Nothing)

                        ' Only rows with a PLAN_ID get plan images; X and Y give the point the
                        ' images are centred around.
                        If Not IsDBNull(dr("PLAN_ID")) Then
                            Dim planid As Guid = dr("PLAN_ID")
                            Dim iPoint As New TORTERIOPoint(dr("X"), dr("Y"))
                            ' Example: 330/670 = 0.4925, so CanvasScalePlanUeberblick = 8 × 0.4925
                            ' = 3.94, and the width becomes 1400 × 3.94 / 8 = 689.6, giving a
                            ' 330:670 aspect ratio for the 1400-pixel height.
                            Dim Zielverhältnis As Double = 330 / 670
                            Dim CanvasScale As Integer = 8

                            Dim CanvasScalePlanUeberblick As Double = CanvasScale * Zielverhältnis
                            Dim imgHeigthPlanUeberblick As Integer = 1400
                            Dim imgWidthPlanUeberblick As Double = imgHeigthPlanUeberblick * CanvasScalePlanUeberblick / CanvasScale

                            ' The enlargement factor is passed only to GetPlanOverview.
                            Dim PlanVergrösserungsFaktorGross As Integer = 2

                            ' Both images are stored as byte arrays in the row, not as file paths.
                            Dim BildGross As Byte()=GetPlanImageFromPoint(m_datasource, planid, Nothing, iPoint, CanvasScale, CanvasScalePlanUeberblick, imgHeigthPlanUeberblick, imgWidthPlanUeberblick, False)
                            Dim BildKlein As Byte() = GetPlanOverview(m_datasource, planid, Nothing, PlanVergrösserungsFaktorGross, iPoint, CanvasScale, CanvasScalePlanUeberblick, imgHeigthPlanUeberblick, imgWidthPlanUeberblick)
                            dr("UebersichtBildGross") = BildGross
                            dr("UebersichtBildKlein") = BildKlein
                        End If

                        'Bild 1 holen: Das erste Bild to Mangel und to Raum
                        Dim strsqlBild1 As String = ""
                        ' Finds the defect's documents whose RKVID ends with the defect UID in
                        ' lower case. The search only covers positions on current plans of project
                        ' 12, where END_DATE is null.
                        strsqlBild1 &= " select mangel.MANGEL_UID,doc.ID,doc.Name" & vbNewLine
                        strsqlBild1 &= "from T_FM_BAUDOKU_MANGEL mangel" & vbNewLine
                        strsqlBild1 &= "left join T_FM_BAUDOKU_POSITION pos on mangel.MANGEL_UID=pos.MANGEL_UID" & vbNewLine
                        strsqlBild1 &= "left join fmsProjectWebPlan fmsPlan on pos.DWF_PATH + '\' + pos.DWF_NAME = fmsPlan.DWF_NAME and fmsPlan.END_DATE is null" & vbNewLine
                        strsqlBild1 &= "left join fmsProject fms on fmsPlan.PROJECT_ID = fms.Id " & vbNewLine
                        ' The suffix comparison uses the UID's length, so the document's RKVID has
                        ' to end with exactly that UID.
                        strsqlBild1 &= "left join ixDoc doc on right(doc.RKVID,len(lower(mangel.mangel_uid)))=lower(mangel.mangel_uid)" & vbNewLine
                        strsqlBild1 &= "left join t_doc_bin bin on doc.id=bin.DocId" & vbNewLine
                        strsqlBild1 &= "where " & vbNewLine
                        strsqlBild1 &= "fmsPlan.PROJECT_ID=12 and not doc.id is null and mangel.mangel_uid='" & dr("mangel_uid").ToString.Replace("'", "''") & "'" & vbNewLine

                        Dim dtBild1Dtatsätze As DataTable = m_datasource.RunQuery(strsqlBild1)
                        Dim Bild1Counter As Integer = 0
                        If dtBild1Dtatsätze.Rows.Count > 0 Then
                            ' Each photo becomes its own extra row carrying only the defect UID,
                            ' the image, its name and BildLR. The counter restarts for each
                            ' defect.
                            For Each _DrBild1 As DataRow In dtBild1Dtatsätze.Rows
                                Bild1Counter += 1
                                ' New rows take dtOrg's schema but are only added after the outer
                                ' loop, because adding to Rows while enumerating it would break
                                ' the For Each.
                                Dim _NewDr As DataRow = dtOrg.NewRow
                                _NewDr("mangel_uid") = dr("mangel_uid")
                                ' The Size argument has width 0 and height 1000.
                                _NewDr("bild1") = GetDocumentImageCorrected(m_datasource, _DrBild1("id"), New System.Drawing.Size(0, 1000))
                                _NewDr("bild1Name") = _DrBild1("Name")
                                ' BildLR alternates 1, 2, 1, 2 starting at 1 for the first photo
                                ' of each defect.
                                _NewDr("BildLR") = If(Bild1Counter Mod 2 = 0, 2, 1)
                                RowstoAdd.Add(_NewDr)

                            Next 'Bild1
                        End If
                    Next
                    ' The photo rows are appended after all original rows, so they follow the
                    ' defect rows instead of sitting next to their defect.
                    For Each _dr As DataRow In RowstoAdd
                        dtOrg.Rows.Add(_dr)
                    Next
                    e.UpdatedData = dtOrg
                End If
            End If
        Catch ex As Exception
            ' Every exception from any branch ends here; the message is appended directly after
            ' the fixed text, and no result is rethrown to the caller.
            TORTERIO.LogHandler.ShowError(GetType(LIGMan), "Fehler beim Report!" & ex.Message, ex)
        End Try
    End Sub
#End Region

#End Region 'Universe

#Region "ListSplitter"
#End Region 'ListSplitter

End Class
