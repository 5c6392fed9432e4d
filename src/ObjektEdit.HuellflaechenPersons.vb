' Manages parts of the ObjektEdit control: secondary addresses, the façade and roof surface grids,
' additional persons, the transfer of object responsibles to other objects, the address list and
' the help PDF. Every query and insert identifies the current object by the key m_LiegId & "-" &
' m_ObjId, so a property 12 with object 3 uses rkvid "12-3". For the façade and roof grids,
' LoadStruktur* sets AutoGenerateColumns to False and adds the bound columns, so it must run
' before LoadDaten* binds the "select *" table; otherwise the grid would create a column for every
' selected field. Adding and deleting surfaces write to T_OBJEKT_HUELLFLAECHEN and then call the
' matching LoadDaten* again. The grid and its area sum are rebuilt together from the database. All
' handlers share m_dataSource for database access.
Imports TORTERIO
Imports TORTERIO.XMLStructure
Imports TORTERIO.LROOESecure
Imports TORTERIO.lsi.UI
Imports TORTERIO.PlugInLib
Imports System.Data.Common
Imports TORTERIO.CommonUIControls
Imports TORTERIO.RKVView.CommonUIControls


Partial Public Class ObjektEdit
    Inherits System.Windows.Forms.UserControl


#Region "Nebenadressen"

    ''' <summary>
    ''' Header cells report index -1, so the bounds check ignores clicks on headers. Only the column
    ''' named colDelete triggers a delete.
    ''' </summary>
    Private Sub dgNebenadressen_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgNebenadressen.CellContentClick
        Try
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then

                Dim dv As DataRowView = DirectCast(dgNebenadressen.Rows(e.RowIndex).DataBoundItem, System.Data.DataRowView)

                If dgNebenadressen.Columns(e.ColumnIndex).Name = "colDelete" Then
                    If MsgBox("Wollen Sie die Nebenadresse wirklich löschen? " & vbNewLine & "Alle Zuweisungen werden gelöscht", vbYesNo + vbQuestion) = MsgBoxResult.Yes Then

                        ' The adrid of the clicked row is taken from its bound DataRowView. It is
                        ' joined into the statement, so every row in t_objekt_adr with that adrid
                        ' is removed.
                        Dim strSql As String = "delete from t_objekt_adr where adrid=" & dv("adrid")
                        m_dataSource.ExcecuteNonQuery(strSql)

                        ' The grid row is removed locally instead of requerying. The grid then
                        ' matches the database without a reload, because this section shows no sum
                        ' or sort order that would need one.
                        dgNebenadressen.Rows.Remove(dgNebenadressen.Rows(e.RowIndex))
                    End If
                End If

            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(ObjektEdit), " " & ex.Message, ex)
        End Try


    End Sub

#End Region

