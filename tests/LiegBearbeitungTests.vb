Imports System.IO
Imports System.Reflection
Imports GarlaRen
Imports TORTERIO
Imports TORTERIO.BLL.LROOE

''' <summary>The property editor LiegBearbeitung, opened from LIGMan's list.</summary>
Public Class LiegBearbeitungTests

    Private Shared Sub AddProperty(liegId As String, name As String)
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT (LIEGID, Wirtschaftskoerper, Eigentuemer, Objekttyp, Strasse, Hausnr, PLZ, Ort) VALUES (@p0, @p1, 'Land', 'Amt', 'Hauptstraße', '1', '4020', 'Linz')", liegId, name)
    End Sub

    ''' <summary>
    ''' Runs a one-parameter scalar query for the given ID. Convert.ToString turns both Nothing and
    ''' DBNull into "", so callers comparing with "" accept either a NULL or an empty column.
    ''' </summary>
    Private Shared Function Column(sql As String, liegId As String) As String
        Return Convert.ToString(TestHost.Scalar(sql, liegId))
    End Function

    ''' <summary>Calls a handler (or other member) the class keeps private.</summary>
    Private Shared Sub Invoke(target As Object, method As String, ParamArray args() As Object)
        ' NonPublic Or Instance also finds protected members a control inherits, such as OnClick.
        ' An unknown name makes GetMethod return Nothing, so the call fails with a
        ' NullReferenceException rather than skipping silently.
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Sub

    ''' <summary>A control the class keeps in a private WithEvents field.</summary>
    Private Shared Function Member(Of T)(target As Object, name As String) As T
        ' Visual Basic exposes a WithEvents field as a property of the same name, so the control
        ' is looked up with GetProperty, not GetField.
        Return DirectCast(target.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target), T)
    End Function

    ''' <summary>Clicks the property's Lieg-ID link in LIGMan's list and returns the editor it shows.</summary>
    Private Shared Function OpenEditor(lig As LIGMan, liegId As String) As LiegBearbeitung
        ' First throws when LIGMan's list has no row with that ID, so the property must exist
        ' before the plug-in loads its list.
        Dim row = lig.dgLIG.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("colLigID").Value) = liegId)
        ' Raises the grid's cell-content-click handler for the Lieg-ID column of that row, the
        ' same call a click on the link makes.
        Return ShownEditor(lig, Sub() Invoke(lig, "dgLIG_CellContentClick", lig.dgLIG, New DataGridViewCellEventArgs(lig.colLigID.Index, row.Index)))
    End Function

    ''' <summary>LIGMan's context menu "Neu..." and the editor it shows.</summary>
    Private Shared Function OpenNewEditor(lig As LIGMan) As LiegBearbeitung
        ' The context-menu-needed handler runs first for cell 0,0, so the menu is prepared as on a
        ' right click before its "Neu..." item is clicked.
        Invoke(lig, "dgLIG_CellContextMenuStripNeeded", lig.dgLIG, New DataGridViewCellContextMenuStripNeededEventArgs(0, 0))
        Return ShownEditor(lig, Sub() Invoke(lig, "cmnuLieg_ItemClicked", lig.cmnuLieg, New ToolStripItemClickedEventArgs(lig.mnuAddLieg)))
    End Function

    ''' <summary>The editor the action shows in LIGMan; it must open without an error.</summary>
    Private Shared Function ShownEditor(lig As LIGMan, open As Action) As LiegBearbeitung
        ' Remembers the log length so that only entries written while the editor opens are
        ' checked.
        Dim logged = LogHandler.Entries.Count
        open()
        ' Processes pending window messages, so work queued while opening runs and can log before
        ' the check.
        Application.DoEvents()
        ' Any new log line containing " ERROR " fails the test, even when no dialog was shown.
        Assert.DoesNotContain(LogHandler.Entries.Skip(logged), Function(e) e.Contains(" ERROR "))
        ' Single throws unless exactly one editor sits on LIGMan's main panel, which also catches
        ' an editor opened twice.
        Return lig.panMain.Controls.OfType(Of LiegBearbeitung)().Single()
    End Function

    ''' <summary>
    ''' Items(key) returns Nothing for a missing key, so this throws then. The result includes
    ''' subitem 0, which is the item's own text.
    ''' </summary>
    Private Shared Function Texts(lv As ListView, key As String) As String()
        Return lv.Items(key).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray()
    End Function

