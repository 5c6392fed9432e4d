' Handles report output and report windows for the object manager control, plus the formatting and
' menu actions of its property and object grids. UpdateReportDataSet answers a report event: Word
' and Excel reports load the object universe for m_ReportObjIds and write a file, while certain
' named reports rewrite the event's table before it is shown. Report windows are tracked in
' m_ReportWindows by their ID, and ReportFormClosing and CloseAllReportWindows cooperate through
' the "IGNORE" tag. m_SelOBj holds "liegid-objid" strings that both grids' CellFormatting handlers
' read to show the current selection.
Imports TORTERIO.XMLStructure
Imports TORTERIO.PlugInLib
Imports System.Drawing.Drawing2D
Imports TORTERIO.BLL
Imports TORTERIO_Localization.Localization
Imports TORTERIO.Oracle.DataAccess.Client
Imports TORTERIO.Common.Enumerations.FMObjektLayerGridColumns
Imports TORTERIO.Common.Collections

Partial Public Class OBJMan
    Inherits AbstractPlugInUC

#Region "Bericht"

    ''' <summary>
    ''' Dispatches first on report type, then on report name. Any exception is swallowed by the
    ''' empty Catch, so a failing branch ends silently and e.UpdatedData may stay unset or only
    ''' partly processed.
    ''' </summary>
    Private Sub UpdateReportDataSet(sender As Object, e As TORTERIO.BLL.LROOE.UpdateReportDataSetEventArgs)
        Try
            If e.ReportType = TORTERIO.BLL.LROOE.UpdateReportDataSetEventArgs.ReportTypes.Word Then
                Using objObjUniverse As DataSet = TORTERIO.BLL.FMObjektLayer.GetObjUniverse(Me.m_dataSource, Me.m_ReportObjIds)
                    If objObjUniverse Is Nothing = False AndAlso objObjUniverse.Tables.Count > 0 AndAlso objObjUniverse.Tables.Contains("Objekte") Then
                        ' The output goes to the user's Documents folder, named from the report
                        ' name plus a yyyyMMddHHmmss stamp, so two reports made within the same
                        ' second get the same path.
                        Dim strReportPath As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), e.ReportName & "_" & Now.ToString("yyyyMMddHHmmss") & ".docx")
                        ' e.ReportPath is the template, and only the "Objekte" table feeds it,
                        ' which is why the condition above requires that table.
                        TORTERIO.BLL.Report.Word.NewWordFromTemplate(Me.m_dataSource, e.ReportPath, strReportPath, objObjUniverse.Tables("Objekte"))
                        ' Opening is offered only if the writer actually produced the file.
                        If IO.File.Exists(strReportPath) Then
                            If MsgBox("Möchten Sie den Bericht öffnen?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Bericht...") = MsgBoxResult.Yes Then
                                System.Diagnostics.Process.Start(strReportPath)
                            End If
                        End If
                    End If
                End Using
            ElseIf e.ReportType = TORTERIO.BLL.LROOE.UpdateReportDataSetEventArgs.ReportTypes.Excel Then
                Using objObjUniverse As DataSet = TORTERIO.BLL.FMObjektLayer.GetObjUniverse(Me.m_dataSource, Me.m_ReportObjIds)
                    If objObjUniverse Is Nothing = False AndAlso objObjUniverse.Tables.Count > 0 Then
                        ' Despite its name this is the Excel configuration; its OutPutPath is
                        ' where the file is expected and is checked after WriteExcel.
                        Dim strReportPath As TORTERIO.BLL.Report.ExcelReportConfig = New TORTERIO.BLL.Report.ExcelReportConfig(e.ReportName, e.ReportPath)
                        ' Display names are fetched for the DataSet's name and set as column
                        ' captions, leaving ColumnName intact for lookups.
                        Dim objColumnDisplayNames As Generic.Dictionary(Of String, String) = TORTERIO.BLL.Report.Word.GetColumnDisplayNames(Me.m_dataSource, 0, objObjUniverse.DataSetName)
                        ' Runs before the caption loop, so removed columns are neither captioned
                        ' nor written.
                        TORTERIO.BLL.UniversHelper.RemoveTabColumnsFromTable(objObjUniverse, Nothing, Nothing)
                        If objColumnDisplayNames Is Nothing = False AndAlso objColumnDisplayNames.Count > 0 Then
                            For Each objTable As DataTable In objObjUniverse.Tables
                                For Each objColumn As DataColumn In objTable.Columns
                                    If objColumnDisplayNames.ContainsKey(objColumn.ColumnName) Then
                                        objColumn.Caption = objColumnDisplayNames(objColumn.ColumnName)
                                    End If
                                Next
                                objTable.AcceptChanges()
                            Next
                        End If
                        TORTERIO.BLL.Report.Excel.WriteExcel(Me.m_dataSource, objObjUniverse, strReportPath, True)
                        If IO.File.Exists(strReportPath.OutPutPath) Then
                            If MsgBox("Möchten Sie den Bericht öffnen?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Bericht...") = MsgBoxResult.Yes Then
                                System.Diagnostics.Process.Start(strReportPath.OutPutPath)
                            End If
                        End If
                    End If
                End Using
            ElseIf e.ReportName = "Verantwortliche Personen" Then


                ' Rows whose rkvid contains "-000" act as templates keyed by property, kategorie
                ' and beschreibung. This branch builds a new table in which each template is
                ' repeated for every object of its property, whether or not that object already
                ' has rows.
                Dim dt As DataTable = e.Data
                ' Keys are "first six rkvid characters-kategorie-beschreibung". Add throws on a
                ' second template with the same key, and the outer Catch then ends the handler
                ' without setting UpdatedData.
                Dim rowseProprowIwantToInsertPosOK As New Generic.Dictionary(Of String, DataRow)
                Dim arrIdsPror As New List(Of String)
                ' Collects each distinct rkvid in the input, used below to find objects that have
                ' no rows yet.
                Dim arrIdsVorh As New List(Of String)
                Dim liste_ideals As New List(Of String)
                For Each r As DataRow In dt.Rows
                    If r("rkvid").ToString().Contains("-000") Then
                        rowseProprowIwantToInsertPosOK.Add(r("rkvid").ToString().Substring(0, 6) & "-" & r("kategorie").ToString() & "-" & r("beschreibung").ToString(), r)
                    End If
                    If Not arrIdsVorh.Contains(r("rkvid")) Then
                        arrIdsVorh.Add(r("rkvid"))
                    End If
                Next
                Dim liste_allesekevin As New List(Of String)
                For Each it As String In rowseProprowIwantToInsertPosOK.Keys
                    ' ids(0) is the six-character property id. Hyphens inside kategorie or
                    ' beschreibung only add parts that are never used.
                    Dim ids As String() = it.ToString().Split("-")

                    ' Quotes are doubled so the id stays inside the SQL literal.
                    Dim str As String = "select objid,liegid from t_objekt where liegid='" & ids(0).Replace("'", "''") & "'"
                    Dim dtt As DataTable = m_dataSource.RunQuery(str)
                    For Each r As DataRow In dtt.Rows
                        ' Builds ids in the same "liegid-objid" form as rkvid so they can be
                        ' compared with arrIdsVorh. Several template keys for one property repeat
                        ' the query and add the same ids again.
                        liste_allesekevin.Add(r("liegid") & "-" & r("objid"))
                    Next
                Next
                ' Keeps only objects of templated properties that have no row in the input.
                For Each it As String In liste_allesekevin
                    If Not arrIdsVorh.Contains(it) Then
                        liste_ideals.Add(it)
                    End If
                Next
                Dim newdt As New DataTable
                ' Clone copies the schema only. Rows are added through ImportRow, which copies
                ' values.
                newdt = dt.Clone
                Dim liste_rkvidsinntsert As New List(Of String)
                For Each r As DataRow In e.Data.Rows
                    ' After the six-character prefix and the hyphen at index 6, characters 7 to 9
                    ' mark the template ("100001-000"). An rkvid shorter than ten characters
                    ' throws here.
                    If r("rkvid").ToString().Substring(7, 3) = "000" Then
                        Dim nr As DataRow = newdt.NewRow
                        ' liste_rkvidsinntsert ensures each template key is expanded only once,
                        ' even if the input repeats it.
                        If Not liste_rkvidsinntsert.Contains(r("rkvid").ToString().Substring(0, 6) & "-" & r("kategorie") & "-" & r("beschreibung").ToString()) Then
                            ' Example: template "100001-000", t_objekt returning objids 001, 002
                            ' and 003, and input rows "100001-000" and "100001-002". liste_ideals
                            ' then holds 100001-001 and 100001-003, so two template copies with
                            ' those ids are imported here.
                            For Each id As String In liste_ideals
                                If r("rkvid").ToString().Substring(0, 6) = id.ToString().Substring(0, 6) Then
                                    nr = newdt.NewRow
                                    ' nr is the template row of e.Data itself, not a new row, so
                                    ' the next line overwrites the input row's rkvid. ImportRow
                                    ' then copies its current values, and the template row itself
                                    ' is never imported.
                                    nr = rowseProprowIwantToInsertPosOK(r("rkvid").ToString().Substring(0, 6) & "-" & r("kategorie") & "-" & r("beschreibung").ToString())
                                    nr("rkvid") = id
                                    newdt.ImportRow(nr)
                                End If
                            Next
                            liste_rkvidsinntsert.Add(r("rkvid").ToString().Substring(0, 6) & "-" & r("kategorie") & "-" & r("beschreibung").ToString())
                        End If
                    Else
                        ' For an existing object row that matches a template, a template copy
                        ' carrying that row's rkvid is imported just before the row, once per
                        ' rkvid through arrIdsPror. In the example, 100001-002 yields the template
                        ' copy and then the original row.
                        If rowseProprowIwantToInsertPosOK.ContainsKey(r("rkvid").ToString().Substring(0, 6) & "-" & r("kategorie") & "-" & r("beschreibung").ToString()) AndAlso Not arrIdsPror.Contains(r("rkvid")) Then
                            Dim nr As DataRow = newdt.NewRow
                            nr = rowseProprowIwantToInsertPosOK(r("rkvid").ToString().Substring(0, 6) & "-" & r("kategorie") & "-" & r("beschreibung").ToString())
                            nr("rkvid") = r("rkvid")
                            newdt.ImportRow(nr)
                            newdt.ImportRow(r)
                            arrIdsPror.Add(r("rkvid"))

                        Else
                            ' Rows without a matching template pass through unchanged.
                            newdt.ImportRow(r)

                        End If
                    End If

                Next


                e.UpdatedData = newdt

            ElseIf e.ReportName Like "Brandschutzbeauftragte" OrElse e.ReportName Like "Objekt Kurzinformation" OrElse e.ReportName Like "Energieausweis_Nicht_Wohngebaeude" OrElse e.ReportName Like "Energieausweis_Wohngebaeude" Then
                ' UpdatedData becomes the same table as e.Data, so the edits below also change the
                ' input.
                e.UpdatedData = e.Data
                For Each r As DataRow In e.UpdatedData.Rows
                    ' Each listed column holds person numbers separated by ";", which PNRs2Names
                    ' turns into names. DBNull is left as is, and a missing column throws, which
                    ' abandons the remaining rows.
                    If Not IsDBNull(r("MANAGEMENT_INT")) Then
                        r("MANAGEMENT_INT") = TORTERIO.BLL.FMPerson.PNRs2Names(Me.m_dataSource, r("MANAGEMENT_INT"), ";")
                    End If
                    If Not IsDBNull(r("MANAGEMENT_EXT")) Then
                        r("MANAGEMENT_EXT") = TORTERIO.BLL.FMPerson.PNRs2Names(Me.m_dataSource, r("MANAGEMENT_EXT"), ";")
                    End If
                    If Not IsDBNull(r("BETREUUNG_INT")) Then
                        r("BETREUUNG_INT") = TORTERIO.BLL.FMPerson.PNRs2Names(Me.m_dataSource, r("BETREUUNG_INT"), ";")
                    End If
                    If Not IsDBNull(r("BETREUUNG_EXT")) Then
                        r("BETREUUNG_EXT") = TORTERIO.BLL.FMPerson.PNRs2Names(Me.m_dataSource, r("BETREUUNG_EXT"), ";")
                    End If
                    If Not IsDBNull(r("PORTIER")) Then
                        r("PORTIER") = TORTERIO.BLL.FMPerson.PNRs2Names(Me.m_dataSource, r("PORTIER"), ";")
                    End If
                    If Not IsDBNull(r("BETR_HOCHBAU")) Then
                        r("BETR_HOCHBAU") = TORTERIO.BLL.FMPerson.PNRs2Names(Me.m_dataSource, r("BETR_HOCHBAU"), ";")
                    End If
                    If Not IsDBNull(r("BETR_HAUSTECH")) Then
                        r("BETR_HAUSTECH") = TORTERIO.BLL.FMPerson.PNRs2Names(Me.m_dataSource, r("BETR_HAUSTECH"), ";")
                    End If
                    If Not IsDBNull(r("POLREFERENT")) Then
                        r("POLREFERENT") = TORTERIO.BLL.FMPerson.PNRs2Names(Me.m_dataSource, r("POLREFERENT"), ";")
                    End If

                    If Not IsDBNull(r("ALARM_AUFZUEGE")) Then
                        r("ALARM_AUFZUEGE") = TORTERIO.BLL.FMPerson.PNRs2Names(Me.m_dataSource, r("ALARM_AUFZUEGE"), ";")
                    End If
                    If Not IsDBNull(r("ALARM_HEIZUNG")) Then
                        r("ALARM_HEIZUNG") = TORTERIO.BLL.FMPerson.PNRs2Names(Me.m_dataSource, r("ALARM_HEIZUNG"), ";")
                    End If
                    If Not IsDBNull(r("ALARM_ZUTRITT")) Then
                        r("ALARM_ZUTRITT") = TORTERIO.BLL.FMPerson.PNRs2Names(Me.m_dataSource, r("ALARM_ZUTRITT"), ";")
                    End If
                    If Not IsDBNull(r("BRAND_BEAUF")) Then
                        r("BRAND_BEAUF") = TORTERIO.BLL.FMPerson.PNRs2Names(Me.m_dataSource, r("BRAND_BEAUF"), ";")
                    End If
                    If Not IsDBNull(r("BRAND_VERTRET")) Then
                        r("BRAND_VERTRET") = TORTERIO.BLL.FMPerson.PNRs2Names(Me.m_dataSource, r("BRAND_VERTRET"), ";")
                    End If
                    If Not IsDBNull(r("Sicherheitsbeauftragter")) Then
                        r("Sicherheitsbeauftragter") = TORTERIO.BLL.FMPerson.PNRs2Names(Me.m_dataSource, r("Sicherheitsbeauftragter"), ";")
                    End If

                Next
                e.UpdatedData.AcceptChanges()
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Removes the closed window's entry unless it carries the "IGNORE" tag set by
    ''' CloseAllReportWindows.
    ''' </summary>
    Private Sub ReportFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)

        Try
            Dim objRep As TORTERIO.BLL.LROOE.FReports = sender
            Dim objRepID As Guid = objRep.ID
            ' Tag is compared by late binding, so an untagged window (Nothing) counts as not
            ' "IGNORE".
            If Me.m_ReportWindows.ContainsKey(objRepID) AndAlso objRep.Tag <> "IGNORE" Then
                Me.m_ReportWindows.Remove(objRepID)
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub CloseAllReportWindows()
        Try
            For Each objWin As TORTERIO.BLL.LROOE.FReports In Me.m_ReportWindows.Values
                ' Tagging first stops ReportFormClosing from removing entries while Values is
                ' being enumerated. The collection is then emptied in one step afterwards.
                objWin.Tag = "IGNORE"
                objWin.Close()
                objWin.Dispose()
            Next
            Me.m_ReportWindows.Clear()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub UpdateReportWindows()
        ' Pushes the current selection into every open report window, passing floor ids as an
        ' array and RKV ids as one string.
        Dim aryFloorIDs() As String = TORTERIO.BLL.Common.ObjectKeyProvider.GetFloorIds_FromROOMs_SQLIn.Split(","c)
        Dim strRKVIds As String = TORTERIO.BLL.Common.ObjectKeyProvider.GetRKVIds_FromCurrentSel_SQLIn("NETTOFLAECHE")
        For Each objForm As TORTERIO.BLL.LROOE.FReports In Me.m_ReportWindows.Values
            objForm.SelectedObjects = strRKVIds
            objForm.ObjectList = aryFloorIDs
        Next
    End Sub

    Private Sub ArrangeReportWindows(ByVal sender As Object, ByVal e As EventArgs)
        ' Uses the screen showing the sender window, so tiling follows whichever monitor that
        ' window is on.
        Dim CurrentScreen As Screen = Screen.FromHandle(DirectCast(sender, TORTERIO.BLL.LROOE.FReports).Handle)


        ' Each window gets an equal share of the width. For example, a width of 1920 with three
        ' windows gives 640 each at x positions 0, 640 and 1280, each at full working-area height.
        ' CInt rounds fractional widths.
        Dim width As Integer = CInt(CurrentScreen.WorkingArea.Width / Me.m_ReportWindows.Count)
        Dim intCurrentPosition As Integer = 0
        For Each objFIEW As Form In Me.m_ReportWindows.Values
            ' Switching to the normal state first lets the new Location and Size show; a maximized
            ' or minimized window would not display them.
            objFIEW.WindowState = FormWindowState.Normal
            objFIEW.Location = New Point(width * intCurrentPosition, 0)
            objFIEW.Size = New Size(width, CurrentScreen.WorkingArea.Height)
            intCurrentPosition += 1
        Next

    End Sub

    Private Sub MinimizeWindows(ByVal sender As Object, ByVal e As EventArgs)
        For Each objForm As Form In Me.m_ReportWindows.Values
            objForm.WindowState = FormWindowState.Minimized
        Next
    End Sub
    Private Sub RestoreWindows(ByVal sender As Object, ByVal e As EventArgs)
        For Each objForm As Form In Me.m_ReportWindows.Values
            objForm.WindowState = FormWindowState.Normal
        Next
    End Sub
#End Region

    Private Sub dgLIG_CellContextMenuStripNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellContextMenuStripNeededEventArgs) Handles dgLIGObj.CellContextMenuStripNeeded
        ' RowIndex is -1 for header cells. Selecting the row under the pointer makes the context
        ' menu act on that row.
        If e.RowIndex >= 0 Then
            Me.dgLIGObj.Rows(e.RowIndex).Selected = True
        End If
    End Sub

    Private Sub dgLIG_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgLIGObj.CellFormatting
        Try

            ' Only the colSelObj cells of data rows are rewritten.
            If (e.ColumnIndex >= 0 AndAlso e.RowIndex >= 0) AndAlso _
            (Me.dgLIGObj.Columns(e.ColumnIndex).Name = "colSelObj") Then
                If Me.m_SelOBj.Count > 0 Then
                    For Each strLigObj As String In Me.m_SelOBj
                        ' The first six characters of a selection entry are the property id,
                        ' compared with the row's colLigID.
                        If strLigObj.Substring(0, 6) = Me.dgLIGObj.Rows(e.RowIndex).Cells("colLigID").Value Then
                            Dim arrSelObjTemp() As String = strLigObj.Split("-"c)
                            ' Appends the objid part to the cell's incoming value. For example,
                            ' selections "100001-002" and "100001-005" give "002,005," on row
                            ' 100001, with a trailing comma.
                            e.Value &= arrSelObjTemp(1) & ","
                        End If
                    Next
                Else
                    e.Value = ""
                End If
            End If
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(OBJMan), "Fehler beim Formatieren der Zelle " & ex.Message, ex)
        End Try
    End Sub

    Private Sub dgOBJ_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgOBJ.CellFormatting

        Try

            If (e.ColumnIndex >= 0 AndAlso e.RowIndex >= 0) AndAlso _
            (Me.dgOBJ.Columns(e.ColumnIndex).Name = "colRepObj") Then
                ' With an empty selection the cell is cleared. Otherwise rows outside the
                ' selection keep their own value.
                If Me.m_SelOBj.Count > 0 Then

                    For Each strLigObj As String In Me.m_SelOBj
                        ' Matches the full "liegid-objid" string, so the checkbox is ticked only
                        ' for exactly selected objects.
                        If strLigObj = Me.dgOBJ.Rows(e.RowIndex).Cells("colObjLiegId").Value & "-" & Me.dgOBJ.Rows(e.RowIndex).Cells("colObjID").Value Then
                            e.Value = True
                        End If
                    Next

                Else
                    e.Value = ""
                End If
            End If
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(OBJMan), "Fehler beim Formatieren der Zelle " & ex.Message, ex)
        End Try

    End Sub

    Private Sub mnuPrintGDB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrintGDB.Click
        Try
            Dim objSC As New Collections.Specialized.StringCollection
            For Each r As DataGridViewRow In Me.dgLIGObj.Rows
                ' Only properties whose report checkbox is ticked are passed to the print dialog;
                ' a box never clicked holds DBNull.
                If Not IsDBNull(r.Cells(Me.colRepLiegObj.Name).Value) AndAlso r.Cells(Me.colRepLiegObj.Name).Value = True Then objSC.Add(r.Cells(Me.colLigID.Name).Value)
            Next
            ' Opens the print dialog modally, centred on this control, with the collected property
            ' ids.
            Dim f As New FPrintGDB(Me.m_dataSource, objSC)
            f.StartPosition = FormStartPosition.CenterParent
            f.ShowDialog(Me)
        Catch ex As Exception
        End Try
    End Sub


    Private Sub mnuLiegSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLiegSelectAll.Click
        Try
            If dgLIGObj.Rows.Count > 0 Then
                ' Autosizing is off while every checkbox is set, which avoids a column re-measure
                ' per cell. The Finally block restores AllCells and resumes layout even after an
                ' error or when there are no rows.
                dgLIGObj.SuspendLayout()
                Me.dgLIGObj.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
                For Each r As DataGridViewRow In Me.dgLIGObj.Rows
                    r.Cells(Me.colRepLiegObj.Name).Value = True
                Next
            End If

        Catch ex As Exception
        Finally
            Me.dgLIGObj.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            dgLIGObj.ResumeLayout()
        End Try
    End Sub
End Class
