' Handles the user-interface events of the LIGMan plug-in control. Clicks and the context menu on
' the dgLIG grid open editor controls, dialogs, links or the per-record An/Verkauf list, and cell
' formatting draws status icons and hides empty link images. Every view change goes through
' SelectActivePanel, which hides all panels and then shows one. The editor controls
' m_LiegBearbeitung and m_LiegAnVerkauf are created before that call and are removed and disposed
' in their EditFinalized handlers, which reload the list. ShowLigAnVerkaufAusw stores the current
' record in control Tags, and later handlers read them back, so it must run before those handlers.
Imports System.Data.Common
Imports TORTERIO
Imports TORTERIO.XMLStructure

Partial Public Class LIGMan
    Inherits TORTERIO.PlugInLib.AbstractPlugInUC

#Region "Userinterface Events"
    ''' <summary>
    ''' Dispatches on the clicked column's name. Header clicks have a row or column index of -1, so
    ''' the guard below ignores them.
    ''' </summary>
    Private Sub dgLIG_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgLIG.CellContentClick
        If (e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0) Then
            Select Case dgLIG.Columns(e.ColumnIndex).Name
                Case colLigID.Name, colWIEinheit.Name
                    Dim r As DataGridViewRow = dgLIG.Rows(e.RowIndex)
                    ' Opens the editor in Edit mode for this row's LigID and LiegTabID.
                    ' SelectActivePanel then docks it into panMain and attaches the EditFinalized
                    ' handler.
                    m_LiegBearbeitung = New LiegBearbeitung(m_datasource, CStr(r.Cells(colLigID.Name).Value), CInt(r.Cells(colLiegTabID.Name).Value), ModeEnum.Edit, m_PlanGroups)
                    SelectActivePanel("LiegBearbeitung")
                Case colGRST.Name
                    Dim LIEGID As String = dgLIG.Rows(e.RowIndex).Cells(colLigID.Name).Value

                    Dim FRM As New FGrstZuw(m_datasource)
                    FRM.LiegId = dgLIG.Rows(e.RowIndex).Cells(colLigID.Name).Value
                    ' ShowDialog is modal, so the refresh below runs only after the FGrstZuw
                    ' dialog has closed.
                    FRM.ShowDialog()

                    ' The grid counts and area are refreshed in two cases. One is a group level of
                    ' 100 or lower together with write access. The other is an inherited,
                    ' project-dependent policy for this record with a group level of 200 or lower.
                    If (m_SecPolicy.GroupLevel <= 100 And m_SecPolicy.AllowWrite) Then
                        UpdateGRSTRow(e.RowIndex)
                    ElseIf LROOESecurityProvider.GetInheritedSecPolicyProjectDependend(Me.GetType().FullName, LIEGID).GroupLevel <= 200 Then
                        UpdateGRSTRow(e.RowIndex)
                    End If
                Case colDorisLnk.Name
                    Try
                        Dim LIEGID As String = dgLIG.Rows(e.RowIndex).Cells(colLigID.Name).Value
                        ' Doubling single quotes keeps the ID inside the SQL literal; an ID of A'B
                        ' becomes A''B.
                        Dim zur_liegid As String = CStr(m_datasource.GetValue("SELECT doris_link from t_liegenschaft where liegid='" & LIEGID.Replace("'", "''") & "'", "doris_link"))
                        ' OpenDorisLink does nothing for an empty string, so records without a
                        ' link open nothing.
                        OpenDorisLink(zur_liegid)
                    Catch ex As Exception

                    End Try

                Case colHomepage.Name
                    Try
                        Dim LIEGID As String = dgLIG.Rows(e.RowIndex).Cells(colLigID.Name).Value
                        Dim cmd_str As String = "SELECT homepage from t_liegenschaft where liegid='" & LIEGID.Replace("'", "''") & "'"
                        Dim table_hp As DataTable = m_datasource.RunQuery(cmd_str)
                        ' The homepage is opened only when the record exists and its column is not
                        ' DBNull.
                        If table_hp.Rows.Count > 0 AndAlso Not IsDBNull(table_hp.Rows(0).Item("homepage")) Then
                            Dim sHomepage As String = CStr(table_hp.Rows(0).Item("homepage"))
                            OpenDorisLink(sHomepage)
                        End If

                    Catch ex As Exception

                    End Try

                Case colAnVerkauf.Name
                    Dim LIEGID As String = dgLIG.Rows(e.RowIndex).Cells(colLigID.Name).Value

                    ' Same rights rule as the GRST column. Users who meet neither condition get
                    ' the msgRights2Low message instead of the list.
                    If (m_SecPolicy.GroupLevel <= 100 And m_SecPolicy.AllowWrite) Then
                        ShowLigAnVerkaufAusw(e.RowIndex)
                    ElseIf LROOESecurityProvider.GetInheritedSecPolicyProjectDependend(Me.ProvidedName, LIEGID).GroupLevel <= 200 Then
                        ShowLigAnVerkaufAusw(e.RowIndex)
                    Else
                        MsgBox(My.Resources.msgRights2Low, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical)
                    End If

                Case colAreaSum.Name
                    Dim cc As DataGridViewCheckBoxCell = dgLIG.Rows(e.RowIndex).Cells(colAreaSum.Name)
                    ' The checkbox is toggled here from its formatted value so that CalcArea,
                    ' called next, reads the new state at once.
                    cc.Value = Not CBool(cc.FormattedValue)

                    CalcArea()
                Case colLiegZusatzDaten.Name
                    ' The FZusatzdaten dialog gets only the data source, not the clicked row.
                    Dim frm As New FZusatzdaten(m_datasource)
                    frm.ShowDialog()
            End Select
        End If
    End Sub

    Private Sub dgLIG_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgLIG.CellFormatting
        ' For the colDatW column, the icon follows the date in colDatWieder. A past date gives
        ' red, a date not yet reached gives yellow, and an empty date or any failure gives green.
        ' CDate of a date-only string is midnight, so today's date already counts as past and
        ' shows red.
        If dgLIG.Columns(e.ColumnIndex).Name = colDatW.Name Then
            If e.DesiredType Is GetType(System.Drawing.Icon) Then
                Try
                    ' Stretch makes the icon fill the whole cell.
                    CType(dgLIG.Rows(e.RowIndex).Cells(colDatW.Name), DataGridViewImageCell).ImageLayout = DataGridViewImageCellLayout.Stretch
                    Dim s As String = M_Shared.DateFromDB(CType(dgLIG.Rows(e.RowIndex).Cells(colDatWieder.Name), DataGridViewTextBoxCell).Value.ToString, My.Resources.strDateFormatProgramm)

                    If s <> String.Empty Then
                        Dim dTmp As Date = Now()
                        If dTmp > CDate(s) Then
                            e.Value = My.Resources.dw_red_ico
                        Else
                            e.Value = My.Resources.dw_yellow_ico
                        End If
                    Else
                        e.Value = My.Resources.dw_green_ico
                    End If
                Catch ex As Exception
                    e.Value = My.Resources.dw_green_ico
                End Try
            End If

        ElseIf dgLIG.Columns(e.ColumnIndex).Name = colDorisLnk.Name Then
            ' When the row's link text is empty, the link image is replaced by a bitmap the size
            ' of the cell. It is filled with the row's back color, or the selection color when the
            ' cell is selected, so the cell looks blank.
            If e.DesiredType Is GetType(Image) AndAlso dgLIG.Rows(e.RowIndex).Cells(colDosrisLnkText.Name).Value.ToString = String.Empty Then
                Dim CurCell As DataGridViewCell = dgLIG.Rows(e.RowIndex).Cells(colDorisLnk.Name)

                Dim img As Bitmap = New Bitmap(CurCell.Size.Width, CurCell.Size.Height)
                Using grfx As Graphics = Graphics.FromImage(img)
                    If (CurCell.Selected) Then
                        grfx.FillRectangle(New SolidBrush(dgLIG.Rows(e.RowIndex).InheritedStyle.SelectionBackColor), 0, 0, CurCell.Size.Width, CurCell.Size.Height)
                    Else
                        grfx.FillRectangle(New SolidBrush(dgLIG.Rows(e.RowIndex).InheritedStyle.BackColor), 0, 0, CurCell.Size.Width, CurCell.Size.Height)
                    End If
                End Using
                e.Value = img
            End If

        ElseIf dgLIG.Columns(e.ColumnIndex).Name = colHomepage.Name Then
            ' Same blanking as the link column, driven by colHomepageText.
            If e.DesiredType Is GetType(Image) AndAlso dgLIG.Rows(e.RowIndex).Cells(colHomepageText.Name).Value.ToString = String.Empty Then
                Dim CurCell As DataGridViewCell = dgLIG.Rows(e.RowIndex).Cells(colHomepage.Name)

                Dim img As Bitmap = New Bitmap(CurCell.Size.Width, CurCell.Size.Height)
                Using grfx As Graphics = Graphics.FromImage(img)
                    If (CurCell.Selected) Then
                        grfx.FillRectangle(New SolidBrush(dgLIG.Rows(e.RowIndex).InheritedStyle.SelectionBackColor), 0, 0, CurCell.Size.Width, CurCell.Size.Height)
                    Else
                        grfx.FillRectangle(New SolidBrush(dgLIG.Rows(e.RowIndex).InheritedStyle.BackColor), 0, 0, CurCell.Size.Width, CurCell.Size.Height)
                    End If
                End Using
                e.Value = img
            End If
        End If

        ' Rows whose bound Eigentuemer value is "aufgelassen" in any letter case get a light red
        ' background (255, 128, 128). Rows without a DataRowView are skipped.
        If (e.RowIndex >= 0) Then
            Dim CurRow As DataGridViewRow = dgLIG.Rows(e.RowIndex)

            Dim CurDataRow As DataRowView = TryCast(CurRow.DataBoundItem, DataRowView)
            If CurDataRow IsNot Nothing Then
                If (CurDataRow("Eigentuemer").ToString().ToLower() = "aufgelassen") Then
                    CurRow.DefaultCellStyle.BackColor = Color.FromArgb(255, 128, 128)
                End If
            End If
        End If

    End Sub

    Private Sub cmnuLieg_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cmnuLieg.ItemClicked
        Select Case e.ClickedItem.Name
            Case mnuAddLieg.Name
                ' Add mode starts with an empty ID and -1 as the table ID.
                m_LiegBearbeitung = New LiegBearbeitung(m_datasource, "", -1, ModeEnum.Add, m_PlanGroups)
                SelectActivePanel("LiegBearbeitung")
            Case mnuDelLieg.Name
                ' After confirmation, the T_OBJEKT_BT rows, then the T_OBJEKT rows, then the
                ' T_LIEGENSCHAFT row are deleted in one transaction. If any statement fails, the
                ' earlier deletes are rolled back.
                If MsgBox("Achtung die Liegenschaft wird unwiderruflich, samt aller zusammenhängender Daten wie Objekt und Dokumente gelöscht!" & vbCrLf & "Wollen Sie die Liegenschaft wirklich löschen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Liegenschaft löschen...") = MsgBoxResult.Yes Then
                    m_datasource.OpenConnection()
                    With m_datasource.Connection
                        Dim cmd As IDbCommand = .CreateCommand
                        Dim trans As IDbTransaction = .BeginTransaction
                        cmd.Transaction = trans
                        Try
                            ' The ID is read from the bound row of the first selected row, not
                            ' from cmnuLieg.Tag. The one @liegid parameter is reused by all three
                            ' statements.
                            Dim sLigID As String = CType(dgLIG.Rows(dgLIG.SelectedRows(0).Index).DataBoundItem, System.Data.DataRowView).Item("liegid").ToString
                            cmd.Parameters.Add(m_datasource.GetNewParameter("@liegid", sLigID))
                            cmd.CommandText = "DELETE FROM T_OBJEKT_BT WHERE LiegID=@liegid"
                            cmd.ExecuteNonQuery()
                            cmd.CommandText = "DELETE FROM T_OBJEKT WHERE LiegID=@liegid"
                            cmd.ExecuteNonQuery()
                            cmd.CommandText = "DELETE FROM T_LIEGENSCHAFT WHERE LiegID=@liegid"
                            cmd.ExecuteNonQuery()
                            trans.Commit()
                        Catch ex As Exception
                            If Not trans Is Nothing Then trans.Rollback()
                            trans.Dispose()
                        End Try
                        cmd.Dispose()
                    End With
                    m_datasource.CloseConnection()
                    dgLIG.Rows.RemoveAt(dgLIG.SelectedRows(0).Index)
                End If
        End Select
        ' Hides the menu after any item, including ones not handled above.
        cmnuLieg.Hide()
    End Sub

    Private Sub dgLIG_RowHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgLIG.RowHeaderMouseClick
        ' Only a right click on a row header opens the menu. It appears when the inherited policy
        ' for this record allows write, or when the user has group level 100 or lower with write
        ' access.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim liegid As String = dgLIG.Rows(e.RowIndex).Cells(colLigID.Name).Value
            If LROOESecurityProvider.GetInheritedSecPolicyProjectDependend(Me.ProvidedName, liegid).AllowWrite OrElse (m_SecPolicy.GroupLevel <= 100 AndAlso m_SecPolicy.AllowWrite) Then
                cmnuLieg.Tag = e.RowIndex
                ' e.Y is relative to the header cell, so adding the row's top gives a grid
                ' coordinate. A row whose top is at 60, clicked at e.Y 5, puts the menu at Y 65.
                Dim FixY As Integer = dgLIG.GetRowDisplayRectangle(e.RowIndex, True).Y + e.Y
                cmnuLieg.Show(dgLIG, New Point(e.X, FixY))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes one row's plot count and area from the database.
    ''' </summary>
    Private Sub UpdateGRSTRow(ByVal RowIndex As Integer)
        Dim r As DataGridViewRow = dgLIG.Rows(RowIndex)

        If Not m_datasource Is Nothing Then
            Try
                Dim LIEGID As String = r.Cells(colLigID.Name).Value

                Dim iCountGST As Integer = m_datasource.GetValue("SELECT isnull(Count(Liegid),0) FROM T_LIEG_ZUW_GRST WHERE LIEGID=@liegid", m_datasource.GetNewParameter("@liegid", LIEGID))
                iCountGST += m_datasource.GetValue("SELECT isnull(Count(Liegid),0) FROM T_LIEG_ZUW_GRST_MANUELL WHERE LIEGID=@liegid", m_datasource.GetNewParameter("@liegid", LIEGID))
                ' The count is the number of rows in the automatic table plus the manual table for
                ' this record; 3 plus 2 shows 5.
                r.Cells(colGRST.Name).Value = iCountGST

                ' Area is the sqlLiegFl result plus the manual sumFLAECHE sum. Only when both add
                ' up to 0 does the record's own gstfl value fill in; 0 plus 0 with gstfl 1200
                ' shows 1200.
                Dim dFlaeche As Double = m_datasource.GetValue(My.Resources.sqlLiegFl, m_datasource.GetNewParameter("@liegid", LIEGID))
                dFlaeche += m_datasource.GetValue("select isnull(sum(sumFLAECHE),0) FROM T_LIEG_ZUW_GRST_MANUELL WHERE LIEGID=@liegid", m_datasource.GetNewParameter("@liegid", LIEGID))
                If dFlaeche = 0 Then
                    dFlaeche += m_datasource.GetValue("select isnull(gstfl,0) from  T_LIEGenschaft WHERE LIEGID=@liegid", m_datasource.GetNewParameter("@liegid", LIEGID))
                End If
                r.Cells(colArea.Name).Value = dFlaeche
            Catch ex As Exception
                ' Errors are reported through LogHandler and leave the row's cells as they were.
                LogHandler.ShowError(GetType(LIGMan), "Fehler beim aktualisieren der Liegenschaftsgrundstücksdaten.", ex)
            End Try
        End If
    End Sub
#End Region

#Region "LigAnVerkauf"
    Private Sub dgLiegAnVerAusw_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgLiegAnVerAusw.CellContentClick
        If (e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0) Then
            Select Case dgLiegAnVerAusw.Columns(e.ColumnIndex).Name
                Case colEditAnVerkauf.Name
                    Dim r As DataGridViewRow = dgLiegAnVerAusw.Rows(e.RowIndex)
                    ' Opens the An/Verkauf editor in Edit mode using the row's LiegID, AVID and
                    ' LID.
                    m_LiegAnVerkauf = New LiegAnVerkauf(m_datasource, CStr(r.Cells(colLiegID.Name).Value), CInt(r.Cells(colAVID.Name).Value), CInt(r.Cells(colLID.Name).Value), ModeEnum.Edit, "")

                    SelectActivePanel("LiegAnVerkauf")
                Case colDel.Name
                    ' After confirmation, deletes by AVID. The grid row is removed only when
                    ' ExecuteNonQuery has not thrown, because both steps are in the same Try.
                    If MsgBox("Wollen Sie diesen An,-Verkauf wirklich löschen?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Liegenschafts An,-Verkauf...") = MsgBoxResult.Yes Then
                        If Not m_datasource Is Nothing Then
                            m_datasource.OpenConnection()
                            Try
                                Dim r As DataGridViewRow = dgLiegAnVerAusw.Rows(e.RowIndex)
                                Dim cmd As DbCommand = m_datasource.Connection.CreateCommand
                                cmd.Parameters.Add(m_datasource.GetNewParameter("@avid", r.Cells(colAVID.Name).Value))
                                cmd.CommandText = "DELETE FROM T_LIEG_AN_VERKAUF WHERE AVID=@avid"
                                cmd.ExecuteNonQuery()
                                dgLiegAnVerAusw.Rows.RemoveAt(e.RowIndex)
                            Catch ex As Exception

                            End Try
                            m_datasource.CloseConnection()
                        End If
                    End If
            End Select
        End If
    End Sub

    Private Sub lnkAbortLiegAnVer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAbortLiegAnVer.LinkClicked
        ' Before returning to the list, recounts the selected record's An/Verkauf entries and
        ' writes them into its link cell; 4 entries shows "(4)". With no matching group,
        ' ExecuteScalar yields Nothing, which converts to 0, so the cell shows "(0)".
        If dgLIG.SelectedRows.Count > 0 Then
            Try
                m_datasource.OpenConnection()
                Dim r As DataGridViewRow = dgLIG.SelectedRows(0)
                Dim ligid As String = r.Cells(colLigID.Name).Value
                Dim cmd As DbCommand = m_datasource.Connection.CreateCommand
                cmd.Parameters.Add(m_datasource.GetNewParameter("@liegid", ligid))
                cmd.CommandText = "SELECT Count(LIEGID) FROM T_LIEG_AN_VERKAUF GROUP BY LIEGID having LIEGID=@liegid"
                Dim anzAnVerK As Integer = cmd.ExecuteScalar
                CType(r.Cells(colAnVerkauf.Name), DataGridViewLinkCell).Value = "(" & anzAnVerK & ")"
                cmd.Dispose()
                m_datasource.CloseConnection()
            Catch ex As Exception
            End Try
        End If
        ' Returns to the list even when no row is selected.
        SelectActivePanel(dgLIG.Name)
    End Sub

    Private Sub lnklblNewLiegAnVerkauf_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblNewLiegAnVerkauf.LinkClicked
        ' Reads the Tags set by ShowLigAnVerkaufAusw: the LiegID from panLiegAnVerAusw and the
        ' WIEinheit value from the link. AVID and LID are 0 in Add mode.
        m_LiegAnVerkauf = New LiegAnVerkauf(m_datasource, CStr(panLiegAnVerAusw.Tag), 0, 0, ModeEnum.Add, lnklblNewLiegAnVerkauf.Tag.ToString)
        SelectActivePanel("LiegAnVerkauf")
    End Sub

    ''' <summary>
    ''' Loads the An/Verkauf list for one grid row. It uses the data source named in
    ''' My.Settings.DataSource of the active project, not m_datasource. If the connection cannot be
    ''' opened, the grid is emptied.
    ''' </summary>
    Private Sub ShowLigAnVerkaufAusw(ByVal RowIndex As Integer)
        Dim sLiegid As String = dgLIG.Rows(RowIndex).Cells(colLigID.Name).Value
        Dim source As TORTERIODataSource = XMLProject.ActiveProject.GetDataSource(My.Settings.DataSource)
        If source.OpenConnection Then
            dgLiegAnVerAusw.DataSource = source.RunQuery("SELECT * FROM T_LIEG_AN_VERKAUF WHERE LiegID='" & sLiegid.Replace("'", "''") & "'")
            source.CloseConnection()
        Else
            dgLiegAnVerAusw.DataSource = Nothing
        End If
        ' These Tags carry the record to the New link, to the Edit handlers, and to
        ' LiegAnVerkaufEditFinalized, which reshows the list by row index.
        panLiegAnVerAusw.Tag = sLiegid
        lnklblNewLiegAnVerkauf.Tag = dgLIG.Rows(RowIndex).Cells(colWIEinheit.Name).Value
        lnkAbortLiegAnVer.Tag = RowIndex
        SelectActivePanel(panLiegAnVerAusw.Name)
        ' Calls the resize handler directly so the newly shown panel is laid out.
        LIGMan_Resize(Me, New EventArgs)
    End Sub
