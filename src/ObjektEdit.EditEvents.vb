' Holds the event handlers of the object edit control. Inline edits in the component grid dgBT are
' written to T_OBJEKT_BT when a row is validated, and the grid is reloaded once the row is left.
' Person buttons share OpenPersSelection, which keeps the chosen PNRs in a control's Tag and the
' names in its Text. Document, plan, energy area, inventory and reference size dialogs are opened
' modally, each with write rights taken from LROOE security policies. All database work goes
' through m_dataSource, keyed by the shared m_LiegId and m_ObjId, and the grid rows are marked
' with "New" or "Dirty" tags.
Imports TORTERIO.PlugInLib
Imports System.Windows.Forms
Imports TORTERIO.SMInterface.SMSession

Imports TORTERIO.BLL.Persons
Imports TORTERIO.BLL.SMObjekt
Imports TORTERIO.BLL.LROOE
Imports TORTERIO.Interfaces
Imports TORTERIO

Imports System.IO
Imports System.Data.Common
Imports TORTERIO.BLL
Imports TORTERIO.PropertyService
Imports CommonUIControls

Partial Public Class ObjektEdit
    Inherits System.Windows.Forms.UserControl

    Private Sub dgOBJ_CellErrorTextNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellErrorTextNeededEventArgs) Handles dgBT.CellErrorTextNeeded

    End Sub

    ''' <summary>
    ''' Handling this event replaces the grid's default data-error dialog, and Cancel is set so that
    ''' a value that cannot be converted is not accepted into the cell.
    ''' </summary>
    Private Sub dgBT_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgBT.DataError
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Saves a dirty component row when the grid validates it. The row's Tag picks the statement:
    ''' "New" gives an INSERT and "Dirty" gives an UPDATE. Setting e.Cancel keeps the user on the
    ''' row. After a successful write, m_BTGridNeedsUpdate is set so that dgOBJ_RowLeave reloads the
    ''' grid.
    ''' </summary>
    Private Sub dgOBJ_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgBT.RowValidating
        Dim aRow As DataGridViewRow = dgBT.Rows(e.RowIndex)

        ' dbcmd is declared outside both Try blocks so the outer Catch can dispose it whatever
        ' step failed.
        Dim IsNewRow As Boolean = False
        Dim dbcmd As DbCommand = Nothing
        'Versuchen die Values zu lesen wenn es der NewRow ist, dann gibt es eine Eception
        Try
            ' These two reads only serve as a probe. If either one throws, the row is taken to be
            ' the grid's new row, and it is neither checked nor saved.
            Dim count As Integer = aRow.Cells.Count
            Dim test As Object = aRow.DataBoundItem
        Catch ex As Exception
            IsNewRow = True
        End Try

        'Achtung! @ex.InnerException.InnerException.Message: Spalten-Index (1) aus dem Bereich
        Try
            If Not IsNewRow Then 'Alles überpürfen, nur wenn es nicht die NewRow ist
                If dgBT.IsCurrentRowDirty Then
                    ' Only BTNR and BESCHR are required. BESCHR must also be non-empty, while
                    ' BAUJAHR may stay empty and is saved as whatever the cell holds.
                    If aRow.Cells(colBTNR.Name).Value Is Nothing OrElse _
                        aRow.Cells(colBESCHR.Name).Value Is Nothing OrElse _
                        aRow.Cells(colBESCHR.Name).Value.ToString = String.Empty _
                    Then
                        'Eingabe darf nicht leer sein!
                        aRow.ErrorText = "Achtung es muss die Bauteilnummer und die Beschreibung ausgefüllt werden!" + Constants.vbCrLf + _
                            "Mit ESC kann das Hinzufügen abgebrochen werden."
                        ' While the row stays dirty this is True, so the grid refuses to leave the
                        ' row until both fields are filled or the edit is dropped.
                        e.Cancel = dgBT.IsCurrentRowDirty
                    End If
                End If

                ' The row is written only when it has a Tag, the check above did not cancel, and
                ' it is still dirty. A row with no Tag passes validation without any database
                ' access.
                If aRow.Tag IsNot Nothing AndAlso Not e.Cancel AndAlso dgBT.IsCurrentRowDirty Then
                    ' The connection is opened on demand, and every path below closes it again.
                    If m_dataSource.Connection.State <> ConnectionState.Open Then m_dataSource.Connection.Open()

                    dbcmd = m_dataSource.Connection.CreateCommand

                    If m_dataSource.Connection.State = ConnectionState.Open Then
                        ' Only the exact values "New" and "Dirty" cause a write. Any other Tag
                        ' value writes nothing, but the Tag is still cleared further down.
                        If (aRow.Tag = "New") Then
                            'Insert
                            dbcmd.CommandText = "INSERT INTO T_OBJEKT_BT (BTNR,BAUJAHR,BESCHR,LIEGID,OBJID) VALUES (@btnr,@baujahr,@beschr,@liegid,@objid)"

                            ' Request new Parameters!!!
                            dbcmd.Parameters.Add(m_dataSource.GetNewParameter("btnr", aRow.Cells(colBTNR.Name).Value))
                            ' The cell values go in as command parameters, so the text typed into
                            ' BAUJAHR and BESCHR is never concatenated into the SQL.
                            dbcmd.Parameters.Add(m_dataSource.GetNewParameter("baujahr", aRow.Cells(colBAUJAHR.Name).Value))
                            dbcmd.Parameters.Add(m_dataSource.GetNewParameter("beschr", aRow.Cells(colBESCHR.Name).Value))
                            ' LIEGID and OBJID come from the object being edited, not from the
                            ' row, so every new component belongs to the current object.
                            dbcmd.Parameters.Add(m_dataSource.GetNewParameter("liegid", m_LiegId))
                            dbcmd.Parameters.Add(m_dataSource.GetNewParameter("objid", m_ObjId))

                            Try
                                dbcmd.ExecuteNonQuery()
                                ' The flag is set only after the INSERT succeeds. If the INSERT
                                ' throws, the grid is not reloaded on row leave.
                                m_BTGridNeedsUpdate = True

                                ' The insert command is thrown away and a fresh one is created, so
                                ' the following SELECT runs without the five insert parameters.
                                dbcmd.Dispose()

                                dbcmd = m_dataSource.Connection.CreateCommand
                                ' The largest BTID in the whole table is used as the key of the
                                ' new row. It is written into the bound DataRow so that a later
                                ' edit of the same row can find it through the BTID in the
                                ' UPDATE's WHERE clause.
                                dbcmd.CommandText = "SELECT max(BTID) FROM T_OBJEKT_BT"
                                ' Place BTID into new dataRow!!!
                                DirectCast(aRow.DataBoundItem, DataRowView).Row(colBTID.DataPropertyName) = dbcmd.ExecuteScalar()
                            Catch exi As Exception
                                ' A failure in the insert or in reading the id only shows a
                                ' message. The command is still disposed and the connection closed
                                ' below, and the row's Tag is cleared as well.
                                MsgBox(exi.ToString)
                            End Try
                            dbcmd.Dispose()
                            dbcmd = Nothing
                            ' The connection is closed here and again further down. Calling Close
                            ' on a DbConnection that is already closed does not throw.
                            m_dataSource.Connection.Close()
                        ElseIf aRow.Tag = "Dirty" Then
                            ' Update
                            Dim btId As String = dgBT.Rows(e.RowIndex).Cells(colBTID.Name).Value
                            ' These conversions throw on a non-numeric number. The outer Catch
                            ' then ends the handler with nothing saved and shows the error.
                            Dim btNr As Integer = aRow.Cells(colBTNR.Name).Value
                            ' BAUJAHR and BESCHR are converted from the cell objects to String. A
                            ' cell holding Nothing becomes Nothing.
                            Dim baujahr As String = aRow.Cells(colBAUJAHR.Name).Value
                            Dim beschr As String = aRow.Cells(colBESCHR.Name).Value

                            dbcmd.CommandText = "UPDATE T_OBJEKT_BT SET BTNR=@btnr ,BAUJAHR=@baujahr,BESCHR=@beschr " + _
                                "WHERE LIEGID=@liegid AND OBJID=@objid AND BTID=@btid"
                            ' BTNR is passed as the converted Integer, not as the raw cell value.
                            dbcmd.Parameters.Add(m_dataSource.GetNewParameter("btnr", btNr))
                            dbcmd.Parameters.Add(m_dataSource.GetNewParameter("baujahr", baujahr))
                            dbcmd.Parameters.Add(m_dataSource.GetNewParameter("beschr", beschr))
                            dbcmd.Parameters.Add(m_dataSource.GetNewParameter("liegid", m_LiegId))
                            dbcmd.Parameters.Add(m_dataSource.GetNewParameter("objid", m_ObjId))
                            ' BTID is read back from the row as a string. Together with LIEGID and
                            ' OBJID it limits the UPDATE to this single component of the current
                            ' object.
                            dbcmd.Parameters.Add(m_dataSource.GetNewParameter("btid", btId))

                            ' An update that fails shows the error and leaves the reload
                            ' flag unset.
                            Try
                                dbcmd.ExecuteNonQuery()
                                m_BTGridNeedsUpdate = True
                            Catch exi As Exception
                                MsgBox(exi.ToString)
                            End Try
                            dbcmd.Dispose()
                            m_dataSource.Connection.Close()
                        End If
                        ' The Tag is cleared whether or not the write succeeded, so the row is not
                        ' written again unless it is marked again.
                        aRow.Tag = Nothing
                    End If

                    ' This line also runs when no statement matched the Tag, so the connection
                    ' opened above is always released.
                    m_dataSource.Connection.Close()
                End If
            End If
        Catch ex As Exception
            ' This Catch handles connection errors and the conversion errors of the update path.
            ' It releases the command and the connection before showing the message.
            If dbcmd IsNot Nothing Then dbcmd.Dispose()
            m_dataSource.Connection.Close()
            MsgBox("Fehler beim Speichern des Bauteils!" + Constants.vbCrLf + ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Clears the row's validation message. It then reloads the grid at most once per successful
    ''' write, because the flag is reset before FillBTGrid runs.
    ''' </summary>
    Private Sub dgOBJ_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgBT.RowLeave
        dgBT.Rows(e.RowIndex).ErrorText = String.Empty

        If m_BTGridNeedsUpdate Then
            m_BTGridNeedsUpdate = False
            FillBTGrid()
        End If
    End Sub

    Private Sub dgOBJ_UserAddedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgBT.UserAddedRow

    End Sub

    ''' <summary>
    ''' Clearing the Tag means the row being deleted is no longer marked as "New" or "Dirty". The
    ''' handler itself sends nothing to T_OBJEKT_BT.
    ''' </summary>
    Private Sub dgOBJ_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgBT.UserDeletingRow
        e.Row.Tag = Nothing
    End Sub

    Private Sub cmdObjManInt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdObjManInt.Click
        ' Each person button passes the text box that shows its selection. The text box's Tag
        ' carries the PNRs of the previous choice, and 6 is passed as the Amount argument.
        OpenPersSelection(txtManInt, 6)
    End Sub

    Private Sub cmdObjManExt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdObjManExt.Click
        OpenPersSelection(txtManExt, 6)
    End Sub

    Private Sub cmdObjBetrInt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdObjBetrInt.Click
        OpenPersSelection(txtBetrInt, 6)
    End Sub

    Private Sub cmdObjBetrExt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdObjBetrExt.Click
        OpenPersSelection(txtBetrExt, 6)
    End Sub

    Private Sub cmdPortier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPortier.Click
        OpenPersSelection(txtPortier, 6)
    End Sub

    Private Sub cmdAlarmAufzug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlarmAufzug.Click
        OpenPersSelection(txtAlarmAufzug, 6)
    End Sub

    Private Sub cmdAlarmHeizung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlarmHeizung.Click
        OpenPersSelection(txtAlarmHeizung, 6)
    End Sub

    Private Sub cmdAlarmZutritt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlarmZutritt.Click
        OpenPersSelection(txtAlarmZutritt, 6)
    End Sub

    Private Sub cmdBrandBeauf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrandBeauf.Click
        OpenPersSelection(txtBrandBeauf, 6)
    End Sub

    Private Sub cmdBrandVertret_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrandVertret.Click
        OpenPersSelection(txtBrandVertret, 6)
    End Sub

    Private Sub cmdBauHoch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBauHoch.Click
        OpenPersSelection(txtBauHoch, 6)
    End Sub

    Private Sub cmdBauHaus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBauHaus.Click
        OpenPersSelection(txtBauHaus, 6)
    End Sub

    Private Sub cmdPolReferent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPolReferent.Click
        ' Unlike the other person buttons, this one passes 2 as the Amount argument.
        OpenPersSelection(txtPolReferent, 2)
    End Sub

    ''' <summary>
    ''' One shared handler serves seven buttons. Each button's Tag holds the name of its target
    ''' control, which is searched for through all child controls because the second argument of
    ''' Find is True.
    ''' </summary>
    Private Sub cmdIPASelector_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCAFMBetr.Click, _
        cmdCAFMBetrStv.Click, _
        cmdCAFMTechn.Click, _
        cmdCAFMTechnStv.Click, _
        cmdSicherheit.Click, _
        cmdEDVAdmin.Click, _
        cmdMedTechn.Click
        Try
            Dim FindSenderControl As Control() = Me.Controls.Find(CStr(CType(sender, Control).Tag), True)
            ' Find returns an empty array when nothing matches, so the Length check leads to the
            ' message. When several controls match, the first one is used.
            If FindSenderControl IsNot Nothing AndAlso FindSenderControl.Length > 0 Then
                OpenPersSelection(FindSenderControl(0), 6)
            Else
                MsgBox("Das von der internen Konfiguration zugewiesene Steuerelement konnte nicht gefunden werden!", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            MsgBox("Fehler beim öffnen der Personenwahl!" + Constants.vbCrLf + ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    'Der folgende Code wird jetzt in einem Funktionsaufruf zusammengefasst da er sich überall wiederholt
    Private Sub OpenPersSelection(ByVal bindControl As Control, ByVal Amount As Integer)
        ' The bound control's Tag, read as a string, is the first argument of the selector.
        ' Because the same Tag receives the PNRs on OK, each later call hands back the last
        ' confirmed selection.
        Dim PersSelector As New PersonSelector(CType(bindControl.Tag, String), Amount, m_dataSource, _
            CType(2, PersonSelector.FormContent), CType(0, PersonSelector.FormInitialState), _
            CType(2, PersonSelector.ExternalActions), Nothing)

        ' If the dialog ends with any result other than OK, the control's Tag and Text stay
        ' unchanged.
        If PersSelector.ShowSelector(Me) = Windows.Forms.DialogResult.OK Then
            bindControl.Tag = PersSelector.PNRs
            bindControl.Text = PersSelector.Names
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Raises EditFinalized without saving. cmdFinalize_Click reuses this method after it has
        ' saved.
        RaiseEvent EditFinalized(Me, New EventArgs)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        'Speichert Objektedaten in DB
        Try
            ' Double.Parse is used only as a check and its result is thrown away. An entry such as
            ' "abc" throws, so SaveObjData is never reached. Any exception from the save or from
            ' the reloads below also ends in this same area message.
            If txtSchneeFlaeche.Text <> String.Empty Then Double.Parse(txtSchneeFlaeche.Text)
            If txtReinFlaeche.Text <> String.Empty Then Double.Parse(txtReinFlaeche.Text)
            SaveObjData()
            ' After saving, the roof and facade data are loaded again from the stored state.
            LoadDatenDach()
            LoadDatenFassaden()
        Catch ex As Exception
            MsgBox("Bitte prüfuen Sie ob die Fläche der Reinigung, oder die Flächen der Schneeräumung gültige Zahlen sind!", MsgBoxStyle.Exclamation, "Ungültige Eingabe...")
        End Try
    End Sub

    Private Sub cmdFinalize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFinalize.Click
        Try
            ' Runs the same area check as cmdSave_Click and then saves. The control is left only
            ' if SaveObjData returns without throwing, because the close call is the last step
            ' inside the Try.
            If txtSchneeFlaeche.Text <> String.Empty Then Double.Parse(txtSchneeFlaeche.Text)
            If txtReinFlaeche.Text <> String.Empty Then Double.Parse(txtReinFlaeche.Text)
            SaveObjData()
            cmdCancel_Click(Me, New System.EventArgs)
        Catch ex As Exception
            MsgBox("Bitte prüfuen Sie ob die Fläche der Reinigung, oder die Flächen der Schneeräumung gültige Zahlen sind!", MsgBoxStyle.Exclamation, "Ungültige Eingabe...")
        End Try
    End Sub

    ''' <summary>
    ''' Works on the first selected document. The ListView group's Tag holds the category number and
    ''' the item's Tag holds the version number, and both are converted with CInt.
    ''' </summary>
    Private Sub mnuShowDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowDoc.Click

        'Dokumente Bearbeiten
        If lstDocs.SelectedItems.Count > 0 Then
            Dim aLvItem As ListViewItem = lstDocs.SelectedItems(0)
            Dim aLvgroup As ListViewGroup = aLvItem.Group
            Dim DocCategory As Integer = CInt(aLvgroup.Tag)
            Dim DocCatVersion As Integer = CInt(aLvItem.Tag)

            Dim ObjektSecPolicyResult As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicyProjectDependend(My.Resources.strSecProvidedName, m_LiegId)
            Dim ObjektManagementSecPolicyResult As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicy(My.Resources.strSecProvidedName)

            ' In this path, write access is granted by the building policy, or by the management
            ' policy at group level 100 or below. Unlike lstDocs_DoubleClick, neither the document
            ' edit policy nor the group level 600 limit is taken into account.
            Dim frmDocAdd As New TORTERIO.BLL.LROOE.FDoc(m_dataSource, m_PluginManager, _
                               DocCategory, DocCatVersion, m_LiegId + "-" + m_ObjId, (ObjektSecPolicyResult.AllowWrite Or ObjektManagementSecPolicyResult.AllowWrite And ObjektManagementSecPolicyResult.GroupLevel <= 100))

            ' The four document server settings are read from PropertyService. The second argument
            ' of each Get is the value used when the property is not set.
            frmDocAdd.DocServerPath = PropertyService.Get(Of String)("RKVView.Documents.DocServerPath", "L:\RKVView_Dokumente")
            frmDocAdd.DocServerVerifyPath = PropertyService.Get(Of String)("RKVView.Documents.DocServerVerifyPath", "L:\RKVView_Dokumente\Verify")
            frmDocAdd.DocServerTimeOut = PropertyService.Get(Of Integer)("RKVView.Documents.Timeout", 120)
            frmDocAdd.DocServerUse = PropertyService.Get(Of Boolean)("RKVView.Documents.UseDocServer", True)
            frmDocAdd.MaxCatId = 100

            'Dokumente öffnen
            frmDocAdd.ShowDialog(Me)
            ' The form is disposed only after the modal dialog returns. The document list is then
            ' read again so that changes made in the dialog appear.
            frmDocAdd.Dispose()

            'Neu Lesen der Dokumente -> Models
            OpenDocData()
        End If
    End Sub


    Private Sub lstDocs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDocs.DoubleClick
        If lstDocs.SelectedItems.Count > 0 Then
            Dim aLvItem As ListViewItem = lstDocs.SelectedItems(0)
            ' Items in the group named "grpixfms" open in FDocixfms. All other groups open in FDoc
            ' with the category taken from their group Tag.
            If aLvItem.Group.Name <> "grpixfms" Then
                Dim aLvgroup As ListViewGroup = aLvItem.Group
                Dim DocCategory As Integer = CInt(aLvgroup.Tag)
                Dim DocCatVersion As Integer = CInt(aLvItem.Tag)

                Dim ObjektSecPolicyResult As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicyProjectDependend(My.Resources.strSecProvidedName, m_LiegId)
                Dim ObjektManagementSecPolicyResult As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicy(My.Resources.strSecProvidedName)

                ' This third policy lets the document edit right grant write access for this
                ' building, even when neither of the other two policies allows writing.
                Dim DokumenteBearbeitenSecPolicyResult As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicyProjectDependend("Objektmanagement_DokumenteBearbeiten", m_LiegId)

                ' And binds tighter than OrElse. Below group level 600, any one of three grants
                ' write: the building policy, the management policy at level 100 or below, or
                ' the document edit policy.
                Dim AllowWrite As Boolean = (ObjektSecPolicyResult.AllowWrite OrElse ObjektManagementSecPolicyResult.AllowWrite And ObjektManagementSecPolicyResult.GroupLevel <= 100 OrElse DokumenteBearbeitenSecPolicyResult.AllowWrite) AndAlso m_secPol.GroupLevel < 600
                ' Example: building policy without write, management policy with write at group
                ' level 50, user group level 300 gives True. The same policies with a user group
                ' level of 650 give False.
                Dim frmDoc As New TORTERIO.BLL.LROOE.FDoc(m_dataSource, m_PluginManager, _
                       DocCategory, DocCatVersion, m_LiegId + "-" + m_ObjId, AllowWrite)

                frmDoc.DocServerPath = PropertyService.Get(Of String)("RKVView.Documents.DocServerPath", "L:\RKVView_Dokumente")
                frmDoc.DocServerVerifyPath = PropertyService.Get(Of String)("RKVView.Documents.DocServerVerifyPath", "L:\RKVView_Dokumente\Verify")
                frmDoc.DocServerTimeOut = PropertyService.Get(Of Integer)("RKVView.Documents.Timeout", 120)
                frmDoc.DocServerUse = PropertyService.Get(Of Boolean)("RKVView.Documents.UseDocServer", True)
                frmDoc.MaxCatId = 100

                ' The constructor above has already received the revoked right, and the four
                ' settings below use it as well.
                If m_secPol.GroupLevel >= 600 Then
                    '2013-03-13: Benutzergruppe Nur Bestellung und Buchung -> Rechte entsprechend aufheben
                    AllowWrite = False
                End If
                ' The four switches for links, the remove column, file number and description
                ' editing all follow the single AllowWrite value.
                frmDoc.ShowAddLink = AllowWrite
                frmDoc.ShowEntfernenColumn = AllowWrite
                frmDoc.AllowChangeAZ = AllowWrite
                frmDoc.AllowChangeBezeichnung = AllowWrite
                frmDoc.ShowDialog(Me)
                frmDoc.Dispose()

                OpenDocData()
            Else
                'Alle Dokumente die nicht in RKVView erfasst wurden
                Dim ObjektmanagementSecPolicyResult As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicy("Objektmanagement")
                Dim ObjektSecPolicyResult As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicyProjectDependend("Objektmanagement", m_LiegId)

                Dim Modul As String = "LIEG"
                ' For these items the Tag holds the version number, which is passed on together
                ' with the fixed module "LIEG" and both object keys.
                Dim Versionsnr As Integer = CInt(aLvItem.Tag)

                Dim AllowWrite As Boolean = (ObjektSecPolicyResult.AllowWrite OrElse ObjektmanagementSecPolicyResult.GroupLevel <= 100 And ObjektmanagementSecPolicyResult.AllowWrite)
                Dim frmDocFms As New FDocixfms(Modul, m_LiegId, m_ObjId, Versionsnr, AllowWrite, m_dataSource)
                frmDocFms.StartPosition = FormStartPosition.CenterParent
                frmDocFms.ShowDialog(Me)
                frmDocFms.Dispose()

                'Neu Lesen der Dokumente -> Models
                lstDocs.Items.Clear()
                OpenDocData()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the secondary addresses into m_dt and binds them to dgNebenadressen. Single quotes in
    ''' the keys are doubled so that a key containing ' stays inside its SQL string literal.
    ''' </summary>
    Private Sub FillNAdrs()
        Try
            m_dt = m_dataSource.RunQuery("SELECT * FROM T_OBJEKT_ADR " + _
                                                      "WHERE LIEGID='" + Replace(m_LiegId, "'", "''") + "' AND OBJID='" + Replace(m_ObjId, "'", "''") + "'")
            dgNebenadressen.DataSource = m_dt
        Catch ex As Exception
            LogHandler.ShowError(GetType(ObjektEdit), "Fehler beim Laden der Nebenadressen", ex)
        End Try
    End Sub

    Private Sub cmdAddAdr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddAdr.Click
        ' The error icons are aligned first, so that an error set by the checks below appears on
        ' the left of its field.
        errPro.SetIconAlignment(txtNAdrHausNr, ErrorIconAlignment.MiddleLeft)
        errPro.SetIconAlignment(txtNAdrStrasse, ErrorIconAlignment.MiddleLeft)
        errPro.SetIconAlignment(tbBezeichnung, ErrorIconAlignment.MiddleLeft)

        ' The checks stop at the first empty field, in the order street, house number,
        ' description. Error marks from an earlier click stay visible until all three fields are
        ' filled.
        If txtNAdrStrasse.Text = String.Empty Then
            errPro.SetError(txtNAdrStrasse, "Strasse muss ausgefüllt werden!")
            Return
        End If
        If txtNAdrHausNr.Text = String.Empty Then
            errPro.SetError(txtNAdrHausNr, "Hausnummer muss ausgefüllt werden!")
            Return
        End If
        If tbBezeichnung.Text = String.Empty Then
            errPro.SetError(tbBezeichnung, "Bezeichnung muss ausgefüllt werden")
            Return
        End If
        errPro.SetError(txtNAdrStrasse, String.Empty)
        errPro.SetError(txtNAdrHausNr, String.Empty)
        errPro.SetError(tbBezeichnung, String.Empty)


        ' Without a data source, the button does nothing after the field checks.
        If Not m_dataSource Is Nothing Then
            m_dataSource.OpenConnection()
            Dim dbcmd As DbCommand = m_dataSource.Connection.CreateCommand
            Try
                dbcmd.CommandText = "INSERT INTO T_OBJEKT_ADR (LIEGID,OBJID,STRASSE,HAUSNR,Bezeichnung) " + _
                                    "VALUES (@liegid,@objid,@strasse,@hausnr,@bezeichnung)"
                dbcmd.Parameters.Add(m_dataSource.GetNewParameter("liegid", m_LiegId))
                dbcmd.Parameters.Add(m_dataSource.GetNewParameter("objid", m_ObjId))
                dbcmd.Parameters.Add(m_dataSource.GetNewParameter("strasse", txtNAdrStrasse.Text))
                dbcmd.Parameters.Add(m_dataSource.GetNewParameter("hausnr", txtNAdrHausNr.Text))
                dbcmd.Parameters.Add(m_dataSource.GetNewParameter("bezeichnung", tbBezeichnung.Text.ToString))
                dbcmd.ExecuteNonQuery()
                ' The parameters are cleared so that the same command object can run the following
                ' SELECT.
                dbcmd.Parameters.Clear()

                dbcmd.CommandText = "SELECT Max(ADRID) FROM T_OBJEKT_ADR"
                Dim iAdrId As Integer = CInt(dbcmd.ExecuteScalar)


                ' The grid is reloaded only after a successful insert, so the new address appears
                ' at once.
                FillNAdrs()
            Catch ex As Exception
                MsgBox("Fehler beim Eintragen der Nebenadresse!", MsgBoxStyle.Critical, "Nebenadressen...")
            End Try

            ' Disposal and closing run on both success and failure, because the Catch above shows
            ' its message and does not rethrow.
            dbcmd.Dispose()
            m_dataSource.CloseConnection()
        End If
    End Sub


    Private Sub lstPlanDir_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPlanDir.DoubleClick
        PlanOeffnen()
    End Sub

    Private Sub cmnuPlanOeffnen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnuPlanOeffnen.Click
        PlanOeffnen()
    End Sub

    ''' <summary>
    ''' The selected item's Tag holds the full file path. The extension is compared without regard
    ''' to case, and the file must exist on disk. DWF files go to the plug-in manager and PDF files
    ''' are started as a process.
    ''' </summary>
    Private Sub PlanOeffnen()
        Try
            If lstPlanDir.SelectedItems.Count > 0 Then
                Dim sPlanName As String = CType(lstPlanDir.SelectedItems(0).Tag, String)
                If sPlanName <> String.Empty AndAlso String.Equals(Path.GetExtension(sPlanName), ".dwf", StringComparison.OrdinalIgnoreCase) AndAlso IO.File.Exists(sPlanName) Then
                    Dim aParent As Control = Me
                    ' Walks up the Parent chain to the nearest AbstractPlugInUC ancestor, whose
                    ' PlugInManager opens the drawing. Any exception on the way is caught and
                    ' logged below.
                    While Not TypeOf aParent Is AbstractPlugInUC
                        aParent = aParent.Parent
                    End While
                    DirectCast(aParent, AbstractPlugInUC).PlugInManager.OpenDrawing(sPlanName)
                    ' After the drawing is opened, the value 1 is stored under
                    ' "RKVView_ViewerDoc_Foreground" in the "Objektmanagement" session scope.
                    SessionService.Set("Objektmanagement", "RKVView_ViewerDoc_Foreground", 1)
                ElseIf sPlanName <> String.Empty AndAlso String.Equals(Path.GetExtension(sPlanName), ".pdf", StringComparison.OrdinalIgnoreCase) AndAlso IO.File.Exists(sPlanName) Then
                    ' Open PDF-Document
                    '   Prepare main file
                    Dim mainProcess As New System.Diagnostics.Process
                    ' The document path itself is given as the file to start, which relies on the
                    ' shell to open it with the program associated with PDF files.
                    mainProcess.StartInfo.FileName = sPlanName
                    '   Start main file
                    mainProcess.Start()
                Else
                    ' This message covers three cases: an empty path, an extension other than DWF
                    ' or PDF, and a file that does not exist.
                    MsgBox("Kein Plan vorhanden oder der Plan ist nicht im DWF/PDF Format abgelegt!", MsgBoxStyle.Exclamation, "Plan öffnen...")
                End If
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(ObjektEdit), "Fehler beim Plan öffnen " + ex.Message, ex)
        End Try

    End Sub


    Private Sub lnkEn_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEn.LinkClicked
        ' A SelectedValue of -1 is handled as no energy area chosen, and only a hint is shown.
        If cmbEnBer.SelectedValue <> -1 Then
            Dim frmEn As New Form
            ' The object key is built as LiegId, a hyphen and ObjId, the same form used for the
            ' document dialogs.
            Dim ucEn As New EnBereiche(CType(cmbEnBer.SelectedValue, Integer), m_LiegId + "-" + m_ObjId, m_dataSource)

            frmEn.StartPosition = FormStartPosition.CenterParent
            frmEn.Icon = ParentForm.Icon
            frmEn.Text = "Energiebereiche"
            frmEn.Size = ucEn.MinimumSize
            ' The host form starts at the control's minimum size. Its own minimum size is the
            ' control's minimum enlarged by 10 by 31 pixels.
            frmEn.MinimumSize = New Size(ucEn.MinimumSize.Width + 10, ucEn.MinimumSize.Height + 31)


            frmEn.Controls.Add(ucEn)

            frmEn.BackColor = Color.White
            ucEn.Dock = DockStyle.Fill

            frmEn.ShowDialog(Me.ParentForm)
            ' The hosted control and the form are disposed after the modal dialog returns.
            ucEn.Dispose()
            frmEn.Dispose()
        Else
            MsgBox("Bitte zuerst einen Energiebereich wählen!", MsgBoxStyle.Information, "Energiebereiche...")
        End If
    End Sub

    ''' <summary>
    ''' The form is created before the Try, so the Catch can dispose it when building or showing the
    ''' dialog fails.
    ''' </summary>
    Private Sub lnkEnBerVer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEnBerVer.LinkClicked
        Dim frmEn As New Form
        Try
            Dim ucEn As New ucAddEnBereich(m_dataSource)

            frmEn.StartPosition = FormStartPosition.CenterParent
            frmEn.Icon = ParentForm.Icon
            frmEn.Text = "Energiebereiche"
            frmEn.Size = ucEn.MinimumSize
            frmEn.MinimumSize = New Size(ucEn.MinimumSize.Width + 10, ucEn.MinimumSize.Height + 31)

            frmEn.Controls.Add(ucEn)
            frmEn.BackColor = Color.White
            ucEn.Dock = DockStyle.Fill

            frmEn.ShowDialog(Me.ParentForm)

            ucEn.Dispose()
            frmEn.Dispose()

        Catch ex As Exception
            frmEn.Dispose()
            LogHandler.ShowError(GetType(ObjektEdit), "Fehler bei den Energiebereichen " + ex.Message, ex)
        End Try
    End Sub

    Private Sub lnkUEnBerVer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkUEnBerVer.LinkClicked

        Try
            Dim frmEn As New Form

            ' The current energy area is converted with CInt and handed to the dialog that adds
            ' sub areas.
            Dim ucEn As New ucAddUEnBereich(m_dataSource, CInt(cmbEnBer.SelectedValue))

            frmEn.StartPosition = FormStartPosition.CenterParent
            frmEn.Icon = ParentForm.Icon
            frmEn.Text = "Unterenergiebereiche"
            frmEn.Size = ucEn.MinimumSize
            frmEn.MinimumSize = New Size(ucEn.MinimumSize.Width + 10, ucEn.MinimumSize.Height + 31)

            frmEn.Controls.Add(ucEn)
            frmEn.BackColor = Color.White
            ucEn.Dock = DockStyle.Fill

            frmEn.ShowDialog(Me.ParentForm)

            ucEn.Dispose()
            frmEn.Dispose()

        Catch ex As Exception
            LogHandler.ShowError(GetType(ObjektEdit), "Fehler bei den Unterenergiebereichen " + ex.Message, ex)
        End Try

    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ' Opens the help page for this edit view, with this control as the owner of the help
        ' window.
        PlugInManager.ShowHelp(Me, "ms-its:hilfesystem.chm::/Objektmanagement.chm::/Objektmanagement.htm#ObjEdit")
    End Sub

    Private Sub cmdLiegInventar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLiegInventar.Click
        ' When no user is logged in to the security provider, the button does nothing.
        If LROOESecurityProvider.CurrentUser IsNot Nothing Then
            'Rechte für Bearbeitung prüfen
            Dim ObjektMgmtSecPolRes As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicy("Objektmanagement")

            ' The write right comes only from the general "Objektmanagement" policy and does not
            ' depend on the building. The user's ID and name are passed along with it.
            Dim frmInventarWnd As Form = New FInventarUebersicht(m_dataSource, m_LiegId + "-" + m_ObjId, LROOESecurityProvider.CurrentUser.ID, LROOESecurityProvider.CurrentUser.Name, ObjektMgmtSecPolRes.AllowWrite)
            frmInventarWnd.Icon = My.Resources.alsavex_24
            frmInventarWnd.StartPosition = FormStartPosition.CenterParent
            frmInventarWnd.ShowDialog()
            frmInventarWnd.Dispose()
        End If
    End Sub

    Private Sub lblBezugsgroessen_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblBezugsgroessen.LinkClicked
        Try
            ' The bezugsgroessen dialog receives this control's security policy and plug-in
            ' manager, the building and object keys, and the module value 2.
            Dim formBezugsgroessen As Form = New FBezugsgroessenAnzeige(m_dataSource, m_LiegId, m_secPol, CType(2, TORTERIO.BLL.EnumModulname), m_ObjId, m_PluginManager)
            formBezugsgroessen.StartPosition = FormStartPosition.CenterParent
            formBezugsgroessen.ShowDialog()
            formBezugsgroessen.Dispose()

        Catch ex As Exception
            LogHandler.ShowError(GetType(ObjektEdit), "Fehler bei den Bezugsgrößen " + ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Checking the box sets the closing date to now, writes "AUFGELASSEN" as owner and locks the
    ''' owner box. Unchecking clears the date check and the owner text and unlocks the box.
    ''' </summary>
    Private Sub chkAufgelassen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAufgelassen.CheckedChanged
        If chkAufgelassen.Checked = True Then
            dtpAufgelassen.Checked = True
            dtpAufgelassen.Value = Now
            cbEigentuemer.Text = "AUFGELASSEN"
            cbEigentuemer.Enabled = False
        Else
            dtpAufgelassen.Checked = False
            cbEigentuemer.Text = ""
            cbEigentuemer.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' On every repaint of the tab panel, the text selection in the four combo boxes is removed so
    ''' their text is not shown highlighted.
    ''' </summary>
    Private Sub panTabControl_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panTabControl.Paint
        cbEigentuemer.SelectionLength = 0
        cbGebaeudeverantwortung.SelectionLength = 0
        cmbVerwaltung.SelectionLength = 0
        cmbInstandhaltung.SelectionLength = 0
    End Sub

End Class
