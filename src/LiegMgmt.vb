' Adds a web plug-in for property management that opens module dialogs, starts property reports
' and reshapes the report data before it is rendered. Reports_Click records the selected property
' IDs in m_ListSelLiegIDs, opens a modeless FReports window and keys it by its ID in
' m_ReportWindows. The window then calls back into this class to tile, minimize or restore all
' open report windows, to switch date controls and to have its data rebuilt in
' UpdateReportDataset. UpdateReportDataset reads the selection that Reports_Click stored, so a
' report must be started through Reports_Click before its data events arrive. Closing a report
' window removes it from m_ReportWindows unless its Tag is "IGNORE".
Imports System.Collections.Generic
Imports CommonUIControls
Imports TORTERIO.XMLStructure
Imports TORTERIO.PlugInLib
Imports TORTERIO.BLL
Imports TORTERIO.BLL.LROOE
Imports TORTERIO.BLL.Documents
Imports TORTERIO.BLL.Report
Imports TORTERIO.BLL.Permission
Imports WebPlugInLib.RkvDesktopBridge
Imports TORTERIO.BLL.Common


<PlugInInfo("Liegenschaftsmanagement_Web", True, "Liegenschaftsmanagement_Web.", False, "", True)> _
<SecurityInfo(True, "Liegenschaftsmanagement")> _
Partial Public Class LiegMgmt
    Inherits WebPlugInLib.AbstractWebPlugInUC

    ''' <summary>
    ''' Passes the module key to the base plug-in and loads the inherited security policy for this
    ''' module into m_SecPolicy.
    ''' </summary>
    Public Sub New()
        MyBase.New("liegenschaftsmanagement")

        ' m_SecPolicy is read later in UpdateReportDataset, where its GroupLevel decides whether
        ' reminder rows are checked for read permission per property.
        m_SecPolicy = LROOESecurityProvider.GetInheritedSecPolicy("Liegenschaftsmanagement")

    End Sub

    ''' <summary>
    ''' Opens the modal dialog named in e.DialogName, passing the property id from e.Data where the
    ''' dialog needs it. An unknown dialog name does nothing, and any exception, including a failed
    ''' cast of e.Data, is shown through the log handler.
    ''' </summary>
    Public Overrides Sub OnShowModuleDialog(ByVal sender As Object, ByVal e As WebPlugInLib.RkvDesktopBridge.ModuleDialogEventArgs)
        Try
            ' liegId stays empty when e.Data carries no "liegId" entry, so the dialogs may receive
            ' an empty id.
            Dim liegId As String = ""
            If DirectCast(e.Data, Dictionary(Of String, Object)) IsNot Nothing _
                AndAlso DirectCast(e.Data, Dictionary(Of String, Object)).ContainsKey("liegId") _
                Then
                liegId = CStr(DirectCast(e.Data, Dictionary(Of String, Object))("liegId"))
            End If
            If e.DialogName = "LiegenschaftsmanagementGrundstuecksdaten" Then
                Dim EditLDB = New FEditLDB(m_ds)
                EditLDB.ShowDialog(Me)
                EditLDB.Dispose()
            ElseIf e.DialogName = "LiegenschaftsmanagementBezugsgroessen" Then
                ' This dialog gets its own inherited policy for the admin key rather than the
                ' module policy in m_SecPolicy.
                Dim secPol As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicy("LiegenschaftsmanagementBezugsgroesseAdmin")
                Dim f As Form = New FBezugsgroessenAnzeige(m_ds, liegId, secPol, TORTERIO.BLL.EnumModulname.LIEG, "", Me.PlugInManager)

                f.StartPosition = FormStartPosition.CenterParent
                ' Each dialog is shown modally, so Dispose runs only after the user has closed it.
                f.ShowDialog(Me)
                f.Dispose()
            ElseIf e.DialogName = "LiegenschaftsmanagementGrundBuchAuszug" Then
                Dim GBAus = New FGBA(liegId, m_ds)
                GBAus.ShowDialog(Me)
                GBAus.Dispose()
            ElseIf e.DialogName = "LiegenschaftsmanagementZugewieseneGrundstuecke" Then
                Dim GrstZuw = New FGrstZuw(m_ds)
                GrstZuw.LiegId = liegId
                GrstZuw.ShowDialog(Me)
                GrstZuw.Dispose()
                ' Only this dialog tells the caller to reload, because assignments changed here
                ' affect what the host shows.
                e.ShouldReload = True
            End If
        Catch ex As Exception
            ' Dialog errors are shown to the user and do not propagate to the host.
            TORTERIO.LogHandler.ShowError(GetType(LiegMgmt), "Fehler beim Öffnen " + ControlChars.NewLine + ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Joins the IDs stored by Reports_Click with commas, for example "100001,100002"; returns an
    ''' empty string when the list is empty.
    ''' </summary>
    Private Function GetLigIDsForReport() As String
        If (m_ListSelLiegIDs?.Count > 0) Then
            Return String.Join(",", m_ListSelLiegIDs.ToArray())
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Starts the property short-info report for the IDs in e.SelectedIDs. It builds a quoted and
    ''' an unquoted ID list, opens a non-modal FReports window wired to this class's handlers, and
    ''' registers that window in m_ReportWindows. With no selection it only shows a message.
    ''' </summary>
    Public Overrides Sub Reports_Click(ByVal sender As System.Object, ByVal e As ShowReportEventArgs)
        Try

