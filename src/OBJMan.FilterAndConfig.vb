' Drives the object-management plug-in's filtered property list, the switch to the configuration
' panel, the add-object dialog and the opening of reports. FillFilterCombos fills each filter
' combo with values from the database plus a leading "*" entry. Ticking chkFilter, pressing
' cmdRefreshFilter or pressing Enter in a combo runs FillLiegListFilter: it takes the list SQL
' from the data layer, lets AdaptFilterSql turn ticked columns into Not Like tests, puts the combo
' texts in as quoted patterns, drops rows the user may not read, totals the object counts and
' fills dgLIGObj. Reports_Click reads the report tick boxes that the filter query adds to that
' list, or else the manually selected objects, and passes the resulting ID lists to an FReports
' window as SQL parameters.
Imports System.Data.Common
Imports TORTERIO
Imports TORTERIO.BLL.LROOE
Imports TORTERIO.LiegtMgmt
Imports TORTERIO.LiegtMgmt.UI.Forms
Imports TORTERIO.LiegtMgmt.UI.Widgets
Imports TORTERIO.LIGMgmt.MStationer
Imports TORTERIO.ObjMan.ObjektMgmt
Imports TORTERIO.ObjMan.StammDatenMgmt
Imports TORTERIO.PlugInLib
Imports TORTERIO.PlugInLib.ManagerBase
Imports TORTERIO.RKVView.CommonUIControls.Tools
Imports TORTERIO.XMLStructure
Imports GarlaRen.LiegtMgmt
Imports GarlaRen.LiegtMgmt.UI.Widgets
Partial Public Class OBJMan
Inherits AbstractPlugInUC
#Region "Constructor and private variables and constants"

    ''' <summary>
    ''' Only rows in the Unchanged state are compared, so added or edited rows, Row included when it
    ''' is one, never count as duplicates. On a matching ID, the grid row bound to Row gets the
    ''' error text and False is returned. Exit For stops after the first ID match, so the result is
    ''' True when no grid row matches Row.
    ''' </summary>
    Private Function CheckID(Row As DataRow) As Boolean
        For Each TestRow As DataRow In DirectCast(dgOBJ.DataSource, DataTable).Select("", "", DataViewRowState.Unchanged)
            If TestRow(colObjID.DataPropertyName).ToString = Row(colObjID.DataPropertyName).ToString Then
                ' Suchen nach zugehöriger Zeile
                For Each dgviewrow As DataGridViewRow In dgOBJ.Rows
                    If CompareRows(dgviewrow.DataBoundItem.row, Row) Then
                        ' Case gefunden!
                        dgviewrow.Cells(colObjID.Name).ErrorText = "Diese ID existiert bereits!"
                        Return False
                    End If
                Next
                Exit For
            End If
        Next
        Return True
    End Function

    Private Sub dgOBJ_UserAddedRow(sender As Object, e As DataGridViewRowEventArgs) _
        Handles dgOBJ.UserAddedRow

    End Sub
    Private Sub dgOBJ_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) _
        Handles dgOBJ.UserDeletingRow
        ' Only the row's Tag is cleared; the deletion itself is not cancelled.
        e.Row.Tag = Nothing
    End Sub

    Private Sub ObjektHinzufügenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) _
        Handles ObjektHinzufügenToolStripMenuItem.Click, mnuAddObjekt.Click

        Try
            ' Uses the first selected property row; with nothing selected, SelectedRows(0) throws
            ' and the Catch shows the error box.
            Dim LigID As String = dgLIGObj.SelectedRows(0).Cells(colLigID.Name).Value
            Dim WEID As String = dgLIGObj.SelectedRows(0).Cells(colWIEinheit.Name).Value

            Dim addObjForm As _
                    New FAddObj(m_dataSource, LigID, WEID) With {.StartPosition = FormStartPosition.CenterParent}
            addObjForm.ShowDialog()
            ' The object list is reloaded after the modal dialog closes, whether or not an object
            ' was added.
            LoadDatenObj()
        Catch ex As Exception
            MsgBox("Fehler beim Öffnen des Fensters. " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub splDatagrids_SplitterMoved(sender As System.Object, e As System.Windows.Forms.SplitterEventArgs) _
        Handles splDatagrids.SplitterMoved

        dgLIGObj.Focus()
    End Sub
    ''' <summary>
    ''' The plan groups are read first so the new ucConfig is built from current data, and
    ''' ConfigFinalized is hooked so the panel can switch back. The menu strip is disposed after any
    ''' click, so it cannot be shown again.
    ''' </summary>
    Private Sub ConfigContext(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs)
        If e.ClickedItem.Text = "Konfiguration" Then
            ReadPlanGroups()
            m_ConfigEdit = New ObjektMgmt.ucConfig(m_Plangroups)

            AddHandler m_ConfigEdit.ConfigFinalized, AddressOf ConfigFinalized
            'show other detail view
            SelectActivePanel("config")
        End If
        DirectCast(sender, ContextMenuStrip).Dispose()

    End Sub

    ''' <summary>
    ''' Ends the configuration view opened by ConfigContext: the editor is disposed and cleared, and
    ''' the list panel is shown again.
    ''' </summary>
    Private Sub ConfigFinalized(sender As Object, e As EventArgs)
        m_ConfigEdit.Dispose()
        m_ConfigEdit = Nothing
        SelectActivePanel("lieglist")

    End Sub

#End Region

#Region "Filter"
    ''' <summary>
    ''' Ticking runs the filtered query and tints the box khaki; unticking reloads the full list
    ''' through FillLigList. ShowFilterStatus and HideFilterStatus have empty bodies.
    ''' </summary>
    Private Sub chkFilter_CheckedChanged(sender As Object, e As EventArgs) Handles chkFilter.CheckedChanged
        If chkFilter.Checked Then
            cmdRefreshFilter_Click(Me, New EventArgs())
            chkFilter.BackColor = Color.Khaki
            ShowFilterStatus()
        Else
            FillLigList()
            chkFilter.BackColor = Color.Transparent
            HideFilterStatus()
        End If

    End Sub
    ''' <summary>
    ''' Every combo gets an extra first row whose first column holds "*", the wildcard that
    ''' FillLiegListFilter turns into "%". This relies on the ValueMember column being the first
    ''' column of each query. Combos filled before a failure keep their data; the connection is
    ''' closed either way.
    ''' </summary>
    Private Sub FillFilterCombos()
        Try
            m_dataSource.OpenConnection()
            Dim dt As DataTable = m_dataSource.RunQuery(My.Resources.sqlLiegLiegID)
            dt.Rows.InsertAt(dt.NewRow(), 0)
            dt.Rows(0)(0) = "*"
            Me.cmbLiegID.ValueMember = "LiegID"
            Me.cmbLiegID.DataSource = dt

            dt = m_dataSource.RunQuery(My.Resources.sqlLiegWEinheit)
            dt.Rows.InsertAt(dt.NewRow(), 0)
            dt.Rows(0)(0) = "*"
            Me.cmbWEinheit.ValueMember = "Wirtschaftskoerper"
            Me.cmbWEinheit.DataSource = dt

            dt = m_dataSource.RunQuery(My.Resources.sqlLiegEigentum)
            dt.Rows.InsertAt(dt.NewRow(), 0)
            dt.Rows(0)(0) = "*"
            Me.cmbEig.ValueMember = "Eigentuemer"
            Me.cmbEig.DataSource = dt

            dt = m_dataSource.RunQuery(My.Resources.sqlLiegAdresse)
            dt.Rows.InsertAt(dt.NewRow(), 0)
            dt.Rows(0)(0) = "*"
            Me.cmbAdresse.ValueMember = "Adresse"
            Me.cmbAdresse.DataSource = dt

            dt = m_dataSource.RunQuery(LiegBearbeitung.GetObjekttypen())
            dt.Rows.InsertAt(dt.NewRow(), 0)
            dt.Rows(0)(0) = "*"
            Me.cmbObjTyp.ValueMember = "objekttyp"
            Me.cmbObjTyp.DataSource = dt

            ' No query feeds the plot number combo; it holds only the "*" row, so its value has to
            ' be typed.
            dt = New DataTable
            dt.Columns.Add("GRSTNr", GetType(String))
            dt.Rows.InsertAt(dt.NewRow(), 0)
            dt.Rows(0)(0) = "*"
            Me.cmbGRSTNr.ValueMember = "GRSTNr"
            Me.cmbGRSTNr.DataSource = dt
            m_dataSource.CloseConnection()

        Catch ex As Exception
            m_dataSource.CloseConnection()
            MsgBox("Fehler beim Laden der Filterwerte!" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the number of rows shown; the return value is set to 0 first, so a failure returns
    ''' 0. The counters are reset so they total only this result.
    ''' </summary>
    Private Function FillLiegListFilter() As Integer
        Dim command As IDbCommand = Nothing
        Try
            m_ObjCount = 0
            m_AufgObjCount = 0
            FillLiegListFilter = 0
            m_dataSource.OpenConnection()
            command = m_dataSource.Connection.CreateCommand
            ' AdaptFilterSql has to run before the substitutions below, because it searches for
            ' the literal text "Like @name".
            command.CommandText = AdaptFilterSql(GarlaRen.LiegtMgmt.DBLayer.GetsqlLiegListFilter_SS)

            ' "*" becomes "%" and single quotes are doubled before the text is wrapped in quotes.
            ' For example, "12*" becomes '12%', "O'B*" becomes 'O''B%', and a lone "*" becomes
            ' '%', which matches any value.
            command.CommandText = command.CommandText.Replace("@liegid", "'" & cmbLiegID.Text.Replace("*", "%").Replace("'", "''") & "'")
            command.CommandText = command.CommandText.Replace("@weinheit", "'" & cmbWEinheit.Text.Replace("*", "%").Replace("'", "''") & "'")
            command.CommandText = command.CommandText.Replace("@adr", "'" & cmbAdresse.Text.Replace("*", "%").Replace("'", "''") & "'")

            command.CommandText = command.CommandText.Replace("@objtyp", "'" & cmbObjTyp.Text.Replace("*", "%").Replace("'", "''") & "'")

            command.CommandText = command.CommandText.Replace("@eig", "'" & cmbEig.Text.Replace("*", "%").Replace("'", "''") & "'")

            ' The plot number text fills three placeholders, and chkFilGrstNr flips all three of
            ' them in AdaptFilterSql.
            command.CommandText = command.CommandText.Replace("@grstnr", "'" & cmbGRSTNr.Text.Replace("*", "%").Replace("'", "''") & "'")
            command.CommandText = command.CommandText.Replace("@eznr", "'" & cmbGRSTNr.Text.Replace("*", "%").Replace("'", "''") & "'")
            command.CommandText = command.CommandText.Replace("@kgnr", "'" & cmbGRSTNr.Text.Replace("*", "%").Replace("'", "''") & "'")

            Dim da As DbDataAdapter = m_dataSource.GetDataAdapter(command)
            Dim dsList As New DataSet()
            da.Fill(dsList)

            Dim dtList As DataTable = dsList.Tables(0)
            'Evaluate permission
            If m_SecPolicy.GroupLevel <> 100 Then
                Dim RowstoRemove As ArrayList = New ArrayList

                For Each row As DataRow In dtList.Rows
                    Try
                        If LROOESecurityProvider.GetInheritedSecPolicyProjectDependend(ProvidedName, row("LIEGID")).AllowRead = False Then
                            RowstoRemove.Add(row)
                        End If

                    Catch ex As Exception
                    'Permission could not be determined: hide row
                        RowstoRemove.Add(row)
                    End Try
                Next
                For Each rowToRemove As DataRow In RowstoRemove
                    dtList.Rows.Remove(rowToRemove)

                Next
            End If

            'Add ObjCount and AufgObjCount from LIGDB to Column
            For Each row In dtList.Rows
                ' The totals cover only the rows left after the permission check; DBNull counts
                ' are skipped.
                If Not IsDBNull(row("ObjCount")) Then m_ObjCount += row("ObjCount")
                If Not IsDBNull(row("AufgObjCount")) Then m_AufgObjCount += row("AufgObjCount")
            Next

            ' AcceptChanges marks all remaining rows as Unchanged. The RepLiegObj column is added
            ' afterwards and starts as DBNull in every row; it is the report tick box that
            ' Reports_Click reads.
            dtList.AcceptChanges()
            dtList.Columns.Add("RepLiegObj", GetType(Boolean))

            m_dt = dtList
            dgLIGObj.Fill(m_dt)
            PublishInfo(dtList)

            FillLiegListFilter = dtList.Rows.Count

            command.Dispose()

            m_dataSource.CloseConnection()

            ' An empty result disables the add-object menu; nothing here enables it again.
            If dtList.Rows.Count = 0 Then
                cmsAddObj.Enabled = False
            End If
        Catch ex As Exception
            If command IsNot Nothing Then command.Dispose()
            m_dataSource.CloseConnection()
            LogHandler.ShowError(GetType(OBJMan), "Fehler " & vbNewLine & ex.Message, ex)
        End Try
    End Function

    Private Function AdaptFilterSql(sql As String) As String
        If chkFilLiegID.Checked Then sql = sql.Replace("Like @liegid", " Not Like @liegid")
        If chkFilWIEin.Checked Then sql = sql.Replace("Like @weinheit", " Not Like @weinheit")
        If chkFilAdr.Checked Then sql = sql.Replace("Like @adr", " Not Like @adr")
        If chkFilObjtyp.Checked Then sql = sql.Replace("Like @objtyp", " Not Like @objtyp")
        If chkFilGrstNr.Checked Then sql = sql.Replace("Like @grstnr", " Not Like @grstnr")
        If chkFilGrstNr.Checked Then sql = sql.Replace("Like @eznr", " Not Like @eznr")
        If chkFilGrstNr.Checked Then sql = sql.Replace("Like @kgnr", " Not Like @kgnr")
        If chkFilEig.Checked Then sql = sql.Replace("Like @eig", " Not Like @eig")
        Return sql
    End Function

    Private Sub ShowFilterStatus()

    End Sub

    Private Sub HideFilterStatus()

    End Sub

    Private Sub cmdRefreshFilter_Click(sender As Object, e As EventArgs) Handles cmdRefreshFilter.Click
        ' The button has no effect unless the filter is switched on.
        If chkFilter.Checked Then FillLiegListFilter()
    End Sub

    Private Sub cmbLiegID_KeyDown(sender As Object, e As KeyEventArgs) Handles _
        cmbGRSTNr.KeyDown, cmbAdresse.KeyDown, cmbWEinheit.KeyDown, cmbLiegID.KeyDown, cmbObjTyp.KeyDown
        ' cmbEig is not among the handled combos, so Enter there does not refresh the list.
        If Me.chkFilter.Checked And e.KeyCode = Keys.Enter Then Me.FillLiegListFilter()
    End Sub

    ''' <summary>
    ''' These handlers only recolour their check box; the query changes only on the next refresh.
    ''' </summary>
    Private Sub chkWIEin_CheckedChanged(sender As Object, e As EventArgs) Handles chkFilWIEin.CheckedChanged

        ColorChange(sender)


    End Sub

    Private Sub chkFilAdr_CheckStateChanged(sender As Object, e As EventArgs) Handles chkFilAdr.CheckStateChanged
        ColorChange(sender)


    End Sub

    Private Sub chkFilEig_CheckStateChanged(sender As Object, e As EventArgs) Handles chkFilEig.CheckStateChanged
        ColorChange(sender)


    End Sub

    Private Sub chkFilGrstNr_CheckStateChanged(sender As Object, e As EventArgs) Handles chkFilGrstNr.CheckStateChanged
        ColorChange(sender)


    End Sub

    Private Sub chkFilLiegID_CheckStateChanged(sender As Object, e As EventArgs) Handles chkFilLiegID.CheckStateChanged
        ColorChange(sender)


    End Sub

    Private Sub chkFilObjtyp_CheckStateChanged(sender As Object, e As EventArgs) Handles chkFilObjtyp.CheckStateChanged
        ColorChange(sender)


    End Sub
    ''' <summary>
    ''' Light red (255,192,192) marks a ticked, excluding column and light green an unticked one.
    ''' IIf evaluates both colours and returns Object, hence the CType back to Color.
    ''' </summary>
    Private Sub ColorChange(tChekcBox As CheckBox)
        With tChekcBox
            .BackColor = CType(IIf(tChekcBox.Checked, Color.FromArgb(255, 192, 192), _
                Color.FromArgb(192, 255, 192)), Color)
        End With
    End Sub

#End Region
    ''' <summary>
    ''' Open the help page of the object management in the .chm help file
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub HelpClicked(ByVal sender As Object, ByVal e As EventArgs)
        PlugInManager.ShowHelp(Me, "ms-its:hilfesystem.chm::/Objektmanagement.chm::/Objektmanagement.htm#ObjUeberschrift")
    End Sub

    Private Sub Reports_Click(sender As Object, e As EventArgs)


        Try

            ' In the property branch this single slot is reused for the first object ID and the
            ' array grows from there.
            Dim objids() As String = {"000000-000-000"}

            Dim reportTitle As String = ""
            ' Liegenschaften checken
            m_ReportLiegIds = String.Empty
            m_ReportObjIds = String.Empty
            m_ReportManLiegIds = String.Empty
            m_ReportManObjIds = String.Empty
            Dim m_ReportLiegIdsaussen As String = ""
            ' Each ticked row adds to three lists. For example, ticked IDs A1 and B2 give
            ' 'A1','B2' for the quoted list, A1,B2 for the plain list and 'A1-000','B2-000' for
            ' the outer list.
            For Each dgliegrow As DataGridViewRow In dgLIGObj.Rows
                If Not IsDBNull(dgliegrow.Cells(colRepLiegObj.Name).Value) Then
                    If dgliegrow.Cells(colRepLiegObj.Name).Value = True Then
                        m_ReportLiegIds &= "'" & Convert.ToString(dgliegrow.Cells(colLigID.Name).Value).Replace("'", "''") & "',"
                        m_ReportManLiegIds &= dgliegrow.Cells(colLigID.Name).Value & ","
                        m_ReportLiegIdsaussen &= "'" & Convert.ToString(dgliegrow.Cells(colLigID.Name).Value).Replace("'", "''") & "-000',"

                    End If
                End If
            Next
            ' The trailing comma is cut off. With nothing ticked, the list becomes '' (two
            ' quotes), which later checks treat as "no property chosen".
            If m_ReportLiegIds <> String.Empty Then
                m_ReportLiegIds = CType(m_ReportLiegIds, String).Substring(0, CType(m_ReportLiegIds, String).Length - 1)
                m_ReportManLiegIds = m_ReportManLiegIds.TrimEnd(",")
                m_ReportLiegIdsaussen = CType(m_ReportLiegIdsaussen, String).Substring(0, CType(m_ReportLiegIdsaussen, String).Length - 1)
            Else
                m_ReportLiegIds = "''"
                m_ReportManLiegIds = ""
            End If
            '-----------------------------------------------------
            If m_SelOBj.Count > 0 AndAlso m_ReportLiegIds = "''" Then
                objids = m_SelOBj.ToArray()
                For Each objidf As String In m_SelOBj
                    m_ReportObjIds += "'" & objidf & "',"
                Next
            Else
                Dim lngVar As Int32 = 0
                For Each strLIEGIDTEMP As String In m_ReportLiegIds.Split(",")
                    ' Each quoted ID from the list is compared directly in the SQL; with the ''
                    ' marker, the query looks for liegid = ''.
                    Dim strsql As String = "select * from t_objekt where liegid =" & strLIEGIDTEMP
                    Dim dt As DataTable = m_dataSource.RunQuery(strsql)
                    For Each dgobjrow As DataRow In dt.Rows

                        objids(lngVar) = dgobjrow("liegid") & "-" & dgobjrow("objid")
                        m_ReportObjIds += "'" & dgobjrow("liegid") & "-" & dgobjrow("objid") & "',"
                        lngVar += 1
                        ' The array grows by one after each write so that the next index exists.
                        ' The final ReDim drops the unused last slot, and with no rows (lngVar 0)
                        ' it leaves an empty array.
                        ReDim Preserve objids(lngVar)
                    Next
                Next
                ReDim Preserve objids(lngVar - 1)
            End If
            m_ReportObjIds = m_ReportObjIds.TrimEnd(",")


            ' Manually selected objects always go into the manual list, whichever branch supplied
            ' objids.
            If m_SelOBj.Count > 0 Then
                For Each row In m_SelOBj
                    m_ReportManObjIds += row & ","
                Next
            End If

            m_ReportManObjIds = m_ReportManObjIds.TrimEnd(",")


            ' The report opens when there are object IDs or ticked properties; otherwise the user
            ' is asked to choose properties.
            If m_ReportObjIds <> String.Empty OrElse m_ReportLiegIds <> "''" Then


                Dim rp As New TORTERIO.BLL.LROOE.FReports(PlugInManager.ReportsPath, "OBJ", objids, m_dataSource.Connection, reportTitle, _
                LROOESecurityProvider.CurrentUser.Name, ReportWindowStyle.SingleWindow, EnumReportAusgabe.Anzeige)
                rp.Filter = TORTERIO.BLL.LROOE.FReports.FilterScope.Everything

                AddHandler rp.FormClosing, AddressOf ReportFormClosing
                AddHandler rp.ArrangeReportWindows, AddressOf ArrangeReportWindows
                AddHandler rp.MinimizeReportWindows, AddressOf MinimizeWindows
                AddHandler rp.RestoreReportWindows, AddressOf RestoreWindows
                AddHandler rp.UpdateReportDataSetEvent, AddressOf UpdateReportDataSet

                rp.SQLParameters.Add("@lids", m_ReportLiegIds)
                rp.SQLParameters.Add("@oids", m_ReportObjIds)
                rp.SQLParameters.Add("@aussen", m_ReportLiegIdsaussen)
                ' Each manual list is passed as a single quoted literal, for example 'A1,B2'.
                rp.SQLParameters.Add("@Manlids", "'" & m_ReportManLiegIds & "'")
                rp.SQLParameters.Add("@Manoids", "'" & m_ReportManObjIds & "'")
                ' The object combo in the report window is enabled only when no property was
                ' ticked.
                If m_ReportLiegIds.ToString().Replace("'", "") = String.Empty Then
                    rp.ComboObjEnabled = True
                Else
                    rp.ComboObjEnabled = False
                End If

                ' Open report windows are kept in m_ReportWindows under their ID.
                m_ReportWindows.Add(rp.ID, rp)
                rp.StartPosition = FormStartPosition.CenterScreen
                rp.Show()
            Else
                MsgBox("Bitte wählen sie zuerst die Liegenschaften aus, über welche Sie Informationen erhalten wollen!", MsgBoxStyle.Information, "Liegenschaftskurzinfo...")
            End If
        Catch ex As Exception
            MsgBox("Fehler beim Öffnen des Berichts. " & ex.Message, MsgBoxStyle.Critical)
        End Try


    End Sub
End Class
