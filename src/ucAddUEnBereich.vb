''' <summary>
''' User control for editing the sub-areas (T_UEnergiebereich rows) that belong to one area chosen
''' from a combo box filled from T_Energiebereich. Picking an area loads its sub-areas into the grid
''' and enables the add panel. Grid edits are tracked through the DataTable's row events, which set
''' the m_dtUEnBerChanged flag; its setter also switches the Save, Cancel and Add buttons. Save
''' writes modified rows back as UPDATEs, Cancel rolls them back, and changing the area or closing
''' asks first whether pending edits should be saved. New sub-areas are inserted directly in the
''' database after a duplicate check, and then the grid is reloaded.
''' </summary>
Public Class ucAddUEnBereich
    Private m_dslrooe As TORTERIO.XMLStructure.TORTERIODataSource
    ''' <summary>
    ''' Sub-areas of the current area, bound to dgUEnBer; it is replaced on every reload.
    ''' </summary>
    Private m_dtUEnBer As DataTable
    ''' <summary>
    ''' Id of the selected area; -1 means no area has been chosen.
    ''' </summary>
    Private m_EnBerId As Integer
    ''' <summary>
    ''' True while the grid holds edits that have not been saved; it is written only through the
    ''' dtUEnBerChanged property so the buttons stay in step.
    ''' </summary>
    Private m_dtUEnBerChanged As Boolean = False

    Public Event Closing(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' EnBerId defaults to -1, which leaves the "Bitte wählen..." entry selected and the add panel
    ''' disabled.
    ''' </summary>
    Public Sub New(ByVal dslrooe As TORTERIO.XMLStructure.TORTERIODataSource, Optional ByVal EnBerId As Integer = -1)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        m_dslrooe = dslrooe
        m_EnBerId = EnBerId
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub ucAddUEnBereich_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Initialisierung an Startwerte Anpassen...
        dgUEnBer.AutoGenerateColumns = False
        ' The requested id is kept in a local before the list is built and is selected afterwards;
        ' selecting it raises SelectedValueChanged, which loads that area's sub-areas.
        Dim mySelectedEnBer As Integer = m_EnBerId
        FillEnBerList()
        cmbEnber.SelectedValue = mySelectedEnBer
    End Sub

    ''' <summary>
    ''' Keeps the buttons in step with the flag: True enables Save and Cancel and disables Add,
    ''' while False disables Save and Cancel and enables Add if the name box has text.
    ''' </summary>
    Private WriteOnly Property dtUEnBerChanged() As Boolean
        Set(ByVal value As Boolean)
            m_dtUEnBerChanged = value
            cmdSave.Enabled = value
            cmdCancel.Enabled = value
            cmdAddUEnBer.Enabled = Not value And txtUEnBer.Text.Length > 0
        End Set
    End Property

    Private Sub FillEnBerList()
        Try
            m_dslrooe.OpenConnection()

            Me.cmbEnber.ValueMember = "EnbereichId"
            Me.cmbEnber.DisplayMember = "EnBereichBez"

            ' The placeholder row with id -1 is inserted only into the in-memory table, at index
            ' 0, so the combo opens on it; the selection handler treats -1 as no area.
            Dim dt As DataTable = m_dslrooe.RunQuery("SELECT * FROM T_Energiebereich order by EnBereichBez")
            Dim dr As DataRow = dt.NewRow
            dr.Item("EnBereichId") = -1
            dr.Item("EnBereichBez") = "Bitte wählen..."
            dt.Rows.InsertAt(dr, 0)
            Me.cmbEnber.DataSource = dt
            m_dslrooe.CloseConnection()

        Catch ex As Exception
            m_dslrooe.CloseConnection()
            MsgBox("Fehler beim Laden der Energiebereiche!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler...")
        End Try
    End Sub

    Private Sub cmbEnber_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEnber.SelectedValueChanged
        ' The -1 placeholder disables adding, and the grid keeps whatever it last showed.
        If cmbEnber.SelectedValue = -1 Then
            panAddUEnBer.Enabled = False
        Else
            ' Switching areas reloads the grid, so pending edits are offered for saving first.
            If m_dtUEnBerChanged AndAlso MsgBox("Die Daten einem oder mehreren Unterenergiebereiche wurden verändert!" & vbNewLine & "Wollen Sie die Daten speichern?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Energiebereich wechseln?") = MsgBoxResult.Yes Then
                cmdSave_Click(Me, Nothing)
            End If
            ' The reload replaces the table, so edits the user chose not to save are dropped at
            ' this point.
            m_EnBerId = cmbEnber.SelectedValue
            FillUEnBereich()
            panAddUEnBer.Enabled = True
        End If
    End Sub

    Private Sub FillUEnBereich()
        Try
            m_dslrooe.OpenConnection()
            m_dtUEnBer = m_dslrooe.RunQuery("SELECT * FROM T_UEnergiebereich WHERE EnBereichID=" & m_EnBerId & " order by UEnBereich_Benennung")
            dgUEnBer.DataSource = m_dtUEnBer

            ' The handlers are attached only after the query has filled the table, so loading rows
            ' does not count as an edit; any later change or delete in the grid sets the flag.
            AddHandler m_dtUEnBer.RowChanging, AddressOf dtUEnBerRowChanging
            AddHandler m_dtUEnBer.RowDeleting, AddressOf dtUEnBerRowDeleting

            ' A fresh load has no pending edits, so Save and Cancel are disabled.
            dtUEnBerChanged = False

            m_dslrooe.CloseConnection()
        Catch ex As Exception
            m_dslrooe.CloseConnection()
            MsgBox("Fehler beim Laden der Unterenergiebereiche!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler...")
        End Try
    End Sub

    Private Sub dtUEnBerRowChanging(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        dtUEnBerChanged = True
    End Sub

    Private Sub dtUEnBerRowDeleting(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        dtUEnBerChanged = True
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdSave.Click
        Try
            m_dslrooe.OpenConnection()
            Dim sSQLUpdate As String = "UPDATE T_UEnergiebereich " &
                                        "Set  UEnBereich_Benennung=@enname, UEnBereich_Benennung_kurz=@ennamek, UEnBereich_beh_Flaeche=@flaeche, UEnBereich_durchsch_RH=@rh, " &
                                        "Anschr_Name=@name, Anschr_Strasse=@strasse, Anschr_PLZ=@plz, Anschr_Ort=@ort, CodeNR=@codenr, Jahr=@jahr WHERE EnBereichId=@enid AND UEnbereichId=@uenid"
            Dim cmdSave As Common.DbCommand
            ' Only rows whose state is Modified get an UPDATE, keyed on the pair EnBereichId and
            ' UEnbereichId; each row gets its own command, disposed in the Finally block.
            For Each dr As DataRow In m_dtUEnBer.Rows

                cmdSave = m_dslrooe.Connection.CreateCommand
                Try
                Select Case dr.RowState
                    Case DataRowState.Modified
                        cmdSave.CommandText = sSQLUpdate
                        cmdSave.Parameters.Add(m_dslrooe.GetNewParameter("enname", dr.Item("UEnBereich_Benennung").ToString))
                        cmdSave.Parameters.Add(m_dslrooe.GetNewParameter("ennamek", dr.Item("UEnBereich_Benennung_kurz").ToString))
                        cmdSave.Parameters.Add(m_dslrooe.GetNewParameter("flaeche", dr.Item("UEnBereich_beh_Flaeche")))
                        cmdSave.Parameters.Add(m_dslrooe.GetNewParameter("rh", dr.Item("UEnBereich_durchsch_RH")))
                        cmdSave.Parameters.Add(m_dslrooe.GetNewParameter("name", dr.Item("Anschr_Name").ToString))
                        cmdSave.Parameters.Add(m_dslrooe.GetNewParameter("strasse", dr.Item("Anschr_Strasse").ToString))
                        cmdSave.Parameters.Add(m_dslrooe.GetNewParameter("plz", dr.Item("Anschr_PLZ").ToString))
                        cmdSave.Parameters.Add(m_dslrooe.GetNewParameter("ort", dr.Item("Anschr_Ort").ToString))
                        cmdSave.Parameters.Add(m_dslrooe.GetNewParameter("codenr", dr.Item("CodeNR").ToString))
                        cmdSave.Parameters.Add(m_dslrooe.GetNewParameter("jahr", dr.Item("Jahr").ToString))
                        cmdSave.Parameters.Add(m_dslrooe.GetNewParameter("enid", dr.Item("EnBereichId").ToString))
                        cmdSave.Parameters.Add(m_dslrooe.GetNewParameter("uenid", dr.Item("UEnbereichId").ToString))
                        cmdSave.ExecuteNonQuery()
                End Select
                Finally
                cmdSave.Dispose()
                End Try
            Next
            ' Marks every row as Unchanged so the next save does not send it again; if any UPDATE
            ' throws, this step and the flag reset are skipped and the rows keep their state.
            m_dtUEnBer.AcceptChanges()

            dtUEnBerChanged = False

            m_dslrooe.CloseConnection()
        Catch ex As Exception
            m_dslrooe.CloseConnection()
            MsgBox("Fehler beim Speichern der Änderungen!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler...")
        End Try

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Restores the values that were last loaded or accepted. Setting DataSource to Nothing and
        ' then back to the table makes the grid redraw from the restored rows.
        m_dtUEnBer.RejectChanges()
        dgUEnBer.Refresh()
        dgUEnBer.DataSource = Nothing
        dgUEnBer.DataSource = m_dtUEnBer
        dtUEnBerChanged = False
    End Sub

    Private Sub cmdAddEnBer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddUEnBer.Click
        ' Example: name "Halle 1" and id "3" with area 7 selected runs a SELECT for (7, 3); a null
        ' result means the pair is free, so the row is inserted and the grid reloaded.
        If txtUEnBer.Text <> String.Empty Then
            Try
                m_dslrooe.OpenConnection()
                Dim cmd As Common.DbCommand = m_dslrooe.Connection.CreateCommand
                If txtUEnBer.Text.Length > 0 AndAlso txtUEnBerId.Text.Length > 0 Then
                    ' Check dass es doch nicht existiert!
                    cmd.CommandText = "SELECT UEnBereich_Benennung FROM T_UENERGIEBEREICH WHERE EnBereichId=@enid AND UEnBereichID=@uenid"
                    cmd.Parameters.Add(m_dslrooe.GetNewParameter("enid", cmbEnber.SelectedValue))
                    cmd.Parameters.Add(m_dslrooe.GetNewParameter("uenid", txtUEnBerId.Text))
                    Dim res As Object = cmd.ExecuteScalar

                    ' ExecuteScalar returns Nothing only when no row matches, so any match is
                    ' reported as already present.
                    If res Is Nothing Then
                        cmd.Parameters.Clear()
                        cmd.CommandText = "INSERT INTO T_UEnergiebereich (UEnbereich_Benennung,UEnBereich_Benennung_Kurz,UEnBereichID,EnBereichID) " & _
                                            "VALUES (@enname, @ennamek, @uenid, @enid)"
                        cmd.Parameters.Add(m_dslrooe.GetNewParameter("enname", txtUEnBer.Text))
                        cmd.Parameters.Add(m_dslrooe.GetNewParameter("ennamek", txtUEnBerKurz.Text))
                        cmd.Parameters.Add(m_dslrooe.GetNewParameter("uenid", txtUEnBerId.Text))
                        cmd.Parameters.Add(m_dslrooe.GetNewParameter("enid", cmbEnber.SelectedValue))
                        cmd.ExecuteNonQuery()
                        ' The reload also resets the changed flag, so Add is enabled again.
                        FillUEnBereich()
                        MsgBox("Unterenegiebereich erfolgreich angelegt!", MsgBoxStyle.Information, "Unterenergiebereich anlegen...")
                    Else
                        MsgBox("Achtung der Unterenergiebereich ist bereits vorhanden!", MsgBoxStyle.Exclamation, "Unterenergiebereich anlegen...")
                    End If
                Else
                    MsgBox("Bitte füllen Sie Zuerst die ID, Benennung kurz und Benennung aus!", MsgBoxStyle.Exclamation, "Unterenergiebereich anlegen...")
                End If
                cmd.Dispose()
                cmd = Nothing
                m_dslrooe.CloseConnection()
            Catch ex As Exception
                m_dslrooe.CloseConnection()
                MsgBox("Fehler beim Anlegen des Energiebereichs!", MsgBoxStyle.Critical, "Unterenergiebereich anlegen...")
            End Try
        End If
    End Sub

    Private Sub txtEnBer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUEnBer.TextChanged, txtUEnBerId.TextChanged, txtUEnBerKurz.TextChanged
        ' Add is enabled only with no pending grid edits and all three boxes filled; for example,
        ' an empty short-name box keeps it disabled.
        cmdAddUEnBer.Enabled = Not m_dtUEnBerChanged And txtUEnBer.Text.Length > 0 And txtUEnBerId.Text.Length > 0 And txtUEnBerKurz.Text.Length > 0
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        If m_dtUEnBerChanged Then
            ' Cancel keeps the control open. Yes saves and also leaves it open. No closes the
            ' parent form and discards the edits.
            Select Case MsgBox("Die Daten einem oder mehreren Unterenergiebereiche wurden verändert!" & vbNewLine & "Wollen Sie die Daten speichern?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "Schliessen?")
                Case MsgBoxResult.Cancel
                    ' Abbrechen
                    Exit Sub
                Case MsgBoxResult.Yes
                    ' Speichern
                    cmdSave_Click(Me, Nothing)
                    Exit Sub
                Case MsgBoxResult.No
                    ' Nicht Speichern
                    Me.ParentForm.Close()
                    Exit Sub
            End Select
        Else
            Me.ParentForm.Close()
        End If
    End Sub

    Private Sub dgEnBer_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgUEnBer.DataError
        ' A ConstraintException, such as a duplicate key, and a FormatException, such as text in a
        ' numeric cell, are shown as messages; ThrowException = False stops the grid's default
        ' error handling, while other exception types still reach it.
        If TypeOf e.Exception Is ConstraintException Then
            MsgBox("Achtung dieser Unterenergiebereich ist bereits vorhanden!", MsgBoxStyle.Exclamation, "Energiebereich...")
            e.ThrowException = False
        ElseIf TypeOf e.Exception Is FormatException Then
            MsgBox(e.Exception.Message, MsgBoxStyle.Exclamation, "Energiebereich...")
            e.ThrowException = False
        End If
    End Sub

End Class
