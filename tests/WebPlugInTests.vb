Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports GarlaRen
Imports TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects
Imports WebPlugInLib.RkvDesktopBridge

''' <summary>LiegMgmt for the web client, the host entry points, LIGManService and the input parsers on their fields.</summary>
Public Class WebPlugInTests

    ''' <summary>
    ''' Joins the texts of the dialogs the action opened, in the order they were answered, with "|".
    ''' Each dialog gets the next result, and Cancel once the results run out. Two message boxes "A"
    ''' and "B" give "A|B"; an action that opens no dialog gives "".
    ''' </summary>
    Private Shared Function Texts(action As Action, ParamArray results() As DialogResult) As String
        Return String.Join("|", Dialogs.Answer(action, results).Texts)
    End Function

    ''' <summary>
    ''' Raises only the grid's CellContentClick, through reflection. Unlike Ui.ClickCell, it neither
    ''' makes the cell current nor pumps messages. It also takes the row before the column.
    ''' </summary>
    Private Shared Sub ClickCell(grid As DataGridView, row As Integer, column As String)
        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(grid, {New DataGridViewCellEventArgs(grid.Columns(column).Index, row)})
    End Sub

    ''' <summary>
    ''' Walks the tree depth first: each child comes before its own descendants, and the control
    ''' itself is not included. The walk is lazy, so each enumeration walks the current controls
    ''' again.
    ''' </summary>
    Private Shared Function Descendants(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Descendants(x)))
    End Function

    ''' <summary>
    ''' The test database is created once per run and shared by all tests, so rows stay between
    ''' tests. Each test therefore adds properties under ids of its own.
    ''' </summary>
    Private Shared Sub AddProperty(liegId As String, name As String)
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT (LIEGID, Wirtschaftskoerper, Eigentuemer, Objekttyp, Strasse, Hausnr, PLZ, Ort) VALUES (@p0, @p1, 'Land', 'Amt', 'Hauptstraße', '1', '4020', 'Linz')", liegId, name)
    End Sub

    ''' <summary>LiegMgmt as the host makes it; the web client asks it for the dialog with the property's id (the host's "Dialog öffnen").</summary>
    Private Shared Function AskDialog(web As LiegMgmt, window As Form, dialogName As String, liegId As String, work As Action(Of Form)) As ModuleDialogEventArgs
        ' The web client finds the property through the "liegId" entry of the event's data.
        Dim e As New ModuleDialogEventArgs(dialogName)
        e.Data("liegId") = liegId
        ' The handler runs inside a Dialogs timer tick, so an exception there would not come out
        ' of Handle. It is kept here and thrown once Handle returns.
        Dim failure As Exception = Nothing
        ' OnShowModuleDialog opens the dialog modally. The single handler gets the first dialog,
        ' and any further dialog is closed with Cancel.
        Dialogs.Handle(Sub() web.OnShowModuleDialog(window, e),
                       Function(f)
                           Try
                               work(f)
                           Catch ex As Exception
                               failure = ex
                           End Try
                           ' Cancel closes the modal form only after the work has read it, so
                           ' OnShowModuleDialog returns.
                           Return DialogResult.Cancel
                       End Function)
        ' Wraps the failure with the dialog's name, so the test report shows which of several
        ' dialogs failed; the original is the inner exception.
        If failure IsNot Nothing Then Throw New Exception("in " & dialogName, failure)
        ' The event args go back to the caller, which reads ShouldReload as the web client left
        ' it.
        Return e
    End Function

    <Fact>
    Public Sub ModuleDialogs_AllFourOpen()
        AddProperty("540001", "Schule Nord")
        TestHost.Exec("INSERT INTO T_LIEG_ZUW_GRST (LIEGID, KGNR, EZNR, GSTNR) VALUES ('540001', '54001', '7', '12')")
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT_BEZUGSGROESSEN_BEREICH (Bereich) VALUES ('Web')")
        ' max(ID) picks the area row just inserted, whose id the test cannot know beforehand. The
        ' next statement does the same with max(Autoid).
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT_BEZUGSGROESSEN (Bezugsgroesse, BerID) SELECT 'Schüler', max(ID) FROM T_LIEGENSCHAFT_BEZUGSGROESSEN_BEREICH")
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT_BEZUGSGROESSEN_EINGABE (Eingabewert, BezugsRefID, LIEGID, OBJID, DateFrom) SELECT '350', max(Autoid), '540001', '000', '2020-01-01' FROM T_LIEGENSCHAFT_BEZUGSGROESSEN")
        Using window As New Form()
            ' Created as the host does, in a window that is never shown; the module dialogs open
            ' from it.
            Dim web = DirectCast(TestHost.Session.CreatePlugIn(GetType(LiegMgmt), window, New MenuStrip()), LiegMgmt)
            Dim shown As New List(Of String)
            Dim e = AskDialog(web, window, "LiegenschaftsmanagementGrundstuecksdaten", "540001", Sub(f) shown.Add(f.GetType().Name))
            ' Only the assigned-parcels dialog leaves ShouldReload set, as the later assertion
            ' checks.
            Assert.False(e.ShouldReload)
            ' Reads the "Wert" column of the dialog's grid "dg". The one entry inserted above
            ' gives "350".
            AskDialog(web, window, "LiegenschaftsmanagementBezugsgroessen", "540001",
                      Sub(f) shown.Add(String.Join(",", DirectCast(f.Controls.Find("dg", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Wert").Value)))))
            AskDialog(web, window, "LiegenschaftsmanagementGrundBuchAuszug", "540001", Sub(f) shown.Add(f.GetType().Name & ":" & DirectCast(f, FGBA).cmbEZ.Items.Count))
            e = AskDialog(web, window, "LiegenschaftsmanagementZugewieseneGrundstuecke", "540001", Sub(f) shown.Add(f.GetType().Name & ":" & DirectCast(f, FGrstZuw).LiegId))
            Assert.True(e.ShouldReload)
            ' Each AskDialog returns only after its dialog closed, so the entries come in call
            ' order.
            Assert.Equal({"FEditLDB", "350", "FGBA:1", "FGrstZuw:540001"}, shown.ToArray())
        End Using
    End Sub

    ''' <summary>The newest file of My Documents (where the exports go) whose name starts with the report's name.</summary>
    Private Shared Function NewestExport(reportName As String, extension As String) As String
        ' Picks the file matching "<report>_*<extension>" with the latest write time, so files
        ' left by earlier exports do not get in the way. Gives Nothing when no file matches.
        Return New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)).GetFiles(reportName & "_*" & extension).
            OrderByDescending(Function(f) f.LastWriteTimeUtc).Select(Function(f) f.FullName).FirstOrDefault()
    End Function

    <Fact>
    Public Sub ReportRequest_ShowsReportsAndExportsWordAndExcel()
        AddProperty("540002", "Schule Süd")
        AddProperty("540003", "Schule West")
        Using window As New Form()
            Dim web = DirectCast(TestHost.Session.CreatePlugIn(GetType(LiegMgmt), window, New MenuStrip()), LiegMgmt)
            ' With no ids selected, Reports_Click only shows a message box, which is answered with
            ' Cancel.
            Assert.Equal("Bitte wählen Sie zuerst die Liegenschaften aus, über welche Sie Informationen erhalten wollen!", Texts(Sub() web.Reports_Click(window, New ShowReportEventArgs())))

            Dim e As New ShowReportEventArgs()
            e.SelectedIDs.AddRange({"540002", "540003"})
            web.Reports_Click(window, e)
            Dim report = Application.OpenForms.OfType(Of TORTERIO.BLL.LROOE.FReports)().Last()
            ' @ids holds the ids quoted and comma-separated; @idOhne holds them without quotes.
            Assert.Equal("'540002','540003'", report.SQLParameters("@ids"))
            Assert.Equal("540002,540003", report.SQLParameters("@idOhne"))
            Dim name = report.ReportControl.SelectedReport
            ' The Word export asks whether to open the report; No declines, and the file is then
            ' looked up in My Documents.
            Assert.Equal("Möchten Sie den Bericht öffnen?", Texts(Sub() DirectCast(report.Controls.Find("cmdWord", True)(0), Button).PerformClick(), DialogResult.No))
            Dim word = NewestExport(name, ".docx")
            Using doc = DocumentFormat.OpenXml.Packaging.WordprocessingDocument.Open(word, False)
                Assert.Contains("Schule West", doc.MainDocumentPart.Document.InnerText)
            End Using
            Texts(Sub() DirectCast(report.Controls.Find("cmdExcel", True)(0), Button).PerformClick(), DialogResult.No)
            Dim excel = NewestExport(name, ".xlsx")
            Using wb As New ClosedXML.Excel.XLWorkbook(excel)
                ' Finds the column whose first-row header reads LIEGID in any case. Skip(1) drops
                ' that header, leaving one value per exported property.
                Assert.Equal({"540002", "540003"}, wb.Worksheet("Liegenschaften").Column(wb.Worksheet("Liegenschaften").FirstRow().Cells().First(Function(c) c.GetString().ToUpperInvariant() = "LIEGID").Address.ColumnNumber).CellsUsed().Skip(1).Select(Function(c) c.GetString()).ToArray())
            End Using
            ' The exports and the report window are removed, so the next request's export and
            ' window are the ones found below.
            File.Delete(word)
            File.Delete(excel)
            report.Close()

            ' A later request exports only the properties it asks for.
            e = New ShowReportEventArgs()
            e.SelectedIDs.Add("540003")
            web.Reports_Click(window, e)
            ' Last() takes the report window just opened by the second request.
            report = Application.OpenForms.OfType(Of TORTERIO.BLL.LROOE.FReports)().Last()
            Texts(Sub() DirectCast(report.Controls.Find("cmdExcel", True)(0), Button).PerformClick(), DialogResult.No)
            excel = NewestExport(report.ReportControl.SelectedReport, ".xlsx")
            Using wb As New ClosedXML.Excel.XLWorkbook(excel)
                Assert.Equal({"540003"}, wb.Worksheet("Liegenschaften").Column(wb.Worksheet("Liegenschaften").FirstRow().Cells().First(Function(c) c.GetString().ToUpperInvariant() = "LIEGID").Address.ColumnNumber).CellsUsed().Skip(1).Select(Function(c) c.GetString()).ToArray())
            End Using
            File.Delete(excel)
            report.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ReportWindow_DateRangeForPlanChanges_DatenblattAndInventoryShares()
        AddProperty("540004", "Schule Ost")
        ' Five inventory rows of one room, spread over three departments.
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT_INVENTARISIERUNG (LIEGID, INVENTARNR, ABTEILUNG) VALUES ('540004-001-001', 'PC1', 'Bau'), ('540004-001-001', 'PC2', 'Bau'), ('540004-001-001', 'PC3', 'Bau'), ('540004-001-001', 'PC4', 'Recht'), ('540004-001-001', 'PC5', 'Kasse')")
        Using window As New Form()
            Dim web = DirectCast(TestHost.Session.CreatePlugIn(GetType(LiegMgmt), window, New MenuStrip()), LiegMgmt)
            Dim e As New ShowReportEventArgs()
            e.SelectedIDs.Add("540004")
            web.Reports_Click(window, e)
            Dim report = Application.OpenForms.OfType(Of TORTERIO.BLL.LROOE.FReports)().Last()
            Dim reports = DirectCast(report.Controls.Find("cmbReports", True)(0), ComboBox)
            ' The date fields show only for the plan-change report; choosing the data sheet hides
            ' them again.
            reports.SelectedItem = "CAD_Planänderungen"
            Assert.True(report.Controls.Find("dtVon", True)(0).Visible)
            reports.SelectedItem = "Liegenschaftsdatenblatt"
            Assert.False(report.Controls.Find("dtVon", True)(0).Visible)
            ' cmdShow fills the report viewer's data sources. They are looked up by name below.
            DirectCast(report.Controls.Find("cmdShow", True)(0), Button).PerformClick()
            Dim viewer = DirectCast(report.Controls.Find("ReportViewer", True)(0), Microsoft.Reporting.WinForms.ReportViewer)
            Dim grundinfo = DirectCast(viewer.LocalReport.DataSources.Single(Function(d) d.Name = "FM_LIEG_T_LIEG_Liegblatt1_Grundinfo").Value, DataTable)
            Assert.Equal("540004", CStr(grundinfo.Rows(0)("liegid")))
            Assert.True(grundinfo.Columns.Contains("logo0"))

            ' The five items of a room three departments share are split 2, 1 and the remaining 2.
            reports.SelectedItem = "PCInventar"
            DirectCast(report.Controls.Find("cmdShow", True)(0), Button).PerformClick()
            Dim inventory = DirectCast(viewer.LocalReport.DataSources.Single(Function(d) d.Name = "PCInventar").Value, DataTable)
            ' The rows are sorted, so the assertion does not depend on the order the data source
            ' returns them in.
            Assert.Equal({"Bau|540004-001-001|2", "Kasse|540004-001-001|2", "Recht|540004-001-001|1"},
                         inventory.Rows.Cast(Of DataRow)().Select(Function(r) r("Abtname") & "|" & r("RKV_ID") & "|" & r("Anzahl")).OrderBy(Function(x) x).ToArray())
            report.Close()
        End Using
    End Sub

    <Fact>
    Public Sub XMLDocChanged_RepublishesTheListedProperties()
        AddProperty("550001", "Bauhof Nord")
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            ' The published data is keyed "sender|id". It is held as a live dictionary, so the
            ' assertion below sees what XMLDocChanged adds.
            Dim published = lig.PlugInManager.Published("GarlaRen.DRARALIODataCollector")
            ' The entry is removed first, so the assertion proves XMLDocChanged publishes it
            ' again.
            published.Remove("LIGMan|550001")
            lig.XMLDocChanged(TestHost.Session.Document)
            Dim values = DirectCast(published("LIGMan|550001"), Dictionary(Of String, TORTERIO.PropertyValue))
            ' WIREinheit carries the value inserted into the Wirtschaftskoerper column.
            Assert.Equal("Bauhof Nord", values("WIREinheit").Value)
        End Using
    End Sub

    ''' <summary>Published data of an element: the sender's set under the element's key.</summary>
    Private Shared Function PublishedSet(sender As String, key As String) As Dictionary(Of String, TORTERIO.PropertyValue)
        Dim all = TORTERIO.PlugInLib.PlugInManager.Instance.Published("GarlaRen.DRARALIODataCollector")
        ' Gives Nothing instead of throwing when the key is absent, so tests can assert that an
        ' element published nothing.
        Return If(all.ContainsKey(sender & "|" & key), DirectCast(all(sender & "|" & key), Dictionary(Of String, TORTERIO.PropertyValue)), Nothing)
    End Function

    Private Shared Function Parcel(name As String, kg As String, gnr As String) As TORTERIOGBase
        ' The parcel is recognised by its theme "KG/GNR" and the theme fields KG and GNR, which
        ' must match an assigned parcel's KGNR and GSTNR.
        Dim el As New TORTERIOGBase With {.Name = name, .GewerkID = 206, .Node = New TORTERIO.XMLStructure.TORTERIOGraphNode With {.Theme = "KG/GNR"}}
        el.Node.ThemeFieldValColl("KG") = kg
        el.Node.ThemeFieldValColl("GNR") = gnr
        Return el
    End Function

    <Fact>
    Public Sub Service_PublishesPropertyObjectFloorAndParcelDataOfTheDrawing()
        AddProperty("560001", "Rathaus")
        TestHost.Exec("INSERT INTO T_OBJEKT (LIEGID, OBJID, BEZ) VALUES ('560001', '001', 'Trakt A')")
        ' The RKV_KEY matches the floor element's RKVId, which links the drawing element to the
        ' property, object and floor names.
        TestHost.Exec("INSERT INTO fmsProject (RKV_KEY, NAME) VALUES ('560001-001-E0', 'Erdgeschoss')")
        TestHost.Exec("INSERT INTO T_LIEG_ZUW_GRST (LIEGID, KGNR, EZNR, GSTNR) VALUES ('560001', '56001', '5', '77')")
        TestHost.Exec("INSERT INTO LDB_TBLGRUNDSTUECK (KGNR, GSTNR, EZNR, ANMERKUNG) VALUES ('56001', '77', '5', 'Eckgrund')")
        ' Two sections of the same parcel give two numbered section entries in the published set.
        TestHost.Exec("INSERT INTO LDB_TBLBENUETZABSCHN (KGNR, GSTNR, EZNR, ABSCHNNR, FLAECHE, HAUPTWIDMUNG) VALUES ('56001', '77', '5', '00001', 400, 'Bauland'), ('56001', '77', '5', '00002', 100, 'Grünland')")
        Dim doc = TestHost.Session.Document
        ' One floor element, parcel 77 (assigned to the property) and parcel 78 (assigned to
        ' none).
        Dim elements = {New TORTERIOGBase With {.RKVId = "560001-001-E0", .Name = "EG"}, Parcel("Parzelle 77", "56001", "77"), Parcel("Parzelle 78", "56001", "78")}
        Using window As New Form()
            Dim service = DirectCast(TestHost.Session.CreatePlugIn(GetType(LIGManService), window, New MenuStrip()), LIGManService)
            ' Creating the service registers its data provider under "LIGManData".
            Assert.IsType(Of Liegenschaftsmanagement.LIGDataProvider)(TORTERIO.PlugInLib.PlugInManager.Instance.ElementsDataProviders("LIGManData"))
            Try
                For Each el In elements
                    doc.GraphDoc.Add(el)
                Next
                ' Removed so that the final assertion proves XMLDocChanged publishes it again.
                TORTERIO.PlugInLib.PlugInManager.Instance.Published.Remove("Eigenschaftenfärbung")
                service.XMLDocChanged(doc)
            Finally
                ' The document belongs to the shared session, so the elements are removed again
                ' even when XMLDocChanged throws. Otherwise later tests would see them.
                For Each el In elements
                    doc.GraphDoc.GraphObjects.Remove(el)
                Next
            End Try
        End Using
        Dim floor = PublishedSet("LIGManData", "560001-001-E0")
        Assert.Equal({"Rathaus", "Trakt A", "Erdgeschoss"}, {"LIG_LiegName", "LIG_ObjName", "LIG_GesName"}.Select(Function(k) CStr(floor(k).Value)).ToArray())
        Dim grst = PublishedSet("LIGManDataGRST", "Parzelle 77")
        Assert.Equal("560001", CStr(grst("LIG_GRST_LIEGID").Value))
        Assert.Equal("Rathaus", CStr(grst("LIG_GRST_Wirtschaftskoerper").Value))
        ' Sorted because the test does not fix which section lands under which numbered key.
        Assert.Equal({"00001", "00002"}, {"LIG_GRST_Abschnitt1", "LIG_GRST_Abschnitt2"}.Select(Function(k) CStr(grst(k).Value)).OrderBy(Function(v) v).ToArray())
        Assert.Equal("Eckgrund", CStr(grst("LIG_GRST_Anmerkung1").Value))
        ' A parcel of the drawing that no property is assigned to publishes nothing.
        Assert.Null(PublishedSet("LIGManDataGRST", "Parzelle 78"))
        Assert.True(TORTERIO.PlugInLib.PlugInManager.Instance.Published.ContainsKey("Eigenschaftenfärbung"))
    End Sub

    ''' <summary>Leaves a field as a user does (its Validating runs); the error the editor then shows beside it, "" for none.</summary>
    Private Shared Function Validate(editor As Control, field As Control, value As String) As String
        ' Validating reads the field's text, so the value is set first.
        field.Text = value
        Dim e As New CancelEventArgs()
        GetType(Control).GetMethod("OnValidating", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(field, {e})
        Dim errors = DirectCast(editor.GetType().GetField("m_errPro", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(editor), ErrorProvider)
        ' A field with an error must also cancel the Validating, which keeps the focus on it; a
        ' field without one must not.
        Assert.Equal(errors.GetError(field) <> "", e.Cancel)
        Return errors.GetError(field)
    End Function

    <Fact>
    Public Sub Parsers_CheckTheFieldsOfNewPropertiesAndSales()
        AddProperty("570001", "Lager Süd")
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            ' The list's context menu "Neue Liegenschaft" (its ItemClicked handler).
            GetType(LIGMan).GetMethod("cmnuLieg_ItemClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lig, {lig.cmnuLieg, New ToolStripItemClickedEventArgs(lig.mnuAddLieg)})
            ' Single() requires exactly one property editor in the plug-in after the menu item
            ' ran.
            Dim editor = Descendants(lig).OfType(Of LiegBearbeitung)().Single()
            ' "57000" (five characters) is rejected while "570009" (six) is accepted.
            Assert.Equal("Keine Gültige Liegenschafts ID!", Validate(editor, editor.txtLIEGID, "57000"))
            Assert.Equal("", Validate(editor, editor.txtLIEGID, "570009"))
            Assert.Equal("Wert darf nicht leer sein!", Validate(editor, editor.txtStrasse, ""))
            Assert.Equal("", Validate(editor, editor.txtHausNr, "3a"))
        End Using
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            ' A fresh plug-in is used for the sale. The row is found by its id, and a content
            ' click on its sale column opens the sale view.
            ClickCell(lig.dgLIG, lig.dgLIG.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("colLigID").Value) = "570001").Index, "colAnVerkauf")
            ' The link starts a new sale, whose editor is then found among the plug-in's controls.
            ClickLink(lig.lnklblNewLiegAnVerkauf)
            Dim sale = Descendants(lig).OfType(Of LiegAnVerkauf)().Single()
            Assert.Equal("Wert darf nicht leer sein!", Validate(sale, sale.txtVertragsNr, ""))
            Assert.Equal("", Validate(sale, sale.txtVertragsNr, "V-2024-1"))
        End Using
    End Sub

End Class
