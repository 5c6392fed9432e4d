''' <summary>
''' Lets the user pick a file and enter a Bezeichnung and an AZ, then stores it as a document for
''' the category, WID and RKV_ID given to the constructor. cmdAdd checks the input and looks up the
''' category text and the word text. It then inserts an ixDoc row and, using the identity that
''' insert returns, a T_DOC_EXT row, both in one transaction. The host learns the outcome through
''' DocAddingClosed: Cancel is True when the user cancelled and False after a successful save.
''' </summary>
Public Class ucDocAdd

    ''' <summary>
    ''' These keys are fixed at construction; cmdAdd uses them both for its lookups and as columns
    ''' of the T_DOC_EXT row.
    ''' </summary>
    Dim m_CatID As Integer
    Dim m_WID As Integer
    Dim m_RKV_ID As String
    Dim m_dsixfms As TORTERIO.XMLStructure.TORTERIODataSource

    ''' <summary>
    ''' Raised on cancel and on successful save only; a failed save raises nothing, so the control
    ''' stays open for correction.
    ''' </summary>
    Public Event DocAddingClosed(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)


    Public Sub New(ByVal dsixfms As TORTERIO.XMLStructure.TORTERIODataSource, ByVal CatId As Integer, ByVal WID As Integer, ByVal RKV_Id As String)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        m_dsixfms = dsixfms
        m_CatID = CatId
        m_WID = WID
        m_RKV_ID = RKV_Id
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        errPro.SetError(txtDoc, String.Empty)
        errPro.SetError(txtAZ, String.Empty)

        ' Cancel=True tells the handler nothing was stored, as opposed to the Cancel=False raised
        ' after a commit.
        RaiseEvent DocAddingClosed(Me, New System.ComponentModel.CancelEventArgs(True))
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Dim mistake As Boolean = False
        Dim dmsadd As Boolean = False

        errPro.SetIconAlignment(txtDoc, ErrorIconAlignment.MiddleLeft)
        errPro.SetIconAlignment(txtAZ, ErrorIconAlignment.MiddleLeft)
        errPro.SetIconAlignment(txtBez, ErrorIconAlignment.MiddleLeft)

        ' An empty path and a path to a missing file are reported separately; the database is
        ' touched only if every check passes.
        If txtDoc.Text = String.Empty Then
            errPro.SetError(txtDoc, "Datei muss angegeben werden!")
            mistake = True
        ElseIf Not IO.File.Exists(txtDoc.Text) Then
            errPro.SetError(txtDoc, "Datei existiert nicht!")
            mistake = True
        Else
            errPro.SetError(txtDoc, String.Empty)
        End If

        If txtBez.Text = String.Empty Then
            errPro.SetError(txtBez, "Bezeichnung muss angegeben werden!")
            mistake = True
        Else
            errPro.SetError(txtBez, String.Empty)
        End If


        ' The connection state is remembered so that a connection this method opened is closed
        ' again afterwards, while one that was already open stays open.
        If Not mistake AndAlso Not m_dsixfms Is Nothing Then
            Dim iscon As ConnectionState = ConnectionState.Closed
            If Not m_dsixfms.Connection Is Nothing Then iscon = m_dsixfms.Connection.State
            If iscon <> ConnectionState.Open Then m_dsixfms.OpenConnection()

            Dim myCmd As Data.Common.DbCommand = Nothing
            Dim tx As Data.Common.DbTransaction = Nothing
            Try


                myCmd = m_dsixfms.Connection.CreateCommand
                tx = m_dsixfms.Connection.BeginTransaction()
                myCmd.Transaction = tx

                myCmd.CommandText = "SELECT Category FROM T_DOC_CAT WHERE CategoryId=" & CStr(m_CatID)
                Dim Category As String = CStr(myCmd.ExecuteScalar)

                myCmd.CommandText = "SELECT Word FROM T_DOC_WORDTOCAT WHERE CategoryId=" & CStr(m_CatID) & " AND WID=" & CStr(m_WID)
                Dim Word As String = CStr(myCmd.ExecuteScalar)

                Dim fInfo As New System.IO.FileInfo(txtDoc.Text)

                myCmd.CommandText = "INSERT INTO ixDoc (ObjId,RKV,RKVID,Name,Label,ToolTip,Path,Ext,Type,Words,Categories,UId,ContextId) VALUES (126,'RKV',@rkvid,@name,@label,@tooltip,@path,@ext,'A',@words,@categories,0,0); SELECT SCOPE_IDENTITY()"
                myCmd.Parameters.Add(m_dsixfms.GetNewParameter("rkvid", m_RKV_ID))
                ' For "C:\Docs\report.pdf", Name and Label become "report", Path becomes "C:\Docs"
                ' and ToolTip keeps the full path.
                myCmd.Parameters.Add(m_dsixfms.GetNewParameter("name", System.IO.Path.GetFileNameWithoutExtension(fInfo.Name)))
                myCmd.Parameters.Add(m_dsixfms.GetNewParameter("label", System.IO.Path.GetFileNameWithoutExtension(fInfo.Name)))
                myCmd.Parameters.Add(m_dsixfms.GetNewParameter("tooltip", fInfo.FullName))
                myCmd.Parameters.Add(m_dsixfms.GetNewParameter("path", fInfo.Directory.FullName))
                ' ".pdf" becomes "pdf", so the extension is stored without its dot.
                myCmd.Parameters.Add(m_dsixfms.GetNewParameter("ext", System.IO.Path.GetExtension(fInfo.Name).Replace(".", "")))
                myCmd.Parameters.Add(m_dsixfms.GetNewParameter("words", Word))
                myCmd.Parameters.Add(m_dsixfms.GetNewParameter("categories", Category))

                'get the new id for the document
                ' The id the insert itself generated links the extension row to it.
                Dim newId As Integer = CType(myCmd.ExecuteScalar(), Integer)
                ' A fresh command is used for the second insert because this one already carries
                ' parameters such as rkvid; the new command starts with none but must be bound to
                ' the same transaction.
                myCmd.Dispose()

                myCmd = m_dsixfms.Connection.CreateCommand
                myCmd.Transaction = tx

                myCmd.CommandText = "INSERT INTO T_DOC_EXT (CategoryId,WID,RKV_ID,DocId,Bezeichnung,AZ) VALUES (@catid,@wid,@rkvid,@docid,@bez,@az)"
                myCmd.Parameters.Add(m_dsixfms.GetNewParameter("catid", m_CatID))
                myCmd.Parameters.Add(m_dsixfms.GetNewParameter("wid", m_WID))
                myCmd.Parameters.Add(m_dsixfms.GetNewParameter("rkvid", m_RKV_ID))
                myCmd.Parameters.Add(m_dsixfms.GetNewParameter("docid", newId))
                myCmd.Parameters.Add(m_dsixfms.GetNewParameter("bez", txtBez.Text))
                myCmd.Parameters.Add(m_dsixfms.GetNewParameter("az", txtAZ.Text))

                myCmd.ExecuteNonQuery()
                tx.Commit()

                dmsadd = True

            Catch ex As Exception
                ' Rolling back removes the ixDoc row too, so a failure in the second insert leaves
                ' no document without its T_DOC_EXT row.
                If tx IsNot Nothing Then tx.Rollback()
                MessageBox.Show("Dokument konnte nicht gespeichert werden: " & ex.Message)
            Finally
                ' At this point myCmd refers to whichever command was created last, and the first
                ' command has already been disposed.
                If tx IsNot Nothing Then tx.Dispose()
                If myCmd IsNot Nothing Then myCmd.Dispose()
            End Try

            If iscon = ConnectionState.Closed Then m_dsixfms.CloseConnection()

        End If

        ' Only a committed save closes the control; after a validation or database error the
        ' entered values stay in place.
        If dmsadd Then
            RaiseEvent DocAddingClosed(Me, New System.ComponentModel.CancelEventArgs(False))
        End If
    End Sub

    Private Sub cmdDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDoc.Click
        Using fd As New OpenFileDialog
            fd.Filter = "Alle Dateien (*.*)|*.*"
            fd.Multiselect = False
            If fd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                txtDoc.Text = fd.FileName
            End If
        End Using
    End Sub
End Class
