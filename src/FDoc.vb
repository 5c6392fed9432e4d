' Shows, opens, edits and deletes the document records linked to one category, one WID and one
' RKV_ID prefix, using the shared TORTERIODataSource for every database call. Loading fills the
' grid from T_DOC_EXT joined to ixDoc; the embedded ucDocAdd control replaces the grid while a
' document is added and triggers a reload when it closes without cancelling. Closing the form
' first writes back edited grid rows and stays open if any row fails. Deleting removes both the
' link row and the ixDoc row in one transaction before dropping the grid row.
Imports TORTERIO.XMLStructure
Imports System.Data.SqlClient
Imports System.ComponentModel

Imports TORTERIO.Localization.GlobalResources

Public Class FDoc
    Private m_CatID As Integer
    Private m_WID As Integer
    ''' <summary>
    ''' Matched against only the first six characters of the stored RKV_ID when loading, but never
    ''' used when deleting.
    ''' </summary>
    Private m_RKV_ID As String
    Private m_dsixfms As TORTERIODataSource
    ''' <summary>
    ''' Non-Nothing only while the add control is on screen; DocAddClosed disposes it and resets it.
    ''' </summary>
    Private m_ucDocAdd As ucDocAdd
    ''' <summary>
    ''' Set by SaveChangedDocDates and read right after by cmdClose_Click to decide whether the form
    ''' may close.
    ''' </summary>
    Private m_SaveFailed As Boolean

    Sub New(ByVal dsixfms As TORTERIODataSource, ByVal CatId As Integer, ByVal WID As Integer, ByVal RKV_Id As String)
        InitializeComponent()
        Me.m_dsixfms = dsixfms
        Me.m_CatID = CatId
        Me.m_WID = WID
        Me.m_RKV_ID = RKV_Id
        ' With generation off, the grid shows only its designer columns, so the column names used
        ' in the click handler must match the bound field names.
        Me.dgDoc.AutoGenerateColumns = False
    End Sub


#Region "Load Events"

    Private Sub FDoc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillDocList()
    End Sub

    ''' <summary>
    ''' Any error is reported, and the grid then keeps its previous data source.
    ''' </summary>
    Private Sub FillDocList()
        If m_dsixfms IsNot Nothing Then
            ' Starts as Closed so that a missing connection is treated as closed and is opened
            ' here and closed again at the end.
            Dim TMPConnState As ConnectionState = ConnectionState.Closed
            If m_dsixfms.Connection IsNot Nothing Then TMPConnState = m_dsixfms.Connection.State
            If TMPConnState <> ConnectionState.Open Then m_dsixfms.OpenConnection()

            Try
                Dim dsDocs As New DataSet
                Dim dbCommand As IDbCommand = m_dsixfms.Connection.CreateCommand
                Dim da As Common.DbDataAdapter = m_dsixfms.GetDataAdapter(dbCommand)
                ' The filter compares the left six characters of RKV_ID, so a stored value
                ' "ABC123XYZ" matches a parameter "ABC123".
                dbCommand.CommandText = "SELECT T_DOC_EXT.CategoryId,T_DOC_EXT.WID,T_DOC_EXT.DocId,T_DOC_EXT.AZ,T_DOC_EXT.Bezeichnung," & _
                                  " T_DOC_EXT.Datum_Vertrag, T_DOC_EXT.Datum_Beginn, T_DOC_EXT.Datum_Ende, T_DOC_EXT.Datum_Erinnerung," & _
                                  " ixDoc.Name, ixDoc.Path, ixDoc.Ext, ixDoc.Tooltip" & _
                                  " FROM T_DOC_EXT INNER JOIN ixDoc ON T_DOC_EXT.DocID = ixDoc.ID" & _
                                  " WHERE left(T_DOC_EXT.RKV_ID,6)=@rkvid AND T_DOC_EXT.CategoryId=@catid AND T_DOC_EXT.WID=@wid; "
                dbCommand.Parameters.Add(m_dsixfms.GetNewParameter("rkvid", m_RKV_ID))
                dbCommand.Parameters.Add(m_dsixfms.GetNewParameter("catid", m_CatID))
                dbCommand.Parameters.Add(m_dsixfms.GetNewParameter("wid", m_WID))
                da.Fill(dsDocs)
                ' Replacing the DataSource discards any unsaved edits in the previous table, so
                ' callers reload only after saving or after an add.
                If dsDocs.Tables.Count > 0 Then
                    Me.dgDoc.DataSource = dsDocs.Tables(0)
                End If
                dbCommand.Dispose()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Dokumente laden...")
            End Try
            ' Closes only a connection this method opened itself; a connection that was already
            ' open stays open for its owner.
            If TMPConnState = ConnectionState.Closed Then m_dsixfms.CloseConnection()
        End If
    End Sub

