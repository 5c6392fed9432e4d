' Backs the object grid dgOBJ of the plug-in control: cell clicks open the object editor, the
' energy-area dialog, a delete prompt, the history dialog or toggle a selection key, and a
' right-click on a row header offers a transactional delete. Inline edits are checked per cell in
' CellValidating and per row in RowValidating. RowValidated then turns the single added or changed
' DataRow into an INSERT or UPDATE against T_OBJEKT. Error display state is shared through
' m_cellinerror, m_errorToolTip and the cell's Tag and padding: validation sets it, CellEndEdit
' clears it, and the mouse handlers show or hide the tooltip in between. m_EventsEnabled lets code
' remove rows without row validation running.
Imports TORTERIO
Imports TORTERIO.Objekt
Imports TORTERIO.XMLStructure
Imports TORTERIO.XMLStructureTORTERIODB
Imports TORTERIO.XMLStructureTORTERIO
Imports System.Data.Common
Imports TORTERIO.PlugInLib

Imports TORTERIO.ADGV
Imports TORTERIO.TORTERIOControllib


Partial Public Class OBJMan
    Inherits AbstractPlugInUC



    ''' <summary>
    ''' Dispatches on the clicked column's name after reading the two key cells of the row. The
    ''' index test skips clicks on the header row (-1) and the row-header column (-1), so a real
    ''' cell is always addressed.
    ''' </summary>
    Private Sub dgOBJ_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgOBJ.CellContentClick
        Try
            If e.ColumnIndex >= 0 AndAlso e.RowIndex > -1 Then
                ' The bound DataRowView is only needed for the EnBereichId column, which has no
                ' grid column of its own here.
                Dim r As DataRowView = DirectCast(dgOBJ.Rows(e.RowIndex).DataBoundItem, DataRowView)
                Dim Row As DataGridViewRow = dgOBJ.Rows(e.RowIndex)
                Dim strLigID As String = Row.Cells(colObjLiegId.Name).Value
                Dim strObjID As String = Row.Cells(colObjID.Name).Value

                If dgOBJ.Columns(e.ColumnIndex).Name = colEdit.Name Then
                    ' The editor opens only if pending input in child controls validates;
                    ' otherwise the grid stays visible and nothing is created.
                    If ValidateChildren() Then
                        ' A new editor is built on every edit click; its EditFinalized event
                        ' routes to ObjEditFinalized, which disposes it and returns to the list
                        ' panel.
                        m_ObjectEdit = New ObjektEdit(strLigID, strObjID, m_dataSource, PlugInManager, m_Plangroups, m_SecPolicy)
                        AddHandler m_ObjectEdit.EditFinalized, AddressOf ObjEditFinalized
                        SelectActivePanel("ObjectEdit")
                    End If
                ElseIf dgOBJ.Columns(e.ColumnIndex).Name = colEditEnBer.Name Then
                    Dim enbereich = r("EnBereichId")
                    ' DBNull and Nothing are tested first, and AndAlso stops there, so the
                    ' comparison with -1 never runs on a missing value; -1 is handled like a
                    ' missing area and leads to the message box.
                    If Not IsDBNull(enbereich) AndAlso enbereich IsNot Nothing AndAlso enbereich <> -1 Then
                        Dim f As New Form
                        ' The key passed to the control joins both ids with a hyphen, for example
                        ' LiegId "A" and ObjId "001" give "A-001".
                        Dim eg As New EnBereiche(CInt(enbereich), strLigID & "-" & strObjID, m_dataSource)

                        f.StartPosition = FormStartPosition.CenterParent
                        f.Icon = Me.ParentForm.Icon
                        f.Text = "Energiebereiche"
                        f.Size = eg.MinimumSize
                        ' The minimum window size is the control's minimum plus 10 in width and 31
                        ' in height, e.g. 400x300 becomes 410x331, while the initial size equals
                        ' the control's minimum.
                        f.MinimumSize = New Size(eg.MinimumSize.Width + 10, eg.MinimumSize.Height + 31)
                        f.Controls.Add(eg)
                        f.BackColor = Color.White
                        eg.Dock = System.Windows.Forms.DockStyle.Fill

                        ' Shown modally to the parent form; a form closed after ShowDialog is not
                        ' disposed automatically, so the control and form are disposed explicitly
                        ' afterwards.
                        f.ShowDialog(Me.ParentForm)
                        eg.Dispose()
                        f.Dispose()
                    Else
                        MsgBox(My.Resources.msg, MsgBoxStyle.Exclamation, "Energiebereich...")
                    End If
                ElseIf dgOBJ.Columns(e.ColumnIndex).Name = colDelete.Name Then
                    If MsgBox("Wollen Sie das Objekt wirklich löschen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                        ' Reloading happens only when the delete call reports True; on False no
                        ' message is shown here and the grid keeps its rows.
                        If ObjektMgmt.DBLayer.DeleteObjektdaten(m_dataSource, strLigID, strObjID) Then
                            MsgBox("Das Löschen der Objektdaten war erfolgreich", MsgBoxStyle.Information, Nothing)
                            LoadDatenObj()
                        End If
                    End If
                ElseIf dgOBJ.Columns(e.ColumnIndex).Name = "colRepObj" Then
                    ' EditedFormattedValue is read instead of Value because during a content click
                    ' the checkbox change is not yet committed to the cell.
                    Dim check As DataGridViewCheckBoxCell = DirectCast(dgOBJ.Rows(e.RowIndex).Cells("colRepObj"), DataGridViewCheckBoxCell)
                    ' Selection keys use the same "LiegId-ObjId" form as the energy-area dialog;
                    ' the Contains check keeps each key in m_SelOBj at most once.
                    Dim selobj As String = strLigID & "-" & strObjID
                    If check.EditedFormattedValue = True Then
                        If Not m_SelOBj.Contains(selobj) Then
                            m_SelOBj.Add(selobj)
                        End If
                    Else
                        m_SelOBj.Remove(selobj)
                    End If
                    ' dgLIGObj is repainted after the selection set changes.
                    dgLIGObj.Refresh()
                ElseIf dgOBJ.Columns(e.ColumnIndex).Name = colHistorieObjekt.Name Then
                    Dim FobjHistory As New FObjHistorie
                    ' The LiegId comes from the selected row of dgLIGObj, not from the clicked
                    ' row; with no selected row the index access throws and the Catch below
                    ' reports it.
                    FobjHistory.obhObjHistorie.SelectLiegId = dgLIGObj.SelectedRows(0).Cells(colLigID.Name).Value
                    FobjHistory.obhObjHistorie.SelectObjId = DirectCast(dgOBJ.Item(colObjID.Name, e.RowIndex), DataGridViewCell).Value
                    FobjHistory.DataSource = m_dataSource
                    FobjHistory.SetTextToLiegInfo()
                    FobjHistory.ShowDialog()
                End If
            End If
        Catch ex As Exception
            ' Any failure in the branches above ends up in the same error display, so a click
            ' never propagates an exception to the grid.
            LogHandler.ShowError(GetType(OBJMan), "Fehler " & vbCrLf & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Offers the delete menu on a right-click and selects the row on other buttons, but only when
    ''' writing is allowed for this row's LiegId or the user's group level is at most 100 with write
    ''' access. For example, level 50 with AllowWrite passes even if the inherited policy denies
    ''' writing.
    ''' </summary>
    Private Sub dgOBJ_RowHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgOBJ.RowHeaderMouseClick
        Try
            Dim Row As DataGridViewRow = dgOBJ.Rows(e.RowIndex)
            Dim strLigID As String = Row.Cells(colObjLiegId.Name).Value


            Dim securityPolicy As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicyProjectDependend(OBJMan.ProvidedName, strLigID)
            If securityPolicy.AllowWrite OrElse (m_SecPolicy.GroupLevel <= 100 And m_SecPolicy.AllowWrite) Then
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    ' A fresh menu is built on each right-click; the row index is stored in the
                    ' delete item's Tag so RowHeaderMenuClicked knows which row to delete after
                    ' the menu returns.
                    Dim cmsDelRow As New ContextMenuStrip
                    Dim mnuDel As ToolStripMenuItem
                    mnuDel = cmsDelRow.Items.Add("Löschen")
                    mnuDel.Name = "mnuDel"
                    mnuDel.Tag = e.RowIndex
                    cmsDelRow.Items.Add(New ToolStripSeparator)
                    cmsDelRow.Items.Add("Abbrechen").Name = "mnuCancel"
                    AddHandler cmsDelRow.ItemClicked, AddressOf RowHeaderMenuClicked
                    AddHandler cmsDelRow.Closed, AddressOf RowHeaderMenuClosed
                    ' The menu opens at the mouse position in screen coordinates, so scrolling
                    ' does not move it away from the clicked row.
                    cmsDelRow.Show(Cursor.Position)
                Else
                    ' Selecting the ObjId cell marks the row for any button other than the right
                    ' one.
                    dgOBJ.Rows(e.RowIndex).Cells(colObjID.Name).Selected = True
                End If
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(OBJMan), "Fehler " & vbCrLf & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the row named by the menu item's Tag. The T_OBJEKT_BT rows with the same LiegId and
    ''' ObjId are removed before the T_OBJEKT row, both in one transaction, so either both deletes
    ''' commit or the rollback leaves both tables as they were.
    ''' </summary>
    Private Sub RowHeaderMenuClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)
        Try
            If e.ClickedItem.Name = "mnuDel" Then
                If Not m_dataSource Is Nothing Then
                    m_dataSource.OpenConnection()
                    Dim cmd As DbCommand = Nothing
                    Dim trans As DbTransaction = Nothing
                    Try
                        cmd = m_dataSource.Connection.CreateCommand()
                        trans = m_dataSource.Connection.BeginTransaction()
                        cmd.Transaction = trans
                        ' Both key values are read from the row index captured when the menu was
                        ' opened, before anything is removed from the grid.
                        Dim strLigID As String = dgOBJ.Rows(CInt(e.ClickedItem.Tag)).Cells(colObjLiegId.Name).Value
                        Dim strObjID As String = dgOBJ.Rows(CInt(e.ClickedItem.Tag)).Cells(colObjID.Name).Value
                        cmd.CommandText = "DELETE FROM T_OBJEKT_BT WHERE LiegId=@liegid AND objid=@objid"
                        cmd.Parameters.Add(m_dataSource.GetNewParameter("liegid", strLigID))
                        cmd.Parameters.Add(m_dataSource.GetNewParameter("objid", strObjID))
                        cmd.ExecuteNonQuery()
                        ' The second statement reuses the same command, so the parameters added
                        ' for the first delete still apply.
                        cmd.CommandText = "DELETE FROM T_OBJEKT WHERE LiegId=@liegid AND objid=@objid"
                        cmd.ExecuteNonQuery()
                        trans.Commit()
                        ' Clearing trans after Commit keeps the Catch from calling Rollback on a
                        ' committed transaction if the grid removal below throws.
                        trans = Nothing
                        cmd.Dispose()
                        Dim delRow As DataRow = DirectCast(dgOBJ.Rows(CInt(e.ClickedItem.Tag)).DataBoundItem, DataRowView).Row
                        ' With m_EventsEnabled False, RowValidating does nothing while the row is
                        ' removed. Removing a bound row marks its DataRow deleted; AcceptChanges
                        ' then drops it from the table, so RowValidated's change scan finds no
                        ' pending delete.
                        m_EventsEnabled = False
                        dgOBJ.Rows.RemoveAt(CInt(e.ClickedItem.Tag))
                        delRow.AcceptChanges()
                        m_EventsEnabled = True
                    Catch ex As Exception
                        If trans IsNot Nothing Then trans.Rollback()
                        If cmd IsNot Nothing Then cmd.Dispose()
                        LogHandler.ShowError(GetType(OBJMan), "Fehler " & vbCrLf & ex.Message, ex)
                    End Try

                    ' Reached on both success and failure of the inner block, so the connection
                    ' opened above is closed either way.
                    m_dataSource.CloseConnection()
                End If
            End If
            CType(sender, ContextMenuStrip).Dispose()
        Catch ex As Exception
            LogHandler.ShowError(GetType(OBJMan), "Fehler " & vbCrLf & ex.Message, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Disposal is queued with BeginInvoke so it runs after the Closed event has fully finished,
    ''' rather than inside it.
    ''' </summary>
    Private Sub RowHeaderMenuClosed(ByVal sender As Object, ByVal e As ToolStripDropDownClosedEventArgs)
        ' Disposed after closing has finished, also when no item was chosen.
        Dim cms As ContextMenuStrip = CType(sender, ContextMenuStrip)
        Me.BeginInvoke(New MethodInvoker(AddressOf cms.Dispose))
    End Sub

    ''' <summary>
    ''' Runs when the editor signals it is finished: the editor is released, the list panel is shown
    ''' again, and the LiegId selection is re-applied through dgLIG_SelectionChanged when writing is
    ''' permitted. That refresh requires a selected row in dgLIGObj.
    ''' </summary>
    Private Sub ObjEditFinalized(ByVal sender As Object, ByVal e As EventArgs)
        Try
            m_ObjectEdit.Dispose()
            m_ObjectEdit = Nothing
            Me.SelectActivePanel("lieglist")

            Dim strLigID As String = dgLIGObj.SelectedRows(0).Cells(colLigID.Name).Value
            Dim securityPolicy As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicyProjectDependend(My.Resources.strSecProvidedName, strLigID)
            If securityPolicy.AllowWrite Or (m_SecPolicy.GroupLevel <= 100 And m_SecPolicy.AllowWrite) Then
                dgLIG_SelectionChanged(Nothing, Nothing)
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(OBJMan), "Fehler " & vbCrLf & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Hides every panel and then shows the one named case-insensitively; an unknown name leaves
    ''' all of them hidden. "objectedit" and "config" need their control to exist, otherwise the
    ''' NullReferenceException goes to the Catch. Layout is suspended so the switch is laid out
    ''' once.
    ''' </summary>
    Private Sub SelectActivePanel(ByVal Name As String)
        Try
            SuspendLayout()

            panNoDataSource.Visible = False
            splDatagrids.Visible = False
            If Not m_ObjectEdit Is Nothing Then
                m_ObjectEdit.Visible = False

            End If
            If Not m_ConfigEdit Is Nothing Then
                m_ConfigEdit.Visible = False
            End If

            Select Case Name.ToLower
                Case "pannodatasource"
                    panNoDataSource.Visible = True
                Case "lieglist"
                    splDatagrids.Visible = True
                Case "objectedit"
                    m_ObjectEdit.Visible = True
                    panMain.Controls.Add(m_ObjectEdit)
                    m_ObjectEdit.Dock = DockStyle.Fill
                Case "config"
                    m_ConfigEdit.Visible = True
                    panMain.Controls.Add(m_ConfigEdit)
                    m_ConfigEdit.Dock = DockStyle.Fill
            End Select
            ResumeLayout(True)
        Catch ex As Exception
            LogHandler.ShowError(GetType(OBJMan), "Fehler " & vbCrLf & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' A group level of 100 or less enables sorting and shows the history button, e.g. 100 shows it
    ''' and 101 hides it; above 100 only the button is hidden and the sort menu's Enabled state is
    ''' left unchanged.
    ''' </summary>
    Private Sub LoadBerechtigung()
        Try
            'Default settings do not alter!
            If m_SecPolicy.GroupLevel <= 100 Then
                cmnuObjektSortieren.Enabled = True
                bObjHistorie.Visible = True
            Else
                bObjHistorie.Visible = False
            End If

        Catch ex As Exception
            LogHandler.ShowError(GetType(OBJMan), "Fehler bei den Berechtigungen " & ex.Message, ex)
        End Try

    End Sub

    Private Sub cmdVerwaltung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVerwaltung.Click
        ' The menu opens 10 pixels right of and below the clicked control's top-left corner.
        cmsVerwaltung.Show(DirectCast(sender, Control), 10, 10)
    End Sub

    ''' <summary>
    ''' Undoes what CellValidating set on an invalid cell: the padding saved in Tag is restored and
    ''' Tag is cleared. m_cellinerror is set to (-2,-2), which matches no cell, since header indices
    ''' are -1 and data indices start at 0. The tooltip is then disposed, and CellValidating
    ''' recreates it on the next failure.
    ''' </summary>
    Private Sub dgOBJ_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgOBJ.CellEndEdit
        Try
            Dim theCell As DataGridViewCell = dgOBJ.Rows(e.RowIndex).Cells(e.ColumnIndex)
            If theCell.ErrorText <> String.Empty Then
                theCell.ErrorText = String.Empty
                theCell.Style.Padding = CType(theCell.Tag, Padding)
                theCell.Tag = Nothing
                m_cellinerror = New Point(-2, -2)

                If Not m_errorToolTip Is Nothing Then
                    m_errorToolTip.Hide(dgOBJ)
                    m_errorToolTip.Dispose()
                    m_errorToolTip = Nothing
                End If

            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(OBJMan), "Fehler " & vbCrLf & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Hiding and deactivating the tooltip when the mouse leaves the error cell lets CellMouseMove
    ''' show it again on the next entry.
    ''' </summary>
    Private Sub dgOBJ_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgOBJ.CellMouseLeave
        Try
            If (Me.m_cellinerror.X = e.ColumnIndex AndAlso Me.m_cellinerror.Y = e.RowIndex) AndAlso (Not Me.m_errorToolTip Is Nothing AndAlso Me.m_errorToolTip.Active = True) Then
                Me.m_errorToolTip.Hide(dgOBJ)
                Me.m_errorToolTip.Active = False
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(OBJMan), "Fehler " & vbCrLf & ex.Message, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Shows the error text only while the mouse is over the cell stored in m_cellinerror. The
    ''' Active flag makes it appear once per entry rather than on every mouse move, and each showing
    ''' lasts 1000 ms.
    ''' </summary>
    Private Sub dgOBJ_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgOBJ.CellMouseMove
        Try
            'if we are in the same cell then show the tooltip at next location.
            If Me.m_cellinerror.X = e.ColumnIndex AndAlso Me.m_cellinerror.Y = e.RowIndex Then

                'Display the ToolTip if it is in error
                Dim currentcell As DataGridViewCell = dgOBJ.Rows(e.RowIndex).Cells(e.ColumnIndex)

                If currentcell.ErrorText <> String.Empty Then

                    If Not Me.m_errorToolTip Is Nothing AndAlso Me.m_errorToolTip.Active = False Then
                        ' Show the ToolTip
                        Me.m_errorToolTip.Show(currentcell.ErrorText, dgOBJ, 1000)
                        Me.m_errorToolTip.Active = True
                    End If
                End If
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(OBJMan), "Fehler " & vbCrLf & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' For a dirty cell with an error, the error icon is painted in its normal place and again
    ''' shifted 18 pixels to the right. The shift matches the 18-pixel right padding that
    ''' CellValidating adds. The transform is wrapped in a GraphicsContainer so it is undone
    ''' afterwards. Handled stops the grid's default painting of this cell.
    ''' </summary>
    Private Sub dgOBJ_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles dgOBJ.CellPainting
        If (dgOBJ.IsCurrentCellDirty = True AndAlso e.ErrorText <> String.Empty) Then
            'paint error icon in right to left so we can see it at left.
            e.Paint(e.ClipBounds, DataGridViewPaintParts.ErrorIcon)
            Dim cntn As System.Drawing.Drawing2D.GraphicsContainer = e.Graphics.BeginContainer()
            e.Graphics.TranslateTransform(18, 0)
            e.Paint(Me.ClientRectangle, DataGridViewPaintParts.ErrorIcon)
            e.Graphics.EndContainer(cntn)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs only for dirty cells. ObjId must be exactly three characters matching "###", so "001"
    ''' passes while "01" fails the length test and "0A1" fails the pattern. The description must
    ''' not be empty. On failure, Cancel keeps the focus in the cell.
    ''' </summary>
    Private Sub dgOBJ_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgOBJ.CellValidating
        If (dgOBJ.IsCurrentCellDirty = True) Then
            Dim theCell As DataGridViewCell = dgOBJ.Rows(e.RowIndex).Cells(e.ColumnIndex)
            Dim theColumn As DataGridViewColumn = dgOBJ.Columns(e.ColumnIndex)
            Select Case dgOBJ.Columns(e.ColumnIndex).Name
                Case colObjID.Name
                    If e.FormattedValue = String.Empty OrElse e.FormattedValue.ToString.Length <> 3 OrElse Not e.FormattedValue.ToString Like "###" Then
                        ' The Tag check saves the original padding only on the first failure, so
                        ' repeated failures cannot overwrite it with the 18-pixel error padding
                        ' that CellEndEdit later restores from Tag.
                        If theCell.Tag Is Nothing Then
                            theCell.Tag = theCell.Style.Padding
                            theCell.Style.Padding = New Windows.Forms.Padding(0, 0, 18, 0)
                            theCell.ErrorText = "Keine gültige Objekt ID (z.B. ""001"")!"
                            Me.m_cellinerror = New Point(e.ColumnIndex, e.RowIndex)
                        End If


                        ' Create ToolTip on first time validation fails.
                        If (Me.m_errorToolTip Is Nothing) Then
                            Me.m_errorToolTip = New ToolTip()
                            Me.m_errorToolTip.InitialDelay = 0
                            Me.m_errorToolTip.ReshowDelay = 0
                            Me.m_errorToolTip.Active = False
                        End If
                        e.Cancel = True
                    End If
                Case colOBJBEZ.Name
                    If e.FormattedValue = String.Empty Then
                        If theCell.Tag Is Nothing Then
                            theCell.Tag = theCell.Style.Padding
                            theCell.Style.Padding = New Windows.Forms.Padding(0, 0, 18, 0)
                            theCell.ErrorText = "Objektbezeichnung darf nicht leer sein!"
                            Me.m_cellinerror = New Point(e.ColumnIndex, e.RowIndex)
                        End If
                        e.Cancel = True
                    End If
            End Select

            ' A Tag already present, such as "New" from DefaultValuesNeeded, is not overwritten,
            ' so new rows keep their marker.
            If dgOBJ.Rows(e.RowIndex).Tag Is Nothing Then
                dgOBJ.Rows(e.RowIndex).Tag = "Dirty"
            End If
        End If
    End Sub

    ''' <summary>
    ''' A new row gets the LiegId of the row selected in dgOBJ's sibling grid dgLIGObj, plus empty
    ''' text fields, and is tagged "New". With no selection nothing is filled in and the row stays
    ''' untagged.
    ''' </summary>
    Private Sub dgOBJ_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgOBJ.DefaultValuesNeeded
        If dgLIGObj.SelectedRows.Count > 0 Then
            e.Row.Cells(colObjLiegId.Name).Value = dgLIGObj.SelectedRows(0).Cells(colLigID.Name).Value
            e.Row.Cells(colObjID.Name).Value = ""
            e.Row.Cells(colOBJBEZ.Name).Value = ""
            e.Row.Cells(colNUTZ.Name).Value = ""
            e.Row.Cells(colSTRASSE.Name).Value = ""
            e.Row.Cells(colHAUSNR.Name).Value = ""
            e.Row.Tag = "New"
        End If
    End Sub

    Private Sub dgOBJ_RowErrorTextNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowErrorTextNeededEventArgs) Handles dgOBJ.RowErrorTextNeeded
        ' The row's own error text is kept as supplied.
    End Sub

    Private Sub dgOBJ_CellErrorTextNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellErrorTextNeededEventArgs) Handles dgOBJ.CellErrorTextNeeded
    End Sub

    ''' <summary>
    ''' Every data error is swallowed; handling the event keeps the grid from showing its default
    ''' error dialog.
    ''' </summary>
    Private Sub dgOBJ_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgOBJ.DataError
        Try
            e.Cancel = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Skipped while m_EventsEnabled is False, so programmatic removals are not validated. A row
    ''' that throws on a simple property read is treated as being rolled back and is not checked.
    ''' Otherwise an empty ObjId or description sets a row error and cancels, which keeps the user
    ''' on the row.
    ''' </summary>
    Private Sub dgOBJ_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgOBJ.RowValidating
        If m_EventsEnabled Then
            Dim incomingrow As DataGridViewRow = dgOBJ.Rows(e.RowIndex)
            'Check if Rowcollection is corrupt -> This is the case when the user presses ESC.. this causes the underlying dataset to reject all changes but the gui still shows false values
            Dim rowCorrupt As Boolean = False
            Try
                'if one of these two steatments copes with an error this row is problably in an undefined state or about to get undefined <- user pressed ESC
                Dim i As Integer = incomingrow.Cells.Count
                Dim r As Object = incomingrow.DataBoundItem
            Catch ex As Exception
                rowCorrupt = True
            End Try

            If Not rowCorrupt Then
                If incomingrow.Cells(colObjID.Name).Value.ToString = String.Empty OrElse incomingrow.Cells(colOBJBEZ.Name).Value.ToString = String.Empty Then
                    ' Open editors are detached first so that the cancelled row does not keep an
                    ' editing control on the empty cell.
                    If incomingrow.Cells(colObjID.Name).IsInEditMode Then
                        incomingrow.Cells(colObjID.Name).DetachEditingControl()
                    End If

                    If incomingrow.Cells(colOBJBEZ.Name).IsInEditMode Then
                        incomingrow.Cells(colOBJBEZ.Name).DetachEditingControl()
                    End If

                    incomingrow.ErrorText = "Achtung es mussen die Objekt Id und die Bezeichnung ausgefüllt werden!"
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the validated row to T_OBJEKT. The table is copied, the copy's modified rows are
    ''' selected, and the copy is rejected, so those DataRow objects now read their original values.
    ''' Only two cases lead to a write: exactly one added row gives an INSERT, and exactly one
    ''' modified row gives an UPDATE. Any other mix writes nothing.
    ''' </summary>
    Private Sub dgOBJ_RowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgOBJ.RowValidated
        Dim OrigDataTable As DataTable = DirectCast(dgOBJ.DataSource, DataTable).Copy
        Dim OrigRow() As DataRow = OrigDataTable.Select("", "", DataViewRowState.ModifiedOriginal)
        OrigDataTable.RejectChanges()
        Dim ChangedRows() As DataRow = DirectCast(dgOBJ.DataSource, DataTable).Select("", "", DataViewRowState.ModifiedCurrent)
        Dim AddedRows() As DataRow = DirectCast(dgOBJ.DataSource, DataTable).Select("", "", DataViewRowState.Added)

        Dim SQLStatement As String = ""
        Dim sqlpara As List(Of DbParameter) = New List(Of DbParameter)

        If (AddedRows.Length = 1) Then
            Dim NewDatarow As DataRow = AddedRows(0)
            ' The INSERT is built only when CheckID returns True for the new row; otherwise
            ' SQLStatement stays empty and the row is discarded by the RejectChanges at the end.
            If CheckID(NewDatarow) Then
                SQLStatement = "INSERT INTO T_OBJEKT (LIEGID,OBJID,BEZ,NUTZ,STRASSE,HAUSNR) VALUES (@liegid,@objid,@bez,@nutz,@strasse,@hausnr)"
                sqlpara.Add(m_dataSource.GetNewParameter("liegid", NewDatarow(colLigID.DataPropertyName).ToString))
                sqlpara.Add(m_dataSource.GetNewParameter("objid", NewDatarow(colObjID.DataPropertyName).ToString))
                sqlpara.Add(m_dataSource.GetNewParameter("bez", NewDatarow(colOBJBEZ.DataPropertyName).ToString))
                sqlpara.Add(m_dataSource.GetNewParameter("nutz", NewDatarow(colNUTZ.DataPropertyName).ToString))
                sqlpara.Add(m_dataSource.GetNewParameter("strasse", NewDatarow(colSTRASSE.DataPropertyName).ToString))
                sqlpara.Add(m_dataSource.GetNewParameter("hausnr", NewDatarow(colHAUSNR.DataPropertyName).ToString))
            End If
        ElseIf OrigRow.Length = 1 AndAlso ChangedRows.Length = 1 Then
            Dim OldDatarow As DataRow = OrigRow(0)
            Dim ChangedDatarow As DataRow = ChangedRows(0)
            ' If every column reads the same text before and after, the change is only accepted
            ' locally and no statement is sent.
            If CompareRows(OldDatarow, ChangedDatarow) Then
                DirectCast(dgOBJ.DataSource, DataTable).AcceptChanges()
            ElseIf CheckID(ChangedDatarow) Then
                ' ObjId may change, so the old ObjId from the rejected copy locates the record;
                ' for example, changing "001" to "002" sets newobjid to "002" and oldobjid to
                ' "001".
                SQLStatement = "UPDATE T_OBJEKT SET OBJID=@newobjid,BEZ=@bez,NUTZ=@nutz,STRASSE=@strasse,HAUSNR=@hausnr WHERE LIEGID=@liegid AND OBJID=@oldobjid"
                sqlpara.Add(m_dataSource.GetNewParameter("bez", ChangedDatarow(colOBJBEZ.DataPropertyName).ToString))
                sqlpara.Add(m_dataSource.GetNewParameter("nutz", ChangedDatarow(colNUTZ.DataPropertyName).ToString))
                sqlpara.Add(m_dataSource.GetNewParameter("strasse", ChangedDatarow(colSTRASSE.DataPropertyName).ToString))
                sqlpara.Add(m_dataSource.GetNewParameter("hausnr", ChangedDatarow(colHAUSNR.DataPropertyName).ToString))
                sqlpara.Add(m_dataSource.GetNewParameter("newobjid", ChangedDatarow(colObjID.DataPropertyName).ToString))
                sqlpara.Add(m_dataSource.GetNewParameter("oldobjid", OldDatarow(colObjID.DataPropertyName).ToString))
                sqlpara.Add(m_dataSource.GetNewParameter("liegid", OldDatarow(colLigID.DataPropertyName).ToString))

            End If

        End If

        ' After a successful write, AcceptChanges makes the current values the new baseline; on
        ' failure the error is shown and the changes stay pending.
        If (SQLStatement <> String.Empty) Then
            Try
                m_dataSource.ExcecuteNonQuery(SQLStatement, sqlpara.ToArray)
                DirectCast(dgOBJ.DataSource, DataTable).AcceptChanges()
            Catch ex As Exception
                LogHandler.ShowError(GetType(OBJMan), "Fehler " & vbCrLf & ex.Message, ex)
            End Try
        End If
        ' Runs in every case: after a successful write it has nothing left to undo, and otherwise
        ' it reverts the grid to the last accepted values, which also drops a new row that was not
        ' inserted.
        DirectCast(dgOBJ.DataSource, DataTable).RejectChanges()
    End Sub

    Private Sub dgOBJ_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgOBJ.RowLeave
        ' Clears the row error set by RowValidating once the user is allowed to leave the row.
        dgOBJ.Rows(e.RowIndex).ErrorText = String.Empty
    End Sub

    ''' <summary>
    ''' Compares two rows column by column through ToString, so DBNull and an empty string count as
    ''' equal, and 1 and "1" as well. Returns False at the first differing column.
    ''' </summary>
    Private Function CompareRows(ByVal Row1 As DataRow, ByVal Row2 As DataRow) As Boolean
        If (Row1.ItemArray.Length = Row2.ItemArray.Length) Then
            For i As Integer = 0 To Row1.ItemArray.Length - 1
                If Row1(i).ToString <> Row2(i).ToString Then
                    Return False
                End If
            Next
        End If
        Return True
    End Function

End Class