#Region "Hülfläche Fassaden"
    ''' <summary>
    ''' Builds the façade grid columns. The material choices are a fixed list here, unlike the roof
    ''' grid, which reads them from a lookup.
    ''' </summary>
    Private Sub LoadStrukturFassaden()
        Try

            dgFassaden.AutoGenerateColumns = False


            ' The combo source has a single column "anzeige" that serves as both display and value
            ' member. A chosen material is therefore stored as its plain text in the material
            ' field.
            Dim dtMaterial As New DataTable
            dtMaterial.Columns.Add("anzeige")

            dtMaterial.NewRow()

            dtMaterial.Rows.Add("Beton")
            dtMaterial.Rows.Add("Blech")
            dtMaterial.Rows.Add("Glas")
            dtMaterial.Rows.Add("Holz")
            dtMaterial.Rows.Add("Platten")
            dtMaterial.Rows.Add("Stein")


            ' The click handler checks column names, and the delete column is recognised only by
            ' the name colDelete. colBez fills the remaining width of this grid.
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgFassaden, "colBez", "Fassaden", "Bezeichnung", 100, 160, DataGridViewAutoSizeColumnsMode.Fill, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgFassaden, "colM2", "m2", "m2", 20, 60, DataGridViewAutoSizeColumnsMode.None, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddCmbBoxColumnToDG(dgFassaden, "colMaterial", "Material", "material", 130, dtMaterial, "anzeige", "anzeige", DataGridViewAutoSizeColumnsMode.None, False, True, "", DataGridViewContentAlignment.NotSet)
            TORTERIO.BLL.FMCommon.AddDeleteColumnToDG(dgFassaden)

        Catch ex As Exception
            LogHandler.ShowError(GetType(ObjektEdit), "Fehler beim Befüllen der Struktur " & vbNewLine & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads every façade surface of the current object, sorted by bezeichnung. It totals their m2
    ''' values into lbSummeFassade and binds the table.
    ''' </summary>
    Private Sub LoadDatenFassaden()
        Try

            Dim strSql As String = "select * from T_OBJEKT_HUELLFLAECHEN where rkvid=@rkvid and unterscheidung='Fassaden' order by bezeichnung"

            Dim dttmp As DataTable = m_dataSource.RunQuery(strSql, New DbParameter() {m_dataSource.GetNewParameter("@rkvid", m_LiegId & "-" & m_ObjId)})
            Dim summe As Double = 0


            For Each drtmp As DataRow In dttmp.Rows

                ' The comma is turned into a dot and the value is read with the invariant culture,
                ' so the dot is the decimal separator whatever the current culture. For example,
                ' "12,5" becomes "12.5" and adds 12,5. IsNumeric skips DBNull and non-numeric text, so
                ' rows without an area add nothing, and an empty grid shows 0.
                If IsNumeric(drtmp("m2")) Then summe += Double.Parse(drtmp("m2").ToString.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)

            Next

            ' Assigning the Double to Text converts it with the current culture. A sum of 12.5
            ' therefore shows as "12,5" under a German culture.
            lbSummeFassade.Text = summe

            ' Each call binds a new DataTable in place of the previous one. Add and delete refresh
            ' the grid and the sum simply by calling this method again.
            dgFassaden.DataSource = dttmp

        Catch ex As Exception
            LogHandler.ShowError(GetType(ObjektEdit), "Fehler beim Befüllen der Daten " & vbNewLine & ex.Message, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Inserts a new façade entry for the current object with an empty final argument. The grid
    ''' reloads only when the insert reports success.
    ''' </summary>
    Private Sub FassadeHinzufügenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles FassadeHinzufügenToolStripMenuItem.Click

        Try

            'Füge neue Zuweisung hinzu
            If GarlaRen.ObjektMgmt.DBLayer.InsertHuellflaechen(m_dataSource, m_LiegId & "-" & m_ObjId, "Fassaden", "") Then
                LoadDatenFassaden()
            End If

        Catch ex As Exception
            LogHandler.ShowError(GetType(ObjektEdit), " " & vbNewLine & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes a façade surface by its autoid after confirmation. The grid is then reloaded rather
    ''' than edited locally, so lbSummeFassade is recalculated without the deleted area.
    ''' </summary>
    Private Sub dgFassaden_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgFassaden.CellContentClick
        Try
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then

                Dim dv As DataRowView = DirectCast(dgFassaden.Rows(e.RowIndex).DataBoundItem, System.Data.DataRowView)


                If dgFassaden.Columns(e.ColumnIndex).Name = "colDelete" Then
                    If MsgBox("Wollen Sie die Zuweisung löschen", vbYesNo + vbQuestion) = MsgBoxResult.Yes Then

                        Dim strSql As String = "delete from T_OBJEKT_HUELLFLAECHEN where autoid=" & dv("autoid")
                        m_dataSource.ExcecuteNonQuery(strSql)

                        LoadDatenFassaden()

                    End If
                End If

            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(ObjektEdit), " " & vbNewLine & ex.Message, ex)
        End Try
    End Sub
#End Region

#Region "Hülfläche Dach"
    ''' <summary>
    ''' Builds the roof grid columns. Material and type choices come from lookups when they return
    ''' rows and fall back to fixed lists when they are empty. An exception ends the method in the
    ''' Catch, and the grid keeps only the columns added up to that point.
    ''' </summary>
    Private Sub LoadStrukturDach()
        Try

            dgDach.AutoGenerateColumns = False


            Dim dtMaterial As New DataTable
            dtMaterial.Columns.Add("anzeige")

            Dim dtFromDB As DataTable = TORTERIO.BLL.FMCommon.GetLookup(m_dataSource, "Objektmanagement", "Eingabe", "Material")

            If dtFromDB.Rows.Count > 0 Then

                For Each dr As DataRow In dtFromDB.Rows
                    ' Each lookup row's display_name becomes both the shown and the stored value
                    ' of the material combo.
                    dtMaterial.Rows.Add(dr("display_name"))
                Next

            Else

                dtMaterial.Rows.Add("Blech")
                dtMaterial.Rows.Add("Schiefer")
                dtMaterial.Rows.Add("Schindel")
                dtMaterial.Rows.Add("Schüttung")
                dtMaterial.Rows.Add("Stroh")
                dtMaterial.Rows.Add("Platten")
                dtMaterial.Rows.Add("WBlech")
                dtMaterial.Rows.Add("WFaser")

            End If

            'Typ
            Dim dtTyp As New DataTable
            dtTyp.Columns.Add("anzeige")
            ' Roof types use the same lookup group with the key "Dach". They also fall back to a
            ' fixed list when no rows come back.
            Dim dtlookup As DataTable = TORTERIO.BLL.FMCommon.GetLookup(m_dataSource, "Objektmanagement", "Eingabe", "Dach")

            If dtlookup.Rows.Count > 0 Then
                For Each drlk As DataRow In dtlookup.Rows
                    dtTyp.Rows.Add(drlk("display_name"))
                Next
            Else
                dtTyp.Rows.Add("Flachdach")
                dtTyp.Rows.Add("Grabendach")
                dtTyp.Rows.Add("Krüppelwalm")
                dtTyp.Rows.Add("Kuppeldach")
                dtTyp.Rows.Add("Mischdach")
                dtTyp.Rows.Add("Pultdach")
                dtTyp.Rows.Add("Satteldach")
                dtTyp.Rows.Add("Sägedach")
                dtTyp.Rows.Add("Walmdach")
                dtTyp.Rows.Add("Zeltdach")
            End If


            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgDach, "colBez", "Dach", "Bezeichnung", 100, 160, DataGridViewAutoSizeColumnsMode.None, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            ' The designation can be long, so this column wraps its text instead of cutting it off
            ' at the fixed width.
            dgDach.Columns("colBez").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgDach, "colM2", "m2", "m2", 20, 60, DataGridViewAutoSizeColumnsMode.None, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)

            TORTERIO.BLL.FMCommon.AddCmbBoxColumnToDG(dgDach, "colMaterial", "Material", "material", 130, dtMaterial, "anzeige", "anzeige", DataGridViewAutoSizeColumnsMode.None, False, True, "", DataGridViewContentAlignment.NotSet)

            TORTERIO.BLL.FMCommon.AddCmbBoxColumnToDG(dgDach, "colTyp", "Typ", "typ", 130, dtTyp, "anzeige", "anzeige", DataGridViewAutoSizeColumnsMode.None, False, True, "", DataGridViewContentAlignment.NotSet)
            ' Snow load, critical components and fall protection are plain text columns, so any
            ' text is accepted there.
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgDach, "colSchneelast", "Schneelast", "schneelast", 150, 100, DataGridViewAutoSizeColumnsMode.None, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgDach, "colkritischeBT", "kritische Bauteile", "kritischeBT", 350, 150, DataGridViewAutoSizeColumnsMode.None, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgDach, "colAbsturzsicherung", "Absturzsicherung", "AbsturzsicherungText", 150, 100, DataGridViewAutoSizeColumnsMode.None, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)

            ' Prioritaet
            Dim dtPrio As New DataTable
            dtPrio.Columns.Add("Anzeige")
            Dim drNew As DataRow

            drNew = dtPrio.NewRow
            drNew("Anzeige") = "A"
            dtPrio.Rows.Add(drNew)

            drNew = dtPrio.NewRow
            drNew("Anzeige") = "B"
            dtPrio.Rows.Add(drNew)

            drNew = dtPrio.NewRow
            drNew("Anzeige") = "A-B"
            dtPrio.Rows.Add(drNew)

            TORTERIO.BLL.FMCommon.AddCmbBoxColumnToDG(dgDach, "colPrioritaet", "Priorität", "prioritaet", 70, dtPrio, "Anzeige", "Anzeige", DataGridViewAutoSizeColumnsMode.None, False, True, "", DataGridViewContentAlignment.NotSet)


            ' The person on site and the remark columns wrap. Anmerkung takes the remaining width
            ' with Fill.
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgDach, "colZustaendig", "Zuständig vor Ort", "zustaendigVorOrt", 150, 100, DataGridViewAutoSizeColumnsMode.None, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            dgDach.Columns("colZustaendig").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgDach, "colAnmerkung", "Anmerkung", "Anmerkung", 150, 100, DataGridViewAutoSizeColumnsMode.Fill, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            dgDach.Columns("colAnmerkung").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            TORTERIO.BLL.FMCommon.AddDeleteColumnToDG(dgDach)


        Catch ex As Exception
            LogHandler.ShowError(GetType(ObjektEdit), "Fehler beim Befüllen der Struktur " & vbNewLine & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as LoadDatenFassaden for rows whose unterscheidung is 'Dach'. It fills
    ''' lbSummeDach.
    ''' </summary>
    Private Sub LoadDatenDach()
        Try

            Dim strSql As String = "select * from T_OBJEKT_HUELLFLAECHEN where rkvid=@rkvid and unterscheidung='Dach' order by bezeichnung"

            Dim dttmp As DataTable = m_dataSource.RunQuery(strSql, New DbParameter() {m_dataSource.GetNewParameter("@rkvid", m_LiegId & "-" & m_ObjId)})
            Dim summe As Double = 0


            For Each drtmp As DataRow In dttmp.Rows

                ' This is the same conversion as the façade sum. A roof area stored as "30.25" is
                ' read as 30,25 under any culture.
                If IsNumeric(drtmp("m2")) Then summe += Double.Parse(drtmp("m2").ToString.Replace(",", "."), System.Globalization.CultureInfo.InvariantCulture)

            Next

            ' The total is turned into text with the current culture, as with the façade sum.
            lbSummeDach.Text = summe

            dgDach.DataSource = dttmp

        Catch ex As Exception
            LogHandler.ShowError(GetType(ObjektEdit), "Fehler beim Befüllen der Daten " & vbNewLine & ex.Message, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Adds an empty roof entry for the current object. The grid reloads only on success.
    ''' </summary>
    Private Sub DachHinzufügenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles DachHinzufügenToolStripMenuItem.Click

        Try

            'Füge neue Zuweisung hinzu
            If GarlaRen.ObjektMgmt.DBLayer.InsertHuellflaechen(m_dataSource, m_LiegId & "-" & m_ObjId, "Dach", "") Then
                LoadDatenDach()
            End If

        Catch ex As Exception
            LogHandler.ShowError(GetType(ObjektEdit), " " & vbNewLine & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes a roof surface by autoid after confirmation. It then reloads, so the roof sum drops
    ''' by that row's area.
    ''' </summary>
    Private Sub dgDach_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDach.CellContentClick
        Try
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then

                Dim dv As DataRowView = DirectCast(dgDach.Rows(e.RowIndex).DataBoundItem, System.Data.DataRowView)


                If dgDach.Columns(e.ColumnIndex).Name = "colDelete" Then
                    If MsgBox("Wollen Sie die Zuweisung löschen", vbYesNo + vbQuestion) = MsgBoxResult.Yes Then

                        Dim strSql As String = "delete from T_OBJEKT_HUELLFLAECHEN where autoid=" & dv("autoid")
                        m_dataSource.ExcecuteNonQuery(strSql)

                        LoadDatenDach()

                    End If
                End If

            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(ObjektEdit), " " & vbNewLine & ex.Message, ex)
        End Try
    End Sub
#End Region


#Region "Bau- und Planungsverantwortliche"

    ''' <summary>
    ''' Opens the responsibles dialog modally for the current object. The additional persons are
    ''' reloaded only when the dialog ends with OK. The dialog is disposed explicitly, because a
    ''' form shown with ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub cmdVerantwortliche_Click(sender As Object, e As System.EventArgs) Handles cmdVerantwortliche.Click
        Try

            Dim frmTmp As New FVerantwortlicher(m_dataSource, m_LiegId, m_ObjId, m_secPol)
            frmTmp.StartPosition = FormStartPosition.CenterParent
            frmTmp.ShowDialog()

            If frmTmp.DialogResult = DialogResult.OK Then

                LoadDatenZusaetzlichePersonen()

            End If
            frmTmp.Dispose()


        Catch ex As Exception
            LogHandler.ShowError(GetType(ObjektEdit), "Fehler bei den Verantwortlichen " & ex.Message, ex)
        End Try
    End Sub

#End Region

#Region "Zusätzliche Personen"

    ''' <summary>
    ''' Adds three columns bound to kategorie, ident and Beschreibung. These are filled by
    ''' LoadDatenZusaetzlichePersonen.
    ''' </summary>
    Private Sub LoadStrukturZusaetzlichePersonen()
        Try
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgZusaetzlichePersonen, "colKategorie", "Kategorie", "kategorie", 150, 133, DataGridViewAutoSizeColumnsMode.None, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgZusaetzlichePersonen, "colIdent", "Person", "ident", 50, 150, DataGridViewAutoSizeColumnsMode.Fill, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgZusaetzlichePersonen, "colBeschreibung", "Beschreibung", "Beschreibung", 150, 250, DataGridViewAutoSizeColumnsMode.Fill, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
        Catch ex As Exception
            LogHandler.ShowError(GetType(ObjektEdit), "Fehler beim Laden der Struktur " & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the responsibles of the current object and binds them to the grid.
    ''' </summary>
    Private Sub LoadDatenZusaetzlichePersonen()
        Try


            Dim dtVerantwortliche As DataTable = GarlaRen.ObjektMgmt.DBLayer.GetVerantwortlicheByRKVIDNew(m_dataSource, m_LiegId & "-" & m_ObjId)

            dgZusaetzlichePersonen.DataSource = dtVerantwortliche

            ' Panel1 is collapsed when there are no rows and shown otherwise. Each reload sets the
            ' state both ways, so it follows the current data.
            If dtVerantwortliche.Rows.Count = 0 Then
                SplitContainer1.Panel1Collapsed = True
            Else
                SplitContainer1.Panel1Collapsed = False
            End If

        Catch ex As Exception
            LogHandler.ShowError(GetType(ObjektEdit), "Fehler beim Laden der Daten " & ex.Message, ex)
        End Try

    End Sub

#End Region

#Region "Hilfe"

    Private Sub cmdHelpPDFDirekt_Click(sender As System.Object, e As System.EventArgs) Handles cmdHelpPDFDirekt.Click

        Try

            ' The file is looked for in the pdf subfolder of PlugInManager.HelpPath. Process.Start
            ' with a file path opens it in the application registered for PDF files, and a failure
            ' is shown through LogHandler.
            System.Diagnostics.Process.Start(System.IO.Path.Combine(PlugInManager.HelpPath, "pdf") & "\Richtlinien_Objektmanagement.pdf")

        Catch ex As Exception
            LogHandler.ShowError(GetType(ObjektEdit), "Fehler beim Öffnen " & vbNewLine & ex.Message, ex)
        End Try


    End Sub

#End Region

    ''' <summary>
    ''' Any change of the checkbox re-runs OpenDocData, so the document view is rebuilt with the new
    ''' setting.
    ''' </summary>
    Private Sub cb_dok_ausblenden_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cb_dok_ausblenden.CheckedChanged
        OpenDocData()
    End Sub

    ''' <summary>
    ''' Setting ThrowException to False stops the roof grid from throwing on cell errors. An example
    ''' is a stored material or type missing from the combo list, such as after the lookup changes.
    ''' The façade grid has no such handler.
    ''' </summary>
    Private Sub dgDach_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgDach.DataError
        e.ThrowException = False
    End Sub

#Region "Overhead"

    ''' <summary>
    ''' Delegate with the standard sender and EventArgs shape of an event handler.
    ''' </summary>
    Public Delegate Sub EditFinalizedEventHandler(sender As Object, e As System.EventArgs)

#End Region


#Region "Button übertragen Objektverantwortliche"

    ''' <summary>
    ''' Offers to copy the current object's responsible categories to other objects. It only
    ''' proceeds when the stored procedure dbo.createObjektVerantwortliche exists; otherwise an
    ''' error box is shown.
    ''' </summary>
    Private Sub objektverantwortlicheUbertragen_Click(sender As Object, e As EventArgs) Handles btnObjektverantwortlicheUbertragen.Click

        If TORTERIO.BLL.FMCommon.ExistsDbObject(m_dataSource, "dbo.createObjektVerantwortliche") Then

            Dim plist As DbParameter() = New DbParameter() _
                        {m_dataSource.GetNewParameter("@RKVID", m_LiegId & "-" & m_ObjId)}

            ' Kategorie, Beschreibung and PNR of the current object's responsibles become the rows
            ' the user can tick.
            Dim dt As DataTable = m_dataSource.RunQuery("SELECT Kategorie, Beschreibung, PNR FROM T_OBJEKT_VERANTWORTLICHE WHERE RKVID = @RKVID", plist)

            ' The grid window calls copyObjektverantwortliche as its save action. Show opens it
            ' without blocking, so this method returns before any transfer happens.
            Dim genericDgv As New GenericDataGridView(m_dataSource,
                                                      dt,
                                                      AddressOf copyObjektverantwortliche)

            genericDgv.Text = "Objektverantwortliche übertragen"
            genericDgv.Header = "Objektverantwortliche übertragen"

            ' copyObjektverantwortliche reads the ticks from a cell named check and finds the grid
            ' by the name dg. Both names must match what GenericDataGridView creates.
            genericDgv.AddCheckboxColumn(False)

            genericDgv.SaveButton.Text = "Übertragen"
            genericDgv.SaveButton.Visible = True

            genericDgv.HelpTarget = "Objektmanagement/Objektmanagement?id=copyverantwortliche"

            genericDgv.Show()

        Else
            MessageBox.Show("Die benötigte Stored Procedure konnte nicht gefunden werden!", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Runs when Übertragen is pressed. The user first picks target objects, then confirms. The
    ''' procedure is then called once for each ticked category, with the current object as template
    ''' and all targets joined by commas. For example, targets 1-2 and 4-1 are sent as "1-2,4-1".
    ''' </summary>
    Private Sub copyObjektverantwortliche(sender As Button, e As EventArgs)

        Dim viewModel As New TORTERIO.BLL.ucMultiObjektLiegenschaftSelectorViewModel()
        viewModel.RKVType = TORTERIO.BLL.ucMultiObjektLiegenschaftSelector.RKVIDType.Objekt
        viewModel.OpenSelectionDialog()

        If viewModel.SelectedRKVIDs.Count <> 0 Then

            If MessageBox.Show("Wollen Sie wirklich die ausgewählten Kategorien für die ausgewählten Objekte anlegen?", "Warnung", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

                ' The grid is looked up among the button's direct siblings only. It must therefore
                ' sit in the same container as the button.
                Dim selectedVerantwortliche As DataGridView = sender.Parent.Controls.Find("dg", False).FirstOrDefault

                For Each row As DataGridViewRow In selectedVerantwortliche.Rows

                    ' An unticked cell may hold Nothing, which CType turns into False, so rows
                    ' that were never ticked are skipped.
                    If CType(row.Cells("check").Value, Boolean) = True Then

                        Dim plist As DbParameter() = New DbParameter() _
                        {m_dataSource.GetNewParameter("@kategorie", row.Cells("Kategorie").Value),
                         m_dataSource.GetNewParameter("@templateRKVID", m_LiegId & "-" & m_ObjId),
                         m_dataSource.GetNewParameter("@selrkvids", String.Join(",", viewModel.SelectedRKVIDs.ToArray))}

                        m_dataSource.ExcecuteProcedureSkalar("dbo.createObjektVerantwortliche", plist)

                    End If

                Next

                ' The button is disabled after one run, so the same selection cannot be
                ' transferred twice from this window.
                MessageBox.Show("Die ausgewählten Verantwortlichen wurden den Objekten zugewiesen.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                sender.Enabled = False
            End If

        End If

    End Sub

#End Region

#Region "btnAdressaendurung"

    ''' <summary>
    ''' Opens the address list modally and passes the street, house number and address id controls
    ''' of this form.
    ''' </summary>
    Private Sub btnAdressaenderung_Click(sender As Object, e As EventArgs) Handles btnAdressaenderung.Click

        Try

            ' Icon.FromHandle does not take ownership of the handle from GetHicon, so the handle
            ' has to be released explicitly.
            Dim hIcon As IntPtr = My.Resources.Objektmanagement.GetHicon
            Try
                Using frm As New FAdresslist(m_dataSource, Nothing, Nothing, txtStrasse, txtHausNr, tbAdressId, Nothing, Nothing)
                    frm.Icon = System.Drawing.Icon.FromHandle(hIcon)
                    frm.StartPosition = FormStartPosition.CenterParent
                    frm.ShowDialog(Me.ParentForm)
                End Using
            Finally
                ' The Finally runs after the Using block has disposed the form. The handle is
                ' therefore released only once the icon is no longer in use, even when the dialog
                ' throws.
                M_Shared.ReleaseIconHandle(hIcon)
            End Try

        Catch ex As Exception
            LogHandler.ShowError(GetType(ObjektEdit), "Fehler beim Öffnen der Adressenliste " & vbNewLine & ex.Message, ex)
        End Try

    End Sub

#End Region

End Class
