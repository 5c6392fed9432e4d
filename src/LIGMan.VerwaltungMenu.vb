' Handlers for the administration menu of the property list. Two bulk routines work in sequence.
' The first creates one ixgroup per t_liegenschaft row and links matching fmsproject rows to it
' through ixxtab. The second reads an Excel sheet and links users to those groups, finding each
' group by the remark the first routine wrote, so the group import must run first. The remaining
' handlers open dialogs, zoom the map to a selected property's parcel, tick or untick the area-sum
' column before recomputing the area, and save or reset the stored grid view.
Imports TORTERIO
Imports TORTERIO.BLL
Imports CommonUIControls
Imports TORTERIO.XMLStructure
Imports TORTERIO.PlugInLib
Imports RKVView.BLL
Imports TORTERIO.BLL.FMWPFLayer
Imports CommonUIControls.WPF_Content
Imports TORTERIO.TORTERIOGlobal
Imports TORTERIO.TORTERIO2DEngine
Imports TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects

Partial Public Class LIGMan
    Inherits AbstractPlugInUC

    ''' <summary>
    ''' After a Yes answer, inserts a group per property row. The group's name is "LG " plus
    ''' wirtschaftskoerper and its remark is "Liegenschaftsgruppe-" plus liegid, and that remark is
    ''' the key the user-assignment import later searches for. Each matching project is then linked
    ''' to the new group.
    ''' </summary>
    Private Sub cmnuLiegenschaftsgruppeIMS_Click(sender As Object, e As System.EventArgs) Handles cmnuLiegenschaftsgruppeIMS.Click

        Try

            If (MsgBox("Wollen Sie die Liegenschaftsgruppen anlegen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then

                Dim V_datasource As XMLStructure.TORTERIODataSource = Me.m_datasource

                Dim insupmgrgroups As InsertUpateManager
                Dim sql As String = "select * from t_liegenschaft"
                Dim dtl As DataTable = m_datasource.RunQuery(sql)

                For Each rowLIEG As DataRow In dtl.Rows
                    insupmgrgroups = New InsertUpateManager(V_datasource, "ixgroup")
                    insupmgrgroups.AddDataParameter("name", "LG " & rowLIEG("wirtschaftskoerper"))
                    insupmgrgroups.AddDataParameter("remark", "Liegenschaftsgruppe-" & rowLIEG("liegid"))
                    insupmgrgroups.PerformInsert()

                    ' The new group's ID is read back as the highest ID in ixgroup, so this relies
                    ' on the row just inserted carrying the largest ID.
                    Dim NewGroupID As Integer = FMCommon.GetMaxAutoIDFromTable(m_datasource, "ixgroup", "ID")

                    ' The property's own project and its objects' projects are linked: liegid 12
                    ' matches rkv_key 12 and 12-001, not 120.
                    Dim sql1 As String = "select * from fmsproject where rkv_key = '" & Replace(rowLIEG("liegid").ToString(), "'", "''") & "' or rkv_key like '" & Replace(rowLIEG("liegid").ToString(), "'", "''") & "-%'"
                    Dim dtp As DataTable = m_datasource.RunQuery(sql1)

                    ' A property with no matching project still keeps its group, only without
                    ' links.
                    If dtp.Rows.Count > 0 Then
                        For Each row As DataRow In dtp.Rows
                            Dim insupmgr As New InsertUpateManager(V_datasource, "ixxtab")
                            ' Each link row stores the project ID in id1 and the group ID in id2.
                            insupmgr.AddDataParameter("xid", 4)
                            insupmgr.AddDataParameter("id1", row("id"))
                            insupmgr.AddDataParameter("id2", NewGroupID)
                            insupmgr.PerformInsert()
                        Next
                    End If
                Next

                ' Shown only when every property has been processed; an exception ends the loop
                ' midway and leaves the groups already inserted in place.
                MsgBox("durch")

            End If

        Catch ex As Exception
            LogHandler.ShowError(GetType(LIGMan), "Fehler bei Import " & ex.Message, ex)
        End Try

    End Sub

    Private Sub LiegenschaftszuweisungUserliegToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles LiegenschaftszuweisungUserliegToolStripMenuItem.Click

        Try

            If (MsgBox("Zuweisung zwischen User und lieg", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes) Then


                ' Excel is driven through late binding, so its members are resolved only at run
                ' time and the machine must have Excel installed.
                Dim xl As Object = CreateObject("Excel.Application")
                xl.Visible = True
                xl.Workbooks.Open("C:\Users\jdoe\Desktop\Firma\IMS\Objektimport\Objektliste.xlsx")
                Dim xcelblock As Object = xl.Workbooks(1)
                Dim xcelsheet As Object = xl.Worksheets(1)
                Dim xcelcell As Object = xcelsheet.Range("A1")
                ' 2. Array definieren und mit dem Excel-Zellbereich füllen
                Dim myArray As Array
                myArray = xcelsheet.UsedRange.Value2
                ' Value2 of a multi-cell range gives a 1-based two-dimensional array, so
                ' myArray(j, 1) is column A of sheet row j.
                myArray = xcelsheet.Range("A1:Z200").Value2


                ' Row 1 is treated as a header; at most rows 2 to 200 are read, and reading stops
                ' at the first row whose columns A and B are both empty.
                For j As Integer = 2 To 200

                    ' Empty cells come back as Nothing, and in Visual Basic string comparison
                    ' Nothing equals String.Empty, so blank rows end the loop.
                    If myArray(j, 1) = String.Empty AndAlso myArray(j, 2) = String.Empty Then
                        Exit For
                    End If

                    Dim usrName As String
                    ' Column A holds the property key that is matched against the group remark
                    ' suffix.
                    usrName = myArray(j, 1)


                    Dim akuser As String
                    akuser = myArray(j, 9)

                    Dim zetuser As String
                    zetuser = myArray(j, 10)

                    Dim userID As String
                    userID = ""
                    ' Both name orders are accepted. A name not listed here leaves userID empty,
                    ' and no link is inserted for it.
                    If akuser = "Muster Anna" OrElse akuser = "Anna Muster" Then
                        userID = "5"
                    ElseIf akuser = "Bernd Beispiel" Then
                        userID = "6"
                    ElseIf akuser = "Carl Probe" OrElse akuser = "Probe Carl" Then
                        userID = "3"
                    ElseIf akuser = "Test Dora" OrElse akuser = "Dora Test" Then
                        userID = "4"
                    End If

                    Dim sql As String
                    ' The group the property's group import created for this key.
                    sql = "select * from ixgroup where remark = 'Liegenschaftsgruppe-" & Replace(usrName, "'", "''") & "'"
                    Dim dt As DataTable = m_datasource.RunQuery(sql)

                    ' Only the first matching group is used. A key without a group, or an
                    ' unrecognised name, skips the insert without any message.
                    If dt.Rows.Count > 0 AndAlso userID <> "" Then
                        Dim insupmgr As New InsertUpateManager(m_datasource, "ixxtab")
                        insupmgr.AddDataParameter("xid", 1)
                        insupmgr.AddDataParameter("id1", userID)
                        insupmgr.AddDataParameter("id2", dt.Rows(0)("id"))
                        insupmgr.PerformInsert()
                    End If

                    ' The reset matters because a column-J name that matches no branch would
                    ' otherwise keep the column-I user's ID and link that user a second time.
                    userID = ""
                    ' This list accepts one name more than the column-I list.
                    If zetuser = "Muster Anna" OrElse zetuser = "Anna Muster" Then
                        userID = "5"
                    ElseIf zetuser = "Bernd Beispiel" Then
                        userID = "6"
                    ElseIf zetuser = "Carl Probe" OrElse zetuser = "Probe Carl" Then
                        userID = "3"
                    ElseIf zetuser = "Test Dora" OrElse zetuser = "Dora Test" Then
                        userID = "4"
                    ElseIf zetuser = "Fiktiv Emil" Then
                        userID = "7"
                    End If


                    ' The group lookup from column A is reused. If both columns name the same
                    ' user, two identical link rows are inserted.
                    If dt.Rows.Count > 0 AndAlso userID <> "" Then
                        Dim insupmgr As New InsertUpateManager(m_datasource, "ixxtab")
                        insupmgr.AddDataParameter("xid", 1)
                        insupmgr.AddDataParameter("id1", userID)
                        insupmgr.AddDataParameter("id2", dt.Rows(0)("id"))
                        insupmgr.PerformInsert()
                    End If

                Next
                MsgBox("durch")
            End If



        Catch ex As Exception
            LogHandler.ShowError(GetType(LIGMan), "Fehler beim Import " & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' The form is shown modeless and stays open after the handler returns, so it is not disposed
    ''' here.
    ''' </summary>
    Private Sub GKOOEAnlegenGrundstückeToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles GKOOEAnlegenGrundstückeToolStripMenuItem.Click
        Try
            Dim YOYO As New FGrundstueckeAnlegen(m_datasource)
            YOYO.StartPosition = FormStartPosition.CenterParent

            YOYO.Show()
        Catch ex As Exception
            LogHandler.ShowError(GetType(LIGMan), "Fehler " & ex.Message, ex)
        End Try

    End Sub

    Private Sub cmdVerwaltung_Click(sender As Object, e As EventArgs) Handles cmdVerwaltung.Click
        ' Opens the administration context menu 10 pixels right and down from the button's corner.
        cmsVerwaltung.Show(sender, 10, 10)
    End Sub

    Private Sub cmnuObjektSortieren_Click(sender As Object, e As System.EventArgs) Handles cmnuDokumenteSortieren.Click
        Try
            ' The dialog is modal, so Dispose runs only after the user closes it.
            Dim DlgShow As Form = New FObjektsortierung(Me.m_datasource)
            DlgShow.StartPosition = FormStartPosition.CenterParent
            Dim hIcon As IntPtr = My.Resources.Liegenschaftsmanagement.GetHicon()
            DlgShow.Icon = System.Drawing.Icon.FromHandle(hIcon)
            DlgShow.ShowDialog()
            DlgShow.Dispose()
            ' Icon.FromHandle does not take ownership of the native icon created by GetHicon, so
            ' the handle is released separately, after the dialog that used it is gone.
            M_Shared.ReleaseIconHandle(hIcon)
        Catch ex As Exception
            LogHandler.ShowError(GetType(OBJMan), "Fehler beim Öffnen der Fensters " & ex.Message, ex)
        End Try
    End Sub


    Private Sub cmnuZoomToLiegenschaft_Click(sender As Object, e As System.EventArgs) Handles cmnuZoomToLiegenschaft.Click

        Try

            ' Uses the first selected row; with no selection, SelectedRows(0) throws and the catch
            ' reports the error.
            Dim liegid As String = dgLIG.SelectedRows(0).Cells("colLigID").Value

            ' Only the first parcel assigned to the property is used to locate it on the map.
            Dim sql As String = "select * from T_LIEG_ZUW_GRST where liegid = '" & Replace(liegid, "'", "''") & "'"

            Dim dt As DataTable = m_datasource.RunQuery(sql)

            If dt.Rows.Count > 0 Then

                Dim kgnr As String = dt.Rows(0)("kgnr")
                Dim gstnr As String = dt.Rows(0)("gstnr")

                Dim gd As TORTERIODocuments.TORTERIOGDocument = XMLStructure.XMLDocument.XMLDoc.CurrentXMLDoc.GraphDoc

                ' Scans every graph object for a node whose KG and GNR theme fields equal the
                ' parcel's kgnr and gstnr. The first match is zoomed to and selected, and the scan
                ' then stops, so a property with no matching node leaves the map unchanged.
                For Each ul As TORTERIOGraphObjects.TORTERIOGBase In gd.GraphObjects
                    Dim curNode As TORTERIOGraphNode = CType(ul.AttachedObjects(), TORTERIOGraphNode)
                    ' Objects without an attached node, or lacking either field, are skipped
                    ' before the values are compared.
                    If (Not curNode Is Nothing) AndAlso (curNode.ThemeFieldValColl.ContainsKey("KG")) AndAlso (curNode.ThemeFieldValColl.ContainsKey("GNR")) Then
                        If curNode.ThemeFieldValColl("KG") = kgnr AndAlso curNode.ThemeFieldValColl("GNR") = gstnr Then
                            PlugInManager.ZoomOnElement(ul, 4)
                            ul.SelectMe(False)
                            Exit For
                        End If
                    End If
                Next

            End If

        Catch ex As Exception
            LogHandler.ShowError(GetType(LIGMan), "Fehler beim Springen zur Liegenschaft" & vbCrLf & ex.Message, ex)
        End Try

    End Sub

    Private Sub MnuAddLieg_Click(sender As Object, e As System.EventArgs) Handles mnuAddLieg.Click

    End Sub

    ''' <summary>
    ''' Ticks the area-sum cell in each row, then recalculates the area in Finally so the total is
    ''' refreshed even when a row fails.
    ''' </summary>
    Private Sub MnuAlleAuswaehlen_Click(sender As Object, e As System.EventArgs) Handles mnuAlleAuswaehlen.Click

        Dim row As DataGridViewRow

        Try

            If dgLIG.Rows.Count > 0 Then
                ' SuspendLayout is paired with ResumeLayout in Finally, so layout always resumes.
                dgLIG.SuspendLayout()
                For Each row In dgLIG.Rows
                    row.Cells(Me.colAreaSum.Name).Value = True
                Next
            End If

        Catch ex As Exception

        Finally
            dgLIG.ResumeLayout()
            CalcArea()
        End Try

    End Sub

    ''' <summary>
    ''' Mirror of the select-all handler: unticks every area-sum cell and recalculates.
    ''' </summary>
    Private Sub MnuKeinewaehlen_Click(sender As Object, e As System.EventArgs) Handles mnuKeinewaehlen.Click

        Dim row As DataGridViewRow

        Try
            If dgLIG.Rows.Count > 0 Then
                dgLIG.SuspendLayout()
                For Each row In dgLIG.Rows
                    row.Cells(Me.colAreaSum.Name).Value = False
                Next
            End If
        Catch ex As Exception

        Finally
            dgLIG.ResumeLayout()
            CalcArea()
        End Try

    End Sub

    Private Sub cmdSaveLIGAnsicht_Click(sender As Object, e As System.EventArgs) Handles cmdSaveLIGAnsicht.Click


        Try
            ' Stores the grid's current layout under the plug-in name, the view key "Uebersicht"
            ' and the current user's ID.
            SaveAdvancedDataGridAnsicht(m_datasource, dgLIG, ProvidedName, "Uebersicht", PlugInManager.Instance.SecurityProvider.CurrentUser.ID)
            SaveAdvancedDataGridAnsicht(m_datasource, dgLIG, ProvidedName, "Uebersicht", PlugInManager.Instance.SecurityProvider.CurrentUser.ID)

            MsgBox("Speichern der Ansichtseinstellungen erfolgreich", MsgBoxStyle.Information)
        Catch ex As Exception
            LogHandler.ShowError(GetType(LIGMan), "Fehler beim Speichern der Ansicht " & vbCrLf & ex.Message, ex)
        End Try

    End Sub


    Private Sub LGAnsichtZurücksetzen_Click(sender As Object, e As System.EventArgs) Handles LGAnsichtZurücksetzen.Click


        Try

            ' The stored view for this user is deleted first, so none remains for the same key
            ' when the load handler runs again.
            DeleteADGVListenansicht(m_datasource, ProvidedName, "Uebersicht", PlugInManager.Instance.SecurityProvider.CurrentUser.ID, dgLIG)
            ' Clearing the controls before InitializeComponent keeps the designer controls from
            ' being added a second time next to the old ones. The load handler then refills the
            ' rebuilt grid.
            Me.Controls.Clear()

            InitializeComponent()
            LIGMan_OnLoad(sender, e)

            MsgBox("Ansicht zurücksetzen wurde erfolgreich durchgesetzt", MsgBoxStyle.Information)

        Catch ex As Exception
            LogHandler.ShowError(GetType(LIGMan), "Fehler beim Zurücksetzen der Ansicht " & vbCrLf & ex.Message, ex)
        End Try

    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click

        Try

            ' Opens the reference-values form modeless, passing the same data source.
            Dim bz As New Bezugsgroessen(Me.m_datasource)
            bz.Show()

        Catch ex As Exception
            LogHandler.ShowError(GetType(LIGMan), "Fehler bei den Bezugsgrößen " & vbCrLf & ex.Message, ex)
        End Try

    End Sub
End Class