#End Region

#Region "Sonstige"
    Private Sub tabMain_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tabMain.DragEnter
        ' This is an equality test, not a flag test. If the source allows Copy and Link together,
        ' no effect is set.
        If e.AllowedEffect = DragDropEffects.Link Then
            '...then allow the link effect.
            e.Effect = DragDropEffects.Link
        End If
    End Sub

    Private Sub tabMain_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tabMain.DragDrop
    End Sub

    Private Sub OpenDorisLink(Link As String)
        ' Starts the iexplore process with the link as its argument. Both the link column and the
        ' homepage column use this method.
        If Link <> String.Empty Then
            Dim browser As New Process()
            browser.StartInfo = New ProcessStartInfo("iexplore", Link)
            browser.Start()
        End If
    End Sub

    ''' <summary>
    ''' Wechselt das aktive Panel per Name - sollte im MainPanel (Wird zurückgesetzt!!!)
    ''' </summary>
    ''' <param name="Name">Name des Panels (Control) das angezeigt werden soll.</param>
    Private Sub SelectActivePanel(ByVal Name As String)
        ' Layout is suspended while every panel and editor is hidden and one is shown, so the view
        ' changes in one step. Names are compared in lower case: dgLIG.Name becomes "dglig".
        Me.SuspendLayout()
        panLiegList.Visible = False
        panLiegAnVerAusw.Visible = False
        panNoDataSource.Visible = False

        If (Not m_LiegBearbeitung Is Nothing) Then m_LiegBearbeitung.Visible = False

        If (Not m_LiegAnVerkauf Is Nothing) Then m_LiegAnVerkauf.Visible = False

        Select Case Name.ToLower
            Case "dglig"
                panLiegList.Visible = True
            Case "lieganverkauf"
                ' Each call adds the control and attaches EditFinalized again. It therefore
                ' expects a freshly created instance, and calling it twice for one instance would
                ' run the handler twice.
                panMain.Controls.Add(m_LiegAnVerkauf)
                m_LiegAnVerkauf.Dock = DockStyle.Fill
                m_LiegAnVerkauf.Visible = True

                AddHandler m_LiegAnVerkauf.EditFinalized, AddressOf LiegAnVerkaufEditFinalized

            Case "liegbearbeitung"
                panMain.Controls.Add(m_LiegBearbeitung)
                m_LiegBearbeitung.Dock = DockStyle.Fill
                m_LiegBearbeitung.Visible = True
                ' The editor's load routine is called by hand after docking, with this control as
                ' the sender.
                m_LiegBearbeitung.LiegBearbeitung_Load(Me, Nothing)
                AddHandler m_LiegBearbeitung.EditFinalized, AddressOf LiegBearbeitungEditFinalized

            Case "panlieganverausw"
                ' Without write access the edit column reads "Anzeigen...", and both the delete
                ' column and the New link are hidden.
                colEditAnVerkauf.Text = IIf(m_SecPolicy.AllowWrite, "Bearbeiten...", "Anzeigen...")
                colDel.Visible = m_SecPolicy.AllowWrite
                lnklblNewLiegAnVerkauf.Visible = m_SecPolicy.AllowWrite
                panLiegAnVerAusw.Visible = True
            Case "pannodatasource"
                panNoDataSource.Visible = True
            Case "config"
                panMain.Controls.Add(m_Config)
                m_Config.Dock = DockStyle.Fill
                m_Config.Visible = True
        End Select
        ' The lowered name is stored even when no case matched.
        m_LastActivePanel = Name.ToLower

        Me.ResumeLayout(True)
    End Sub
