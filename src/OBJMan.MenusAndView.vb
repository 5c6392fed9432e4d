' Handles the OBJMan control's menu, button, checkbox and session events around the grids dgLIGObj
' and dgOBJ. The check column colRepLiegObj in dgLIGObj can be cleared in bulk, and it decides
' whether mnuPrintGDB is enabled when the context menu opens. Dialogs for object sorting and
' object history are built on m_dataSource, shown modally and disposed once they close. A session
' value from another module can select matching rows in dgLIGObj, and the layout of dgLIGObj can
' be saved per user. Most handlers send errors to TORTERIO.LogHandler.
Option Strict Off
Option Explicit On

Imports System.Security
Imports TORTERIO.PlugInLib
Imports GarlaRen.FMWP


Partial Public Class OBJMan
    Inherits TORTERIO.PlugInLib.AbstractPlugInUC

#Region "Controllproperties"

#End Region


    ''' <summary>
    ''' Unchecks colRepLiegObj in every row; column autosizing is off during the loop so columns are
    ''' not remeasured for each cell, and Finally sets AllCells again whether or not rows exist.
    ''' </summary>
    Private Sub mnuLiegDeselectAll_Click(sender As System.Object, e As System.EventArgs) Handles mnuLiegDeselectAll.Click
        Try
            If dgLIGObj.Rows.Count > 0 Then
                dgLIGObj.SuspendLayout()
                dgLIGObj.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
                For Each rowLiegRow As DataGridViewRow In dgLIGObj.Rows
                    rowLiegRow.Cells(colRepLiegObj.Name).Value = False
                Next
            End If
        Catch ex As Exception
        Finally
            dgLIGObj.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            dgLIGObj.ResumeLayout()
        End Try

    End Sub

    ''' <summary>
    ''' mnuPrintGDB is disabled first and enabled only if at least one row is checked, so the menu
    ''' reflects the grid each time it opens.
    ''' </summary>
    Private Sub cmnuLiegList_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles cmnuLiegList.Opening
        Me.mnuPrintGDB.Enabled = False

        For Each rowLiegRow As DataGridViewRow In dgLIGObj.Rows
            ' DBNull cells are skipped, because the late-bound comparison with True allowed by
            ' Option Strict Off would not handle them; the loop stops at the first checked row.
            If Not IsDBNull(rowLiegRow.Cells(colRepLiegObj.Name).Value) Then
                If rowLiegRow.Cells(colRepLiegObj.Name).Value = True Then
                    Me.mnuPrintGDB.Enabled = True
                    Exit For
                End If
            End If
        Next

    End Sub

    Private Sub cmnuDelSelObjekte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuDelSelObjekte.Click
        Try
            m_SelOBj.Clear()

            ' Both grids are repainted after m_SelOBj is emptied.
            dgLIGObj.Refresh()
            dgOBJ.Refresh()

        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(OBJMan), "Fehler beim Zurücksezten der Selektierten Objekte " & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmnuObjektSortieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuObjektSortieren.Click
        Try
            Dim m_ObjektSortierung As Form

            m_ObjektSortierung = New TORTERIO.BLL.FObjektsortierung(Me.m_dataSource)
            m_ObjektSortierung.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            ' Icon setzen
            Dim hIcon As IntPtr = My.Resources.Liegenschaftsmanagement.GetHicon
            m_ObjektSortierung.Icon = System.Drawing.Icon.FromHandle(hIcon)
            m_ObjektSortierung.ShowDialog()
            ' Forms shown with ShowDialog are not disposed on close, so Dispose is called
            ' explicitly.
            m_ObjektSortierung.Dispose()
            M_Shared.ReleaseIconHandle(hIcon)

        Catch ex As Exception

            TORTERIO.LogHandler.ShowError(GetType(OBJMan), "Fehler beim Öffnen der Fensters " & ex.Message, ex)
        End Try
    End Sub

    Private Sub bObjHistorie_Click(sender As Object, e As EventArgs) Handles bObjHistorie.Click
        Try
            Dim objHist As FObjHistorie
            objHist = New FObjHistorie(Me.m_dataSource)
            objHist.ShowDialog()
            objHist.Dispose()
        Catch ex As Exception

            MsgBox(ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Setting Text here raises TextChanged again; m_AllowChanges is false during the write, so the
    ''' nested call does nothing and the count is appended once, e.g. "12 Treffer" with m_ObjCount
    ''' 40 becomes "12 Treffer (40)".
    ''' </summary>
    Private Sub lblFilterCount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFilterCount.TextChanged
        If m_AllowChanges Then
            ' The comparison is lowercase, so the no-data message in any casing is left without a
            ' count.
            If Me.lblFilterCount.Text.ToLower <> "keine daten gefunden!" Then
                m_AllowChanges = False
                Me.lblFilterCount.Text = lblFilterCount.Text & " (" & m_ObjCount & ")"
                m_AllowChanges = True
            End If
        End If
    End Sub

    Private Sub ObjekthistorieImportierenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ObjekthistorieImportierenToolStripMenuItem.Click
        Dim oho As New ObjHistImport(m_dataSource)
        Dim oFile As New OpenFileDialog
        oFile.Filter = "Excel (*.xls, *.xlsx)|*.xls;*.xlsx"
        oFile.Multiselect = False
        ' Only an .xls or .xlsx file confirmed with OK reaches Import; cancelling imports nothing.
        If oFile.ShowDialog() = DialogResult.OK Then
            oho.Import(oFile.FileName)
        End If
    End Sub

    ''' <summary>
    ''' This method is called, when any session value was changed
    ''' </summary>
    ''' <param name="sender">The sending session handler</param>
    ''' <param name="e">The new key value pair</param>
    Private Sub OnSessionValueChanged(sender As Object, e As TORTERIO.SessionValueChangedEventArgs)
        Try
            ' propagated LIEGID
            Dim Key As String = e.Key
            Select Case Key
                ' Only this key is handled and other keys are ignored. Values are compared as
                ' strings, so an integer 17 in colLigID matches a NewValue of "17", and every
                ' matching row is selected.
                Case "Objektmanagement_SelectSpecificLiegID"
                    'Focus specific LIEGID
                    dgLIGObj.ClearSelection()
                    For Each rowLiegRow As DataGridViewRow In dgLIGObj.Rows
                        ' If row matches correct id
                        If rowLiegRow.Cells("colLigID").Value.ToString() = e.NewValue.ToString() Then
                            rowLiegRow.Selected = True
                        End If
                    Next
            End Select
        Catch ex As Exception
            ' Errors here are only logged, without a message to the user.
            TORTERIO.LogHandler.LogError(GetType(OBJMan), "Fehler beim Switchen zu einer Liegenschaft aus anderem Modul: ", ex)
        End Try
    End Sub


    Private Sub chkShowAufgelasseneObjekte_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkShowAufgelasseneObjekte.CheckedChanged
        ' The flag is stored before LoadDatenObj runs, so the reload happens with the new checkbox
        ' state.
        m_ShowAufgelasseneObjekte = chkShowAufgelasseneObjekte.Checked
        LoadDatenObj()
    End Sub

#Region "Ansichtseinstellungen"

    Private Sub cmdSaveOBJView_Click(sender As System.Object, e As System.EventArgs) Handles cmdSaveOBJView.Click
        Try
            ' The layout is stored under ProvidedName and view key "Uebersicht" for the current
            ' user's ID.
            TORTERIO.BLL.FMWPFLayer.SaveAdvancedDataGridAnsicht(m_dataSource, Me.dgLIGObj, ProvidedName, "Uebersicht", PlugInManager.Instance.SecurityProvider.CurrentUser.ID)
            TORTERIO.BLL.FMWPFLayer.SaveAdvancedDataGridAnsicht(m_dataSource, Me.dgLIGObj, ProvidedName, "Uebersicht", PlugInManager.Instance.SecurityProvider.CurrentUser.ID)
            MsgBox("Speichern der Ansichtseinstellungen erfolgreich", MsgBoxStyle.Information)
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(OBJMan), "Fehler beim Speichern der Ansicht " & vbNewLine & ex.Message, ex)
        End Try
    End Sub

#End Region

End Class