#Region "View and save the master data"

    <Fact>
    Public Sub Save_UpdatesPropertyAndFollowUpDate()
        AddProperty("270001", "Amtshaus Süd")
        Using window As New Form()
            Dim ed = OpenEditor(TestHost.ShowPlugIn(Of LIGMan)(window), "270001")
            ' The header combines the name and the ID in brackets, taken from the loaded row.
            Assert.Equal("Liegenschaftsbearbeitung - Amtshaus Süd (270001)", ed.lbUeberschrift.Text)
            ed.txtWirEinheit.Text = "Amtshaus Süd neu"
            ed.txtDatWiedervorlage.Text = "01.02.2027"
            ' An empty list of dialog texts means the save showed no message box at all.
            Assert.Empty(Dialogs.Answer(Sub() ed.cmdSaveLieg.PerformClick()).Texts)
        End Using
        Assert.Equal("Amtshaus Süd neu", Column("SELECT Wirtschaftskoerper FROM T_LIEGENSCHAFT WHERE LIEGID = @p0", "270001"))
        ' The entered 01.02.2027 is stored in the property row as yyyyMMddHHmm, giving
        ' "202702010000".
        Assert.Equal("202702010000", Column("SELECT datum_erinnerung FROM T_LIEGENSCHAFT WHERE LIEGID = @p0", "270001"))
        ' The same date also becomes a reminder in T_PM_TERMIN, keyed by module, key 'WiederDat'
        ' and the ID as reference, in the longer form yyyyMMddHHmmss: "20270201000000".
        Assert.Equal("20270201000000", Column("SELECT DATUM FROM T_PM_TERMIN WHERE MODUL = 'Liegenschaftsmanagement' AND SCHLUESSEL = 'WiederDat' AND REFERENZ = @p0", "270001"))
    End Sub

    ''' <summary>
    ''' An ID with a letter makes storing the follow-up date fail. The test expects the property row
    ''' to be saved anyway and the error to be logged afterwards.
    ''' </summary>
    <Fact>
    Public Sub Save_FollowUpDateOfANonNumericId_ReportsTheErrorAfterTheSavedRow()
        AddProperty("27000A", "Amtshaus Mitte")
        Using window As New Form()
            Dim ed = OpenEditor(TestHost.ShowPlugIn(Of LIGMan)(window), "27000A")
            ed.txtWirEinheit.Text = "Amtshaus Mitte neu"
            ed.txtDatWiedervorlage.Text = "01.02.2027"
            Dim logged = LogHandler.Entries.Count
            Dialogs.Answer(Sub() ed.cmdSaveLieg.PerformClick())
            ' The error is checked in the log, not in the dialog texts.
            Assert.Contains(LogHandler.Entries.Skip(logged), Function(e) e.Contains("Ein Fehler ist beim Speichern der Daten aufgetreten!"))
        End Using
        ' The name change reached the database despite the failed reminder.
        Assert.Equal("Amtshaus Mitte neu", Column("SELECT Wirtschaftskoerper FROM T_LIEGENSCHAFT WHERE LIEGID = @p0", "27000A"))
    End Sub

    <Fact>
    Public Sub Create_InsertsUnderProposedId()
        ' Y99999 is inserted so that it is the highest ID, which fixes the ID the new editor
        ' proposes.
        AddProperty("Y99999", "Bisher höchste")
        Try
            Using window As New Form()
                Dim ed = OpenNewEditor(TestHost.ShowPlugIn(Of LIGMan)(window))
                Assert.Equal("Z00000", ed.txtLIEGID.Text)   ' the highest LiegID plus one, carried like an odometer
                ' A new property's ID stays editable until it is saved.
                Assert.False(ed.txtLIEGID.ReadOnly)
                ed.txtWirEinheit.Text = "Neubau"
                ed.txtStrasse.Text = "Gasse" : ed.txtHausNr.Text = "2" : ed.txtOrt.Text = "Wels"
                Dim d = Dialogs.Answer(Sub() ed.cmdSaveLieg.PerformClick())
                Assert.Equal({"Liegenschaft wurde erfolgreich angelegt."}, d.Texts)
                ' After a successful insert, the editor locks the ID and switches to edit mode, so
                ' a later save updates the row.
                Assert.True(ed.txtLIEGID.ReadOnly)
                Assert.Equal(ModeEnum.Edit, ed.LiegMode)
            End Using
            Assert.Equal("Neubau", Column("SELECT Wirtschaftskoerper FROM T_LIEGENSCHAFT WHERE LIEGID = @p0", "Z00000"))
        Finally
            ' The rows are deleted in Finally because the proposal is derived from the highest ID
            ' in the table, and a leftover Z00000 would change what other tests see proposed.
            TestHost.Exec("DELETE FROM T_LIEGENSCHAFT WHERE LIEGID IN ('Y99999', 'Z00000')")
        End Try
    End Sub

    ''' <summary>
    ''' After creating, a second save must update the same row. Empty texts mean neither the
    ''' "angelegt" message nor the "bereits vorhanden" refusal appeared again.
    ''' </summary>
    <Fact>
    Public Sub Create_SaveAgain_UpdatesTheNewProperty()
        Using window As New Form()
            Dim ed = OpenNewEditor(TestHost.ShowPlugIn(Of LIGMan)(window))
            ed.txtLIEGID.Text = "270002"
            ed.txtWirEinheit.Text = "Erst"
            ed.txtStrasse.Text = "Gasse" : ed.txtHausNr.Text = "2" : ed.txtOrt.Text = "Wels"
            Dialogs.Answer(Sub() ed.cmdSaveLieg.PerformClick())
            ed.txtWirEinheit.Text = "Dann"
            Assert.Empty(Dialogs.Answer(Sub() ed.cmdSaveLieg.PerformClick()).Texts)
        End Using
        Assert.Equal("Dann", Column("SELECT Wirtschaftskoerper FROM T_LIEGENSCHAFT WHERE LIEGID = @p0", "270002"))
    End Sub

    ''' <summary>
    ''' With the street left empty, validation stops the save before anything is written.
    ''' </summary>
    <Fact>
    Public Sub Create_EmptyStreet_ShowsInputErrorAndWritesNothing()
        Using window As New Form()
            Dim ed = OpenNewEditor(TestHost.ShowPlugIn(Of LIGMan)(window))
            ed.txtLIEGID.Text = "270003"
            ed.txtStrasse.Text = ""
            Dim d = Dialogs.Answer(Sub() ed.cmdSaveLieg.PerformClick())
            Assert.Equal({"Im Formular wurden noch Eingabefehler oder Fehlende Eingaben gefunden!"}, d.Texts)
        End Using
        ' The count is zero, so no row was inserted under the entered ID.
        Assert.Equal(0, CInt(TestHost.Scalar("SELECT count(*) FROM T_LIEGENSCHAFT WHERE LIEGID = '270003'")))
    End Sub

    ''' <summary>
    ''' Creating under an ID that already exists must be refused with a message.
    ''' </summary>
    <Fact>
    Public Sub Create_ExistingId_IsRefused()
        AddProperty("270004", "Schon da")
        Using window As New Form()
            Dim ed = OpenNewEditor(TestHost.ShowPlugIn(Of LIGMan)(window))
            ed.txtLIEGID.Text = "270004"
            ed.txtWirEinheit.Text = "Doppelt"
            ed.txtStrasse.Text = "Gasse" : ed.txtHausNr.Text = "2" : ed.txtOrt.Text = "Wels"
            Dim d = Dialogs.Answer(Sub() ed.cmdSaveLieg.PerformClick())
            Assert.Equal({"LiegID bereits vorhanden."}, d.Texts)
        End Using
        ' string_agg joins every row with this ID. A single "Schon da" proves both that no second
        ' row was inserted and that the existing one was not overwritten.
        Assert.Equal("Schon da", Column("SELECT string_agg(Wirtschaftskoerper, ',') FROM T_LIEGENSCHAFT WHERE LIEGID = @p0", "270004"))
    End Sub

    <Fact>
    Public Sub Aufgelassen_Save_OffersToCloseTheObjects()
        AddProperty("270005", "Altbau")
        AddProperty("270006", "Altbau 2")
        TestHost.Exec("INSERT INTO T_OBJEKT (LIEGID, OBJID, BEZ, EIGENTUEMER) VALUES ('270005', '01', 'Haus', 'Land'), ('270006', '01', 'Haus', 'Land')")
        ' Each answer uses its own property (Yes on 270005, No on 270006), so the two runs do not
        ' see each other's changes.
        For Each answer In {DialogResult.Yes, DialogResult.No}
            Dim liegId = If(answer = DialogResult.Yes, "270005", "270006")
            Using window As New Form()
                Dim ed = OpenEditor(TestHost.ShowPlugIn(Of LIGMan)(window), liegId)
                ' OnClick is protected, so it is invoked through reflection. It raises the same
                ' Click handling as a user's click, which here sets the ownership combo to
                ' AUFGELASSEN.
                Invoke(ed.chkAufgelassen, "OnClick", EventArgs.Empty)   ' a click on "Aufgelassen"
                Assert.Equal("AUFGELASSEN", ed.cmbEigVerhaeltnisse.Text)
                ' The chosen answer is passed twice, for the dialogs the save shows. The first
                ' dialog's text must be the question about the objects.
                Dim d = Dialogs.Answer(Sub() ed.cmdSaveLieg.PerformClick(), answer, answer)
                Assert.Equal("Wollen Sie die Objekte auf AUFGELASSEN setzen?", d.Texts(0))
            End Using
            Assert.Equal("AUFGELASSEN", Column("SELECT Eigentuemer FROM T_LIEGENSCHAFT WHERE LIEGID = @p0", liegId))
            ' Whatever the answer, the property itself gets owner AUFGELASSEN and today's date in
            ' Aufgelassen.
            Assert.Equal(Date.Today, CDate(TestHost.Scalar("SELECT Aufgelassen FROM T_LIEGENSCHAFT WHERE LIEGID = @p0", liegId)).Date)
            ' Only a Yes carries AUFGELASSEN over to the objects. After No, the object keeps its
            ' owner 'Land'.
            Assert.Equal(If(answer = DialogResult.Yes, "AUFGELASSEN", "Land"), Column("SELECT Eigentuemer FROM T_OBJEKT WHERE LIEGID = @p0", liegId))
        Next
    End Sub

    <Fact>
    Public Sub ClearedFollowUpDate_RemovesTheReminder()
        AddProperty("270007", "Lager")
        ' The reminder exists in both places a save writes it: the property row and T_PM_TERMIN.
        TestHost.Exec("UPDATE T_LIEGENSCHAFT SET datum_erinnerung = '202703010000' WHERE LIEGID = '270007'")
        TestHost.Exec("INSERT INTO T_PM_TERMIN (MODUL, SCHLUESSEL, REFERENZ, DATUM) VALUES ('Liegenschaftsmanagement', 'WiederDat', '270007', '20270301000000')")
        Using window As New Form()
            Dim ed = OpenEditor(TestHost.ShowPlugIn(Of LIGMan)(window), "270007")
            ' The stored 202703010000 is shown as 01.03.2027.
            Assert.Equal("01.03.2027", ed.txtDatWiedervorlage.Text)
            ' Pressing Delete in the date field clears the follow-up date; the handler is called
            ' directly with Keys.Delete.
            Invoke(ed, "txtDatWiedervorlage_KeyDown", ed.txtDatWiedervorlage, New KeyEventArgs(Keys.Delete))
            Dialogs.Answer(Sub() ed.cmdSaveLieg.PerformClick())
        End Using
        ' Column gives "" for both NULL and an empty string, so either way of clearing passes.
        Assert.Equal("", Column("SELECT datum_erinnerung FROM T_LIEGENSCHAFT WHERE LIEGID = @p0", "270007"))
        ' Clearing the date must also delete the matching reminder row, not just leave it behind.
        Assert.Equal(0, CInt(TestHost.Scalar("SELECT count(*) FROM T_PM_TERMIN WHERE REFERENZ = '270007'")))
    End Sub

    <Fact>
    Public Sub Load_ShowsObjectsPersonsSecondaryAddressesAndParcels()
        AddProperty("270008", "Schule")
        ' MANAGEMENT_INT holds person numbers each ending in ';'. The editor resolves them to the
        ' IDENT names in T_FMS_PERSON.
        TestHost.Exec("INSERT INTO T_OBJEKT (LIEGID, OBJID, BEZ, STRASSE, HAUSNR, MANAGEMENT_INT) VALUES ('270008', '01', 'Haupthaus', 'Weg', '3', 'P2701;P2702;')")
        TestHost.Exec("INSERT INTO T_OBJEKT_ADR (LIEGID, OBJID, STRASSE, HAUSNR, BEZEICHNUNG) VALUES ('270008', '01', 'Nebenweg', '5', 'Hintereingang')")
        TestHost.Exec("INSERT INTO T_FMS_PERSON (PNR, IDENT) VALUES ('P2701', 'Huber Anna'), ('P2702', 'Maier Max')")
        TestHost.Exec("INSERT INTO T_LIEG_ZUW_GRST_MANUELL (LIEGID, KGNR, GSTNR, EZNR, SUMFLAECHE) VALUES ('270008', '45001', '12/3', '77', 1234.6)")
        Using window As New Form()
            Dim ed = OpenEditor(TestHost.ShowPlugIn(Of LIGMan)(window), "270008")
            Dim persons = Member(Of ListView)(ed, "lstObjMan").Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "Objektmanagement Intern")
            ' The names are joined with ", ". They are sorted before comparing, so their order in
            ' the list does not matter.
            Assert.Equal({"Huber Anna", "Maier Max"}, persons.SubItems(1).Text.Split({", "}, StringSplitOptions.None).OrderBy(Function(s) s))
            Dim nAdr = Member(Of ListView)(ed, "lstNAdr").Items(0)
            ' A secondary-address row holds the object name, the object's own address and the
            ' secondary address with its label. The two spaces in "Nebenweg  5" are expected
            ' exactly as produced.
            Assert.Equal({"Haupthaus", "Weg 3", "Nebenweg  5 / Hintereingang"}, nAdr.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))
            ' Each parcel number is followed by "; ", including the last.
            Assert.Equal("12/3; ", ed.txtGrundStNr.Text)
            ' The manual parcel's 1234.6 m² is rounded to 1235. Format with "N0" gives the current
            ' culture's thousands separator, matching the editor's output.
            Assert.Equal(Format(1235, "N0") & " m²", ed.txtGrundStFlaecheltGrundbuch.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Load_ListsAParcelNumberThatEndsAnEarlierOne()
        AddProperty("270011", "Zwei Parzellen")
        ' "12" is the tail of "112", and the two rows sit in EZ 112 and EZ 12. Both numbers must
        ' still be listed.
        TestHost.Exec("INSERT INTO T_LIEG_ZUW_GRST (LIEGID, KGNR, EZNR, GSTNR) VALUES ('270011', '45001', '112', '112'), ('270011', '45001', '12', '12')")
        Using window As New Form()
            Dim ed = OpenEditor(TestHost.ShowPlugIn(Of LIGMan)(window), "270011")
            ' Both numbers appear in insertion order, each followed by "; ", in the parcel field
            ' and in the EZ field alike.
            Assert.Equal("112; 12; ", ed.txtGrundStNr.Text)
            Assert.Equal("112; 12; ", ed.txtEinlagezahl.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NoWriteRight_HidesSaveAndCancelOnlyCloses()
        AddProperty("270009", "Nur lesen")
        ' With this policy for the module, the editor is expected to hide save and finalize. The
        ' Finally block removes it so later tests get the default rights.
        LROOESecurityProvider.Policies("Liegenschaftsmanagement") = New LROOESecurityPolicy(True, False, 200)
        Try
            Using window As New Form()
                Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
                Dim ed = OpenEditor(lig, "270009")
                Assert.False(ed.cmdSaveLieg.Visible)
                Assert.False(ed.cmdFinalizeLieg.Visible)
                ' Without a save button, cancel is labelled "Schließen" and only closes.
                Assert.Equal("Schließen", ed.cmdCancelLieg.Text)
                ed.cmdCancelLieg.PerformClick()
                ' Closing removes the editor from LIGMan's panel.
                Assert.Empty(lig.panMain.Controls.OfType(Of LiegBearbeitung)())
            End Using
        Finally
            LROOESecurityProvider.Policies.Remove("Liegenschaftsmanagement")
        End Try
    End Sub

    <Fact>
    Public Sub Finalize_SavesAndClosesCancelDiscards()
        AddProperty("270010", "Werkhof")
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            Dim ed = OpenEditor(lig, "270010")
            ed.txtWirEinheit.Text = "Werkhof Nord"
            ' Finalize saves and closes the editor in one step.
            Dialogs.Answer(Sub() ed.cmdFinalizeLieg.PerformClick())
            Assert.Empty(lig.panMain.Controls.OfType(Of LiegBearbeitung)())
            ' Reopening shows that a closed editor can be opened again for the same property.
            ed = OpenEditor(lig, "270010")
            ed.txtWirEinheit.Text = "Verworfen"
            ed.cmdCancelLieg.PerformClick()
            Assert.Empty(lig.panMain.Controls.OfType(Of LiegBearbeitung)())
        End Using
        ' The database holds the finalized name, not "Verworfen", so cancel discarded its change.
        Assert.Equal("Werkhof Nord", Column("SELECT Wirtschaftskoerper FROM T_LIEGENSCHAFT WHERE LIEGID = @p0", "270010"))
    End Sub

#End Region

#Region "Grundbuchauszug"

    <Fact>
    Public Sub Grundbuchauszug_ShowsReportOfChosenEZ()
        AddProperty("280001", "Gericht")
        ' EZ 88 has two parcels and EZ 89 has one, so the report for 88 must leave out parcel 2.
        TestHost.Exec("INSERT INTO T_LIEG_ZUW_GRST (LIEGID, KGNR, EZNR, GSTNR) VALUES ('280001', '45001', '88', '1/1'), ('280001', '45001', '88', '1/2'), ('280001', '45001', '89', '2')")
        Dim ezList As String() = Nothing
        Dim tables As New Dictionary(Of String, DataTable)
        Using window As New Form()
            Dim ed = OpenEditor(TestHost.ShowPlugIn(Of LIGMan)(window), "280001")
            ' Dialogs.Handle runs the link click and passes the form it shows to the function,
            ' which drives that form and returns its result.
            Dialogs.Handle(Sub() Invoke(ed, "lnkGBA_LinkClicked", ed.lnkGBA, New LinkLabelLinkClickedEventArgs(Nothing)),
                Function(f)
                    Dim gba = DirectCast(f, FGBA)
                    ' The EZ choices are collected sorted, so the comparison does not depend on
                    ' the combo's order.
                    ezList = gba.cmbEZ.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("EZNR"))).OrderBy(Function(s) s).ToArray()
                    gba.cmbEZ.SelectedValue = "88"
                    gba.cmdShow.PerformClick()
                    ' The report's data sources are captured by name after Show, before the dialog
                    ' is closed.
                    For Each src In gba.repView.LocalReport.DataSources
                        tables(src.Name) = DirectCast(src.Value, DataTable)
                    Next
                    Return DialogResult.Cancel
                End Function)
        End Using
        ' Each EZ appears once, although EZ 88 has two parcels.
        Assert.Equal({"88", "89"}, ezList)
        Assert.Equal("Gericht", CStr(tables("Liegenschaft").Rows(0)("WIRTSCHAFTSKOERPER")))
        ' Only the parcels of the chosen EZ 88 reach the Grundstuecke data source.
        Assert.Equal({"1/1", "1/2"}, tables("Grundstuecke").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("GSTNR"))).OrderBy(Function(s) s))
    End Sub

    <Fact>
    Public Sub Grundbuchauszug_WithoutTemplate_SaysSo()
        AddProperty("280002", "Ohne Vorlage")
        Dim reports = PlugInLib.PlugInManager.ReportsPath
        ' The reports path points to a folder the test never creates, so no template can be found.
        ' The original path is restored in Finally.
        PlugInLib.PlugInManager.ReportsPath = Path.Combine(Path.GetTempPath(), "liegb-keine-vorlagen")
        Try
            Using window As New Form()
                Dim ed = OpenEditor(TestHost.ShowPlugIn(Of LIGMan)(window), "280002")
                ' The missing template is reported in a dialog, answered with OK.
                Dim d = Dialogs.Answer(Sub() Invoke(ed, "lnkGBA_LinkClicked", ed.lnkGBA, New LinkLabelLinkClickedEventArgs(Nothing)), DialogResult.OK)
                Assert.Contains("Keine Grundbuchsauszugvorlage gefunden!", d.Texts)
            End Using
        Finally
            PlugInLib.PlugInManager.ReportsPath = reports
        End Try
    End Sub