#Region "Liegenschaftskurzinfo"
            ' EditBericht13102014 - Voraussetzung ist, dass in der FDOC nur eine einzige GUID generiert wird UND JEDES mal (kostet Zeit) die Daten aus der Db ausgelesen werden!

            Dim liegKey(0) As String
            ' The report window is given this one placeholder key instead of the real IDs; the
            ' selected IDs reach the report through the SQL parameters below.
            liegKey(0) = "000000-000-000"     'Text für Dummy Eintrag


            Dim sKey As String = ""

            Dim sInString As String = ""
            Dim sInString2 As String = ""

            ' The list is reset on every report start, so UpdateReportDataset and
            ' GetLigIDsForReport always work on the latest selection, even for windows opened
            ' earlier.
            m_ListSelLiegIDs.Clear()
            For Each liegid As String In e.SelectedIDs
                ' Single quotes are doubled for SQL. IDs 100001 and A'B give "'100001','A''B',"
                ' here and "100001,A'B," in sInString2.
                sInString += "'" + liegid.Replace("'", "''") + "',"
                sInString2 += liegid + ","
                m_ListSelLiegIDs.Add(liegid)
            Next
            'letztes , entfernen
            sInString = sInString.TrimEnd(",")
            ' Only the trailing comma is removed, leaving lists such as "'100001','100002'" and
            ' "100001,100002".
            sInString2 = sInString2.TrimEnd(",")

            ' An empty quoted list means nothing was selected, so no window is opened.
            If sInString <> String.Empty Then
                Dim repdes As String = TORTERIO.PlugInLib.PlugInManager.ReportsPath
                ' The window opens in modal style with print and export output, using the reports
                ' folder, the shared connection and the current user name.
                Dim FRep As New TORTERIO.BLL.LROOE.FReports(repdes, "LIEG", liegKey, m_ds.Connection, sKey, LROOESecurityProvider.CurrentUser.Name, ReportWindowStyle.Modal, EnumReportAusgabe.PRINTANDEXPORT)
                'setting filter
                FRep.Filter = TORTERIO.BLL.LROOE.FReports.FilterScope.Liegenschaft

                '#Überwacht das Schliessen des Report Fensters um ggf. die zu öffnenden Reportfenster aus der Liste zu entfernen
                AddHandler FRep.FormClosing, AddressOf ReportFormClosing

                'Für das Tiling von mehreren Reports - Arrange Reportwindows
                AddHandler FRep.ArrangeReportWindows, AddressOf ArrangeReportWindows
                ' Minimize and restore requests from any one report window are applied to every
                ' window in m_ReportWindows.
                AddHandler FRep.MinimizeReportWindows, AddressOf MinimizeWindows
                AddHandler FRep.RestoreReportWindows, AddressOf RestoreWindows

                'wichtig: Um die Reports per Designer anapassen zu können, muss mit dem Eventhandler der DS noch zur Laufzzeit ersetzt werden!
                AddHandler FRep.UpdateReportDataSetEvent, AddressOf UpdateReportDataset

                ' Lets ReportNameChangedEvent show or hide the date controls when another report
                ' is picked inside the window.
                AddHandler FRep.ReportControl.ReportNameChangedEvent, AddressOf ReportNameChangedEvent

                ' "@ids" carries the quoted list for SQL IN clauses, "@idOhne" the plain comma
                ' list, and "@year" the current year.
                FRep.SQLParameters.Add("@ids", sInString)
                FRep.SQLParameters.Add("@idOhne", sInString2)
                FRep.SQLParameters.Add("@year", Now.Year)
                FRep.SQLParameters.Add("@TempPfad", TORTERIO.PlugInLib.PlugInManager.AppDataPath)

                Dim InventarIDs As String = ""
                ' Inventory rows are matched on the first six characters of their liegid, so every
                ' inventory entry under a selected property is included.
                Dim Sql3 As String = "select id from t_liegenschaft_inventarisierung where left(liegid,6) in (" + sInString + ")"
                Dim dt3 As DataTable = m_ds.RunQuery(Sql3)
                For Each dr3 As DataRow In dt3.Rows
                    InventarIDs = InventarIDs & dr3.Item("id") & ","
                Next
                ' The inventory IDs become a comma list with no trailing comma; it stays empty
                ' when no inventory rows match.
                InventarIDs = InventarIDs.TrimEnd(",")
                FRep.SQLParameters.Add("@inventarids", InventarIDs)

                ' Newly opened ReportControls have to be added the the collection
                m_ReportWindows.Add(FRep.ID, FRep)
                ' The window is registered before it is shown; a duplicate ID would make Add
                ' throw, and the outer Catch would then report the error.
                FRep.StartPosition = FormStartPosition.CenterScreen
                FRep.Show()
            Else
                MsgBox("Bitte wählen Sie zuerst die Liegenschaften aus, über welche Sie Informationen erhalten wollen!", MsgBoxStyle.Information, "Liegenschaftskurzinfo...")
            End If

#End Region 'Liegenschaftskurzinfo

        Catch ex As Exception
            ' Report start errors are shown to the user, not rethrown.
            TORTERIO.LogHandler.ShowError(GetType(LiegMgmt), "Fehler beim Report!" + ex.Message, ex)
        End Try
    End Sub

