Imports System.Reflection
Imports GarlaRen

''' <summary>The object editor ObjektEdit, opened from OBJMan.</summary>
Public Class ObjektEditTests

    ''' <summary>
    ''' Creates the property only when no row with this id exists, so several objects can share one
    ''' property. Wirtschaftskoerper becomes "WK " plus the id, and the group-name assertion in the
    ''' responsibility test relies on that.
    ''' </summary>
    Private Shared Sub AddObject(liegId As String, objId As String, bez As String)
        If CInt(TestHost.Scalar("SELECT COUNT(*) FROM T_LIEGENSCHAFT WHERE LIEGID = @p0", liegId)) = 0 Then
            TestHost.Exec("INSERT INTO T_LIEGENSCHAFT (LIEGID, Wirtschaftskoerper, Eigentuemer, Objekttyp, Strasse, Hausnr, PLZ, Ort) VALUES (@p0, @p1, 'Land', 'Amt', 'Hauptstraße', '1', '4020', 'Linz')", liegId, "WK " & liegId)
        End If
        TestHost.Exec("INSERT INTO T_OBJEKT (LIEGID, OBJID, BEZ, STRASSE, HAUSNR, Eigentuemer) VALUES (@p0, @p1, @p2, 'Hauptstraße', '1', 'Land')", liegId, objId, bez)
    End Sub

    ''' <summary>
    ''' Invokes a private instance method by name, mostly event handlers, with the given arguments.
    ''' A wrong name makes GetMethod return Nothing and the call throw. An overloaded name throws an
    ''' ambiguous-match error.
    ''' </summary>
    Private Shared Function Run(target As Object, method As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Function

    ''' <summary>A control of the editor by its name (many are private).</summary>
    Private Shared Function C(Of T As Control)(parent As Control, name As String) As T
        ' Searches the whole control tree and requires exactly one control with that name. It
        ' throws if there is none or more than one, or if the type does not match.
        Return DirectCast(parent.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>A private WithEvents member (menu items) by its name.</summary>
    Private Shared Function F(Of T)(target As Object, name As String) As T
        ' A WithEvents member is reached through reflection with GetProperty, not GetField. A
        ' wrong name or a type that does not match throws.
        Return DirectCast(target.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target), T)
    End Function

    ''' <summary>Shows OBJMan, selects the property and clicks the edit icon of the object, as a user would.</summary>
    Private Shared Function OpenEditor(window As Form, liegId As String, objId As String, Optional ByRef objMan As OBJMan = Nothing) As ObjektEdit
        ' The optional ByRef parameter hands the plug-in back to callers that need it after the
        ' editor closes.
        Dim obj = TestHost.ShowPlugIn(Of OBJMan)(window)
        objMan = obj
        ' First throws when the property is not listed, for example when the owner filter hides
        ' it. The test for a closed object without a date therefore unchecks chkFilter and opens
        ' the editor itself.
        Dim ligRow = obj.dgLIGObj.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(obj.colLigID.Name).Value) = liegId)
        ' Clearing the selection and then selecting the row triggers the selection change.
        ' DoEvents lets it fill dgOBJ before the object row is looked up.
        obj.dgLIGObj.ClearSelection()
        ligRow.Selected = True
        Application.DoEvents()
        Dim objRow = obj.dgOBJ.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(obj.colObjID.Name).Value) = objId)
        ' The private CellContentClick handler is called directly with the edit column and the
        ' object's row. This skips hit-testing a real click.
        Run(obj, "dgOBJ_CellContentClick", obj.dgOBJ, New DataGridViewCellEventArgs(obj.colEdit.Index, objRow.Index))
        Application.DoEvents()
        Return obj.panMain.Controls.OfType(Of ObjektEdit)().Single()
    End Function

    ''' <summary>Ticks the person in the open PersonSelector and confirms it.</summary>
    Private Shared Function PickPerson(pnr As String) As Func(Of Form, DialogResult)
        ' Returns a handler for the person selector. It finds the grid "dg", ticks the row whose
        ' trimmed PNR matches, and clicks cmdOK. It answers None and leaves the closing to that
        ' click.
        Return Function(f)
                   Dim dg = DirectCast(f.Controls.Find("dg", True).Single(), DataGridView)
                   ' Trim lets blanks around the stored number still match. First throws if the
                   ' person is not listed.
                   Dim row = dg.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("PNR").Value).Trim() = pnr)
                   row.Cells("Auswahl").Value = True
                   DirectCast(f.Controls.Find("cmdOK", True).Single(), Button).PerformClick()
                   Return DialogResult.None
               End Function
    End Function

    ''' <summary>Types a value into a cell of the grid's current row as a user would.</summary>
    Private Shared Sub TypeInto(dg As DataGridView, column As String, value As String)
        ' Moves to the column in the current row and opens the editor. BeginEdit(True) selects the
        ' existing text, which is then replaced. The value is committed only when the cell is
        ' left, so callers change CurrentCell afterwards. A read-only cell has no EditingControl
        ' and the assignment throws.
        dg.CurrentCell = dg.CurrentRow.Cells(column)
        dg.BeginEdit(True)
        dg.EditingControl.Text = value
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Save_WritesObjectHuellflaechenNebenadressenAndOffersAufgelassenForProperty()
        AddObject("300044", "001", "Hauptgebäude")
        AddObject("300044", "002", "Schuppen")
        ' With object 002 already closed, closing 001 leaves every object of the property closed,
        ' and that triggers the question about the property.
        TestHost.Exec("UPDATE T_OBJEKT SET Eigentuemer = 'AUFGELASSEN', AufgelassenDatum = @p1 WHERE LIEGID = @p0 AND OBJID = '002'", "300044", New Date(2020, 1, 1))
        TestHost.Exec("INSERT INTO T_FMS_PERSON (PNR, IDENT) VALUES ('4401', 'Huber Anna')")
        ' The energy area's id is read back by its name to set cmbEnBer and to check the stored
        ' value.
        TestHost.Exec("INSERT INTO T_ENERGIEBEREICH (EnBereichBez) VALUES ('EB 300044')")
        Dim enId = CInt(TestHost.Scalar("SELECT EnBereichId FROM T_ENERGIEBEREICH WHERE EnBereichBez = 'EB 300044'"))
        ' A facade row and a secondary address for object 001 are seeded so that saving has
        ' existing rows to update.
        TestHost.Exec("INSERT INTO T_OBJEKT_HUELLFLAECHEN (rkvid, unterscheidung, bezeichnung, m2) VALUES ('300044-001', 'Fassaden', 'Nord', '10')")
        TestHost.Exec("INSERT INTO T_OBJEKT_ADR (LIEGID, OBJID, STRASSE, HAUSNR, Bezeichnung) VALUES ('300044', '001', 'Nebengasse', '2', 'Hof')")
        Using window As New Form()
            Dim ed = OpenEditor(window, "300044", "001")
            ed.txtNutz.Text = "Büro"
            ' The picked person's IDENT appears in the text box. The number is stored with a
            ' trailing ';', as asserted below.
            Dialogs.Handle(Sub() C(Of Button)(ed, "cmdObjManInt").PerformClick(), PickPerson("4401"))
            Assert.Equal("Huber Anna", C(Of TextBox)(ed, "txtManInt").Text)
            ed.cmbEnBer.SelectedValue = enId
            C(Of CheckBox)(ed, "chkAufgelassen").Checked = True
            ' The values are changed in the DataTable behind each grid, not through the cells, and
            ' saving writes those changes.
            DirectCast(C(Of DataGridView)(ed, "dgFassaden").DataSource, DataTable).Rows(0)("m2") = "12"
            DirectCast(C(Of DataGridView)(ed, "dgNebenadressen").DataSource, DataTable).Rows(0)("strasse") = "Hofgasse"
            ' Yes answers the question whether to close the property as well, and OK answers the
            ' success message.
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
        ' Checking chkAufgelassen stores today as the closure date. Only the date part is
        ' compared.
        Assert.Equal(Date.Today, CDate(o("aufgelassendatum")).Date)
        Assert.Equal("12", TestHost.Scalar("SELECT m2 FROM T_OBJEKT_HUELLFLAECHEN WHERE rkvid = '300044-001'"))
        Assert.Equal("Hofgasse", TestHost.Scalar("SELECT STRASSE FROM T_OBJEKT_ADR WHERE LIEGID = '300044'"))
        ' Answering Yes also sets the property's owner to AUFGELASSEN.
        Assert.Equal("AUFGELASSEN", TestHost.Scalar("SELECT Eigentuemer FROM T_LIEGENSCHAFT WHERE LIEGID = '300044'"))
    End Sub

    <Fact>
    Public Sub Save_EmptyBezeichnungAndBadAreaAreRefused()
        AddObject("300144", "001", "Alt")
        Using window As New Form()
            Dim ed = OpenEditor(window, "300144", "001")
            ed.txtNutz.Text = "Büro"
            ' An empty description is refused with a single message.
            ed.txtBez.Text = ""
            Dim d = Dialogs.Answer(Sub() ed.cmdSave.PerformClick(), DialogResult.OK)
            Assert.Equal("Objektbezeichnung muss ausgefüllt werden", d.Texts.Single())
            ed.txtBez.Text = "Neu"
            ' An area that is not a number is refused in the same way.
            C(Of TextBox)(ed, "txtReinFlaeche").Text = "viel"
            d = Dialogs.Answer(Sub() ed.cmdSave.PerformClick(), DialogResult.OK)
            Assert.StartsWith("Bitte prüfuen Sie ob die Fläche der Reinigung", d.Texts.Single())
        End Using
        ' Neither attempt wrote anything. BEZ is unchanged, and NUTZ is still NULL even though
        ' "Büro" was typed.
        Assert.Equal("Alt", TestHost.Scalar("SELECT BEZ FROM T_OBJEKT WHERE LIEGID = '300144'"))
        Assert.Equal(DBNull.Value, TestHost.Scalar("SELECT NUTZ FROM T_OBJEKT WHERE LIEGID = '300144'"))
    End Sub

    <Fact>
    Public Sub Save_FailedUpdateIsReportedAndNotCalledSaved()
        AddObject("300644", "001", "Alt")
        TestHost.Exec("INSERT INTO T_OBJEKT_HUELLFLAECHEN (rkvid, unterscheidung, bezeichnung, m2) VALUES ('300644-001', 'Fassaden', 'Nord', '10')")
        Using window As New Form()
            Dim ed = OpenEditor(window, "300644", "001")
            ed.txtBez.Text = "Neu"
            DirectCast(C(Of DataGridView)(ed, "dgFassaden").DataSource, DataTable).Rows(0)("m2") = "12"
            ' A valid number with the thousands point: the UPDATE of T_OBJEKT fails on it.
            C(Of TextBox)(ed, "txtReinFlaeche").Text = "1.250,5"
            Dim d = Dialogs.Answer(Sub() ed.cmdSave.PerformClick(), DialogResult.OK)
            ' The only message is the error; no success message follows.
            Assert.StartsWith("Fehler beim Speichern der Daten!", d.Texts.Single())
        End Using
        ' The hull-area change made before the failed update was not kept either, so m2 is still
        ' 10.
        Assert.Equal("Alt", TestHost.Scalar("SELECT BEZ FROM T_OBJEKT WHERE LIEGID = '300644'"))
        Assert.Equal("10", TestHost.Scalar("SELECT m2 FROM T_OBJEKT_HUELLFLAECHEN WHERE rkvid = '300644-001'"))
    End Sub

    <Fact>
    Public Sub Open_AufgelassenWithoutADateLoadsTheOtherFields()
        AddObject("300060", "001", "Altes Amtshaus")
        ' The owner is AUFGELASSEN while the closure date is left empty.
        TestHost.Exec("UPDATE T_OBJEKT SET Eigentuemer = 'AUFGELASSEN', VerwaltungText = 'Hausverwaltung Nord' WHERE LIEGID = '300060'")
        Using window As New Form()
            Dim obj = TestHost.ShowPlugIn(Of OBJMan)(window)
            ' Without the owner filter the list shows the object, though it has no closure date.
            obj.chkFilter.Checked = False
            obj.dgLIGObj.ClearSelection()
            obj.dgLIGObj.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(obj.colLigID.Name).Value) = "300060").Selected = True
            Application.DoEvents()
            ' The edit handler is called for row 0, the property's only object.
            Dim d = Dialogs.Answer(Sub() Run(obj, "dgOBJ_CellContentClick", obj.dgOBJ, New DataGridViewCellEventArgs(obj.colEdit.Index, 0)), DialogResult.OK)
            ' Empty Texts shows that no dialog appeared while the editor loaded.
            Assert.Empty(d.Texts)
            Dim ed = obj.panMain.Controls.OfType(Of ObjektEdit)().Single()
            ' The box is checked from the owner alone, and the other fields such as VerwaltungText
            ' are loaded.
            Assert.True(C(Of CheckBox)(ed, "chkAufgelassen").Checked)
            Assert.Equal("Hausverwaltung Nord", C(Of TextBox)(ed, "tbVerwaltungText").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Save_AufgelassenPromptOnlyWhenAllObjectsAreAndNoKeepsProperty()
        AddObject("300244", "001", "Haus")
        AddObject("300244", "002", "Garage")
        Using window As New Form()
            Dim ed = OpenEditor(window, "300244", "001")
            ' With object 002 still active, the first save asks nothing and shows only the success
            ' message.
            C(Of CheckBox)(ed, "chkAufgelassen").Checked = True
            Dim d = Dialogs.Answer(Sub() ed.cmdSave.PerformClick(), DialogResult.OK)
            Assert.Equal("Daten wurden erfolgreich gespeichert!", d.Texts.Single())
        End Using
        Using window As New Form()
            Dim ed = OpenEditor(window, "300244", "002")
            C(Of CheckBox)(ed, "chkAufgelassen").Checked = True
            ' Closing the last active object brings up the question, and No keeps the property's
            ' owner.
            Dim d = Dialogs.Answer(Sub() ed.cmdSave.PerformClick(), DialogResult.No, DialogResult.OK)
            Assert.StartsWith("Alle Objekte sind als AUFGELASSEN gesetzt.", d.Texts(0))
            Assert.Equal("Land", TestHost.Scalar("SELECT Eigentuemer FROM T_LIEGENSCHAFT WHERE LIEGID = '300244'"))
            ' Clearing the box clears owner and date again.
            C(Of CheckBox)(ed, "chkAufgelassen").Checked = False
            d = Dialogs.Answer(Sub() ed.cmdSave.PerformClick(), DialogResult.OK)
            Assert.Equal("Daten wurden erfolgreich gespeichert!", d.Texts.Single())
        End Using
        Dim o = TestHost.Query("SELECT Eigentuemer, AufgelassenDatum FROM T_OBJEKT WHERE LIEGID = '300244' AND OBJID = '002'").Rows(0)
        ' The cleared owner is stored as empty text, while the closure date becomes NULL.
        Assert.Equal("", o("eigentuemer"))
        Assert.Equal(DBNull.Value, o("aufgelassendatum"))
    End Sub

    <Fact>
    Public Sub FinalizeSavesAndCancelDoesNot_BothReturnToTheList()
        AddObject("300344", "001", "Haus")
        ' Filled through OpenEditor's ByRef parameter so the grid state can be checked after the
        ' editor is gone.
        Dim obj As OBJMan = Nothing
        Using window As New Form()
            Dim ed = OpenEditor(window, "300344", "001", obj)
            ed.txtNutz.Text = "Schule"
            ' Finalize saves with one OK message, disposes the editor and shows the grids again.
            Dialogs.Answer(Sub() ed.cmdFinalize.PerformClick(), DialogResult.OK)
            Assert.True(ed.IsDisposed)
            Assert.True(obj.splDatagrids.Visible)
        End Using
        Using window As New Form()
            Dim ed = OpenEditor(window, "300344", "001")
            ' A new editor reads the value back from the database, so this proves the earlier
            ' save.
            Assert.Equal("Schule", ed.txtNutz.Text)
            ed.txtNutz.Text = "Kindergarten"
            ' Cancel disposes the editor without saving, so the database still holds the finalized
            ' value.
            ed.cmdCancel.PerformClick()
            Assert.True(ed.IsDisposed)
        End Using
        Assert.Equal("Schule", TestHost.Scalar("SELECT NUTZ FROM T_OBJEKT WHERE LIEGID = '300344'"))
    End Sub

    <Fact>
    Public Sub Load_LegacyFireSafetyAndPropertyPersonsAreMarked()
        AddObject("300444", "001", "Haus")
        ' The fire-safety values come from T_BRANDSCHUTZ; BS_BMA_auto true ticks chkTUS.
        TestHost.Exec("INSERT INTO T_BRANDSCHUTZ (LIEGID, OBJEKT_ID, BS_Beauf, BS_Beauf_STV, BS_BMA_auto, BS_naechste_FW) VALUES ('300444', '001', 'Feuer Franz', '', true, 'FF Linz')")
        TestHost.Exec("UPDATE T_LIEGENSCHAFT SET bauleiter_hochbau = 'Bau Berta' WHERE LIEGID = '300444'")
        Using window As New Form()
            Dim ed = OpenEditor(window, "300444", "001")
            Dim brand = C(Of TextBox)(ed, "txtBrandBeauf")
            Assert.Equal("Feuer Franz", brand.Text)
            ' Text boxes filled from these other tables are shaded LightSalmon, as is the site
            ' manager taken from the property row.
            Assert.Equal(Drawing.Color.LightSalmon, brand.BackColor)
            Assert.Equal("FF Linz", C(Of TextBox)(ed, "txtBrandAlarm").Text)
            Assert.True(C(Of CheckBox)(ed, "chkTUS").Checked)
            Assert.Equal("Bau Berta", C(Of TextBox)(ed, "txtBauHoch").Text)
            Assert.Equal(Drawing.Color.LightSalmon, C(Of TextBox)(ed, "txtBauHoch").BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub Load_ReadOnlyUserCanOnlyClose()
        AddObject("300544", "001", "Haus")
        ' The two entries set the rights for the editor and for transferring responsibilities;
        ' both are removed in Finally. The assertions show what this combination hides or locks.
        TORTERIO.BLL.LROOE.LROOESecurityProvider.Policies("Objektmanagement") = New TORTERIO.BLL.LROOE.LROOESecurityPolicy(True, False, 500)
        TORTERIO.BLL.LROOE.LROOESecurityProvider.Policies("ObjektmanagementObjektverantwortlicheUbertragung") = New TORTERIO.BLL.LROOE.LROOESecurityPolicy(True, False, 9999)
        Try
            Using window As New Form()
                Dim ed = OpenEditor(window, "300544", "001")
                Assert.False(ed.cmdSave.Visible)
                Assert.False(ed.cmdFinalize.Visible)
                ' Cancel is renamed to "Schließen" because nothing can be saved.
                Assert.Equal("Schließen", ed.cmdCancel.Text)
                Assert.True(C(Of DataGridView)(ed, "dgBT").ReadOnly)
                Assert.False(C(Of Button)(ed, "cmdAddAdr").Enabled)
                Assert.False(ed.cmbEnBer.Enabled)
                Assert.False(C(Of Button)(ed, "btnObjektverantwortlicheUbertragen").Visible)
            End Using
        Finally
            TORTERIO.BLL.LROOE.LROOESecurityProvider.Policies.Remove("Objektmanagement")
            TORTERIO.BLL.LROOE.LROOESecurityProvider.Policies.Remove("ObjektmanagementObjektverantwortlicheUbertragung")
        End Try
    End Sub

    <Fact>
    Public Sub Bauteile_NewRowIsInsertedAndEditedRowUpdated()
        AddObject("300045", "001", "Werkstatt")
        Using window As New Form()
            Dim ed = OpenEditor(window, "300045", "001")
            Dim bt = C(Of DataGridView)(ed, "dgBT")
            ' Editing starts in the new-row placeholder, and three cells are typed in order.
            bt.CurrentCell = bt.Rows(bt.NewRowIndex).Cells("colBTNR")
            TypeInto(bt, "colBTNR", "1")
            TypeInto(bt, "colBAUJAHR", "1985")
            TypeInto(bt, "colBESCHR", "Dach")
            ' Leaving the row commits it and inserts it, so the query finds it by every key
            ' column.
            bt.CurrentCell = bt.Rows(bt.NewRowIndex).Cells("colBTNR")
            Assert.Equal("Dach", TestHost.Scalar("SELECT BESCHR FROM T_OBJEKT_BT WHERE LIEGID = '300045' AND OBJID = '001' AND BTNR = '1' AND BAUJAHR = '1985'"))

            ' Leaving the row reloads the grid; then the stored row is edited.
            For i = 1 To 2
                ' The row is looked up anew on each pass, so the second assignment lands on the
                ' row as it is after the reload.
                bt.CurrentCell = bt.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("colBTNR").Value) = "1").Cells("colBESCHR")
            Next
            TypeInto(bt, "colBESCHR", "Flachdach")
            ' Moving to the new row again writes the edited description back to the same row.
            bt.CurrentCell = bt.Rows(bt.NewRowIndex).Cells("colBTNR")
            Assert.Equal("Flachdach", TestHost.Scalar("SELECT BESCHR FROM T_OBJEKT_BT WHERE LIEGID = '300045' AND OBJID = '001'"))
        End Using
    End Sub

    <Fact>
    Public Sub Bauteile_BadBaujahrAndMissingBeschreibungKeepTheUserInTheRow()
        AddObject("300145", "001", "Werkstatt")
        Using window As New Form()
            Dim ed = OpenEditor(window, "300145", "001")
            Dim bt = C(Of DataGridView)(ed, "dgBT")
            bt.CurrentCell = bt.Rows(bt.NewRowIndex).Cells("colBTNR")
            Dim row = bt.CurrentRow
            TypeInto(bt, "colBTNR", "1")
            ' A two-digit year is refused: leaving the cell sets ErrorText and keeps the focus in
            ' colBAUJAHR.
            TypeInto(bt, "colBAUJAHR", "85")
            bt.CurrentCell = row.Cells("colBESCHR")
            Assert.Equal("Kein gültiges Baujahr!", row.Cells("colBAUJAHR").ErrorText)
            Assert.Equal("colBAUJAHR", bt.CurrentCell.OwningColumn.Name)
            ' The editor is still open on that cell, so the correction is typed straight into it.
            bt.EditingControl.Text = "1990"
            ' Leaving the row without a description puts the message on the row and keeps it
            ' current.
            bt.CurrentCell = bt.Rows(bt.NewRowIndex).Cells("colBTNR")
            Assert.StartsWith("Achtung es muss die Bauteilnummer und die Beschreibung ausgefüllt werden!", row.ErrorText)
            Assert.Same(row, bt.CurrentRow)
        End Using
        ' Scalar returns COUNT as a Long, hence 0L. Nothing was inserted.
        Assert.Equal(0L, TestHost.Scalar("SELECT COUNT(*) FROM T_OBJEKT_BT WHERE LIEGID = '300145'"))
    End Sub

    <Fact>
    Public Sub Nebenadressen_AddAndDelete()
        AddObject("300046", "001", "Schule")
        Using window As New Form()
            Dim ed = OpenEditor(window, "300046", "001")
            C(Of TextBox)(ed, "txtNAdrStrasse").Text = "Seitengasse"
            C(Of TextBox)(ed, "txtNAdrHausNr").Text = "3a"
            C(Of TextBox)(ed, "tbBezeichnung").Text = "Turnsaal"
            ' Adding writes the secondary address immediately, without pressing Save.
            C(Of Button)(ed, "cmdAddAdr").PerformClick()
            Assert.Equal("Turnsaal", TestHost.Scalar("SELECT Bezeichnung FROM T_OBJEKT_ADR WHERE LIEGID = '300046' AND OBJID = '001' AND STRASSE = 'Seitengasse' AND HAUSNR = '3a'"))
            Dim grid = C(Of DataGridView)(ed, "dgNebenadressen")
            Assert.Equal(1, grid.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
            ' The delete handler is called with row 0 and confirmed with Yes, which removes the
            ' row from both the table and the grid.
            Dim d = Dialogs.Answer(Sub() Run(ed, "dgNebenadressen_CellContentClick", grid, New DataGridViewCellEventArgs(grid.Columns("colDelete").Index, 0)), DialogResult.Yes)
            Assert.StartsWith("Wollen Sie die Nebenadresse wirklich löschen?", d.Texts.Single())
            Assert.Equal(0L, TestHost.Scalar("SELECT COUNT(*) FROM T_OBJEKT_ADR WHERE LIEGID = '300046'"))
            Assert.Equal(0, grid.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
        End Using
    End Sub

    <Fact>
    Public Sub Nebenadressen_DeletingOneOfTwoKeepsTheOtherInGridAndTable()
        AddObject("300246", "001", "Schule")
        TestHost.Exec("INSERT INTO T_OBJEKT_ADR (LIEGID, OBJID, STRASSE, HAUSNR, Bezeichnung) VALUES ('300246', '001', 'Hofgasse', '1', 'Hinterhof'), ('300246', '001', 'Torgasse', '2', 'Torweg')")
        Using window As New Form()
            Dim ed = OpenEditor(window, "300246", "001")
            Dim grid = C(Of DataGridView)(ed, "dgNebenadressen")
            Dim row = RowOf(grid, "colBezeichnung", "Torweg")
            ' Only the row with "Torweg" is deleted.
            Dialogs.Answer(Sub() Run(ed, "dgNebenadressen_CellContentClick", grid, New DataGridViewCellEventArgs(grid.Columns("colDelete").Index, row)), DialogResult.Yes)
            ' The grid rows are read without filtering out a new row, and exactly one remains, so
            ' this grid shows no placeholder row.
            Assert.Equal({"Hinterhof"}, grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("colBezeichnung").Value)))
            ' The DataTable behind the grid loses the row as well, not just the view.
            Assert.Equal({"Hinterhof"}, DirectCast(grid.DataSource, DataTable).Select().Select(Function(r) CStr(r("Bezeichnung"))))
        End Using
    End Sub

    <Fact>
    Public Sub Nebenadressen_EmptyStreetIsMarkedAndNothingAdded()
        AddObject("300146", "001", "Schule")
        Using window As New Form()
            Dim ed = OpenEditor(window, "300146", "001")
            C(Of TextBox)(ed, "txtNAdrHausNr").Text = "3"
            C(Of Button)(ed, "cmdAddAdr").PerformClick()
            ' An empty street is marked on its text box by the error provider, and nothing is
            ' inserted.
            Assert.Equal("Strasse muss ausgefüllt werden!", ed.errPro.GetError(C(Of TextBox)(ed, "txtNAdrStrasse")))
            Assert.Equal(0L, TestHost.Scalar("SELECT COUNT(*) FROM T_OBJEKT_ADR WHERE LIEGID = '300146'"))
        End Using
    End Sub

    <Fact>
    Public Sub Nebenadressen_EmptyBezeichnungIsMarkedAndNothingAdded()
        AddObject("300346", "001", "Schule")
        Using window As New Form()
            Dim ed = OpenEditor(window, "300346", "001")
            C(Of TextBox)(ed, "txtNAdrStrasse").Text = "Seitengasse"
            C(Of TextBox)(ed, "txtNAdrHausNr").Text = "3"
            C(Of Button)(ed, "cmdAddAdr").PerformClick()
            ' When the street is given but the description is empty, the mark moves to
            ' tbBezeichnung.
            Assert.Equal("Bezeichnung muss ausgefüllt werden", ed.errPro.GetError(C(Of TextBox)(ed, "tbBezeichnung")))
            Assert.Equal(0L, TestHost.Scalar("SELECT COUNT(*) FROM T_OBJEKT_ADR WHERE LIEGID = '300346'"))
        End Using
    End Sub

    <Fact>
    Public Sub Huellflaechen_AddFassadeAndDach_SumAndDelete()
        AddObject("300047", "001", "Halle")
        TestHost.Exec("INSERT INTO T_OBJEKT_HUELLFLAECHEN (rkvid, unterscheidung, bezeichnung, m2) VALUES ('300047-001', 'Fassaden', 'Nord', '10'), ('300047-001', 'Fassaden', 'Süd', '12')")
        Using window As New Form()
            Dim ed = OpenEditor(window, "300047", "001")
            ' The facade sum adds the seeded areas: 10 + 12 = 22.
            Assert.Equal("22", C(Of Label)(ed, "lbSummeFassade").Text)
            ' Each menu item inserts an empty hull-area row at once, marked 'Fassaden' or 'Dach'.
            F(Of ToolStripMenuItem)(ed, "FassadeHinzufügenToolStripMenuItem").PerformClick()
            F(Of ToolStripMenuItem)(ed, "DachHinzufügenToolStripMenuItem").PerformClick()
            Assert.Equal(3L, TestHost.Scalar("SELECT COUNT(*) FROM T_OBJEKT_HUELLFLAECHEN WHERE rkvid = '300047-001' AND unterscheidung = 'Fassaden'"))
            Assert.Equal(1L, TestHost.Scalar("SELECT COUNT(*) FROM T_OBJEKT_HUELLFLAECHEN WHERE rkvid = '300047-001' AND unterscheidung = 'Dach'"))
            Dim fassaden = C(Of DataGridView)(ed, "dgFassaden")
            Dim dach = C(Of DataGridView)(ed, "dgDach")
            Assert.Equal(3, fassaden.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
            Assert.Equal(1, dach.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
            ' The new rows' areas as the users type them, with the decimal comma; saving shows the sums.
            For Each area In {(fassaden, "31,5"), (dach, "20,25")}
                ' The new row is the one with an empty description. Its area is typed with a
                ' decimal comma and committed by moving to colBez.
                area.Item1.CurrentCell = area.Item1.Rows(RowOf(area.Item1, "colBez", "")).Cells("colM2")
                TypeInto(area.Item1, "colM2", area.Item2)
                area.Item1.CurrentCell = area.Item1.CurrentRow.Cells("colBez")
            Next
            Dialogs.Answer(Sub() ed.cmdSave.PerformClick(), DialogResult.OK)
            ' After saving, the facade sum is 10 + 12 + 31,5 = 53,5 and the roof sum is 20,25,
            ' shown with decimal commas.
            Assert.Equal("53,5", C(Of Label)(ed, "lbSummeFassade").Text)
            Assert.Equal("20,25", C(Of Label)(ed, "lbSummeDach").Text)
            Dim nord = fassaden.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("colBez").Value) = "Nord")
            ' Deleting "Nord" removes its row and lowers the facade sum to 53,5 − 10 = 43,5.
            Dialogs.Answer(Sub() Run(ed, "dgFassaden_CellContentClick", fassaden, New DataGridViewCellEventArgs(fassaden.Columns("colDelete").Index, nord.Index)), DialogResult.Yes)
            Assert.Equal(0L, TestHost.Scalar("SELECT COUNT(*) FROM T_OBJEKT_HUELLFLAECHEN WHERE rkvid = '300047-001' AND bezeichnung = 'Nord'"))
            Assert.Equal("43,5", C(Of Label)(ed, "lbSummeFassade").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Dokumente_ListCountsAndOpenFDoc()
        AddObject("300048", "001", "Amtsgebäude")
        TestHost.Exec("INSERT INTO T_DOC_CAT (CategoryId, Category, Sortierung) VALUES (48, 'Pläne', 1)")
        TestHost.Exec("INSERT INTO T_DOC_WORDTOCAT (CategoryId, WID, Word, Sortierung) VALUES (48, 1, 'Grundriss', 1), (48, 2, 'Schnitt', 2)")
        TestHost.Exec("INSERT INTO ixDoc (Name, Path, Ext) VALUES ('eg', 'x', 'pdf')")
        ' max(ID) picks the document just inserted, which is then linked to the keyword Grundriss
        ' of object 300048-001.
        Dim docId = TestHost.Scalar("SELECT max(ID) FROM ixDoc")
        TestHost.Exec("INSERT INTO T_DOC_EXT (CategoryId, WID, RKV_ID, DocId, Bezeichnung) VALUES (48, 1, '300048-001', @p0, 'Erdgeschoss')", docId)
        Using window As New Form()
            Dim ed = OpenEditor(window, "300048", "001")
            Dim docs = C(Of ListView)(ed, "lstDocs")
            ' Unused keywords are hidden until "Nicht verwendete Kategorien ausblenden" is cleared.
            Assert.Equal("1", docs.Items("48-Grundriss").SubItems(1).Text)
            Assert.False(docs.Items.ContainsKey("48-Schnitt"))
            C(Of CheckBox)(ed, "cb_dok_ausblenden").Checked = False
            ' Once the box is cleared, keywords without documents appear with a count of "0".
            Assert.Equal("0", docs.Items("48-Schnitt").SubItems(1).Text)
            docs.Items("48-Grundriss").Selected = True
            Dim rows = -1
            ' Double-clicking the selected keyword opens the document window. The handler reads
            ' its row count and cancels.
            Dim d = Dialogs.Handle(Sub() Run(ed, "lstDocs_DoubleClick", docs, EventArgs.Empty),
                                   Function(f)
                                       rows = DirectCast(f.Controls.Find("dgDoc", True).Single(), DataGridView).Rows.Count
                                       Return DialogResult.Cancel
                                   End Function)
            ' The window title names category, keyword and "liegId-objId".
            Assert.Equal("Dokumente - Pläne / Grundriss (300048-001)", d.Texts.Single())
            Assert.Equal(1, rows)
        End Using
    End Sub

    <Fact>
    Public Sub DocumentPanel_LinksTheExtensionRowToTheDocumentItAdds()
        TestHost.Exec("INSERT INTO T_DOC_CAT (CategoryId, Category, Sortierung) VALUES (47, 'Verträge', 1)")
        TestHost.Exec("INSERT INTO T_DOC_WORDTOCAT (CategoryId, WID, Word, Sortierung) VALUES (47, 1, 'Miete', 1)")
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "garlaren-mietvertrag.pdf")
        IO.File.WriteAllText(file, "%PDF")
        ' The panel is built for category 47, keyword 1 and a key of the form "liegId-objId". No
        ' property row is created, and adding still works.
        Using window As New Form(), add As New ucDocAdd(TestHost.Db, 47, 1, "300062-001")
            window.Controls.Add(add)
            window.Show()
            add.txtDoc.Text = file
            add.txtBez.Text = "Mietvertrag 2026"
            add.cmdAdd.PerformClick()
        End Using
        ' The document row takes its name from the file name without extension, and the category
        ' and keyword names are copied into ixDoc.
        Assert.Equal("garlaren-mietvertrag|Verträge|Miete", String.Join("|", TestHost.Query("SELECT d.Name, d.Categories, d.Words FROM T_DOC_EXT e JOIN ixDoc d ON d.ID = e.DocId WHERE e.RKV_ID = '300062-001'").Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub Dokumente_OrderOnlyUserGetsThemReadOnly()
        AddObject("300248", "001", "Amtsgebäude")
        TestHost.Exec("INSERT INTO T_DOC_CAT (CategoryId, Category, Sortierung) VALUES (49, 'Verträge', 1)")
        TestHost.Exec("INSERT INTO T_DOC_WORDTOCAT (CategoryId, WID, Word, Sortierung) VALUES (49, 1, 'Miete', 1)")
        TestHost.Exec("INSERT INTO ixDoc (Name, Path, Ext) VALUES ('mv', 'x', 'pdf')")
        TestHost.Exec("INSERT INTO T_DOC_EXT (CategoryId, WID, RKV_ID, DocId, Bezeichnung) VALUES (49, 1, '300248-001', @p0, 'Mietvertrag')", TestHost.Scalar("SELECT max(ID) FROM ixDoc"))
        ' Group level 600 and above: only ordering and booking, whatever the write right.
        TORTERIO.BLL.LROOE.LROOESecurityProvider.Policies("Objektmanagement") = New TORTERIO.BLL.LROOE.LROOESecurityPolicy(True, True, 600)
        Try
            Using window As New Form()
                Dim ed = OpenEditor(window, "300248", "001")
                Dim docs = C(Of ListView)(ed, "lstDocs")
                docs.Items("49-Miete").Selected = True
                Dim editable As String() = Nothing
                Dialogs.Handle(Sub() Run(ed, "lstDocs_DoubleClick", docs, EventArgs.Empty),
                               Function(f)
                                   ' Collects the names of text columns that can still be edited;
                                   ' with this policy there are none.
                                   editable = DirectCast(f.Controls.Find("dgDoc", True).Single(), DataGridView).Columns.OfType(Of DataGridViewTextBoxColumn)().Where(Function(col) Not col.ReadOnly).Select(Function(col) col.Name).ToArray()
                                   Return DialogResult.Cancel
                               End Function)
                Assert.Empty(editable)
            End Using
        Finally
            TORTERIO.BLL.LROOE.LROOESecurityProvider.Policies.Remove("Objektmanagement")
        End Try
    End Sub

    <Fact>
    Public Sub Dokumente_IxfmsDocumentIsAssignedToACategory()
        AddObject("300148", "001", "Amtsgebäude")
        TestHost.Exec("INSERT INTO T_DOC_CAT (CategoryId, Category, Sortierung) VALUES (148, 'Verträge', 1)")
        TestHost.Exec("INSERT INTO T_DOC_WORDTOCAT (CategoryId, WID, Word, Sortierung) VALUES (148, 1, 'Miete', 1)")
        ' The PATH_ixDMS entry becomes the document's path once it is assigned.
        TestHost.Exec("INSERT INTO ixconfig (name, value) VALUES ('PATH_ixDMS', 'dms')")
        Dim propertyId = CStr(TestHost.Scalar("SELECT ID FROM T_LIEGENSCHAFT WHERE LIEGID = '300148'"))
        ' The document is attached to the property through RKV 'LIEG' and the property's ID
        ' column, not LIEGID. It is listed under the key "ixfms" with a count of 1.
        TestHost.Exec("INSERT INTO ixDoc (RKV, RKVID, Name, Label, Categories, Words, Path, Ext) VALUES ('LIEG', @p0, 'vertrag', 'Mietvertrag', '', '', 'alt', 'pdf')", propertyId)
        Dim docId = TestHost.Scalar("SELECT ID FROM ixDoc WHERE RKV = 'LIEG' AND RKVID = @p0", propertyId)
        Using window As New Form()
            Dim ed = OpenEditor(window, "300148", "001")
            Dim docs = C(Of ListView)(ed, "lstDocs")
            Assert.Equal("1", docs.Items("ixfms").SubItems(1).Text)
            docs.Items("ixfms").Selected = True
            Dim emptyDesc As String = Nothing
            Dim d = Dialogs.Handle(Sub() Run(ed, "lstDocs_DoubleClick", docs, EventArgs.Empty),
                                   Later(Sub(f)
                                       Dim fx = DirectCast(f, FDocixfms)
                                       fx.lstixDocs.Items(0).Selected = True
                                       ' Attaching without a description sets an error on txtDesc
                                       ' and assigns nothing. The second attempt, with category,
                                       ' keyword and description, succeeds.
                                       fx.cmdAttach.PerformClick()
                                       emptyDesc = fx.errPro.GetError(fx.txtDesc)
                                       fx.cmbCat.SelectedValue = 148
                                       fx.cmbWord.SelectedValue = 1
                                       fx.txtDesc.Text = "Mietvertrag 2020"
                                       fx.cmdAttach.PerformClick()
                                       fx.cmdClose.PerformClick()
                                   End Sub),
                                   Function(f) DialogResult.OK)
            Assert.Equal("Bezeichnung muss ausgefüllt werden!", emptyDesc)
            ' Texts(1) is the confirmation shown after the successful attach.
            Assert.Equal("Dokument erfolgreich zugewiesen!", d.Texts(1))
        End Using
        ' The extension row links the document to object 300148-001 under the chosen category.
        Dim ext = TestHost.Query("SELECT * FROM T_DOC_EXT WHERE DocId = @p0", docId).Rows(0)
        Assert.Equal("300148-001", ext("rkv_id"))
        Assert.Equal(148, ext("categoryid"))
        Assert.Equal("Mietvertrag 2020", ext("bezeichnung"))
        Dim doc = TestHost.Query("SELECT * FROM ixDoc WHERE ID = @p0", docId).Rows(0)
        ' Assigning updates ixDoc: the path comes from PATH_ixDMS, and the category and keyword
        ' names are filled in.
        Assert.Equal("dms", doc("path"))
        Assert.Equal("Verträge", doc("categories"))
        Assert.Equal("Miete", doc("words"))
    End Sub

    <Fact>
    Public Sub Verantwortliche_AddCategoryPersonAndPropertyGroup()
        AddObject("300049", "001", "Heizhaus")
        TestHost.Exec("INSERT INTO T_FMS_PERSON (PNR, IDENT) VALUES ('4901', 'Maier Max')")
        Using window As New Form()
            Dim ed = OpenEditor(window, "300049", "001")
            ' The handlers answer in order: the responsibilities window, OK for the empty-input
            ' message, OK for the insert message, the person selector opened by colZuw, and OK for
            ' the save message.
            Dim d = Dialogs.Handle(Sub() ed.cmdVerantwortliche.PerformClick(),
                                   Later(Sub(f)
                                       Dim fv = DirectCast(f, FVerantwortlicher)
                                       ' The first add with empty category and module is refused.
                                       ' The second inserts the "Heizung" row.
                                       fv.cmdAdd.PerformClick()
                                       fv.cmbKategorie.Text = "Heizung"
                                       fv.tbModul.Text = "Wartung Heizung"
                                       fv.cmdAdd.PerformClick()
                                       Dim row = fv.dgStammdaten.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("colKategorie").Value) = "Heizung")
                                       Run(fv, "dgStammdaten_CellContentClick", fv.dgStammdaten, New DataGridViewCellEventArgs(fv.dgStammdaten.Columns("colZuw").Index, row.Index))
                                       fv.cmdSave.PerformClick()
                                       ' A click on colVirLieg creates the property-level group
                                       ' for the category, the one with a NULL OBJ_ID.
                                       Run(fv, "dgStammdaten_CellContentClick", fv.dgStammdaten, New DataGridViewCellEventArgs(fv.dgStammdaten.Columns("colVirLieg").Index, row.Index))
                                       fv.cmdClose.PerformClick()
                                   End Sub),
                                   Function(f) DialogResult.OK, Function(f) DialogResult.OK, PickPerson("4901"), Function(f) DialogResult.OK)
            ' Skip(1) drops the responsibilities window's own title; the person selector's title
            ' is among the texts.
            Assert.Equal({"Kategorie und Modul müssen eingegeben bzw. ausgewählt werden", "Einfügen erfolgreich", "Person auswählen (höchstens 10)", "Speichern erfolgreich"}, d.Texts.Skip(1).ToArray())
            Dim persons = C(Of DataGridView)(ed, "dgZusaetzlichePersonen")
            Assert.Equal("Maier Max", persons.Rows(0).Cells("colIdent").Value)
        End Using
        Dim v = TestHost.Query("SELECT * FROM T_OBJEKT_VERANTWORTLICHE WHERE RKVID = '300049-001'").Rows(0)
        Assert.Equal("Heizung", v("kategorie"))
        Assert.Equal("Wartung Heizung", v("beschreibung"))
        ' The picked person's number is stored with a trailing ';'.
        Assert.Equal("4901;", v("pnr"))
        Dim groupPnr = TestHost.Scalar("SELECT RefPNR FROM T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE WHERE Kategorie = 'Heizung' AND Unterscheidung = 'Elemente' AND LIEG_ID = '300049' AND OBJ_ID IS NULL")
        ' Besides the 'Elemente' group, exactly one row with Unterscheidung 'Kategorie' exists for
        ' the category.
        Assert.Equal(1L, TestHost.Scalar("SELECT COUNT(*) FROM T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE WHERE Kategorie = 'Heizung' AND Unterscheidung = 'Kategorie'"))
        Assert.Equal("4901", TestHost.Scalar("SELECT ZuwPNR FROM T_FMS_PERSON_VIRTUELLE WHERE RefPNR = @p0", groupPnr))
        ' The group person's IDENT is built from "WK", the property id, the category and the
        ' member's IDENT. Trim drops any padding before the comparison.
        Assert.Equal("WK 300049 - Objektverantwortlicher Kategorie(Heizung) - Maier Max", CStr(TestHost.Scalar("SELECT IDENT FROM T_FMS_PERSON WHERE PNR = @p0", groupPnr)).Trim())
        Assert.Equal("300049", TestHost.Scalar("SELECT DORT FROM T_FMS_PERSON WHERE PNR = @p0", groupPnr))
    End Sub

    <Fact>
    Public Sub Verantwortliche_DeleteRemovesOnlyTheGroupOfThatObject()
        AddObject("300052", "001", "Haus A")
        AddObject("300052", "002", "Haus B")
        TestHost.Exec("INSERT INTO T_FMS_PERSON (PNR, IDENT) VALUES ('5201', 'Berger Eva'), ('5202', 'Wolf Paul')")
        TestHost.Exec("INSERT INTO T_OBJEKT_VERANTWORTLICHE (RKVID, Kategorie, Beschreibung, PNR) VALUES ('300052-001', 'Lift 52', 'Aufzugswart', '5201;'), ('300052-002', 'Lift 52', 'Aufzugswart', '5202;')")
        ' One property-level group (95200) holds both persons, and each object has its own group.
        TestHost.Exec("INSERT INTO T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE (Kategorie, Unterscheidung, LIEG_ID, OBJ_ID, Aktiv, RefPNR) VALUES ('Lift 52', 'Elemente', '300052', NULL, true, '95200'), ('Lift 52', 'Elemente', '300052', '001', true, '95201'), ('Lift 52', 'Elemente', '300052', '002', true, '95202')")
        TestHost.Exec("INSERT INTO T_FMS_PERSON_VIRTUELLE (RefPNR, ZuwPNR) VALUES ('95200', '5201'), ('95200', '5202'), ('95201', '5201'), ('95202', '5202')")
        ' The window is built directly with a policy instead of going through the editor.
        Using fv As New FVerantwortlicher(TestHost.Db, "300052", "001", New TORTERIO.BLL.LROOE.LROOESecurityPolicy(True, True, 100))
            fv.Show()
            Dim row = RowOf(fv.dgStammdaten, "colKategorie", "Lift 52")
            Dialogs.Answer(Sub() Run(fv, "dgStammdaten_CellContentClick", fv.dgStammdaten, New DataGridViewCellEventArgs(fv.dgStammdaten.Columns("colDelete").Index, row)), DialogResult.Yes)
        End Using
        Dim groups = TestHost.Query("SELECT RefPNR FROM T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE WHERE Kategorie = 'Lift 52' AND LIEG_ID = '300052' ORDER BY RefPNR")
        ' Deleting object 001's row removes only its group 95201; the property group and object
        ' 002's group stay.
        Assert.Equal({"95200", "95202"}, groups.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
        Dim members = TestHost.Query("SELECT RefPNR, ZuwPNR FROM T_FMS_PERSON_VIRTUELLE WHERE RefPNR LIKE '952%' ORDER BY RefPNR, ZuwPNR")
        ' Person 5201 also leaves the property group, while 5202 remains in both of its groups.
        Assert.Equal({"95200:5202", "95202:5202"}, members.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0)) & ":" & CStr(r(1))).ToArray())
    End Sub

    <Fact>
    Public Sub Verantwortliche_WithoutWriteRight_NoPersonIsReassignedAndNoGroupCreated()
        AddObject("300053", "001", "Haus A")
        TestHost.Exec("INSERT INTO T_OBJEKT_VERANTWORTLICHE (RKVID, Kategorie, Beschreibung, PNR) VALUES ('300053-001', 'Lift 53', 'Aufzugswart', '5301;')")
        ' With this policy the column for reassigning persons is hidden.
        Using fv As New FVerantwortlicher(TestHost.Db, "300053", "001", New TORTERIO.BLL.LROOE.LROOESecurityPolicy(True, False, 560))
            fv.Show()
            Assert.False(fv.dgStammdaten.Columns("colZuw").Visible)
        End Using
        Using fv As New FVerantwortlicher(TestHost.Db, "300053", "001", New TORTERIO.BLL.LROOE.LROOESecurityPolicy(True, False, 100))
            fv.Show()
            Dim row = RowOf(fv.dgStammdaten, "colKategorie", "Lift 53")
            ' With this policy, clicks on the group columns create no group, as the count below
            ' shows.
            Run(fv, "dgStammdaten_CellContentClick", fv.dgStammdaten, New DataGridViewCellEventArgs(fv.dgStammdaten.Columns("colVirLieg").Index, row))
            Run(fv, "dgStammdaten_CellContentClick", fv.dgStammdaten, New DataGridViewCellEventArgs(fv.dgStammdaten.Columns("colVirLiegObj").Index, row))
        End Using
        Assert.Equal(0L, TestHost.Scalar("SELECT COUNT(*) FROM T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE WHERE Kategorie = 'Lift 53'"))
    End Sub

    <Fact>
    Public Sub Verantwortliche_CopiedToOtherObjectsByTheProcedure()
        AddObject("300050", "001", "Haus A")
        AddObject("300050", "002", "Haus B")
        TestHost.Exec("INSERT INTO T_OBJEKT_VERANTWORTLICHE (RKVID, Kategorie, Beschreibung, PNR) VALUES ('300050-001', 'Lift', 'Aufzugswart', '5001;'), ('300050-001', 'Dach', 'Dachdecker', '5002;')")
        Using window As New Form()
            Dim ed = OpenEditor(window, "300050", "001")
            ' The transfer button opens a grid of the object's responsibility rows, two here, with
            ' a check column.
            C(Of Button)(ed, "btnObjektverantwortlicheUbertragen").PerformClick()
            Using copy = Application.OpenForms.OfType(Of TORTERIO.BLL.LROOE.GenericDataGridView)().Single()
                Dim dg = DirectCast(copy.Controls.Find("dg", True).Single(), DataGridView)
                Assert.Equal(2, dg.Rows.Count)
                dg.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("Kategorie").Value) = "Lift").Cells("check").Value = True
                ' After Save, the handlers tick object 300050-002 in the selection dialog, answer
                ' Yes to the confirmation and OK to the result message, whose text is Texts(2).
                Dim d = Dialogs.Handle(Sub() copy.SaveButton.PerformClick(),
                                       Function(f)
                                           Dim sel = DirectCast(f.Controls.Find("dg", True).Single(), DataGridView)
                                           sel.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("RKVID").Value) = "300050-002").Cells("check").Value = True
                                           Return DialogResult.OK
                                       End Function,
                                       Function(f) DialogResult.Yes, Function(f) DialogResult.OK)
                Assert.Equal("Die ausgewählten Verantwortlichen wurden den Objekten zugewiesen.", d.Texts(2))
                ' Save is disabled once the transfer is done.
                Assert.False(copy.SaveButton.Enabled)
            End Using
        End Using
        Dim copied = TestHost.Query("SELECT Kategorie, Beschreibung, PNR FROM T_OBJEKT_VERANTWORTLICHE WHERE RKVID = '300050-002'")
        Assert.Equal(1, copied.Rows.Count)
        ' Only the checked "Lift" row is copied, and its person numbers are kept as they were.
        Assert.Equal({"Lift", "Aufzugswart", "5001;"}, copied.Rows(0).ItemArray.Select(Function(x) CStr(x)).ToArray())
    End Sub

    <Fact>
    Public Sub Verantwortliche_OfAnObjectNameEveryPersonOfARow()
        TestHost.Exec("INSERT INTO T_FMS_PERSON (PNR, IDENT) VALUES ('5301', 'Huber Karl'), ('5302', 'Maier Lisa')")
        TestHost.Exec("INSERT INTO T_OBJEKT_VERANTWORTLICHE (RKVID, Kategorie, Beschreibung, PNR) VALUES ('300061-001', 'Lift', 'Aufzugswart', '5301;5302;')")
        ' Resolves each number in "5301;5302;" to its IDENT and joins them with a comma and no
        ' space. No object or property row is needed for this.
        Dim rows = ObjektMgmt.DBLayer.GetVerantwortlicheByRKVID(TestHost.Db, "300061-001")
        Assert.Equal("Huber Karl,Maier Lisa", CStr(rows.Rows.Cast(Of DataRow)().Single()("ident")))
    End Sub

    <Fact>
    Public Sub Inventar_OpensInventoryOfTheObject()
        AddObject("300051", "001", "Lager")
        ' The inventory table keys rows as "liegId-objId", so only the object's own row of the two
        ' is shown.
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT_INVENTARISIERUNG (LIEGID) VALUES ('300051-001'), ('300051-002')")
        Using window As New Form()
            Dim ed = OpenEditor(window, "300051", "001")
            Dim rows = -1
            ' The click handler is invoked with a Nothing sender. The handler counts the rows that
            ' are not the new row and cancels the window.
            Dim d = Dialogs.Handle(Sub() Run(ed, "cmdLiegInventar_Click", Nothing, EventArgs.Empty),
                                   Function(f)
                                       rows = DirectCast(f.Controls.Find("dg", True).Single(), DataGridView).Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow)
                                       Return DialogResult.Cancel
                                   End Function)
            Assert.StartsWith("Inventar 300051-001 (", d.Texts.Single())
            Assert.Equal(1, rows)
        End Using
    End Sub

End Class
