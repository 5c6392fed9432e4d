Imports GarlaRen

''' <summary>Jobs 20–26: Grundstücksdaten (FEditLDB) and Bezugsgrößen.</summary>
Public Class LandRegisterTests

    ''' <summary>Opens FEditLDB with LIGMan's header button "Grundstücksdaten", works it and closes it.</summary>
    Private Shared Sub ViaHeader(work As Action(Of FEditLDB))
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            Dim header = lig.panTop.Controls.OfType(Of TORTERIO.PlugInLib.ucHeader)().Single()
            Dim failure As Exception = Nothing
            Dialogs.Handle(Sub() header.CMDReserve.PerformClick(),
                           Function(f)
                               Try
                                   work(DirectCast(f, FEditLDB))
                               Catch ex As Exception
                                   failure = ex
                               End Try
                               Return DialogResult.Cancel
                           End Function)
            If failure IsNot Nothing Then Throw New Exception("in FEditLDB", failure)
        End Using
    End Sub

    ''' <summary>FEditLDB as the header button makes it, shown non-modal so the test answers its message boxes one by one.</summary>
    Private Shared Sub WithLdbForm(work As Action(Of FEditLDB))
        Using f As New FEditLDB(TestHost.Db)
            f.Show()
            Application.DoEvents()
            work(f)
        End Using
    End Sub

    Private Shared Function Texts(action As Action, ParamArray results() As DialogResult) As String
        Return String.Join("|", Dialogs.Answer(action, results).Texts)
    End Function

    ''' <summary>A state with one Bundesland, Bezirk and Gemeinde, numbered by key ("7": state 7, Land 7, Bezirk 71, Gemeinde 711).</summary>
    Private Shared Sub AddPlace(key As String)
        TestHost.Exec("INSERT INTO LDB_TASTAAT (STAATKZ, STAAT) VALUES (@p0, @p1)", key, "Staat " & key)
        TestHost.Exec("INSERT INTO LDB_TABDL (BDLNR, BDLNAME, STAATKZ) VALUES (@p0, @p1, @p0)", key, "Land " & key)
        TestHost.Exec("INSERT INTO LDB_TABEZ (BDLNR, BEZNR, BEZNAME) VALUES (@p0, @p1, @p2)", key, key & "1", "Bezirk " & key)
        TestHost.Exec("INSERT INTO LDB_TAGEM (BDLNR, BEZNR, GEMNR, GEMNAME) VALUES (@p0, @p1, @p2, @p3)", key, key & "1", key & "11", "Gemeinde " & key)
    End Sub

    ''' <summary>Types a value into a grid cell as a user does and leaves the cell.</summary>
    Private Shared Sub EditCell(grid As DataGridView, row As Integer, column As String, value As String)
        grid.CurrentCell = grid.Rows(row).Cells(column)
        grid.BeginEdit(True)
        grid.EditingControl.Text = value
        grid.EndEdit()
        grid.BindingContext(grid.DataSource).EndCurrentEdit()
    End Sub

    ''' <summary>Clicks the content of a grid cell (the designer joins CellContentClick).</summary>
    Private Shared Sub ClickCell(grid As DataGridView, row As Integer, column As String)
        GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(grid, {New DataGridViewCellEventArgs(grid.Columns(column).Index, row)})
    End Sub

    <Fact>
    Public Sub Job20_AddsStateBundeslandBezirkGemeinde()
        ViaHeader(Sub(f)
                      f.tbStaatsbez.Text = "Testonien"
                      Assert.Equal("Speichern erfolgreich", Texts(Sub() f.cmdStaatAdd.PerformClick(), DialogResult.OK))
                      f.cmbStaatsKz.SelectedValue = CStr(TestHost.Scalar("SELECT STAATKZ FROM LDB_TASTAAT WHERE STAAT = 'Testonien'"))
                      f.tbBundesland.Text = "Nordmark"
                      f.tbBundeslandNr.Text = "91"
                      Texts(Sub() f.cmdAdd.PerformClick(), DialogResult.OK)
                      f.tabLDB.SelectedTab = f.tpBezirk
                      f.cmbBundesland.SelectedValue = "91"
                      f.tbBezirknr.Text = "911"
                      f.tbBezirkname.Text = "Nordbezirk"
                      Texts(Sub() f.cmdAddBezirk.PerformClick(), DialogResult.OK)
                  End Sub)
        Dim kz = TestHost.Scalar("SELECT STAATKZ FROM LDB_TASTAAT WHERE STAAT = 'Testonien'")
        ' The Gemeinden tab lists the Länder and Bezirke there were when the dialog opened.
        WithLdbForm(Sub(f)
                        f.tabLDB.SelectedTab = f.tpGemeinde
                        f.cmbStaatGem.SelectedValue = kz
                        f.cmbBundeslandGem.SelectedValue = "91"
                        f.cmbBezirkGem.SelectedValue = "911"
                        f.tbGemNr.Text = "91101"
                        f.tbGemName.Text = "Nordheim"
                        f.cmdAddGem.PerformClick()
                        Assert.Equal(1, f.dgGem.Rows.Count)
                    End Sub)
        Assert.Equal("Nordmark", TestHost.Scalar("SELECT BDLNAME FROM LDB_TABDL WHERE BDLNR = '91' AND STAATKZ = @p0", kz))
        Assert.Equal("Nordbezirk", TestHost.Scalar("SELECT BEZNAME FROM LDB_TABEZ WHERE BDLNR = '91' AND BEZNR = '911'"))
        Assert.Equal("Nordheim", TestHost.Scalar("SELECT GEMNAME FROM LDB_TAGEM WHERE BDLNR = '91' AND BEZNR = '911' AND GEMNR = '91101'"))
    End Sub

    <Fact>
    Public Sub Bundesland_SaveWritesEditsAndAbbrechenDiscardsThem()
        AddPlace("72")
        WithLdbForm(Sub(f)
                        f.cmbStaatsKz.SelectedValue = "72"
                        EditCell(f.dgBundesland, 0, "colBundesland", "Neumark")
                        Assert.True(f.cmdSave.Enabled)
                        Assert.Equal("Update erfolgreich.", Texts(Sub() f.cmdSave.PerformClick()))
                        EditCell(f.dgBundesland, 0, "colBundesland", "Irrmark")
                        f.cmdClose.PerformClick()
                        Assert.Equal("Neumark", f.dgBundesland.Rows(0).Cells("colBundesland").Value)
                    End Sub)
        Assert.Equal("Neumark", TestHost.Scalar("SELECT BDLNAME FROM LDB_TABDL WHERE BDLNR = '72'"))
    End Sub

    <Fact>
    Public Sub Delete_IsRefusedWhileInUseAndNeedsYes()
        AddPlace("73")
        WithLdbForm(Sub(f)
                        f.cmbStaatsKz.SelectedValue = "73"
                        Assert.Equal("Daten werden noch verwendet ", Texts(Sub() ClickCell(f.dgBundesland, 0, "colBundesDelete2")))
                        f.tabLDB.SelectedTab = f.tpGemeinde
                        f.cmbStaatGem.SelectedValue = "73"
                        f.cmbBundeslandGem.SelectedValue = "73"
                        f.cmbBezirkGem.SelectedValue = "731"
                        Assert.Equal("Wollen Sie die Daten wirklich löschen?", Texts(Sub() ClickCell(f.dgGem, 0, "colGemDelete"), DialogResult.No))
                        Assert.Equal(1, f.dgGem.Rows.Count)
                        Texts(Sub() ClickCell(f.dgGem, 0, "colGemDelete"), DialogResult.Yes)
                        Assert.Equal(0, f.dgGem.Rows.Count)
                    End Sub)
        Assert.Equal(0L, TestHost.Scalar("SELECT count(*) FROM LDB_TAGEM WHERE BDLNR = '73'"))
        Assert.Equal(1L, TestHost.Scalar("SELECT count(*) FROM LDB_TABDL WHERE BDLNR = '73'"))
    End Sub

    <Fact>
    Public Sub EmptyNames_AreRefused()
        WithLdbForm(Sub(f)
                        Assert.Equal("Textbox Staat muss ausgefüllt sein", Texts(Sub() f.cmdStaatAdd.PerformClick()))
                        f.tbBundesland.Text = "Ohnenummer"
                        Assert.Equal("Textbox muss ausgefüllt sein", Texts(Sub() f.cmdAdd.PerformClick()))
                    End Sub)
        Assert.Equal(0L, TestHost.Scalar("SELECT count(*) FROM LDB_TABDL WHERE BDLNAME = 'Ohnenummer'"))
    End Sub

    <Fact>
    Public Sub Job21_AddsAndEditsKatastralgemeindeAndGrundbuch()
        AddPlace("74")
        WithLdbForm(Sub(f)
                        f.tabLDB.SelectedTab = f.tpKG
                        f.UcSelectLDB1.SelectedSTAATNR = "74"
                        f.UcSelectLDB1.SelectedBDLNR = "74"
                        f.UcSelectLDB1.SelectedBEZNR = "741"
                        f.UcSelectLDB1.SelectedGEMNR = "7411"
                        f.tbKatnr.Text = "74001"
                        f.tbKatname.Text = "Unterau"
                        f.cmdAddKG.PerformClick()
                        Assert.Equal({"74001"}, f.dgKG.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("colKG_KGNR").Value)).ToArray())
                        f.dgKG.CurrentCell = f.dgKG.Rows(0).Cells("colKG_KGNR")
                        Dialogs.Handle(Sub() f.cmsBearbeitenKG.PerformClick(),
                                       Function(dlg)
                                           Dim kg = DirectCast(dlg, FAddEditKG)
                                           Assert.Equal("74001", kg.tbKgnr.Text)
                                           Assert.True(kg.tbKgnr.ReadOnly)
                                           kg.tbKGbez.Text = "Oberau"
                                           kg.cmdSave.PerformClick()
                                           Return DialogResult.OK
                                       End Function)
                        Assert.Equal("Oberau", f.dgKG.Rows(0).Cells("colKG_KGBEZ").Value)

                        f.tabLDB.SelectedTab = f.tpGB
                        f.cmbKgnr.SelectedValue = "74001"
                        f.tbgbnr.Text = "74101"
                        f.tbGbbez.Text = "Grundbuch Au"
                        f.cmdAddGB.PerformClick()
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
        Assert.Equal("Grundbuch Oberau", TestHost.Scalar("SELECT GBBEZ FROM LDB_TBLGB WHERE GBNR = '74101' AND KGNR = '74001' AND ANMERKUNG = 'neu'"))
    End Sub

    ''' <summary>A Katastralgemeinde key & "001" in the place of AddPlace(key) with its Grundbuch (numbered as the KG), and the use lookups.</summary>
    Private Shared Sub AddKG(key As String)
        AddPlace(key)
        TestHost.Exec("INSERT INTO LDB_TBLKG (KGNR, KGBEZ, BDLNR, BEZNR, GEMNR) VALUES (@p0, @p1, @p2, @p3, @p4)", key & "001", "KG " & key, key, key & "1", key & "11")
        TestHost.Exec("INSERT INTO LDB_TBLGB (GBNR, GBBEZ, KGNR) VALUES (@p0, @p1, @p0)", key & "001", "GB " & key)
        If CLng(TestHost.Scalar("SELECT count(*) FROM LDB_TBLNUTZUNG")) = 0 Then
            TestHost.Exec("INSERT INTO LDB_TBLNUTZUNG (NUNR, NUBEZ) VALUES ('1', 'Bauflächen'), ('2', 'Gärten')")
            TestHost.Exec("INSERT INTO LDB_TBLBENUETZART (BENUETZARTNR, BENUETZARTBEZ) VALUES ('10', 'Gebäude'), ('20', 'Garten')")
        End If
    End Sub

    Private Shared Function Section(dlg As FAddEditGRST, index As Integer) As ucGSTBenAbschn
        Return DirectCast(dlg.tabBenAbschn.TabPages(index).Controls(0), ucGSTBenAbschn)
    End Function

    <Fact>
    Public Sub Job22_AddsEditsAndDeletesParcelWithSections()
        AddKG("75")
        WithLdbForm(Sub(f)
                        f.tabLDB.SelectedTab = f.tbGRST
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
                                                   g.cmdAddBenAbschn.PerformClick()
                                                   Section(g, 1).LDBFlaeche = "250"
                                                   Section(g, 1).LDBNuNR = "2"
                                                   Assert.Equal("Grundstück wurde erfolgreich angelegt.", Texts(Sub() g.cmdOK.PerformClick()))
                                                   Return DialogResult.None
                                               End Function)
                        Assert.Equal("12/3", f.dgGRST.Rows(0).Cells("colGS_GSTNR").Value)
                        f.dgGRST.CurrentCell = f.dgGRST.Rows(0).Cells("colGS_GSTNR")
                        Assert.Equal(2, f.dgGRSTBen.Rows.Count)

                        Dialogs.Handle(Sub() f.mnuEditGST.PerformClick(),
                                       Function(dlg)
                                           Dim g = DirectCast(dlg, FAddEditGRST)
                                           Assert.Equal("250", Section(g, 1).LDBFlaeche)
                                           g.tabBenAbschn.SelectedIndex = 1
                                           Texts(Sub() g.mnuDeleteBenAbschn.PerformClick(), DialogResult.Yes, DialogResult.OK)
                                           Section(g, 0).LDBFlaeche = "600"
                                           g.txtADR.Text = "Auweg 2"
                                           Texts(Sub() g.cmdOK.PerformClick())
                                           Return DialogResult.None
                                       End Function)
                        Assert.Equal("Auweg 2", TestHost.Scalar("SELECT GSTADR FROM LDB_TBLGRUNDSTUECK WHERE KGNR = '75001' AND GSTNR = '12/3' AND EZNR = '55' AND GBNR = '75001'"))
                        Assert.Equal(600D, TestHost.Scalar("SELECT sum(FLAECHE) FROM LDB_TBLBENUETZABSCHN WHERE KGNR = '75001' AND GSTNR = '12/3'"))
                        Assert.Equal(1L, TestHost.Scalar("SELECT count(*) FROM LDB_TBLEZ WHERE GBNR = '75001' AND EZNR = '55'"))

                        Texts(Sub() ClickCell(f.dgGRST, 0, "colGS_Delete"), DialogResult.Yes, DialogResult.OK)
                        Assert.Equal(0, f.dgGRST.Rows.Count)
                    End Sub)
        Assert.Equal(0L, TestHost.Scalar("SELECT count(*) FROM LDB_TBLGRUNDSTUECK WHERE KGNR = '75001'"))
        Assert.Equal(0L, TestHost.Scalar("SELECT count(*) FROM LDB_TBLBENUETZABSCHN WHERE KGNR = '75001'"))
    End Sub

    <Fact>
    Public Sub KgAndGrundbuch_InUseAreKeptAndMissingFieldsRefused()
        AddKG("77")
        AddKG("78")
        TestHost.Exec("INSERT INTO LDB_TBLEZ (GBNR, EZNR) VALUES ('77001', '3')")
        WithLdbForm(Sub(f)
                        f.tabLDB.SelectedTab = f.tpKG
                        f.UcSelectLDB1.SelectedSTAATNR = "77"
                        f.UcSelectLDB1.SelectedBDLNR = "77"
                        f.UcSelectLDB1.SelectedBEZNR = "771"
                        f.UcSelectLDB1.SelectedGEMNR = "7711"
                        Assert.Equal(1, f.dgKG.Rows.Count)
                        Assert.Equal("Daten werden noch verwendet ", Texts(Sub() ClickCell(f.dgKG, 0, "colKGDelete")))
                        f.tabLDB.SelectedTab = f.tpGB
                        Dim row = f.dgGB.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("colGB_GBNR").Value) = "77001").Index
                        Assert.Equal("Daten werden noch verwendet!", Texts(Sub() ClickCell(f.dgGB, row, "colGBDelete")))
                        row = f.dgGB.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("colGB_GBNR").Value) = "78001").Index
                        Texts(Sub() ClickCell(f.dgGB, row, "colGBDelete"), DialogResult.Yes)
                        f.tbgbnr.Text = "77002"
                        Assert.Equal("Grundbuchbezeichnung, Grundbuchnummer und Katastralgemeinde müssen ausgefüllt werden", Texts(Sub() f.cmdAddGB.PerformClick()))
                    End Sub)
        Assert.Equal({"77001"}, TestHost.Query("SELECT GBNR FROM LDB_TBLGB WHERE GBNR IN ('77001', '78001', '77002')").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        Assert.Equal(1L, TestHost.Scalar("SELECT count(*) FROM LDB_TBLKG WHERE KGNR = '77001'"))
    End Sub

    <Fact>
    Public Sub NewParcel_NeedsNumbersWholeAreaAndANewNumber()
        AddKG("76")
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
                                           Assert.Equal("Grundstücksnummer muß ausgefüllt werden.", g.errProvider.GetError(g.txtGSTNR))
                                           g.txtGSTNR.Text = "1"
                                           Section(g, 0).LDBFlaeche = "12,5"
                                           g.cmdOK.PerformClick()
                                           Assert.Equal("Fläche muß eine Ganzzahl sein.", Section(g, 0).errProvider.GetError(Section(g, 0).txtFlaeche))
                                           Section(g, 0).LDBFlaeche = "12"
                                           g.cmdOK.PerformClick()
                                           Assert.Equal("Grundstück ist bereits vorhanden.", g.errProvider.GetError(g.txtGSTNR))
                                           Assert.Equal("Der Abschnitt kann leider nicht gelöscht werden, da mindestens ein Abschnitt vorhanden sein muß", Texts(Sub() g.mnuDeleteBenAbschn.PerformClick()))
                                           Assert.True(g.Visible)
                                           Return DialogResult.Cancel
                                       End Function)
                    End Sub)
        Assert.Equal(0L, TestHost.Scalar("SELECT count(*) FROM LDB_TBLBENUETZABSCHN WHERE KGNR = '76001'"))
    End Sub

End Class
