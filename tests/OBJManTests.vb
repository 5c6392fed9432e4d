Imports System.Reflection
Imports GarlaRen

''' <summary>OBJMan, properties with their objects.</summary>
Public Class OBJManTests

    Private Shared Sub AddProperty(liegId As String, name As String, Optional eigentuemer As String = "Land")
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT (LIEGID, Wirtschaftskoerper, Eigentuemer, Objekttyp, Strasse, Hausnr, PLZ, Ort) VALUES (@p0, @p1, @p2, 'Amt', 'Hauptstraße', '1', '4020', 'Linz')", liegId, name, eigentuemer)
    End Sub

    Private Shared Sub AddObject(liegId As String, objId As String, bez As String, Optional eigentuemer As String = "Land")
        TestHost.Exec("INSERT INTO T_OBJEKT (LIEGID, OBJID, BEZ, NUTZ, EIGENTUEMER) VALUES (@p0, @p1, @p2, 'Büro', @p3)", liegId, objId, bez, eigentuemer)
    End Sub

    ''' <summary>
    ''' Reads the column's values as strings from every row except the new-row placeholder, so an
    ''' editable grid's empty last row never counts. The list keeps grid order, which is why callers
    ''' sort it before comparing two or more ids.
    ''' </summary>
    Private Shared Function Ids(grid As DataGridView, column As String) As List(Of String)
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(column).Value)).ToList()
    End Function

    ''' <summary>Selects the property row as a click would (the object grid follows).</summary>
    Private Shared Sub SelectProperty(obj As OBJMan, liegId As String)
        ' Setting CurrentCell moves the selection the same way a click on the id cell would.
        ' DoEvents then lets the queued work of the selection change run, so dgOBJ holds this
        ' property's objects before the caller reads it.
        obj.dgLIGObj.CurrentCell = obj.dgLIGObj.Rows(RowOf(obj.dgLIGObj, "colLigID", liegId)).Cells("colLigID")
        Application.DoEvents()
    End Sub

    ''' <summary>Works the dialog once it runs, again on each tick until it has closed (Mono's file dialog may miss an early click).</summary>
    Private Shared Function UntilClosed(action As Action(Of Form)) As Func(Of Form, DialogResult)
        ' The returned handler starts a 200 ms timer and returns at once, so the dialog is worked
        ' from its own message loop. On each tick the action runs again while the form is visible,
        ' which means it must be safe to repeat, such as setting the same text and clicking Open
        ' again.
        Return Function(f)
                   Dim t As New Timer With {.Interval = 200}
                   AddHandler t.Tick, Sub()
                                          ' OrElse short-circuits, so Visible is never read on a
                                          ' form that is already disposed. The timer disposes
                                          ' itself the first time the dialog has gone, and no
                                          ' further ticks fire.
                                          If f.IsDisposed OrElse Not f.Visible Then
                                              t.Dispose()
                                          Else
                                              action(f)
                                          End If
                                      End Sub
                   t.Start()
                   ' None means this handler closes nothing itself; the dialog ends only through
                   ' what the timed action does in it.
                   Return DialogResult.None
               End Function
    End Function

    ''' <summary>
    ''' Answers a message box with OK without looking at it. It is passed as AddressOf Ok after the
    ''' handlers for the real dialogs.
    ''' </summary>
    Private Shared Function Ok(f As Form) As DialogResult
        Return DialogResult.OK
    End Function

    ''' <summary>
    ''' Answers a confirmation with Yes, for example the delete question that the history window
    ''' asks.
    ''' </summary>
    Private Shared Function Yes(f As Form) As DialogResult
        Return DialogResult.Yes
    End Function

    ''' <summary>
    ''' Searches the whole control tree, because of the True argument, and casts the first match. It
    ''' throws when no control has the name and throws on the cast when the type differs. Unlike C
    ''' in ObjektEditTests, it accepts duplicate names.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(parent As Control, name As String) As T
        Return DirectCast(parent.Controls.Find(name, True).First(), T)
    End Function

    <Fact>
    Public Sub Load_ListsPropertiesAndFilterNarrowsThem()
        ' Two properties keep the default owner and one is given the owner "AUFGELASSEN", so the
        ' first list differs from the unfiltered one.
        AddProperty("350001", "Amtshaus Süd")
        AddProperty("350002", "Bauhof West")
        AddProperty("350003", "Altes Depot", "AUFGELASSEN")
        Using window As New Form()
            Dim obj = TestHost.ShowPlugIn(Of OBJMan)(window)
            Dim listed = Ids(obj.dgLIGObj, "colLigID")
            Assert.Contains("350001", listed)
            Assert.Contains("350002", listed)
            Assert.DoesNotContain("350003", listed)

            ' The pattern "35000*" matches all three ids, yet only two come back: the owner filter
            ' still leaves out 350003.
            obj.cmbLiegID.Text = "35000*"
            obj.cmdRefreshFilter.PerformClick()
            Assert.Equal({"350001", "350002"}, Ids(obj.dgLIGObj, "colLigID").OrderBy(Function(x) x).ToArray())

            ' An id without a property empties the list. With no property selected, the add-object
            ' menu is disabled.
            obj.cmbLiegID.Text = "359999"
            obj.cmdRefreshFilter.PerformClick()
            Assert.Empty(Ids(obj.dgLIGObj, "colLigID"))
            Assert.False(obj.cmsAddObj.Enabled)

            ' Unchecking chkFilter lists 350003 without any click on refresh, even though "359999"
            ' is still in the id box, so clearing the box drops the id pattern as well.
            obj.chkFilter.Checked = False
            Assert.Contains("350003", Ids(obj.dgLIGObj, "colLigID"))
        End Using
    End Sub

    <Fact>
    Public Sub SelectProperty_ShowsItsObjects_AufgelasseneOnRequest()
        AddProperty("360001", "Amtshaus Nord")
        AddObject("360001", "001", "Hauptgebäude")
        ' Object 002 is given the owner AUFGELASSEN and a closure date. Until
        ' chkShowAufgelasseneObjekte is checked, the grid leaves it out.
        AddObject("360001", "002", "Schuppen", "AUFGELASSEN")
        TestHost.Exec("UPDATE T_OBJEKT SET AUFGELASSENDATUM = '2020-05-01' WHERE LIEGID = '360001' AND OBJID = '002'")
        Using window As New Form()
            Dim obj = TestHost.ShowPlugIn(Of OBJMan)(window)
            SelectProperty(obj, "360001")
            Assert.Equal({"001"}, Ids(obj.dgOBJ, "colObjID"))

            obj.chkShowAufgelasseneObjekte.Checked = True
            Assert.Equal({"001", "002"}, Ids(obj.dgOBJ, "colObjID").OrderBy(Function(x) x).ToArray())
            ' A closed object's label is its description followed by "(AUFGELASSEN …)" with the
            ' stored date written day-month-year with dashes.
            Assert.Equal("Schuppen (AUFGELASSEN 01-05-2020)", CStr(obj.dgOBJ.Rows(RowOf(obj.dgOBJ, "colObjID", "002")).Cells("colOBJBEZ").Value))
        End Using
    End Sub

    <Fact>
    Public Sub EditLink_OpensTheObjectEditor()
        AddProperty("370001", "Amtshaus Ost")
        AddObject("370001", "001", "Hauptgebäude")
        Using window As New Form()
            Dim obj = TestHost.ShowPlugIn(Of OBJMan)(window)
            SelectProperty(obj, "370001")
            ' Clicking the edit cell of row 0 places exactly one ObjektEdit in panMain, which
            ' Single checks, and hides the grids. Cancel disposes the editor and shows the grids
            ' again.
            ClickCell(obj.dgOBJ, "colEdit", 0)
            Dim editor = obj.panMain.Controls.OfType(Of ObjektEdit)().Single()
            Assert.True(editor.Visible)
            Assert.False(obj.splDatagrids.Visible)
            editor.cmdCancel.PerformClick()
            Assert.True(editor.IsDisposed)
            Assert.True(obj.splDatagrids.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AddObject_InsertsTheNextObjectId()
        AddProperty("380001", "Amtshaus West")
        AddObject("380001", "001", "Hauptgebäude")
        Using window As New Form()
            Dim obj = TestHost.ShowPlugIn(Of OBJMan)(window)
            SelectProperty(obj, "380001")
            ' The handlers answer the dialogs in order: the first works the add form and OK
            ' answers the success message. The form proposes "002", the next id after the highest
            ' existing one, 001.
            Dim d = Dialogs.Handle(Sub() obj.ObjektHinzufügenToolStripMenuItem.PerformClick(),
                                   Later(Sub(f)
                                             Assert.Equal("002", Find(Of TextBox)(f, "tbObjID").Text)
                                             Find(Of TextBox)(f, "tbBezeichnung").Text = "Garage"
                                             Find(Of Button)(f, "cmdAnlegen").PerformClick()
                                         End Sub), AddressOf Ok)
            ' Texts(1) is the second dialog's text, the success message that follows the add form.
            Assert.Equal("Objekt erfolgreich angelegt.", d.Texts(1))
            Assert.Equal("Garage", TestHost.Scalar("SELECT BEZ FROM T_OBJEKT WHERE LIEGID = '380001' AND OBJID = '002'"))
            ' The object grid is refilled after adding, so the new id appears without selecting
            ' the property again.
            Assert.Equal({"001", "002"}, Ids(obj.dgOBJ, "colObjID").OrderBy(Function(x) x).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub AddObject_RefusesAnEmptyNameOrATakenId()
        AddProperty("380002", "Amtshaus West 2")
        AddObject("380002", "001", "Hauptgebäude")
        ' FAddObj is built directly with the database, the property id and its name, so its checks
        ' can be tried without OBJMan.
        Using f As New FAddObj(TestHost.Db, "380002", "Amtshaus West 2")
            f.Show()
            ' An empty description is reported with the same message text as a bad id, so the
            ' check covers both fields.
            f.tbBezeichnung.Text = ""
            Dim d = Dialogs.Answer(Sub() f.cmdAnlegen.PerformClick(), DialogResult.OK)
            Assert.StartsWith("Objekt-ID muß numerisch (Länge 3)", d.Texts(0))
            f.tbBezeichnung.Text = "Garage"
            ' "A01" has length 3 but is not numeric, so it is refused.
            f.tbObjID.Text = "A01"
            d = Dialogs.Answer(Sub() f.cmdAnlegen.PerformClick(), DialogResult.OK)
            Assert.StartsWith("Objekt-ID muß numerisch (Länge 3)", d.Texts(0))
            ' A numeric id that already exists produces its own message.
            f.tbObjID.Text = "001"
            d = Dialogs.Answer(Sub() f.cmdAnlegen.PerformClick(), DialogResult.OK)
            Assert.StartsWith("Objekt-ID bereits vorhanden.", d.Texts(0))
        End Using
        ' The count is still 1, so none of the three refused attempts inserted a row.
        Assert.Equal(1L, CLng(TestHost.Scalar("SELECT COUNT(*) FROM T_OBJEKT WHERE LIEGID = '380002'")))
    End Sub

    <Fact>
    Public Sub WithoutWriteRight_ObjectsCanNeitherBeAddedNorDeleted_UnreadableOnesHidden()
        AddProperty("390002", "Amtshaus Mitte 2")
        AddObject("390002", "001", "Hauptgebäude")
        AddObject("390002", "002", "Tresor")
        ' Policies is a shared dictionary keyed by the plug-in name. A key with "|" and
        ' "liegId-objId" added targets a single object. Both entries are removed in Finally so
        ' later tests get the default rights back.
        Dim policies = TORTERIO.BLL.LROOE.LROOESecurityProvider.Policies
        policies(OBJMan.ProvidedName) = New TORTERIO.BLL.LROOE.LROOESecurityPolicy(True, False, 200)
        ' With this per-object policy, object 002 drops out of the grid, as the assertion on the
        ' ids shows.
        policies(OBJMan.ProvidedName & "|390002-002") = New TORTERIO.BLL.LROOE.LROOESecurityPolicy(False, False, 200)
        Try
            Using window As New Form()
                Dim obj = TestHost.ShowPlugIn(Of OBJMan)(window)
                SelectProperty(obj, "390002")
                Assert.Equal({"001"}, Ids(obj.dgOBJ, "colObjID"))
                ' Under the plug-in policy set above, the delete column is hidden and adding
                ' objects is disabled.
                Assert.False(obj.dgOBJ.Columns("colDelete").Visible)
                Assert.False(obj.cmsAddObj.Enabled)
            End Using
        Finally
            policies.Remove(OBJMan.ProvidedName)
            policies.Remove(OBJMan.ProvidedName & "|390002-002")
        End Try
    End Sub

    <Fact>
    Public Sub DeleteIcon_RemovesTheObjectAndItsRows()
        AddProperty("390001", "Amtshaus Mitte")
        AddObject("390001", "001", "Hauptgebäude")
        AddObject("390001", "002", "Garage")
        ' Dependent rows of object 002 go into four tables: two keyed by LIEGID and OBJID, two by
        ' RKVID in the form "liegId-objId".
        TestHost.Exec("INSERT INTO T_OBJEKT_ADR (LIEGID, OBJID, STRASSE) VALUES ('390001', '002', 'Nebengasse')")
        TestHost.Exec("INSERT INTO T_OBJEKT_HISTORIE (LIEGID, OBJID, EREIGNIS) VALUES ('390001', '002', 'Umbau')")
        TestHost.Exec("INSERT INTO T_OBJEKT_HUELLFLAECHEN (RKVID, BEZEICHNUNG) VALUES ('390001-002', 'Dach')")
        TestHost.Exec("INSERT INTO T_OBJEKT_VERANTWORTLICHE (RKVID, KATEGORIE) VALUES ('390001-002', 'Hausmeister')")
        Using window As New Form()
            Dim obj = TestHost.ShowPlugIn(Of OBJMan)(window)
            SelectProperty(obj, "390001")
            ' Answering No to the confirmation leaves both objects in the grid.
            Dialogs.Answer(Sub() ClickCell(obj.dgOBJ, "colDelete", RowOf(obj.dgOBJ, "colObjID", "002")), DialogResult.No)
            Assert.Equal({"001", "002"}, Ids(obj.dgOBJ, "colObjID").OrderBy(Function(x) x).ToArray())
            ' Yes confirms, and OK answers the success message that follows.
            Dim d = Dialogs.Answer(Sub() ClickCell(obj.dgOBJ, "colDelete", RowOf(obj.dgOBJ, "colObjID", "002")), DialogResult.Yes, DialogResult.OK)
            Assert.Equal("Das Löschen der Objektdaten war erfolgreich", d.Texts(1))
            Assert.Equal({"001"}, Ids(obj.dgOBJ, "colObjID"))
            ' The address and history tables are counted by LIEGID alone. That is enough here
            ' because only object 002 had rows there.
            For Each query In {"SELECT COUNT(*) FROM T_OBJEKT WHERE LIEGID = '390001' AND OBJID = '002'",
                             "SELECT COUNT(*) FROM T_OBJEKT_ADR WHERE LIEGID = '390001'",
                             "SELECT COUNT(*) FROM T_OBJEKT_HISTORIE WHERE LIEGID = '390001'",
                             "SELECT COUNT(*) FROM T_OBJEKT_HUELLFLAECHEN WHERE RKVID = '390001-002'",
                             "SELECT COUNT(*) FROM T_OBJEKT_VERANTWORTLICHE WHERE RKVID = '390001-002'"}
                Assert.Equal(0L, CLng(TestHost.Scalar(query)))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub CheckBoxes_ChoosePropertiesAndObjectsForReports()
        AddProperty("400001", "Amtshaus Nord 2")
        AddObject("400001", "001", "Hauptgebäude")
        AddObject("400001", "002", "Garage")
        Using window As New Form()
            Dim obj = TestHost.ShowPlugIn(Of OBJMan)(window)
            Dim liegRow = RowOf(obj.dgLIGObj, "colLigID", "400001")
            ' A click on the report cell toggles the property's report mark.
            ClickCell(obj.dgLIGObj, "colRepLiegObj", liegRow)
            Assert.True(CBool(obj.dgLIGObj.Rows(liegRow).Cells("colRepLiegObj").Value))

            SelectProperty(obj, "400001")
            ' Row 1 is object 002 here. Marking it writes "002," into the property row's
            ' colSelObj, each id followed by a comma.
            ClickCell(obj.dgOBJ, "colRepObj", 1)
            Assert.Equal("002,", obj.dgLIGObj.Rows(liegRow).Cells("colSelObj").FormattedValue)

            obj.mnuLiegDeselectAll.PerformClick()
            Assert.False(CBool(obj.dgLIGObj.Rows(liegRow).Cells("colRepLiegObj").Value))
            obj.mnuLiegSelectAll.PerformClick()
            ' Select-all marks every row of the property grid, and the assertion checks them all
            ' without leaving any row out.
            Assert.All(obj.dgLIGObj.Rows.Cast(Of DataGridViewRow)(), Sub(r) Assert.True(CBool(r.Cells("colRepLiegObj").Value)))
            ' This menu empties the list of chosen objects but leaves the property marks as they
            ' are.
            obj.cmnuDelSelObjekte.PerformClick()
            Assert.Equal("", obj.dgLIGObj.Rows(liegRow).Cells("colSelObj").FormattedValue)
        End Using
    End Sub

    ''' <summary>Runs the chosen report of the report window with one of its buttons.</summary>
    Private Shared Sub RunReport(rp As TORTERIO.BLL.LROOE.FReports, report As String, button As String)
        ' Selecting the report by its name and then clicking cmdShow, cmdWord or cmdExcel runs it
        ' the way a user would.
        Find(Of ComboBox)(rp, "cmbReports").SelectedItem = report
        Find(Of Button)(rp, button).PerformClick()
    End Sub

    Private Shared Function ReportTable(rp As TORTERIO.BLL.LROOE.FReports) As DataTable
        ' Returns the first data source of the viewer's local report. The cast fails if that
        ' source is not a DataTable.
        Return DirectCast(Find(Of Microsoft.Reporting.WinForms.ReportViewer)(rp, "ReportViewer").LocalReport.DataSources(0).Value, DataTable)
    End Function

    <Fact>
    Public Sub Reports_WithNothingMarked_AskForAPropertyFirst()
        AddProperty("410101", "Amtshaus Süd 3")
        AddObject("410101", "001", "Hauptgebäude")
        Using window As New Form()
            Dim obj = TestHost.ShowPlugIn(Of OBJMan)(window)
            ' With no property marked, cmdReports only shows a message. Any report window found is
            ' closed before the assertion, so a failure leaves no form open.
            Dim d = Dialogs.Answer(Sub() Find(Of Button)(obj.panTop, "cmdReports").PerformClick(), DialogResult.OK)
            Dim opened = Application.OpenForms.OfType(Of TORTERIO.BLL.LROOE.FReports)().ToList()
            opened.ForEach(Sub(rp) rp.Close())
            Assert.Empty(opened)
            Assert.Equal({"Bitte wählen sie zuerst die Liegenschaften aus, über welche Sie Informationen erhalten wollen!"}, d.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub Reports_ForMarkedProperty_ShowPersonsAndWriteWordAndExcel()
        AddProperty("410001", "Amtshaus Süd 2")
        AddObject("410001", "001", "Hauptgebäude")
        AddObject("410001", "002", "Garage")
        TestHost.Exec("INSERT INTO T_FMS_PERSON (PNR, IDENT, VNAM, FNAM) VALUES ('4101', 'Maria Huber', 'Maria', 'Huber'), ('4102', 'Karl Berger', 'Karl', 'Berger')")
        ' MANAGEMENT_INT holds person numbers separated by ';'. The short-information report shows
        ' their IDENT values joined by ", ".
        TestHost.Exec("UPDATE T_OBJEKT SET MANAGEMENT_INT = '4101;4102' WHERE LIEGID = '410001' AND OBJID = '001'")
        ' The "-000" suffix marks the property's own entry; the "-001" row belongs to object 001.
        TestHost.Exec("INSERT INTO T_OBJEKT_VERANTWORTLICHE (RKVID, KATEGORIE, BESCHREIBUNG, PNR) VALUES ('410001-000', 'Hausmeister', 'Haupt', '4101'), ('410001-001', 'Hausmeister', 'Haupt', '4102')")
        Using window As New Form()
            Dim obj = TestHost.ShowPlugIn(Of OBJMan)(window)
            ClickCell(obj.dgLIGObj, "colRepLiegObj", RowOf(obj.dgLIGObj, "colLigID", "410001"))
            Find(Of Button)(obj.panTop, "cmdReports").PerformClick()
            Using rp = Application.OpenForms.OfType(Of TORTERIO.BLL.LROOE.FReports)().Single()
                ' ObjectList holds "liegId-objId" for each object of the marked property.
                Assert.Equal({"410001-001", "410001-002"}, rp.ObjectList.OrderBy(Function(x) x).ToArray())

                RunReport(rp, "Verantwortliche Personen", "cmdShow")
                ' The property's entry stands for each object without one of its own, and before each object's own.
                Assert.Equal({"410001-002", "410001-001", "410001-001"}, ReportTable(rp).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("rkvid"))).ToArray())

                RunReport(rp, "Objekt Kurzinformation", "cmdShow")
                Assert.Equal("Maria Huber, Karl Berger", ReportTable(rp).Rows(0)("MANAGEMENT_INT"))

                For Each kind In {"cmdWord", "cmdExcel"}
                    ' Word and Excel output goes to the Personal folder under names starting
                    ' "Objekt Kurzinformation_". Comparing the listings before and after finds
                    ' exactly the one new file, which Single requires, and it is then deleted.
                    Dim before = IO.Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Objekt Kurzinformation_*")
                    ' No answers the question whether to open the report, so nothing is launched.
                    Dim d = Dialogs.Answer(Sub() RunReport(rp, "Objekt Kurzinformation", kind), DialogResult.No)
                    Assert.Equal({"Möchten Sie den Bericht öffnen?"}, d.Texts)
                    Dim written = IO.Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Objekt Kurzinformation_*").Except(before).Single()
                    IO.File.Delete(written)
                Next
                rp.Close()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub PrintGDB_ForMarkedProperty_PrintsEverySheet()
        AddProperty("420001", "Amtshaus Nord 3")
        AddObject("420001", "001", "Hauptgebäude")
        ' Energy area 42 with sub-area 'A' gets one sheet in each of the six GD tables, which
        ' gives the count of 6 in the dialog.
        TestHost.Exec("UPDATE T_OBJEKT SET ENBEREICHID = 42 WHERE LIEGID = '420001'")
        TestHost.Exec("INSERT INTO T_UENERGIEBEREICH (ENBEREICHID, UENBEREICHID, UENBEREICH_BENENNUNG) VALUES (42, 'A', 'Altbau')")
        For Each table In {"T_GD_B", "T_GD_H", "T_GD_L", "T_GD_S", "T_GD_W", "T_GD_WA"}
            TestHost.Exec("INSERT INTO " & table & " (ENBEREICHID, UENBEREICHID, BLATTNR) VALUES (42, 'A', '1')")
        Next
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "garlaren-test-print")
        ' OutputFolder sends the printout to PNG files in a temp folder. The folder is emptied
        ' first so the final count covers this run only.
        FormPrinting.FormPrinting.OutputFolder = folder
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        Using window As New Form()
            Dim obj = TestHost.ShowPlugIn(Of OBJMan)(window)
            ClickCell(obj.dgLIGObj, "colRepLiegObj", RowOf(obj.dgLIGObj, "colLigID", "420001"))
            ' The context menu is shown so that its Enabled state reflects the marked property,
            ' and it is closed again before the menu item is clicked.
            obj.cmnuLiegList.Show(obj.dgLIGObj, New Drawing.Point(10, 10))
            Assert.True(obj.mnuPrintGDB.Enabled)
            obj.cmnuLiegList.Close()
            Dim d = Dialogs.Handle(Sub() obj.mnuPrintGDB.PerformClick(),
                                   Later(Sub(f)
                                             Assert.Equal("Es wurde(n) 6 Energiebereiche gefunden", Find(Of Label)(f, "lblCount").Text)
                                             Find(Of Button)(f, "cmdPrint").PerformClick()
                                             f.Close()
                                         End Sub), AddressOf Ok)
        End Using
        ' Title and overview once, then the sheet of each type.
        Assert.Equal(8, IO.Directory.GetFiles(folder, "*.png").Length)
    End Sub

    <Fact>
    Public Sub PrintGDB_CountsEachSheetTypeUnderItsOwnBox()
        AddProperty("420002", "Amtshaus Nord 4")
        AddObject("420002", "001", "Hauptgebäude")
        TestHost.Exec("UPDATE T_OBJEKT SET ENBEREICHID = 43 WHERE LIEGID = '420002'")
        TestHost.Exec("INSERT INTO T_GD_W (ENBEREICHID, UENBEREICHID, BLATTNR) VALUES (43, 'A', '1')")
        ' FPrintGDB takes the property ids as a StringCollection.
        Dim ids As New Specialized.StringCollection From {"420002"}
        Using f As New FPrintGDB(TestHost.Db, ids)
            ' Six boxes are cleared, which leaves chkGDWA checked. The single row in T_GD_W is
            ' then counted.
            For Each box In {f.chkGDB, f.chkGDH, f.chkGDL, f.chkGDS, f.chkGDW, f.chkGDBUE}
                box.Checked = False
            Next
            Assert.Equal("Es wurde(n) 1 Energiebereiche gefunden", f.lblCount.Text)
            Assert.True(f.cmdPrint.Enabled)
            ' With only chkGDW checked, that same T_GD_W row is no longer counted, so each box
            ' selects its own sheet type. At a count of zero the label says "keine" and printing
            ' is disabled.
            f.chkGDWA.Checked = False
            f.chkGDW.Checked = True
            Assert.Equal("Es wurde(n) keine Energiebereiche gefunden", f.lblCount.Text)
            Assert.False(f.cmdPrint.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub History_OfAProperty_AddEditDelete()
        AddProperty("430001", "Amtshaus Süd 3")
        AddObject("430001", "001", "Hauptgebäude")
        TestHost.Exec("INSERT INTO T_OBJEKT_HISTORIE (LIEGID, OBJID, IM, BIS, EREIGNIS) VALUES ('430001', '001', '2001', '2002', 'Dachsanierung')")
        Using window As New Form()
            Dim obj = TestHost.ShowPlugIn(Of OBJMan)(window)
            Dim listed As List(Of String) = Nothing
            ' The handlers answer in order: the history window, the editor opened by cmdAdd, the
            ' editor opened by the edit icon, and Yes for the delete confirmation. Texts(0) is the
            ' history window's title.
            Dim d = Dialogs.Handle(Sub() ClickCell(obj.dgLIGObj, "colHistorie", RowOf(obj.dgLIGObj, "colLigID", "430001")),
                                   Later(Sub(f)
                                             Dim h = DirectCast(f, FObjHistorie).obhObjHistorie
                                             ' The list is read before any change, so it holds
                                             ' only the seeded event.
                                             listed = Ids(h.dgObjHistorie, "colEreignis")
                                             h.cmdAdd.PerformClick()
                                             ClickCell(h.dgObjHistorie, "colEdit", RowOf(h.dgObjHistorie, "colEreignis", "Fassade"))
                                             ClickCell(h.dgObjHistorie, "colDelete", RowOf(h.dgObjHistorie, "colEreignis", "Dachsanierung"))
                                             f.Close()
                                         End Sub),
                                   Later(Sub(f)
                                             Dim e = DirectCast(f, FEditObjHistorie)
                                             ' A new entry needs an object chosen through
                                             ' SelectedValue; the year and the event are typed in.
                                             e.cmbObjID.SelectedValue = "001"
                                             e.mtbVonJahr.Text = "2010"
                                             e.tbEreignis.Text = "Fassade"
                                             e.bSave.PerformClick()
                                         End Sub),
                                   Later(Sub(f)
                                             Dim e = DirectCast(f, FEditObjHistorie)
                                             ' When an existing entry is edited, its property
                                             ' cannot be changed.
                                             Assert.False(e.cmbLiegId.Enabled)
                                             e.tbEreignis.Text = "Fassade neu"
                                             e.bSave.PerformClick()
                                         End Sub),
                                   AddressOf Yes)
            Assert.Equal("Objekthistorie 430001 - Amtshaus Süd 3 (Amt)", d.Texts(0))
            Assert.Equal({"Dachsanierung"}, listed)
            ' After adding, editing and deleting, one row remains: the new entry with its edited
            ' text.
            Dim rows = TestHost.Query("SELECT OBJID, IM, EREIGNIS FROM T_OBJEKT_HISTORIE WHERE LIEGID = '430001'")
            Assert.Equal(1, rows.Rows.Count)
            Assert.Equal({"001", "2010", "Fassade neu"}, rows.Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
        End Using
    End Sub

    ''' <summary>An .xlsx with sheet "Erhebung": header row, then per row columns C, E and AP (empty text: blank cell).</summary>
    Private Shared Function SurveyFile(ParamArray rows()() As String) As String
        ' Always uses the same temp path, so each call overwrites the previous file.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "garlaren-test-erhebung.xlsx")
        Using wb As New ClosedXML.Excel.XLWorkbook()
            Dim ws = wb.Worksheets.Add("Erhebung")
            ' Headers go in row 1 and data starts at row 2. The inner index 0, 1, 2 picks column
            ' C, E or AP. An empty string skips the cell so it stays blank.
            ws.Cell(1, "C").Value = "Liegenschaft" : ws.Cell(1, "E").Value = "Projekt" : ws.Cell(1, "AP").Value = "Objekte"
            For i = 0 To rows.Length - 1
                For c = 0 To 2
                    If rows(i)(c) <> "" Then ws.Cell(i + 2, {"C", "E", "AP"}(c)).Value = rows(i)(c)
                Next
            Next
            wb.SaveAs(file)
        End Using
        Return file
    End Function

    <Fact>
    Public Sub HistoryImport_WritesARowForEachObjectOfTheSurvey()
        ' The rows are: two objects under project P-7, a project without objects, and an object
        ' without a project.
        Dim file = SurveyFile({"430101", "P-7", "001;002"}, {"430101", "P-8", ""}, {"430101", "", "003"})
        Using window As New Form()
            Dim obj = TestHost.ShowPlugIn(Of OBJMan)(window)
            Dim d = Dialogs.Handle(Sub() obj.ObjekthistorieImportierenToolStripMenuItem.PerformClick(),
                                   UntilClosed(Sub(f)
                                             ' The open dialog's file-name box is found as a
                                             ' ComboBox whose type is exactly ComboBox, not a
                                             ' subclass, with DropDown style. Its Open button is
                                             ' found by its text.
                                             f.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                                             f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                                         End Sub), AddressOf Ok)
            ' The import ends with exactly one message.
            Assert.Single(d.Texts)
        End Using
        Dim rows = TestHost.Query("SELECT LIEGID, OBJID, PROJEKTNUMMER FROM T_OBJEKT_HISTORIE WHERE LIEGID = '430101' ORDER BY PROJEKTNUMMER, OBJID")
        ' Each id in "001;002" gets its own row carrying the project. A row without objects yields
        ' one row with no object id, and a blank project stays empty.
        Assert.Equal({"430101|003|", "430101|001|P-7", "430101|002|P-7", "430101||P-8"}, rows.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)))
    End Sub

    <Fact>
    Public Sub HistoryImport_ReportsAMissingFile()
        ' "Call New …" runs Import on a fresh instance within one statement. A path that does not
        ' exist is reported in a message instead of being imported.
        Dim d = Dialogs.Answer(Sub() Call New ObjHistImport(TestHost.Db).Import(IO.Path.Combine(IO.Path.GetTempPath(), "keine-erhebung.xlsx")), DialogResult.OK)
        Assert.Contains("existiert nicht!", d.Texts(0))
    End Sub

    <Fact>
    Public Sub History_OfAnObjectAndOfAll_ButtonOnlyUpToGroupLevel100()
        AddProperty("430201", "Amtshaus Süd 4")
        AddObject("430201", "001", "Hauptgebäude")
        AddObject("430201", "002", "Garage")
        TestHost.Exec("INSERT INTO T_OBJEKT_HISTORIE (LIEGID, OBJID, IM, EREIGNIS) VALUES ('430201', '001', '2001', 'Umbau'), ('430201', '002', '2003', 'Abbruch')")
        ' Gets one list per history window opened, in the order the windows open.
        Dim listed As New List(Of List(Of String))
        ' The same handler serves both history windows. It waits, reads the event column and
        ' closes the window.
        Dim read = Later(Sub(f)
                             ' Past the search box's delay: its hint text does not filter the list.
                             Dim opened = Date.Now
                             While (Date.Now - opened).TotalMilliseconds < 700
                                 Application.DoEvents()
                             End While
                             listed.Add(Ids(DirectCast(f, FObjHistorie).obhObjHistorie.dgObjHistorie, "colEreignis"))
                             f.Close()
                         End Sub)
        Using window As New Form()
            Dim obj = TestHost.ShowPlugIn(Of OBJMan)(window)
            SelectProperty(obj, "430201")
            ' The object's history icon opens the history of object 002 only. Its title names
            ' "liegId-objId".
            Dim d = Dialogs.Handle(Sub() ClickCell(obj.dgOBJ, "colHistorieObjekt", RowOf(obj.dgOBJ, "colObjID", "002")), read)
            Assert.Equal("Objekthistorie 430201-002 - Amtshaus Süd 4 (Amt)", d.Texts(0))
            Assert.True(obj.bObjHistorie.Visible)
            ' bObjHistorie opens the history of all objects, so both events are listed.
            Dialogs.Handle(Sub() obj.bObjHistorie.PerformClick(), read)
        End Using
        Assert.Equal({"Abbruch"}, listed(0))
        Assert.Contains("Umbau", listed(1))
        Assert.Contains("Abbruch", listed(1))

        ' Under this policy the button is hidden. The policy is removed in Finally.
        TORTERIO.BLL.LROOE.LROOESecurityProvider.Policies(OBJMan.ProvidedName) = New TORTERIO.BLL.LROOE.LROOESecurityPolicy(True, True, 200)
        Try
            Using window As New Form()
                Assert.False(TestHost.ShowPlugIn(Of OBJMan)(window).bObjHistorie.Visible)
            End Using
        Finally
            TORTERIO.BLL.LROOE.LROOESecurityProvider.Policies.Remove(OBJMan.ProvidedName)
        End Try
    End Sub

    <Fact>
    Public Sub HeaderRightClick_Konfiguration_OpensAndClosesThePlanGroupConfiguration()
        Using window As New Form()
            Dim obj = TestHost.ShowPlugIn(Of OBJMan)(window)
            Dim header = obj.panTop.Controls.OfType(Of TORTERIO.PlugInLib.ucHeader)().Single()
            ' OnMouseUp is protected, so it is invoked through reflection with a right-button
            ' event at (20, 10). This opens the header's context menu as a right click would.
            GetType(Control).GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(header, {New MouseEventArgs(MouseButtons.Right, 1, 20, 10, 0)})
            ' Mono keeps every tool strip in ToolStripManager's list: the menu on screen is the visible one.
            Dim strips = DirectCast(GetType(ToolStripManager).GetField("toolstrips", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), List(Of WeakReference))
            ' Dead weak references have Nothing as Target, and TryCast skips strips that are not
            ' context menus. Last takes the most recently added visible one.
            Dim menu = strips.Select(Function(w) TryCast(w.Target, ContextMenuStrip)).Last(Function(m) m IsNot Nothing AndAlso m.Visible)
            Dim item = menu.Items.Cast(Of ToolStripItem)().Single(Function(i) i.Text = "Konfiguration")
            ' OnItemClicked is protected. Raising it on the menu behaves like clicking
            ' "Konfiguration".
            GetType(ToolStrip).GetMethod("OnItemClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(menu, {New ToolStripItemClickedEventArgs(item)})
            Application.DoEvents()
            ' The configuration control takes the place of the grids in panMain until OK is
            ' clicked.
            Dim config = obj.panMain.Controls.OfType(Of ObjektMgmt.ucConfig)().Single()
            Assert.True(config.Visible)
            Assert.False(obj.splDatagrids.Visible)

            config.cmdOK.PerformClick()
            Assert.True(obj.splDatagrids.Visible)
            ' OK brings the grids back and stores a setting under DrawingGroupsSetting that
            ' contains "PlanGroup".
            Assert.Contains("PlanGroup", TORTERIO.PropertyService.Get(Of String)(OBJMan.DrawingGroupsSetting, ""))
        End Using
    End Sub

End Class
