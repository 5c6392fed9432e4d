''' <summary>
''' This panel manages the energy areas (T_Energiebereich) as ucAddUEnBereich manages their
''' sub-areas: it creates a new area, lets the names be edited in the grid, saves or discards those
''' edits and closes its parent form when done.
''' </summary>
Public Class ucAddEnBereich
    Private m_dslrooe As TORTERIO.XMLStructure.TORTERIODataSource
    Private m_dtEnBer As DataTable
    Private m_dtEnBerChanged As Boolean = False

    Public Sub New(ByVal dslrooe As TORTERIO.XMLStructure.TORTERIODataSource)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        m_dslrooe = dslrooe
    End Sub

    Private Sub ucAddEnBereich_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        dgEnBer.AutoGenerateColumns = False
        FillEnBereich()
    End Sub

    ''' <summary>
    ''' The pending flag and the Save, Cancel and Add buttons always change together. Adding
    ''' reloads the grid, which would drop unsaved edits, so it stays off while edits are pending.
    ''' </summary>
    Private WriteOnly Property dtEnBerChanged() As Boolean
        Set(ByVal value As Boolean)
            m_dtEnBerChanged = value
            cmdSave.Enabled = value
            cmdCancel.Enabled = value
            cmdAddEnBer.Enabled = Not value And txtEnBer.Text.Trim.Length > 0 And txtEnBerId.Text.Trim.Length > 0
        End Set
    End Property

    ''' <summary>
    ''' Loads all areas and proposes the next free number as ID of a new one.
    ''' </summary>
    Private Sub FillEnBereich()
        Try
            m_dslrooe.OpenConnection()
            m_dtEnBer = m_dslrooe.RunQuery("SELECT EnBereichID, EnBereichBez FROM T_Energiebereich ORDER BY EnBereichBez")
            dgEnBer.DataSource = m_dtEnBer

            ' Attached after the fill, so loading never counts as a change.
            AddHandler m_dtEnBer.RowChanging, AddressOf dtEnBerRowChanging

            txtEnBerId.Text = CStr(m_dslrooe.GetValue("SELECT isnull(max(EnBereichID), 0) + 1 FROM T_Energiebereich"))
            dtEnBerChanged = False

            m_dslrooe.CloseConnection()
        Catch ex As Exception
            m_dslrooe.CloseConnection()
            MsgBox("Fehler beim Laden der Energiebereiche!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Energiebereich...")
        End Try
    End Sub

    Private Sub dtEnBerRowChanging(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        dtEnBerChanged = True
    End Sub

    ''' <summary>
    ''' Only Modified rows are written. If a statement fails partway, AcceptChanges is skipped, so
    ''' the rows stay Modified and are written again on the next save.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdSave.Click
        Try
            m_dslrooe.OpenConnection()
            For Each dr As DataRow In m_dtEnBer.Rows
                If dr.RowState = DataRowState.Modified Then
                    Dim cmdUpdate As Common.DbCommand = m_dslrooe.Connection.CreateCommand
                    cmdUpdate.CommandText = "UPDATE T_Energiebereich SET EnBereichBez=@bez WHERE EnBereichID=@enid"
                    cmdUpdate.Parameters.Add(m_dslrooe.GetNewParameter("bez", dr.Item("EnBereichBez").ToString.Trim))
                    cmdUpdate.Parameters.Add(m_dslrooe.GetNewParameter("enid", dr.Item("EnBereichID")))
                    cmdUpdate.ExecuteNonQuery()
                    cmdUpdate.Dispose()
                End If
            Next
            m_dtEnBer.AcceptChanges()

            ' This must follow AcceptChanges, because committing rows raises RowChanging, which
            ' sets the flag back to True.
            dtEnBerChanged = False

            m_dslrooe.CloseConnection()
        Catch ex As Exception
            m_dslrooe.CloseConnection()
            MsgBox("Fehler beim Speichern der Änderungen!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler...")
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        m_dtEnBer.RejectChanges()
        ' Clearing and resetting DataSource makes the grid rebuild from the restored table.
        dgEnBer.DataSource = Nothing
        dgEnBer.DataSource = m_dtEnBer
        ' This must follow RejectChanges, which raises RowChanging as well.
        dtEnBerChanged = False
    End Sub

    ''' <summary>
    ''' Creates the area unless its ID or its name is already taken.
    ''' </summary>
    Private Sub cmdAddEnBer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddEnBer.Click
        Dim newId As Integer
        If Not Integer.TryParse(txtEnBerId.Text.Trim, newId) OrElse newId < 0 Then
            MsgBox("Bitte geben Sie als ID eine ganze Zahl ein!", MsgBoxStyle.Exclamation, "Energiebereich anlegen...")
            Exit Sub
        End If
        Dim created As Boolean = False
        Try
            m_dslrooe.OpenConnection()
            Dim cmd As Common.DbCommand = m_dslrooe.Connection.CreateCommand
            cmd.CommandText = "SELECT EnBereichID FROM T_Energiebereich WHERE EnBereichID=@enid OR EnBereichBez=@bez"
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("enid", newId))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("bez", txtEnBer.Text.Trim))
            If cmd.ExecuteScalar Is Nothing Then
                cmd.Parameters.Clear()
                cmd.CommandText = "INSERT INTO T_Energiebereich (EnBereichID, EnBereichBez) VALUES (@enid, @bez)"
                cmd.Parameters.Add(m_dslrooe.GetNewParameter("enid", newId))
                cmd.Parameters.Add(m_dslrooe.GetNewParameter("bez", txtEnBer.Text.Trim))
                cmd.ExecuteNonQuery()
                created = True
            Else
                MsgBox("Achtung, ein Energiebereich mit dieser ID oder Bezeichnung ist bereits vorhanden!", MsgBoxStyle.Exclamation, "Energiebereich anlegen...")
            End If
            cmd.Dispose()
            m_dslrooe.CloseConnection()
        Catch ex As Exception
            m_dslrooe.CloseConnection()
            MsgBox("Fehler beim Anlegen des Energiebereichs!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Energiebereich anlegen...")
        End Try
        If created Then
            txtEnBer.Text = String.Empty
            FillEnBereich()
            MsgBox("Energiebereich erfolgreich angelegt!", MsgBoxStyle.Information, "Energiebereich anlegen...")
        End If
    End Sub

    Private Sub txtEnBer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEnBer.TextChanged, txtEnBerId.TextChanged
        cmdAddEnBer.Enabled = Not m_dtEnBerChanged And txtEnBer.Text.Trim.Length > 0 And txtEnBerId.Text.Trim.Length > 0
    End Sub

    ''' <summary>
    ''' Yes saves and leaves the dialog open, so the next click closes; Cancel keeps everything as
    ''' it is, and No closes without saving.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        If m_dtEnBerChanged Then
            Select Case MsgBox("Die Daten eines oder mehrerer Energiebereiche wurden verändert!" & vbNewLine & "Wollen Sie die Daten speichern?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "Schliessen?")
                Case MsgBoxResult.Yes
                    cmdSave_Click(Me, Nothing)
                Case MsgBoxResult.No
                    Me.ParentForm.Close()
            End Select
        Else
            Me.ParentForm.Close()
        End If
    End Sub

    Private Sub dgEnBer_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgEnBer.DataError
        MsgBox(e.Exception.Message, MsgBoxStyle.Exclamation, "Energiebereich...")
        e.ThrowException = False
    End Sub

End Class
