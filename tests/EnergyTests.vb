Imports System.Reflection
Imports GarlaRen

''' <summary>Energy areas, their sub-areas and the building data sheets.</summary>
Public Class EnergyTests

    ''' <summary>Property liegId with object 001 in energy area enId, sub-areas A "Altbau" and B "Neubau".</summary>
    Private Shared Sub AddArea(enId As Integer, liegId As String)
        ' Builds the chain the tests navigate: a property row, its object '001' whose ENBEREICHID
        ' links it to area enId, the area itself and two sub-areas. Each test passes its own enId
        ' and liegId, so rows from tests that ran earlier in the same database do not collide with
        ' them.
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT (LIEGID, Wirtschaftskoerper, Eigentuemer, Objekttyp) VALUES (@p0, 'Amtshaus', 'Land', 'Amt')", liegId)
        ' Object '001' is the only object of the property, so row 0 of the object grid, which the
        ' tests click, is always this object.
        TestHost.Exec("INSERT INTO T_OBJEKT (LIEGID, OBJID, BEZ, EIGENTUEMER, ENBEREICHID) VALUES (@p0, '001', 'Hauptgebäude', 'Land', @p1)", liegId, enId)
        ' The area name is "Energie " plus the property id, for example "Energie 521001", which
        ' the rename test looks up by exactly that text.
        TestHost.Exec("INSERT INTO T_ENERGIEBEREICH (ENBEREICHID, ENBEREICHBEZ) VALUES (@p0, @p1)", enId, "Energie " & liegId)
        ' The numbers are chosen for the overview: areas 1200 and 800 sum to 2000 over 2
        ' sub-areas, and the rates 3.2 and 2.8 and the short names AB and NB are read back by the
        ' sheet and detail tests.
        TestHost.Exec("INSERT INTO T_UENERGIEBEREICH (ENBEREICHID, UENBEREICHID, UENBEREICH_BENENNUNG, UENBEREICH_BENENNUNG_KURZ, UENBEREICH_BEH_FLAECHE, UENBEREICH_DURCHSCH_RH, ANSCHR_NAME, ANSCHR_STRASSE, ANSCHR_PLZ, ANSCHR_ORT) VALUES " &
                      "(@p0, 'A', 'Altbau', 'AB', 1200, 3.2, 'Amt', 'Hauptstraße 1', '4020', 'Linz'), (@p0, 'B', 'Neubau', 'NB', 800, 2.8, 'Amt', 'Hauptstraße 1', '4020', 'Linz')", enId)
    End Sub

    ''' <summary>OBJMan with the objects of the property listed.</summary>
    Private Shared Function ShowObjects(window As Form, liegId As String) As OBJMan
        ' Shows OBJMan inside the caller's window, which owns it and disposes it when the Using
        ' block ends.
        Dim obj = TestHost.ShowPlugIn(Of OBJMan)(window)
        ' First throws if the property is not in the list, so the test's rows must be inserted
        ' before this call.
        Dim row = obj.dgLIGObj.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("colLigID").Value) = liegId)
        ' Making a cell of the property's row current selects that property. DoEvents then
        ' processes pending window messages before the caller reads or clicks the object grid.
        obj.dgLIGObj.CurrentCell = row.Cells("colLigID")
        Application.DoEvents()
        Return obj
    End Function

    ''' <summary>
    ''' A dialog handler that leaves the form untouched and answers OK. It is used wherever only the
    ''' message text matters.
    ''' </summary>
    Private Shared Function Ok(f As Form) As DialogResult
        Return DialogResult.OK
    End Function

    ''' <summary>
    ''' Single throws when the form holds no control of type T or more than one, so a handler that
    ''' receives an unexpected form fails at once instead of acting on the wrong control.
    ''' </summary>
    Private Shared Function Only(Of T As Control)(f As Form) As T
        Return f.Controls.OfType(Of T)().Single()
    End Function

    <Fact>
    Public Sub EnergyLink_ShowsTheSubAreas_AndTheOverviewPrints()
        ' Area 520 is used only by this test.
        AddArea(520, "520001")
        ' The folder is emptied first so the final count of PNG files counts only what this test
        ' printed.
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "garlaren-test-print-ue")
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        ' Prints are written to this folder; the last assertion expects exactly one PNG file
        ' there.
        FormPrinting.FormPrinting.OutputFolder = folder
        Dim details As New List(Of String)
        Dim overview As New List(Of String)
        Using window As New Form()
            Dim obj = ShowObjects(window, "520001")
            ' Clicking the energy cell of object row 0 opens the sub-area dialog, which the first
            ' handler works. Its overview link opens the second form, which the second handler
            ' works.
            Dialogs.Handle(Sub() ClickCell(obj.dgOBJ, "colEditEnBer", 0),
                           Later(Sub(f)
                                     Dim en = Only(Of EnBereiche)(f)
                                     ' Reads sub-area A as first shown. The expected "Altbau
                                     ' (A)|AB|1200|4020 Linz" shows the combo joining name and id
                                     ' and the postcode joined with the town.
                                     details.Add(en.cmbUEnBer.Text & "|" & en.txtBennenungKurz.Text & "|" & en.txtFlaeche.Text & "|" & en.txtPLZOrt.Text)
                                     ' Switching the combo to "B" must refresh the fields. Here
                                     ' the fourth field read is the rate, expected as "2,8" with a
                                     ' comma as the decimal sign.
                                     en.cmbUEnBer.SelectedValue = "B"
                                     details.Add(en.cmbUEnBer.Text & "|" & en.txtBennenungKurz.Text & "|" & en.txtFlaeche.Text & "|" & en.txtRH.Text)
                                     ' Opens the overview before the dialog is closed; the second
                                     ' handler receives that form.
                                     ClickLink(en.lnklblUE)
                                     en.cmdClose.PerformClick()
                                 End Sub),
                           Later(Sub(f)
                                     Dim ue = Only(Of uc_Uebersicht)(f)
                                     ' The expected total 2000 is 1200 + 800 from AddArea, and the
                                     ' count 2 is its two sub-areas.
                                     overview.AddRange({ue.txtUbs_Benennung1.Text, ue.txtUbs_Benennung2.Text, ue.txtUbs_SummeFlaeche.Text, ue.txtUbs_AnzahlEinzelGeb.Text})
                                     ' Printing the overview writes the single PNG that the last
                                     ' assertion counts.
                                     ue.mnuPrint.PerformClick()
                                     f.Close()
                                 End Sub))
        End Using
        ' The second entry ends with the rate rather than the postcode and town, because the
        ' handler reads a different fourth field after switching to B.
        Assert.Equal({"Altbau (A)|AB|1200|4020 Linz", "Neubau (B)|NB|800|2,8"}, details)
        Assert.Equal({"Altbau", "Neubau", "2000", "2"}, overview)
        Assert.Single(IO.Directory.GetFiles(folder, "*.png"))
    End Sub

    <Fact>
    Public Sub Overview_OfSixSubAreas_ListsFiveAndSumsAll()
        ' Starts with sub-areas A and B from AddArea.
        AddArea(525, "525001")
        ' Four more sub-areas of 100 each give six in all: 1200 + 800 + 4 × 100 = 2400.
        TestHost.Exec("INSERT INTO T_UENERGIEBEREICH (ENBEREICHID, UENBEREICHID, UENBEREICH_BENENNUNG, UENBEREICH_BEH_FLAECHE, UENBEREICH_DURCHSCH_RH) VALUES " &
                      "(525, 'C', 'Cafe', 100, 3), (525, 'D', 'Depot', 100, 3), (525, 'E', 'Eingang', 100, 3), (525, 'F', 'Festsaal', 100, 3)")
        Dim ue As uc_Uebersicht = Nothing
        ' The control is built inside the action so that any dialog raised while it loads is
        ' answered OK. ue is assigned in the lambda so the Using block below can dispose it.
        Dim d = Dialogs.Answer(Sub() ue = New uc_Uebersicht(TestHost.Db, 525), DialogResult.OK)
        Using ue
            ' No message may appear, even though there are more sub-areas than name fields.
            Assert.Empty(d.Texts)
            ' The expected names fit a listing sorted by name: Altbau, Cafe, Depot, Eingang and
            ' Festsaal fill the five fields, and Neubau, sixth, is left out. The sum 2400 and the
            ' count 6 still include it.
            Assert.Equal({"Altbau", "Festsaal", "2400", "6"}, {ue.txtUbs_Benennung1.Text, ue.txtUbs_Benennung5.Text, ue.txtUbs_SummeFlaeche.Text, ue.txtUbs_AnzahlEinzelGeb.Text})
        End Using
    End Sub

    <Fact>
    Public Sub EnergyLink_WithoutEnergyArea_SaysSo()
        ' This property and its object carry no ENBEREICHID, so the object has no energy area.
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT (LIEGID, Wirtschaftskoerper, Eigentuemer) VALUES ('520002', 'Lager', 'Land')")
        TestHost.Exec("INSERT INTO T_OBJEKT (LIEGID, OBJID, BEZ, EIGENTUEMER) VALUES ('520002', '001', 'Halle', 'Land')")
        Using window As New Form()
            Dim obj = ShowObjects(window, "520002")
            ' Instead of a form, a single message is expected, answered OK.
            Dim d = Dialogs.Answer(Sub() ClickCell(obj.dgOBJ, "colEditEnBer", 0), DialogResult.OK)
            Assert.Equal({"Diesem Objekt ist kein Energiebereich zugeordnet!"}, d.Texts)
        End Using
    End Sub

    ''' <summary>The object editor of object 001, opened from its link in OBJMan.</summary>
    Private Shared Function OpenEditor(window As Form, liegId As String) As ObjektEdit
        ' Clicking the edit cell of object row 0 places ObjektEdit in the manager's main panel.
        ' Single fails if that panel holds none or more than one.
        Dim obj = ShowObjects(window, liegId)
        ClickCell(obj.dgOBJ, "colEdit", 0)
        Return obj.panMain.Controls.OfType(Of ObjektEdit)().Single()
    End Function

    <Fact>
    Public Sub EditorEnergyLink_OpensTheAreaOrAsksForOne()
        ' Area 523 has exactly two sub-areas, which the handler counts in the combo.
        AddArea(523, "523001")
        Using window As New Form()
            Dim editor = OpenEditor(window, "523001")
            Dim subAreas As Integer
            ' The link opens EnBereiche for the area chosen in the editor; the handler only counts
            ' its sub-areas and closes it.
            Dialogs.Handle(Sub() ClickLink(editor.lnkEn), Later(Sub(f)
                                                            subAreas = Only(Of EnBereiche)(f).cmbUEnBer.Items.Count
                                                            f.Close()
                                                        End Sub))
            Assert.Equal(2, subAreas)
            ' -1 matches no area, so the editor has none selected before the link is clicked
            ' again.
            editor.cmbEnBer.SelectedValue = -1
            ' With no area chosen, the link is expected to show only the prompt, answered OK.
            Dim d = Dialogs.Answer(Sub() ClickLink(editor.lnkEn), DialogResult.OK)
            Assert.Equal({"Bitte zuerst einen Energiebereich wählen!"}, d.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub ManageEnergyAreas_AddsAndRenames()
        ' The highest area id of these tests, so the id proposed for the new area (highest + 1) is free.
        AddArea(5290, "521001")
        ' Read from the dialog and later converted with CInt to find the new row, so the proposed
        ' id must be numeric text.
        Dim proposedId As String = Nothing
        Using window As New Form()
            Dim editor = OpenEditor(window, "521001")
            Dim d = Dialogs.Handle(Sub() ClickLink(editor.lnkEnBerVer),
                                   Later(Sub(f)
                                             Dim uc = Only(Of ucAddEnBereich)(f)
                                             proposedId = uc.txtEnBerId.Text
                                             uc.txtEnBer.Text = "Rathaus Energie"
                                             ' The first add stores the new area and shows the
                                             ' success message.
                                             uc.cmdAddEnBer.PerformClick()
                                             ' The name is set again before the second add so that
                                             ' the duplicate check sees the same name whether or
                                             ' not the first add cleared the box. The second add
                                             ' must produce the duplicate warning.
                                             uc.txtEnBer.Text = "Rathaus Energie"
                                             uc.cmdAddEnBer.PerformClick()
                                             ' The grid row is found by the name AddArea gave area
                                             ' 5290.
                                             Dim row = uc.dgEnBer.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("colEnBerName").Value) = "Energie 521001")
                                             row.Cells("colEnBerName").Value = "Energie Amtshaus"
                                             ' EndCurrentEdit pushes the edited cell into the
                                             ' bound data, so the save that follows sees the new
                                             ' name.
                                             uc.dgEnBer.BindingContext(uc.dgEnBer.DataSource).EndCurrentEdit()
                                             uc.cmdSave.PerformClick()
                                             uc.cmdClose.PerformClick()
                                         End Sub), AddressOf Ok, AddressOf Ok)
            Assert.Equal({"Energiebereiche", "Energiebereich erfolgreich angelegt!", "Achtung, ein Energiebereich mit dieser ID oder Bezeichnung ist bereits vorhanden!"}, d.Texts)
        End Using
        ' The new area was stored under the id the dialog proposed.
        Assert.Equal("Rathaus Energie", TestHost.Scalar("SELECT ENBEREICHBEZ FROM T_ENERGIEBEREICH WHERE ENBEREICHID = @p0", CInt(proposedId)))
        ' The grid rename of the existing area reached the database.
        Assert.Equal("Energie Amtshaus", TestHost.Scalar("SELECT ENBEREICHBEZ FROM T_ENERGIEBEREICH WHERE ENBEREICHID = 5290"))
    End Sub

    <Fact>
    Public Sub ManageSubAreas_AddsEditsAndDiscards()
        AddArea(522, "522001")
        Using window As New Form()
            Dim editor = OpenEditor(window, "522001")
            ' Controls.Find with True searches nested containers, so the link is found wherever it
            ' sits in the editor.
            Dim d = Dialogs.Handle(Sub() ClickLink(DirectCast(editor.Controls.Find("lnkUEnBerVer", True).Single(), LinkLabel)),
                                   Later(Sub(f)
                                             Dim uc = Only(Of ucAddUEnBereich)(f)
                                             ' The dialog is expected to preselect the editor's
                                             ' area, 522.
                                             Assert.Equal(522, CInt(uc.cmbEnber.SelectedValue))
                                             uc.txtUEnBerId.Text = "C" : uc.txtUEnBerKurz.Text = "ZB" : uc.txtUEnBer.Text = "Zubau"
                                             uc.cmdAddUEnBer.PerformClick()
                                             ' A second add with the same id C must give the
                                             ' duplicate warning.
                                             uc.cmdAddUEnBer.PerformClick()
                                             Dim rowOf = Function(name As String) uc.dgUEnBer.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("colEnBerName").Value) = name)
                                             ' Sets the area of the new row C in the grid before
                                             ' saving.
                                             rowOf("Zubau").Cells("colFlaeche").Value = 150
                                             ' A further add under id D follows; the expected
                                             ' texts contain no third message for it.
                                             uc.txtUEnBerId.Text = "D"
                                             uc.cmdAddUEnBer.PerformClick()
                                             ' Saving stores the area 150 for sub-area C, as
                                             ' checked after the dialog closes.
                                             uc.cmdSave.PerformClick()
                                             ' This rename comes after the save, so only Cancel
                                             ' decides whether it is kept.
                                             rowOf("Altbau").Cells("colEnBerName").Value = "Altbau Ost"
                                             ' Cancel must discard the unsaved rename; the final
                                             ' query expects A still named "Altbau".
                                             uc.cmdCancel.PerformClick()
                                             uc.cmdClose.PerformClick()
                                         End Sub), AddressOf Ok, AddressOf Ok)
            Assert.Equal({"Unterenergiebereiche", "Unterenegiebereich erfolgreich angelegt!", "Achtung der Unterenergiebereich ist bereits vorhanden!"}, d.Texts)
        End Using
        ' Converted with CDec so the comparison does not depend on the column's numeric type.
        Assert.Equal(150D, CDec(TestHost.Scalar("SELECT UENBEREICH_BEH_FLAECHE FROM T_UENERGIEBEREICH WHERE ENBEREICHID = 522 AND UENBEREICHID = 'C'")))
        Assert.Equal("Altbau", TestHost.Scalar("SELECT UENBEREICH_BENENNUNG FROM T_UENERGIEBEREICH WHERE ENBEREICHID = 522 AND UENBEREICHID = 'A'"))
    End Sub

    ''' <summary>The sheet control on a tab of the view (tab page, panel, sheet).</summary>
    Private Shared Function Sheet(Of T As Control)(view As GDBView, tab As Integer) As T
        ' Index 0 twice follows the layout tab page, panel, sheet. The cast throws if another
        ' control sits first.
        Return DirectCast(view.tabMain.TabPages(tab).Controls(0).Controls(0), T)
    End Function

    ''' <summary>Opens the building data sheets of object 001 (OBJMan > energy link > "Öffnen") and works them.</summary>
    Private Shared Function WithSheets(liegId As String, work As Action(Of GDBView), ParamArray more() As Func(Of Form, DialogResult)) As Dialogs
        ' The first handler clicks "Öffnen" in the sub-area dialog and closes it; the second runs
        ' work on the sheet view and then closes it. Handlers in more answer the dialogs that come
        ' after, in order. Callers compare the returned texts after skipping the first two
        ' entries.
        Using window As New Form()
            Dim obj = ShowObjects(window, liegId)
            Return Dialogs.Handle(Sub() ClickCell(obj.dgOBJ, "colEditEnBer", 0),
                                  {Later(Sub(f)
                                             ClickLink(Only(Of EnBereiche)(f).lnklblOpen)
                                             f.Close()
                                         End Sub),
                                   Later(Sub(f)
                                             work(Only(Of GDBView)(f))
                                             f.Close()
                                         End Sub)}.Concat(more).ToArray())
        End Using
    End Function

    <Fact>
    Public Sub Sheets_OpenSaveAndMoveBetweenSubAreas()
        AddArea(530, "530001")
        ' Sub-area A gets two B sheets; the H table gets one sheet for A and one for B.
        TestHost.Exec("INSERT INTO T_GD_B (ENBEREICHID, UENBEREICHID, BLATTNR) VALUES (530, 'A', '1'), (530, 'A', '2')")
        ' The H sheet of B lets the test see the short name change to NB after moving on to the
        ' next sub-area.
        TestHost.Exec("INSERT INTO T_GD_H (ENBEREICHID, UENBEREICHID, BLATTNR) VALUES (530, 'A', '1'), (530, 'B', '1')")
        Dim seen As New List(Of String)
        Dim d = WithSheets("530001", Sub(v)
                                         ' Only visible links are joined, so "Baukörper,Heizung"
                                         ' shows that links appear only for sheet types that have
                                         ' rows for sub-area A.
                                         seen.Add(String.Join(",", {v.lnklblBaukoerper, v.lnklblHeizung, v.lnklblLueftung, v.lnklblStrom, v.lnklblW, v.lnklblWA}.Where(Function(l) l.Visible).Select(Function(l) l.Text)))
                                         ClickLink(v.lnklblBaukoerper)
                                         ' One tab per B sheet of A, expected as "BlattNr.
                                         ' 1,BlattNr. 2".
                                         seen.Add(String.Join(",", v.tabMain.TabPages.Cast(Of TabPage)().Select(Function(p) p.Text)))
                                         Dim gdb = Sheet(Of Uc_GDB)(v, 0)
                                         gdb.txtAW_Dicke.Text = "30"
                                         ' The wall thickness 30 is saved to sheet 1; this is the
                                         ' first success message.
                                         gdb.cmdOK.PerformClick()
                                         ClickLink(v.lnklblHeizung)
                                         Dim gdh = Sheet(Of Uc_GDH)(v, 0)
                                         seen.Add(gdh.txtEBBAbkuerzung.Text)
                                         gdh.txtKessel_Fabrikat.Text = "Viessmann"
                                         ' The non-numeric power must fail the form check; the
                                         ' error message is expected between the two success
                                         ' messages, and nothing is stored.
                                         gdh.txtKessel_Leistung.Text = "viel"
                                         gdh.cmdOK.PerformClick()
                                         gdh.txtKessel_Leistung.Text = "120"
                                         ' With 120 the same sheet saves; the final query reads
                                         ' "Viessmann|120".
                                         gdh.cmdOK.PerformClick()
                                         ' Moves to sub-area B; its H sheet shows B's short name
                                         ' NB.
                                         v.cmdNextEn.PerformClick()
                                         seen.Add(Sheet(Of Uc_GDH)(v, 0).txtEBBAbkuerzung.Text)
                                     End Sub, AddressOf Ok, AddressOf Ok, AddressOf Ok)
        Assert.Equal({"Baukörper,Heizung", "BlattNr. 1,BlattNr. 2", "AB", "NB"}, seen)
        Assert.Equal({"Formular erfolgreich gespeichert", "Fehler beim Prüfen der Formulardaten! Bitte stellen sie alle Eingaben richtig!", "Formular erfolgreich gespeichert"}, d.Texts.Skip(2))
        Assert.Equal(30.0, CDbl(TestHost.Scalar("SELECT WAND_A_DICKE FROM T_GD_B WHERE ENBEREICHID = 530 AND BLATTNR = '1'")))
        Assert.Equal("Viessmann|120", String.Join("|", TestHost.Query("SELECT KESSEL_FABRIKAT, KESSEL_LEISTUNG FROM T_GD_H WHERE ENBEREICHID = 530 AND UENBEREICHID = 'A'").Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub Sheets_EveryTypeLoadsAndSaves()
        AddArea(531, "531001")
        ' Each sheet table gets sheet 7 for sub-area A, so every link has exactly one tab.
        For Each table In {"T_GD_B", "T_GD_H", "T_GD_L", "T_GD_S", "T_GD_W", "T_GD_WA"}
            TestHost.Exec("INSERT INTO " & table & " (ENBEREICHID, UENBEREICHID, BLATTNR) VALUES (531, 'A', '7')")
        Next
        Dim sheets As New List(Of String)
        Dim d = WithSheets("531001", Sub(v)
                                         For Each link In {v.lnklblBaukoerper, v.lnklblHeizung, v.lnklblLueftung, v.lnklblStrom, v.lnklblW, v.lnklblWA}
                                             ClickLink(link)
                                             ' Every sheet type is read through its shared base
                                             ' uc_GDBBase to get its type name and sheet number.
                                             Dim uc = Sheet(Of uc_GDBBase)(v, 0)
                                             sheets.Add(uc.GetType().Name & " " & uc.BlattNr)
                                             ' Found by name because the test handles each sheet
                                             ' through the base type.
                                             DirectCast(uc.Controls.Find("cmdOK", True).Single(), Button).PerformClick()
                                         Next
                                     End Sub, AddressOf Ok, AddressOf Ok, AddressOf Ok, AddressOf Ok, AddressOf Ok, AddressOf Ok)
        ' The type names are expected with their casing as the types declare it.
        Assert.Equal({"Uc_GDB 7", "Uc_GDH 7", "Uc_GDL 7", "uc_GDS 7", "uc_GDW 7", "uc_GDWA 7"}, sheets)
        ' Six saves give six success messages after the first two entries.
        Assert.Equal(Enumerable.Repeat("Formular erfolgreich gespeichert", 6), d.Texts.Skip(2))
    End Sub

    Private Shared Sub ClickMenu(menu As ToolStrip, item As ToolStripItem)
        ' OnItemClicked is a protected member of ToolStrip; invoking it by reflection raises
        ' ItemClicked for the item without the menu being shown.
        GetType(ToolStrip).GetMethod("OnItemClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(menu, {New ToolStripItemClickedEventArgs(item)})
    End Sub

    Private Shared Function Input(value As String) As Func(Of Form, DialogResult)
        ' DirectCast throws if the dialog is not FInput, so a handler in the wrong place fails the
        ' test rather than answering something else.
        Return Function(f)
                   DirectCast(f, TORTERIO.BLL.LROOE.FInput).NewValue = value
                   Return DialogResult.OK
               End Function
    End Function

    ''' <summary>
    ''' Answers a confirmation dialog with Yes.
    ''' </summary>
    Private Shared Function Yes(f As Form) As DialogResult
        Return DialogResult.Yes
    End Function

    <Fact>
    Public Sub NewSheet_AddsTheChosenTypeUnderAFreeNumber()
        AddArea(532, "532001")
        ' Heating sheet 1 exists, so adding a heating sheet under number 1 must be refused.
        TestHost.Exec("INSERT INTO T_GD_H (ENBEREICHID, UENBEREICHID, BLATTNR) VALUES (532, 'A', '1')")
        Dim heizung As Boolean
        Dim d = WithSheets("532001", Sub(v)
                                         ClickLink(v.lnklblAddPage)
                                         ' The new-sheet control is looked for directly on the
                                         ' first tab page.
                                         Dim uc = v.tabMain.TabPages(0).Controls.OfType(Of ucAddGDPage)().Single()
                                         uc.cmbArt.SelectedItem = "Lüftung"
                                         ' With no sheet number yet, the first message asks for
                                         ' one.
                                         uc.cmdOK.PerformClick()
                                         uc.txtBlattNr.Text = "1"
                                         uc.cmbArt.SelectedItem = "Heizung"
                                         ' Number 1 is taken by the heating sheet inserted above:
                                         ' second message.
                                         uc.cmdOK.PerformClick()
                                         uc.cmbArt.SelectedItem = "Lüftung"
                                         ' The same number for Lüftung is free because numbers are
                                         ' checked per type. The add succeeds and the control is
                                         ' disposed.
                                         uc.cmdOK.PerformClick()
                                         Assert.True(uc.IsDisposed)
                                         ' heizung records whether the Lüftung link is visible
                                         ' after the add.
                                         heizung = v.lnklblLueftung.Visible
                                     End Sub, AddressOf Ok, AddressOf Ok)
        Assert.Equal({"Bitte füllen Sie zuerst die BlattNr aus!", "BlattNr ist bereits vorhanden!"}, d.Texts.Skip(2))
        Assert.True(heizung)
        ' Exactly one Lüftung sheet 1 was stored for sub-area A.
        Assert.Equal(1L, CLng(TestHost.Scalar("SELECT COUNT(*) FROM T_GD_L WHERE ENBEREICHID = 532 AND UENBEREICHID = 'A' AND BLATTNR = '1'")))
    End Sub

    <Fact>
    Public Sub TabMenu_NewRenameMoveCopyPrintDelete()
        AddArea(533, "533001")
        ' The remark lets the final query tell the copied sheet from the moved one.
        TestHost.Exec("INSERT INTO T_GD_L (ENBEREICHID, UENBEREICHID, BLATTNR, ANMERKUNG, BETRD_LUFTANL_VORH) VALUES (533, 'A', '1', 'Dachzentrale', true)")
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "garlaren-test-print-gdb")
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        FormPrinting.FormPrinting.OutputFolder = folder
        Dim tabs As New List(Of String)
        Dim d = WithSheets("533001", Sub(v)
                                         ClickLink(v.lnklblLueftung)
                                         ' Adds a page, answered by Input("2").
                                         ClickMenu(v.cmnuTabGDB, v.mnuAddPage)
                                         v.tabMain.SelectedIndex = 1
                                         ' The first rename to 1 is refused because sheet 1
                                         ' exists; the refusal is answered by Ok. The second
                                         ' rename is answered with 3, giving "BlattNr 3".
                                         ClickMenu(v.cmnuTabGDB, v.mnuRenamePage)
                                         ClickMenu(v.cmnuTabGDB, v.mnuRenamePage)
                                         tabs.Add(String.Join(",", v.tabMain.TabPages.Cast(Of TabPage)().Select(Function(p) p.Text)))
                                         Dim target = v.mnuUEnChange.DropDownItems.Cast(Of ToolStripItem)().Single(Function(i) i.Text = "Neubau")
                                         ' OnDropDownItemClicked is protected on
                                         ' ToolStripDropDownItem. Invoking it with the "Neubau"
                                         ' item moves the selected sheet 3 to sub-area B after the
                                         ' Yes answer, leaving only "BlattNr. 1".
                                         GetType(ToolStripDropDownItem).GetMethod("OnDropDownItemClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(v.mnuUEnChange, {New ToolStripItemClickedEventArgs(target)})
                                         tabs.Add(String.Join(",", v.tabMain.TabPages.Cast(Of TabPage)().Select(Function(p) p.Text)))
                                         v.tabMain.SelectedIndex = 0
                                         ' Copies sheet 1 to the sub-area ticked in FCopy2UEN,
                                         ' here B.
                                         ClickMenu(v.cmnuTabGDB, v.mnuCopy2UEnBereich)
                                         ' Prints the current sheet, giving the one PNG expected
                                         ' at the end.
                                         ClickMenu(v.cmnuTabGDB, v.mnuPrintCurrent)
                                         ' Deletes sheet 1 of A after the second Yes, leaving no
                                         ' tabs: "".
                                         ClickMenu(v.cmnuTabGDB, v.mnuDeletePage)
                                         tabs.Add(String.Join(",", v.tabMain.TabPages.Cast(Of TabPage)().Select(Function(p) p.Text)))
                                     End Sub,
                               Input("2"), Input("1"), AddressOf Ok, Input("3"), AddressOf Yes,
                               Later(Sub(f)
                                         Dim fc = DirectCast(f, FCopy2UEN)
                                         Dim row = fc.dgEdit.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("colUEnBerID").Value) = "B")
                                         ' Clicking the selection cell of B's row ticks it before
                                         ' OK.
                                         ClickCell(fc.dgEdit, "colSel", row.Index)
                                         fc.cmdOK.PerformClick()
                                     End Sub), AddressOf Yes)
        Assert.Equal({"BlattNr. 1,BlattNr 3", "BlattNr. 1", ""}, tabs)
        Assert.Equal("BlattNr ist bereits vorhanden!", d.Texts(4))
        Dim rows = TestHost.Query("SELECT UENBEREICHID, BLATTNR, ANMERKUNG FROM T_GD_L WHERE ENBEREICHID = 533 ORDER BY UENBEREICHID, BLATTNR")
        ' Only B rows remain: the copy "B 1 Dachzentrale" and the moved "B 3 ", whose trailing
        ' space comes from joining an empty remark.
        Assert.Equal({"B 1 Dachzentrale", "B 3 "}, rows.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", r.ItemArray)).ToArray())
        Assert.Single(IO.Directory.GetFiles(folder, "*.png"))
    End Sub

    <Fact>
    Public Sub Close_WarnsAboutUnsavedChanges()
        AddArea(534, "534001")
        TestHost.Exec("INSERT INTO T_GD_S (ENBEREICHID, UENBEREICHID, BLATTNR) VALUES (534, 'A', '1')")
        Dim stillOpen As Boolean
        Dim d = WithSheets("534001", Sub(v)
                                         ClickLink(v.lnklblStrom)
                                         Dim uc = Sheet(Of uc_GDS)(v, 0)
                                         ' Found by name with a nested search and changed without
                                         ' saving.
                                         uc.Controls.Find("txtSonstiges", True).Single().Text = "Notstrom geplant"
                                         ' The warning is answered Cancel, which must keep the
                                         ' view open.
                                         v.cmdClose.PerformClick()
                                         stillOpen = v.ParentForm.Visible
                                         ' The second close warns again, and OK lets it close.
                                         v.cmdClose.PerformClick()
                                     End Sub, Function(f) DialogResult.Cancel, AddressOf Ok)
        Assert.True(stillOpen)
        Assert.Equal(2, d.Texts.Where(Function(t) t.StartsWith("Es wurden Daten in den Datenblättern geändert")).Count())
    End Sub

    <Fact>
    Public Sub Close_WarnsWhileAnotherSheetIsUnsaved()
        AddArea(537, "537001")
        TestHost.Exec("INSERT INTO T_GD_S (ENBEREICHID, UENBEREICHID, BLATTNR) VALUES (537, 'A', '1'), (537, 'A', '2')")
        Dim d = WithSheets("537001", Sub(v)
                                         ClickLink(v.lnklblStrom)
                                         ' The change on sheet 1 stays unsaved while the test
                                         ' switches to sheet 2.
                                         Sheet(Of uc_GDS)(v, 0).Controls.Find("txtSonstiges", True).Single().Text = "Notstrom geplant"
                                         v.tabMain.SelectedIndex = 1
                                         Dim second = Sheet(Of uc_GDS)(v, 1)
                                         second.Controls.Find("txtSonstiges", True).Single().Text = "Zähler getauscht"
                                         ' Saving sheet 2 answers its success message with Ok. The
                                         ' close that follows must still warn about sheet 1, first
                                         ' Cancel and then OK.
                                         DirectCast(second.Controls.Find("cmdOK", True).Single(), Button).PerformClick()
                                         v.cmdClose.PerformClick()
                                         v.cmdClose.PerformClick()
                                     End Sub, AddressOf Ok, Function(f) DialogResult.Cancel, AddressOf Ok)
        Assert.Equal(2, d.Texts.Where(Function(t) t.StartsWith("Es wurden Daten in den Datenblättern geändert")).Count())
    End Sub

    <Fact>
    Public Sub ReadOnlyUser_GetsNoPageCommands_AfterMovingOnOrOpeningTheTabMenu()
        AddArea(538, "538001")
        TestHost.Exec("INSERT INTO T_GD_L (ENBEREICHID, UENBEREICHID, BLATTNR) VALUES (538, 'A', '1'), (538, 'B', '1')")
        ' A policy is registered under the key made of the property and object ids. Finally clears
        ' all policies so later tests, run one after another, do not inherit it.
        TORTERIO.BLL.LROOE.LROOESecurityProvider.Policies("Objektmanagement|538001-001") = New TORTERIO.BLL.LROOE.LROOESecurityPolicy(True, False, 100)
        Dim enabled As New List(Of Boolean)
        Try
            WithSheets("538001", Sub(v)
                                     ClickLink(v.lnklblLueftung)
                                     ' Moves to sub-area B before the menus are checked, so the
                                     ' state is read after moving on.
                                     v.cmdNextEn.PerformClick()
                                     enabled.Add(v.mnuUEnChange.Enabled)
                                     ' A 1×1 bitmap supplies the Graphics object that
                                     ' PaintEventArgs needs. Both are disposed after the private
                                     ' paint handler runs through reflection.
                                     Using bmp As New Drawing.Bitmap(1, 1), g = Drawing.Graphics.FromImage(bmp)
                                         GetType(GDBView).GetMethod("cmnuTabGDB_Paint", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(v, {v.cmnuTabGDB, New PaintEventArgs(g, Drawing.Rectangle.Empty)})
                                     End Using
                                     ' All three page commands must be disabled after the paint
                                     ' handler ran, together with the sub-area menu read above.
                                     enabled.AddRange({v.mnuAddPage.Enabled, v.mnuDeletePage.Enabled, v.mnuRenamePage.Enabled})
                                 End Sub)
        Finally
            TORTERIO.BLL.LROOE.LROOESecurityProvider.Policies.Clear()
        End Try
        Assert.Equal({False, False, False, False}, enabled)
    End Sub

    <Fact>
    Public Sub Close_WarnsAboutATickedBox()
        AddArea(535, "535001")
        TestHost.Exec("INSERT INTO T_GD_L (ENBEREICHID, UENBEREICHID, BLATTNR) VALUES (535, 'A', '1')")
        Dim d = WithSheets("535001", Sub(v)
                                         ClickLink(v.lnklblLueftung)
                                         ' Only ticking a box, with no text changed, must count as
                                         ' an unsaved change.
                                         Sheet(Of Uc_GDL)(v, 0).chkLKA_Klima.Checked = True
                                         v.cmdClose.PerformClick()
                                         v.cmdClose.PerformClick()
                                     End Sub, Function(f) DialogResult.Cancel, AddressOf Ok)
        ' Both closes warn: the first is cancelled, the second is answered OK.
        Assert.Equal(2, d.Texts.Where(Function(t) t.StartsWith("Es wurden Daten in den Datenblättern geändert")).Count())
    End Sub

End Class
