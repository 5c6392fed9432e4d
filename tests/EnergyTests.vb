Imports System.Reflection
Imports GarlaRen

''' <summary>Jobs 52–53: energy areas, their sub-areas and the building data sheets.</summary>
Public Class EnergyTests

    ''' <summary>Property liegId with object 001 in energy area enId, sub-areas A "Altbau" and B "Neubau".</summary>
    Private Shared Sub AddArea(enId As Integer, liegId As String)
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT (LIEGID, Wirtschaftskoerper, Eigentuemer, Objekttyp) VALUES (@p0, 'Amtshaus', 'Land', 'Amt')", liegId)
        TestHost.Exec("INSERT INTO T_OBJEKT (LIEGID, OBJID, BEZ, EIGENTUEMER, ENBEREICHID) VALUES (@p0, '001', 'Hauptgebäude', 'Land', @p1)", liegId, enId)
        TestHost.Exec("INSERT INTO T_ENERGIEBEREICH (ENBEREICHID, ENBEREICHBEZ) VALUES (@p0, @p1)", enId, "Energie " & liegId)
        TestHost.Exec("INSERT INTO T_UENERGIEBEREICH (ENBEREICHID, UENBEREICHID, UENBEREICH_BENENNUNG, UENBEREICH_BENENNUNG_KURZ, UENBEREICH_BEH_FLAECHE, UENBEREICH_DURCHSCH_RH, ANSCHR_NAME, ANSCHR_STRASSE, ANSCHR_PLZ, ANSCHR_ORT) VALUES " &
                      "(@p0, 'A', 'Altbau', 'AB', 1200, 3.2, 'Amt', 'Hauptstraße 1', '4020', 'Linz'), (@p0, 'B', 'Neubau', 'NB', 800, 2.8, 'Amt', 'Hauptstraße 1', '4020', 'Linz')", enId)
    End Sub

    ''' <summary>OBJMan with the objects of the property listed.</summary>
    Private Shared Function ShowObjects(window As Form, liegId As String) As OBJMan
        Dim obj = TestHost.ShowPlugIn(Of OBJMan)(window)
        Dim row = obj.dgLIGObj.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("colLigID").Value) = liegId)
        obj.dgLIGObj.CurrentCell = row.Cells("colLigID")
        Application.DoEvents()
        Return obj
    End Function

    ''' <summary>A left click on the content of a grid cell.</summary>
    Private Shared Sub ClickCell(grid As DataGridView, column As String, row As Integer)
        Dim cell = grid.Rows(row).Cells(column)
        Dim r = grid.GetCellDisplayRectangle(cell.ColumnIndex, row, False)
        Dim c = cell.ContentBounds
        Dim args As New MouseEventArgs(MouseButtons.Left, 1, r.X + c.X + Math.Max(1, c.Width \ 2), r.Y + c.Y + Math.Max(1, c.Height \ 2), 0)
        For Each name In {"OnMouseDown", "OnMouseUp", "OnMouseClick", "OnClick"}
            GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {If(name = "OnClick", EventArgs.Empty, args)})
        Next
        Application.DoEvents()
    End Sub

    Private Shared Sub ClickLink(link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ''' <summary>Runs an action on a dialog after it has shown (so its own dialogs are answered in turn).</summary>
    Private Shared Function Later(action As Action(Of Form)) As Func(Of Form, DialogResult)
        Return Function(f)
                   f.BeginInvoke(Sub() action(f))
                   Return DialogResult.None
               End Function
    End Function

    Private Shared Function Ok(f As Form) As DialogResult
        Return DialogResult.OK
    End Function

    Private Shared Function Only(Of T As Control)(f As Form) As T
        Return f.Controls.OfType(Of T)().Single()
    End Function

    <Fact>
    Public Sub EnergyLink_ShowsTheSubAreas_AndTheOverviewPrints()
        AddArea(520, "520001")
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "garlaren-test-print-ue")
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        FormPrinting.FormPrinting.OutputFolder = folder
        Dim details As New List(Of String)
        Dim overview As New List(Of String)
        Using window As New Form()
            Dim obj = ShowObjects(window, "520001")
            Dialogs.Handle(Sub() ClickCell(obj.dgOBJ, "colEditEnBer", 0),
                           Later(Sub(f)
                                     Dim en = Only(Of EnBereiche)(f)
                                     details.Add(en.cmbUEnBer.Text & "|" & en.txtBennenungKurz.Text & "|" & en.txtFlaeche.Text & "|" & en.txtPLZOrt.Text)
                                     en.cmbUEnBer.SelectedValue = "B"
                                     details.Add(en.cmbUEnBer.Text & "|" & en.txtBennenungKurz.Text & "|" & en.txtFlaeche.Text & "|" & en.txtRH.Text)
                                     ClickLink(en.lnklblUE)
                                     en.cmdClose.PerformClick()
                                 End Sub),
                           Later(Sub(f)
                                     Dim ue = Only(Of uc_Uebersicht)(f)
                                     overview.AddRange({ue.txtUbs_Benennung1.Text, ue.txtUbs_Benennung2.Text, ue.txtUbs_SummeFlaeche.Text, ue.txtUbs_AnzahlEinzelGeb.Text})
                                     ue.mnuPrint.PerformClick()
                                     f.Close()
                                 End Sub))
        End Using
        Assert.Equal({"Altbau (A)|AB|1200|4020 Linz", "Neubau (B)|NB|800|2.8"}, details)
        Assert.Equal({"Altbau", "Neubau", "2000", "2"}, overview)
        Assert.Single(IO.Directory.GetFiles(folder, "*.png"))
    End Sub

    <Fact>
    Public Sub EnergyLink_WithoutEnergyArea_SaysSo()
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT (LIEGID, Wirtschaftskoerper, Eigentuemer) VALUES ('520002', 'Lager', 'Land')")
        TestHost.Exec("INSERT INTO T_OBJEKT (LIEGID, OBJID, BEZ, EIGENTUEMER) VALUES ('520002', '001', 'Halle', 'Land')")
        Using window As New Form()
            Dim obj = ShowObjects(window, "520002")
            Dim d = Dialogs.Answer(Sub() ClickCell(obj.dgOBJ, "colEditEnBer", 0), DialogResult.OK)
            Assert.Equal({"Diesem Objekt ist kein Energiebereich zugeordnet!"}, d.Texts)
        End Using
    End Sub

    ''' <summary>The object editor of object 001, opened from its link in OBJMan.</summary>
    Private Shared Function OpenEditor(window As Form, liegId As String) As ObjektEdit
        Dim obj = ShowObjects(window, liegId)
        ClickCell(obj.dgOBJ, "colEdit", 0)
        Return obj.panMain.Controls.OfType(Of ObjektEdit)().Single()
    End Function

    <Fact>
    Public Sub ManageEnergyAreas_AddsAndRenames()
        AddArea(521, "521001")
        Dim proposedId As String = Nothing
        Using window As New Form()
            Dim editor = OpenEditor(window, "521001")
            Dim d = Dialogs.Handle(Sub() ClickLink(editor.lnkEnBerVer),
                                   Later(Sub(f)
                                             Dim uc = Only(Of ucAddEnBereich)(f)
                                             proposedId = uc.txtEnBerId.Text
                                             uc.txtEnBer.Text = "Rathaus Energie"
                                             uc.cmdAddEnBer.PerformClick()
                                             uc.txtEnBer.Text = "Rathaus Energie"
                                             uc.cmdAddEnBer.PerformClick()
                                             Dim row = uc.dgEnBer.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("colEnBerName").Value) = "Energie 521001")
                                             row.Cells("colEnBerName").Value = "Energie Amtshaus"
                                             uc.dgEnBer.BindingContext(uc.dgEnBer.DataSource).EndCurrentEdit()
                                             uc.cmdSave.PerformClick()
                                             uc.cmdClose.PerformClick()
                                         End Sub), AddressOf Ok, AddressOf Ok)
            Assert.Equal({"Energiebereiche", "Energiebereich erfolgreich angelegt!", "Achtung, ein Energiebereich mit dieser ID oder Bezeichnung ist bereits vorhanden!"}, d.Texts)
        End Using
        Assert.Equal("Rathaus Energie", TestHost.Scalar("SELECT ENBEREICHBEZ FROM T_ENERGIEBEREICH WHERE ENBEREICHID = @p0", CInt(proposedId)))
        Assert.Equal("Energie Amtshaus", TestHost.Scalar("SELECT ENBEREICHBEZ FROM T_ENERGIEBEREICH WHERE ENBEREICHID = 521"))
    End Sub

    <Fact>
    Public Sub ManageSubAreas_AddsEditsAndDiscards()
        AddArea(522, "522001")
        Using window As New Form()
            Dim editor = OpenEditor(window, "522001")
            Dim d = Dialogs.Handle(Sub() ClickLink(DirectCast(editor.Controls.Find("lnkUEnBerVer", True).Single(), LinkLabel)),
                                   Later(Sub(f)
                                             Dim uc = Only(Of ucAddUEnBereich)(f)
                                             Assert.Equal(522, CInt(uc.cmbEnber.SelectedValue))
                                             uc.txtUEnBerId.Text = "C" : uc.txtUEnBerKurz.Text = "ZB" : uc.txtUEnBer.Text = "Zubau"
                                             uc.cmdAddUEnBer.PerformClick()
                                             uc.cmdAddUEnBer.PerformClick()
                                             Dim rowOf = Function(name As String) uc.dgUEnBer.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("colEnBerName").Value) = name)
                                             rowOf("Zubau").Cells("colFlaeche").Value = 150
                                             uc.cmdSave.PerformClick()
                                             rowOf("Altbau").Cells("colEnBerName").Value = "Altbau Ost"
                                             uc.cmdCancel.PerformClick()
                                             uc.cmdClose.PerformClick()
                                         End Sub), AddressOf Ok, AddressOf Ok)
            Assert.Equal({"Unterenergiebereiche", "Unterenegiebereich erfolgreich angelegt!", "Achtung der Unterenergiebereich ist bereits vorhanden!"}, d.Texts)
        End Using
        Assert.Equal(150D, CDec(TestHost.Scalar("SELECT UENBEREICH_BEH_FLAECHE FROM T_UENERGIEBEREICH WHERE ENBEREICHID = 522 AND UENBEREICHID = 'C'")))
        Assert.Equal("Altbau", TestHost.Scalar("SELECT UENBEREICH_BENENNUNG FROM T_UENERGIEBEREICH WHERE ENBEREICHID = 522 AND UENBEREICHID = 'A'"))
    End Sub

End Class
