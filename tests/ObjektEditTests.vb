Imports System.Reflection
Imports GarlaRen

''' <summary>Jobs 44–51: the object editor ObjektEdit, opened from OBJMan.</summary>
Public Class ObjektEditTests

    Private Shared Sub AddObject(liegId As String, objId As String, bez As String)
        If CInt(TestHost.Scalar("SELECT COUNT(*) FROM T_LIEGENSCHAFT WHERE LIEGID = @p0", liegId)) = 0 Then
            TestHost.Exec("INSERT INTO T_LIEGENSCHAFT (LIEGID, Wirtschaftskoerper, Eigentuemer, Objekttyp, Strasse, Hausnr, PLZ, Ort) VALUES (@p0, @p1, 'Land', 'Amt', 'Hauptstraße', '1', '4020', 'Linz')", liegId, "WK " & liegId)
        End If
        TestHost.Exec("INSERT INTO T_OBJEKT (LIEGID, OBJID, BEZ, STRASSE, HAUSNR, Eigentuemer) VALUES (@p0, @p1, @p2, 'Hauptstraße', '1', 'Land')", liegId, objId, bez)
    End Sub

    Private Shared Function Run(target As Object, method As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Function

    ''' <summary>A control of the editor by its name (many are private).</summary>
    Private Shared Function C(Of T As Control)(parent As Control, name As String) As T
        Return DirectCast(parent.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>A private field (menu items, columns) by its name.</summary>
    Private Shared Function F(Of T)(target As Object, name As String) As T
        Return DirectCast(target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target), T)
    End Function

    ''' <summary>Shows OBJMan, selects the property and clicks the edit icon of the object, as a user would.</summary>
    Private Shared Function OpenEditor(window As Form, liegId As String, objId As String) As ObjektEdit
        Dim obj = TestHost.ShowPlugIn(Of OBJMan)(window)
        Dim ligRow = obj.dgLIGObj.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(obj.colLigID.Name).Value) = liegId)
        obj.dgLIGObj.ClearSelection()
        ligRow.Selected = True
        Application.DoEvents()
        Dim objRow = obj.dgOBJ.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(obj.colObjID.Name).Value) = objId)
        Run(obj, "dgOBJ_CellContentClick", obj.dgOBJ, New DataGridViewCellEventArgs(obj.colEdit.Index, objRow.Index))
        Application.DoEvents()
        Return obj.panMain.Controls.OfType(Of ObjektEdit)().Single()
    End Function

    ''' <summary>Ticks the person in the open PersonSelector and confirms it.</summary>
    Private Shared Function PickPerson(pnr As String) As Func(Of Form, DialogResult)
        Return Function(f)
                   Dim dg = DirectCast(f.Controls.Find("dg", True).Single(), DataGridView)
                   Dim row = dg.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("PNR").Value).Trim() = pnr)
                   row.Cells("Auswahl").Value = True
                   DirectCast(f.Controls.Find("cmdOK", True).Single(), Button).PerformClick()
                   Return DialogResult.None
               End Function
    End Function

    <Fact>
    Public Sub Save_WritesObjectHuellflaechenNebenadressenAndOffersAufgelassenForProperty()
        AddObject("300044", "001", "Hauptgebäude")
        AddObject("300044", "002", "Schuppen")
        TestHost.Exec("UPDATE T_OBJEKT SET Eigentuemer = 'AUFGELASSEN', AufgelassenDatum = @p1 WHERE LIEGID = @p0 AND OBJID = '002'", "300044", New Date(2020, 1, 1))
        TestHost.Exec("INSERT INTO T_FMS_PERSON (PNR, IDENT) VALUES ('4401', 'Huber Anna')")
        TestHost.Exec("INSERT INTO T_ENERGIEBEREICH (EnBereichBez) VALUES ('EB 300044')")
        Dim enId = CInt(TestHost.Scalar("SELECT EnBereichId FROM T_ENERGIEBEREICH WHERE EnBereichBez = 'EB 300044'"))
        TestHost.Exec("INSERT INTO T_OBJEKT_HUELLFLAECHEN (rkvid, unterscheidung, bezeichnung, m2) VALUES ('300044-001', 'Fassaden', 'Nord', '10')")
        TestHost.Exec("INSERT INTO T_OBJEKT_ADR (LIEGID, OBJID, STRASSE, HAUSNR, Bezeichnung) VALUES ('300044', '001', 'Nebengasse', '2', 'Hof')")
        Using window As New Form()
            Dim ed = OpenEditor(window, "300044", "001")
            ed.txtNutz.Text = "Büro"
            Dialogs.Handle(Sub() C(Of Button)(ed, "cmdObjManInt").PerformClick(), PickPerson("4401"))
            Assert.Equal("Huber Anna", C(Of TextBox)(ed, "txtManInt").Text)
            ed.cmbEnBer.SelectedValue = enId
            C(Of CheckBox)(ed, "chkAufgelassen").Checked = True
            DirectCast(C(Of DataGridView)(ed, "dgFassaden").DataSource, DataTable).Rows(0)("m2") = "12"
            DirectCast(C(Of DataGridView)(ed, "dgNebenadressen").DataSource, DataTable).Rows(0)("strasse") = "Hofgasse"
            Dim d = Dialogs.Answer(Sub() ed.cmdSave.PerformClick(), DialogResult.Yes, DialogResult.OK)
            Assert.Equal(2, d.Texts.Count)
            Assert.StartsWith("Alle Objekte sind als AUFGELASSEN gesetzt.", d.Texts(0))
            Assert.Equal("Daten wurden erfolgreich gespeichert!", d.Texts(1))
        End Using
        Dim o = TestHost.Query("SELECT * FROM T_OBJEKT WHERE LIEGID = '300044' AND OBJID = '001'").Rows(0)
        Assert.Equal("Büro", o("nutz"))
        Assert.Equal("4401;", o("management_int"))
        Assert.Equal(enId, o("enbereichid"))
        Assert.Equal("AUFGELASSEN", o("eigentuemer"))
        Assert.Equal(Date.Today, CDate(o("aufgelassendatum")).Date)
        Assert.Equal("12", TestHost.Scalar("SELECT m2 FROM T_OBJEKT_HUELLFLAECHEN WHERE rkvid = '300044-001'"))
        Assert.Equal("Hofgasse", TestHost.Scalar("SELECT STRASSE FROM T_OBJEKT_ADR WHERE LIEGID = '300044'"))
        Assert.Equal("AUFGELASSEN", TestHost.Scalar("SELECT Eigentuemer FROM T_LIEGENSCHAFT WHERE LIEGID = '300044'"))
    End Sub

    ''' <summary>Types the values into a cell of the grid's current row as a user would.</summary>
    Private Shared Sub TypeInto(dg As DataGridView, column As String, value As String)
        dg.CurrentCell = dg.CurrentRow.Cells(column)
        dg.BeginEdit(True)
        dg.EditingControl.Text = value
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Bauteile_NewRowIsInsertedAndEditedRowUpdated()
        AddObject("300045", "001", "Werkstatt")
        Using window As New Form()
            Dim ed = OpenEditor(window, "300045", "001")
            Dim bt = C(Of DataGridView)(ed, "dgBT")
            bt.CurrentCell = bt.Rows(bt.NewRowIndex).Cells("colBTNR")
            TypeInto(bt, "colBTNR", "1")
            TypeInto(bt, "colBAUJAHR", "1985")
            TypeInto(bt, "colBESCHR", "Dach")
            bt.CurrentCell = bt.Rows(bt.NewRowIndex).Cells("colBTNR")
            Assert.Equal("Dach", TestHost.Scalar("SELECT BESCHR FROM T_OBJEKT_BT WHERE LIEGID = '300045' AND OBJID = '001' AND BTNR = '1' AND BAUJAHR = '1985'"))

            ' Leaving the row reloads the grid; then the stored row is edited.
            For i = 1 To 2
                bt.CurrentCell = bt.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("colBTNR").Value) = "1").Cells("colBESCHR")
            Next
            TypeInto(bt, "colBESCHR", "Flachdach")
            bt.CurrentCell = bt.Rows(bt.NewRowIndex).Cells("colBTNR")
            Assert.Equal("Flachdach", TestHost.Scalar("SELECT BESCHR FROM T_OBJEKT_BT WHERE LIEGID = '300045' AND OBJID = '001'"))
        End Using
    End Sub

    <Fact>
    Public Sub Explore()
        AddObject("300001", "001", "Hauptgebäude")
        Dim before = TORTERIO.LogHandler.Entries.Count
        Using window As New Form()
            Dim ed = OpenEditor(window, "300001", "001")
            Assert.Equal("Hauptgebäude", ed.txtBez.Text)
        End Using
        IO.File.WriteAllText("/tmp/objedit_log.txt", String.Join(vbLf, TORTERIO.LogHandler.Entries.Skip(before)))
    End Sub

End Class