#End Region


#Region "Add, Save, Delete"

    Private Sub lnkAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAdd.LinkClicked
        'hide grid
        panDoc.Visible = False

        ' The add control gets the same keys as this form, so new documents fall under the same
        ' filter that FillDocList reloads.
        m_ucDocAdd = New ucDocAdd(m_dsixfms, m_CatID, m_WID, Me.m_RKV_ID)
        Me.Controls.Add(m_ucDocAdd)
        m_ucDocAdd.Dock = DockStyle.Fill
        ' The handler runs once the user leaves the add control, whether it was saved or
        ' cancelled.
        AddHandler m_ucDocAdd.DocAddingClosed, AddressOf DocAddClosed
    End Sub

    Private Sub SaveChangedDocDates()
        If m_dsixfms IsNot Nothing Then
            ' Reset on every call so a failure from an earlier attempt does not block a later
            ' successful close.
            m_SaveFailed = False
            m_dsixfms.OpenConnection()
            ' Each row is sent as its own UPDATE; a failing row shows a message and the loop goes
            ' on with the remaining rows.
            For Each gridrow As DataGridViewRow In Me.dgDoc.Rows
                If gridrow.DataBoundItem.GetType Is GetType(DataRowView) Then

                    Dim rowView As DataRowView = gridrow.DataBoundItem
                    ' Rows whose state is Unchanged were not edited in the grid and are skipped.
                    If (rowView.Row.RowState = DataRowState.Modified) Or (rowView.Row.RowState = DataRowState.Added) Then
                        Dim SQLcommand As IDbCommand = m_dsixfms.Connection.CreateCommand
                        Dim dr As DataRow = rowView.Row
                        Using SQLcommand
                            Try
                                ' Keyed on docid alone, so every T_DOC_EXT row with that document
                                ' id gets the same values, whatever its category or WID.
                                SQLcommand.CommandText = "UPDATE T_DOC_EXT SET Bezeichnung=@bez,AZ=@az,Datum_Vertrag=@DatVertrag, Datum_Beginn=@DatBeginn, DATUM_Ende=@DatEnde," & _
                                                         "Datum_Erinnerung=@daterinner WHERE docid=@docid"
                                SQLcommand.Parameters.Add(m_dsixfms.GetNewParameter("bez", dr("bezeichnung").ToString))
                                SQLcommand.Parameters.Add(m_dsixfms.GetNewParameter("az", dr("az").ToString))
                                SQLcommand.Parameters.Add(m_dsixfms.GetNewParameter("datvertrag", dr("datum_vertrag")))
                                SQLcommand.Parameters.Add(m_dsixfms.GetNewParameter("DatBeginn", dr("Datum_Beginn")))
                                SQLcommand.Parameters.Add(m_dsixfms.GetNewParameter("DatEnde", dr("DATUM_Ende")))
                                SQLcommand.Parameters.Add(m_dsixfms.GetNewParameter("daterinner", dr("Datum_Erinnerung")))
                                SQLcommand.Parameters.Add(m_dsixfms.GetNewParameter("docid", dr("docid").ToString))
                                SQLcommand.ExecuteNonQuery()
                            Catch ex As Exception
                                m_SaveFailed = True
                                MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Dokumente speichern...")
                            End Try
                        End Using
                    End If
                End If
            Next
            ' Closed unconditionally, unlike FillDocList, which keeps an already-open connection
            ' open.
            m_dsixfms.CloseConnection()
        End If

    End Sub


