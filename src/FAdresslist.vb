''' <summary>
''' Shows the addresses of a database table and copies a chosen row into text boxes supplied by the
''' caller. On load, the table name is read from a property, the table's existence is checked, an
''' image column is put first and the grid is bound to a query on that table. If the caller's
''' address id box already holds a value, the matching row is selected and scrolled into view.
''' Clicking the image cell of a row writes that row's fields into each caller box that is not
''' Nothing.
''' </summary>
Public Class FAdresslist
    Private m_ds As TORTERIO.XMLStructure.TORTERIODataSource
    Private m_tbOrt As System.Windows.Forms.TextBox
    Private m_tbPlz As System.Windows.Forms.TextBox
    Private m_tbStrasse As System.Windows.Forms.TextBox
    Private m_tbHausNr As System.Windows.Forms.TextBox
    Private m_tbAdressId As System.Windows.Forms.TextBox
    Private m_tbXKoor As System.Windows.Forms.TextBox
    Private m_tbYKoor As System.Windows.Forms.TextBox
    Private m_table As String

    ''' <summary>
    ''' Any of the text boxes may be Nothing; the click handler then skips that field.
    ''' </summary>
    Public Sub New(ByVal ds As TORTERIO.XMLStructure.TORTERIODataSource, ByVal ort As System.Windows.Forms.TextBox, ByVal plz As System.Windows.Forms.TextBox, ByVal strasse As System.Windows.Forms.TextBox, ByVal hausNr As System.Windows.Forms.TextBox, ByVal adressId As System.Windows.Forms.TextBox, ByVal xKoor As System.Windows.Forms.TextBox, ByVal yKoor As System.Windows.Forms.TextBox)
        InitializeComponent()
        m_ds = ds
        m_tbOrt = ort
        m_tbPlz = plz
        m_tbStrasse = strasse
        m_tbHausNr = hausNr
        m_tbAdressId = adressId
        m_tbXKoor = xKoor
        m_tbYKoor = yKoor
    End Sub

    Private Sub FAdresslist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadData()
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FAdresslist), "Fehler beim Laden!" & vbCrLf & ex.Message, ex)
        End Try
    End Sub

    Private Sub LoadData()
        Try
            ' A blank or whitespace value skips everything below, leaving the grid empty without a
            ' message.
            m_table = TORTERIO.PropertyService.Get("ELDATIAView.Liegenschaftsmanagement.AddressListTableName", String.Empty)
            If Not String.IsNullOrWhiteSpace(m_table) Then
                ' Object_ID yields NULL when no such object exists. Single quotes are doubled so
                ' that the name stays inside the string literal.
                Dim exist = m_ds.RunQuery("select Object_ID(N'" & m_table.Replace("'", "''") & "')")
                If IsDBNull(exist.Rows(0).Item(0)) Then
                    MessageBox.Show(String.Format("Die Tabelle {0} existiert nicht", m_table))
                    Exit Sub
                End If
                Dim addColumn = New DataGridViewImageColumn()
                addColumn.Name = "zuweisen"
                addColumn.Image = My.Resources.add
                addColumn.Width = 65
                ' The column is added at index 0 before binding so it stays first. The click
                ' handler finds it by the name "zuweisen".
                dgAdressenliste.Columns.Insert(0, addColumn)

                ' The computed ID column has the same "SKZ / HAUSNUMMER" form that the click
                ' handler writes into the address id box. For example, SKZ "12" and HAUSNUMMER "5"
                ' give "12 / 5", so a previous choice is found again on reopening.
                dgAdressenliste.DataSource = m_ds.RunQuery("SELECT [SKZ] + ' / ' + [HAUSNUMMER] [ID],[OKZ],[ORTNAM],[ADRCD],[PLZ],[SKZ],[STRASSE],[HAUSNUMMER],[RW_ADRESSE],[HW_ADRESSE],[OBJNR],[SUBCD] FROM " & m_table)

                If m_tbAdressId IsNot Nothing AndAlso Not String.IsNullOrEmpty(m_tbAdressId.Text) Then
                    For Each row As DataGridViewRow In dgAdressenliste.Rows
                        ' The match ignores case by lowercasing both sides, and only the first
                        ' matching row is selected.
                        If row.Cells("ID").Value.ToString().ToLower() = m_tbAdressId.Text.ToLower() Then
                            dgAdressenliste.ClearSelection()
                            row.Selected = True
                            dgAdressenliste.FirstDisplayedScrollingRowIndex = row.Index
                            Exit For
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FAdresslist), "Fehler beim Laden der Daten!" & vbCrLf & ex.Message, ex)
        End Try
    End Sub

    Private Sub dgAdressenliste_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgAdressenliste.CellClick
        Try
            ' A RowIndex of -1 is the header row. Clicks in any column other than the image column
            ' do nothing.
            If (e.ColumnIndex = dgAdressenliste.Columns("zuweisen").Index AndAlso e.RowIndex >= 0) Then
                Dim row = CType(dgAdressenliste.Rows(e.RowIndex).DataBoundItem, DataRowView)

                Dim hausNrSkz = String.Empty
                ' The address id is built only when both parts are non-empty. Otherwise the id box
                ' is set to an empty string.
                If (row("HAUSNUMMER").ToString() <> String.Empty AndAlso row("SKZ").ToString() <> String.Empty) Then
                    hausNrSkz = row("SKZ").ToString() & " / " & row("HAUSNUMMER").ToString()
                End If

                If m_tbOrt IsNot Nothing Then
                    m_tbOrt.Text = row("ORTNAM").ToString()
                End If

                If m_tbPlz IsNot Nothing Then
                    m_tbPlz.Text = row("PLZ").ToString()
                End If

                If m_tbStrasse IsNot Nothing Then
                    m_tbStrasse.Text = row("STRASSE").ToString()
                End If

                If m_tbHausNr IsNot Nothing Then
                    m_tbHausNr.Text = row("HAUSNUMMER").ToString()
                End If

                If m_tbAdressId IsNot Nothing Then
                    m_tbAdressId.Text = hausNrSkz
                End If

                ' RW_ADRESSE goes to the X box and HW_ADRESSE to the Y box.
                If m_tbXKoor IsNot Nothing Then
                    m_tbXKoor.Text = row("RW_ADRESSE").ToString()
                End If

                If m_tbYKoor IsNot Nothing Then
                    m_tbYKoor.Text = row("HW_ADRESSE").ToString()
                End If
            End If

        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FAdresslist), "Fehler beim Selektieren einer Adresse. " & vbCrLf & ex.Message, ex)
        End Try
    End Sub
End Class