#End Region

    <Fact>
    Public Sub Documents_ShowsCategoryAndRecountsAfterDialog()
        AddProperty("290001", "Bad")
        ' Category 29 has two words. Only Mietvertrag gets a document, through the T_DOC_EXT row.
        TestHost.Exec("INSERT INTO T_DOC_CAT (CategoryId, Category, Sortierung) VALUES (29, 'Verträge', 1)")
        TestHost.Exec("INSERT INTO T_DOC_WORDTOCAT (CategoryId, WID, Word, Sortierung) VALUES (29, 1, 'Mietvertrag', 1), (29, 2, 'Kaufvertrag', 2)")
        TestHost.Exec("INSERT INTO ixDoc (ID, RKV, RKVID, Name, Path, Ext) VALUES (29001, 'RKV', '290001', 'mv', 'nirgends', 'pdf')")
        TestHost.Exec("INSERT INTO T_DOC_EXT (CategoryId, WID, RKV_ID, DocId, Bezeichnung) VALUES (29, 1, '290001', 29001, 'Mietvertrag 2020')")
        Using window As New Form()
            Dim ed = OpenEditor(TestHost.ShowPlugIn(Of LIGMan)(window), "290001")
            Dim lstDocs = Member(Of ListView)(ed, "lstDocs")
            Assert.False(lstDocs.Items.ContainsKey("29-Kaufvertrag"))   ' "Nicht verwendete Kategorien ausblenden"
            ' List keys are "category-word". The subitems are the word and the number of documents
            ' linked to it.
            Assert.Equal({"Mietvertrag", "1"}, Texts(lstDocs, "29-Mietvertrag"))
            lstDocs.Items("29-Mietvertrag").Selected = True
            Dim shown = 0
            ' Double-clicking the selected word opens a dialog whose single grid lists that word's
            ' documents.
            Dialogs.Handle(Sub() Invoke(ed, "lstDocs_DoubleClick", lstDocs, EventArgs.Empty),
                Function(f)
                    Dim dg = f.Controls.OfType(Of DataGridView)().Single()
                    shown = dg.Rows.Count
                    ' Clicking the colDel cell of row 0 removes the only link while the dialog is
                    ' open.
                    Invoke(dg, "OnCellContentClick", New DataGridViewCellEventArgs(dg.Columns("colDel").Index, 0))   ' "Entfernen"
                    Return DialogResult.Cancel
                End Function)
            Assert.Equal(1, shown)
            ' After the dialog closes the list is recounted. With its count now 0, Mietvertrag is
            ' hidden while unused categories are hidden.
            Assert.False(lstDocs.Items.ContainsKey("29-Mietvertrag"))
            ' Unchecking the hide option shows every word of the category, each with a count of 0.
            ed.cb_dok_ausblenden.Checked = False
            Assert.Equal({"Mietvertrag", "0"}, Texts(lstDocs, "29-Mietvertrag"))
            Assert.Equal({"Kaufvertrag", "0"}, Texts(lstDocs, "29-Kaufvertrag"))
        End Using
        ' The removal deleted the link row from the database, not just from the list.
        Assert.Equal(0, CInt(TestHost.Scalar("SELECT count(*) FROM T_DOC_EXT WHERE RKV_ID = '290001'")))
    End Sub

