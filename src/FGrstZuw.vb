' A form that shows the parcels linked to one LiegId, lets the user mark them as on sale, add and
' delete manual parcels, and write the changes back. The constructor reads the write policy. Load
' calls FillGRSTList, which queries assigned and manual rows, tags each with a "manuell" flag,
' merges them into dt and binds dt to the grid. Edits only mark dt rows as changed and enable
' Save, which passes each changed row to SaveManuellGRSTRow and then reloads. LiegId has to be set
' before the form loads, or the grid stays empty.
Imports System.Data.Common
Imports TORTERIO.XMLStructure
Imports TORTERIO.BLL
Imports TORTERIO
Imports GarlaRen.ZuweisungsGRST
Imports AltaroSecurity.LROOESecurity
Imports AltaroSecurity.LROOESecurityExtension
Imports AltaroSecurity.ws_Security
Public Class FGrstZuw
    
    ''' <summary>
    ''' Supplied by the constructor; every query and write goes through it, and Load skips filling
    ''' the grid when it is Nothing.
    ''' </summary>
    Private m_Datasource As TORTERIO.XMLStructure.TORTERIODataSource
    ''' <summary>
    ''' Used as the "liegid" parameter of both load queries and of the remove command, and written
    ''' into new grid rows as their default.
    ''' </summary>
    Private m_LiegId As String
    ''' <summary>
    ''' Exists only while the assignment control covers the form; OnAddGRSTFinalized disposes it and
    ''' clears it.
    ''' </summary>
    Private m_ZuwGRST As ZuwGRST
    ''' <summary>
    ''' The four fields below are captured on a right-click of a row header and read later by the
    ''' remove menu item, so they describe the row as it was when the menu opened.
    ''' </summary>
    Private m_GRSTNr As String
    Private m_KGNr As String
    Private m_EZNr As String
    Private m_RowIndex As Integer
    ''' <summary>
    ''' Read once in the constructor; AllowWrite decides whether the link works, whether the grid is
    ''' editable, and whether cell clicks and removal do anything.
    ''' </summary>
    Private m_SecPolicy As LROOESecurityPolicy
    ''' <summary>
    ''' The merged, grid-bound table; its pending changes drive the close warning and the Save loop,
    ''' and each reload replaces it.
    ''' </summary>
    Private dt As DataTable
    Private dt_manuell As DataTable

    Public Property LiegId() As String 'Log.Inf.x: Liegenschaftsnr
        Get
            Return (m_LiegId)
        End Get
        Set(ByVal value As String) 'Log.Inf.x: Liegenschaftsnr

            m_LiegId = value
        End Set
    End Property

    ''' <summary>
    ''' GetChanges returns Nothing when no row is added, modified or deleted, so the confirmation
    ''' only appears when there are unsaved edits.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        If dt IsNot Nothing AndAlso dt.GetChanges IsNot Nothing Then
            If MessageBox.Show("Es wurden nicht alle Daten gespeichert. Wollen Sie die Eingabe trotzdem abbrechen?", "Warnung", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' AutoGenerateColumns is False, so only designer columns appear; added columns such as
    ''' "manuell" still reach the grid through matching designer columns looked up by name.
    ''' </summary>
    Public Sub New(ByVal datasource As TORTERIO.XMLStructure.TORTERIODataSource)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.dgGrst.AutoGenerateColumns = False
        Me.m_Datasource = datasource
        m_SecPolicy = LROOESecurityProvider.GetInheritedSecPolicy("Liegenschaftsmanagement")
        Me.lnklblZuwGRST.Enabled = m_SecPolicy.AllowWrite
        Me.dgGrst.ReadOnly = Not m_SecPolicy.AllowWrite


    End Sub
    Private Sub FGrstZuw_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both conditions must hold; with an empty LiegId or no data source the grid stays
        ' unbound.
        If Me.m_LiegId <> String.Empty AndAlso (Me.m_Datasource IsNot Nothing) Then
            FillGRSTList()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds dt on every call: after Load, after Save and after the assignment control finishes.
    ''' Each call attaches the change handlers to the new table.
    ''' </summary>
    Private Sub FillGRSTList()
        Try


            Dim sql As String = FMLiegenschaftsLayer.GetLiegZugwGrst_SS_SQL()
            dt = m_Datasource.RunQuery(sql, New System.Data.Common.DbParameter() {m_Datasource.GetNewParameter("liegid", Me.m_LiegId)})
            ' InVerkaufBool concatenates inverkauf with an empty string, so DBNull becomes text:
            ' any non-empty value gives 1, and DBNull or "" gives 0.
            If dt IsNot Nothing Then
                'als Workaround: weil eine neue Spalte in der DataSource ja gerne funktioniert, wenn diese vom Typ Boolean ist, sich im 
                'Datasource Browser anbietet, aber nicht im leeren Grid bzw. im DataGridView nicht angezeigt wird
                dt.Columns.Add("InVerkaufBool", GetType(Integer), "iif(len(inverkauf + '')>0,1,0)") 'Log.Inf.8: InVerkaufBool
                ' Queried rows get manuell False, which makes them read-only in the grid and
                ' routes their save to the INVERKAUF-only update.
                dt.Columns.Add("manuell", GetType(Boolean))
                For Each row As DataRow In dt.Rows
                    row("manuell") = False
                Next

            End If

            ' If the first query returned Nothing, these lines throw and the catch below reports
            ' it. The merge and AcceptChanges that follow also raise these events, which is why
            ' Save is disabled again at the end.
            AddHandler dt.RowChanged, AddressOf dt_RowChanged
            AddHandler dt.RowDeleted, AddressOf dt_RowChanged
            AddHandler dt.TableNewRow, AddressOf dt_RowAdded


            Dim sql_manuell As String = FMLiegenschaftsLayer.GetsqlLiegZugwGrst_Man_SQL()
            dt_manuell = m_Datasource.RunQuery(sql_manuell, New System.Data.Common.DbParameter() {m_Datasource.GetNewParameter("liegid", Me.m_LiegId)})
            If dt_manuell IsNot Nothing Then

                'als Workaround: weil eine neue Spalte in der DataSource ja gerne funktioniert, wenn diese vom Typ Boolean ist, sich im 
                'Datasource Browser anbietet, aber nicht im leeren Grid bzw. im DataGridView nicht angezeigt wird
                dt_manuell.Columns.Add("manuell", GetType(Boolean)) 'Log.Inf.8: manuell
                dt_manuell.Columns.Add("InVerkaufBool", GetType(Integer), "iif(len(inverkauf + '')>0,1,0)") 'Log.Inf.8: InVerkaufBool
                For Each row As DataRow In dt_manuell.Rows
                    ' Manual rows get manuell True, so they can be edited and deleted and are
                    ' saved to T_LIEG_ZUW_GRST_MANUELL.
                    row("manuell") = True
                Next

            End If


            'Log.Inf.8: manuelle auch mergen
            dt.Merge(dt_manuell, False, MissingSchemaAction.Add)
            ' The merge before this line appends the manual rows, and MissingSchemaAction.Add
            ' brings in any columns that only the manual query returns.
            dgGrst.DataSource = dt
            ' All rows become Unchanged here, so the Save loop and the close warning only react to
            ' edits made after this point.
            dt.AcceptChanges()
            ' Runs after binding, so the grid rows the icons are written to exist.
            AddDeleteButton()
            Me.btnSave.Enabled = False
        Catch ex As Exception
            LogHandler.ShowError(GetType(FGrstZuw), "Fehler beim Laden der Datenquellen.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the unbound image column once, then sets each row's icon from its manuell flag: the
    ''' delete icon for manual rows and a transparent image for the others. NullValue Nothing keeps
    ''' empty cells from showing the default error image.
    ''' </summary>
    Private Sub AddDeleteButton()
        If Me.dgGrst.Columns("colDelete") Is Nothing Then
            Dim button As New DataGridViewImageColumn
            button.Name = "colDelete"
            button.Width = 32
            button.HeaderText = ""

            button.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            Me.dgGrst.Columns.Add(button)

            Me.dgGrst.Columns("colDelete").DefaultCellStyle.NullValue = Nothing


        End If
        For Each row As DataGridViewRow In Me.dgGrst.Rows
            If CBool(row.Cells("manuell").Value) Then
                row.Cells("colDelete").Value = My.Resources.i_del
            Else
                row.Cells("colDelete").Value = My.Resources.transparent

            End If
        Next
    End Sub

    ''' <summary>
    ''' Handles three cases. A deleted row removes its manual record by AutoId. A manual row is
    ''' updated by AutoId, or inserted when it has none. Any other row only updates INVERKAUF in
    ''' T_LIEG_ZUW_GRST.
    ''' </summary>
    Private Sub SaveManuellGRSTRow(ByVal row As DataRow)
        If row.RowState = DataRowState.Deleted Then
            ' A deleted row throws when its current version is read, so the key comes from the
            ' Original version.
            Dim oAutoId As Object = row("AutoId", DataRowVersion.Original)
            m_Datasource.ExcecuteNonQuery("DELETE FROM T_LIEG_ZUW_GRST_MANUELL WHERE AutoID = @AutoID", _
                                                                                New System.Data.Common.DbParameter() _
                                                                                {m_Datasource.GetNewParameter("@autoid", oAutoId)})
        Else
            If CBool(row("manuell")) Then

                ' AutoId is DBNull for rows entered in the grid and not yet saved, and that value
                ' picks insert or update below.
                Dim oAutoId As Object = row("AutoId")
                Dim ism As New InsertUpateManager(m_Datasource, "T_LIEG_ZUW_GRST_MANUELL") 'Log.Inf.8: T_LIEG_ZUW_GRST_MANUELL


                ism.AddDataParameter("BEZNAME", row("BEZNAME").ToString)
                ism.AddDataParameter("GEMNAME", row("GEMNAME").ToString)
                ism.AddDataParameter("KGBEZ", row("KGBEZ").ToString)
                ism.AddDataParameter("KGNR", row("KGNR").ToString)
                ism.AddDataParameter("GSTNR", row("GSTNR").ToString)
                ism.AddDataParameter("EZNR", row("EZNR").ToString)
                ism.AddDataParameter("SumFLAECHE", row("SumFLAECHE"))
                ism.AddDataParameter("LIEGID", row("LIEGID"))
                ism.AddDataParameter("AbschnittAnz", row("AbschnittAnz").ToString)
                ism.AddDataParameter("INVERKAUF", row("inverkauf").ToString)
                ism.AddDataParameter("EIGENTUEMER", row("EIGENTUEMER").ToString)
                ism.AddDataParameter("BEMERKUNG", row("BEMERKUNG").ToString)
                ' The change user and time are written on both update and insert.
                ism.AddDataParameter("CHUID", LROOESecurityProvider.CurrentUser.ID)
                'Log.Inf.8: Spalten hinzugefügt
                ism.AddDataParameter("CHDAT", Now)      'Log.Inf.8: CHDAT hinzugefügt
                'End Log.Inf.8
                ism.AddDataParameter("widmung1", row("widmung1").ToString)
                ism.AddDataParameter("fläche1", row("fläche1").ToString)
                ism.AddDataParameter("widmung2", row("widmung2").ToString)
                ism.AddDataParameter("fläche2", row("fläche2").ToString)
                ism.AddDataParameter("widmung3", row("widmung3").ToString)
                ism.AddDataParameter("bebaut", row("bebaut"))
                ism.AddDataParameter("bebautefläche", row("bebautefläche").ToString)
                ism.AddDataParameter("rek", row("rek").ToString)
                ism.AddDataParameter("bplan", row("bplan"))


                ism.AddDataParameter("maxgfz", row("maxgfz").ToString)
                ism.AddDataParameter("Bemerkung1", row("Bemerkung1").ToString)
                ism.AddDataParameter("Bemerkung2", row("Bemerkung2").ToString)

                ' Example: a reloaded manual row with AutoId 7 becomes an update WHERE AutoID = 7,
                ' while a newly typed row with DBNull becomes an insert that also gets creation
                ' stamps.
                If Not IsDBNull(oAutoId) Then
                    ism.AddWhereParameter("AutoID", oAutoId)
                    ism.PerformUpdate()
                Else
                    ism.AddDataParameter("CRUID", LROOESecurityProvider.CurrentUser.ID)     'Log.Inf.8: CRUID hinzugefügt
                    ism.AddDataParameter("CRDAT", Now)                                      'Log.Inf.8: CRDAT hinz
                    ism.PerformInsert()

                End If


            Else
                'Log.Inf.8: die manuellen GRST sind nicht änderbar, daher if-else
                'Es sind nur änderungen an der InVerkauf spalte erlaubt
                Dim ism As New InsertUpateManager(m_Datasource, "T_LIEG_ZUW_GRST")  'Log.Inf.8: T_LIEG_ZUW_GRST

                ' Queried rows are matched by the three key columns, not by AutoId; editing is
                ' locked for them in dgGrst_CellEditStart, and the sale mark set by a click in
                ' dgGrst_CellContentClick is sent through this update.
                ism.AddDataParameter("INVERKAUF", row("INVERKAUF"))
                ism.AddWhereParameter("LIEGID", row("LIEGID"))
                ism.AddWhereParameter("KGNR", row("KGNR"))
                ism.AddWhereParameter("GSTNR", row("GSTNR"))
                ism.PerformUpdate()


            End If
        End If


    End Sub
    ''' <summary>
    ''' Also handles RowDeleted, so removing a grid row enables Save as well.
    ''' </summary>
    Private Sub dt_RowChanged(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        Me.btnSave.Enabled = True
    End Sub

    Private Sub dt_RowAdded(ByVal sender As Object, ByVal e As DataTableNewRowEventArgs)
        Me.btnSave.Enabled = True
    End Sub

    Private Sub lnklblZuwGRST_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblZuwGRST.LinkClicked
        Dim SecPolicy As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicy("Liegenschaftsmanagement")
        ' Passes when the LiegId-specific level is at most 200, or the general level is at most
        ' 100 with write access. Example: levels 300 and 50 with write pass; 300 and 150 fail and
        ' show the message.
        If LROOESecurityProvider.GetInheritedSecPolicyProjectDependend("Liegenschaftsmanagement", Me.m_LiegId).GroupLevel <= 200 Or (SecPolicy.GroupLevel <= 100 And SecPolicy.AllowWrite = True) Then
            ' The control fills the form while the grid panel is hidden; its GRSTAddFinalized
            ' event brings the grid back.
            m_ZuwGRST = New ZuwGRST(m_Datasource, Me.m_LiegId)

            Me.Controls.Add(m_ZuwGRST)
            panGRST.Visible = False
            m_ZuwGRST.Dock = DockStyle.Fill

            'Log.Inf.x
            AddHandler m_ZuwGRST.GRSTAddFinalized, AddressOf OnAddGRSTFinalized
            'End Log.Inf.x
        Else
            MsgBox(My.Resources.msgRights2Low, MsgBoxStyle.Critical)
        End If


    End Sub
    ''' <summary>
    ''' Reloads before disposing the control, so the grid shows the new assignments when the panel
    ''' becomes visible again.
    ''' </summary>
    Private Sub OnAddGRSTFinalized(ByVal sender As Object, ByVal e As System.EventArgs)
        'Log.Inf.x
        Me.FillGRSTList()
        m_ZuwGRST.Dispose()
        m_ZuwGRST = Nothing
        panGRST.Visible = True
        'End Log.Inf.x
    End Sub

    ''' <summary>
    ''' The image cells are unbound and not tied to the data rows, so their icons are reapplied
    ''' after every sort.
    ''' </summary>
    Private Sub dgGrst_Sorted(ByVal sender As Object, ByVal e As Object) Handles dgGrst.Sorted
        AddDeleteButton()
    End Sub

    Private Sub dgGrst_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgGrst.CellContentClick
        Try

        
        ' Nothing happens without write access, which matches the grid being read-only in that
        ' case.
        If Me.m_SecPolicy.AllowWrite Then
            'Log.Inf.9: Entry in empty line of dgGrst leads to System.ArgumentOutOfRangeException, therefore e.RowIndex must be >= 0
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then

                ' The empty new-row line has no bound item, so the click is ignored there.
                If Me.dgGrst.Rows(e.RowIndex).DataBoundItem Is Nothing Then
                    'do nothing to avoid error "Cannot use a leading . to refer to a column name when the default DataView is not set for it Parameter name: columnName"
                    Exit Sub
                End If

                Dim row As System.Data.DataRow = DirectCast(Me.dgGrst.Rows(e.RowIndex).DataBoundItem, DataRowView).Row
                ' A click in the sale column toggles the mark. Clearing it needs confirmation and
                ' sets INVERKAUF to ""; setting it writes today's date as yyyyMMdd plus "0000",
                ' twelve characters in all.
                If e.ColumnIndex = colInVerkauf.Index Then
                    Dim cell As DataGridViewCell = Me.dgGrst.Rows(e.RowIndex).Cells(e.ColumnIndex)

                    Try
                        If cell.FormattedValue = True Then
                            If MsgBox("Wollen Sie das Verkaufsdatum wirklich löschen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Verkauf löschen...") = MsgBoxResult.Yes Then
                                row.Item("INVERKAUF") = String.Empty
                            End If
                        Else
                            row.Item("INVERKAUF") = Format(Now, "yyyyMMdd") + "0000"
                        End If
                    Catch ex As Exception
                        MsgBox("Fehler beim Zuweisen/Löschen des Verkaufsdatums!" + vbNewLine + ex.Message, MsgBoxStyle.Critical, "Fehler...")
                    End Try
                ElseIf Me.dgGrst.Columns(e.ColumnIndex).Name = "colDelete" AndAlso CBool(Me.dgGrst.Rows(e.RowIndex).Cells("manuell").Value) Then

                    Try
                        ' Removing a bound grid row marks its DataRow as Deleted; the database
                        ' delete happens in SaveManuellGRSTRow on Save.
                        Me.dgGrst.Rows.Remove(Me.dgGrst.Rows(e.RowIndex))
                    Catch ex As Exception
                        LogHandler.ShowError(GetType(FGrstZuw), "Fehler beim Löschen des Grundstücks!", ex)
                    End Try
                End If
            End If
        End If
        Catch ex2 As Exception

        End Try
    End Sub

    Private Sub dgGrst_RowHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgGrst.RowHeaderMouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' e.Y is relative to the clicked header cell, so the row's display top is added to
            ' place the menu at the pointer.
            m_KGNr = Me.dgGrst.Rows(e.RowIndex).Cells(Me.KGNR.Name).Value
            m_EZNr = Me.dgGrst.Rows(e.RowIndex).Cells(Me.eznr.Name).Value
            m_GRSTNr = Me.dgGrst.Rows(e.RowIndex).Cells(Me.gstnr.Name).Value
            m_RowIndex = e.RowIndex
            Dim point As Integer = Me.dgGrst.GetRowDisplayRectangle(e.RowIndex, True).Y + e.Y
            cmnuGRSTList.Show(dgGrst, New Point(e.X, point))
        End If
    End Sub

    Private Sub dgGrst_DefaultValues(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgGrst.DefaultValuesNeeded
        Try
            'Hier müssen wir unsere Grundstücke flaggen!
            e.Row.Cells("manuell").Value = True
            e.Row.Cells("colDelete").Value = My.Resources.transparent
            e.Row.Cells("LiegID_man").Value = m_LiegId
        Catch ex As Exception
            LogHandler.ShowError(GetType(FGrstZuw), "Es ist ein Fehler beim Anlegen des Grundstücks aufgetreten.", ex)
        End Try
    End Sub

    Private Sub dgGrst_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgGrst.CellFormatting
        If Me.dgGrst.Columns(e.ColumnIndex).Name = "colDelete" Then
            Dim c As DataGridViewImageCell = CType(Me.dgGrst(e.ColumnIndex, e.RowIndex), DataGridViewImageCell)

            ' The new row's placeholder image is shown as transparent instead of the column's
            ' default image.
            If c.Value Is c.DefaultNewRowValue Then
                e.Value = My.Resources.transparent
            End If
        End If
    End Sub

    Private Sub dgGrst_CellEditStart(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgGrst.CellBeginEdit
        ' Editing is cancelled for queried rows, so they can only change through the sale-column
        ' click; manual rows get the delete icon on first edit.
        If CBool(Me.dgGrst.Rows(e.RowIndex).Cells("manuell").Value) Then
            Me.dgGrst.Rows(e.RowIndex).Cells("coldelete").Value = My.Resources.i_del
        Else
            Me.dgGrst.Rows(e.RowIndex).Cells("coldelete").Value = My.Resources.transparent
            e.Cancel = True
        End If
    End Sub

    Private Sub dgGrst_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgGrst.CellValidating
        If Me.dgGrst.Columns(e.ColumnIndex).Name = "sumflaeche" OrElse Me.dgGrst.Columns(e.ColumnIndex).Name = "AbschnittAnz" _
         OrElse Me.dgGrst.Columns(e.ColumnIndex).Name = "eznr" Then
            ' An empty entry is accepted; anything else must parse as a Double, so "abc" cancels
            ' the edit and keeps focus in the cell.
            Dim wrongValue As Boolean = (Not e.FormattedValue = "" AndAlso Not Double.TryParse(CStr(e.FormattedValue), 1))
            If wrongValue Then
                e.Cancel = True
                MsgBox("Geben Sie bitte eine Ganzzahl ein!", MsgBoxStyle.Critical, "Fehler!")
            End If
        End If
    End Sub

    Private Sub cmnuGRSTList_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cmnuGRSTList.ItemClicked
        Dim s As String = e.ClickedItem.Name
        If s = mnuAddGRST.Name Then
            ' Adding reuses the link handler, including its permission check.
            lnklblZuwGRST_LinkClicked(Nothing, Nothing)
        ElseIf s = mnuRemGRST.Name Then
            ' Unlike other edits, removal deletes the assigned record in the database at once,
            ' using the keys stored at right-click.
            If Not m_Datasource Is Nothing AndAlso m_SecPolicy.AllowWrite Then
                Dim command As System.Data.IDbCommand

                Try
                    m_Datasource.OpenConnection()
                    command = m_Datasource.Connection.CreateCommand()

                    Using (command)
                        command.CommandText = "DELETE FROM T_LIEG_ZUW_GRST WHERE Liegid=@liegid AND kgnr=@kgnr AND eznr=@eznr AND gstnr=@gstnr"
                        command.Parameters.Add(m_Datasource.GetNewParameter("@liegid", Me.m_LiegId))
                        command.Parameters.Add(m_Datasource.GetNewParameter("@kgnr", Me.m_KGNr))
                        command.Parameters.Add(m_Datasource.GetNewParameter("@eznr", Me.m_EZNr))
                        command.Parameters.Add(m_Datasource.GetNewParameter("@gstnr", Me.m_GRSTNr))
                        command.ExecuteNonQuery()
                    End Using

                    ' Removing the grid row afterwards marks the dt row Deleted, which enables
                    ' Save.
                    Me.dgGrst.Rows.RemoveAt(Me.m_RowIndex)
                Catch ex As Exception
                    LogHandler.ShowError(GetType(FGrstZuw), "Fehler beim Löschen des Grundstücks!", ex)
                End Try
                ' Runs after the try block, so the connection is closed whether or not the delete
                ' failed.
                m_Datasource.CloseConnection()
            End If
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Deleted rows stay in Rows until AcceptChanges, so the loop still reaches them. If
            ' one row fails, the loop stops with earlier rows already written and dt not accepted.
            For Each drow As DataRow In dt.Rows
                If drow.RowState = DataRowState.Modified OrElse drow.RowState = DataRowState.Added OrElse drow.RowState = DataRowState.Deleted Then
                    SaveManuellGRSTRow(drow)
                End If
            Next
            dt.AcceptChanges()
            ' Reloading picks up the AutoIds of inserted manual rows, so a later save of those
            ' rows updates them instead of inserting again.
            Me.FillGRSTList()
            MsgBox("Das Speichern der Daten war erfolgreich!", MsgBoxStyle.Information, "Information")
        Catch ex As Exception
            LogHandler.ShowError(GetType(FGrstZuw), "Es ist ein Fehler beim Speichern der Daten aufgetreten.", ex)
        End Try

    End Sub
End Class
