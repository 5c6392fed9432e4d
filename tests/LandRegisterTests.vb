Imports GarlaRen

''' <summary>Grundstücksdaten (FEditLDB) and Bezugsgrößen.</summary>
Public Class LandRegisterTests

    ''' <summary>Opens FEditLDB with LIGMan's header button "Grundstücksdaten", works it and closes it.</summary>
    Private Shared Sub ViaHeader(work As Action(Of FEditLDB))
        ' Host form for the LIGMan plug-in; the Using block disposes it and the plug-in's controls
        ' once the dialog has been worked and closed.
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            ' Single fails the test at once if panTop holds no ucHeader or more than one, rather
            ' than clicking the wrong header.
            Dim header = lig.panTop.Controls.OfType(Of TORTERIO.PlugInLib.ucHeader)().Single()
            ' An assertion thrown inside the dialog callback is caught and held here. The callback
            ' can then still return Cancel and let the modal dialog close, and the error is raised
            ' after the dialog is gone.
            Dim failure As Exception = Nothing
            ' Clicking the header's CMDReserve button is what opens FEditLDB modally. The function
            ' receives the opened form and returns the result it is answered with.
            Dialogs.Handle(Sub() header.CMDReserve.PerformClick(),
                           Function(f)
                               Try
                                   work(DirectCast(f, FEditLDB))
                               Catch ex As Exception
                                   failure = ex
                               End Try
                               ' Cancel is returned whatever work did. Anything the test wants
                               ' kept must be saved through the dialog's own buttons inside work.
                               Return DialogResult.Cancel
                           End Function)
            ' The caught exception becomes the InnerException, so the original assertion message
            ' and stack trace still reach the test runner.
            If failure IsNot Nothing Then Throw New Exception("in FEditLDB", failure)
        End Using
    End Sub

    ''' <summary>FEditLDB as the header button makes it, shown non-modal so the test answers its message boxes one by one.</summary>
    Private Shared Sub WithLdbForm(work As Action(Of FEditLDB))
        ' The form is built directly on the test database instead of through LIGMan. The test's
        ' code then runs on the calling thread and can click buttons that raise message boxes one
        ' at a time.
        Using f As New FEditLDB(TestHost.Db)
            ' Show raises Load, and DoEvents lets queued messages run, so combo boxes and grids
            ' are filled before work reads or sets them.
            f.Show()
            Application.DoEvents()
            work(f)
        End Using
    End Sub

    ''' <summary>
    ''' Runs action while Dialogs.Answer answers each message box in turn with the given results,
    ''' and joins the box texts with "|". For example, a confirmation followed by a refusal gives
    ''' "text1|text2", as checked in the Bereich delete step further down.
    ''' </summary>
    Private Shared Function Texts(action As Action, ParamArray results() As DialogResult) As String
        Return String.Join("|", Dialogs.Answer(action, results).Texts)
    End Function

    ''' <summary>A state with one Bundesland, Bezirk and Gemeinde, numbered by key ("7": state 7, Land 7, Bezirk 71, Gemeinde 711).</summary>
    Private Shared Sub AddPlace(key As String)
        ' The state key and the Land number are the same value (@p0 twice), so a test can select
        ' state "73" and Land "73" with one key.
        TestHost.Exec("INSERT INTO LDB_TASTAAT (STAATKZ, STAAT) VALUES (@p0, @p1)", key, "Staat " & key)
        TestHost.Exec("INSERT INTO LDB_TABDL (BDLNR, BDLNAME, STAATKZ) VALUES (@p0, @p1, @p0)", key, "Land " & key)
        ' The Bezirk number is the key with "1" appended and the Gemeinde number the key with "11"
        ' appended. Key "74" gives Bezirk "741" and Gemeinde "7411", which are the values the KG
        ' test selects.
        TestHost.Exec("INSERT INTO LDB_TABEZ (BDLNR, BEZNR, BEZNAME) VALUES (@p0, @p1, @p2)", key, key & "1", "Bezirk " & key)
        TestHost.Exec("INSERT INTO LDB_TAGEM (BDLNR, BEZNR, GEMNR, GEMNAME) VALUES (@p0, @p1, @p2, @p3)", key, key & "1", key & "11", "Gemeinde " & key)
    End Sub

    ''' <summary>Types a value into a grid cell as a user does and leaves the cell.</summary>
    Private Shared Sub EditCell(grid As DataGridView, row As Integer, column As String, value As String)
        ' Making the cell current first is needed because BeginEdit acts on the current cell only.
        grid.CurrentCell = grid.Rows(row).Cells(column)
        ' BeginEdit(True) selects the existing text, so the new value replaces it instead of being
        ' inserted.
        grid.BeginEdit(True)
        ' EditingControl exists only while the cell is in edit mode. Setting its Text stands in
        ' for the user typing.
        grid.EditingControl.Text = value
        ' EndEdit commits the typed value into the cell. The row's bound data is still pending
        ' edit at this point.
        grid.EndEdit()
        ' EndCurrentEdit on the grid's currency manager pushes the row into its data source. A
        ' following save, or a check of the form's dirty state, then sees the change.
        grid.BindingContext(grid.DataSource).EndCurrentEdit()
    End Sub

    ''' <summary>Clicks the content of a grid cell (the designer joins CellContentClick).</summary>
    Private Shared Sub ClickCell(grid As DataGridView, row As Integer, column As String)
        ' OnCellContentClick is protected, so it is invoked by reflection. This raises
        ' CellContentClick for that column and row as a mouse click on the cell content would,
        ' without needing screen coordinates.
        GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(grid, {New DataGridViewCellEventArgs(grid.Columns(column).Index, row)})
    End Sub

    ''' <summary>
    ''' Builds a whole chain from state to Gemeinde through the dialog, then checks each level in
    ''' the database.
    ''' </summary>
    <Fact>
    Public Sub Hierarchy_AddsStateBundeslandBezirkGemeinde()
        ' The dialog numbers a new state max + 1: above the fixed keys the other tests insert, whatever their order.
        AddPlace("89")
        ViaHeader(Sub(f)
                      f.tbStaatsbez.Text = "Testonien"
                      ' Adding the state must show exactly one box, the success message. The
                      ' state's key is numbered by the dialog and is read back by name on the next
                      ' line.
                      Assert.Equal("Speichern erfolgreich", Texts(Sub() f.cmdStaatAdd.PerformClick(), DialogResult.OK))
                      f.cmbStaatsKz.SelectedValue = CStr(TestHost.Scalar("SELECT STAATKZ FROM LDB_TASTAAT WHERE STAAT = 'Testonien'"))
                      f.tbBundesland.Text = "Nordmark"
                      f.tbBundeslandNr.Text = "91"
                      ' The answer is ignored; OK only dismisses whatever box the add shows.
                      Texts(Sub() f.cmdAdd.PerformClick(), DialogResult.OK)
                      f.tabLDB.SelectedTab = f.tpBezirk
                      ' Switching to the Bezirk tab carries the state chosen on the first tab into
                      ' cmbStaatBez.
                      Assert.Equal(f.cmbStaatsKz.SelectedValue, f.cmbStaatBez.SelectedValue)
                      f.cmbBundesland.SelectedValue = "91"
                      f.tbBezirknr.Text = "911"
                      f.tbBezirkname.Text = "Nordbezirk"
                      Texts(Sub() f.cmdAddBezirk.PerformClick(), DialogResult.OK)
                  End Sub)
        ' The key is read again outside the first dialog, because the second form opened below
        ' needs it.
        Dim kz = TestHost.Scalar("SELECT STAATKZ FROM LDB_TASTAAT WHERE STAAT = 'Testonien'")
        ' The Gemeinden tab lists the Länder and Bezirke there were when the dialog opened.
        WithLdbForm(Sub(f)
                        f.tabLDB.SelectedTab = f.tpGemeinde
                        f.cmbStaatGem.SelectedValue = kz
                        f.cmbBundeslandGem.SelectedValue = "91"
                        f.cmbBezirkGem.SelectedValue = "911"
                        f.tbGemNr.Text = "91101"
                        f.tbGemName.Text = "Nordheim"
                        ' cmdAddGem is clicked directly because this form is non-modal and the add
                        ' is expected to show no box here.
                        f.cmdAddGem.PerformClick()
                        ' The Gemeinden grid is filtered to Bezirk 911, so the single row is the
                        ' Gemeinde just added.
                        Assert.Equal(1, f.dgGem.Rows.Count)
                    End Sub)
        ' Each level is checked under its parent keys, so a row saved under the wrong parent would
        ' not be counted.
        Assert.Equal("Nordmark", TestHost.Scalar("SELECT BDLNAME FROM LDB_TABDL WHERE BDLNR = '91' AND STAATKZ = @p0", kz))
        Assert.Equal("Nordbezirk", TestHost.Scalar("SELECT BEZNAME FROM LDB_TABEZ WHERE BDLNR = '91' AND BEZNR = '911'"))
        Assert.Equal("Nordheim", TestHost.Scalar("SELECT GEMNAME FROM LDB_TAGEM WHERE BDLNR = '91' AND BEZNR = '911' AND GEMNR = '91101'"))
    End Sub

    ''' <summary>
    ''' Checks that the Bezirk tab filters by its own state combo, not by the one on the first tab.
    ''' </summary>
    <Fact>
    Public Sub BezirkTab_ListsTheLaenderOfTheStateChosenThere()
        ' Two places are needed: the first tab is set to 81 and the Bezirk tab to 82, and the
        ' lists must follow the second.
        AddPlace("81")
        AddPlace("82")
        WithLdbForm(Sub(f)
                        f.cmbStaatsKz.SelectedValue = "81"
                        f.tabLDB.SelectedTab = f.tpBezirk
                        f.cmbStaatBez.SelectedValue = "82"
                        ' The combo is bound to a table, so its items are DataRowView and the Land
                        ' number is read from the bdlnr field.
                        Assert.Equal({"82"}, f.cmbBundesland.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("bdlnr"))).ToArray())
                        Assert.Equal({"Bezirk 82"}, f.dgBezirk.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("colBezName").Value)).ToArray())
                    End Sub)
    End Sub

    ''' <summary>
    ''' Checks that a saved grid edit reaches the database and that an unsaved edit is dropped when
    ''' the dialog is closed.
    ''' </summary>
    <Fact>
    Public Sub Bundesland_SaveWritesEditsAndAbbrechenDiscardsThem()
        AddPlace("72")
        WithLdbForm(Sub(f)
                        f.cmbStaatsKz.SelectedValue = "72"
                        ' Row 0 is the only Land of state 72 that AddPlace made.
                        EditCell(f.dgBundesland, 0, "colBundesland", "Neumark")
                        ' An edit in the grid must enable the save button before it is pressed.
                        Assert.True(f.cmdSave.Enabled)
                        ' No results are passed; the text of the single box is what is checked.
                        Assert.Equal("Update erfolgreich.", Texts(Sub() f.cmdSave.PerformClick()))
                        ' This second edit is never saved.
                        EditCell(f.dgBundesland, 0, "colBundesland", "Irrmark")
                        ' Close is clicked while the Using block still holds the form, so its grid
                        ' can be read afterwards. The grid must show the saved name, not the
                        ' unsaved one.
                        f.cmdClose.PerformClick()
                        Assert.Equal("Neumark", f.dgBundesland.Rows(0).Cells("colBundesland").Value)
                    End Sub)
        Assert.Equal("Neumark", TestHost.Scalar("SELECT BDLNAME FROM LDB_TABDL WHERE BDLNR = '72'"))
    End Sub

    ''' <summary>
    ''' Checks both guards on deleting: a refusal while child rows exist, and a Yes/No confirmation
    ''' otherwise.
    ''' </summary>
    <Fact>
    Public Sub Delete_IsRefusedWhileInUseAndNeedsYes()
        AddPlace("73")
        WithLdbForm(Sub(f)
                        f.cmbStaatsKz.SelectedValue = "73"
                        ' Land 73 still has Bezirk 731 under it, so the delete is refused. The
                        ' expected text keeps the trailing space the message box shows.
                        Assert.Equal("Daten werden noch verwendet ", Texts(Sub() ClickCell(f.dgBundesland, 0, "colBundesDelete2")))
                        f.tabLDB.SelectedTab = f.tpGemeinde
                        f.cmbStaatGem.SelectedValue = "73"
                        f.cmbBundeslandGem.SelectedValue = "73"
                        f.cmbBezirkGem.SelectedValue = "731"
                        ' Answering No must leave the Gemeinde in the grid.
                        Assert.Equal("Wollen Sie die Daten wirklich löschen?", Texts(Sub() ClickCell(f.dgGem, 0, "colGemDelete"), DialogResult.No))
                        Assert.Equal(1, f.dgGem.Rows.Count)
                        ' Answering Yes removes it. The database checks below show that only the
                        ' Gemeinde row went and the refused Land stayed.
                        Texts(Sub() ClickCell(f.dgGem, 0, "colGemDelete"), DialogResult.Yes)
                        Assert.Equal(0, f.dgGem.Rows.Count)
                    End Sub)
        Assert.Equal(0L, TestHost.Scalar("SELECT count(*) FROM LDB_TAGEM WHERE BDLNR = '73'"))
        Assert.Equal(1L, TestHost.Scalar("SELECT count(*) FROM LDB_TABDL WHERE BDLNR = '73'"))
    End Sub

    ''' <summary>
    ''' Checks that the add buttons refuse input with missing fields and write nothing.
    ''' </summary>
    <Fact>
    Public Sub EmptyNames_AreRefused()
        WithLdbForm(Sub(f)
                        ' The state name box is left empty on the fresh form.
                        Assert.Equal("Textbox Staat muss ausgefüllt sein", Texts(Sub() f.cmdStaatAdd.PerformClick()))
                        f.tbBundesland.Text = "Ohnenummer"
                        Assert.Equal("Textbox muss ausgefüllt sein", Texts(Sub() f.cmdAdd.PerformClick()))
                    End Sub)
        Assert.Equal(0L, TestHost.Scalar("SELECT count(*) FROM LDB_TABDL WHERE BDLNAME = 'Ohnenummer'"))
    End Sub

    ''' <summary>
    ''' Adds a Katastralgemeinde and a Grundbuch, then edits each through its own edit dialog.
    ''' </summary>
    <Fact>
    Public Sub KgAndGrundbuch_AddAndEdit()
        AddPlace("74")
        WithLdbForm(Sub(f)
                        f.tabLDB.SelectedTab = f.tpKG
                        ' The selector is set from state down to Gemeinde, in the order a user
                        ' picks them; the values are the ones AddPlace("74") made.
                        f.UcSelectLDB1.SelectedSTAATNR = "74"
                        f.UcSelectLDB1.SelectedBDLNR = "74"
                        f.UcSelectLDB1.SelectedBEZNR = "741"
                        f.UcSelectLDB1.SelectedGEMNR = "7411"
                        f.tbKatnr.Text = "74001"
                        f.tbKatname.Text = "Unterau"
                        ' The new KG is stored under the Gemeinde selected above; the database
                        ' check at the end filters by all three parent keys.
                        f.cmdAddKG.PerformClick()
                        Assert.Equal({"74001"}, f.dgKG.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("colKG_KGNR").Value)).ToArray())
                        ' The current cell decides which KG the edit menu opens.
                        f.dgKG.CurrentCell = f.dgKG.Rows(0).Cells("colKG_KGNR")
                        Dialogs.Handle(Sub() f.cmsBearbeitenKG.PerformClick(),
                                       Function(dlg)
                                           Dim kg = DirectCast(dlg, FAddEditKG)
                                           Assert.Equal("74001", kg.tbKgnr.Text)
                                           ' In edit mode the KG number is read-only, so only the
                                           ' name can change.
                                           Assert.True(kg.tbKgnr.ReadOnly)
                                           kg.tbKGbez.Text = "Oberau"
                                           kg.cmdSave.PerformClick()
                                           Return DialogResult.OK
                                       End Function)
                        ' The grid must show the new name after the edit dialog has saved.
                        Assert.Equal("Oberau", f.dgKG.Rows(0).Cells("colKG_KGBEZ").Value)

                        f.tabLDB.SelectedTab = f.tpGB
                        ' cmbKgnr lists the KG added above, so the Grundbuch is attached to 74001.
                        f.cmbKgnr.SelectedValue = "74001"
                        f.tbgbnr.Text = "74101"
                        f.tbGbbez.Text = "Grundbuch Au"
                        f.cmdAddGB.PerformClick()
                        ' Single finds the new Grundbuch by number, because the grid can list
                        ' Grundbücher made by other tests.
                        Dim row = f.dgGB.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("colGB_GBNR").Value) = "74101")
                        f.dgGB.CurrentCell = row.Cells("colGB_GBNR")
                        Dialogs.Handle(Sub() f.mnuEditGB.PerformClick(),
                                       Function(dlg)
                                           Dim gb = DirectCast(dlg, FAddEditGB)
                                           gb.tbGBbez.Text = "Grundbuch Oberau"
                                           gb.tbGBAnmerkung.Text = "neu"
                                           gb.cmdSave.PerformClick()
                                           Return DialogResult.OK
                                       End Function)
                    End Sub)
        Assert.Equal("Oberau", TestHost.Scalar("SELECT KGBEZ FROM LDB_TBLKG WHERE KGNR = '74001' AND BDLNR = '74' AND BEZNR = '741' AND GEMNR = '7411'"))
        ' The note is part of the filter, so the query proves that both the name and the note were
        ' saved by the edit.
        Assert.Equal("Grundbuch Oberau", TestHost.Scalar("SELECT GBBEZ FROM LDB_TBLGB WHERE GBNR = '74101' AND KGNR = '74001' AND ANMERKUNG = 'neu'"))
    End Sub

    ''' <summary>A Katastralgemeinde key & "001" in the place of AddPlace(key) with its Grundbuch (numbered as the KG), and the use lookups.</summary>
    Private Shared Sub AddKG(key As String)
        ' Key "75" gives KG "75001" in Gemeinde "7511" and Grundbuch "75001", which refers to that
        ' KG.
        AddPlace(key)
        TestHost.Exec("INSERT INTO LDB_TBLKG (KGNR, KGBEZ, BDLNR, BEZNR, GEMNR) VALUES (@p0, @p1, @p2, @p3, @p4)", key & "001", "KG " & key, key, key & "1", key & "11")
        TestHost.Exec("INSERT INTO LDB_TBLGB (GBNR, GBBEZ, KGNR) VALUES (@p0, @p1, @p0)", key & "001", "GB " & key)
        ' The use lookups are shared by all tests using this database. They are filled only when
        ' empty, so a second AddKG call does not try to insert the same keys again.
        If CLng(TestHost.Scalar("SELECT count(*) FROM LDB_TBLNUTZUNG")) = 0 Then
            TestHost.Exec("INSERT INTO LDB_TBLNUTZUNG (NUNR, NUBEZ) VALUES ('1', 'Bauflächen'), ('2', 'Gärten')")
            TestHost.Exec("INSERT INTO LDB_TBLBENUETZART (BENUETZARTNR, BENUETZARTBEZ) VALUES ('10', 'Gebäude'), ('20', 'Garten')")
        End If
    End Sub

    Private Shared Function Section(dlg As FAddEditGRST, index As Integer) As ucGSTBenAbschn
        ' Each tab page of tabBenAbschn holds one section control as its first control; index 0 is
        ' the first section.
        Return DirectCast(dlg.tabBenAbschn.TabPages(index).Controls(0), ucGSTBenAbschn)
    End Function

    ''' <summary>
    ''' Adds a parcel with two sections, edits it down to one, then deletes it, checking the
    ''' database after each step.
    ''' </summary>
    <Fact>
    Public Sub Parcel_AddEditDeleteWithSections()
        AddKG("75")
        WithLdbForm(Sub(f)
                        f.tabLDB.SelectedTab = f.tbGRST
                        ' The parcel selector needs the state and the KG that AddKG("75") made
                        ' before a parcel can be added.
                        f.ucSelectLDB_GS.SelectedSTAATNR = "75"
                        f.ucSelectLDB_GS.SelectedKGNR = "75001"
                        Dim d = Dialogs.Handle(Sub() f.cmdGRSTAdd.PerformClick(),
                                               Function(dlg)
                                                   Dim g = DirectCast(dlg, FAddEditGRST)
                                                   g.txtGSTNR.Text = "12/3"
                                                   g.txtEZ.Text = "55"
                                                   g.txtADR.Text = "Auweg 1"
                                                   Section(g, 0).LDBFlaeche = "500"
                                                   Section(g, 0).LDBNuNR = "1"
                                                   Section(g, 0).LDBBenArtNr = "10"
                                                   ' This adds a second section tab, which Section(g,
                                                   ' 1) then fills.
                                                   g.cmdAddBenAbschn.PerformClick()
                                                   Section(g, 1).LDBFlaeche = "250"
                                                   ' The second section is given a use but no
                                                   ' Benützungsart.
                                                   Section(g, 1).LDBNuNR = "2"
                                                   ' cmdOK saves and shows one success box. The
                                                   ' dialog's closing is left to cmdOK, so the callback
                                                   ' does not choose a result of its own.
                                                   Assert.Equal("Grundstück wurde erfolgreich angelegt.", Texts(Sub() g.cmdOK.PerformClick()))
                                                   Return DialogResult.None
                                               End Function)
                        Assert.Equal("12/3", f.dgGRST.Rows(0).Cells("colGS_GSTNR").Value)
                        f.dgGRST.CurrentCell = f.dgGRST.Rows(0).Cells("colGS_GSTNR")
                        ' Once the parcel row is current, the sections grid lists its two
                        ' sections.
                        Assert.Equal(2, f.dgGRSTBen.Rows.Count)

                        Dialogs.Handle(Sub() f.mnuEditGST.PerformClick(),
                                       Function(dlg)
                                           Dim g = DirectCast(dlg, FAddEditGRST)
                                           ' The edit dialog loads each saved section back into
                                           ' its own tab.
                                           Assert.Equal("250", Section(g, 1).LDBFlaeche)
                                           g.tabBenAbschn.SelectedIndex = 1
                                           ' The second tab is deleted. Yes confirms the delete
                                           ' and OK dismisses the box that follows it.
                                           Texts(Sub() g.mnuDeleteBenAbschn.PerformClick(), DialogResult.Yes, DialogResult.OK)
                                           Section(g, 0).LDBFlaeche = "600"
                                           g.txtADR.Text = "Auweg 2"
                                           Texts(Sub() g.cmdOK.PerformClick())
                                           Return DialogResult.None
                                       End Function)
                        ' The parcel is found by KG 75001, number 12/3, EZ 55 and Grundbuch 75001.
                        ' The Grundbuch is the one AddKG made for this KG.
                        Assert.Equal("Auweg 2", TestHost.Scalar("SELECT GSTADR FROM LDB_TBLGRUNDSTUECK WHERE KGNR = '75001' AND GSTNR = '12/3' AND EZNR = '55' AND GBNR = '75001'"))
                        Assert.Equal(600D, TestHost.Scalar("SELECT sum(FLAECHE) FROM LDB_TBLBENUETZABSCHN WHERE KGNR = '75001' AND GSTNR = '12/3'"))
                        ' Saving a parcel with EZ 55 leaves one EZ row under that Grundbuch, even
                        ' after the edit has saved again.
                        Assert.Equal(1L, TestHost.Scalar("SELECT count(*) FROM LDB_TBLEZ WHERE GBNR = '75001' AND EZNR = '55'"))

                        ' Yes confirms the parcel delete and OK dismisses the box that follows.
                        Texts(Sub() ClickCell(f.dgGRST, 0, "colGS_Delete"), DialogResult.Yes, DialogResult.OK)
                        Assert.Equal(0, f.dgGRST.Rows.Count)
                    End Sub)
        Assert.Equal(0L, TestHost.Scalar("SELECT count(*) FROM LDB_TBLGRUNDSTUECK WHERE KGNR = '75001'"))
        ' Deleting the parcel also removes its sections.
        Assert.Equal(0L, TestHost.Scalar("SELECT count(*) FROM LDB_TBLBENUETZABSCHN WHERE KGNR = '75001'"))
    End Sub

    ''' <summary>
    ''' Checks that a KG or Grundbuch still referred to cannot be deleted, that a free one can be,
    ''' and that an incomplete Grundbuch is refused.
    ''' </summary>
    <Fact>
    Public Sub KgAndGrundbuch_InUseAreKeptAndMissingFieldsRefused()
        AddKG("77")
        AddKG("78")
        ' An EZ in Grundbuch 77001 puts that Grundbuch in use, while 78001 has none.
        TestHost.Exec("INSERT INTO LDB_TBLEZ (GBNR, EZNR) VALUES ('77001', '3')")
        WithLdbForm(Sub(f)
                        f.tabLDB.SelectedTab = f.tpKG
                        f.UcSelectLDB1.SelectedSTAATNR = "77"
                        f.UcSelectLDB1.SelectedBDLNR = "77"
                        f.UcSelectLDB1.SelectedBEZNR = "771"
                        f.UcSelectLDB1.SelectedGEMNR = "7711"
                        ' Gemeinde 7711 holds only the KG made by AddKG("77").
                        Assert.Equal(1, f.dgKG.Rows.Count)
                        ' KG 77001 is refused because Grundbuch 77001 refers to it. This message
                        ' ends in a space, while the Grundbuch one ends in "!".
                        Assert.Equal("Daten werden noch verwendet ", Texts(Sub() ClickCell(f.dgKG, 0, "colKGDelete")))
                        f.tabLDB.SelectedTab = f.tpGB
                        ' The row index is looked up by number, because the Grundbuch grid lists
                        ' more than this test's rows.
                        Dim row = f.dgGB.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("colGB_GBNR").Value) = "77001").Index
                        Assert.Equal("Daten werden noch verwendet!", Texts(Sub() ClickCell(f.dgGB, row, "colGBDelete")))
                        row = f.dgGB.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("colGB_GBNR").Value) = "78001").Index
                        ' Grundbuch 78001 has no EZ, so answering Yes deletes it.
                        Texts(Sub() ClickCell(f.dgGB, row, "colGBDelete"), DialogResult.Yes)
                        ' Only the number is filled in, so the add must be refused with the
                        ' combined message.
                        f.tbgbnr.Text = "77002"
                        Assert.Equal("Grundbuchbezeichnung, Grundbuchnummer und Katastralgemeinde müssen ausgefüllt werden", Texts(Sub() f.cmdAddGB.PerformClick()))
                    End Sub)
        ' Of the three numbers, only 77001 may be left: 78001 was deleted and 77002 was never
        ' added.
        Assert.Equal({"77001"}, TestHost.Query("SELECT GBNR FROM LDB_TBLGB WHERE GBNR IN ('77001', '78001', '77002')").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        Assert.Equal(1L, TestHost.Scalar("SELECT count(*) FROM LDB_TBLKG WHERE KGNR = '77001'"))
    End Sub

    ''' <summary>
    ''' Checks, one failure at a time, the refusals of the new-parcel dialog and that nothing is
    ''' saved.
    ''' </summary>
    <Fact>
    Public Sub NewParcel_NeedsNumbersWholeAreaAndANewNumber()
        AddKG("76")
        ' Parcel "1" already exists in KG 76001, so the third attempt below runs into a duplicate.
        TestHost.Exec("INSERT INTO LDB_TBLGRUNDSTUECK (KGNR, GSTNR, EZNR) VALUES ('76001', '1', '1')")
        WithLdbForm(Sub(f)
                        f.tabLDB.SelectedTab = f.tbGRST
                        f.ucSelectLDB_GS.SelectedSTAATNR = "76"
                        f.ucSelectLDB_GS.SelectedKGNR = "76001"
                        Dialogs.Handle(Sub() f.cmdGRSTAdd.PerformClick(),
                                       Function(dlg)
                                           Dim g = DirectCast(dlg, FAddEditGRST)
                                           ' Mono's ValidateChildren stops at the first field refused, so one mistake at a time.
                                           g.txtEZ.Text = "1"
                                           Section(g, 0).LDBFlaeche = "12"
                                           g.cmdOK.PerformClick()
                                           ' The number box is still empty, so its error is set on
                                           ' the dialog's error provider.
                                           Assert.Equal("Grundstücksnummer muß ausgefüllt werden.", g.errProvider.GetError(g.txtGSTNR))
                                           g.txtGSTNR.Text = "1"
                                           ' "12,5" is not a whole number, so the error is set on
                                           ' the section control's own error provider and text
                                           ' box.
                                           Section(g, 0).LDBFlaeche = "12,5"
                                           g.cmdOK.PerformClick()
                                           Assert.Equal("Fläche muß eine Ganzzahl sein.", Section(g, 0).errProvider.GetError(Section(g, 0).txtFlaeche))
                                           Section(g, 0).LDBFlaeche = "12"
                                           g.cmdOK.PerformClick()
                                           Assert.Equal("Grundstück ist bereits vorhanden.", g.errProvider.GetError(g.txtGSTNR))
                                           ' A parcel has only one section at this point, and the
                                           ' last section cannot be deleted.
                                           Assert.Equal("Der Abschnitt kann leider nicht gelöscht werden, da mindestens ein Abschnitt vorhanden sein muß", Texts(Sub() g.mnuDeleteBenAbschn.PerformClick()))
                                           ' None of these refusals may close the dialog.
                                           Assert.True(g.Visible)
                                           Return DialogResult.Cancel
                                       End Function)
                    End Sub)
        ' None of the attempts may have saved a section.
        Assert.Equal(0L, TestHost.Scalar("SELECT count(*) FROM LDB_TBLBENUETZABSCHN WHERE KGNR = '76001'"))
    End Sub

    ''' <summary>A Bezugsgröße of that type (Text or Boolean) in the area (both made when missing); its Autoid.</summary>
    Private Shared Function AddBezugsgroesse(bereich As String, name As String, typ As String) As Integer
        ' The type and the area are looked up by name and created only when missing, so repeated
        ' calls share one row each.
        If TestHost.Scalar("SELECT ID FROM T_LIEGENSCHAFT_BEZUGSGROESSEN_TYP WHERE Typ = @p0", typ) Is Nothing Then
            TestHost.Exec("INSERT INTO T_LIEGENSCHAFT_BEZUGSGROESSEN_TYP (Typ) VALUES (@p0)", typ)
        End If
        If TestHost.Scalar("SELECT ID FROM T_LIEGENSCHAFT_BEZUGSGROESSEN_BEREICH WHERE Bereich = @p0", bereich) Is Nothing Then
            TestHost.Exec("INSERT INTO T_LIEGENSCHAFT_BEZUGSGROESSEN_BEREICH (Bereich) VALUES (@p0)", bereich)
        End If
        ' INSERT ... SELECT takes the type and area IDs by joining on their names, so no ID has to
        ' be read first.
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT_BEZUGSGROESSEN (Bezugsgroesse, TypID, BerID) SELECT @p0, t.ID, b.ID FROM T_LIEGENSCHAFT_BEZUGSGROESSEN_TYP t, T_LIEGENSCHAFT_BEZUGSGROESSEN_BEREICH b WHERE t.Typ = @p1 AND b.Bereich = @p2", name, typ, bereich)
        ' The highest Autoid is taken as the row just inserted; tests use it to build matrix
        ' column names such as "colBEZG_" & id.
        Return CInt(TestHost.Scalar("SELECT max(Autoid) FROM T_LIEGENSCHAFT_BEZUGSGROESSEN"))
    End Function

    Private Shared Sub AddPropertyWithObject(liegId As String, name As String)
        ' The property row comes first, then its object "000", which stands for the whole
        ' property; values on "000" count for the property itself.
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT (LIEGID, Wirtschaftskoerper, Eigentuemer, Objekttyp) VALUES (@p0, @p1, 'Land', 'Amt')", liegId, name)
        TestHost.Exec("INSERT INTO T_OBJEKT (LIEGID, OBJID, BEZ) VALUES (@p0, '000', @p1)", liegId, name & " Gesamt")
    End Sub

    ''' <summary>Opens the Bezugsgrößen window with LIGMan's "Verwaltung" > "Bezugsgrößen".</summary>
    Private Shared Function OpenMatrix(window As Form) As Bezugsgroessen
        Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
        ' The Verwaltung button opens the menu whose item opens the Bezugsgrößen window.
        lig.cmdVerwaltung.PerformClick()
        lig.ToolStripMenuItem1.PerformClick()
        ' The context menu is closed so it does not stay open over the test.
        lig.cmsVerwaltung.Close()
        Application.DoEvents()
        ' Last picks the most recently opened window of this type if several are open.
        Return Application.OpenForms.OfType(Of Bezugsgroessen)().Last()
    End Function

    ''' <summary>Clicks the matrix cell of a property's row and a Bezugsgröße's column.</summary>
    Private Shared Sub ClickMatrix(b As Bezugsgroessen, liegId As String, bezugId As Integer)
        ' The row is found by property id and the column by the name "colBEZG_" plus the
        ' Bezugsgröße's Autoid.
        Dim row = b.dgMatrix.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("colLiegID").Value) = liegId)
        b.dgMatrix.CurrentCell = row.Cells("colBEZG_" & bezugId)
        ' OnCellClick is protected and is raised by reflection. This loads the cell's entries and
        ' the input controls for that property and Bezugsgröße.
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(b.dgMatrix, {New DataGridViewCellEventArgs(b.dgMatrix.CurrentCell.ColumnIndex, row.Index)})
    End Sub

    ''' <summary>
    ''' Checks that a new value closes the previous one, that an empty value is refused, and that
    ''' remarks are saved and entries deleted.
    ''' </summary>
    <Fact>
    Public Sub Matrix_AddsEditsAndDeletesValues()
        Dim heizung = AddBezugsgroesse("Energie", "Heizart", "Text")
        AddPropertyWithObject("230001", "Amtshaus Süd")
        Using window As New Form()
            Dim b = OpenMatrix(window)
            ' Dates are built in the current year so that both entries fall in the period the
            ' matrix shows by default.
            Dim year = Date.Today.Year
            ClickMatrix(b, "230001", heizung)
            b.tbEingabewert.Text = "Gas"
            b.dtpGueltigVon.Value = New Date(year, 1, 1)
            b.btnAddBezugEingabe.PerformClick()
            ClickMatrix(b, "230001", heizung)
            b.tbEingabewert.Text = "Fernwärme"
            b.dtpGueltigVon.Value = New Date(year, 7, 1)
            b.btnAddBezugEingabe.PerformClick()
            b.tbEingabewert.Text = ""
            Assert.Equal("Eingabewert kann bei der Zuweisung nicht leer sein!", Texts(Sub() b.btnAddBezugEingabe.PerformClick()))
            ' With two values inside the shown period the cell shows **VARIIERT** instead of a
            ' single value.
            Assert.Equal("**VARIIERT**", b.dgMatrix.CurrentCell.Value)
            Assert.Equal(2, b.dgBezugDaten.Rows.Count)
            Dim rows = TestHost.Query("SELECT Eingabewert, DateTo FROM T_LIEGENSCHAFT_BEZUGSGROESSEN_EINGABE WHERE LIEGID = '230001' AND OBJID = '000' AND BezugsRefID = @p0 ORDER BY DateFrom", heizung)
            Assert.Equal(New Date(year, 6, 30), CDate(rows.Rows(0)("DateTo")).Date)
            ' The newest entry stays open-ended, with DateTo null.
            Assert.True(IsDBNull(rows.Rows(1)("DateTo")))

            EditCell(b.dgBezugDaten, 1, "colAnmerkung", "Umstellung")
            Assert.Equal("Änderungen wurden erfolgreich gespeichert!", Texts(Sub() b.cmdSave.PerformClick()))
            Assert.Equal("Umstellung", TestHost.Scalar("SELECT Anmerkung FROM T_LIEGENSCHAFT_BEZUGSGROESSEN_EINGABE WHERE Eingabewert = 'Gas' AND LIEGID = '230001'"))

            ClickMatrix(b, "230001", heizung)
            ' Yes confirms deleting the Fernwärme entry.
            Texts(Sub() ClickCell(b.dgBezugDaten, 0, "colDelete"), DialogResult.Yes)
            Assert.Equal("Gas", b.dgMatrix.CurrentCell.Value)
            b.Close()
        End Using
        ' Of the two entries only one row is left.
        Assert.Equal(1L, TestHost.Scalar("SELECT count(*) FROM T_LIEGENSCHAFT_BEZUGSGROESSEN_EINGABE WHERE LIEGID = '230001'"))
    End Sub

    Private Shared Function MatrixIds(b As Bezugsgroessen) As List(Of String)
        Return b.dgMatrix.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("colLiegID").Value)).ToList()
    End Function

    ''' <summary>
    ''' Checks the area filter, a Boolean value, the filter on Boolean values, and the year buttons
    ''' that move the matrix period.
    ''' </summary>
    <Fact>
    Public Sub Matrix_AreaPeriodAndBooleanFilter()
        Dim solar = AddBezugsgroesse("Ausstattung", "Solaranlage", "Boolean")
        Dim dach = AddBezugsgroesse("Ausstattung", "Dachart", "Text")
        AddPropertyWithObject("230002", "Amtshaus West")
        AddPropertyWithObject("230003", "Amtshaus Ost")
        ' Ziegel is valid from 2000 to 2099, so it covers any period the matrix shows.
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT_BEZUGSGROESSEN_EINGABE (Eingabewert, BezugsRefID, LIEGID, OBJID, DateFrom, DateTo) VALUES ('Ziegel', @p0, '230003', '000', '2000-01-01', '2099-12-31')", dach)
        Using window As New Form()
            Dim b = OpenMatrix(window)
            ' Choosing the area limits the extra columns to that area's Bezugsgrößen.
            b.cmbBereich.SelectedIndex = b.cmbBereich.FindStringExact("Ausstattung")
            ' The first seven columns are fixed, and the rest are the area's two Bezugsgrößen.
            ' OrderBy on n <> dach sorts False before True, which puts dach first, so the check
            ' does not depend on the grid's column order.
            Assert.Equal({"colBEZG_" & dach, "colBEZG_" & solar}, b.dgMatrix.Columns.Cast(Of DataGridViewColumn)().Skip(7).Select(Function(c) c.Name).OrderBy(Function(n) n <> "colBEZG_" & dach).ToArray())
            ClickMatrix(b, "230003", dach)
            Assert.Equal("Ziegel", b.dgMatrix.CurrentCell.Value)

            ClickMatrix(b, "230002", dach)
            ' A Text Bezugsgröße with an empty input box is refused.
            Assert.Equal("Eingabewert kann bei der Zuweisung nicht leer sein!", Texts(Sub() b.btnAddBezugEingabe.PerformClick()))
            ClickMatrix(b, "230002", solar)
            ' For a Boolean Bezugsgröße the checkbox is shown as the input.
            Assert.True(b.chkEingabewert.Visible)
            b.chkEingabewert.Checked = True
            b.dtpGueltigVon.Value = Date.Today
            b.btnAddBezugEingabe.PerformClick()
            ' The Boolean is stored as the text "True".
            Assert.Equal("True", TestHost.Scalar("SELECT Eingabewert FROM T_LIEGENSCHAFT_BEZUGSGROESSEN_EINGABE WHERE LIEGID = '230002' AND BezugsRefID = @p0", solar))

            ' With the Boolean filter on solar, only properties holding a value for it are listed,
            ' so 230002 shows and 230003 does not.
            b.cbBooleanColumns.SelectedValue = solar
            b.chkBolleanFilter.Checked = True
            Assert.Contains("230002", MatrixIds(b))
            Assert.DoesNotContain("230003", MatrixIds(b))
            ' The other choice inverts the filter: only properties without a value are listed.
            b.rbOnlyWithoutValues.Checked = True
            Assert.Contains("230003", MatrixIds(b))
            Assert.DoesNotContain("230002", MatrixIds(b))

            b.chkBolleanFilter.Checked = False
            ' The period moves back one year. The solar value starts today, so in that period the
            ' cell shows False rather than an empty cell.
            b.btnPrevYear.PerformClick()
            Assert.Equal(Date.Today.Year - 1, b.dtpMatrixVon.Value.Year)
            ClickMatrix(b, "230002", solar)
            Assert.Equal(False, b.dgMatrix.CurrentCell.Value)
            ' Back in the current year, the cell shows the value stored today.
            b.btnCurrentYear.PerformClick()
            ClickMatrix(b, "230002", solar)
            Assert.Equal(True, b.dgMatrix.CurrentCell.Value)
            b.Close()
        End Using
    End Sub

    ''' <summary>Opens a modal dialog with a click and works it; the dialog is closed after.</summary>
    Private Shared Sub WithDialog(Of T As Form)(click As Action, work As Action(Of T))
        ' Same pattern as ViaHeader for any modal form: the failure is caught so the callback can
        ' still return Cancel, then thrown after the dialog closes.
        Dim failure As Exception = Nothing
        Dialogs.Handle(click, Function(f)
                                  Try
                                      work(DirectCast(f, T))
                                  Catch ex As Exception
                                      failure = ex
                                  End Try
                                  Return DialogResult.Cancel
                              End Function)
        ' The form type's name in the message shows which dialog the assertion failed in.
        If failure IsNot Nothing Then Throw New Exception("in " & GetType(T).Name, failure)
    End Sub

    Private Shared Function RowOf(grid As DataGridView, column As String, value As String) As Integer
        ' Single fails when no row, or more than one row, holds the value, so a duplicate is
        ' reported rather than the first match being used.
        Return grid.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells(column).Value) = value).Index
    End Function

    ''' <summary>
    ''' Works the three editors behind the Verwaltung menu: areas, Bezugsgrößen and keywords, then
    ''' checks the database.
    ''' </summary>
    <Fact>
    Public Sub Bezugsgroessen_DefinesAreasQuantitiesAndKeywords()
        Dim used = AddBezugsgroesse("Reinigung", "Putzfläche", "Text")
        ' A value for Putzfläche puts both that Bezugsgröße and the area Reinigung in use, which
        ' is why the type change and the area delete below are refused.
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT_BEZUGSGROESSEN_EINGABE (Eingabewert, BezugsRefID, LIEGID, OBJID, DateFrom) VALUES ('120', @p0, '240001', '000', '2020-01-01')", used)
        AddBezugsgroesse("Reinigung", "Fenster", "Text")
        AddBezugsgroesse("Sicherheit", "Brandmelder", "Boolean")
        Using window As New Form()
            Dim b = OpenMatrix(window)
            ' This button shows the menu whose items open the three editors.
            b.btnVerwaltung.PerformClick()
            WithDialog(Of EditBereich)(Sub() b.cmnuEditBereich.PerformClick(),
                Sub(f)
                    f.tbBereich.Text = "Wasser"
                    f.cmdAddBereich.PerformClick()
                    EditCell(f.dgBereiche, RowOf(f.dgBereiche, "colBereich", "Wasser"), "colBereich", "Abwasser")
                    f.tbBereich.Text = "Lüftung"
                    f.cmdAddBereich.PerformClick()
                    Assert.Equal("Speichern erfolgreich", Texts(Sub() f.cmdSave.PerformClick()))
                    ' Two boxes are shown: the delete confirmation, answered Yes, then the refusal
                    ' because Reinigung has assignments. The first text keeps its trailing space
                    ' before the "|".
                    Assert.Equal("Wollen Sie die Daten der Zeile wirklich löschen? |Der Bereich konnte nicht gelöscht werden da es zu jenem Zuweisungen gibt!",
                                 Texts(Sub() ClickCell(f.dgBereiche, RowOf(f.dgBereiche, "colBereich", "Reinigung"), "colDelete"), DialogResult.Yes))
                    ' Abwasser exists after the rename, so adding it again is refused.
                    f.tbBereich.Text = "Abwasser"
                    Assert.Equal("Der Bereich existiert bereits!", Texts(Sub() f.cmdAddBereich.PerformClick()))
                End Sub)
            ' After the dialog closes, the main window's area list includes the new area.
            Assert.True(b.cmbBereich.FindStringExact("Abwasser") >= 0)

            WithDialog(Of EditBezugsgroessen)(Sub() b.cmnuBezugsgroessenBearbeiten.PerformClick(),
                Sub(f)
                    f.cmbBereich.SelectedIndex = f.cmbBereich.FindStringExact("Reinigung")
                    f.tbBezugsgroessen.Text = "Bodenart"
                    f.cmbTyp.SelectedIndex = f.cmbTyp.FindStringExact("Text")
                    f.cmdAddBezugsgroesseToBereich.PerformClick()
                    EditCell(f.dgBezugsgroessen, RowOf(f.dgBezugsgroessen, "colBezugsgroesse", "Bodenart"), "colBezugsgroesse", "Bodenbelag")
                    Dim boolId = TestHost.Scalar("SELECT ID FROM T_LIEGENSCHAFT_BEZUGSGROESSEN_TYP WHERE Typ = 'Boolean'")
                    ' The type cell of Putzfläche is set directly to the Boolean type's ID and
                    ' then committed, as a choice in that cell would be.
                    f.dgBezugsgroessen.Rows(RowOf(f.dgBezugsgroessen, "colBezugsgroesse", "Putzfläche")).Cells("colTyp").Value = boolId
                    f.dgBezugsgroessen.BindingContext(f.dgBezugsgroessen.DataSource).EndCurrentEdit()
                    Assert.Equal("Putzfläche - der Typ konnte nicht verändert werden, da schon Zuweisungen existieren", Texts(Sub() f.cmdSave.PerformClick()))
                    Dialogs.Handle(Sub() ClickCell(f.dgBezugsgroessen, RowOf(f.dgBezugsgroessen, "colBezugsgroesse", "Bodenbelag"), "colEditFunktion"),
                        Function(k)
                            k.Controls.Find("txtWord", True)(0).Text = "m²"
                            DirectCast(k.Controls.Find("cmdOK", True)(0), Button).PerformClick()
                            Return DialogResult.None
                        End Function)
                    ' Deleting from the grid sorted by a header click removes the row clicked.
                    f.tbBezugsgroessen.Text = "Türen"
                    f.cmdAddBezugsgroesseToBereich.PerformClick()
                    Dialogs.Answer(Sub() ClickCell(f.dgBezugsgroessen, RowOf(f.dgBezugsgroessen, "colBezugsgroesse", "Türen"), "colEditFunktion"), DialogResult.Cancel)
                    f.dgBezugsgroessen.Sort(f.dgBezugsgroessen.Columns("colBezugsgroesse"), System.ComponentModel.ListSortDirection.Descending)
                    ' Yes confirms the delete and OK dismisses the box that follows.
                    Texts(Sub() ClickCell(f.dgBezugsgroessen, RowOf(f.dgBezugsgroessen, "colBezugsgroesse", "Fenster"), "colDelete"), DialogResult.Yes, DialogResult.OK)
                End Sub)

            WithDialog(Of TORTERIO.BLL.LROOE.FEintragAdd)(Sub() b.cmnuSchlagwoerterDefinieren.PerformClick(),
                Sub(f)
                    Dim dg = DirectCast(f.Controls.Find("dg", True)(0), DataGridView)
                    ' NewRowIndex is the grid's empty new row, so editing it adds a keyword.
                    EditCell(dg, dg.NewRowIndex, "colSchlagwort", "Kehrfläche")
                    DirectCast(f.Controls.Find("cmdSave", True)(0), Button).PerformClick()
                End Sub)
            b.Close()
        End Using
        Assert.Equal(1L, TestHost.Scalar("SELECT count(*) FROM T_LIEGENSCHAFT_BEZUGSGROESSEN_BEREICH WHERE Bereich = 'Abwasser'"))
        Assert.Equal("m²", TestHost.Scalar("SELECT Funktion FROM T_LIEGENSCHAFT_BEZUGSGROESSEN WHERE Bezugsgroesse = 'Bodenbelag'"))
        Assert.Equal(DBNull.Value, TestHost.Scalar("SELECT Funktion FROM T_LIEGENSCHAFT_BEZUGSGROESSEN WHERE Bezugsgroesse = 'Türen'"))
        Assert.Equal("Text", TestHost.Scalar("SELECT t.Typ FROM T_LIEGENSCHAFT_BEZUGSGROESSEN g JOIN T_LIEGENSCHAFT_BEZUGSGROESSEN_TYP t ON t.ID = g.TypID WHERE g.Autoid = @p0", used))
        Assert.Equal(0L, TestHost.Scalar("SELECT count(*) FROM T_LIEGENSCHAFT_BEZUGSGROESSEN WHERE Bezugsgroesse = 'Fenster'"))
        Assert.Equal("Bezugsgroesse", TestHost.Scalar("SELECT Unterscheidung FROM t_doc_schlagwort WHERE Schlagwort = 'Kehrfläche'"))
    End Sub

    ''' <summary>
    ''' Checks that the report needs marked rows and that it is given the marked property and object
    ''' as parameters.
    ''' </summary>
    <Fact>
    Public Sub Matrix_ReportsTheMarkedRows()
        Dim flaeche = AddBezugsgroesse("Bericht", "Nutzfläche", "Text")
        AddPropertyWithObject("250001", "Amtshaus Nord")
        ' Property 250002 has only object "001", so its value belongs to an object, not to the
        ' property.
        TestHost.Exec("INSERT INTO T_OBJEKT (LIEGID, OBJID, BEZ) VALUES ('250002', '001', 'Halle')")
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT (LIEGID, Wirtschaftskoerper) VALUES ('250002', 'Bauhof')")
        ' Each string holds LIEGID, OBJID and value, separated by "|".
        For Each id In {"250001|000|800", "250002|001|300"}
            Dim v = id.Split("|"c)
            TestHost.Exec("INSERT INTO T_LIEGENSCHAFT_BEZUGSGROESSEN_EINGABE (Eingabewert, BezugsRefID, LIEGID, OBJID, DateFrom) VALUES (@p0, @p1, @p2, @p3, '2020-01-01')", v(2), flaeche, v(0), v(1))
        Next
        Using window As New Form()
            Dim b = OpenMatrix(window)
            ' With no row marked, the report is refused.
            Assert.Equal("Es wurde kein Bezug festgelegt", Texts(Sub() b.cmdReport.PerformClick()))
            For Each r In b.dgMatrix.Rows.Cast(Of DataGridViewRow)().Where(Function(x) {"250001", "250002"}.Contains(CStr(x.Cells("colLiegID").Value)))
                r.Cells("colSelectReport").Value = True
            Next
            ' Commits the checkbox values to the bound rows so that cmdReport sees them.
            b.dgMatrix.BindingContext(b.dgMatrix.DataSource).EndCurrentEdit()
            b.cmdReport.PerformClick()
            Dim report = Application.OpenForms.OfType(Of TORTERIO.BLL.LROOE.FReports)().Last()
            ' The value of 250001 sits on object "000", so it is passed as a property id. 250002
            ' is passed as "LIEGID-OBJID" because its value is on object "001". Both arrive as
            ' quoted SQL literals.
            Assert.Equal("'250001'", report.SQLParameters("@bezugliegid"))
            Assert.Equal("'250002-001'", report.SQLParameters("@bezugobjid"))
            DirectCast(report.Controls.Find("cmdShow", True)(0), Button).PerformClick()
            Dim viewer = DirectCast(report.Controls.Find("ReportViewer", True)(0), Microsoft.Reporting.WinForms.ReportViewer)
            Dim rows = DirectCast(viewer.LocalReport.DataSources.Single().Value, DataTable).Rows.Cast(Of DataRow)()
            ' The report data holds the two marked values, 800 then 300.
            Assert.Equal({"800", "300"}, rows.Select(Function(r) CStr(r("EINGABEWERT"))).ToArray())
            report.Close()
            b.Close()
        End Using
    End Sub

    ''' <summary>Opens the property editor as a click on the property's id in LIGMan's list does.</summary>
    Private Shared Function OpenProperty(window As Form, liegId As String) As LiegBearbeitung
        Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
        ' A click on the id cell is what opens the property editor inside LIGMan.
        ClickCell(lig.dgLIG, RowOf(lig.dgLIG, "colLigID", liegId), "colLigID")
        Application.DoEvents()
        ' The editor is nested inside LIGMan's controls, so all descendants are searched; Single
        ' fails if none or several are found.
        Return Descendants(lig).OfType(Of LiegBearbeitung)().Single()
    End Function

    Private Shared Function Descendants(c As Control) As IEnumerable(Of Control)
        ' Walks the tree depth first: each child, then that child's own descendants, before the
        ' next child.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Descendants(x)))
    End Function

    ''' <summary>The values a FBezugsgroessenAnzeige opened by clicking the link lists.</summary>
    Private Shared Function ShownQuantities(link As LinkLabel) As String()
        Dim values As String() = Nothing
        ' OnLinkClicked is protected and is raised by reflection with the first link. This opens
        ' the display dialog, whose grid values are read from the column "Wert" before it is
        ' closed.
        WithDialog(Of TORTERIO.BLL.FBezugsgroessenAnzeige)(
            Sub() GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                      Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))}),
            Sub(f) values = DirectCast(f.Controls.Find("dg", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Wert").Value)).ToArray())
        Return values
    End Function

    ''' <summary>
    ''' Checks that the property editor lists the values of the property and its objects, and that
    ''' the object editor lists only the object's value.
    ''' </summary>
    <Fact>
    Public Sub Quantities_ShownForThePropertyAndForOneObject()
        Dim flaeche = AddBezugsgroesse("Anzeige", "Grünfläche", "Text")
        AddPropertyWithObject("260001", "Amtshaus Mitte")
        TestHost.Exec("INSERT INTO T_OBJEKT (LIEGID, OBJID, BEZ) VALUES ('260001', '001', 'Nebengebäude')")
        ' Each string holds OBJID and value: 450 on the whole property and 120 on object "001".
        For Each v In {"000|450", "001|120"}
            TestHost.Exec("INSERT INTO T_LIEGENSCHAFT_BEZUGSGROESSEN_EINGABE (Eingabewert, BezugsRefID, LIEGID, OBJID, DateFrom) VALUES (@p0, @p1, '260001', @p2, '2020-01-01')", v.Split("|"c)(1), flaeche, v.Split("|"c)(0))
        Next
        Using window As New Form()
            Dim editor = OpenProperty(window, "260001")
            Assert.True(editor.lblBezugsgroessen.Visible)
            ' Both values are shown. They are sorted descending as strings ("450" before "120") so
            ' the check does not depend on display order.
            Assert.Equal({"450", "120"}, ShownQuantities(editor.lblBezugsgroessen).OrderByDescending(Function(v) v).ToArray())
        End Using
        Using window As New Form()
            Dim obj = TestHost.ShowPlugIn(Of OBJMan)(window)
            ' Selecting the property row makes dgOBJ list that property's objects.
            obj.dgLIGObj.ClearSelection()
            obj.dgLIGObj.Rows(RowOf(obj.dgLIGObj, "colLigID", "260001")).Selected = True
            Application.DoEvents()
            ' The private CellContentClick handler is called directly with the Edit column of
            ' object "001"'s row.
            GetType(OBJMan).GetMethod("dgOBJ_CellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                Invoke(obj, {obj.dgOBJ, New DataGridViewCellEventArgs(obj.colEdit.Index, RowOf(obj.dgOBJ, "colObjID", "001"))})
            Dim objEditor = Descendants(obj).OfType(Of ObjektEdit)().Single()
            ' The object editor lists only the value stored on its own object.
            Assert.Equal({"120"}, ShownQuantities(DirectCast(objEditor.Controls.Find("lblBezugsgroessen", True).Single(), LinkLabel)))
        End Using
    End Sub

    <Fact>
    Public Sub Quantities_LinkHiddenWithoutTheRight()
        AddPropertyWithObject("260002", "Amtshaus Rand")
        ' Policies is shared static state. The entry for this right is replaced here and removed
        ' in the Finally block, so other tests never see the override, even when the assertion
        ' fails.
        TORTERIO.BLL.LROOE.LROOESecurityProvider.Policies("LiegenschaftsmanagementBezugsgroesse") = New TORTERIO.BLL.LROOE.LROOESecurityPolicy(True, False, 9999)
        Try
            Using window As New Form()
                Assert.False(OpenProperty(window, "260002").lblBezugsgroessen.Visible)
            End Using
        Finally
            TORTERIO.BLL.LROOE.LROOESecurityProvider.Policies.Remove("LiegenschaftsmanagementBezugsgroesse")
        End Try
    End Sub

End Class
