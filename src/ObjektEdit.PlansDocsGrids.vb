' Fills three views of the object editor: a plan list built from archive folders and drawing rows,
' a document list with per-category counts, and an editable building-component grid with inline
' validation and row deletion. The plan list is built in two passes: folder files are added first,
' keyed by file name, and database drawing rows then reuse any item whose key matches. The
' document list shows one entry per category word with its document count, and it can hide entries
' whose count is zero. The grid's validation handlers share m_cellinerror and m_errorToolTip: a
' failed check stores the cell, hovering shows its error, and ending the edit clears both. The
' right-click row menu is created per click and disposed by whichever of its two handlers runs.
Imports System.Data.Common
Imports System.IO
Imports TORTERIO
Imports TORTERIO.PlugInLib
Imports TORTERIO.XMLStructure
Imports GarlaRen.ObjektMgmt

Partial Public Class ObjektEdit
    Inherits System.Windows.Forms.UserControl

    '#Region "Plan Grid"


    Private Sub OpenPlanData()
        ' DirectoryNotFoundException and UnauthorizedAccessException are caught and ignored, so a
        ' missing or unreadable folder leaves the list partly filled with no message; any other
        ' exception is shown in a message box.
        Try

            Dim syncFile As String = String.Empty
            'Hauptverzeichnis


            syncFile = CStr(m_PluginManager.QueryInformation(m_LiegId, "FMS Baum", "OBJMan"))
            ' CStr of a Nothing result stays Nothing, so a missing root path shows the error
            ' label, hides the list and skips both passes.
            If syncFile Is Nothing = True Then
                lbFehlerPlan.Text = "Stammpfad für das Laden des Planverzeichnis konnte nicht gefunden werden."
                lstPlanDir.Visible = False
                Exit Sub
            Else
                ' Clearing the label lets a later successful load remove an earlier error text.
                lbFehlerPlan.Text = ""
            End If

            ' InStrRev is 1-based, so the substring keeps the trailing separator:
            ' "C:\a\b\tree.xml" has its last "\" at position 7 and becomes "C:\a\b\". With no
            ' separator, InStrRev returns 0, the result is "", and Directory.Exists then skips the
            ' folder pass.
            syncFile = syncFile.Substring(0, InStrRev(syncFile, System.IO.Path.DirectorySeparatorChar))

            Dim MainPath As String = String.Empty

            If System.IO.Directory.Exists(syncFile) Then
                ' Looks for a folder named "<LiegId>_<ObjId>_*" first and falls back to
                ' "<LiegId>_*". For LiegId 12 and ObjId 3 the patterns are "12_3_*" and then
                ' "12_*", and the first directory returned is used.
                MainPath = System.IO.Directory.GetDirectories(syncFile, m_LiegId & "_" & m_ObjId & "_*", System.IO.SearchOption.TopDirectoryOnly).FirstOrDefault
                If MainPath = Nothing Then
                    MainPath = System.IO.Directory.GetDirectories(syncFile, m_LiegId & "_*", System.IO.SearchOption.TopDirectoryOnly).FirstOrDefault
                End If

                If MainPath IsNot Nothing Then
                    ' The drawing subfolder name comes from the property service and defaults to
                    ' "PLANARCHIV".
                    Dim importPath As String = IO.Path.Combine(MainPath, PropertyService.Get("RKVView.Liegenschaftsmanagement.DrawingRootFolder", "PLANARCHIV"))

                    ' 1. Dateien laden, die in einem Plangroup im Verzeichnis sind > SCANS
                    For Each pg As PlanGroup In m_plangroups
                        ' Ext holds ';'-separated file patterns. A group with no pattern gets no
                        ' folder items, although it can still be picked as the scan group below.
                        If pg.Ext <> String.Empty Then
                            'Wenn mindestens eine Extension in der Config enthalten, dann sollen Dateien in der Liste erfasst werden.
                            Dim lvGrp As ListViewGroup = lstPlanDir.Groups.Add(pg.GrpName, pg.GrpName)
                            Dim syncpfad As String = IO.Path.Combine(importPath, pg.DirName)
                            Dim di As New System.IO.DirectoryInfo(syncpfad)
                            If System.IO.Directory.Exists(di.FullName) Then
                                Dim filelist() As IO.FileInfo = Nothing
                                ' Each pattern is queried separately, and the results are appended
                                ' in pattern order.
                                For Each ext As String In pg.Ext.Split(CChar(";"))
                                    Dim tempList() As IO.FileInfo = di.GetFiles(ext)
                                    If filelist Is Nothing Then
                                        filelist = tempList
                                    Else
                                        ' Grows the array and copies the new batch into its tail.
                                        ' With 3 files so far and 2 new ones, the array grows to 5
                                        ' and the batch is copied from index 3.
                                        Array.Resize(filelist, filelist.Length + tempList.Length)
                                        tempList.CopyTo(filelist, filelist.Length - tempList.Length)
                                    End If
                                Next

                                ' Ext is non-empty here, so Split yields at least one pattern and
                                ' filelist is always assigned before this loop.
                                For Each planFile As System.IO.FileInfo In filelist
                                    ' The key is the bare file name. A file named like a drawing
                                    ' key, for example "12-7.pdf", is later matched and reused by
                                    ' the database pass.
                                    Dim key As String = System.IO.Path.GetFileNameWithoutExtension(planFile.FullName)
                                    Dim lvi As ListViewItem = lstPlanDir.Items.Add(key, key, "")
                                    lvi.SubItems.Add(Format(planFile.LastWriteTime, "dd.MM.yyyy HH:mm"))
                                    lvi.Group = lvGrp
                                    lvi.Tag = planFile.FullName
                                Next
                            End If
                        End If
                    Next
                End If
            End If

            ' 2. Scans aus Datenbank aufbauen
            Dim scanplg As PlanGroup = Nothing
            ' Takes the first plan group whose lower-cased name contains "scan" as the target for
            ' database drawings.
            For Each pg As PlanGroup In m_plangroups
                If pg.GrpName <> String.Empty Then
                    If pg.GrpName.ToLower Like "*scan*" Then
                        scanplg = pg
                        Exit For
                    End If
                End If
            Next

            If scanplg IsNot Nothing Then
                Dim lvg As ListViewGroup = Nothing
                ' Reuses the group created in the folder pass when the names match, so folder
                ' scans and database scans share one group.
                If lstPlanDir.Groups.Item(scanplg.GrpName) Is Nothing Then
                    lvg = lstPlanDir.Groups.Add(scanplg.GrpName, scanplg.GrpName)
                Else
                    lvg = lstPlanDir.Groups.Item(scanplg.GrpName)
                End If

                If lvg IsNot Nothing Then
                    Try
                        ' The connection is closed both after the loop and in the catch block.
                        m_dataSource.OpenConnection()
                        ' Results are ordered by plan type and sort name. Items are appended in
                        ' this order, and reused folder items are moved to the end.
                        Dim sql As String = "SELECT distinct T_DWG.*,fmsproject.dwf FROM T_DWG" _
                        & " INNER JOIN fmsProject on T_DWG.DWG_PRJNummer=fmsProject.RKV_KEY" _
                        & " WHERE T_DWG.DWG_PRJNummer=@liegid" _
                        & " ORDER BY dwg_Planart,rkv_view_namesort"

                        Dim cmd As DbCommand = m_dataSource.Connection.CreateCommand
                        cmd.CommandText = sql
                        cmd.Parameters.Add(m_dataSource.GetNewParameter("liegid", m_LiegId))
                        Dim dt As New DataTable
                        m_dataSource.GetDataAdapter(cmd).Fill(dt)
                        cmd.Dispose()

                        For Each dr As DataRow In dt.Rows

                            ' The key joins project number and drawing number, for example 12 and
                            ' 7 give "12-7", matching the folder-pass key format.
                            Dim key As String = dr("dwg_PRJnummer") & "-" & dr("dwg_nummer")

                            ' Appending "\" makes GetDirectoryName return the dwf path itself:
                            ' "D:\scans" becomes "D:\scans\" and then "D:\scans". An empty dwf
                            ' gives "\", a root, for which GetDirectoryName returns Nothing.
                            Dim scanPath As String = Path.GetDirectoryName(dr("dwf").ToString & "\")
                            If scanPath Is Nothing Then
                                ' The fallback appends to the full value returned by
                                ' QueryInformation, not to the shortened directory used in the
                                ' folder pass.
                                scanPath = m_PluginManager.QueryInformation(m_LiegId, "FMS Baum", "OBJMan") & "\PLANARCHIV\SCANPLAENE"
                            End If

                            ' For example "D:\scans", key "12-7" and ext "pdf" give
                            ' "D:\scans\12-7.pdf".
                            Dim filename As String = scanPath + "\" & key & "." & dr("ext")

                            Dim lvi As ListViewItem
                            ' A matching folder item is removed and re-added so it follows
                            ' database order, and its stored path replaces the computed file name.
                            If lstPlanDir.Items.ContainsKey(key) Then
                                lvi = lstPlanDir.Items(key)
                                lvi.Name = key
                                lstPlanDir.Items.Remove(lvi)
                                lstPlanDir.Items.Add(lvi)

                                filename = CStr(lvi.Tag)
                            Else
                                ' The empty subitem makes SubItems(1) exist in both branches
                                ' before the timestamp is written.
                                lvi = lstPlanDir.Items.Add(key, "", "")
                                lvi.SubItems.Add("")
                            End If


                            Dim timestamp As String
                            ' A missing file shows a notice in the timestamp column, but the item
                            ' stays listed with its expected path.
                            If File.Exists(filename) Then
                                Dim scanFile As New System.IO.FileInfo(filename)
                                timestamp = Format(scanFile.LastWriteTime, "dd.MM.yyyy HH:mm")
                            Else
                                timestamp = "Plan nicht vorhanden!"
                            End If

                            lvi.Text = dr("dwg_Planart") & " " & dr("DWG_PRJName") & " " & dr("DWG_GeschossName") & " " & dr("DWG_Anmerkungen") & " (" & dr("dwg_nummer") & ")"
                            lvi.SubItems(1).Text = timestamp

                            lvi.Tag = filename
                            lvi.Group = lvg

                        Next
                        dt.Dispose()
                        m_dataSource.CloseConnection()
                    Catch ex As Exception
                        m_dataSource.CloseConnection()
                        MsgBox("Fehler beim Laden der Plandaten!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler...")
                    End Try
                End If
            Else
                ' Without a scan group, only the folder items stay in the list.
                MsgBox("Fehler beim Laden der Plandaten - keine Planscangruppe definiert!", MsgBoxStyle.Critical, "Plandaten...")
            End If
        Catch ex As DirectoryNotFoundException
        Catch ex As UnauthorizedAccessException
        Catch ex As Exception
            MsgBox("Fehler beim Laden der Plandaten!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler...")
        End Try
    End Sub

    '#Region "Document Grid"
    Private Sub OpenDocData()
        Try
            ' Without a data source nothing is loaded and no message is shown.
            If m_dataSource IsNot Nothing Then
                m_dataSource.OpenConnection()
                ' Loads every category and word pair with CategoryId below 100, in configured sort
                ' order. Each pair becomes one list entry.
                Dim sql As String = "SELECT T_DOC_CAT.CategoryId,T_DOC_CAT.Category,T_DOC_WORDTOCAT.Word,T_DOC_WORDTOCAT.WID" & vbNewLine
                sql &= " FROM T_DOC_CAT INNER JOIN T_DOC_WORDTOCAT ON T_DOC_CAT.CategoryID=T_DOC_WORDTOCAT.CategoryID WHERE T_DOC_CAT.CategoryId < 100" & vbNewLine
                sql &= "order by t_doc_cat.sortierung,t_doc_wordtocat.sortierung" & vbNewLine

                Dim dt As DataTable = m_dataSource.RunQuery(sql)
                For Each dr As DataRow In dt.Rows
                    ' One group per category, keyed "grp_<CategoryId>", is created on first sight,
                    ' and its Tag holds the CategoryId.
                    If lstDocs.Groups.Item("grp_" & dr("CategoryId")) Is Nothing = True Then
                        lstDocs.Groups.Add("grp_" & dr("CategoryId"), dr("Category")).Tag = dr("CategoryId")
                    End If

                    Dim ct As Integer

                    Dim cmdCount As DbCommand = m_dataSource.Connection.CreateCommand
                    ' Grouping by rkv_id, categoryid and wid with the HAVING filter yields at most
                    ' one row, whose count is the number of T_DOC_EXT rows for that triple. One
                    ' query runs per word.
                    cmdCount.CommandText = "SELECT Count(rkv_id) as CatCount FROM T_DOC_EXT GROUP BY rkv_id, categoryid,wid" _
                    & " having categoryid=@cat AND WID=@wid AND rkv_id=@rkv"

                    cmdCount.Parameters.Add(m_dataSource.GetNewParameter("cat", dr("Categoryid")))
                    cmdCount.Parameters.Add(m_dataSource.GetNewParameter("wid", dr("Wid")))
                    ' The rkv key joins property and object ids, for example "12-3".
                    cmdCount.Parameters.Add(m_dataSource.GetNewParameter("rkv", m_LiegId & "-" & m_ObjId))

                    Using cmdCount
                        Try
                            ' With no matching row ExecuteScalar returns Nothing, which converts
                            ' to 0. A failed query also counts as 0.
                            ct = cmdCount.ExecuteScalar()
                        Catch ex As Exception
                            ct = 0
                        End Try
                    End Using

                    Dim lvi As ListViewItem
                    ' Entries are keyed "<CategoryId>-<Word>". On reload only the count changes,
                    ' while group and Tag keep their first values.
                    If lstDocs.Items.ContainsKey(dr("Categoryid") & "-" & dr("Word")) Then
                        lvi = lstDocs.Items.Item(dr("Categoryid") & "-" & dr("Word"))
                        lvi.SubItems(1).Text = ct.ToString
                    Else
                        lvi = lstDocs.Items.Add(dr("Categoryid") & "-" & dr("Word"), dr("Word"), "")
                        lvi.SubItems.Add(ct.ToString)
                        lvi.Group = lstDocs.Groups.Item("grp_" & dr("CategoryID"))
                        lvi.Tag = dr("WID")
                    End If
                Next

                ' Documents not recorded in RKVView: the ixDOC rows with RKV 'LIEG' for the property's ID,
                ' opened in FDocixfms.
                Dim iRkvId As Integer = CInt(m_dataSource.GetValue("SELECT ID FROM T_LIEGENSCHAFT WHERE LIEGID=@liegid", m_dataSource.GetNewParameter("liegid", m_LiegId)))
                ' The query returns one row when documents exist and no row otherwise. With no
                ' row, the ixFMS entry is neither added nor updated.
                Dim xdt As DataTable = m_dataSource.RunQuery("SELECT Count(RKVID) AS CNTRKV FROM ixDOC GROUP BY RKVID,RKV HAVING RKV='LIEG' AND RKVID=@rkvid", m_dataSource.GetNewParameter("rkvid", CStr(iRkvId)))
                If xdt.Rows.Count > 0 Then
                    If lstDocs.Items.ContainsKey("ixfms") = False Then
                        ' The fixed key "ixfms" lets a reload update the count instead of adding a
                        ' second entry, and it gets its own group.
                        Dim x As ListViewItem = lstDocs.Items.Add("ixfms", "Sonstige (ixFMS)", "")
                        x.SubItems.Add(xdt.Rows(0)(0))
                        x.Group = lstDocs.Groups.Add("grpixfms", "Sonstige (ixFMS)")
                        x.Tag = iRkvId
                    Else
                        lstDocs.Items("ixfms").SubItems(1).Text = CStr(xdt.Rows(0)(0))
                    End If
                End If

                ' Removal is collected first and applied after the loops, because removing from a
                ' collection while enumerating it throws. Hidden entries come back on a later
                ' reload with the box unchecked, since their keys are missing again.
                If cb_dok_ausblenden.Checked = True Then
                    Dim lvgremove As New List(Of ListViewGroup)
                    Dim lvremove As New List(Of ListViewItem)
                    For Each lvg As ListViewGroup In lstDocs.Groups
                        Dim ldr As New List(Of ListViewItem)
                        For Each lvi As ListViewItem In lvg.Items
                            If lvi.SubItems(1).Text = "0" Then
                                lvremove.Add(lvi)
                                ldr.Add(lvi)
                            End If
                        Next
                        ' A group is removed when all its items show "0": 3 items with 3 zeros is
                        ' removed, 3 with 1 zero is kept. An empty group, 0 <= 0, is removed too.
                        If lvg.Items.Count <= ldr.Count Then
                            lvgremove.Add(lvg)
                        End If
                    Next

                    For Each lvi As ListViewItem In lvremove
                        lstDocs.Items.Remove(lvi)
                    Next
                    For Each lvg As ListViewGroup In lvgremove
                        lstDocs.Groups.Remove(lvg)
                    Next
                End If
                m_dataSource.CloseConnection()
            End If
        Catch ex As Exception
            ' The null check is needed because the exception may be thrown before m_dataSource is
            ' known to exist.
            If m_dataSource IsNot Nothing Then m_dataSource.CloseConnection()
            MsgBox("Fehler beim Laden der Dokumentdaten!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler...")
        End Try
    End Sub

    ''' <summary>
    ''' Comparing an Object to Nothing uses VB value semantics, so an empty string or a numeric zero
    ''' is also returned as DBNull.
    ''' </summary>
    Private Function Value2DBValue(ByVal Value As Object) As Object
        If Value = Nothing Then
            Return DBNull.Value
        Else
            Return Value
        End If
    End Function

    '#Region "Bauteilgrid"

    Private Sub FillBTGrid()
        ' Starting at Open means the catch block closes nothing if an exception comes before the
        ' real state is read.
        Dim dbState As ConnectionState = ConnectionState.Open
        Try
            If Not m_dataSource Is Nothing Then
                dbState = m_dataSource.Connection.State
                ' The prior state is kept so the connection is closed only if this method opened
                ' it. A caller's open connection stays open.
                If dbState <> ConnectionState.Open Then m_dataSource.OpenConnection()

                Dim cmd As DbCommand = m_dataSource.Connection.CreateCommand
                cmd.CommandText = "SELECT * FROM T_OBJEKT_BT WHERE LIEGID=@liegid AND OBJID=@objid ORDER BY BTNR"
                cmd.Parameters.Add(m_dataSource.GetNewParameter("liegid", m_LiegId))
                cmd.Parameters.Add(m_dataSource.GetNewParameter("objid", m_ObjId))
                Dim da As DbDataAdapter = m_dataSource.GetDataAdapter(cmd)

                Dim ds As New DataSet
                da.Fill(ds)
                ' If loading fails, the grid keeps its previous data and the error is shown.
                If ds.Tables.Count > 0 Then
                    dgBT.DataSource = ds.Tables(0)
                End If
                cmd.Dispose()
                cmd = Nothing

                If dbState = ConnectionState.Closed Then m_dataSource.CloseConnection()
            End If
        Catch ex As Exception
            If dbState = ConnectionState.Closed AndAlso m_dataSource IsNot Nothing Then m_dataSource.CloseConnection()
            MsgBox("Fehler beim Laden der Bauteildaten!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler...")
        End Try
    End Sub

    ''' <summary>
    ''' Display and value members are set before binding. Any error is ignored, leaving the combo
    ''' box as it was.
    ''' </summary>
    Private Sub FillEnBerIds()
        Try
            cmbEnBer.ValueMember = "EnBereichId"
            cmbEnBer.DisplayMember = "EnBereichBez"
            Dim dt As DataTable = Me.m_dataSource.RunQuery("SELECT EnBereichId, EnBereichBez FROM T_ENERGIEBEREICH ORDER BY EnBereichBez")

            Dim dr As DataRow = dt.NewRow
            ' The row inserted at index 0 with id -1 makes "no energy area assigned" the first
            ' choice.
            dr(0) = -1
            dr(1) = "kein Energiebereich zugewiesen!"
            dt.Rows.InsertAt(dr, 0)

            cmbEnBer.DataSource = dt
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Undoes the error marking made in CellValidating: it restores the padding saved in the cell's
    ''' Tag, clears the Tag and disposes the tooltip. A new tooltip is created on the next failed
    ''' check.
    ''' </summary>
    Private Sub dgOBJ_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgBT.CellEndEdit
        Dim dgc As DataGridViewCell = Me.dgBT.Rows(e.RowIndex).Cells(e.ColumnIndex)
        If dgc.ErrorText <> String.Empty Then
            dgc.ErrorText = String.Empty
            ' Without a saved Tag, the padding falls back to the default Padding, which is zero on
            ' all sides.
            dgc.Style.Padding = CType(If(dgc.Tag Is Nothing, CType(Nothing, System.Windows.Forms.Padding), CType(dgc.Tag, System.Windows.Forms.Padding)), System.Windows.Forms.Padding)
            dgc.Tag = Nothing

            ' Cell event indices are -1 for headers or 0 and above, so (-2, -2) matches no cell.
            Me.m_cellinerror = New Point(-2, -2)

            If Not (m_errorToolTip Is Nothing) Then
                m_errorToolTip.Hide(Me.dgBT)
                m_errorToolTip.Dispose()
                m_errorToolTip = Nothing
            End If
        End If
    End Sub

    Private Sub dgOBJ_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgBT.CellMouseLeave
        ' Short-circuit evaluation reads m_errorToolTip only when the pointer leaves the cell
        ' stored in m_cellinerror. Setting Active to False lets the next hover show the error
        ' again.
        If Me.m_cellinerror.X = e.ColumnIndex AndAlso Me.m_cellinerror.Y = e.RowIndex AndAlso m_errorToolTip.Active = True Then
            m_errorToolTip.Hide(Me.dgBT)
            m_errorToolTip.Active = False
        End If
    End Sub

    Private Sub dgOBJ_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgBT.CellMouseMove
        ' Active works as a "shown" flag, so the error text is shown once per hover for 1000 ms
        ' instead of on every mouse move.
        If Me.m_cellinerror.X = e.ColumnIndex AndAlso Me.m_cellinerror.Y = e.RowIndex Then
            Dim dgc As DataGridViewCell = Me.dgBT.Rows(e.RowIndex).Cells(e.ColumnIndex)

            If dgc.ErrorText <> String.Empty Then
                If m_errorToolTip.Active = False Then
                    m_errorToolTip.Show(dgc.ErrorText, Me.dgBT, 1000)
                    m_errorToolTip.Active = True
                End If
            End If
        End If
    End Sub

    Private Sub dgOBJ_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgBT.CellPainting
        ' Draws the cell without its error icon, then draws the icon again shifted 18 pixels
        ' right. These are the same 18 pixels CellValidating adds as right padding. The container
        ' restores the transform, and Handled stops default painting.
        If Me.dgBT.IsCurrentCellDirty = True AndAlso e.ErrorText <> String.Empty Then
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All And Not DataGridViewPaintParts.ErrorIcon)
            Dim container As System.Drawing.Drawing2D.GraphicsContainer = e.Graphics.BeginContainer()
            e.Graphics.TranslateTransform(18, 0)
            e.Paint(Me.ClientRectangle, DataGridViewPaintParts.ErrorIcon)
            e.Graphics.EndContainer(container)
            e.Handled = True
        End If
    End Sub

    Private Sub dgOBJ_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgBT.CellValidating
        ' Checks run only when the edited value changed. The row is marked afterwards even when
        ' the value was rejected.
        If Me.dgBT.IsCurrentCellDirty = True Then
            Dim dgc As DataGridViewCell = Me.dgBT.Rows(e.RowIndex).Cells(e.ColumnIndex)
            Dim col As DataGridViewColumn = Me.dgBT.Columns(e.ColumnIndex)

            Select Case dgBT.Columns(e.ColumnIndex).Name
                Case colBTNR.Name
                Case colBAUJAHR.Name
                    ' The build year must be numeric with exactly 4 characters: "1987" passes,
                    ' "87" and "" fail. Setting Cancel keeps the focus in the cell.
                    If e.FormattedValue = String.Empty Then e.Cancel = True
                    If Not IsNumeric(e.FormattedValue) OrElse e.FormattedValue.ToString.Length <> 4 Then
                        e.Cancel = True
                    End If
                    If e.Cancel Then
                        ' The Tag test decorates a cell only once, saving the original padding so
                        ' CellEndEdit can restore it.
                        If dgc.Tag Is Nothing Then
                            dgc.Tag = dgc.Style.Padding
                            dgc.Style.Padding = New Padding(0, 0, 18, 0)
                            dgc.ErrorText = "Kein gültiges Baujahr!"

                            Me.m_cellinerror = New Point(e.ColumnIndex, e.RowIndex)
                        End If
                        ' The tooltip is created inactive, so CellMouseMove shows it on the first
                        ' hover over the failed cell.
                        If m_errorToolTip Is Nothing Then
                            m_errorToolTip = New ToolTip
                            m_errorToolTip.InitialDelay = 0
                            m_errorToolTip.ReshowDelay = 0
                            m_errorToolTip.Active = False
                        End If
                    End If
                Case colBESCHR.Name
                    ' The description must not be empty, and it is marked the same way as the
                    ' build year.
                    If e.FormattedValue = String.Empty Then
                        If dgc.Tag Is Nothing Then
                            dgc.Tag = dgc.Style.Padding
                            dgc.Style.Padding = New Padding(0, 0, 18, 0)
                            dgc.ErrorText = "Beschreibung muss ausgefüllt werden!"

                            Me.m_cellinerror = New Point(e.ColumnIndex, e.RowIndex)
                        End If
                        If m_errorToolTip Is Nothing Then
                            m_errorToolTip = New ToolTip
                            m_errorToolTip.InitialDelay = 0
                            m_errorToolTip.ReshowDelay = 0
                            m_errorToolTip.Active = False
                        End If
                        e.Cancel = True
                    End If
                Case colBTID.Name
            End Select
            ' "New" rows keep their tag, and any other edited row is tagged "Dirty".
            If Me.dgBT.Rows(e.RowIndex).Tag Is Nothing Then
                Me.dgBT.Rows(e.RowIndex).Tag = "Dirty"
            End If
        End If
    End Sub

    Private Sub dgOBJ_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgBT.DefaultValuesNeeded
        ' Tagging the row here, before any validation, keeps CellValidating from overwriting "New"
        ' with "Dirty".
        e.Row.Tag = "New"
    End Sub

    Private Sub dgBT_RowHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgBT.RowHeaderMouseClick
        ' Nur auf Zeilenkopf reagieren
        If e.Button = MouseButtons.Right Then
            ' Contextmenü erzeugen
            Dim cms As New ContextMenuStrip
            ' The delete item carries the row index in its Tag, which RowHeaderMenuClicked reads.
            Dim tsi As ToolStripItem = cms.Items.Add("Löschen")
            tsi.Name = "delete"
            tsi.Tag = e.RowIndex
            cms.Items.Add(New ToolStripSeparator)
            cms.Items.Add("Abbrechen")

            ' Click-Event setzen
            AddHandler cms.ItemClicked, AddressOf RowHeaderMenuClicked
            AddHandler cms.Closed, AddressOf RowHeaderMenuClosed

            ' Menu anzeigen - Position berechnen
            cms.Show(dgBT, New Point(e.X, e.Y + Me.dgBT.RowTemplate.Height * (e.RowIndex + 1)))

        Else
            ' Ist durch den Bug in der bsw. Listbox eigentlich unnötig...
            Me.dgBT.Rows(e.RowIndex).Cells(1).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Only rows with a BTID are deleted from the database. The grid row is removed only when the
    ''' DELETE did not throw, and errors are ignored without a message. The connection is closed
    ''' afterwards whatever its earlier state.
    ''' </summary>
    Private Sub RowHeaderMenuClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)
        If e.ClickedItem.Name = "delete" Then ' Löschung der selektierten Zeile ausführen
            If m_dataSource IsNot Nothing Then
                Dim cmd As DbCommand = m_dataSource.Connection.CreateCommand
                m_dataSource.OpenConnection()
                Dim btid As Object = Me.dgBT.Rows(CInt(e.ClickedItem.Tag)).Cells(colBTID.Name).Value
                If btid IsNot Nothing AndAlso Not (IsDBNull(btid)) Then
                    cmd.CommandText = "DELETE FROM T_OBJEKT_BT WHERE LiegID=@liegid AND OBJID=@objid AND BTID=@btid"
                    cmd.Parameters.Add(m_dataSource.GetNewParameter("liegid", m_LiegId))
                    cmd.Parameters.Add(m_dataSource.GetNewParameter("objid", m_ObjId))
                    cmd.Parameters.Add(m_dataSource.GetNewParameter("btid", btid))
                    Try
                        cmd.ExecuteNonQuery()
                        Me.dgBT.Rows.RemoveAt(CInt(e.ClickedItem.Tag))
                    Catch ex As Exception
                    End Try
                    cmd.Dispose()
                    cmd = Nothing
                End If
                Me.m_dataSource.CloseConnection()
            End If
        End If
        ' Clicked menus are disposed here, and RowHeaderMenuClosed disposes menus closed any other
        ' way, so disposal is split by close reason.
        DirectCast(sender, ContextMenuStrip).Dispose()
    End Sub

    Private Sub RowHeaderMenuClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs)
        If e.CloseReason <> ToolStripDropDownCloseReason.ItemClicked Then
            DirectCast(sender, ContextMenuStrip).Dispose()
        End If
    End Sub

    Private Sub dgOBJ_RowErrorTextNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowErrorTextNeededEventArgs) Handles dgBT.RowErrorTextNeeded

    End Sub
End Class