#Region "Open a plan"

    <Fact>
    Public Sub Plan_ListsArchiveAndOpensDwf()
        AddProperty("300001", "Museum")
        ' A GUID makes a fresh FMS tree per run, so no earlier run's files can interfere.
        Dim root = Path.Combine(Path.GetTempPath(), "liegb-fms-" & Guid.NewGuid().ToString("N"))
        ' The editor looks for a folder named after the ID and the name, with PLANARCHIV inside
        ' it; Bestand and Scans are subfolders of that archive.
        Dim archive = Path.Combine(root, "300001_Museum", "PLANARCHIV")
        Directory.CreateDirectory(Path.Combine(archive, "Bestand"))
        Directory.CreateDirectory(Path.Combine(archive, "Scans"))
        File.WriteAllText(Path.Combine(archive, "Bestand", "EG.dwf"), "dwf")
        File.WriteAllText(Path.Combine(archive, "Scans", "Altplan.tif"), "tif")
        Dim fmsTree = PlugInLib.PlugInManager.FmsTreePath
        PlugInLib.PlugInManager.FmsTreePath = root
        Try
            Using window As New Form()
                Dim ed = OpenEditor(TestHost.ShowPlugIn(Of LIGMan)(window), "300001")
                Dim lst = Member(Of ListView)(ed, "lstPlanDir")
                ' Items are keyed by the file name without its extension. Files under Bestand are
                ' grouped under "Bestandspläne".
                Assert.Equal("Bestandspläne", lst.Items("EG").Group.Header)
                lst.Items("EG").Selected = True
                ' Opening a DWF shows no dialog and hands the file's full path to the session's
                ' drawing manager.
                Assert.Empty(Dialogs.Answer(Sub() Invoke(ed, "lstPlanDir_DoubleClick", lst, EventArgs.Empty)).Texts)
                Assert.Equal(Path.Combine(archive, "Bestand", "EG.dwf"), TestHost.Session.Manager.OpenedDrawing)
                ' The open also stores 1 under this session key.
                Assert.Equal(1, SessionService.Get("Liegenschaftsmanagement", "RKVView_ViewerDoc_Foreground"))

                lst.Items("EG").Selected = False
                lst.Items("Altplan").Selected = True
                ' A TIF is neither DWF nor PDF, so the context-menu open refuses it with a
                ' message.
                Dim d = Dialogs.Answer(Sub() Invoke(ed, "cmnOpenPlan_Click", lst, EventArgs.Empty))
                Assert.Equal({"Kein Plan vorhanden oder der Plan ist nicht im DWF/PDF Format abgelegt!"}, d.Texts)
            End Using
        Finally
            PlugInLib.PlugInManager.FmsTreePath = fmsTree
            ' The tree path is restored and the temporary tree deleted even if an assertion fails.
            Directory.Delete(root, True)
        End Try
    End Sub

    ''' <summary>
    ''' No folder for this property exists under the FMS tree. The editor shows the error text in
    ''' its label and hides the plan list.
    ''' </summary>
    <Fact>
    Public Sub Plan_WithoutFolderInFmsTree_SaysPathNotFound()
        AddProperty("300002", "Ohne Ordner")
        Using window As New Form()
            Dim ed = OpenEditor(TestHost.ShowPlugIn(Of LIGMan)(window), "300002")
            Assert.Equal("Stammpfad für das Laden des Planverzeichnis konnte nicht gefunden werden.", ed.lbFehlerPlan.Text)
            Assert.False(Member(Of ListView)(ed, "lstPlanDir").Visible)
        End Using
    End Sub

