' Form for maintaining the list of Bereich names shown in the dgBereiche grid, which is bound to a
' DataTable fetched through BezugDBLayer. On load it builds the grid columns before binding the
' data. Adding and deleting a Bereich write to the data source at once and then reload the table.
' Renames made in the grid are only held in m_dt until Speichern writes the modified rows. The
' save button's enabled state doubles as the flag for unsaved changes.
Imports TORTERIO
Imports TORTERIO.XMLStructure
Public Class EditBereich
    Private m_ds As TORTERIODataSource
    Private m_dt As DataTable

    Public Sub New(ByVal ds As TORTERIODataSource)

        ' Dieser Aufruf ist für den Designer.
        InitializeComponent()
        m_ds = ds
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Public Sub EditBereich_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoadStruktur()
        LoadDaten()
        ' Save starts disabled; only a cell edit turns it on, and adding or deleting leaves it as
        ' it was.
        cmdSave.Enabled = False
    End Sub

    Private Sub LoadStruktur()
        dgBereiche.AutoGenerateColumns = False
        dgBereiche.AllowUserToAddRows = False
        dgBereiche.AllowUserToOrderColumns = False
        BLL.FMCommon.AddTextboxColumnToDG(dgBereiche, "colBereich", "Bereich", "Bereich", 100, 250, DataGridViewAutoSizeColumnsMode.Fill, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
        BLL.FMCommon.AddDeleteColumnToDG(dgBereiche)
    End Sub

    Private Sub LoadDaten()
        ' If the fetch returns Nothing, both m_dt and the grid keep their previous table.
        Dim dt As DataTable = BezugDBLayer.GetAllBezugsgroessenBereiche(m_ds)
        If dt IsNot Nothing Then
            If m_dt IsNot Nothing Then
                For Each alt As DataRow In m_dt.Rows
                    If alt.RowState = DataRowState.Modified Then
                        For Each neu As DataRow In dt.Rows
                            ' A pending rename replaces the freshly fetched name of the row with
                            ' the same ID. Assigning the value marks an Unchanged row as Modified,
                            ' so Speichern still writes it. Renames whose ID no longer comes back
                            ' are dropped.
                            If CInt(neu("ID")) = CInt(alt("ID")) Then neu("Bereich") = alt("Bereich")
                        Next
                    End If
                Next
            End If
            m_dt = dt
            dgBereiche.DataSource = dt
        End If
    End Sub

    Private Sub dgBereiche_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgBereiche.CellValueChanged
        cmdSave.Enabled = True
    End Sub
    Private Sub btnAddBereich_Click(sender As Object, e As System.EventArgs) Handles cmdAddBereich.Click
        ' Only an empty box is rejected; text made of spaces passes and is stored as typed.
        If tbBereich.Text.ToString <> "" Then
            If BezugDBLayer.CheckIfBereichExists(m_ds, tbBereich.Text.ToString) Then
                MsgBox("Der Bereich existiert bereits!", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' Passes -1 where Speichern passes a row's real ID.
            BezugDBLayer.InsertUpdateBezuggroessenBereich(m_ds, -1, tbBereich.Text.ToString)
            tbBereich.Clear()
            ' Reloading replaces m_dt with a fresh table; renames not yet saved are carried over
            ' into it.
            LoadDaten()
        Else
            MsgBox("Das Feld Bereich darf nicht leer sein!", MsgBoxStyle.Information)
        End If
    End Sub
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        Speichern()
    End Sub
    Private Sub Speichern()
        Try
            For Each r As DataRow In m_dt.Rows
                If r.RowState = DataRowState.Modified Then
                    ' Rows are not accepted after writing, so they stay Modified and a later save
                    ' or reload treats them as pending again.
                    BezugDBLayer.InsertUpdateBezuggroessenBereich(m_ds, CInt(r("ID")), CStr(r("Bereich")))
                End If
            Next
            MsgBox("Speichern erfolgreich", MsgBoxStyle.Information)
            cmdSave.Enabled = False
        Catch ex As Exception
            ' On failure the button stays enabled, so the user can retry.
            LogHandler.ShowError(GetType(BLL.FBezugsgroessenAnzeige), "Fehler beim Speichern " & ex.Message, ex)
        End Try

    End Sub

    Private Sub cmdAbbrechen_Click(sender As System.Object, e As System.EventArgs) Handles cmdAbbrechen.Click
        ' An enabled save button means some cell was edited since the last successful save.
        If cmdSave.Enabled Then
            If MsgBox("Wollen Sie ohne zu Speichern schließen?", MsgBoxStyle.Information Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If

    End Sub

    Private Sub dgBereiche_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgBereiche.CellContentClick
        Try
            ' Clicks on header cells report index -1 and are ignored.
            If e.RowIndex <= -1 OrElse e.ColumnIndex <= -1 Then

            ElseIf dgBereiche.Columns(e.ColumnIndex).Name.ToLower = "coldelete" Then 'Löschen
                If MsgBox("Wollen Sie die Daten der Zeile wirklich löschen? ", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' The clicked grid row's own data row, whatever order the grid shows.
                    Dim bereichId As Integer = CInt(DirectCast(dgBereiche.Rows(e.RowIndex).DataBoundItem, DataRowView)("ID"))
                    ' A Bereich that still has Bezugsgroessen assigned is never deleted.
                    If BezugDBLayer.CheckIfBereichHasBezugsgroessen(m_ds, bereichId) Then
                        MsgBox("Der Bereich konnte nicht gelöscht werden da es zu jenem Zuweisungen gibt!", MsgBoxStyle.Information)
                        Return
                    Else
                        BezugDBLayer.DeleteBereich(m_ds, bereichId)
                        LoadDaten()
                    End If

                End If
            End If
        Catch ex As Exception
            MsgBox("Fehler beim Öffnen" & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class
