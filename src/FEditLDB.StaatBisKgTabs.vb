' Event handlers for the FEditLDB tabs that maintain a place hierarchy of states, provinces
' (Bundesland), districts (Bezirk), municipalities (Gemeinde) and KG, all read and written through
' BLL.FMLDB with the shared m_ds. Selections cascade: a combo's SelectedIndexChanged reloads the
' next level's combo or grid, and assigning that combo a new DataSource raises its own
' SelectedIndexChanged, so one state choice can refresh everything below it. The province,
' district and municipality grids share one cycle. A load binds the DataTable returned by
' BLL.FMLDB into an m_dt field and disables that tab's save button, a cell edit enables it, save
' writes Modified rows and then calls AcceptChanges, and the close button reloads, dropping
' unsaved edits. Every grid delete goes through a button column, refuses keys that IsInUse
' reports, and asks for confirmation first.
Option Explicit On
Imports TORTERIO
Imports TORTERIO.XMLStructure

Partial Public Class FEditLDB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a state from tbStaatsbez. An empty box is refused before the insert, but a box holding
    ''' only spaces passes the check. Only a True result reloads the three state combos, which
    ''' cascades through their SelectedIndexChanged handlers. Exceptions are shown to the user, not
    ''' just logged.
    ''' </summary>
    Private Sub cmdStaatAdd_Click(sender As Object, e As EventArgs) Handles cmdStaatAdd.Click
        Try
            If tbStaatsbez.Text.ToString() <> String.Empty Then
                If (BLL.FMLDB.InsertStaat(m_ds, tbStaatsbez.Text.ToString())) Then
                    MsgBox("Speichern erfolgreich", MsgBoxStyle.Information)
                    LoadStaaten()
                End If
            Else
                MsgBox("Textbox Staat muss ausgefüllt sein", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FEditLDB), "Fehler beim Hinzufügen eines Staates", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the provinces of the state in cmbStaatsKz to the grid and keeps the table in
    ''' m_dtBundesland, which cmdSave_Click later scans. AutoGenerateColumns is off, so only the
    ''' designer columns, including the delete button column, appear. With no selection,
    ''' CInt(Nothing) yields 0 and that is passed as the state key. Save is disabled last so a
    ''' freshly loaded table starts with nothing pending.
    ''' </summary>
    Private Sub LoadDGBundesland()
        Try
            dgBundesland.AutoGenerateColumns = False
            ' Werte aus DB holen 
            ' Datatable an DG binden 

            m_dtBundesland = BLL.FMLDB.SelectBDLList(m_ds, CInt(cmbStaatsKz.SelectedValue))
            dgBundesland.DataSource = m_dtBundesland
            cmdSave.Enabled = False
        Catch ex As Exception
            LogHandler.LogError(GetType(FEditLDB), "Fehler beim Laden", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills all three state combos, one per tab, each from its own SelectStaatList call.
    ''' ValueMember and DisplayMember are set before DataSource. That way, when binding raises
    ''' SelectedIndexChanged, SelectedValue is already the staatkz value and not a DataRowView,
    ''' which the CInt calls in the loaders could not convert.
    ''' </summary>
    Private Sub LoadStaaten()
        Try
            cmbStaatsKz.ValueMember = "staatkz"
            cmbStaatsKz.DisplayMember = "staat"
            cmbStaatsKz.DataSource = BLL.FMLDB.SelectStaatList(m_ds)
            cmbStaatBez.ValueMember = "staatkz"
            cmbStaatBez.DisplayMember = "staat"
            cmbStaatBez.DataSource = BLL.FMLDB.SelectStaatList(m_ds)
            cmbStaatGem.ValueMember = "staatkz"
            cmbStaatGem.DisplayMember = "staat"
            cmbStaatGem.DataSource = BLL.FMLDB.SelectStaatList(m_ds)

        Catch ex As Exception
            LogHandler.LogError(GetType(FEditLDB), "Fehler beim Laden der Staaten", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Changing the state reloads the district tab's province combo and the province grid.
    ''' LoadBezirk reads cmbStaatBez, not this combo, so that list follows cmbStaatBez's own
    ''' selection.
    ''' </summary>
    Private Sub cmbStaatsKz_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStaatsKz.SelectedIndexChanged
        Try
            LoadBezirk()
            LoadDGBundesland()

        Catch ex As Exception
            LogHandler.LogError(GetType(FEditLDB), "Fehler beim Ändern der Staaten", ex)
        End Try
    End Sub

    Private Sub dgBundesland_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgBundesland.CellContentClick
        Try
            ' Column header cells have row index -1 and row header cells column index -1. Both are
            ' ignored so indexing Rows or Columns cannot fail.
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
            If dgBundesland.Columns(e.ColumnIndex).Name = "colBundesDelete2" Then
                ' The grid is bound to a DataTable, so each bound item is a DataRowView whose
                ' bdlnr column is the province key.
                Dim dvr As DataRowView = CType(dgBundesland.Rows(e.RowIndex).DataBoundItem, DataRowView)

                ' A province still in use is never deleted. Both parent-key arguments are passed
                ' empty for this level.
                If BLL.FMLDB.IsInUse(m_ds, BLL.EnumArt.bundesLand, CStr(dvr("bdlnr")), "", "") Then
                    MsgBox("Daten werden noch verwendet ", MsgBoxStyle.Information)
                Else
                    ' Any answer but Yes, including closing the
                    ' box, leaves the row untouched.
                    If MsgBox("Wollen Sie die Daten wirklich löschen?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        BLL.FMLDB.DeleteBundesland(m_ds, CStr(dvr("bdlnr")))
                        LoadDGBundesland()
                        ' The district tab's province combo may still list the deleted province,
                        ' so it is reloaded too.
                        LoadBezirk()
                    End If
                End If
            End If

        Catch ex As Exception
            LogHandler.LogError(GetType(FEditLDB), "Fehler beim Löschen", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Any grid edit marks the tab as having pending changes. LoadDGBundesland and a successful
    ''' save disable the button again.
    ''' </summary>
    Private Sub dgBundesland_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgBundesland.CellValueChanged
        Try
            cmdSave.Enabled = True

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reloading from the database discards unsaved grid edits and, through LoadDGBundesland,
    ''' disables save.
    ''' </summary>
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        LoadDGBundesland()
    End Sub

    ''' <summary>
    ''' Only rows in state Modified are written; Added or Deleted rows are skipped by this loop.
    ''' Example: three rows are edited and the second UpdateBundesland returns False. The first and
    ''' third are still written, but bTest stays False, AcceptChanges is skipped and all three stay
    ''' Modified, so the next save sends them again.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click

        Try
            Dim bTest As Boolean = True
            For Each dr As DataRow In m_dtBundesland.Rows

                Dim rs As DataRowState = CType(dr.RowState, System.Data.DataRowState)

                If rs = DataRowState.Modified Then
                    ' The name is passed before the number. The loop keeps going after a False
                    ' result. CStr on a DBNull cell throws, which ends the loop in the catch with
                    ' nothing accepted.
                    If Not BLL.FMLDB.UpdateBundesland(m_ds, CStr(dr("bdlname")), CStr(dr("bdlnr"))) Then
                        bTest = False
                    End If
                End If
            Next

            ' AcceptChanges resets every row to Unchanged, so the next save does not send these
            ' rows again. This runs only when every UpdateBundesland call succeeded.
            If bTest Then
                m_dtBundesland.AcceptChanges()
                cmdSave.Enabled = False
                MsgBox("Update erfolgreich.", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FEditLDB), "Fehler beim Speichern", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the district tab's province combo for the state in cmbStaatBez. Assigning DataSource
    ''' raises cmbBundesland_SelectedIndexChanged, which loads the district grid.
    ''' </summary>
    Private Sub LoadBezirk()
        Try
            cmbBundesland.DisplayMember = "bdlname"
            cmbBundesland.ValueMember = "bdlnr"
            ' The provinces come from the state selected in cmbStaatBez. If its value is not numeric, CInt
            ' throws and the error is only logged.
            cmbBundesland.DataSource = BLL.FMLDB.SelectBDLList(m_ds, CInt(cmbStaatBez.SelectedValue))
            ' When the state has no provinces, the district grid is unbound so districts of an
            ' earlier province do not stay visible.
            If CType(cmbBundesland.DataSource, DataTable).Rows.Count = 0 Then
                dgBezirk.DataSource = Nothing
            End If
        Catch ex As Exception
            LogHandler.LogError(GetType(FEditLDB), "Fehler beim Laden der Bezirke", ex)
        End Try
    End Sub
    Private Sub cmbStaatBez_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStaatBez.SelectedIndexChanged
        LoadBezirk()
    End Sub

    Private Sub cmbBundesland_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBundesland.SelectedIndexChanged
        LoadDGBezirk()
    End Sub

    ''' <summary>
    ''' Loads the districts of the province in cmbBundesland into m_dtBezirk. That same
    ''' SelectedValue is the parent key for add, save and delete on this tab, so switching province
    ''' rebinds the grid and drops unsaved edits.
    ''' </summary>
    Private Sub LoadDGBezirk()
        dgBezirk.AutoGenerateColumns = False

        ' Values aus DB holen 
        ' Datatable an DG binden 
        m_dtBezirk = BLL.FMLDB.SelectBEZList(m_ds, CStr(cmbBundesland.SelectedValue))
        dgBezirk.DataSource = m_dtBezirk
        cmdSaveBez.Enabled = False
    End Sub

    Private Sub cmdAddBezirk_Click(sender As Object, e As EventArgs) Handles cmdAddBezirk.Click
        Try
            ' Number and name must both be non-empty. The new district goes under the province
            ' currently selected in cmbBundesland.
            If tbBezirkname.Text <> String.Empty AndAlso tbBezirknr.Text <> String.Empty Then

                If (BLL.FMLDB.InsertBezirk(m_ds, CStr(cmbBundesland.SelectedValue), tbBezirknr.Text.ToString(), tbBezirkname.Text.ToString())) Then
                    ' Inputs are cleared only after a successful insert, so a rejected entry stays
                    ' in the boxes for correction.
                    tbBezirkname.Text = ""
                    tbBezirknr.Text = ""
                    LoadDGBezirk()
                    MsgBox("Speichern erfolgreich", MsgBoxStyle.Information)
                End If

            Else
                MsgBox("Textboxen müssen ausgefüllt werden.", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FEditLDB), "Fehler beim Hinzufügen des Bezirks", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reloading discards unsaved district edits.
    ''' </summary>
    Private Sub cmdCloseBez_Click(sender As Object, e As EventArgs) Handles cmdCloseBez.Click
        LoadDGBezirk()
        cmdSaveBez.Enabled = False
    End Sub

    Private Sub cmdSaveBez_Click(sender As Object, e As EventArgs) Handles cmdSaveBez.Click
        Try
            Dim bTest As Boolean = True
            For Each dr As DataRow In m_dtBezirk.Rows

                Dim rs As DataRowState = CType(dr.RowState, System.Data.DataRowState)

                If rs = DataRowState.Modified Then
                    ' Districts are keyed by the selected province plus beznr, matching the
                    ' province the grid was loaded for. ToString turns a DBNull cell into an empty
                    ' string instead of throwing.
                    If Not BLL.FMLDB.UpdateBezirk(m_ds, CStr(cmbBundesland.SelectedValue), CStr(dr("beznr").ToString()), CStr(dr("bezname").ToString())) Then
                        bTest = False
                    End If
                End If
            Next

            If bTest Then
                m_dtBezirk.AcceptChanges()
                cmdSaveBez.Enabled = False
                MsgBox("Update erfolgreich.", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FEditLDB), "Fehler beim Speichern", ex)
        End Try
    End Sub

    Private Sub dgBezirk_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgBezirk.CellContentClick
        Try
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
            If dgBezirk.Columns(e.ColumnIndex).Name = "colBezDelete" Then
                Dim dvr As DataRowView = CType(dgBezirk.Rows(e.RowIndex).DataBoundItem, DataRowView)

                ' District usage is checked with the district number and its province; the third
                ' key is left empty.
                If BLL.FMLDB.IsInUse(m_ds, BLL.EnumArt.bezirk, CStr(dvr("beznr")), CStr(cmbBundesland.SelectedValue), "") Then
                    MsgBox("Daten werden noch verwendet --> können nicht gelöscht werden.", MsgBoxStyle.Information)
                Else
                    If MsgBox("Wollen Sie die Daten wirklich löschen?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                        ' Key order is province first, then district number.
                        BLL.FMLDB.DeleteBezirk(m_ds, CStr(cmbBundesland.SelectedValue), CStr(dvr("beznr")))
                        LoadDGBezirk()
                    End If
                End If
            End If

        Catch ex As Exception
            LogHandler.LogError(GetType(FEditLDB), "Fehler beim Löschen", ex)
        End Try
    End Sub

    Private Sub dgBezirk_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgBezirk.CellValueChanged
        Try
            cmdSaveBez.Enabled = True

        Catch ex As Exception
            LogHandler.LogError(GetType(FEditLDB), "Fehler ", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills only the municipality tab's province combo, for the state in cmbStaatGem. Binding
    ''' raises cmbBundeslandGem_SelectedIndexChanged, which continues the cascade to the district
    ''' combo and then the municipality grid.
    ''' </summary>
    Private Sub LoadGemDaten()
        Try
            dgGem.AutoGenerateColumns = False
            ' Values aus DB holen 
            ' Datatable an DG binden 
            cmbBundeslandGem.DisplayMember = "bdlname"
            cmbBundeslandGem.ValueMember = "bdlnr"
            cmbBundeslandGem.DataSource = BLL.FMLDB.SelectBDLList(m_ds, CInt(cmbStaatGem.SelectedValue))

        Catch ex As Exception
            ' On failure the combo is unbound so provinces of an earlier state are not left in the
            ' list.
            cmbBundeslandGem.DataSource = Nothing
            LogHandler.LogError(GetType(FEditLDB), "Fehler beim Laden der Bundesländer", ex)
        End Try
    End Sub

    Private Sub cmbStaatGem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStaatGem.SelectedIndexChanged
        Try
            LoadGemDaten()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Binding the district combo raises cmbBezirkGem_SelectedIndexChanged and so reloads the
    ''' municipality grid. With no province selected, CStr(Nothing) passes Nothing as the key.
    ''' </summary>
    Private Sub cmbBundeslandGem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBundeslandGem.SelectedIndexChanged
        ' Values aus DB holen 
        Dim dtBez As DataTable = BLL.FMLDB.SelectBEZList(m_ds, CStr(cmbBundeslandGem.SelectedValue))
        cmbBezirkGem.DisplayMember = "bezname"
        cmbBezirkGem.ValueMember = "beznr"
        cmbBezirkGem.DataSource = dtBez
    End Sub

    Private Sub cmbBezirkGem_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBezirkGem.SelectedIndexChanged

        LoadDGGem()

    End Sub

    Private Sub LoadDGGem()
        Try
            ' Municipalities are looked up by province and district, both read from the combos. On
            ' failure the grid is unbound and does not keep showing another district's rows.
            m_dtGem = BLL.FMLDB.SelectGEMList(m_ds, CType(cmbBundeslandGem.SelectedValue, String), CStr(cmbBezirkGem.SelectedValue))
            dgGem.DataSource = m_dtGem
            cmdSaveGem.Enabled = False
        Catch ex As Exception
            dgGem.DataSource = Nothing
            LogHandler.LogError(GetType(FEditLDB), "Fehler beim Laden der Gemeinden", ex)
        End Try
    End Sub

    Private Sub cmdAddGem_Click(sender As Object, e As EventArgs) Handles cmdAddGem.Click
        Try
            ' Both number and name are required. The province and district come from the combos at
            ' the moment of the click.
            If tbGemName.Text.ToString() <> String.Empty AndAlso tbGemNr.Text.ToString() <> String.Empty Then
                Dim bdl As String = CStr(cmbBundeslandGem.SelectedValue)
                Dim bez As String = CStr(cmbBezirkGem.SelectedValue)
                ' Success clears the inputs and reloads the grid; no confirmation box is shown
                ' here.
                If (BLL.FMLDB.InsertGemeinde(m_ds, bdl, bez, tbGemNr.Text, tbGemName.Text)) Then
                    tbGemName.Text = ""
                    tbGemNr.Text = ""
                    LoadDGGem()
                End If

            Else
                MsgBox("Textboxen müssen ausgefüllt werden.", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FEditLDB), "Fehler beim Hinzufügen der Gemeinde", ex)
        End Try
    End Sub

    Private Sub cmdSaveGem_Click(sender As Object, e As EventArgs) Handles cmdSaveGem.Click
        Try
            Dim bTest As Boolean = True
            For Each dr As DataRow In m_dtGem.Rows

                Dim rs As DataRowState = CType(dr.RowState, System.Data.DataRowState)

                If rs = DataRowState.Modified Then
                    ' The municipality key is province, district and gemnr, with province and
                    ' district taken from the combos at save time.
                    If Not BLL.FMLDB.UpdateGemeinde(m_ds, CStr(cmbBundeslandGem.SelectedValue), CStr(cmbBezirkGem.SelectedValue), dr("gemnr").ToString(), dr("gemname").ToString()) Then
                        bTest = False
                    End If
                End If
            Next

            If bTest Then
                m_dtGem.AcceptChanges()
                cmdSaveGem.Enabled = False
                MsgBox("Update erfolgreich.", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FEditLDB), "Fehler beim Speichern", ex)
        End Try
    End Sub

    Private Sub cmdCloseGem_Click(sender As Object, e As EventArgs) Handles cmdCloseGem.Click
        cmdSaveGem.Enabled = False
        LoadDGGem()
    End Sub

    Private Sub dgGem_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgGem.CellContentClick
        Try
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
            If dgGem.Columns(e.ColumnIndex).Name = "colGemDelete" Then
                Dim dvr As DataRowView = CType(dgGem.Rows(e.RowIndex).DataBoundItem, DataRowView)

                ' All three key parts are passed to IsInUse for a municipality, and the same three
                ' go to DeleteGemeinde.
                If BLL.FMLDB.IsInUse(m_ds, BLL.EnumArt.gemeinde, CStr(dvr("gemnr")), CStr(cmbBundeslandGem.SelectedValue), CStr(cmbBezirkGem.SelectedValue)) Then
                    MsgBox("Daten werden noch verwendet", MsgBoxStyle.Information)
                Else
                    If MsgBox("Wollen Sie die Daten wirklich löschen?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                        BLL.FMLDB.DeleteGemeinde(m_ds, CStr(cmbBundeslandGem.SelectedValue), CStr(cmbBezirkGem.SelectedValue), CStr(dvr("gemnr")))
                        LoadDGGem()
                    End If
                End If
            End If
        Catch ex As Exception
            LogHandler.LogError(GetType(FEditLDB), "Fehler beim Löschen", ex)
        End Try
    End Sub

    Private Sub dgGem_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgGem.CellValueChanged
        Try
            cmdSaveGem.Enabled = True
        Catch ex As Exception
            LogHandler.LogError(GetType(FEditLDB), "Fehler ", ex)
        End Try
    End Sub

    Private Sub cmdAddKG_Click(sender As Object, e As EventArgs) Handles cmdAddKG.Click
        Try
            ' The KG tab takes province, district and municipality from the UcSelectLDB1 control,
            ' not from this form's combos. No empty check is made on the text boxes, and the last
            ' insert argument is passed empty.
            Dim bdl As String = CStr(UcSelectLDB1.cmbBDL.SelectedValue)
            Dim bez As String = CStr(UcSelectLDB1.cmbBEZ.SelectedValue)
            Dim gem As String = CStr(UcSelectLDB1.cmbGEM.SelectedValue)

            If (BLL.FMLDB.InsertKG(m_ds, bdl, bez, gem, tbKatnr.Text.ToString(), tbKatname.Text.ToString(), "")) Then
                tbKatname.Text = ""
                tbKatnr.Text = ""
            End If
            ' The list and the KG number combo are refreshed whether or not the insert succeeded.
            FillKGList()
            LoadCombokgnr()
        Catch ex As Exception
            LogHandler.LogError(GetType(FEditLDB), "Fehler beim Hinzufügen der Katastralgemeinde", ex)
        End Try
    End Sub

    Private Sub cmdSaveKG_Click(sender As Object, e As EventArgs) Handles cmdSaveKG.Click
        Try
            Dim bTest As Boolean = True
            For Each dr As DataRow In m_dtKG.Rows

                Dim rs As DataRowState = CType(dr.RowState, System.Data.DataRowState)

                If rs = DataRowState.Modified Then
                    ' KGs are updated by kgnr together with kgbez and anmerkung. ToString keeps a
                    ' DBNull remark from throwing.
                    If Not BLL.FMLDB.UpdateKG(m_ds, dr("kgnr").ToString(), dr("kgbez").ToString(), dr("anmerkung").ToString()) Then
                        bTest = False
                    End If
                End If
            Next

            If bTest Then
                m_dtKG.AcceptChanges()
                cmdSaveKG.Enabled = False
                MsgBox("Update erfolgreich.", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            LogHandler.LogError(GetType(FEditLDB), "Fehler beim Speichern", ex)
        End Try
    End Sub

    Private Sub cmdCloseKG_Click(sender As Object, e As EventArgs) Handles cmdCloseKG.Click
        cmdSaveKG.Enabled = False
        FillKGList()
    End Sub

    ''' <summary>
    ''' Needs exactly one selected row. The dialog gets the row's province, district and
    ''' municipality names plus its KG number and runs modally. The list is reloaded after it
    ''' closes, whatever its result.
    ''' </summary>
    Private Sub cmsBearbeitenKG_MenuItem_Click(sender As Object, e As EventArgs) Handles cmsBearbeitenKG.Click
        If dgKG.SelectedRows.Count = 1 Then
            Dim dvr As DataRowView = CType(dgKG.SelectedRows(0).DataBoundItem, DataRowView)
            Dim bdlname As String = CStr(dvr("bdlname"))
            Dim bezname As String = CStr(dvr("bezname"))
            Dim gemname As String = CStr(dvr("gemname"))
            Dim kgnr As String = CStr(dvr("KGNR"))
            Dim f As FAddEditKG = New FAddEditKG(m_ds, NeuBearbeiten.Bearbeiten, bdlname, bezname, gemname, kgnr) With {
            .StartPosition = FormStartPosition.CenterParent
            }
            f.ShowDialog()
            FillKGList()
        End If
    End Sub


    Private Sub cmdRefresh_Click(sender As Object, e As EventArgs) Handles cmdRefresh.Click
    End Sub

    Private Sub UcSelectLDB1_SelectedGEMChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UcSelectLDB1.SelectedGEMChanged
        ' With no municipality selected, the grid is unbound instead of loading a list for a
        ' missing key.
        If UcSelectLDB1.cmbGEM.SelectedValue = Nothing Then
            dgKG.DataSource = Nothing
        Else
            FillKGList()
        End If
    End Sub

    Private Sub dgKG_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgKG.CellContentClick
        Try
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
            If dgKG.Columns(e.ColumnIndex).Name = "colKGDelete" Then
                Dim dvr As DataRowView = CType(dgKG.Rows(e.RowIndex).DataBoundItem, DataRowView)

                If BLL.FMLDB.IsInUse(m_ds, BLL.EnumArt.kg, CStr(dvr("kgnr")), CStr(cmbBundesland.SelectedValue), CStr(cmbBezirkGem.SelectedValue)) Then
                    MsgBox("Daten werden noch verwendet ", MsgBoxStyle.Question)
                Else
                    If MsgBox("Wollen Sie die Daten wirklich löschen?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        ' Here the grid is reloaded only when DeleteKatastralgemeinde returns
                        ' True.
                        If BLL.FMLDB.DeleteKatastralgemeinde(m_ds, CStr(dvr("kgnr"))) Then

                            FillKGList()
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            LogHandler.LogError(GetType(FEditLDB), "Fehler beim Löschen", ex)
        End Try
    End Sub

    Private Sub dgKG_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgKG.CellValueChanged
        Try
            cmdSaveKG.Enabled = True

        Catch ex As Exception
            LogHandler.LogError(GetType(FEditLDB), "Fehler ", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same single-row edit flow for GB: the modal dialog receives gbnr, and the GB list is
    ''' reloaded after it closes.
    ''' </summary>
    Private Sub mnuEditGB_Click(sender As Object, e As EventArgs) Handles mnuEditGB.Click

        If dgGB.SelectedRows.Count = 1 Then
            Dim dvr As DataRowView = CType(dgGB.SelectedRows(0).DataBoundItem, DataRowView)
            Dim gbnr As String = CStr(dvr("gbnr"))

            Dim f As FAddEditGB = New FAddEditGB(m_ds, NeuBearbeiten.Bearbeiten, gbnr) With {
            .StartPosition = FormStartPosition.CenterParent
            }
            f.ShowDialog()
            FillGBList()
        End If
    End Sub

End Class