#End Region

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) _
    Handles cmdClose.Click
        SaveChangedDocDates()
        ' A failed row keeps the form open so the user can correct the value and press close
        ' again; the edits remain in the grid because nothing reloaded it.
        If Not m_SaveFailed Then Me.Close()
    End Sub

    Private Sub DocAddClosed(ByVal sender As Object, ByVal e As CancelEventArgs)
        ' Cancel True means nothing was added, so the current grid and its unsaved edits are kept.
        If e.Cancel = False Then
            FillDocList()
        End If
        m_ucDocAdd.Dispose()
        m_ucDocAdd = Nothing
        ' Shown again in every case, because lnkAdd_LinkClicked hid it before showing the add
        ' control.
        panDoc.Visible = True
    End Sub

    Private Sub dgDoc_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDoc.CellContentClick
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            Select Case dgDoc.Columns(e.ColumnIndex).Name
                Case colOpen.Name
                    Dim dgvrow As DataGridViewRow = dgDoc.Rows(e.RowIndex)
                    ' Builds the full path from three grid cells, e.g. Path "C:\Docs", Name
                    ' "offer", Ext "pdf" gives "C:\Docs\offer.pdf".
                    Dim filepath As String = dgvrow.Cells(colPath.Name).Value & "\" & _
                                             dgvrow.Cells(colName.Name).Value & "." & _
                                             dgvrow.Cells(colExt.Name).Value
                    If System.IO.File.Exists(filepath) Then
                        Dim myProcess As New Process()
                        ' Starting the bare file path lets the system pick the program associated
                        ' with the extension.
                        myProcess.StartInfo = New ProcessStartInfo(filepath)
                        myProcess.Start()
                    Else
                        MsgBox("Dokument wurde nicht gefunden!" & vbCrLf & filepath, MsgBoxStyle.Exclamation + _
                         MsgBoxStyle.OkOnly, "Dokument öffnen...")
                    End If
                Case colDel.Name
                    If m_dsixfms IsNot Nothing Then
                        m_dsixfms.OpenConnection()
                        ' Declared outside the Try so that the Catch block can roll back whichever
                        ' statement failed.
                        Dim tx As Common.DbTransaction = Nothing
                        Try
                            tx = m_dsixfms.Connection.BeginTransaction()
                            Dim SQLcommand As Common.DbCommand
                            SQLcommand = m_dsixfms.Connection.CreateCommand
                            SQLcommand.Transaction = tx
                            ' The link row in T_DOC_EXT is removed first, restricted to this
                            ' form's category and WID, before the ixDoc row it joins to.
                            SQLcommand.CommandText = "DELETE FROM T_DOC_EXT WHERE CategoryId=@catid AND WID=@wid and Docid=@docid"
                            SQLcommand.Parameters.Add(m_dsixfms.GetNewParameter("catid", m_CatID))
                            SQLcommand.Parameters.Add(m_dsixfms.GetNewParameter("wid", m_WID))
                            SQLcommand.Parameters.Add(m_dsixfms.GetNewParameter("docid", dgDoc.Rows(e.RowIndex).Cells(colDocId.Name).Value))
                            SQLcommand.ExecuteNonQuery()
                            SQLcommand.Dispose()

                            SQLcommand = m_dsixfms.Connection.CreateCommand
                            SQLcommand.Transaction = tx
                            ' Both commands share the transaction, so the document and its link
                            ' are either both removed or both kept.
                            SQLcommand.CommandText = "DELETE FROM ixDoc WHERE ID=@docid"
                            SQLcommand.Parameters.Add(m_dsixfms.GetNewParameter("docid", dgDoc.Rows(e.RowIndex).Cells(colDocId.Name).Value))
                            SQLcommand.ExecuteNonQuery()
                            SQLcommand.Dispose()
                            tx.Commit()
                            ' The grid row is removed only after the commit, so it stays visible
                            ' if either delete fails.
                            dgDoc.Rows.RemoveAt(e.RowIndex) 'von dg entfernen
                        Catch ex As Exception
                            ' After a commit the transaction no longer has a connection, so this
                            ' check skips the rollback for errors raised after committing.
                            If tx IsNot Nothing AndAlso tx.Connection IsNot Nothing Then tx.Rollback()
                            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Dokument löschen...")
                        End Try
                        m_dsixfms.CloseConnection()

                    End If
            End Select
        End If
    End Sub

End Class