#Region "Reporting-Zusatzsteuerung mit mehreren Fenstern"

    ''' <summary>
    ''' Open report windows keyed by their FReports.ID; used by the tiling, minimize, restore and
    ''' update helpers and emptied by ReportFormClosing and CloseAllReportWindows.
    ''' </summary>
    Private m_ReportWindows As New Dictionary(Of Guid, TORTERIO.BLL.LROOE.FReports)
    ''' <summary>
    ''' Property IDs chosen at the last Reports_Click, shared with GetLigIDsForReport and the
    ''' reminder filter in UpdateReportDataset.
    ''' </summary>
    Private m_ListSelLiegIDs As New List(Of String)

    ''' <summary>
    ''' Removes a closing report window from m_ReportWindows so later tiling counts only open
    ''' windows. Any exception is swallowed, so closing never fails.
    ''' </summary>
    Private Sub ReportFormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs)
        Try
            Dim f As TORTERIO.BLL.LROOE.FReports = DirectCast(sender, TORTERIO.BLL.LROOE.FReports)
            Dim key As Guid = f.ID()


            ' Windows tagged "IGNORE" are being closed by CloseAllReportWindows, which is
            ' enumerating the dictionary; removing them here would change the collection during
            ' that loop.
            If m_ReportWindows.ContainsKey(key) AndAlso f.Tag <> "IGNORE" Then
                m_ReportWindows.Remove(key)
            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Closes and disposes every registered report window, then empties the dictionary once
    ''' afterwards.
    ''' </summary>
    Private Sub CloseAllReportWindows()
        Try
            For Each f As TORTERIO.BLL.LROOE.FReports In m_ReportWindows.Values
                ' The tag must be set before Close so ReportFormClosing leaves the dictionary
                ' untouched while this loop enumerates its Values.
                f.Tag = "IGNORE"
                f.Close()
                f.Dispose()
            Next
            ' Clearing after the loop replaces the per-window removals that the "IGNORE" tag
            ' suppressed.
            m_ReportWindows.Clear()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Pushes the current floor IDs and the current "NETTOFLAECHE" selection into every open report
    ''' window, so all of them show the same selection.
    ''' </summary>
    Private Sub UpdateReportWindows()
        ' Update ReportWindows
        Dim arObjectList() As String = ObjectKeyProvider.GetFloorIds_FromROOMs_SQLIn().Split(","c)
        Dim selectedObjects As String = ObjectKeyProvider.GetRKVIds_FromCurrentSel_SQLIn("NETTOFLAECHE")
        For Each f As TORTERIO.BLL.LROOE.FReports In m_ReportWindows.Values
            f.SelectedObjects = selectedObjects
            f.ObjectList = arObjectList
        Next
    End Sub


    ''' <summary>
    ''' Tile the Reportwindows on the current screen
    ''' </summary>
    ''' <remarks>Singlescreen only</remarks>
    Private Sub ArrangeReportWindows(sender As Object, e As EventArgs)

        ' The screen is taken from the window that raised the event, and all windows are tiled on
        ' that one screen.
        Dim screen_ As Screen = Screen.FromHandle(DirectCast(sender, TORTERIO.BLL.LROOE.FReports).Handle)
        ' Width is shared equally: a 1920 pixel working area with 3 windows gives 640, so the
        ' windows start at x = 0, 640 and 1280. With 7 windows, 1920 / 7 = 274.28 is rounded by
        ' CInt to 274.
        Dim iWidth As Integer = CInt(screen_.WorkingArea.Width / m_ReportWindows.Count)
        Dim i As Integer = 0
        For Each f As Form In m_ReportWindows.Values
            ' Minimized or maximized windows are returned to Normal first, because Location and
            ' Size apply only to the normal state.
            f.WindowState = FormWindowState.Normal
            f.Location = New Point(iWidth * i, 0)
            f.Size = New System.Drawing.Size(iWidth, screen_.WorkingArea.Height)
            i += 1

        Next
    End Sub

    ''' <summary>
    ''' Minimize all currently open report windows
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MinimizeWindows(sender As Object, e As EventArgs)
        ' Applies to every registered window, not only the one that raised the event.
        For Each f As Form In m_ReportWindows.Values
            f.WindowState = FormWindowState.Minimized
        Next
    End Sub


    ''' <summary>
    ''' Restore all currently open report windows
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub RestoreWindows(sender As Object, e As EventArgs)
        ' Restores every registered window to Normal state.
        For Each f As Form In m_ReportWindows.Values
            f.WindowState = FormWindowState.Normal
        Next
    End Sub

    ''' <summary>
    ''' Shows date controls only for the report whose lower-cased name is "cad_planänderungen" and
    ''' hides them for every other report.
    ''' </summary>
    Private Sub ReportNameChangedEvent(sender As Object, e As EventArgs)
        Dim repControl As Reporting.ucReports = DirectCast(sender, Reporting.ucReports)
        ' Hier muss abgefangen werden, welcher Repor selektiert wurde 
        If repControl.SelectedReport.ToString().ToLower() = "cad_planänderungen" Then
            ' The preset range runs from exactly one day before now up to now.
            repControl.ShowDateControls(Now.AddDays(-1), Now)
        Else
            repControl.HideDateControls()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Hier müssen die Änderungen an den Dataset durchgeführt werden. Aktuelle eigenes Handling für WORD-Templates
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub UpdateReportDataset(sender As Object, e As UpdateReportDataSetEventArgs)
        ' Chooses the data path by report type. Word and Excel reports are built here from the
        ' property data of the stored selection and written to files. For every other type,
        ' e.UpdatedData is set to a rebuilt copy of e.Data, chosen by report name and dataset
        ' name. Errors are shown, not rethrown.
        Try
            '#### WORD ####
            If e.ReportType = UpdateReportDataSetEventArgs.ReportTypes.WORD Then
                ' The property data is loaded for the IDs stored by the last Reports_Click; the
                ' dataset is disposed when the Using block ends.
                Using LigDataset As Data.DataSet = FMLiegenschaftsLayer.GetLigUniverse(m_ds, GetLigIDsForReport())
                    ' A Word document is produced only when the data contains a "Liegenschaften"
                    ' table, which is the only table handed to the template.
                    If LigDataset IsNot Nothing AndAlso LigDataset.Tables.Count > 0 AndAlso LigDataset.Tables.Contains("Liegenschaften") Then
                        ' The output goes to the user's Documents folder, named after the report
                        ' with a timestamp to the second, so runs in different seconds do not
                        ' overwrite each other.
                        Dim OutDocument As String = System.IO.Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), e.ReportName + "_" + Now.ToString("yyyyMMddHHmmss") + ".docx")
                        TORTERIO.BLL.Report.Word.NewWordFromTemplate(m_ds, e.ReportPath, OutDocument, LigDataset.Tables("Liegenschaften"))
                        ' The user is asked to open the file only if it was actually written.
                        If IO.File.Exists(OutDocument) AndAlso MsgBox("Möchten Sie den Bericht öffnen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Bericht...") = MsgBoxResult.Yes Then
                            Process.Start(OutDocument)
                        End If
                    End If
                End Using
            ElseIf e.ReportType = UpdateReportDataSetEventArgs.ReportTypes.EXCEL Then
                '#### EXCEL ####
                Using LigDataset As Data.DataSet = FMLiegenschaftsLayer.GetLigUniverse(m_ds, GetLigIDsForReport())
                    ' Unlike the Word branch, Excel accepts any table set and exports all of its
                    ' tables.
                    If LigDataset IsNot Nothing AndAlso LigDataset.Tables.Count > 0 Then
                        Dim excelConfig As New ExcelReportConfig(e.ReportName, e.ReportPath)
                        Dim foreignTranslations = TORTERIO.BLL.Report.Word.GetColumnDisplayNames(m_ds, 0, LigDataset.DataSetName)
                        UniversHelper.RemoveTabColumnsFromTable(LigDataset, Nothing, Nothing)
                        ' Column captions are replaced by display names where the translation
                        ' dictionary has an entry for the column name; the column names themselves
                        ' stay as they are.
                        If foreignTranslations IsNot Nothing AndAlso foreignTranslations.Count > 0 Then
                            For Each t As DataTable In LigDataset.Tables
                                For Each c As DataColumn In t.Columns
                                    If foreignTranslations.ContainsKey(c.ColumnName) Then
                                        c.Caption = foreignTranslations(c.ColumnName)
                                    End If
                                Next
                                ' AcceptChanges is called per table after its captions have been
                                ' set.
                                t.AcceptChanges()
                            Next
                        End If
                        ' The output path comes from excelConfig, which is checked for the file
                        ' before offering to open it.
                        TORTERIO.BLL.Report.Excel.WriteExcel(m_ds, LigDataset, excelConfig, True)
                        If IO.File.Exists(excelConfig.OutPutPath) AndAlso MsgBox("Möchten Sie den Bericht öffnen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Bericht...") = MsgBoxResult.Yes Then
                            Process.Start(excelConfig.OutPutPath)
                        End If
                    End If
                End Using
                'EXCEL
            Else
                ' Rebuilds the PC inventory report as one row per department and room with a
                ' device count. A room shared by several departments has its count split across
                ' them.
                If (e.ReportName = "PCInventar") Then
                    ' A copy is used so the original report data is not changed.
                    e.UpdatedData = e.Data.Copy()

                    ' The columns are untyped and therefore String; the count is stored as text.
                    Dim newTab As New DataTable
                    newTab.Columns.Add("Abtname")
                    newTab.Columns.Add("RKV_ID")
                    newTab.Columns.Add("Anzahl")
                    newTab.Columns.Add("Nutzung")
                    newTab.Columns.Add("Tuersnr")
                    newTab.Columns.Add("Flaeche")


                    Dim dict As New Dictionary(Of String, DataRow)
                    ' Room data is loaded for the property prefix of the first row's rkv_id. The
                    ' data needs at least one row and an rkv_id of at least six characters,
                    ' otherwise the outer Catch reports the error.
                    Dim sql As String = "select * from qrr_raum where rkv_id like '" + e.UpdatedData.Rows(0).Item("rkv_id").ToString.Substring(0, 6).Replace("'", "''") + "%'"
                    Dim dt As DataTable = m_ds.RunQuery(sql)
                    For Each dr As DataRow In dt.Rows
                        ' Dictionary.Add throws if the query returns the same rkv_id twice.
                        dict.Add(dr.Item("rkv_id"), dr)
                    Next


                    '##############
                    Dim dictRkvAnzahl As New Dictionary(Of String, String)
                    ' Collects, per room, the set of distinct department names; an empty name is
                    ' counted under the placeholder text.
                    Dim dictRkvNames As New Dictionary(Of String, HashSet(Of String))
                    For Each row1 As DataRow In e.UpdatedData.Rows
                        If (row1.Item("rkv_id").ToString <> String.Empty) Then
                            Dim rkvid As String = row1.Item("rkv_id")
                            Dim anbtname As String = row1.Item("name").ToString
                            If (anbtname = String.Empty) Then anbtname = "(keine Abteilung zugeordnet)"

                            If Not dictRkvNames.ContainsKey(rkvid) Then
                                dictRkvNames.Add(rkvid, New HashSet(Of String))
                            End If
                            If Not dictRkvNames(rkvid).Contains(anbtname) Then
                                dictRkvNames(rkvid).Add(anbtname)
                            End If

                            ' Counts rows per room; the String-typed dictionary holds the count as
                            ' text, so it is converted before adding one. Three rows for one room
                            ' end with the value 3.
                            If dictRkvAnzahl.ContainsKey(rkvid) Then
                                Dim i As Integer = CInt(dictRkvAnzahl(rkvid))
                                dictRkvAnzahl.Remove(rkvid)
                                dictRkvAnzahl.Add(rkvid, i + 1)
                            Else
                                dictRkvAnzahl.Add(rkvid, 1)
                            End If
                        End If
                    Next
                    ' Per department, every room it occupies is first given the room's full count;
                    ' shared rooms are corrected below.
                    Dim dict_AbtName_RkvIdAnzahl_temp As New Dictionary(Of String, Dictionary(Of String, Integer))
                    For Each row1 As DataRow In e.UpdatedData.Rows
                        If (row1.Item("rkv_id").ToString = String.Empty) Then Continue For
                        Dim rkvid As String = row1.Item("rkv_id")
                        Dim anbtname As String = row1.Item("name").ToString
                        If (anbtname = String.Empty) Then anbtname = "(keine Abteilung zugeordnet)"
                        If Not dict_AbtName_RkvIdAnzahl_temp.ContainsKey(anbtname) Then dict_AbtName_RkvIdAnzahl_temp.Add(anbtname, New Dictionary(Of String, Integer))
                        If Not dict_AbtName_RkvIdAnzahl_temp(anbtname).ContainsKey(rkvid) Then dict_AbtName_RkvIdAnzahl_temp(anbtname).Add(rkvid, dictRkvAnzahl(rkvid))
                    Next

                    ' For each room with more than one department, the count is split into
                    ' near-equal shares that add up to the total.
                    Dim dict_AbtName_RkvIdAnzahl As New Dictionary(Of String, Dictionary(Of String, Integer))
                    For Each s As String In dict_AbtName_RkvIdAnzahl_temp.Keys
                        For Each ss As String In dict_AbtName_RkvIdAnzahl_temp(s).Keys
                            If dictRkvNames(ss).Count > 1 Then
                                Dim anz As Integer = CInt(dictRkvAnzahl(ss))
                                ' Worked example: 7 devices across 3 departments gives 2.333.
                                ' Index 0 (even) takes Ceiling = 3, index 1 (odd) takes Floor = 2,
                                ' and the last share is 7 - 5 = 2, so the shares are [3, 2, 2].
                                Dim doubleanz As Double = anz / dictRkvNames(ss).Count
                                Dim ls As New List(Of Integer)
                                Dim iSum As Integer = 0
                                ' Only Count - 1 shares are rounded; the last share takes the
                                ' remainder so the sum always equals the room count. For 5 over 2
                                ' departments: Ceiling(2.5) = 3, then 5 - 3 = 2.
                                For i As Integer = 0 To dictRkvNames(ss).Count - 2
                                    Dim j As Integer
                                    If (i Mod 2 <> 0) Then
                                        j = CInt(Math.Floor(doubleanz))
                                    Else
                                        j = CInt(Math.Ceiling(doubleanz))
                                    End If
                                    ls.Add(j)
                                    iSum += j
                                Next
                                'letzter wert
                                Dim k As Integer = anz - iSum
                                ls.Add(k)

                                Dim ii As Integer = 0
                                ' Shares are handed out in the set's enumeration order.
                                ' ContainsKey keeps the first assignment when the same room is
                                ' reached again through another department.
                                For Each s3 As String In dictRkvNames(ss)
                                    If (Not dict_AbtName_RkvIdAnzahl.ContainsKey(s3)) Then dict_AbtName_RkvIdAnzahl.Add(s3, New Dictionary(Of String, Integer))
                                    If (Not dict_AbtName_RkvIdAnzahl(s3).ContainsKey(ss)) Then
                                        dict_AbtName_RkvIdAnzahl(s3).Add(ss, ls(ii))
                                    End If
                                    ii += 1
                                Next
                            End If
                        Next
                    Next
                    ' The split shares overwrite the full counts written earlier, so rooms with a
                    ' single department keep their full count.
                    For Each s As String In dict_AbtName_RkvIdAnzahl.Keys
                        For Each ss As String In dict_AbtName_RkvIdAnzahl(s).Keys
                            dict_AbtName_RkvIdAnzahl_temp(s)(ss) = dict_AbtName_RkvIdAnzahl(s)(ss)
                        Next
                    Next


                    ' One output row per department and room; Nutzung, Tuersnr and Flaeche stay
                    ' empty when the room was not found in the room query.
                    For Each s As String In dict_AbtName_RkvIdAnzahl_temp.Keys
                        For Each ss As String In dict_AbtName_RkvIdAnzahl_temp(s).Keys
                            Dim row As DataRow = newTab.NewRow
                            ' The lower-case names still find the "Abtname" style columns, because
                            ' DataRow column lookup falls back to a case-insensitive match.
                            row.Item("abtname") = s
                            row.Item("rkv_id") = ss
                            row.Item("anzahl") = dict_AbtName_RkvIdAnzahl_temp(s).Item(ss)

                            If (dict.ContainsKey(ss)) Then
                                row.Item("nutzung") = dict(ss).Item("Nutzung")
                                row.Item("Tuersnr") = dict(ss).Item("tuersnr")
                                row.Item("Flaeche") = dict(ss).Item("flaeche")
                            End If

                            newTab.Rows.Add(row)
                        Next
                    Next
                    ' The rebuilt table fully replaces the copied report data.
                    e.UpdatedData = newTab
                Else
                    'Liegblatt Grundinfo
                    '*****************************************************************************************************************************
                    If e.ReportName.Contains("Liegenschaftsdatenblatt") Then
                        e.UpdatedData = e.Data.Copy() ' create a copy (otherwise the object referendce remains and the original report file is changed. 
                        ' Grundinfo dataset: adds two logo path columns, fills area and parking
                        ' totals, resolves the person fields to display names and writes the
                        ' overview images to temp files.
                        If e.DataSetName = "FM_LIEG_T_LIEG_Liegblatt1_Grundinfo" Then
                            e.UpdatedData.Columns.Add("logo0", GetType(String))
                            e.UpdatedData.Columns.Add("logo1", GetType(String))
                            With e.UpdatedData
                                Dim dtTmp As New DataTable
                                ' All totals are computed once, from the first row's liegid, and
                                ' then written into every row; the table must have at least one
                                ' row.
                                Dim Nettoflaeche As Double = FMCommon.GetNettoFlaeche(m_ds, .Rows(0).Item("liegid"), dtTmp, False)
                                Dim Bruttoflaeche As Double = FMCommon.GetBruttoFlaeche(m_ds, .Rows(0).Item("liegid"), dtTmp)
                                Dim NettoflaecheFON As Double = FMCommon.GetNettoFlaecheOhneNOF(m_ds, .Rows(0).Item("liegid"), dtTmp)
                                Dim AnzahlParkplaetze As Integer = FMCommon.GetAnzahlParkplatz(m_ds, .Rows(0).Item("liegid"))

                                '2.September 2015 => muss mit diesem Textausdruck übergeben werden. Datentyp enspricht sonst nicht definierten Report
                                Dim separated As String = ""
                                Dim separated1 As String = ""
                                Dim list As New List(Of String)
                                Dim list1 As New List(Of String)
                                ' Whole values are added only once. Each value is appended without
                                ' a separator, so the split below relies on every stored value
                                ' ending in ";".
                                For Each dr As DataRow In .Rows
                                    If Not IsDBNull(dr.Item("cafm_betr")) AndAlso Not list1.Contains(dr.Item("cafm_betr")) Then

                                        separated = separated & dr.Item("cafm_betr")
                                        list1.Add(dr.Item("cafm_betr"))
                                    End If

                                    If Not IsDBNull(dr.Item("brand_beauf")) Then
                                        ' (2.Feb.2015) Alarmeinrichtung wird doppelt ausgegeben, wenn Brandschutzbeauftragter und Sicherheitsbeauftragter ident sind
                                        If Not list.Contains(dr.Item("brand_beauf")) Then
                                            '11.08.2015 Feuerwehr wird doppelt ausgegeben, wenn Brandschutzbeauftragter und Sicherheitsbeauftragter ident sind
                                            separated1 = separated1 & dr.Item("brand_beauf")
                                        End If
                                        ' The value is recorded after the check, so later rows
                                        ' carrying the same value are skipped.
                                        list.Add(dr.Item("brand_beauf"))
                                    End If
                                Next
                                ' 26.01.16 schreibweise: "Alarmeinrichtung GmbH", wollen wir nicht als Dublette übergeben
                                Dim strSeparatedArr As String() = separated.ToString.Split(";")
                                Dim texc As String = ""
                                ' Example: "A;" and "B;" concatenate to "A;B;", which splits into
                                ' ["A", "B", ""]. The loop stops at Length - 2 and skips the empty
                                ' tail, then resolves "A" and "B" to display names joined by
                                ' commas.
                                For i = 0 To strSeparatedArr.Length - 2 'der letzte Eintrag hat keinen Text, daher -2
                                    Dim k As String = FMCommon.GetIdentFromPNR(m_ds, strSeparatedArr(i))
                                    texc += k + ","
                                Next

                                ' Strings arrays with separators ";" ... aus dem array alle Einträge auflisten ohne Dublette
                                Dim strSeparatedArr1 As String() = separated1.ToString.Split(";")
                                Dim tex As String = ""
                                For i = 0 To strSeparatedArr1.Length - 2 'der letzte Eintrag hat keinen Text, daher -2
                                    Dim k As String = FMCommon.GetIdentFromPNR(m_ds, strSeparatedArr1(i))
                                    tex += k + ","
                                Next

                                ' Every row gets the same resolved names (trailing comma trimmed)
                                ' and the same totals.
                                For Each dr As DataRow In .Rows
                                    dr.Item("cafm_betr") = texc.ToString.TrimEnd(",")
                                    dr.Item("brand_beauf") = tex.ToString.TrimEnd(",")
                                    dr.Item("nettoflaeche") = Nettoflaeche
                                    dr.Item("bruttoflaeche") = Bruttoflaeche
                                    dr.Item("NettoFlaecheFON") = NettoflaecheFON
                                    dr.Item("parkplaetze") = AnzahlParkplaetze
                                    Dim tempPath As String = System.IO.Path.GetTempPath
                                    ' The fixed temp logo files are deleted before each row, so a
                                    ' row with no image does not pick up the previous row's file.
                                    If IO.File.Exists(tempPath + "\logo0.jpg") Then
                                        IO.File.Delete(tempPath + "\logo0.jpg")
                                    End If
                                    If IO.File.Exists(tempPath + "\logo1.jpg") Then
                                        IO.File.Delete(tempPath + "\logo1.jpg")
                                    End If
                                    ' Overview documents are looked up by the row's liegid and
                                    ' category; the first match becomes logo0 and the second
                                    ' logo1.
                                    Dim sql = "select * from ixdoc where rkvid='" & dr.Item("liegid").ToString.Replace("'", "''") & "' and categories='LiegenschaftUebersicht'"
                                    Dim odt = m_ds.RunQuery(sql)
                                    If odt.Rows.Count > 0 Then
                                        Dim ofile As String = odt.Rows(0).Item("path") & "\" & odt.Rows(0).Item("label") & "." & odt.Rows(0).Item("ext")
                                        If IO.File.Exists(ofile) Then
                                            ' Using releases the source image, which
                                            ' Image.FromFile keeps locked while it is open.
                                            Using oimg As System.Drawing.Image = System.Drawing.Image.FromFile(ofile)

                                            ' GetThumbnailImage requires an abort callback. The
                                            ' thumbnail keeps the original size and is re-encoded
                                            ' as JPEG.
                                            Dim myCallback2 As New System.Drawing.Image.GetThumbnailImageAbort(AddressOf ThumbnailCallback)
                                            Using thumb As System.Drawing.Image = oimg.GetThumbnailImage(oimg.Width, oimg.Height, myCallback2, New IntPtr(100))
                                                thumb.Save(tempPath + "\logo0.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                                            End Using
                                            End Using
                                            ' The report receives the image as a file URL pointing
                                            ' into the temp folder.
                                            dr.Item("logo0") = "file:///" & tempPath & "\logo0.jpg"
                                        End If

                                        ' A second image is written only when the query returns a
                                        ' second document.
                                        If odt.Rows.Count > 1 Then
                                            Dim ofile1 As String = odt.Rows(1).Item("path") & "\" & odt.Rows(1).Item("label") & "." & odt.Rows(1).Item("ext")
                                            If IO.File.Exists(ofile1) Then
                                                Using oimg As System.Drawing.Image = System.Drawing.Image.FromFile(ofile1)

                                                Dim myCallback As New System.Drawing.Image.GetThumbnailImageAbort(AddressOf ThumbnailCallback)
                                                Using thumb As System.Drawing.Image = oimg.GetThumbnailImage(oimg.Width, oimg.Height, myCallback, New IntPtr(100))
                                                    thumb.Save(tempPath + "\logo1.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                                                End Using
                                                End Using
                                                dr.Item("logo1") = "file:///" & tempPath & "\logo1.jpg"
                                            End If
                                        End If
                                    End If
                                Next
                            End With
                        ElseIf e.DataSetName = "FM_LIEG_T_LIEG_Liegblatt4_Energie" Then
                        ElseIf e.DataSetName = "LiegDatenSparkasseOOE" Then
                            With e.UpdatedData
                                Dim strImgPath As String = ""
                                For Each dr As DataRow In .Rows
                                    ' For this dataset, the first document of the given category
                                    ' for the row's liegid becomes logo0.
                                    Dim sql = "select * from ixdoc where rkvid='" & dr.Item("liegid").ToString.Replace("'", "''") & "' and ID in (select DocID from T_DOC_EXT where CategoryID=1755)"
                                    Dim odt = m_ds.RunQuery(sql)
                                    If odt.Rows.Count > 0 Then
                                        Dim doc As Document = TORTERIO.BLL.Documents.DocumentHelper.LoadDocument(CInt(odt.Rows(0).Item("id")), m_ds)
                                        ' Stored document data is saved under a new GUID name in
                                        ' the temp folder, keeping the file extension, so rows
                                        ' never overwrite each other's images.
                                        If Not doc.Data Is Nothing Then
                                            strImgPath = TORTERIO.Utilites.Info.TempFolder
                                            strImgPath = System.IO.Path.Combine(strImgPath, (System.Guid.NewGuid.ToString() + System.IO.Path.GetExtension(doc.DestFile)))
                                            doc.Save(strImgPath)
                                            Dim strSig As String = "file:///" & strImgPath
                                            dr.Item("logo0") = strSig

                                        Else
                                            ' Without loaded data, the URL is built from the
                                            ' document's stored path, label and extension.
                                            Dim strSig As String = "file:///" & odt.Rows(0).Item("path") & "\" & odt.Rows(0).Item("label") & "." & odt.Rows(0).Item("ext")
                                            dr.Item("logo0") = strSig
                                        End If
                                    End If


                                Next
                            End With
                        ElseIf e.DataSetName = "LiegUebersicht" OrElse e.DataSetName.Contains("NGFBGF") Then
                            With e.UpdatedData
                                ' Gross and net floor areas are recalculated for each row's own
                                ' LiegID with a fresh work table.
                                For Each dr As DataRow In .Rows

                                    Dim dtTmp As New DataTable
                                    dr.Item("BGF") = FormatNumber(FMCommon.GetBruttoFlaeche(m_ds, dr.Item("LiegID"), dtTmp), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                                    dr.Item("NGF") = FormatNumber(FMCommon.GetNettoFlaeche(m_ds, dr.Item("LiegID"), dtTmp, False), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                                    dr.Item("BGF") = FMCommon.GetBruttoFlaeche(m_ds, dr.Item("LiegID"), dtTmp)
                                    dr.Item("NGF") = FMCommon.GetNettoFlaeche(m_ds, dr.Item("LiegID"), dtTmp, False)
                                Next
                            End With
                        ElseIf e.DataSetName = "Vertrag" Then
                            With e.UpdatedData
                                For Each dr As DataRow In .Rows

                                    ' Blank amounts are replaced with 0, because the report
                                    ' expects numbers here.
                                    If dr.Item("BKAkonto").ToString = "" Then dr.Item("BKAkonto") = 0
                                    If dr.Item("MietflaecheMV").ToString = "" Then dr.Item("MietflaecheMV") = 0
                                    If IsDBNull(dr.Item("VertragsID")) Then
                                        dr.Item("aktuelleMiete") = 0
                                        dr.Item("MieteProM2") = 0
                                    Else
                                        dr.Item("aktuelleMiete") = CDbl(FMProzessDokumente.GetLetztePreishistorieVertragsID(m_ds, dr.Item("VertragsID")))
                                        ' Rent per square metre is the latest rent divided by the
                                        ' rented area, for example 1200 / 80 = 15; an area of 0
                                        ' yields 0 instead of a division.
                                        dr.Item("MieteProM2") = If(CDbl(dr.Item("MietflaecheMV")) = 0, 0, CDbl(FMProzessDokumente.GetLetztePreishistorieVertragsID(m_ds, dr.Item("VertragsID")) / dr.Item("MietflaecheMV")))
                                    End If
                                Next
                            End With
                        ElseIf e.DataSetName = "Mieter" Then
                            '#2017-04-05 Da die Spalte Nettoflaeche fix NonNullable Nummer130403 modifiziert wird (Spaltendef oben) wenn nur whitespaces drinstehen 
                            With e.UpdatedData
                                For Each dr As DataRow In .Rows
                                    ' Blank cost fields are set to 0, as the existing comment
                                    ' explains for this column set.
                                    If dr.Item("BK").ToString = "" Then dr.Item("BK") = 0 ' BKAkonto
                                    If dr.Item("hzk").ToString = "" Then dr.Item("hzk") = 0
                                Next
                            End With
                        End If

                        ' Hier wird der Bericht für die "Erinnungen von Personen"verändert. Wenn ein benutzer nur bestimmte Liegenschaft sehen darf, 
                        '   dann diese filtern
                    ElseIf e.ReportName.Contains("Erinnerungen Personen") Then
                        ' Reminder report: each person row is given the address data of a
                        ' property, then rows outside the current selection and rows the user may
                        ' not read are removed.
                        Dim table As DataTable = e.Data.Copy()
                        For Each dr As DataRow In table.Rows
                            ' Weitere Daten dazu holen
                            Dim strQY As String = ""
                            ' The query finds properties linked to the person through the room
                            ' prefix, limited to versions matching the BER_ID and Bestand
                            ' conditions.
                            strQY = strQY & " select lieg.LIEGID,lieg.Wirtschaftskoerper,lieg.Strasse + ' ' + lieg.Hausnr + ', ' + lieg.PLZ + ' ' + lieg.Ort  as adresse from t_fm_belegpers bpers" + vbNewLine
                            strQY = strQY & " left join T_LIEGENSCHAFT lieg on lieg.LIEGID = left(bpers.rkv_id,6) " + vbNewLine
                            strQY = strQY & "  where bpers.version_id in (select id from t_fm_version where BER_ID=2 and Bestand=1 )" + vbNewLine
                            ' splitpnr takes priority over pnr as the person key; quotes are
                            ' doubled before they go into the SQL.
                            If dr("splitpnr").ToString <> String.Empty Then
                                strQY = strQY & "  and PNR='" & dr("splitpnr").ToString.Replace("'", "''") & "'" + vbNewLine
                            Else
                                strQY = strQY & "  and PNR='" & dr("pnr").ToString.Replace("'", "''") & "'" + vbNewLine
                            End If
                            strQY = strQY & "  and lieg.LIEGID is not null" + vbNewLine

                            Dim ds As DataTable = m_ds.RunQuery(strQY)
                            ' Only the first match is used; a row with no match keeps its original
                            ' liegid and is then filtered against the selection.
                            If ds.Rows.Count() > 0 Then
                                dr("Wirtschaftskoerper") = ds.Rows(0).Item("wirtschaftskoerper").ToString
                                dr("Adresse") = ds.Rows(0).Item("adresse").ToString
                                dr("liegid") = ds.Rows(0).Item("liegid").ToString
                            End If
                        Next

                        ' Nur Fehler wegen korregieren
                        Dim delList As New ArrayList
                        ' Rows are collected first and removed afterwards, because removing rows
                        ' while enumerating table.Rows would break the loop.
                        For Each dr2 As DataRow In table.Rows
                            If m_ListSelLiegIDs.Contains(dr2("liegid").ToString) = False Then
                                delList.Add(dr2)
                            End If
                        Next

                        For Each drDel As DataRow In delList
                            table.Rows.Remove(drDel)
                        Next

                        ' Nur wenn der User weniger als 100 hat
                        If m_SecPolicy.GroupLevel > 100 Then
                            ' The per-property read check runs only when the module GroupLevel is
                            ' above 100; at 100 or below, every selected row stays.
                            Dim delList2 As New ArrayList
                            For Each dr As DataRow In table.Rows
                                Try
                                    Dim secp As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicyProjectDependend("Liegenschaftsmanagement", dr("LIEGID"))
                                    If secp.AllowRead = False Then
                                        delList2.Add(dr)
                                    End If
                                Catch ex As Exception
                                    ' A row whose permission lookup throws is treated like a
                                    ' denied row and removed.
                                    delList2.Add(dr)
                                End Try
                            Next

                            ' Fehlerhafte wieder löschen
                            For Each dr As DataRow In delList2
                                table.Rows.Remove(dr)
                            Next
                        End If

                        ' The filtered copy replaces the report data.
                        e.UpdatedData = table
                    ElseIf e.ReportName.Contains("Mitteilungsbericht") Then
                        Dim table As DataTable = e.Data.Copy()
                        ' For the defect dataset, each row gets a header image and plan images,
                        ' and one extra row is added per defect photo.
                        If e.DataSetName = "MitteilungsberichtMangel" Then
                            Dim newDataSet As List(Of DataRow) = New List(Of DataRow)
                            For Each dr As DataRow In table.Rows
                                ' Every row receives the same fixed document as its header image,
                                ' oriented but not resized.
                                dr("HeaderBild") = GetDocumentImageCorrected(m_ds, 294 _
                                                                   , Nothing)
                                ' Die mangel_uid Informationen über dokument dazu zuordnen (Für das Hauptbild)
                                If Not IsDBNull(dr("PLAN_ID")) Then
                                    ' Plan images are made only when the row has a plan; X and Y
                                    ' give the point the images are centred on.
                                    Dim plan_id As System.Guid = CType(dr("PLAN_ID"), System.Guid)

                                    Dim isPoint As TORTERIO.TORTERIOGeometrics.TORTERIOPoint

                                    isPoint = New TORTERIO.TORTERIOGeometrics.TORTERIOPoint(dr("X"), dr("Y"))
                                    Dim diameter As Double = 0.4925373134328358 'm
                                    Dim Radius As Integer = 8 'Meter
                                    Dim picWidthM As Double = Radius * diameter
                                    Dim picWidthPx As Integer = 1400
                                    ' picWidthM = 8 × 0.4925… ≈ 3.94, so ratio = 1400 × 3.94 / 8 ≈
                                    ' 689.55, which CInt rounds to 690.
                                    Dim ratio As Double = CType(picWidthPx * picWidthM / Radius, Double)
                                    Dim imgOverview As Integer = 2

                                    Dim PlanImageDetail As Byte() = FMWebPlan.GetPlanImageFromPoint(m_ds, plan_id, Nothing, isPoint _
                                        , Radius, picWidthM, picWidthPx, CInt(ratio), False)
                                    ' Get the overview image
                                    Dim PlanViewOverview As Byte() = FMWebPlan.GetPlanOverview(m_ds, plan_id, Nothing, imgOverview, isPoint _
                                        , Radius, picWidthM, picWidthPx, CInt(ratio))

                                    ' Both images are stored as raw bytes in the row.
                                    dr("UebersichtBildGross") = PlanImageDetail
                                    dr("UebersichtBildKlein") = PlanViewOverview
                                End If

                                ' 21.07.2016 - Bilder

                                Dim strQY As String = ""
                                ' The query finds the defect's documents through plan, project and
                                ' document joins; a document is matched when its RKVID ends with
                                ' the lower-cased defect id.
                                strQY = strQY & " select mangel.MANGEL_UID,doc.ID,doc.Name" & vbNewLine
                                strQY = strQY & "from T_FM_BAUDOKU_MANGEL mangel" & vbNewLine
                                strQY = strQY & "left join T_FM_BAUDOKU_POSITION pos on mangel.MANGEL_UID=pos.MANGEL_UID" & vbNewLine
                                strQY = strQY & "left join fmsProjectWebPlan fmsPlan on pos.DWF_PATH + '\' + pos.DWF_NAME = fmsPlan.DWF_NAME and fmsPlan.END_DATE is null" & vbNewLine
                                strQY = strQY & "left join fmsProject fms on fmsPlan.PROJECT_ID = fms.Id " & vbNewLine
                                strQY = strQY & "left join ixDoc doc on right(doc.RKVID,len(lower(mangel.mangel_uid)))=lower(mangel.mangel_uid)" & vbNewLine
                                strQY = strQY & "left join t_doc_bin bin on doc.id=bin.DocId" & vbNewLine
                                strQY = strQY & "where " & vbNewLine
                                strQY = strQY + "fmsPlan.PROJECT_ID=12 and not doc.id is null and mangel.mangel_uid='" & dr("mangel_uid").ToString.Replace("'", "''") & "'" + vbNewLine
                                Dim ods As DataTable = m_ds.RunQuery(strQY)

                                Dim iCount As Integer = 0
                                If ods.Rows.Count > 0 Then
                                    For Each drV As DataRow In ods.Rows
                                        iCount += 1

                                        ' New photo rows carry only the defect id, the image, its
                                        ' name and its side; they are buffered because the table
                                        ' is being enumerated.
                                        Dim ndr As DataRow = table.NewRow()
                                        ndr("mangel_uid") = dr("mangel_uid")
                                        ndr("bild1") = GetDocumentImageCorrected(m_ds, drV("id") _
                                                                   , New Size(0, 1000))
                                        ndr("bild1Name") = drV("Name")
                                        ' The side alternates per photo: the 1st and 3rd get 1,
                                        ' the 2nd and 4th get 2.
                                        ndr("BildLR") = If(iCount Mod 2 = 0, 2, 1)
                                        newDataSet.Add(ndr)
                                    Next
                                End If
                            Next
                            ' Buffered photo rows are appended after the loop, below all original
                            ' rows.
                            For Each dr2 As DataRow In newDataSet
                                table.Rows.Add(dr2)
                            Next
                            e.UpdatedData = table
                        End If
                    End If
                End If

            End If 'e.ReportType = UpdateReportDataSetEventArgs.ReportTypes.WORD Then

        Catch ex As Exception
            ' Any failure while rebuilding report data is shown, not rethrown.
            TORTERIO.LogHandler.ShowError(GetType(LIGMan), "Fehler beim Report!" + ex.Message, ex)
        End Try
    End Sub


    '18.01.2016 Auslagerung der Abarbeitung der Callbackfunktion
    Public Function ThumbnailCallback() _
       As Boolean
        ' Returning False tells GetThumbnailImage never to abort thumbnail creation.
        Return False
    End Function

    ''' <summary>
    ''' Loads a document and returns its bytes. Pictures get their orientation corrected and, when a
    ''' size is given, are resized as well; all other documents come back unchanged.
    ''' </summary>
    Private Function GetDocumentImageCorrected(ByVal ds As TORTERIODataSource, ByVal docid As Integer, ByVal size As Size?) As Byte()
        '20160708: using größenanpassung kommt ausgedehntes (tiles) Bild raus.. 
        Dim document As Document = Documents.DocumentHelper.GetDocumentWeb(docid, ds, True)
        ' The picture check receives a random GUID name with the document's extension, so only the
        ' extension affects the result.
        If FMDocuments.IsPicture(System.Guid.NewGuid.ToString + System.IO.Path.GetExtension(document.DestFile)) Then
            If size.HasValue Then
                document.Data = FMDocuments.CorrectPictureOrientationAndResize(document.Data, size.Value)
            Else
                document.Data = FMDocuments.CorrectPictureOrientation(document.Data)
            End If
        End If
        Return document.Data
    End Function

End Class