#End Region

#Region "Eventhandler"
    Private Sub LiegAnVerkaufEditFinalized(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The property list is only reloaded when the edit was not cancelled; with the filter on, the
        ' filtered list is loaded, so the row index in the abort link's tag still names the same row.
        If Not m_LiegAnVerkauf.Cancled Then
            If chkFilter.Checked Then
                FillLiegListFilter()
            Else
                FillLigList(True)
            End If
        End If
        ' The editor is detached and disposed before the list is reshown for the row index saved
        ' in lnkAbortLiegAnVer's Tag.
        panMain.Controls.Remove(sender)
        m_LiegAnVerkauf.Dispose()
        m_LiegAnVerkauf = Nothing
        ShowLigAnVerkaufAusw(CInt(lnkAbortLiegAnVer.Tag))
    End Sub

    Private Sub LiegBearbeitungEditFinalized(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Saves the selected LigID before the reload so that SelectOldRow can select that record
        ' again. It stays empty when nothing is selected.
        Dim SelectedLigID As String = ""
        If dgLIG.Rows.Count > 0 AndAlso dgLIG.SelectedRows.Count > 0 Then
            SelectedLigID = dgLIG.SelectedRows(0).Cells(colLigID.Name).Value
        End If

        If chkFilter.Checked Then
            FillLiegListFilter()
        Else
            FillLigList(True)
        End If
        SelectOldRow(SelectedLigID)

        ' Detaches and disposes the editor, then clears the field so the next SelectActivePanel
        ' call does not touch it.
        panMain.Controls.Remove(sender)

        m_LiegBearbeitung.Dispose()

        m_LiegBearbeitung = Nothing

        SelectActivePanel(dgLIG.Name)
    End Sub

#End Region

End Class