#End Region

    <Fact>
    Public Sub FMAreas_ListsWindowsAndAreas()
        AddProperty("310001", "Amt")
        ' Two items with GEWERK_ID 20 are 100 by 150 each, and one item with GEWERK_ID 61 carries
        ' a FLAECHE written with a decimal comma.
        TestHost.Exec("INSERT INTO T_ITEMS_AREA (RKV_ID, GEWERK_ID, ATTRIBUTES) VALUES ('310001-01', 20, 'BREITE:100\nHOEHE:150\n'), ('310001-01', 20, 'BREITE:100\nHOEHE:150\n'), ('310001-01', 61, 'FLAECHE:120,5\n')")
        Using window As New Form()
            Dim ed = OpenEditor(TestHost.ShowPlugIn(Of LIGMan)(window), "310001")
            Invoke(ed, "lnklblFMAreas_LinkClicked", ed.lnklblFMAreas, New LinkLabelLinkClickedEventArgs(Nothing))
            Dim lst = Member(Of ListView)(ed, "lstFMAreas")
            ' Two windows give the count "2". 100 × 150 read as centimetres is 1.5 m² each, 3 m²
            ' in all, shown with two decimals.
            Assert.Equal({"2", Format(3, "N2") & " m²"}, Texts(lst, "lviFenster"))
            ' The comma value 120,5 becomes 120.5 and is shown as the BGF area.
            Assert.Equal(Format(120.5, "N2") & " m²", lst.Items("lviBGF").Text)
            ' With no item for it, NGF shows 0.
            Assert.Equal(Format(0, "N2") & " m²", lst.Items("lviNGF").Text)
            Assert.Equal("Noch keine Angaben!", lst.Items("lviMitInt").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ContactPerson_IsPickedAndStored()
        ' The person's PNR is what gets stored; IDENT is what the editor displays.
        AddProperty("320001", "Halle")
        TestHost.Exec("INSERT INTO T_FMS_PERSON (PNR, IDENT, VNAM, FNAM) VALUES ('P3201', 'Berger Eva', 'Eva', 'Berger')")
        Using window As New Form()
            Dim ed = OpenEditor(TestHost.ShowPlugIn(Of LIGMan)(window), "320001")
            Dialogs.Handle(Sub() ed.cmdKontaktLiegenschaft.PerformClick(),
                Function(f)
                    Dim dg = f.Controls.OfType(Of DataGridView)().Single()
                    ' Ticking the Auswahl cell marks the person. The picker's OK button is then
                    ' clicked from inside the handler.
                    dg.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("PNR").Value) = "P3201").Cells("Auswahl").Value = True
                    DirectCast(f.Controls.Find("cmdOK", True)(0), Button).PerformClick()
                    ' None is returned, leaving the dialog's result to the OK button's click.
                    Return DialogResult.None
                End Function)
            Assert.Equal("Berger Eva", ed.tbKontaktLiegenschaft.Text)
            Dialogs.Answer(Sub() ed.cmdSaveLieg.PerformClick())
        End Using
        ' The chosen person is stored as the PNR followed by ';', the same form as the object's
        ' management list.
        Assert.Equal("P3201;", Column("SELECT kontaktLiegenschaft FROM T_LIEGENSCHAFT WHERE LIEGID = @p0", "320001"))
    End Sub

