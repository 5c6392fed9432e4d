Imports System.Reflection
Imports GarlaRen
Imports TORTERIO
Imports TORTERIO.BLL.LROOE

''' <summary>The property list of LIGMan.</summary>
Public Class LIGManTests
    Implements IDisposable

    ''' <summary>Errors the UI thread raised while a window was made (Mono would otherwise close every window).</summary>
    Private ReadOnly m_uiErrors As New List(Of Exception)
    ''' <summary>
    ''' Kept in a field so that Dispose removes the very delegate that was added; RemoveHandler with
    ''' a second lambda of the same body would not match it, and the handler would stay attached to
    ''' the shared Application.ThreadException event after the test.
    ''' </summary>
    Private ReadOnly m_onUiError As Threading.ThreadExceptionEventHandler = Sub(o, e) m_uiErrors.Add(e.Exception)

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test and disposes it afterwards, so every
    ''' test collects UI-thread errors from its own start to its own end.
    ''' </summary>
    Public Sub New()
        AddHandler Application.ThreadException, m_onUiError
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler Application.ThreadException, m_onUiError
        ' Runs after the test body, so a test whose windows raised a UI-thread exception fails
        ' here even when all its own assertions passed.
        Assert.Empty(m_uiErrors)
    End Sub

    ''' <summary>
    ''' Inserts one T_LIEGENSCHAFT row with a fixed object type and address, so tests only vary the
    ''' ID, the Wirtschaftskoerper and the owner; gstfl is optional and defaults to no value.
    ''' </summary>
    Private Shared Sub AddProperty(liegId As String, wirtschaftseinheit As String, eigentuemer As String, Optional gstfl As Object = Nothing)
        ' The two-argument If passes DBNull.Value when gstfl is Nothing, so the parameter reaches
        ' the database as SQL NULL rather than as a missing value.
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT (LIEGID, Wirtschaftskoerper, Eigentuemer, Objekttyp, Strasse, Hausnr, PLZ, Ort, gstfl) VALUES (@p0, @p1, @p2, 'Amt', 'Hauptstraße', '1', '4020', 'Linz', @p3)", liegId, wirtschaftseinheit, eigentuemer, If(gstfl, DBNull.Value))
    End Sub

    ''' <summary>
    ''' Reads colLigID from every grid row except the trailing new-row placeholder, so the result
    ''' holds only the properties the list really shows.
    ''' </summary>
    Private Shared Function ListedIds(lig As LIGMan) As List(Of String)
        Return lig.dgLIG.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("colLigID").Value)).ToList()
    End Function

    ''' <summary>
    ''' First throws InvalidOperationException when no row carries the ID, so a property missing
    ''' from the list fails the test at this call.
    ''' </summary>
    Private Shared Function RowOf(lig As LIGMan, liegId As String) As DataGridViewRow
        Return lig.dgLIG.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("colLigID").Value) = liegId)
    End Function

    ''' <summary>Clicks a row of the property list (it becomes the current and only selected row).</summary>
    Private Shared Sub SelectRow(lig As LIGMan, liegId As String)
        ' Setting CurrentCell moves the current row to the property; the selection is then cleared
        ' and rebuilt so only that row counts as selected for the menu and zoom handlers.
        lig.dgLIG.CurrentCell = RowOf(lig, liegId).Cells("colObjekttyp")
        lig.dgLIG.ClearSelection()
        lig.dgLIG.CurrentRow.Selected = True
    End Sub

    ''' <summary>Calls a (private) handler of the plug-in as its event would.</summary>
    Private Shared Sub Raise(target As Object, handler As String, ParamArray args() As Object)
        ' GetMethod finds public or non-public instance methods by name only, so it returns
        ' Nothing for an unknown name and throws AmbiguousMatchException for an overloaded one;
        ' exceptions from the handler reach the test wrapped in TargetInvocationException.
        target.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Sub

    ''' <summary>Clicks a cell of the property list (CellContentClick as the grid raises it).</summary>
    Private Shared Sub ClickCell(lig As LIGMan, liegId As String, column As DataGridViewColumn)
        ' The event arguments carry the column's index and the row's current grid index, which is
        ' the pair the grid's own CellContentClick would hand to the handler.
        Raise(lig, "dgLIG_CellContentClick", lig.dgLIG, New DataGridViewCellEventArgs(column.Index, RowOf(lig, liegId).Index))
    End Sub

    Private Shared Function Field(Of T)(target As Object, name As String) As T
        ' Only non-public instance fields are found; when the field holds Nothing, CType returns
        ' Nothing, which lets a test assert that no editor was created.
        Return CType(target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target), T)
    End Function

    ''' <summary>
    ''' With the default filter, properties whose owner is AUFGELASSEN are left out of the first
    ''' list; Load_UnfilteredListShowsAufgelasseneInRed covers the same kind of row once the filter
    ''' is off.
    ''' </summary>
    <Fact>
    Public Sub Load_ListsPropertiesWithoutAufgelassene()
        AddProperty("100001", "Amtshaus Nord", "Land")
        AddProperty("100002", "Altes Lager", "AUFGELASSEN")
        Using window As New Form()
            ' Both rows exist before the plug-in is shown and no refresh is triggered, so the
            ' exclusion has to happen in the initial load.
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            Dim ids = ListedIds(lig)
            Assert.Contains("100001", ids)
            Assert.DoesNotContain("100002", ids)
        End Using
    End Sub

    ''' <summary>
    ''' Checks one filter through three states: a plain ID match, the same ID negated, and the
    ''' filter switched off entirely.
    ''' </summary>
    <Fact>
    Public Sub Filter_ByLiegIdThenNegatedThenOff()
        AddProperty("200001", "Filterhaus A", "Land")
        AddProperty("200002", "Filterhaus B", "Land")
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            ' The trailing asterisk makes the WE text a pattern that matches both rows of this
            ' test, which keeps rows left behind by other tests out of the exact Equal checks
            ' below.
            lig.cmbWEinheit.Text = "Filterhaus*"
            lig.cmbLiegID.Text = "200001"
            ' Enter in the LiegID box starts the filter through the private KeyDown handler; only
            ' 200001 remains because the exact ID and the WE pattern both apply.
            Raise(lig, "cmbLiegID_KeyDown", lig.cmbLiegID, New KeyEventArgs(Keys.Enter))
            Assert.Equal({"200001"}, ListedIds(lig))

            ' The negation box turns only the ID condition around: with 200001 still typed in and
            ' the WE pattern still active, 200001 drops out and 200002 is the one row left.
            lig.chkFilLiegID.Checked = True
            lig.cmdRefreshFilter.PerformClick()
            Assert.Equal({"200002"}, ListedIds(lig))

            ' Unchecking chkFilter without a refresh click is expected to reload the full list at
            ' once, so both rows appear whatever the negation box says.
            lig.chkFilter.Checked = False
            Assert.Contains("200001", ListedIds(lig))
            Assert.Contains("200002", ListedIds(lig))
        End Using
    End Sub

    ''' <summary>
    ''' Negation here applies to the WE condition instead of the ID condition.
    ''' </summary>
    <Fact>
    Public Sub Filter_NegatedWirtschaftseinheitListsTheOthers()
        AddProperty("200101", "Negiert A", "Land")
        AddProperty("200102", "Negiert B", "Land")
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            ' 20010* matches 200101 and 200102; the negated WE value Negiert A then drops 200101,
            ' leaving 200102.
            lig.cmbLiegID.Text = "20010*"
            lig.cmbWEinheit.Text = "Negiert A"
            lig.chkFilWIEin.Checked = True
            Raise(lig, "cmbLiegID_KeyDown", lig.cmbLiegID, New KeyEventArgs(Keys.Enter))
            Assert.Equal({"200102"}, ListedIds(lig))
        End Using
    End Sub

    ''' <summary>
    ''' A click on the ID link swaps the list panel for the editor inside panMain; cancelling swaps
    ''' back and reloads the list from the database.
    ''' </summary>
    <Fact>
    Public Sub Open_LinkOpensEditorAndFinalizeReloadsList()
        AddProperty("300001", "Editierhaus", "Land")
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            ' The link column is colLigID, so this is the click on the property's ID link.
            ClickCell(lig, "300001", lig.colLigID)
            Dim editor = Field(Of LiegBearbeitung)(lig, "m_LiegBearbeitung")
            Assert.True(editor.Visible)
            Assert.Contains(editor, lig.panMain.Controls.Cast(Of Control)())
            Assert.False(lig.panLiegList.Visible)

            ' The database changes behind the open editor, and Cancel saves nothing, so the new
            ' name can reach the grid only if closing the editor reads the list again.
            TestHost.Exec("UPDATE T_LIEGENSCHAFT SET Wirtschaftskoerper = 'Editierhaus neu' WHERE LIEGID = '300001'")
            editor.cmdCancelLieg.PerformClick()
            Assert.True(lig.panLiegList.Visible)
            ' The editor is checked as removed from panMain's controls, not only hidden, so a
            ' later open has to place a control there again.
            Assert.DoesNotContain(editor, lig.panMain.Controls.Cast(Of Control)())
            Assert.Equal("Editierhaus neu", CStr(RowOf(lig, "300001").Cells("colWIEinheit").Value))
        End Using
    End Sub

    ''' <summary>
    ''' Opening and cancelling one editor first checks that a drawing selection can still open a new
    ''' one afterwards.
    ''' </summary>
    <Fact>
    Public Sub DrawingSelection_OpensTheEditorAfterAnEditorWasClosed()
        AddProperty("300101", "Auswahlhaus C", "Land")
        ' GraphDoc belongs to the shared session, so its selection is cleared in Finally to keep
        ' it empty for later tests.
        Dim doc = TestHost.Session.Document.GraphDoc
        Try
            Using window As New Form()
                Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
                ClickCell(lig, "300101", lig.colLigID)
                Field(Of LiegBearbeitung)(lig, "m_LiegBearbeitung").cmdCancelLieg.PerformClick()
                ' A bare graph object with only RKVId set is enough here; its RKVId equals the
                ' LiegID, which is the case that opens an editor.
                doc.SelectedObjects.Add(New TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects.TORTERIOGBase With {.RKVId = "300101"})
                ' The test calls SelectedGraphElementsChanged directly with the document's
                ' selection rather than raising any event of the document.
                lig.SelectedGraphElementsChanged(doc.SelectedObjects)
                Assert.True(Field(Of LiegBearbeitung)(lig, "m_LiegBearbeitung").Visible)
            End Using
        Finally
            doc.SelectedObjects.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' The Neu entry of the list's context menu opens the editor in add mode.
    ''' </summary>
    <Fact>
    Public Sub Create_NeuOpensEditorInAddMode()
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            ' The menu handler receives the clicked item in its event arguments, so passing
            ' mnuAddLieg reaches the add branch without opening the menu.
            Raise(lig, "cmnuLieg_ItemClicked", lig.cmnuLieg, New ToolStripItemClickedEventArgs(lig.mnuAddLieg))
            Dim editor = Field(Of LiegBearbeitung)(lig, "m_LiegBearbeitung")
            Assert.True(editor.Visible)
            ' The mode is read from the editor's private m_LiegMode field, because the test checks
            ' state that the editor does not expose.
            Assert.Equal(ModeEnum.Add, Field(Of ModeEnum)(editor, "m_LiegMode"))
            editor.cmdCancelLieg.PerformClick()
            Assert.True(lig.panLiegList.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' A confirmed delete removes the property row and the T_OBJEKT rows that share its LiegID.
    ''' </summary>
    <Fact>
    Public Sub Delete_ConfirmedRemovesPropertyWithItsObjects()
        AddProperty("500001", "Abbruchhaus", "Land")
        ' One object row is inserted so the second count at the end can show that objects go along
        ' with the property.
        TestHost.Exec("INSERT INTO T_OBJEKT (LIEGID, OBJID, BEZ) VALUES ('500001', '001', 'Trakt A')")
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            SelectRow(lig, "500001")
            ' The confirmation is answered Yes; Assert.Single then shows that the delete raises
            ' exactly one dialog.
            Dim d = Dialogs.Answer(Sub() Raise(lig, "cmnuLieg_ItemClicked", lig.cmnuLieg, New ToolStripItemClickedEventArgs(lig.mnuDelLieg)), DialogResult.Yes)
            Assert.Single(d.Texts)
            Assert.DoesNotContain("500001", ListedIds(lig))
            Assert.Equal(0L, CLng(TestHost.Scalar("SELECT count(*) FROM T_LIEGENSCHAFT WHERE LIEGID = '500001'")))
            Assert.Equal(0L, CLng(TestHost.Scalar("SELECT count(*) FROM T_OBJEKT WHERE LIEGID = '500001'")))
        End Using
    End Sub

    ''' <summary>
    ''' Clicking a colAreaSum cell marks a row and sums the areas of all marked rows into
    ''' txtAreaSum.
    ''' </summary>
    <Fact>
    Public Sub MarkRows_SumsAreasOfMarkedRows()
        AddProperty("600001", "Flächenhaus A", "Land")
        AddProperty("600002", "Flächenhaus B", "Land")
        ' 600001 gets its area through an assigned parcel: its usage section on KG 45001, EZ 10,
        ' parcel 100/1 holds 1200 m².
        TestHost.Exec("INSERT INTO T_LIEG_ZUW_GRST (LIEGID, KGNR, EZNR, GSTNR) VALUES ('600001', '45001', '10', '100/1')")
        TestHost.Exec("INSERT INTO LDB_TBLBenuetzAbschn (KGNR, EZNR, GSTNR, ABSCHNNR, FLAECHE) VALUES ('45001', '10', '100/1', '1', 1200)")
        ' 600002 gets its area from a manual row with SumFLAECHE 300, so marking both rows gives
        ' 1200 + 300 = 1500.
        TestHost.Exec("INSERT INTO T_LIEG_ZUW_GRST_MANUELL (LIEGID, KGNR, EZNR, GSTNR, SumFLAECHE) VALUES ('600002', '45002', '11', '7', 300)")
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            ' The WE pattern limits the list to the two test rows, so select-all below marks only
            ' them.
            lig.cmbWEinheit.Text = "Flächenhaus*"
            lig.cmdRefreshFilter.PerformClick()
            ClickCell(lig, "600001", lig.colAreaSum)
            ' Format with N0 uses the current culture, so the expected text carries the same digit
            ' grouping the plug-in writes on this machine.
            Assert.Equal(Format(1200.0, "N0") & " m²", lig.txtAreaSum.Text)
            Assert.Equal("1 ausgewählte Liegenschaften", lig.lblAreaSumCount.Text)

            ' Select-all marks both listed rows: 1200 + 300 = 1500.
            lig.mnuAlleAuswaehlen.PerformClick()
            Assert.Equal(Format(1500.0, "N0") & " m²", lig.txtAreaSum.Text)
            ' Deselect-all is raised through the area context menu's handler and brings the marked
            ' count back to 0.
            Raise(lig, "cmnuAreaSel_ItemClicked", lig.cmnuAreaSel, New ToolStripItemClickedEventArgs(lig.mnuDeselectAll))
            Assert.Equal("0 ausgewählte Liegenschaften", lig.lblAreaSumCount.Text)
        End Using
    End Sub

    ''' <summary>
    ''' The state, district and municipality rows are inserted only when missing, so several tests
    ''' can call this helper; the KG row is a plain insert, so each KG number can be used once per
    ''' database.
    ''' </summary>
    Private Shared Sub AddLandRegister(kgnr As String, ParamArray gstnrs() As String)
        TestHost.Exec("INSERT INTO LDB_TABDL (BDLNR, BDLNAME, STAATKZ) SELECT '4', 'Oberösterreich', 'A' WHERE NOT EXISTS (SELECT 1 FROM LDB_TABDL WHERE BDLNR = '4')")
        TestHost.Exec("INSERT INTO LDB_TABEZ (BDLNR, BEZNR, BEZNAME) SELECT '4', '01', 'Linz' WHERE NOT EXISTS (SELECT 1 FROM LDB_TABEZ WHERE BDLNR = '4' AND BEZNR = '01')")
        TestHost.Exec("INSERT INTO LDB_TAGEM (BDLNR, BEZNR, GEMNR, GEMNAME) SELECT '4', '01', '40101', 'Linz' WHERE NOT EXISTS (SELECT 1 FROM LDB_TAGEM WHERE GEMNR = '40101')")
        TestHost.Exec("INSERT INTO LDB_TBLKG (KGNR, KGBEZ, BDLNR, BEZNR, GEMNR) VALUES (@p0, 'Waldegg', '4', '01', '40101')", kgnr)
        For Each g In gstnrs
            ' @p0 fills both KGNR and GBNR, so every parcel's land-register number equals its KG
            ' number, and every parcel gets EZ 55.
            TestHost.Exec("INSERT INTO LDB_TBLGRUNDSTUECK (KGNR, GSTNR, EZNR, GBNR) VALUES (@p0, @p1, '55', @p0)", kgnr, g)
        Next
    End Sub

    ''' <summary>
    ''' One dialog session marks an assigned parcel for sale, adds a manual row, saves, then assigns
    ''' a second parcel through the assignment view.
    ''' </summary>
    <Fact>
    Public Sub AssignedParcels_SaleManualRowAndNewAssignmentAreSaved()
        AddProperty("800001", "Grundhaus", "Land")
        AddLandRegister("45801", "800/1", "800/2")
        TestHost.Exec("INSERT INTO T_LIEG_ZUW_GRST (LIEGID, KGNR, EZNR, GSTNR) VALUES ('800001', '45801', '55', '800/1')")
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            Dim counts As New List(Of Integer), sold As New List(Of Object)
            Dim saved As Dialogs = Nothing, twice As Dialogs = Nothing
            Dim d = Dialogs.Handle(Sub() ClickCell(lig, "800001", lig.colGRST),
                Function(f)
                    ' The dialog opened by the colGRST click is FGrstZuw; row 0 is the one
                    ' assigned parcel, 800/1.
                    Dim frm = DirectCast(f, FGrstZuw)
                    ' Clicking the InVerkauf cell marks 800/1 for sale; the flag is checked again
                    ' after the save and in the assignment view.
                    Raise(frm, "dgGrst_CellContentClick", frm.dgGrst, New DataGridViewCellEventArgs(frm.colInVerkauf.Index, 0))
                    ' The manual row goes straight into the grid's DataTable with manuell set,
                    ' which is how the save tells it apart from assigned parcels.
                    Dim manual = DirectCast(frm.dgGrst.DataSource, DataTable).NewRow()
                    manual("manuell") = True
                    manual("LIEGID") = "800001"
                    manual("KGNR") = "45899"
                    manual("GSTNR") = "12"
                    manual("SumFLAECHE") = 250.0
                    manual.Table.Rows.Add(manual)
                    ' The save shows a success message answered OK; the formatted InVerkauf value
                    ' read afterwards shows whether the sale flag outlived the save.
                    saved = Dialogs.Answer(Sub() frm.btnSave.PerformClick(), DialogResult.OK)
                    sold.Add(frm.dgGrst.Rows(0).Cells(frm.colInVerkauf.Index).FormattedValue)

                    ' The link opens the ZuwGRST view, kept in the form's m_ZuwGRST field.
                    Raise(frm, "lnklblZuwGRST_LinkClicked", frm.lnklblZuwGRST, Nothing)
                    Dim zuw = Field(Of ZuwGRST)(frm, "m_ZuwGRST")
                    ' The sale flag also has to show in that view's list of assigned parcels.
                    sold.Add(zuw.dgZugwGRST.Rows(0).Cells(zuw.colInVerkauf.Index).FormattedValue)
                    ' 800/2 is the second parcel of KG 45801 and not yet assigned.
                    Dim row = zuw.dgGRST.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("colGSTNR").Value) = "800/2")
                    Raise(zuw, "dgGRST_CellContentClick", zuw.dgGRST, New DataGridViewCellEventArgs(zuw.colAddGRST.Index, row.Index))
                    ' After the add the assignment view's grid holds 2 rows, the first entry of
                    ' counts.
                    counts.Add(zuw.dgZugwGRST.Rows.Count)
                    ' Adding 800/2 a second time is refused with one message and adds nothing.
                    twice = Dialogs.Answer(Sub() Raise(zuw, "dgGRST_CellContentClick", zuw.dgGRST, New DataGridViewCellEventArgs(zuw.colAddGRST.Index, row.Index)), DialogResult.OK)
                    ' Back returns to FGrstZuw, whose grid now lists 800/1, the manual 45899/12
                    ' and 800/2, which is the 3 in counts.
                    zuw.cmdBack.PerformClick()
                    counts.Add(frm.dgGrst.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                    ' The dialog closes with Cancel; all results are checked after Handle returns.
                    Return DialogResult.Cancel
                End Function)
            Assert.Equal({"Das Speichern der Daten war erfolgreich!"}, saved.Texts)
            Assert.Equal({"Grundstück bereits zugewiesen!"}, twice.Texts)
            Assert.Equal({2, 3}, counts)
            Assert.Equal(New Object() {True, True}, sold)
            ' The sale mark is stored as today's date in yyyyMMdd followed by 0000, the same
            ' 12-character form as DATUM_1 in the sales tests.
            Assert.Equal(Format(Now, "yyyyMMdd") & "0000", CStr(TestHost.Scalar("SELECT INVERKAUF FROM T_LIEG_ZUW_GRST WHERE GSTNR = '800/1'")))
            Assert.Equal(250.0, CDbl(TestHost.Scalar("SELECT SumFLAECHE FROM T_LIEG_ZUW_GRST_MANUELL WHERE LIEGID = '800001'")))
            Assert.Equal(1L, CLng(TestHost.Scalar("SELECT count(*) FROM T_LIEG_ZUW_GRST WHERE LIEGID = '800001' AND GSTNR = '800/2'")))
            ' The list cell shows 3 because it counts both assigned parcels and the manual row.
            Assert.Equal("3", CStr(RowOf(lig, "800001").Cells("colGRST").Value))
        End Using
    End Sub

    ''' <summary>
    ''' A manual row typed into the grid cell by cell, as a user would enter it, is written to
    ''' T_LIEG_ZUW_GRST_MANUELL.
    ''' </summary>
    <Fact>
    Public Sub AssignedParcels_ManualRowTypedIntoTheGridIsSaved()
        AddProperty("800101", "Handhaus", "Land")
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            Dialogs.Handle(Sub() ClickCell(lig, "800101", lig.colGRST),
                Function(f)
                    Dim grid = DirectCast(f, FGrstZuw).dgGrst
                    ' Typing starts in the new-row placeholder, which becomes a real row once
                    ' editing begins.
                    grid.CurrentCell = grid.Rows(grid.NewRowIndex).Cells("KGNR")
                    For Each cell In {({"KGNR", "45877"}), ({"gstnr", "77/1"}), ({"sumflaeche", "300"})}
                        grid.CurrentCell = grid.CurrentRow.Cells(cell(0))
                        grid.BeginEdit(True)
                        ' Setting the editing control's text fills the cell editor only; the value
                        ' is committed when the grid loses focus.
                        grid.EditingControl.Text = cell(1)
                    Next
                    ' A click on Speichern takes the focus from the grid, which commits the row.
                    DirectCast(f, FGrstZuw).btnSave.Focus()
                    Dialogs.Answer(Sub() DirectCast(f, FGrstZuw).btnSave.PerformClick(), DialogResult.OK)
                    Return DialogResult.Cancel
                End Function)
        End Using
        ' Read after the window is gone, so only what the save wrote to the database counts.
        Dim rows = TestHost.Query("SELECT KGNR, GSTNR, SumFLAECHE FROM T_LIEG_ZUW_GRST_MANUELL WHERE LIEGID = '800101'").Rows
        ' Convert.ToString turns the numeric SumFLAECHE into 300 so the three values compare as
        ' strings.
        Assert.Equal({"45877", "77/1", "300"}, rows.Cast(Of DataRow)().Single().ItemArray.Select(Function(v) Convert.ToString(v)))
    End Sub

    ''' <summary>
    ''' A property without parcels opens the dialog, which is answered Cancel, and nothing may log
    ''' an error.
    ''' </summary>
    <Fact>
    Public Sub AssignedParcels_OpenWithoutAnError()
        AddProperty("800201", "Leerhaus", "Land")
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            ' The log count is taken first so entries from earlier tests are skipped by the check
            ' below.
            Dim logged = LogHandler.Entries.Count
            Dim d = Dialogs.Answer(Sub() ClickCell(lig, "800201", lig.colGRST), DialogResult.Cancel)
            Assert.Single(d.Texts)
            Assert.DoesNotContain(LogHandler.Entries.Skip(logged), Function(e) e.Contains(" ERROR "))
        End Using
    End Sub

    ''' <summary>
    ''' Two manual rows, 15 and 16; deleting the second and saving has to leave a grid that still
    ''' takes cell changes.
    ''' </summary>
    <Fact>
    Public Sub AssignedParcels_DeletingTheSecondManualRowAndSavingLeavesAWorkingGrid()
        AddProperty("800301", "Zweihaus", "Land")
        TestHost.Exec("INSERT INTO T_LIEG_ZUW_GRST_MANUELL (LIEGID, KGNR, GSTNR) VALUES ('800301', '49999', '15'), ('800301', '49999', '16')")
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            Dim logged = LogHandler.Entries.Count
            Dim shown As New List(Of String)
            Dialogs.Handle(Sub() ClickCell(lig, "800301", lig.colGRST),
                Function(f)
                    Dim grid = DirectCast(f, FGrstZuw).dgGrst
                    ' Row 1 is parcel 16; the delete column's click is raised the way the grid
                    ' raises it.
                    grid.CurrentCell = grid.Rows(1).Cells("colDelete")
                    Raise(f, "dgGrst_CellContentClick", grid, New DataGridViewCellEventArgs(grid.CurrentCell.ColumnIndex, 1))
                    Dialogs.Answer(Sub() DirectCast(f, FGrstZuw).btnSave.PerformClick(), DialogResult.OK)
                    ' After the save the grid shows 15 and the new-row placeholder, recorded as
                    ' neu.
                    shown.AddRange(grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) If(r.IsNewRow, "neu", CStr(r.Cells("gstnr").Value))))
                    ' Moving the current cell after the save exercises the grid again; an error in
                    ' that step would show in the log check.
                    grid.CurrentCell = grid.Rows(0).Cells("gstnr")
                    Return DialogResult.Cancel
                End Function)
            Assert.Equal({"15", "neu"}, shown)
            Assert.DoesNotContain(LogHandler.Entries.Skip(logged), Function(e) e.Contains(" ERROR "))
        End Using
        Assert.Equal("15", CStr(TestHost.Scalar("SELECT GSTNR FROM T_LIEG_ZUW_GRST_MANUELL WHERE LIEGID = '800301'")))
    End Sub

    ''' <summary>
    ''' A full round through the sales panel: edit an existing record, create one, delete one and go
    ''' back to the list.
    ''' </summary>
    <Fact>
    Public Sub Sales_EditCreateDeleteAndBack()
        AddProperty("900001", "Verkaufshaus", "Land")
        ' LID is the property's database ID; the sales record links to it besides the LiegID.
        Dim lid = CInt(TestHost.Scalar("SELECT ID FROM T_LIEGENSCHAFT WHERE LIEGID = '900001'"))
        TestHost.Exec("INSERT INTO T_LIEG_AN_VERKAUF (LID, LIEGID, ART, MAPPEN_NR, WIRTSCHAFTSEINHEIT, VERTRAGS_NR, VERTRAGS_ART, DATUM_1, DATUM_2, DATUM_3, NAME_1, NAME_2, NAME_3, ADRESSE_1, ADRESSE_2, ADRESSE_3, ANMERKUNG, GRUNDBUCH, BEZIRKSGERICHT, EINLAGEZAHL, FLAECHE_M2, KAUFVERKAUFWERT) " &
                      "VALUES (@p0, '900001', 'Ankauf', '', 'Verkaufshaus', 'V-1', 'Kaufvertrag', '202401150000', '', '', 'Huber', '', '', '', '', '', '', '45801', 'Linz', '55', 900, 1000)", lid)
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            SelectRow(lig, "900001")
            ' The colAnVerkauf click opens the sales panel listing this property's one record.
            ClickCell(lig, "900001", lig.colAnVerkauf)
            Assert.True(lig.panLiegAnVerAusw.Visible)
            Assert.Equal(1, lig.dgLiegAnVerAusw.Rows.Count)

            ' The edit column opens LiegAnVerkauf, filled from the record.
            Raise(lig, "dgLiegAnVerAusw_CellContentClick", lig.dgLiegAnVerAusw, New DataGridViewCellEventArgs(lig.colEditAnVerkauf.Index, 0))
            Dim edit = Field(Of LiegAnVerkauf)(lig, "m_LiegAnVerkauf")
            Assert.Equal("V-1", edit.txtVertragsNr.Text)
            edit.txtVWert.Text = "2500"
            edit.cmdSaveAnVer.PerformClick()
            ' Finalize closes the editor but keeps the sales panel open, checked below.
            edit.cmdFinalizeAnVer.PerformClick()
            Assert.Equal(2500.0, CDbl(TestHost.Scalar("SELECT KAUFVERKAUFWERT FROM T_LIEG_AN_VERKAUF WHERE LIEGID = '900001'")))
            Assert.True(lig.panLiegAnVerAusw.Visible)

            ' The new link puts a fresh LiegAnVerkauf into the same m_LiegAnVerkauf field.
            Raise(lig, "lnklblNewLiegAnVerkauf_LinkClicked", lig.lnklblNewLiegAnVerkauf, Nothing)
            Dim add = Field(Of LiegAnVerkauf)(lig, "m_LiegAnVerkauf")
            add.txtVertragsNr.Text = "V-2"
            ' With only the contract number given, the save is refused with one message.
            Dim refused = Dialogs.Answer(Sub() add.cmdSaveAnVer.PerformClick(), DialogResult.OK)
            Assert.Equal({"Im Formular wurden noch Eingabefehler oder Fehlende Eingaben gefunden!"}, refused.Texts)
            ' These are the fields that take the record past the form's check in this test.
            add.cmbAnVerArt.Text = "Verkauf"
            add.cmbVertragsArt.Text = "Kaufvertrag"
            add.txtBName1.Text = "Maier"
            add.txtGrundbuchAnVer.Text = "45801"
            add.txtGerichtAnVer.Text = "Linz"
            add.txtEZAnVer.Text = "56"
            add.txtFlaecheAnVer.Text = "120"
            Dim created = Dialogs.Answer(Sub() add.cmdSaveAnVer.PerformClick(), DialogResult.OK)
            Assert.Equal({"Anlegen des Liegenschafts An-Verkauf erfolgreich!"}, created.Texts)
            ' The second save updates the row just made.
            add.txtFlaecheAnVer.Text = "130"
            ' Finalize writes the changed area 130 over the record created just before.
            add.cmdFinalizeAnVer.PerformClick()
            Assert.Equal(2, lig.dgLiegAnVerAusw.Rows.Count)
            ' The new record gets the LID of the property it was opened from.
            Assert.Equal(lid, CInt(TestHost.Scalar("SELECT LID FROM T_LIEG_AN_VERKAUF WHERE VERTRAGS_NR = 'V-2'")))
            Assert.Equal(130.0, CDbl(TestHost.Scalar("SELECT FLAECHE_M2 FROM T_LIEG_AN_VERKAUF WHERE VERTRAGS_NR = 'V-2'")))

            Dim row = lig.dgLiegAnVerAusw.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("colVertrags_Nr").Value) = "V-1")
            ' Deleting V-1 is confirmed with Yes; only V-2 remains in the database.
            Dialogs.Answer(Sub() Raise(lig, "dgLiegAnVerAusw_CellContentClick", lig.dgLiegAnVerAusw, New DataGridViewCellEventArgs(lig.colDel.Index, row.Index)), DialogResult.Yes)
            Assert.Equal(1L, CLng(TestHost.Scalar("SELECT count(*) FROM T_LIEG_AN_VERKAUF WHERE LIEGID = '900001'")))

            Raise(lig, "lnkAbortLiegAnVer_LinkClicked", lig.lnkAbortLiegAnVer, Nothing)
            Assert.True(lig.panLiegList.Visible)
            ' The list cell shows the remaining record count in parentheses.
            Assert.Equal("(1)", CStr(RowOf(lig, "900001").Cells("colAnVerkauf").Value))
        End Using
    End Sub

    ''' <summary>
    ''' A record with most columns NULL still opens and shows the columns it has.
    ''' </summary>
    <Fact>
    Public Sub Sales_RecordWithEmptyColumnsShowsAllItsFields()
        AddProperty("900002", "Altverkauf", "Land")
        Dim lid = CInt(TestHost.Scalar("SELECT ID FROM T_LIEGENSCHAFT WHERE LIEGID = '900002'"))
        ' Only seven columns are given, so all others stay NULL.
        TestHost.Exec("INSERT INTO T_LIEG_AN_VERKAUF (LID, LIEGID, ART, VERTRAGS_NR, VERTRAGS_ART, NAME_1, ANMERKUNG) VALUES (@p0, '900002', 'Ankauf', 'V-9', 'Kaufvertrag', 'Huber', 'alt')", lid)
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            ClickCell(lig, "900002", lig.colAnVerkauf)
            Raise(lig, "dgLiegAnVerAusw_CellContentClick", lig.dgLiegAnVerAusw, New DataGridViewCellEventArgs(lig.colEditAnVerkauf.Index, 0))
            Dim edit = Field(Of LiegAnVerkauf)(lig, "m_LiegAnVerkauf")
            Assert.Equal({"V-9", "Huber", "alt"}, {edit.txtVertragsNr.Text, edit.txtBName1.Text, edit.txtAnmerkungVer.Text})
        End Using
    End Sub

    ''' <summary>
    ''' Controls.Find with True searches all nested controls; indexing (0) throws when nothing is
    ''' found and DirectCast throws on a wrong type.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(parent As Control, name As String) As T
        Return DirectCast(parent.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' Report window: the data sheet's areas and contact, the Word export, and how a room's
    ''' inventory is shared out.
    ''' </summary>
    <Fact>
    Public Sub Reports_DatenblattAreasWordExportAndInventoryShares()
        AddProperty("120001", "Datenblatthaus", "Land")
        TestHost.Exec("INSERT INTO T_OBJEKT (LIEGID, OBJID, BEZ, CAFM_BETR) VALUES ('120001', '001', 'Haupthaus', '7;')")
        TestHost.Exec("INSERT INTO T_FMS_PERSON (PNR, IDENT) VALUES ('7', 'Berger Eva')")
        TestHost.Exec("INSERT INTO T_ITEMS_AREA (RKV_ID, GEWERK_ID, ATTRIBUTES) VALUES ('120001-001-001', 49, 'FLAECHE: 80'), ('120001-001-002', 49, 'FLAECHE: 20'), ('120001-001', 61, 'FLAECHE: 130')")
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT_INVENTARISIERUNG (LIEGID, INVENTARNR, ABTEILUNG) VALUES ('120001-001-001', 'PC1', 'Bau'), ('120001-001-001', 'PC2', 'Bau'), ('120001-001-001', 'PC3', 'Bau'), ('120001-001-001', 'PC4', 'Recht'), ('120001-001-001', 'PC5', 'Kasse'), ('120001-001-002', 'PC6', 'Bau')")
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            ' Without a marked row the report button only shows a message.
            Dim unmarked = Dialogs.Answer(Sub() lig.cmdReports.PerformClick(), DialogResult.OK)
            Assert.Equal({"Bitte wählen Sie zuerst die Liegenschaften aus, über welche Sie Informationen erhalten wollen!"}, unmarked.Texts)
            ' Marking happens through the colAreaSum click, as in MarkRows_SumsAreasOfMarkedRows.
            ClickCell(lig, "120001", lig.colAreaSum)
            lig.cmdReports.PerformClick()
            ' Report windows are kept in m_ReportWindows keyed by Guid; Single shows this click
            ' opened one window.
            Dim rep = Field(Of Dictionary(Of Guid, TORTERIO.BLL.LROOE.FReports))(lig, "m_ReportWindows").Values.Single()
            Try
                Find(Of ComboBox)(rep, "cmbReports").Text = "Liegenschaftsdatenblatt"
                Find(Of Button)(rep, "cmdShow").PerformClick()
                Dim sources = Find(Of Microsoft.Reporting.WinForms.ReportViewer)(rep, "ReportViewer").LocalReport.DataSources
                Dim info = DirectCast(sources.First(Function(x) x.Name = "FM_LIEG_T_LIEG_Liegblatt1_Grundinfo").Value, DataTable).Rows(0)
                ' Net area: the two room-level items 120001-001-001 and -002 give 80 + 20 = 100.
                Assert.Equal(100.0, CDbl(info("nettoflaeche")))
                ' Gross area comes from the object-level item 120001-001, 130.
                Assert.Equal(130.0, CDbl(info("bruttoflaeche")))
                ' The object's CAFM_BETR value 7; refers to person number 7, whose name the data
                ' sheet shows.
                Assert.Equal("Berger Eva", CStr(info("cafm_betr")))

                Dim docs = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                ' Listing existing files first lets the new export be told apart and deleted
                ' without touching other files.
                Dim before = IO.Directory.GetFiles(docs, "Liegenschaftsdatenblatt_*.docx")
                ' Answering No to the open question keeps the written document from being opened.
                Dim d = Dialogs.Answer(Sub() Find(Of Button)(rep, "cmdWord").PerformClick(), DialogResult.No)
                Dim written = IO.Directory.GetFiles(docs, "Liegenschaftsdatenblatt_*.docx").Except(before).Single()
                IO.File.Delete(written)
                Assert.Equal({"Möchten Sie den Bericht öffnen?"}, d.Texts)

                ' The five items of a room three departments share are split 2, 1 and the remaining 2.
                Find(Of ComboBox)(rep, "cmbReports").Text = "PCInventar"
                Find(Of Button)(rep, "cmdShow").PerformClick()
                Dim inventory = DirectCast(Find(Of Microsoft.Reporting.WinForms.ReportViewer)(rep, "ReportViewer").LocalReport.DataSources.First(Function(x) x.Name = "PCInventar").Value, DataTable)
                ' Room -002 has one Bau item, so its row is 1; the rows are sorted as strings, so
                ' the report's row order does not matter.
                Assert.Equal({"Bau|120001-001-001|2", "Bau|120001-001-002|1", "Kasse|120001-001-001|2", "Recht|120001-001-001|1"},
                             inventory.Rows.Cast(Of DataRow)().Select(Function(r) r("Abtname") & "|" & r("RKV_ID") & "|" & r("Anzahl")).OrderBy(Function(x) x).ToArray())
            Finally
                ' Closed in Finally so a failed assertion still leaves no report window behind.
                rep.Close()
            End Try
            ' Closing the window removes its entry from m_ReportWindows.
            Assert.Empty(Field(Of Dictionary(Of Guid, TORTERIO.BLL.LROOE.FReports))(lig, "m_ReportWindows"))
        End Using
    End Sub

    ''' <summary>
    ''' A saved column layout reaches a second plug-in instance; a reset there deletes the stored
    ''' layout.
    ''' </summary>
    <Fact>
    Public Sub Layout_SavedLayoutIsAppliedAndResetDropsIt()
        AddProperty("140001", "Ansichtshaus", "Land")
        Using window As New Form(), second As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            lig.colObjekttyp.Width = 222
            lig.colBezirk.Visible = False
            ' The save stores the changed width and the hidden column, confirmed by one message.
            Dim saved = Dialogs.Answer(Sub() lig.cmdSaveLIGAnsicht.PerformClick(), DialogResult.OK)
            Assert.Equal({"Speichern der Ansichtseinstellungen erfolgreich"}, saved.Texts)

            ' The second instance sits on another form and has to read the layout that the first
            ' one saved.
            Dim lig2 = TestHost.ShowPlugIn(Of LIGMan)(second)
            Assert.Equal(222, lig2.colObjekttyp.Width)
            Assert.False(lig2.colBezirk.Visible)

            Dim reset = Dialogs.Answer(Sub() lig2.LGAnsichtZurücksetzen.PerformClick(), DialogResult.OK)
            Assert.Equal({"Ansicht zurücksetzen wurde erfolgreich durchgesetzt"}, reset.Texts)
            ' After the reset colBezirk shows again and the list is still filled.
            Assert.True(lig2.colBezirk.Visible)
            Assert.NotEmpty(ListedIds(lig2))
            ' The reset deletes every stored layout row of this plug-in.
            Assert.Equal(0L, CLng(TestHost.Scalar("SELECT count(*) FROM T_ADGV_LISTENANSICHT WHERE PLUGIN = 'Liegenschaftsmanagement'")))
        End Using
    End Sub

    ''' <summary>
    ''' Zoom finds the drawing object matching the property's first assigned parcel by KG and parcel
    ''' number.
    ''' </summary>
    <Fact>
    Public Sub Zoom_ZoomsToAndSelectsTheFirstAssignedParcel()
        AddProperty("700001", "Zoomhaus", "Land")
        TestHost.Exec("INSERT INTO T_LIEG_ZUW_GRST (LIEGID, KGNR, EZNR, GSTNR) VALUES ('700001', '45701', '70', '700/1')")
        Dim doc = TestHost.Session.Document.GraphDoc
        Dim other = doc.Add(New TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects.TORTERIOGBase With {.Node = New TORTERIO.XMLStructure.TORTERIOGraphNode()})
        Dim parcel = doc.Add(New TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects.TORTERIOGBase With {.Node = New TORTERIO.XMLStructure.TORTERIOGraphNode()})
        ' Both objects have KG 45701; only the parcel number tells them apart, so the match has to
        ' use GNR and not KG alone.
        other.Node.ThemeFieldValColl("KG") = "45701" : other.Node.ThemeFieldValColl("GNR") = "700/2"
        parcel.Node.ThemeFieldValColl("KG") = "45701" : parcel.Node.ThemeFieldValColl("GNR") = "700/1"
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            SelectRow(lig, "700001")
            Raise(lig, "cmnuZoomToLiegenschaft_Click", lig.cmnuZoomToLiegenschaft, EventArgs.Empty)
            Assert.Same(parcel, doc.ZoomedElement)
            ' The selection is then exactly the matched object.
            Assert.Equal({parcel}, doc.SelectedObjects.Cast(Of Object))
        End Using
        doc.GraphObjects.Remove(other) : doc.GraphObjects.Remove(parcel) : doc.SelectedObjects.Clear()
    End Sub

    ''' <summary>
    ''' The link stored in DORIS_LINK is handed to a program named iexplore found on PATH.
    ''' </summary>
    <Fact>
    Public Sub WebLink_OpensTheStoredLinkInTheBrowser()
        AddProperty("101001", "Linkhaus", "Land")
        TestHost.Exec("UPDATE T_LIEGENSCHAFT SET DORIS_LINK = 'http://karte.example/101001' WHERE LIEGID = '101001'")
        Dim bin = IO.Path.Combine(IO.Path.GetTempPath(), "lig-browser")
        Dim opened = IO.Path.Combine(bin, "opened.txt")
        IO.Directory.CreateDirectory(bin)
        IO.File.Delete(opened)
        ' The script writes its first argument into opened.txt, so the test can read which link
        ' was passed.
        IO.File.WriteAllText(IO.Path.Combine(bin, "iexplore"), "#!/bin/sh" & vbLf & "echo ""$1"" > '" & opened & "'" & vbLf)
        ' chmod makes the script runnable; WaitForExit keeps the plug-in from starting it earlier.
        Process.Start("chmod", "+x " & IO.Path.Combine(bin, "iexplore")).WaitForExit()
        Dim path = Environment.GetEnvironmentVariable("PATH")
        ' Putting the temp folder first on PATH makes this script the iexplore that is found.
        Environment.SetEnvironmentVariable("PATH", bin & IO.Path.PathSeparator & path)
        Try
            Using window As New Form()
                Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
                ClickCell(lig, "101001", lig.colDorisLnk)
            End Using
            Dim waited = 0
            ' The program runs as its own process, so the test polls up to 5000 ms in 100 ms steps
            ' for the file.
            While Not IO.File.Exists(opened) AndAlso waited < 5000
                Threading.Thread.Sleep(100) : waited += 100
            End While
            Assert.Equal("http://karte.example/101001", IO.File.ReadAllText(opened).Trim())
        Finally
            ' PATH is restored in Finally so later tests start with the usual search path.
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
    End Sub

    ''' <summary>
    ''' The additional-data window shows the T_LIEGENSCHAFT_ZUSATZDATEN rows in a grid.
    ''' </summary>
    <Fact>
    Public Sub Zusatzdaten_ShowsTheAdditionalDataReadOnly()
        ' This row carries no LiegID in the insert, yet the test expects it among the rows shown
        ' for the property.
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT_ZUSATZDATEN (HAUPTGRUPPE, DETAIL, MENGE, EINHEIT) VALUES ('Heizung', 'Kessel', '2', 'Stk')")
        AddProperty("110001", "Zusatzhaus", "Land")
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            Dim shown As DataTable = Nothing
            Dim d = Dialogs.Handle(Sub() ClickCell(lig, "110001", lig.colLiegZusatzDaten),
                Function(f)
                    ' The grid's data source is kept before Close so it can be checked after the
                    ' dialog is gone.
                    shown = DirectCast(Find(Of DataGridView)(f, "dgLIGZusatz").DataSource, DataTable)
                    Find(Of Button)(f, "cmdClose").PerformClick()
                    ' The window was closed by its own button, so the handler returns None.
                    Return DialogResult.None
                End Function)
            ' The one text recorded is the shown window's title.
            Assert.Equal({"Liegenschafts- Zusatzdaten"}, d.Texts)
            Assert.Contains("Kessel", shown.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("DETAIL"))))
        End Using
    End Sub

    ''' <summary>
    ''' The short report holds only the marked rows: marking 130002 alone leaves 130001 out.
    ''' </summary>
    <Fact>
    Public Sub Kurzbericht_ShowsTheMarkedProperties()
        AddProperty("130001", "Kurzhaus A", "Land")
        AddProperty("130002", "Kurzhaus B", "Land")
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            Dim unmarked = Dialogs.Answer(Sub() Raise(lig, "cmdLiegInfoRep_Click", lig.cmdLiegInfoRep, EventArgs.Empty), DialogResult.OK)
            ' The message is compared word for word with the plug-in's own text.
            Assert.Equal({"Bitte wählen sie zuerst die Liegenschaften aus, über welche Sie Informationen erhalen wollen!"}, unmarked.Texts)
            ClickCell(lig, "130002", lig.colAreaSum)
            Dim shown As DataTable = Nothing
            Dim d = Dialogs.Handle(Sub() Raise(lig, "cmdLiegInfoRep_Click", lig.cmdLiegInfoRep, EventArgs.Empty),
                Function(f)
                    Dim viewer = f.Controls.OfType(Of Microsoft.Reporting.WinForms.ReportViewer).Single()
                    shown = DirectCast(viewer.LocalReport.DataSources.Single(Function(x) x.Name = "LROOE_T_LIEGENSCHAFT").Value, DataTable)
                    Return DialogResult.OK
                End Function)
            Assert.Equal({"Liegenschaftskurzinfo..."}, d.Texts)
            ' Only the marked 130002 is in the report's LROOE_T_LIEGENSCHAFT table.
            Assert.Equal({"130002"}, shown.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("LIEGID"))))
        End Using
    End Sub

    <Fact>
    Public Sub Help_HeaderHelpShowsTheListTopic()
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            ' Clearing the topic first makes sure the assertion sees the value set by this click.
            TORTERIO.PlugInLib.PlugInManager.LastHelpTopic = Nothing
            ' Mono's help viewer (chmsee) is missing here: it says so in a message box.
            Dialogs.Answer(Sub() Find(Of Button)(lig.panTop, "cmdHelp").PerformClick(), DialogResult.OK)
            ' The list header's help opens the topic with the anchor LiegUeberschrift.
            Assert.EndsWith("#LiegUeberschrift", TORTERIO.PlugInLib.PlugInManager.LastHelpTopic)
        End Using
    End Sub

    <Fact>
    Public Sub SortDocuments_OpensTheSortingDialog()
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            Assert.True(lig.cmnuDokumenteSortieren.Enabled)
            ' The handler is raised for cmnuDokumenteSortieren; it opens one window titled
            ' Dokumente sortieren, answered Cancel.
            Dim d = Dialogs.Answer(Sub() Raise(lig, "cmnuObjektSortieren_Click", lig.cmnuDokumenteSortieren, EventArgs.Empty), DialogResult.Cancel)
            Assert.Equal({"Dokumente sortieren"}, d.Texts)
        End Using
    End Sub

    ''' <summary>Writes an .xlsx (first sheet) at the path the import opens; rows(0) is the header row.</summary>
    Private Shared Sub WriteWorkbook(path As String, ParamArray rows()() As Object)
        ' ClosedXML does not create missing folders, so the folder is made first.
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        Using wb As New ClosedXML.Excel.XLWorkbook()
            Dim ws = wb.Worksheets.Add("Liste")
            For r = 0 To rows.Length - 1
                For c = 0 To rows(r).Length - 1
                    ' ClosedXML counts from 1, hence r + 1 and c + 1; FromObject keeps a Double as
                    ' a number cell, which the IMS test relies on.
                    ws.Cell(r + 1, c + 1).Value = ClosedXML.Excel.XLCellValue.FromObject(rows(r)(c))
                Next
            Next
            wb.SaveAs(path)
        End Using
    End Sub

    ''' <summary>
    ''' The import reads one customer row into a property, its building objects and their projects.
    ''' </summary>
    <Fact>
    Public Sub LorvatoImport_ReadsTheWorkbookIntoPropertiesProjectsAndObjects()
        Dim file = "C:\temp\RKV-listeV5.xlsx"
        WriteWorkbook(file, {"Kunde", "Liegenschaft", "Adresse", "Gebäude 1", "Adresse 1"},
                            {"Lorvato Bau", "Importhaus", "Importweg 5", "Trakt Nord", "Nordweg 1"})
        ' A root project with parentid 0 is created only when none exists.
        If CLng(TestHost.Scalar("SELECT count(*) FROM fmsproject WHERE parentid = 0")) = 0 Then TestHost.Exec("INSERT INTO fmsproject (parentid, classid, name) VALUES (0, 1, 'Wurzel')")
        Try
            Using window As New Form()
                Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
                ' Yes answers the start question and OK the closing message; the last text is the
                ' success message.
                Dim d = Dialogs.Answer(Sub() Raise(lig, "cmnLiegLorvatoImport_Click", lig.cmnLiegLorvatoImport, EventArgs.Empty), DialogResult.Yes, DialogResult.OK)
                Assert.Equal("import erfolgreich", d.Texts.Last())
            End Using
        Finally
            IO.File.Delete(file)
        End Try
        Dim lieg = TestHost.Query("SELECT LIEGID, STRASSE, HAUSNR, ORT FROM T_LIEGENSCHAFT WHERE Wirtschaftskoerper = 'Importhaus'").Rows(0)
        ' Importweg 5 is split into street and house number, and ORT is expected to be the first
        ' word of the Kunde cell.
        Assert.Equal({"Importweg", "5", "Lorvato"}, {lieg("STRASSE"), lieg("HAUSNR"), lieg("ORT")})
        Assert.Equal("Trakt Nord", CStr(TestHost.Scalar("SELECT BEZ FROM T_OBJEKT WHERE LIEGID = @p0 AND OBJID = '001'", lieg("LIEGID"))))
        ' Two projects carry a key starting with the LiegID: the property and building 001.
        Assert.Equal(2L, CLng(TestHost.Scalar("SELECT count(*) FROM fmsproject WHERE rkv_key LIKE @p0", lieg("LIEGID") & "%")))
        Assert.Equal(1L, CLng(TestHost.Scalar("SELECT count(*) FROM fmsproject WHERE classid = 30 AND name = 'Lorvato Bau'")))
    End Sub

    <Fact>
    Public Sub LorvatoImport_TwelveBuildingsUpToColumnZGetThreeDigitNumbers()
        Dim file = "C:\temp\RKV-listeV5.xlsx"
        ' Twelve buildings fill every column up to Z; the last one has no address column left.
        WriteWorkbook(file, {"Kunde", "Liegenschaft", "Adresse"},
                            {"Lorvato Bau", "Großimporthaus", "Großweg 1"}.Concat(Enumerable.Range(1, 23).Select(Function(i) If(i Mod 2 = 1, "Großbau " & (i + 1) \ 2, "Großweg " & i \ 2))).ToArray())
        If CLng(TestHost.Scalar("SELECT count(*) FROM fmsproject WHERE parentid = 0")) = 0 Then TestHost.Exec("INSERT INTO fmsproject (parentid, classid, name) VALUES (0, 1, 'Wurzel')")
        Try
            Using window As New Form()
                Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
                Dim d = Dialogs.Answer(Sub() Raise(lig, "cmnLiegLorvatoImport_Click", lig.cmnLiegLorvatoImport, EventArgs.Empty), DialogResult.Yes, DialogResult.OK)
                Assert.Equal("import erfolgreich", d.Texts.Last())
            End Using
            Dim liegId = CStr(TestHost.Scalar("SELECT LIEGID FROM T_LIEGENSCHAFT WHERE Wirtschaftskoerper = 'Großimporthaus'"))
            ' Buildings 1, 10 and 12 get OBJIDs 001, 010 and 012, zero-padded to three digits.
            Assert.Equal({"001", "010", "012"}, TestHost.Query("SELECT OBJID FROM T_OBJEKT WHERE LIEGID = @p0 AND BEZ IN ('Großbau 1', 'Großbau 10', 'Großbau 12') ORDER BY OBJID", liegId).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
            ' The building project's key is the LiegID, a hyphen and the three-digit OBJID.
            Assert.Equal("Großbau 10", CStr(TestHost.Scalar("SELECT name FROM fmsproject WHERE rkv_key = @p0", liegId & "-010")))
        Finally
            IO.File.Delete(file)
            ' Both imports may get the same new LiegID, so this one's rows go again for the other test.
            TestHost.Exec("DELETE FROM T_OBJEKT WHERE BEZ LIKE 'Großbau %'")
            TestHost.Exec("DELETE FROM fmsproject WHERE name LIKE 'Großbau %' OR name = 'Großimporthaus'")
            TestHost.Exec("DELETE FROM T_LIEGENSCHAFT WHERE Wirtschaftskoerper = 'Großimporthaus'")
        End Try
    End Sub

    <Fact>
    Public Sub ImsImport_ReadsPropertiesWithTheirWholeObjectAndOfficerCodes()
        ' The IMS import opens this fixed path.
        Dim file = "D:\temp\Objektliste.xlsx"
        ' The second LiegID is a number cell, as Excel keeps a typed-in ID.
        WriteWorkbook(file, {"LiegID", "WE", "Straße", "Nr", "PLZ", "Ort", "Typ", "Eigentum", "Brandschutz", "Vertretung"},
                            {"171001", "IMS-Haus", "Ringstraße", "3", 4020.0, "Linz", "Büro", "Land", "Max Mustermann", "Probe Paul;Demo Daniel"},
                            {171002.0, "IMS-Lager", "Ringstraße", "5", 4020.0, "Linz", "Lager", "Land", "Daniel Demo", ""})
        Try
            Using window As New Form()
                Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
                Dim d = Dialogs.Answer(Sub() Raise(lig, "cmnLiegimportIMS_Click", lig.cmnLiegimportIMS, EventArgs.Empty), DialogResult.Yes, DialogResult.OK)
                Assert.Equal("import erfolgreich", d.Texts.Last())
            End Using
        Finally
            IO.File.Delete(file)
        End Try
        Assert.Equal("IMS-Haus", CStr(TestHost.Scalar("SELECT Wirtschaftskoerper FROM T_LIEGENSCHAFT WHERE LIEGID = '171001' AND PLZ = '4020'")))
        ' OBJID 000 is the object named Alle Objekte, holding the property-wide officer codes.
        Dim obj = TestHost.Query("SELECT BEZ, BRAND_BEAUF, BRAND_VERTRET FROM T_OBJEKT WHERE LIEGID = '171001' AND OBJID = '000'").Rows(0)
        ' Each name gets a code followed by a semicolon; the expected strings are compared
        ' exactly, separators included.
        Assert.Equal({"Alle Objekte", "0000001;", "0000003;;0000005;"}, {obj("BEZ"), obj("BRAND_BEAUF"), obj("BRAND_VERTRET")})
        Assert.Equal("IMS-Lager", CStr(TestHost.Scalar("SELECT Wirtschaftskoerper FROM T_LIEGENSCHAFT WHERE LIEGID = '171002'")))
        ' This row's Brandschutz name is the first row's second Vertretung name in the other word
        ' order, and it gets the same code.
        Assert.Equal("0000005;", CStr(TestHost.Scalar("SELECT BRAND_BEAUF FROM T_OBJEKT WHERE LIEGID = '171002' AND OBJID = '000'")))
    End Sub

    ''' <summary>
    ''' The group import makes one group per LiegID with its projects; the user import then adds the
    ''' users named in the rows.
    ''' </summary>
    <Fact>
    Public Sub GroupsAndUserAssignment_LinkProjectsAndUsersToPropertyGroups()
        AddProperty("172001", "Gruppenhaus", "Land")
        ' 1720010 starts with 172001, so the results show that projects are matched by property
        ' and object key, not by plain prefix.
        AddProperty("1720010", "Gruppenhaus Nord", "Land")
        TestHost.Exec("INSERT INTO fmsproject (parentid, classid, name, rkv_key) VALUES (1, 2, 'Gruppenhaus', '172001'), (1, 2, 'Haupthaus', '172001-001'), (1, 2, 'Gruppenhaus Nord', '1720010')")
        Dim file = "C:\Users\jdoe\Desktop\Firma\IMS\Objektimport\Objektliste.xlsx"
        WriteWorkbook(file, {"LiegID", "", "", "", "", "", "", "", "AK", "ZET"},
                            {"172001", "Gruppenhaus", "", "", "", "", "", "", "Anna Muster", "Fiktiv Emil"},
                            {"1720010", "Gruppenhaus Nord", "", "", "", "", "", "", "Carl Probe", ""},
                            {"172001", "Gruppenhaus", "", "", "", "", "", "", "Niemand", ""})
        Try
            Using window As New Form()
                Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
                Dim groups = Dialogs.Answer(Sub() Raise(lig, "cmnuLiegenschaftsgruppeIMS_Click", lig.cmnuLiegenschaftsgruppeIMS, EventArgs.Empty), DialogResult.Yes, DialogResult.OK)
                Dim users = Dialogs.Answer(Sub() Raise(lig, "LiegenschaftszuweisungUserliegToolStripMenuItem_Click", lig.LiegenschaftszuweisungUserliegToolStripMenuItem, EventArgs.Empty), DialogResult.Yes, DialogResult.OK)
                ' The group import asks once, answered Yes, then ends with one message.
                Assert.Equal({"Wollen Sie die Liegenschaftsgruppen anlegen?", "durch"}, groups.Texts)
                Assert.Equal("durch", users.Texts.Last())
            End Using
        Finally
            IO.File.Delete(file)
        End Try
        ' Each group gets its property's and objects' projects and the known users of its rows, once each.
        For Each g In {({"172001", "Gruppenhaus,Haupthaus", "5,7"}), ({"1720010", "Gruppenhaus Nord", "3"})}
            Dim groupId = CInt(TestHost.Scalar("SELECT id FROM ixgroup WHERE remark = @p0", "Liegenschaftsgruppe-" & g(0)))
            ' 172001 gets the projects keyed 172001 and 172001-001 but not 1720010's, sorted by
            ' name.
            Assert.Equal(g(1), String.Join(",", TestHost.Query("SELECT p.name FROM ixxtab x JOIN fmsproject p ON p.id = x.id1 WHERE x.xid = 4 AND x.id2 = @p0 ORDER BY p.name", groupId).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)))))
            Assert.Equal(g(2), String.Join(",", TestHost.Query("SELECT id1 FROM ixxtab WHERE xid = 1 AND id2 = @p0 ORDER BY id1", groupId).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0)))))
        Next
    End Sub

    ''' <summary>
    ''' Parcels read from drawing items are imported into the land register; one on a drawing with a
    ''' property item is also assigned to that property.
    ''' </summary>
    <Fact>
    Public Sub CreateParcels_ImportsTheMarkedDrawingParcelAndAssignsIt()
        AddProperty("180001", "Planhaus", "Land")
        AddLandRegister("45181")
        TestHost.Exec("INSERT INTO LDB_TBLGB (GBNR, GBBEZ, KGNR) VALUES ('45181', 'Feldkirchen', '45181')")
        TestHost.Exec("INSERT INTO T_ITEMS_AREA (RKV_ID, GEWERK_ID, DWG_NAME, ATTRIBUTES) VALUES ('180001', 88, 'plan180.dwg', ''), " &
                      "('180001-001', 206, 'plan180.dwg', 'KATASTRALGEMEINDENUMMER:45181\nGRUNDSTUECKSNUMMER:181/1\nGRUNDSTUECKSFLAECHE:640.5\nEINLAGEZAHL:18\nGRUNDSTUECKSADRESSE:Feldweg 2'), " &
                      "('189001-001', 206, 'plan189.dwg', 'KATASTRALGEMEINDENUMMER:45181\nGRUNDSTUECKSNUMMER:181/2\nGRUNDSTUECKSFLAECHE:120\nEINLAGEZAHL:18\nGRUNDSTUECKSADRESSE:Feldweg 4')")
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            Raise(lig, "GKOOEAnlegenGrundstückeToolStripMenuItem_Click", lig.GKOOEAnlegenGrundstückeToolStripMenuItem, EventArgs.Empty)
            ' The form opens without blocking, so it is found in OpenForms; Using disposes it at
            ' the end.
            Using frm = Application.OpenForms.OfType(Of FGrundstueckeAnlegen)().Single()
                ' DoEvents lets the form finish filling its grid before the rows are read.
                Application.DoEvents()
                Dim row = frm.dgStammdaten.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("colGRSNummer").Value) = "181/1")
                ' 181/1 lies on plan180.dwg, which also holds property 180001's item, so the row
                ' carries that ID.
                Assert.Equal("180001", CStr(row.Cells("colrkvid").Value))
                row.Cells("colCHK").Value = True
                ' A parcel on a drawing without a property area is imported but assigned to no property.
                frm.dgStammdaten.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("colGRSNummer").Value) = "181/2").Cells("colCHK").Value = True
                Dim d = Dialogs.Answer(Sub() frm.cmdImport.PerformClick(), DialogResult.Yes, DialogResult.OK)
                Assert.Equal({"Wollen Sie den Import starten", "Import erfolgreich"}, d.Texts)
                frm.cmdClose.PerformClick()
            End Using
        End Using
        Assert.Equal("Feldweg 2", CStr(TestHost.Scalar("SELECT GSTADR FROM LDB_TBLGRUNDSTUECK WHERE KGNR = '45181' AND GSTNR = '181/1' AND EZNR = '18'")))
        ' The area 640.5 is stored as the whole number 640, in usage section 00001.
        Assert.Equal(640.0, CDbl(TestHost.Scalar("SELECT FLAECHE FROM LDB_TBLBENUETZABSCHN WHERE KGNR = '45181' AND GSTNR = '181/1' AND ABSCHNNR = '00001'")))
        Assert.Equal(1L, CLng(TestHost.Scalar("SELECT count(*) FROM T_LIEG_ZUW_GRST WHERE LIEGID = '180001' AND KGNR = '45181' AND GSTNR = '181/1'")))
        Assert.Equal("Feldweg 4", CStr(TestHost.Scalar("SELECT GSTADR FROM LDB_TBLGRUNDSTUECK WHERE KGNR = '45181' AND GSTNR = '181/2' AND EZNR = '18'")))
        ' 181/2 is in the register but has no assignment.
        Assert.Equal(0L, CLng(TestHost.Scalar("SELECT count(*) FROM T_LIEG_ZUW_GRST WHERE KGNR = '45181' AND GSTNR = '181/2'")))
    End Sub

    ''' <summary>
    ''' An added plan group is saved with OK and read back into the plug-in and its stored setting.
    ''' </summary>
    <Fact>
    Public Sub PlanGroups_AddedGroupIsStoredAndReadBack()
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            ' The config view replaces the list panel, like the editors do.
            Raise(lig, "mnuConfig_Click", lig.mnuConfig, EventArgs.Empty)
            Dim cfg = Field(Of LiegtMgmt.ucConfig)(lig, "m_Config")
            Assert.True(cfg.Visible)
            Assert.False(lig.panLiegList.Visible)
            ' The three nodes are the groups the setting holds at the start.
            Assert.Equal(3, cfg.trvPGroups.Nodes.Count)
            ' Removing with no group selected shows one refusal.
            Dim unselected = Dialogs.Answer(Sub() Raise(cfg, "cmdRemPGrp_Click", cfg.cmdRemPGrp, EventArgs.Empty), DialogResult.OK)
            Assert.Equal({"Bitte zuerst eine Plangruppe auswählen!"}, unselected.Texts)
            cfg.txtPGrp.Text = "Detailpläne"
            cfg.cmdAddPGrp.PerformClick()
            Try
                cfg.cmdOK.PerformClick()
                Assert.True(lig.panLiegList.Visible)
                ' m_PlanGroups is an ArrayList of PlanGroup entries.
                Assert.Contains("Detailpläne", Field(Of ArrayList)(lig, "m_PlanGroups").Cast(Of LiegtMgmt.PlanGroup).Select(Function(g) g.GrpName))
                Assert.Contains("Detailpläne", TORTERIO.PropertyService.Get(LIGMan.DrawingGroupsSetting))
            Finally
                ' Writing the default groups back keeps the added group out of later tests.
                TORTERIO.PropertyService.Set(LIGMan.DrawingGroupsSetting, GarlaRen.My.Resources.Resources.defaultPlanGroups)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Low rights hide unreadable properties and turn down adding, deleting, sorting, sales and
    ''' parcel assignment.
    ''' </summary>
    <Fact>
    Public Sub LowRights_HideUnreadablePropertiesAndRefuseSalesAndChanges()
        AddProperty("190001", "Rechtehaus offen", "Land")
        AddProperty("190002", "Rechtehaus gesperrt", "Land")
        ' Policies are looked up by plug-in name, and by plug-in name plus a bar and the LiegID;
        ' only 190002's differs, in its first argument.
        LROOESecurityProvider.Policies("Liegenschaftsmanagement") = New LROOESecurityPolicy(True, False, 300)
        LROOESecurityProvider.Policies("Liegenschaftsmanagement|190001") = New LROOESecurityPolicy(True, False, 300)
        LROOESecurityProvider.Policies("Liegenschaftsmanagement|190002") = New LROOESecurityPolicy(False, False, 300)
        Try
            Using window As New Form()
                Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
                Assert.Contains("190001", ListedIds(lig))
                Assert.DoesNotContain("190002", ListedIds(lig))
                Assert.False(lig.cmnuDokumenteSortieren.Enabled)

                ' The handler called when the context menu is needed sets the menu's enabled
                ' states for the row.
                Raise(lig, "dgLIG_CellContextMenuStripNeeded", lig.dgLIG, New DataGridViewCellContextMenuStripNeededEventArgs(0, RowOf(lig, "190001").Index))
                Assert.False(lig.mnuAddLieg.Enabled)
                Assert.False(lig.mnuDelLieg.Enabled)

                Dim sales = Dialogs.Answer(Sub() ClickCell(lig, "190001", lig.colAnVerkauf), DialogResult.OK)
                Assert.Equal({"Ihre Berechtigungen reichen für diese Aktion nicht aus!"}, sales.Texts)
                ' After the refusal the list panel stays in place.
                Assert.True(lig.panLiegList.Visible)

                Dim assign As Dialogs = Nothing
                Dialogs.Handle(Sub() ClickCell(lig, "190001", lig.colGRST),
                    Function(f)
                        ' The link is raised with no sender, and the handler still shows only the
                        ' refusal.
                        assign = Dialogs.Answer(Sub() Raise(f, "lnklblZuwGRST_LinkClicked", Nothing, Nothing), DialogResult.OK)
                        Return DialogResult.Cancel
                    End Function)
                Assert.Equal({"Ihre Berechtigungen reichen für diese Aktion nicht aus!"}, assign.Texts)
            End Using
        Finally
            ' Clearing all policies in Finally gives later tests their default rights back.
            LROOESecurityProvider.Policies.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Only a selection whose RKVId is a plain LiegID opens the editor, and an editor holding
    ''' unsaved changes stays open when another property is picked.
    ''' </summary>
    <Fact>
    Public Sub DrawingSelection_OpensOnlyPropertyIdsAndKeepsAnEditorWithChanges()
        AddProperty("310001", "Auswahlhaus A", "Land")
        AddProperty("310002", "Auswahlhaus B", "Land")
        Dim doc = TestHost.Session.Document.GraphDoc
        Dim pick = Sub(rkvId As String)
                       doc.SelectedObjects.Clear()
                       doc.SelectedObjects.Add(New TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects.TORTERIOGBase With {.RKVId = rkvId})
                   End Sub
        Try
            Using window As New Form()
                Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
                pick("310001-001")
                lig.SelectedGraphElementsChanged(doc.SelectedObjects)
                ' An object-level ID such as 310001-001 opens nothing, so the field remains
                ' Nothing.
                Assert.Null(Field(Of LiegBearbeitung)(lig, "m_LiegBearbeitung"))

                pick("310001")
                lig.SelectedGraphElementsChanged(doc.SelectedObjects)
                Dim editor = Field(Of LiegBearbeitung)(lig, "m_LiegBearbeitung")
                Assert.Equal("310001", editor.LiegId)
                Assert.True(editor.Visible)

                ' With Dirty set, the selection of 310002 has to keep the same editor instead of
                ' replacing it.
                editor.Dirty = True
                pick("310002")
                lig.SelectedGraphElementsChanged(doc.SelectedObjects)
                Assert.Same(editor, Field(Of LiegBearbeitung)(lig, "m_LiegBearbeitung"))
            End Using
        Finally
            doc.SelectedObjects.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Choosing CAD_Planänderungen shows the date pickers with a range of one day; the data sheet
    ''' hides them again.
    ''' </summary>
    <Fact>
    Public Sub ReportChooser_PlanChangesReportAsksForTheLastDay()
        AddProperty("121001", "Planänderungshaus", "Land")
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            ClickCell(lig, "121001", lig.colAreaSum)
            lig.cmdReports.PerformClick()
            ' The window this click opened is taken from m_ReportWindows.
            Dim rep = Field(Of Dictionary(Of Guid, TORTERIO.BLL.LROOE.FReports))(lig, "m_ReportWindows").Values.Last()
            Try
                Dim chooser = Find(Of ComboBox)(rep, "cmbReports")
                chooser.Text = "CAD_Planänderungen"
                Dim von = Find(Of DateTimePicker)(rep, "dtVon")
                Assert.True(von.Visible)
                ' 23.9 to 24.1 hours leaves room for the two pickers being set a moment apart.
                Assert.InRange(Find(Of DateTimePicker)(rep, "dtBis").Value - von.Value, TimeSpan.FromHours(23.9), TimeSpan.FromHours(24.1))
                chooser.Text = "Liegenschaftsdatenblatt"
                Assert.False(von.Visible)
            Finally
                rep.Close()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' The parcel filter field also matches the EZ number.
    ''' </summary>
    <Fact>
    Public Sub Filter_ParcelFieldMatchesTheEzNumberToo()
        AddProperty("210001", "Parzellenhaus", "Land")
        ' EZNR 2101 is not part of GSTNR 210/9, so the row can match only through its EZ.
        TestHost.Exec("INSERT INTO T_LIEG_ZUW_GRST (LIEGID, KGNR, EZNR, GSTNR) VALUES ('210001', '45210', '2101', '210/9')")
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            lig.cmbGRSTNr.Text = "2101"
            lig.cmdRefreshFilter.PerformClick()
            Assert.Equal({"210001"}, ListedIds(lig))
        End Using
    End Sub

    ''' <summary>
    ''' With the filter off, an AUFGELASSEN property is listed and painted red.
    ''' </summary>
    <Fact>
    Public Sub Load_UnfilteredListShowsAufgelasseneInRed()
        AddProperty("100003", "Ehemaliges Amt", "AUFGELASSEN")
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            lig.chkFilter.Checked = False
            Dim row = RowOf(lig, "100003")
            ' Reading the shown value formats the row as painting does.
            Dim shown = row.Cells("colLigID").FormattedValue
            ' The row's back color is set to 255, 128, 128 once the row has been formatted.
            Assert.Equal(Drawing.Color.FromArgb(255, 128, 128), row.DefaultCellStyle.BackColor)
        End Using
    End Sub

End Class
