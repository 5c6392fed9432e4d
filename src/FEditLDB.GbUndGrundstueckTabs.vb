' Handles the Grundbuch and Grundstück tabs of FEditLDB and keeps the location selection
' consistent when the user switches tabs. Grid clicks and buttons call FMLDB with the shared
' dataset m_ds to insert, update or delete rows, then reload the grids through FillGBList or
' FillGSTList. Before each tab change, Deselecting copies the old tab's Staat, Bundesland, Bezirk
' and Gemeinde into the m_t* fields, and Selecting then pushes them into the new tab's controls.
' The Grundstück tab also reads the location that cmdGRSTAdd_Click stores in LIGMan.
Imports TORTERIO
Imports TORTERIO.BLL

Partial Public Class FEditLDB
    Inherits System.Windows.Forms.Form

#Region "Klassenvariablen und Properties"

#End Region
#Region "Events for handling"
    Private Sub dgGB_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgGB.CellContentClick
        Try
            ' RowIndex is -1 for the header row, so header clicks and clicks outside the delete
            ' button column are ignored.
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso dgGB.Columns(e.ColumnIndex).Name = "colGBDelete" Then
                Dim drv As DataRowView = CType(dgGB.Rows(e.RowIndex).DataBoundItem, DataRowView)

                ' A Grundbuch number still in use is never deleted; Exit Try skips both the
                ' confirmation and the delete.
                If FMLDB.IsInUse(m_ds, EnumArt.Grundbuch, drv("gbnr"), "", "") Then
                    MsgBox("Daten werden noch verwendet!", MsgBoxStyle.Information)
                    Exit Try
                End If

                If MsgBox("Wollen Sie die Daten wirklich löschen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

                ' The list is reloaded only if FMLDB reports success; on failure the grid keeps
                ' showing the row.
                If FMLDB.DeleteGrundbuch(m_ds, drv("gbnr")) Then
                    FillGBList()
                End If
            End If

        Catch ex As Exception
            LogHandler.LogError(GetType(FEditLDB), "Fehler beim Löschen", ex)
        End Try
    End Sub

    Private Sub dgGB_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgGB.CellValueChanged
        Try
            ' Any cell edit enables saving; cmdSaveGB_Click disables it again only after every
            ' update succeeds.
            cmdSaveGB.Enabled = True
        Catch ex As Exception
            LogHandler.LogError(GetType(FEditLDB), "Fehler ", ex)
        End Try
    End Sub

    Private Sub cmdAddGB_Click(sender As System.Object, e As System.EventArgs) Handles cmdAddGB.Click
        Try
            ' All three inputs must be non-empty; the text boxes are cleared only after a
            ' successful insert, so a failed insert keeps the user's input.
            If cmbKgnr.SelectedValue <> String.Empty AndAlso tbGbbez.Text <> String.Empty AndAlso tbgbnr.Text <> String.Empty Then
                If FMLDB.InsertGrundbuch(m_ds, cmbKgnr.SelectedValue, tbgbnr.Text.ToString, tbGbbez.Text.ToString, "") Then
                    tbGbbez.Text = ""
                    tbgbnr.Text = ""
                    FillGBList()
                End If
            Else
                MsgBox("Grundbuchbezeichnung, Grundbuchnummer und Katastralgemeinde müssen ausgefüllt werden", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            LogHandler.LogError(GetType(FEditLDB), "Fehler beim Hinzfügen des Grundbucheintrages", ex)
        End Try

    End Sub

    Private Sub cmdSaveGB_Click(sender As System.Object, e As System.EventArgs) Handles cmdSaveGB.Click
        Try
            Dim result As Boolean = True
            ' Only rows in the Modified state are sent; added or deleted rows in m_dtGB are not
            ' handled by this loop.
            For Each dr As DataRow In m_dtGB.Rows
                Select Case dr.RowState
                    Case DataRowState.Modified
                        If Not FMLDB.UpdateGrundbuch(m_ds, dr("kgnr").ToString, dr("gbnr").ToString, dr("gbbez").ToString, dr("anmerkung").ToString) Then result = False
                End Select
            Next
            ' AcceptChanges runs only if every update succeeded. Example: with three modified rows
            ' and one failed update, result is False, all three rows stay Modified, and the next
            ' save sends all three again.
            If result Then
                m_dtGB.AcceptChanges()
                cmdSaveGB.Enabled = False
                MsgBox("Update erfolgreich.", MsgBoxStyle.Information)
            End If

        Catch ex As Exception
            LogHandler.LogError(GetType(FEditLDB), "Fehler beim Speichern", ex)
        End Try

    End Sub

    Private Sub cmdCloseGB_Click(sender As System.Object, e As System.EventArgs) Handles cmdCloseGB.Click
        ' Only reloads the Grundbuch list; nothing is closed here.
        FillGBList()
    End Sub

    Private Sub cmdGRSTAdd_Click(sender As Object, e As System.EventArgs) Handles cmdGRSTAdd.Click
        Dim dlg As New FAddEditGRST(m_ds, ucSelectLDB_GS.SelectedKGNR)

        ' Passing True with empty values sets the dialog up for a new entry, while
        ' mnuEditGST_Click passes False with the existing row's values.
        dlg.Edit(ucSelectLDB_GS.SelectedKGNR, "", "", "", "", True, "")

        'globaler Bereich
        LIGMan.Staat = ucSelectLDB_GS.SelectedSTAATNR
        LIGMan.BDLNR = ucSelectLDB_GS.SelectedBDLNR
        LIGMan.Bezirk = ucSelectLDB_GS.SelectedBEZNR
        LIGMan.Gemeinde = ucSelectLDB_GS.SelectedGEMNR
        LIGMan.Katastralgemeinde = ucSelectLDB_GS.SelectedKGNR

        ' CInt converts the Staat and Bundesland numbers, which arrive as strings from the
        ' selector, to integers for SetStaat.
        dlg.SetStaat(CInt(ucSelectLDB_GS.SelectedSTAATNR), CInt(ucSelectLDB_GS.SelectedBDLNR), _
                     ucSelectLDB_GS.SelectedBEZNR, ucSelectLDB_GS.SelectedGEMNR, ucSelectLDB_GS.SelectedKGNR)
        If dlg.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            FillGSTList()
        End If
    End Sub

    Private Sub mnuEditGST_Click(sender As Object, e As System.EventArgs) Handles mnuEditGST.Click
        ' Editing needs exactly one selected row; right-clicking a cell selects its row through
        ' dgGRST_CellContextMenuStripNeeded.
        If dgGRST.SelectedRows.Count = 1 Then
            Dim dlg As New FAddEditGRST(m_ds, ucSelectLDB_GS.SelectedKGNR)
            Dim drv As DataRowView = dgGRST.SelectedRows(0).DataBoundItem

            dlg.Edit(drv("KGNR"), drv("GSTNR"), drv("EZNR"), drv("GSTADR").ToString, drv("ANMERKUNG").ToString, False, drv("gbnr").ToString)
            If dlg.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                ' Only the address and remark are copied back into the bound row, because KGNR,
                ' GSTNR and EZNR form the key used by SelectGRSTBenAbschn and DeleteGST.
                drv("GSTADR") = dlg.txtADR.Text
                drv("ANMERKUNG") = dlg.txtAnmerkung.Text

                ' Calling the selection handler directly reloads the detail grid for the edited
                ' row, since the selection itself did not change.
                dgGRST_SelectionChanged(Me, e)
                dgGRST.InvalidateRow(dgGRST.SelectedRows(0).Index)

                FillGSTList()
            End If
        End If
    End Sub

    Private Sub dgGRST_SelectionChanged(sender As Object, e As System.EventArgs) Handles dgGRST.SelectionChanged
        If dgGRST.SelectedRows.Count = 1 Then
            Dim drv As DataRowView = dgGRST.SelectedRows(0).DataBoundItem
            ' The detail grid is keyed by KGNR, GSTNR and EZNR of the single selected parcel; with
            ' zero or several rows selected it is cleared.
            dgGRSTBen.DataSource = FMLDB.SelectGRSTBenAbschn(m_ds, drv("KGNR"), drv("GSTNR"), drv("EZNR"))
        Else
            dgGRSTBen.DataSource = Nothing
        End If
    End Sub

    Private Sub dgGRST_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgGRST.CellContentClick
        Try
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso dgGRST.Columns(e.ColumnIndex).Name = colGS_Delete.Name Then
                ' The confirmation comes before the row is read, so a No answer touches neither
                ' the store nor the grid.
                If MsgBox("Wollen Sie die Daten wirklich löschen?", MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

                Dim dr As DataRowView = dgGRST.Rows(e.RowIndex).DataBoundItem
                ' The local row is removed only after the store delete succeeds. AcceptChanges
                ' then drops it from the table instead of leaving a pending Deleted row behind.
                If Not FMLDB.DeleteGST(m_ds, dr("KGNR"), dr("GSTNR"), dr("EZNR")) Then Exit Try
                dr.Row.Delete()
                dr.Row.Table.AcceptChanges()

                MsgBox("Grundstück wurde erfolgreich gelöscht.", MsgBoxStyle.Information, "Grundstück löschen...")
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FEditLDB), "Fehler beim Löschen des Grundstücks.", ex)
        End Try
    End Sub


    Private Sub cmdRefreshGS_Click(sender As System.Object, e As System.EventArgs) Handles cmdRefreshGS.Click

    End Sub

    Private Sub ucSelectLDB_GS_SelectedGEMChanged(sender As Object, e As System.EventArgs) Handles ucSelectLDB_GS.SelectedGEMChanged
        ' The parcel list depends on the selected Gemeinde and KG, so it is reloaded whenever
        ' either one changes.
        FillGSTList()
    End Sub

    Private Sub ucSelectLDB_GS_SelectedKGChanged(sender As Object, e As System.EventArgs) Handles ucSelectLDB_GS.SelectedKGChanged
        FillGSTList()
    End Sub

    Private Sub cmdCloseWindow_Click(sender As System.Object, e As System.EventArgs) Handles cmdCloseWindow.Click
        Me.Close()
    End Sub

    Private Sub dgKG_CellContextMenuStripNeeded(sender As System.Object, e As System.Windows.Forms.DataGridViewCellContextMenuStripNeededEventArgs) Handles dgKG.CellContextMenuStripNeeded
        Try
            ' Selecting the right-clicked row makes context menu actions work on that row rather
            ' than on the earlier selection.
            If e.RowIndex >= 0 Then dgKG.Rows(e.RowIndex).Selected = True
        Catch ex As Exception
            LogHandler.ShowError(GetType(FEditLDB), "Fehler  " & ex.Message, ex)
        End Try
    End Sub

    Private Sub dgGB_CellContextMenuStripNeeded(sender As System.Object, e As System.Windows.Forms.DataGridViewCellContextMenuStripNeededEventArgs) Handles dgGB.CellContextMenuStripNeeded
        If e.RowIndex >= 0 Then dgGB.Rows(e.RowIndex).Selected = True
    End Sub

    Private Sub dgGRST_CellContextMenuStripNeeded(sender As Object, e As System.Windows.Forms.DataGridViewCellContextMenuStripNeededEventArgs) Handles dgGRST.CellContextMenuStripNeeded
        If e.RowIndex >= 0 Then dgGRST.Rows(e.RowIndex).Selected = True
    End Sub

    Private Sub tabLDB_Selecting(sender As Object, e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabLDB.Selecting
        Try
            If e.TabPage.Name = "tpBundesland" Then
                ' Restores the values saved by tabLDB_Deselecting. This works because Deselecting
                ' on the old tab fires before Selecting on the new one.
                cmbStaatsKz.SelectedValue = m_tStaat
            ElseIf e.TabPage.Name = "tpBezirk" Then
                cmbStaatBez.SelectedValue = m_tStaat
                ' LoadBezirk runs after the Staat is set and before the Bundesland is assigned;
                ' this order is kept.
                LoadBezirk()
                cmbBundesland.SelectedValue = m_tBdl

            ElseIf e.TabPage.Name = "tpGemeinde" Then
                cmbStaatGem.SelectedValue = m_tStaat
                ' Bundesland, Bezirk and Gemeinde are assigned only if set, because they stay
                ' Nothing until a tab that provides them has been left.
                If Not m_tBdl Is Nothing Then cmbBundeslandGem.SelectedValue = m_tBdl
                If Not m_tBezirk Is Nothing Then cmbBezirkGem.SelectedValue = m_tBezirk
            ElseIf e.TabPage.Name = "tpKG" Then
                ' Levels are assigned from Staat downward, matching the order the selector's
                ' levels depend on.
                UcSelectLDB1.SelectedSTAATNR = m_tStaat
                If Not m_tBdl Is Nothing Then UcSelectLDB1.SelectedBDLNR = m_tBdl
                If Not m_tBezirk Is Nothing Then UcSelectLDB1.SelectedBEZNR = m_tBezirk
                If Not m_tGem Is Nothing Then UcSelectLDB1.SelectedGEMNR = m_tGem
            ElseIf e.TabPage.Name = "tbGRST" Then

                ' On the parcel tab a non-empty VELDEZAMan value wins over the location remembered
                ' in this form. The cadastral community is only restored from VELDEZAMan.
                If LIGMan.Staat <> String.Empty Then
                    ' Example: if LIGMan.Staat is empty and m_tStaat was saved from the Bezirk
                    ' tab, the selector receives m_tStaat.
                    ucSelectLDB_GS.SelectedSTAATNR = LIGMan.Staat
                Else
                    ucSelectLDB_GS.SelectedSTAATNR = m_tStaat
                End If

                If LIGMan.BDLNR <> String.Empty Then
                    ucSelectLDB_GS.SelectedBDLNR = LIGMan.BDLNR
                Else
                    ucSelectLDB_GS.SelectedBDLNR = m_tBdl
                End If

                If LIGMan.Bezirk <> String.Empty Then
                    ucSelectLDB_GS.SelectedBEZNR = LIGMan.Bezirk
                Else
                    ucSelectLDB_GS.SelectedBEZNR = m_tBezirk
                End If

                If LIGMan.Gemeinde <> String.Empty Then
                    ucSelectLDB_GS.SelectedGEMNR = LIGMan.Gemeinde
                Else
                    ucSelectLDB_GS.SelectedGEMNR = m_tGem
                End If

                If LIGMan.Katastralgemeinde <> String.Empty Then
                    ucSelectLDB_GS.SelectedKGNR = LIGMan.Katastralgemeinde
                End If

            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FEditLDB), "Fehler " & ex.Message, ex)
        End Try
    End Sub


    Private Sub tabLDB_Deselecting(sender As Object, e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabLDB.Deselecting
        ' The page names must match the names tested in tabLDB_Selecting, or the values saved here
        ' are never restored.
        If e.TabPage.Name = "tpBundesland" Then
            m_tStaat = cmbStaatsKz.SelectedValue
        ElseIf e.TabPage.Name = "tpBezirk" Then
            m_tStaat = cmbStaatBez.SelectedValue
            m_tBdl = cmbBundesland.SelectedValue
        ElseIf e.TabPage.Name = "tpGemeinde" Then
            m_tStaat = cmbStaatGem.SelectedValue
            m_tBdl = cmbBundeslandGem.SelectedValue
            m_tBezirk = cmbBezirkGem.SelectedValue
        ElseIf e.TabPage.Name = "tpKG" Then
            m_tStaat = UcSelectLDB1.SelectedSTAATNR
            m_tBdl = UcSelectLDB1.SelectedBDLNR
            m_tBezirk = UcSelectLDB1.SelectedBEZNR
            m_tGem = UcSelectLDB1.SelectedGEMNR
        ElseIf e.TabPage.Name = "tbGRST" Then
            ' The KG selected on the Grundstück tab is not saved to a field; it comes back only
            ' from LIGMan.Katastralgemeinde.
            m_tStaat = ucSelectLDB_GS.SelectedSTAATNR
            m_tBdl = ucSelectLDB_GS.SelectedBDLNR
            m_tBezirk = ucSelectLDB_GS.SelectedBEZNR
            m_tGem = ucSelectLDB_GS.SelectedGEMNR
        End If
    End Sub


#End Region

End Class