#Region "Address register"

    ''' <summary>Runs the action with the customer and address-register settings of the address list.</summary>
    Private Shared Sub WithAddressSettings(table As String, action As Action)
        ' The customer and table-name settings switch on the address-register button. The Finally
        ' block blanks both and removes the AdresslisteSehen policy that an action may have added.
        PropertyService.Set("RKVView.Costumer", "ZALSAVEX")
        PropertyService.Set("ELDATIAView.Liegenschaftsmanagement.AddressListTableName", table)
        Try
            action()
        Finally
            PropertyService.Set("RKVView.Costumer", "")
            PropertyService.Set("ELDATIAView.Liegenschaftsmanagement.AddressListTableName", "")
            LROOESecurityProvider.Policies.Remove("AdresslisteSehen")
        End Try
    End Sub

    <Fact>
    Public Sub AddressList_AssignFillsTheAddress()
        AddProperty("330001", "Rathaus")
        ' The register row's ID is shown as "SKZ / HAUSNUMMER", here "815 / 27".
        TestHost.Exec("INSERT INTO t_adressliste (OKZ, ORTNAM, PLZ, SKZ, STRASSE, HAUSNUMMER, RW_ADRESSE, HW_ADRESSE) VALUES ('1', 'Steyr', '4400', '815', 'Stadtplatz', '27', 1500.5, 2500.25)")
        WithAddressSettings("t_adressliste",
            Sub()
                Using window As New Form()
                    Dim ed = OpenEditor(TestHost.ShowPlugIn(Of LIGMan)(window), "330001")
                    Dim btn = Member(Of Button)(ed, "AdressenlisteBtn")
                    Assert.True(btn.Visible)
                    Dialogs.Handle(Sub() btn.PerformClick(),
                        Function(f)
                            Dim list = DirectCast(f, FAdresslist)
                            Dim row = list.dgAdressenliste.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("ID").Value) = "815 / 27")
                            ' Clicking the "zuweisen" cell of that row copies the address into the
                            ' editor.
                            Invoke(list, "dgAdressenliste_CellContentClick", list.dgAdressenliste, New DataGridViewCellEventArgs(list.dgAdressenliste.Columns("zuweisen").Index, row.Index))
                            Return DialogResult.Cancel
                        End Function)
                    ' The coordinates are compared with Double.ToString in the current culture, as
                    ' the text boxes show them.
                    Assert.Equal({"Steyr", "4400", "Stadtplatz", "27", "815 / 27", 1500.5.ToString(), 2500.25.ToString()},
                                 {ed.txtOrt.Text, ed.txtPLZ.Text, ed.txtStrasse.Text, ed.txtHausNr.Text, ed.txtAD_ID.Text, ed.txtx_Koord.Text, ed.txty_Koord.Text})
                    Dialogs.Answer(Sub() ed.cmdSaveLieg.PerformClick())
                End Using
            End Sub)
        ' Street and address ID are joined in one query to check that both were saved.
        Assert.Equal("Stadtplatz|815 / 27", Column("SELECT Strasse + '|' + AdressID FROM T_LIEGENSCHAFT WHERE LIEGID = @p0", "330001"))
    End Sub

    <Fact>
    Public Sub AddressList_MissingTableOrTooLowRight()
        AddProperty("330002", "Ohne Register")
        WithAddressSettings("t_gibt_es_nicht",
            Sub()
                Using window As New Form()
                    Dim ed = OpenEditor(TestHost.ShowPlugIn(Of LIGMan)(window), "330002")
                    ' The configured table does not exist, and clicking the button reports this by
                    ' name.
                    Dim d = Dialogs.Answer(Sub() Member(Of Button)(ed, "AdressenlisteBtn").PerformClick())
                    Assert.Contains("Die Tabelle t_gibt_es_nicht existiert nicht", d.Texts)
                End Using
                ' With this policy for AdresslisteSehen in place, the button is expected to be
                ' hidden. WithAddressSettings removes the policy again.
                LROOESecurityProvider.Policies("AdresslisteSehen") = New LROOESecurityPolicy(True, True, 600)
                Using window As New Form()
                    Dim ed = OpenEditor(TestHost.ShowPlugIn(Of LIGMan)(window), "330002")
                    Assert.False(Member(Of Button)(ed, "AdressenlisteBtn").Visible)
                End Using
            End Sub)
    End Sub

#End Region

    <Fact>
    Public Sub JumpToObjektmanagement_SelectsTheProperty()
        AddProperty("340001", "Kaserne")
        TestHost.Exec("INSERT INTO T_OBJEKT (LIEGID, OBJID, BEZ, EIGENTUEMER) VALUES ('340001', '01', 'Block A', 'Land')")
        Dim requested As New List(Of String)
        ' The handler records every plug-in name a switch asks for. Because the switcher is
        ' reached through PlugInManager, the handler is removed in Finally so it does not outlive
        ' the test.
        Dim onSwitch As PlugInLib.PluginSwitcher.SwitchRequestedEventHandler = Sub(name) requested.Add(name)
        AddHandler PlugInLib.PlugInManager.PluginSwitch.SwitchRequested, onSwitch
        Try
            Using ligWindow As New Form(), objWindow As New Form()
                ' OBJMan is shown before the jump, so there is a plug-in whose grid can receive
                ' the selection.
                Dim objMan = TestHost.ShowPlugIn(Of OBJMan)(objWindow)
                Dim ed = OpenEditor(TestHost.ShowPlugIn(Of LIGMan)(ligWindow), "340001")
                Member(Of Button)(ed, "btnToObjektmanagement").PerformClick()
                Assert.Equal({"Objektmanagement"}, requested)
                ' After the switch request, OBJMan's grid has exactly the row of property 340001
                ' selected.
                Assert.Equal({"340001"}, objMan.dgLIGObj.SelectedRows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("colLigID").Value)))
            End Using
        Finally
            RemoveHandler PlugInLib.PlugInManager.PluginSwitch.SwitchRequested, onSwitch
        End Try
    End Sub

End Class
