' Stand-in for the vendor host's document form (TORTERIO.BLL.LROOE.FDoc): the documents of one
' category and keyword (T_DOC_EXT -> ixDoc) assigned to one key (RKV_ID "liegid" or "liegid-objid").
' A user with write right adds a file (copied to the document server folder, or kept in t_doc_bin when
' the server is not used or not reachable), edits description/file number/dates and removes documents.
Imports System.IO
Imports TORTERIO.PlugInLib
Imports TORTERIO.XMLStructure

Namespace TORTERIO.BLL.LROOE

    Partial Public Class FDoc

        Private ReadOnly m_ds As TORTERIODataSource
        Private ReadOnly m_catId As Integer
        Private ReadOnly m_wordId As Integer
        Private ReadOnly m_key As String
        Private ReadOnly m_allowWrite As Boolean
        Private m_table As DataTable
        Private ReadOnly dg As New DataGridView With {.Dock = DockStyle.Fill, .Name = "dgDoc", .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .AutoGenerateColumns = False, .RowHeadersVisible = False}
        Private ReadOnly lnkAdd As New LinkLabel With {.Text = "Hinzufügen...", .Dock = DockStyle.Top, .Name = "lnkAdd"}

        Public Property DocServerPath As String = ""
        Public Property DocServerVerifyPath As String = ""
        ''' <summary>Seconds a copy to the document server may take before the file is kept in the database instead.</summary>
        Public Property DocServerTimeOut As Integer = 120
        Public Property DocServerUse As Boolean
        Public Property ShowAddLink As Boolean
        Public Property ShowEntfernenColumn As Boolean
        ''' <summary>Also list the documents of the property's objects (RKV_ID "key-...").</summary>
        Public Property ShowAlleDokumenteZurLiegenschaft As Boolean
        ''' <summary>RKV_ID new documents are assigned to (the key when empty).</summary>
        Public Property DocAssignPrimaryKey As String = ""
        ''' <summary>What DocAssignPrimaryKey names (a TORTERIO.BLL.Documents.DocumentAssignType value).</summary>
        Public Property DocAssignType As Object
        ''' <summary>Documents can be added only to categories below this id (0: any).</summary>
        Public Property MaxCatId As Integer
        Public Property AllowChangeBezeichnung As Boolean
        Public Property AllowChangeAZ As Boolean

        Public Sub New(ds As TORTERIODataSource, pluginManager As PlugInManager, catId As Integer, wordId As Integer, key As String, allowWrite As Boolean)
            m_ds = ds
            m_catId = catId
            m_wordId = wordId
            m_key = key
            m_allowWrite = allowWrite
            ShowAddLink = allowWrite
            ShowEntfernenColumn = allowWrite
            AllowChangeBezeichnung = allowWrite
            AllowChangeAZ = allowWrite
            Text = "Dokumente"
            Size = New Size(900, 420)
            Dim cmdClose As New Button With {.Text = "Schließen", .Name = "cmdClose"}
            AddHandler cmdClose.Click, Sub(s, e) Close()
            Controls.Add(dg)
            Controls.Add(lnkAdd)
            Controls.Add(ButtonRow(cmdClose))
            AddHandler lnkAdd.LinkClicked, Sub(s, e) AddDocument()
            AddHandler dg.CellContentClick, AddressOf GridClick
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            Dim cat = m_ds.GetValue("SELECT Category FROM T_DOC_CAT WHERE CategoryId = @cat", m_ds.GetNewParameter("@cat", m_catId))
            Dim word = m_ds.GetValue("SELECT Word FROM T_DOC_WORDTOCAT WHERE CategoryId = @cat AND WID = @wid", m_ds.GetNewParameter("@cat", m_catId), m_ds.GetNewParameter("@wid", m_wordId))
            Text = "Dokumente - " & Convert.ToString(cat) & " / " & Convert.ToString(word) & " (" & m_key & ")"
            lnkAdd.Visible = ShowAddLink AndAlso m_allowWrite AndAlso (MaxCatId <= 0 OrElse m_catId < MaxCatId)
            AddColumn("Bezeichnung", "Bezeichnung", AllowChangeBezeichnung AndAlso m_allowWrite)
            AddColumn("AZ", "Aktenzeichen", AllowChangeAZ AndAlso m_allowWrite)
            AddColumn("Datum_Vertrag", "Datum Vertrag", m_allowWrite)
            AddColumn("Datum_Beginn", "Datum Beginn", m_allowWrite)
            AddColumn("Datum_Ende", "Datum Ende", m_allowWrite)
            AddColumn("Datum_Erinnerung", "Datum Erinnerung", m_allowWrite)
            AddColumn("Name", "Datei", False)
            AddColumn("RKV_ID", "RKV-ID", False)
            dg.Columns.Add(New DataGridViewButtonColumn With {.Name = "colOpen", .HeaderText = "", .Text = "Öffnen", .UseColumnTextForButtonValue = True})
            If ShowEntfernenColumn AndAlso m_allowWrite Then
                dg.Columns.Add(New DataGridViewButtonColumn With {.Name = "colDel", .HeaderText = "", .Text = "Entfernen", .UseColumnTextForButtonValue = True})
            End If
            FillList()
        End Sub

        Private Sub AddColumn(prop As String, header As String, editable As Boolean)
            dg.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "col" & prop, .DataPropertyName = prop, .HeaderText = header, .ReadOnly = Not editable})
        End Sub

        Private Sub FillList()
            m_table = m_ds.RunQuery("SELECT e.DocId, e.Bezeichnung, e.AZ, e.Datum_Vertrag, e.Datum_Beginn, e.Datum_Ende, e.Datum_Erinnerung, e.RKV_ID," &
                                    " d.Name, d.Path, d.Ext FROM T_DOC_EXT e INNER JOIN ixDoc d ON e.DocId = d.ID" &
                                    " WHERE e.CategoryId = @cat AND e.WID = @wid AND (e.RKV_ID = @key OR (@alle = 1 AND e.RKV_ID LIKE @muster))" &
                                    " ORDER BY e.RKV_ID, e.Bezeichnung",
                                    m_ds.GetNewParameter("@cat", m_catId), m_ds.GetNewParameter("@wid", m_wordId), m_ds.GetNewParameter("@key", m_key),
                                    m_ds.GetNewParameter("@alle", If(ShowAlleDokumenteZurLiegenschaft, 1, 0)), m_ds.GetNewParameter("@muster", m_key & "-%"))
            dg.DataSource = m_table
        End Sub

        Private Sub GridClick(sender As Object, e As DataGridViewCellEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim row = DirectCast(dg.Rows(e.RowIndex).DataBoundItem, DataRowView).Row
            Select Case dg.Columns(e.ColumnIndex).Name
                Case "colOpen" : OpenDocument(row)
                Case "colDel" : RemoveDocument(row)
            End Select
        End Sub

        Private Sub OpenDocument(row As DataRow)
            Try
                Dim file = Path.Combine(Convert.ToString(row("Path")), Convert.ToString(row("Name")) & "." & Convert.ToString(row("Ext")))
                If Not IO.File.Exists(file) Then
                    Dim data = m_ds.GetValue("SELECT content FROM t_doc_bin WHERE DocId = @id", m_ds.GetNewParameter("@id", row("DocId")))
                    If TypeOf data Is Byte() Then
                        file = Path.Combine(Path.GetTempPath(), Convert.ToString(row("Name")) & "." & Convert.ToString(row("Ext")))
                        IO.File.WriteAllBytes(file, DirectCast(data, Byte()))
                    Else
                        MsgBox("Dokument wurde nicht gefunden!" & vbCrLf & file, MsgBoxStyle.Exclamation, "Dokument öffnen...")
                        Return
                    End If
                End If
                Process.Start(New ProcessStartInfo(file) With {.UseShellExecute = True})
            Catch ex As Exception
                LogHandler.ShowError(GetType(FDoc), "Fehler beim Öffnen des Dokuments", ex)
            End Try
        End Sub

        Private Sub RemoveDocument(row As DataRow)
            Dim id = row("DocId")
            m_ds.ExcecuteNonQuery("DELETE FROM T_DOC_EXT WHERE CategoryId = @cat AND WID = @wid AND DocId = @id",
                                  m_ds.GetNewParameter("@cat", m_catId), m_ds.GetNewParameter("@wid", m_wordId), m_ds.GetNewParameter("@id", id))
            m_ds.ExcecuteNonQuery("DELETE FROM t_doc_bin WHERE DocId = @id", m_ds.GetNewParameter("@id", id))
            m_ds.ExcecuteNonQuery("DELETE FROM ixDoc WHERE ID = @id", m_ds.GetNewParameter("@id", id))
            row.Delete()
            row.AcceptChanges()
        End Sub

        Private Sub AddDocument()
            Using fd As New OpenFileDialog With {.Filter = "Alle Dateien (*.*)|*.*"}
                If fd.ShowDialog(Me) <> DialogResult.OK Then Return
                Using input As New FInput("Dokument hinzufügen", "Bezeichnung:") With {.NewValue = Path.GetFileNameWithoutExtension(fd.FileName)}
                    If input.ShowDialog(Me) <> DialogResult.OK Then Return
                    AddFile(fd.FileName, input.NewValue)
                End Using
            End Using
            FillList()
        End Sub

        ''' <summary>Stores the file as a document of this category and keyword.</summary>
        Friend Sub AddFile(file As String, bezeichnung As String)
            Dim rkvId = If(String.IsNullOrEmpty(DocAssignPrimaryKey), m_key, DocAssignPrimaryKey)
            Dim name = Path.GetFileNameWithoutExtension(file)
            Dim ext = Path.GetExtension(file).TrimStart("."c)
            Dim folder = CopyToDocServer(file, rkvId)
            Dim cat = Convert.ToString(m_ds.GetValue("SELECT Category FROM T_DOC_CAT WHERE CategoryId = @cat", m_ds.GetNewParameter("@cat", m_catId)))
            Dim word = Convert.ToString(m_ds.GetValue("SELECT Word FROM T_DOC_WORDTOCAT WHERE CategoryId = @cat AND WID = @wid", m_ds.GetNewParameter("@cat", m_catId), m_ds.GetNewParameter("@wid", m_wordId)))
            m_ds.OpenConnection()
            m_ds.BeginTransaction()
            Try
                m_ds.ExcecuteNonQuery("INSERT INTO ixDoc (ObjId, RKV, RKVID, Name, Label, ToolTip, Path, Ext, Type, Words, Categories, UId, ContextId)" &
                                      " VALUES (126, 'RKV', @rkvid, @name, @name, @tooltip, @path, @ext, 'A', @words, @cat, 0, 0)",
                                      m_ds.GetNewParameter("@rkvid", rkvId), m_ds.GetNewParameter("@name", name), m_ds.GetNewParameter("@tooltip", bezeichnung),
                                      m_ds.GetNewParameter("@path", If(folder, Path.GetDirectoryName(file))), m_ds.GetNewParameter("@ext", ext),
                                      m_ds.GetNewParameter("@words", word), m_ds.GetNewParameter("@cat", cat))
                Dim id = CInt(m_ds.GetValue("SELECT max(ID) FROM ixDoc"))
                m_ds.ExcecuteNonQuery("INSERT INTO T_DOC_EXT (CategoryId, WID, RKV_ID, DocId, Bezeichnung, AZ) VALUES (@cat, @wid, @rkvid, @id, @bez, '')",
                                      m_ds.GetNewParameter("@cat", m_catId), m_ds.GetNewParameter("@wid", m_wordId), m_ds.GetNewParameter("@rkvid", rkvId),
                                      m_ds.GetNewParameter("@id", id), m_ds.GetNewParameter("@bez", bezeichnung))
                If folder Is Nothing Then
                    m_ds.ExcecuteNonQuery("INSERT INTO t_doc_bin (DocId, content) VALUES (@id, @data)", m_ds.GetNewParameter("@id", id), m_ds.GetNewParameter("@data", IO.File.ReadAllBytes(file)))
                End If
                m_ds.CommitTransaction()
            Catch
                m_ds.RollbackTransaction()
                Throw
            Finally
                m_ds.CloseConnection()
            End Try
        End Sub

        ''' <summary>The server folder the file was copied to, or Nothing when the server is not used or the copy failed in time.</summary>
        Private Function CopyToDocServer(file As String, rkvId As String) As String
            If Not DocServerUse OrElse String.IsNullOrEmpty(DocServerPath) OrElse Not Directory.Exists(DocServerPath) Then Return Nothing
            Dim folder = Path.Combine(DocServerPath, rkvId)
            Dim target = Path.Combine(folder, Path.GetFileName(file))
            Dim copy = Threading.Tasks.Task.Run(Sub()
                                                     Directory.CreateDirectory(folder)
                                                     IO.File.Copy(file, target, False)
                                                 End Sub)
            Try
                If copy.Wait(TimeSpan.FromSeconds(Math.Max(1, DocServerTimeOut))) AndAlso New FileInfo(target).Length = New FileInfo(file).Length Then Return folder
            Catch ex As Exception
                LogHandler.LogError(GetType(FDoc), "Kopie auf den Dokumentenserver fehlgeschlagen", ex)
            End Try
            Return Nothing
        End Function

        Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
            CommitEdits(dg)
            If m_table IsNot Nothing Then
                For Each r As DataRow In m_table.Rows
                    If r.RowState <> DataRowState.Modified Then Continue For
                    m_ds.ExcecuteNonQuery("UPDATE T_DOC_EXT SET Bezeichnung = @bez, AZ = @az, Datum_Vertrag = @dv, Datum_Beginn = @db, Datum_Ende = @de, Datum_Erinnerung = @der WHERE DocId = @id",
                                          m_ds.GetNewParameter("@bez", r("Bezeichnung")), m_ds.GetNewParameter("@az", r("AZ")), m_ds.GetNewParameter("@dv", r("Datum_Vertrag")),
                                          m_ds.GetNewParameter("@db", r("Datum_Beginn")), m_ds.GetNewParameter("@de", r("Datum_Ende")), m_ds.GetNewParameter("@der", r("Datum_Erinnerung")),
                                          m_ds.GetNewParameter("@id", r("DocId")))
                Next
                m_table.AcceptChanges()
            End If
            MyBase.OnFormClosing(e)
        End Sub

    End Class

End Namespace
