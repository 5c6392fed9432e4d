' Lists the document records stored for one RKV and RKVID pair, lets the user assign a category
' and word to the selected document, and opens a document's file on double-click. The constructor
' only stores the keys, the edit flag and the shared data source. Load fills the list and the
' category combo, and choosing a category reloads the word combo. The attach button writes
' T_DOC_EXT and ixDoc. Each handler opens the data source connection itself and closes it both on
' success and in its Catch block.
Imports TORTERIO.XMLStructure
Imports System.IO
Public Class FDocixfms
    'Variables
    Private m_RKV, m_LiegId, m_ObjID As String
    ''' <summary>
    ''' Matched against ixDoc.RKVID when loading, while m_LiegId and m_ObjID, joined with "-",
    ''' become RKV_ID when a T_DOC_EXT row is inserted.
    ''' </summary>
    Private m_LiegTabId As Integer
    Private m_AllowEdit As Boolean

    Private m_dsixfms As TORTERIODataSource


    'Constructor
    Sub New(ByVal rkv As String, ByVal liegid As String, ByVal objid As String, ByVal liegtabid As Integer, ByVal AllowEdit As Boolean, ByVal dsixfms As TORTERIODataSource)
        MyBase.New()
        InitializeComponent()

        m_RKV = rkv
        m_LiegId = liegid
        m_ObjID = objid
        m_LiegTabId = liegtabid
        m_dsixfms = dsixfms
        m_AllowEdit = AllowEdit
    End Sub

    Private Sub FDocixfms_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable
        Dim itm As ListViewItem
        Try
            m_dsixfms.OpenConnection()
            ' Single quotes in m_RKV are doubled so the value stays one SQL string literal, e.g.
            ' O'Neil becomes O''Neil; rows come back sorted by NAME.
            dt = m_dsixfms.RunQuery("SELECT * FROM ixDoc WHERE RKV='" & Replace(m_RKV, "'", "''") & "' AND RKVID='" & m_LiegTabId & "' ORDER BY NAME")

            For Each dr As DataRow In dt.Rows
                itm = lstixDocs.Items.Add(dr.Item("Name"))
                itm.SubItems.Add(dr.Item("Label"))
                itm.SubItems.Add(dr.Item("Categories"))
                itm.SubItems.Add(dr.Item("Words"))
                ' The ixDoc ID kept in Tag is the key that attaching and double-clicking later use
                ' for T_DOC_EXT.DocID and ixDoc.ID.
                itm.Tag = dr.Item("ID")
            Next
            cmbCat.ValueMember = "CategoryID"
            cmbCat.DisplayMember = "Category"
            ' Binding the data source after setting the members can raise SelectedValueChanged,
            ' which loads the word list for the first category.
            cmbCat.DataSource = m_dsixfms.RunQuery("SELECT * FROM T_DOC_CAT")
            m_dsixfms.CloseConnection()
        Catch ex As Exception
            m_dsixfms.CloseConnection()
            MsgBox("Fehler beim Laden der Dokumente!", MsgBoxStyle.Critical, "ixFMS Dokumente...")
        End Try
        Me.BackColor = Color.White
        ' Only lstixDocs_SelectedIndexChanged enables the panel, and only when a row is selected,
        ' so cmdAttach can read SelectedItems(0).
        panAttach.Enabled = False
        If Not m_AllowEdit Then
            panAttach.Visible = False
            lblAttach.Visible = False
            Panel10.Visible = False
            ' Stretches the list into the space of the hidden panels, leaving 75 pixels below it.
            lstixDocs.Height = Me.Height - lstixDocs.Location.Y - 75
        End If
    End Sub

    Private Sub cmbCat_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCat.SelectedValueChanged
        Try
            ' SelectedValue is Nothing while the combo has no rows; otherwise it is placed
            ' unquoted as a numeric CategoryID.
            If cmbCat.SelectedValue IsNot Nothing Then
                m_dsixfms.OpenConnection()
                cmbWord.ValueMember = "WID"
                cmbWord.DisplayMember = "Word"
                cmbWord.DataSource = m_dsixfms.RunQuery("SELECT * FROM T_DOC_WORDTOCAT WHERE CategoryID=" & cmbCat.SelectedValue)
                m_dsixfms.CloseConnection()
            End If
        Catch ex As Exception
            m_dsixfms.CloseConnection()
            ' Clearing the word list keeps a word from the previous category from being attached.
            cmbWord.DataSource = Nothing
            MsgBox("Fehler beim Laden der Unterkategorien!", MsgBoxStyle.Critical, "ixFMS Zuweisung...")
        End Try

    End Sub

    Private Sub lstixDocs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstixDocs.SelectedIndexChanged
        ' Without edit rights the panel stays disabled whatever is selected.
        If m_AllowEdit Then
            If lstixDocs.SelectedItems.Count > 0 Then
                panAttach.Enabled = True
            Else
                panAttach.Enabled = False
            End If
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAttach.Click
        Dim cmd As IDbCommand = Nothing
        Try
            ' An empty description shows the error icon and stops before any database work; a
            ' filled one clears an earlier error.
            If txtDesc.Text.Length > 0 Then
                errPro.SetError(txtDesc, String.Empty)
            Else
                errPro.SetIconAlignment(txtDesc, ErrorIconAlignment.BottomRight)
                errPro.SetError(txtDesc, "Bezeichnung muss ausgefüllt werden!")
                Exit Sub
            End If

            m_dsixfms.OpenConnection()
            Dim item As ListViewItem = lstixDocs.SelectedItems.Item(0)
            cmd = m_dsixfms.Connection.CreateCommand
            cmd.CommandText = "SELECT DocID FROM T_DOC_EXT WHERE DocID=" & item.Tag

            ' ExecuteScalar returns Nothing when no row matches, so an existing extension row is
            ' updated and otherwise one is inserted, keeping one T_DOC_EXT row per DocID.
            If cmd.ExecuteScalar IsNot Nothing Then
                cmd.CommandText = "UPDATE T_DOC_EXT Set CategoryID=" & cmbCat.SelectedValue & ", WID=" & cmbWord.SelectedValue & ", Bezeichnung='" & Replace(txtDesc.Text, "'", "''") & "' WHERE DocID=" & item.Tag
            Else
                ' RKV_ID combines both keys, e.g. liegid 12 and objid 7 give '12-7'.
                cmd.CommandText = "INSERT INTO T_DOC_EXT (CategoryID,WID,RKV_ID,DocID,Bezeichnung) VALUES (" & cmbCat.SelectedValue & "," & cmbWord.SelectedValue & ",'" & Replace(m_LiegId, "'", "''") & "-" & Replace(m_ObjID, "'", "''") & "'," & item.Tag & ",'" & Replace(txtDesc.Text, "'", "''") & "')"
            End If

            cmd.ExecuteNonQuery()

            cmd.CommandText = "SELECT Value from ixconfig where name='PATH_ixDMS'"
            Dim ixDMS As String = cmd.ExecuteScalar()
            ' Path takes the configured PATH_ixDMS value, while Categories and Words take the
            ' shown combo texts, matching list columns 2 and 3 updated next.
            cmd.CommandText = "UPDATE ixDoc set Path='" & Replace(ixDMS, "'", "''") & "', Categories='" & Replace(cmbCat.Text, "'", "''") & "', Words='" & Replace(cmbWord.Text, "'", "''") & "' WHERE ID=" & item.Tag
            cmd.ExecuteNonQuery()
            item.SubItems.Item(2).Text = cmbCat.Text
            item.SubItems.Item(3).Text = cmbWord.Text

            cmd.Dispose()
            m_dsixfms.CloseConnection()
            MsgBox("Dokument erfolgreich zugewiesen!", MsgBoxStyle.Information, "ixFMS Zuweisung...")
        Catch ex As Exception
            If cmd IsNot Nothing Then cmd.Dispose()
            m_dsixfms.CloseConnection()
            MsgBox("Fehler beim Zuweisen des Dokuments!", MsgBoxStyle.Critical, "ixFMS Zuweisung...")
        End Try

    End Sub

    Private Sub lstixDocs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstixDocs.DoubleClick
        If lstixDocs.SelectedItems.Count > 0 Then
            Try
                m_dsixfms.OpenConnection()
                Dim cmd As IDbCommand = m_dsixfms.Connection.CreateCommand
                cmd.CommandText = "SELECT Value from ixconfig where name='PATH_ixDMS'"
                Dim ixDMS As String = cmd.ExecuteScalar()
                Dim dt As DataTable = m_dsixfms.RunQuery("SELECT name,ext FROM ixDoc where id=" & lstixDocs.SelectedItems(0).Tag)
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    ' Builds folder\name.ext, e.g. folder Docs, name Plan and ext pdf give
                    ' Docs\Plan.pdf.
                    ixDMS = ixDMS & "\" & dt.Rows(0).Item(0) & "." & dt.Rows(0).Item(1)
                End If
                dt.Dispose()
                cmd.Dispose()
                m_dsixfms.CloseConnection()
                ' If no ixDoc row was found, ixDMS is still just the folder, and File.Exists is
                ' false for a directory, so the not-found message is shown.
                If File.Exists(ixDMS) Then
                    ' Process.Start opens the file with the application the shell associates with
                    ' its extension.
                    Process.Start(ixDMS)
                Else
                    MsgBox("Dokument wurde nicht gefunden!", MsgBoxStyle.Critical, "Dokument nicht gefunden...")
                End If
            Catch ex As Exception
                m_dsixfms.CloseConnection()
                MsgBox("Fehler beim Öffnen des Dokuments!" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ixFMS Dokumente...")
            End Try
        End If
    End Sub
End Class
