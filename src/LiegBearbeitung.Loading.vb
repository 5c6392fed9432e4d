' Loads and prepares the user control for editing a single property record (Liegenschaft). The
' constructor reads security policies and builds the designer layout. It hooks change tracking
' onto the text and combo boxes inside tpan1 and fills four location combos from existing table
' values. It then either proposes a new ID (Add mode) or loads the stored record and its
' documents. Security policies and resource entries then decide which buttons and controls stay
' visible, and table rows left with no visible control are collapsed. The Load handler applies
' customer-dependent visibility and resets selection and focus, while GetNewLiegId and
' IncrementLiegId derive the next ID from the highest stored one.
Imports TORTERIO.Common.Localization
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports TORTERIO.XMLStructure
Imports TORTERIO.ObjLib1
Imports TORTERIO.Common.UI
Imports TORTERIO.BLL
Imports TORTERIO.Parsers
Imports SecureStrings
Imports Secure.Interface
Imports TableEditor
Imports TORTERIO.References.CommonReferences
Partial Public Class LiegBearbeitung
    Inherits System.Windows.Forms.UserControl

#Region "Constructor"
    ''' <summary>
    ''' Steps run in a fixed order: policies, designer controls, list groups, fields, change
    ''' tracking, combos, record data, then security and resource-driven hiding. Control-dependent
    ''' steps need InitializeComponent first, and every loader needs m_DataSource set. An exception
    ''' anywhere in the outer Try is shown through LogHandler.ShowError, and the steps after the
    ''' failing one do not run.
    ''' </summary>
    Public Sub New(ByVal DataSource As TORTERIODataSource, ByVal LiegId As String, ByVal LiegTabId As Integer, ByVal EditMode As ModeEnum, ByVal PlanGroups As ArrayList)
        'This call is required by the Windows Form Designer.
        Try
            ' These two policies are only stored here; the Load handler reads them later to decide
            ' on the address list and archive-path fields.
            m_secPolAdresslisteSehen = LROOESecurityProvider.GetInheritedSecPolicy("AdresslisteSehen")
            m_secPolArchivPfadAnzeigen = LROOESecurityProvider.GetInheritedSecPolicy("ArchivPfadAnzeigen")
            InitializeComponent()
            ' Fills lstFMAreas with its fixed groups and one named item per group, right after the
            ' designer has created the list.
            InitializeFMAreasListView()
            ' Built from the designer controls, so this must come after InitializeComponent.
            WertControls = GetWertControls()


            ' The fields are set before any loader runs, because the combo loaders, GetNewLiegId
            ' and the record loaders all work through m_DataSource.
            m_LiegId = LiegId
            m_LiegTabId = LiegTabId
            m_LiegMode = EditMode
            m_DataSource = DataSource


            m_plangroups = PlanGroups
            ' The control stays hidden while it is loaded and hidden by policy, and is made
            ' visible again once the security checks are done.
            Visible = False
            ' The flag is True only around the handler registration, so it is already False again
            ' when the combos and record data are loaded below.
            m_ChangeTrackingDisabled = True
            ' Registration happens before any data is loaded, so text set by the loaders already
            ' raises OnControlValueChanged.
            RegisterControlValuesChangedEvents(tpan1, AddressOf LiegEditValueChanged)
            m_ChangeTrackingDisabled = False
            ' Each combo is bound to the distinct existing values of one T_liegenschaft column
            ' plus an empty row.
            LoadComboBezirk() 'LoadCombos
            LoadComboGemeinde()
            LoadComboKG()
            LoadComboKGNummer()
            OpenLookUpData()
            ' In Add mode a new ID is proposed and left editable, and there is no existing record
            ' to finalize, so that button is hidden.
            If m_LiegMode = ModeEnum.Add Then
                txtLIEGID.Text = GetNewLiegId()
                txtLIEGID.ReadOnly = False
                cmdFinalizeLieg.Visible = False
                cmdSaveLieg.Text = "Anlegen"
                cmdCancelLieg.Text = "Abbrechen"

            Else
                OpenLiegData()
                OpenDocData()
                ' Loading wrote text into tracked controls, so Dirty is cleared to start the edit
                ' session unchanged.
                Dirty = False
            End If

            ' These captions are set in edit mode only, so Insert mode keeps the texts assigned
            ' above.
            If m_LiegMode <> ModeEnum.Add Then
                cmdSaveLieg.Text = "&Speichern"
                cmdCancelLieg.Text = "&Bearbeitung abbrechen"
            End If
            cmdFinalizeLieg.Text = "&Abschließen"


            AddControlParsers()
            cmbObjTyp.Focus()
            cmbEigVerhaeltnisse.Focus()

            ' txtLIEGID is focused last among these calls; the Load handler sets focus to it again
            ' once the control is shown.
            txtLIEGID.Focus()

            Dim SecPol As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicy("Liegenschaftsmanagement")
            m_secPolicy = SecPol
            ' The project-dependent policy is checked for this record's ID.
            Dim spProjektabhaengig As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicyProjectDependend("Liegenschaftsmanagement", m_LiegId)
            ' Editing buttons are hidden only when the project policy denies writing and the
            ' general policy also fails, either by GroupLevel above 100 or by denying writing.
            ' Example: project denies, general allows with GroupLevel 50, so the buttons stay
            ' visible. With GroupLevel 150 they are hidden, and Cancel becomes an enabled
            ' "Schließen" button.
            If spProjektabhaengig.AllowWrite = False Then
                If SecPol.GroupLevel > 100 OrElse SecPol.AllowWrite = False Then
                    cmdFinalizeLieg.Visible = False
                    cmdSaveLieg.Visible = False
                    cmdCancelLieg.Text = "Schließen"
                    cmdCancelLieg.Enabled = True

                End If
            End If

            m_secPolicyBezugsgroessen = LROOESecurityProvider.GetInheritedSecPolicy("LiegenschaftsmanagementBezugsgroesse")
            ' Any GroupLevel below 9999 shows the label; exactly 9999 or more hides it.
            If m_secPolicyBezugsgroessen.GroupLevel < 9999 Then
                lblBezugsgroessen.Visible = True
            Else
                lblBezugsgroessen.Visible = False
            End If
            m_secPolicyBezugsgroessenAdmin = LROOESecurityProvider.GetInheritedSecPolicy("LiegenschaftsmanagementBezugsgroesseAdmin")


            ' Shown again before the resource-driven hiding below, so each control's Visible value
            ' there reflects only its own setting and its parent's.
            Visible = True

            hlp.InitializeHelpNamespaceFromType(GetType(LIGMan))

            Dim lstAlleControls As New List(Of System.Windows.Forms.Control)
            lstAlleControls = GetAlleControls()

            ' Errors while hiding rows are reported on their own, and the rest of the constructor
            ' has already run by this point.
            Try
                Dim dictRows As New Dictionary(Of Integer, List(Of Control))
                ' dictRows is filled here and then read as table row index to the controls in that
                ' row; its keys are used directly as tpan1.RowStyles indices.
                TORTERIO.BLL.Localization.TORTERIOResourceManager.SR.GroupControlsByTableRows(tpan1, tpan1, dictRows)

                For Each ctrl As Control In lstAlleControls
                    ' The key has the form "Liegenschaftsmanagement$Visible_" plus the control
                    ' name, e.g. "Liegenschaftsmanagement$Visible_txtPLZ" for the postcode box.
                    Dim vis As Object = DirectCast(TORTERIO.BLL.Localization.TORTERIOResourceManager.SR, TORTERIO.Localization.ResourceManager).GetResource("Liegenschaftsmanagement" + "$" + "Visible" + "_" + ctrl.Name)

                    Dim visib As Boolean = True
                    ' Only an entry that parses as a Boolean and is False hides the control.
                    ' Missing or unparseable entries leave it as it is, and True never re-shows a
                    ' control that is already hidden.
                    If Boolean.TryParse(CStr(vis), visib) Then
                        If vis <> String.Empty Then
                            If Not CBool(vis) Then
                                ctrl.Visible = False
                            End If
                        End If

                    End If
                Next

                ' Only controls from GetAlleControls can have been hidden by the loop above, but
                ' rows are judged by all controls the grouping returned.
                Dim Rows2Remove As New List(Of Integer)

                ' A row is collapsed only when none of its controls is visible; a row whose list
                ' is empty keeps RemoveRow True and is collapsed as well.
                For Each rw As KeyValuePair(Of Integer, List(Of Control)) In dictRows
                    Dim RemoveRow As Boolean = True

                    For Each ct As Control In rw.Value
                        If (ct.Visible AndAlso ct.Visible) Then
                            RemoveRow = False
                        End If
                    Next

                    If RemoveRow Then
                        Rows2Remove.Add(rw.Key)
                    End If
                Next

                ' Fields hidden later by the Load handler do not collapse their rows, because that
                ' handler runs after this code.
                Dim iRowSumHeight As Integer = 0
                For Each RowCount As Integer In Rows2Remove
                    ' Heights are summed before each row is set to zero. Example: rows 3 and 7
                    ' with heights 25 and 30 make iRowSumHeight 55, and the panel shrinks by 55.
                    iRowSumHeight = CInt(iRowSumHeight + tpan1.RowStyles(RowCount).Height)
                    tpan1.RowStyles(RowCount).Height = 0
                Next

                tpan1.Height = tpan1.Height - iRowSumHeight

            Catch ex As Exception
                TORTERIO.LogHandler.ShowError(GetType(LiegBearbeitung), "Fehler beim Ausblenden der Zeile" + vbNewLine + ex.Message, ex)
            End Try

        Catch expt As Exception
            TORTERIO.LogHandler.ShowError(GetType(LiegBearbeitung), "Fehler beim Laden der Daten" + vbNewLine + expt.Message, expt)
        End Try
    End Sub

    ''' <summary>
    ''' Each group joins a value text box with its date text box and date picker, giving five groups
    ''' for traffic, estimated material, land, book and soil value.
    ''' </summary>
    Private Function GetWertControls() As List(Of WertControlGroup)
        Dim retVal As New List(Of WertControlGroup)
        retVal.Add(New WertControlGroup(txtVerkehrsWert, txtDatVWert, dpickDatVerk))
        retVal.Add(New WertControlGroup(txtSachwertSchaetz, txtDatWertSchaetz, dpickDatSach))
        retVal.Add(New WertControlGroup(txtGrundwert, txtDatGWert, dpickDatGrund))
        retVal.Add(New WertControlGroup(txtBuchwert, txtDatBuchwert, dpickDatBuchwert))
        retVal.Add(New WertControlGroup(txtBodenwert, txtDatBodenwert, dpickDatBodenwert))
        Return retVal
    End Function

    ''' <summary>
    ''' Lists the controls that the resource-driven visibility loop may hide; controls not listed
    ''' here are never hidden by that loop.
    ''' </summary>
    Private Function GetAlleControls() As List(Of System.Windows.Forms.Control)
        Dim retVal As New List(Of System.Windows.Forms.Control)
        retVal.Add(txtAufgelassenAm)
        retVal.Add(dpickAufgelassen)
        retVal.Add(Label7)
        retVal.Add(Panel8)
        retVal.Add(lstPlanDir)
        retVal.Add(Label6)
        retVal.Add(Panel7)
        retVal.Add(lstObjMan)
        retVal.Add(Label5)
        retVal.Add(Panel5)
        retVal.Add(lstDocs)
        retVal.Add(Label4)
        retVal.Add(Panel4)
        retVal.Add(Panel3)
        retVal.Add(Label1)
        retVal.Add(lnkGBA)
        retVal.Add(label9)
        retVal.Add(Panel6)
        retVal.Add(Label52)
        retVal.Add(dpickDatGrund)
        retVal.Add(txtDatGWert)
        retVal.Add(dpickDatWieder)
        retVal.Add(txtDatWiedervorlage)
        retVal.Add(Label51)
        retVal.Add(txtVeraeusBemerk)
        retVal.Add(txtAnmerkungen)
        retVal.Add(lblVeraeusserBemerk)
        retVal.Add(txtBesonderes)
        retVal.Add(dpickDatSach)
        retVal.Add(txtBodenwert)
        retVal.Add(lblBuchwert)
        retVal.Add(txtBuchwert)
        retVal.Add(Label26)
        retVal.Add(txtDatBuchwert)
        retVal.Add(dpickDatBuchwert)
        retVal.Add(lblBodenwert)
        retVal.Add(txtBodenwert)
        retVal.Add(Label25)
        retVal.Add(txtDatBodenwert)
        retVal.Add(dpickDatBodenwert)
        retVal.Add(txtGrundwert)
        retVal.Add(lblBesonderes)
        retVal.Add(txtDatWertSchaetz)
        retVal.Add(txtDatVWert)
        retVal.Add(lblGrundwert)
        retVal.Add(Label49)
        retVal.Add(Label50)
        retVal.Add(txtSachwertSchaetz)
        retVal.Add(cmbEigVerhaeltnisse)
        retVal.Add(txtVerkehrsWert)
        retVal.Add(lblSachwert)
        retVal.Add(txtSAP_ANLAGEN_NR)
        retVal.Add(lblEGVerhaelt)
        retVal.Add(lblVerkehrWert)
        retVal.Add(cmbObjTyp)
        retVal.Add(lblSAP_StandNr)
        retVal.Add(lblObjTyp)
        retVal.Add(Panel2)
        retVal.Add(Label48)
        retVal.Add(Label47)
        retVal.Add(Label46)
        retVal.Add(Label45)
        retVal.Add(Label44)
        retVal.Add(Label43)
        retVal.Add(Label42)
        retVal.Add(Label39)
        retVal.Add(Label40)
        retVal.Add(Label41)
        retVal.Add(txtNebenStr5)
        retVal.Add(txtNebenStr4)
        retVal.Add(txtNebenStr3)
        retVal.Add(txtNebenStr2)
        retVal.Add(txtNebenStr1)
        retVal.Add(txtNebenNr5)
        retVal.Add(txtNebenNr4)
        retVal.Add(txtNebenNr3)
        retVal.Add(txtNebenNr2)
        retVal.Add(txtNebenNr1)
        retVal.Add(lblLIG_Id)
        retVal.Add(txtLIEGID)
        retVal.Add(txtLfNr)
        retVal.Add(lblLfNr)
        retVal.Add(lblMappenNr)
        retVal.Add(txtMAPPEN_NR)
        retVal.Add(lblWirEinh)
        retVal.Add(txtWirEinheit)
        retVal.Add(lblStrassenBez)
        retVal.Add(txtHausNr)
        retVal.Add(txtStrasse)
        retVal.Add(Panel1)
        retVal.Add(dpickDatVerk)
        retVal.Add(lblAnmerkung)
        retVal.Add(label3)
        retVal.Add(txtGrundStNr)
        retVal.Add(txtEinlagezahl)
        retVal.Add(label2)
        retVal.Add(lbllnkGRST)
        retVal.Add(txtGrundStFlaecheltGrundbuch)
        retVal.Add(lstFMAreas)
        retVal.Add(cmbFMAreas)
        retVal.Add(lnklblFMAreas)
        retVal.Add(cmbContracts)
        retVal.Add(lstContracts)
        retVal.Add(lstNAdr)
        retVal.Add(chkAufgelassen)
        retVal.Add(Button1)
        retVal.Add(Label8)
        retVal.Add(txtSAPWirNr)
        retVal.Add(Label37)
        retVal.Add(txtDorisLink)
        retVal.Add(lblDORIS_LINK)
        retVal.Add(Label10)
        retVal.Add(tbHomepage)
        retVal.Add(lblHomepage)
        retVal.Add(lblBezugsgroessen)
        retVal.Add(lbFehlerPlan)
        retVal.Add(txty_Koord)
        retVal.Add(lblYKor)
        retVal.Add(Label14)
        retVal.Add(Label13)
        retVal.Add(txtx_Koord)
        retVal.Add(Label12)
        retVal.Add(Label11)
        retVal.Add(lblPLZ)
        retVal.Add(txtPLZ)
        retVal.Add(txtOrt)
        retVal.Add(cbBezirk)
        retVal.Add(cbGemeinde)
        retVal.Add(cbKgnr)
        retVal.Add(cbKGName)
        retVal.Add(Label15)
        retVal.Add(tbGFZ)
        retVal.Add(lblXKor)
        retVal.Add(Label16)
        retVal.Add(Label17)
        retVal.Add(tbEznr)
        retVal.Add(FlowLayoutPanel1)
        retVal.Add(tbgstnr)
        retVal.Add(Label18)
        retVal.Add(tbGstFl)
        retVal.Add(Label19)
        retVal.Add(tbLiegWidmung)
        retVal.Add(Label20)
        retVal.Add(tbKontaktLiegenschaft)
        retVal.Add(cmdKontaktLiegenschaft)
        retVal.Add(Label21)
        retVal.Add(Label22)
        retVal.Add(txtAD_ID)

        Return retVal
    End Function

    ''' <summary>
    ''' Fourteen groups are created, each holding exactly one item with empty text. Each item gets a
    ''' Name so it can later be found by key in lstFMAreas.Items.
    ''' </summary>
    Private Sub InitializeFMAreasListView()
        Dim lviGroupFenster As New ListViewGroup("grpFenster", "Fenster")
        Dim lviGroupTueren As New ListViewGroup("grpTueren", "Türen")
        Dim lviGroupMITint As New ListViewGroup("grpMitInt", "Anzahl der Mitarbeiter intern")
        Dim lviGroupMIText As New ListViewGroup("grpMitExt", "Anzahl der Mitarbeiter extern")
        Dim lviGroupLiegArea As New ListViewGroup("grpLiegArea", "Liegenschaftsfläche")
        Dim lviGroupBebauArea As New ListViewGroup("grpBebauArea", "Bebaute Fläche")
        Dim lviGroupUnterArea As New ListViewGroup("grpUnterArea", "Unterbaute Fläche")
        Dim lviGroupBefestArea As New ListViewGroup("grpBefestArea", "Befestigte Fläche")
        Dim lviGroupGruenArea As New ListViewGroup("grpGruenArea", "Grünfläche")
        Dim lviGroupParkArea As New ListViewGroup("grpParkArea", "Parkplatzfläche")
        Dim lviGroupBGFArea As New ListViewGroup("grpBGFArea", "Bruttogeschoßfläche")
        Dim lviGroupNGFArea As New ListViewGroup("grpNGFArea", "Nettogeschoßfläche")
        Dim lviGroupDachArea As New ListViewGroup("grpDachArea", "Dachfläche")
        Dim lviGroupGrundArea As New ListViewGroup("grpGrundArea", "Grundstücksfläche")

        ' The groups must be added to the list before items assigned to them are added.
        lstFMAreas.Groups.AddRange(New ListViewGroup() {lviGroupFenster, lviGroupTueren, lviGroupMITint, lviGroupMIText, lviGroupLiegArea, lviGroupBebauArea, lviGroupUnterArea,
                                                        lviGroupBefestArea, lviGroupGruenArea, lviGroupParkArea, lviGroupBGFArea, lviGroupNGFArea, lviGroupDachArea,
                                                        lviGroupGrundArea})
        Dim lviFenster As New ListViewItem("", lviGroupFenster)
        lviFenster.Name = "lviFenster"
        Dim lviTueren As New ListViewItem("", lviGroupTueren)
        lviTueren.Name = "lviTueren"
        Dim lviMitInt As New ListViewItem("", lviGroupMITint)
        lviMitInt.Name = "lviMitInt"
        Dim lviMitExt As New ListViewItem("", lviGroupMIText)
        lviMitExt.Name = "lviMitExt"
        Dim lviLiegArea As New ListViewItem("", lviGroupLiegArea)
        lviLiegArea.Name = "lviLiegArea"
        Dim lviBebauArea As New ListViewItem("", lviGroupBebauArea)
        lviBebauArea.Name = "lviBebauArea"
        Dim lviUnterArea As New ListViewItem("", lviGroupUnterArea)
        lviUnterArea.Name = "lviUnterArea"
        Dim lviBefestArea As New ListViewItem("", lviGroupBefestArea)
        lviBefestArea.Name = "lviBefestArea"
        Dim lviGruenArea As New ListViewItem("", lviGroupGruenArea)
        lviGruenArea.Name = "lviGruenArea"
        Dim lviParkArea As New ListViewItem("", lviGroupParkArea)
        lviParkArea.Name = "lviParkArea"
        Dim lviBGF As New ListViewItem("", lviGroupBGFArea)
        lviBGF.Name = "lviBGF"
        Dim lviNGF As New ListViewItem("", lviGroupNGFArea)
        lviNGF.Name = "lviNGF"
        Dim lviDachF As New ListViewItem("", lviGroupDachArea)
        lviDachF.Name = "lviDachF"
        Dim lviGrundF As New ListViewItem("", lviGroupGrundArea)
        lviGrundF.Name = "lviGrundF"

        lstFMAreas.Items.AddRange(New ListViewItem() {lviFenster, lviTueren, lviMitInt, lviMitExt, lviLiegArea, lviBebauArea, lviUnterArea, lviBefestArea, lviGruenArea, lviParkArea,
                                                      lviBGF, lviNGF, lviDachF, lviGrundF})
    End Sub

    ''' <summary>
    ''' A click on the control's own surface passes focus to the form that contains it.
    ''' </summary>
    Private Sub LiegBearbeitung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        ParentForm.Focus()
    End Sub

    ''' <summary>
    ''' Runs after the constructor, when the control is first loaded. The customer setting is
    ''' lowercased, so the comparisons below do not depend on its case.
    ''' </summary>
    Public Sub LiegBearbeitung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim strCustomer As String = TORTERIO.PropertyService.Get("RKVView.Costumer").ToLower
        ' The address list button and the address ID field are shown only for customer
        ' "zalsavex" with an address-list GroupLevel of 500 or lower.
        If Me.m_secPolAdresslisteSehen.GroupLevel <= 500 Then
            If strCustomer = "zalsavex" Then
                Me.AdressenlisteBtn.Visible = True
                txtAD_ID.Visible = True
            Else
                Me.AdressenlisteBtn.Visible = False
                txtAD_ID.Visible = False
            End If
        Else
            Me.AdressenlisteBtn.Visible = False
            txtAD_ID.Visible = False
        End If

        ' For "zalsavex", Label19 is relabelled when the archive-path policy has GroupLevel 500
        ' or lower. Otherwise the label and tbLiegWidmung are hidden. Other customers keep the
        ' field unchanged.
        If Me.m_secPolArchivPfadAnzeigen.GroupLevel <= 500 AndAlso strCustomer = "zalsavex" Then
            Me.Label19.Text = "Archiv-Pfad"
        ElseIf strCustomer = "zalsavex" Then
            Me.Label19.Visible = False
            Me.tbLiegWidmung.Visible = False
        End If

        ' Each combo gets its whole text selected and is focused. In Add mode, setting
        ' SelectedText to "" then replaces that whole selection, leaving the box empty.
        cmbObjTyp.SelectAll()
        cmbObjTyp.Select()

        cmbEigVerhaeltnisse.SelectAll()
        cmbEigVerhaeltnisse.Select()

        If m_LiegMode = ModeEnum.Add Then
            cmbObjTyp.SelectedText = ""
            cmbEigVerhaeltnisse.SelectedText = ""
        End If
        ' The ID box is focused with the caret at position 0 and nothing highlighted.
        txtLIEGID.Focus()
        txtLIEGID.SelectionStart = 0
        txtLIEGID.SelectionLength = 0

        ' For the four location combos, selecting all and then setting SelectionLength to 0 leaves
        ' no text highlighted after each has been focused once.
        cbBezirk.SelectAll()
        cbBezirk.Select()
        cbBezirk.SelectionLength = 0

        cbGemeinde.SelectAll()
        cbGemeinde.Select()
        cbGemeinde.SelectionLength = 0

        cbKGName.SelectAll()
        cbKGName.Select()
        cbKGName.SelectionLength = 0

        cbKgnr.SelectAll()
        cbKgnr.Select()
        cbKgnr.SelectionLength = 0

        ' Focus finally returns to the ID box, whichever combo was selected last.
        txtLIEGID.Select()
    End Sub

#End Region

#Region "Randgeschichten"

    ''' <summary>
    ''' Proposes the next ID from the first value of LIEGID sorted descending, i.e. the highest
    ''' stored ID in the database's string order.
    ''' </summary>
    Private Function GetNewLiegId() As String
        Dim retVal As String = "000000"
        Try
            m_DataSource.OpenConnection()
            Dim cmd As System.Data.IDbCommand = m_DataSource.Connection.CreateCommand
            Using cmd
                cmd.CommandText = "Select LIEGID FROM T_LIEGENSCHAFT order by Liegid desc"
                ' With no rows, ExecuteScalar gives Nothing. CStr keeps it Nothing, and VB's
                ' string comparison treats Nothing as equal to String.Empty, so the else branch
                ' returns "000001".
                retVal = CStr(cmd.ExecuteScalar)
            End Using
            If retVal <> String.Empty Then
                retVal = IncrementLiegId(retVal)
            Else
                retVal = "000001"
            End If
            m_DataSource.CloseConnection()
        Catch ex As Exception
            m_DataSource.CloseConnection()
        End Try


        Return retVal

    End Function

    ''' <summary>
    ''' Increments an alphanumeric ID like a counter: the string is uppercased and reversed so the
    ''' rightmost character is handled first. The carry moves left only past a '9' (which wraps to
    ''' '0') or a 'Z' (which wraps to 'A'). The length never changes, and a carry past the leftmost
    ''' character is dropped. Examples: "000129" becomes "000130", "A9Z" becomes "B0A", and "999"
    ''' becomes "000".
    ''' </summary>
    Private Function IncrementLiegId(ByVal liegid As String) As String
        Dim digits As Char() = liegid.ToUpper.ToCharArray
        Array.Reverse(digits)
        Dim overflow As Boolean = False

        For i As Integer = 0 To digits.Length - 1
            Dim currentDigit As Char = digits(i)
            Dim CtD As String = currentDigit
            Dim IntVal As Integer = 1
            ' A single character parses as an Integer only for '0' to '9', so letters and other
            ' characters take the code-point branch.
            If Integer.TryParse(CtD, IntVal) Then
                If currentDigit = CChar("9") Then
                    overflow = True
                    digits(i) = CChar("0")
                Else
                    ' Val gives the digit's numeric value, and the result 1 to 9 is always one
                    ' character.
                    digits(i) = CChar((Val(currentDigit) + 1).ToString)
                End If
            Else
                If currentDigit = CChar("Z") Then
                    overflow = True
                    digits(i) = CChar("A")
                Else
                    ' Any other character moves to the next character code, e.g. 'C' becomes 'D'.
                    digits(i) = Chr(Asc(currentDigit) + 1)
                End If
            End If

            ' The first position that does not wrap ends the loop; the characters further left
            ' stay unchanged.
            If Not overflow Then
                Exit For
            End If
            ' The flag is reset so the next position only carries if it wraps itself.
            overflow = False
        Next
        Array.Reverse(digits)
        Dim retVal As String = ""

        For Each ElementChar As Char In digits
            Dim element As String = ElementChar
            retVal = retVal & element
        Next
        Return retVal
    End Function


#End Region

#Region "Functions"

    ''' <summary>
    ''' Walks the control tree depth-first, so text and combo boxes inside nested panels are covered
    ''' too. The match is on the exact type name, so only controls whose runtime type is named
    ''' TextBox or ComboBox are hooked. Each hooked control is recorded by its Name together with
    ''' the handler passed in.
    ''' </summary>
    Private Sub RegisterControlValuesChangedEvents(ByVal Parent As System.Windows.Forms.Control, ByVal DestEventHandler As ControlValueChanged)
        For Each ctl As System.Windows.Forms.Control In Parent.Controls
            If Parent.Controls.Count > 0 Then
                RegisterControlValuesChangedEvents(ctl, DestEventHandler)
            End If
            Select Case ctl.GetType.Name
                Case GetType(System.Windows.Forms.TextBox).Name, GetType(System.Windows.Forms.ComboBox).Name
                    AddHandler ctl.TextChanged, AddressOf OnControlValueChanged
                    AddHandler ctl.Validating, AddressOf OnControlValidating
                    m_RegisteredControls.Add(ctl.Name, DestEventHandler)
                Case Else
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Moves focus to the containing form, the same as the Click handler.
    ''' </summary>
    Private Sub ParentClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        ParentForm.Focus()
    End Sub

    ''' <summary>
    ''' Binds cbBezirk to the distinct Name_Bezirk values with an inserted empty row, so "no
    ''' selection" can be chosen. Column "Distinctwert" serves as both display text and value. On
    ''' failure the error is shown and the combo stays unbound.
    ''' </summary>
    Private Sub LoadComboBezirk()
        Try
            Dim GewerteTable As DataTable = FMCommon.GetDistinctWerteAusEinerSpalte(m_DataSource, "Name_Bezirk", "T_liegenschaft", "")
            FMCommon.InsertLeerzeileToDatatable(GewerteTable, "Distinctwert", "Distinctwert", "")

            cbBezirk.DisplayMember = "Distinctwert"
            cbBezirk.ValueMember = "Distinctwert"
            cbBezirk.DataSource = GewerteTable
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(LiegBearbeitung), "Fehler beim Laden der Combo(Bezirk)" & vbNewLine & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as the Bezirk loader, for Name_Gemeinde and cbGemeinde.
    ''' </summary>
    Private Sub LoadComboGemeinde()
        Try
            Dim GewerteTable As DataTable = FMCommon.GetDistinctWerteAusEinerSpalte(m_DataSource, "Name_Gemeinde", "T_liegenschaft", "")
            FMCommon.InsertLeerzeileToDatatable(GewerteTable, "Distinctwert", "Distinctwert", "")

            cbGemeinde.DisplayMember = "Distinctwert"
            cbGemeinde.ValueMember = "Distinctwert"
            cbGemeinde.DataSource = GewerteTable
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(LiegBearbeitung), "Fehler beim Laden der Combo(Gemeinde) " & vbNewLine & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern, for Name_KG and cbKGName.
    ''' </summary>
    Private Sub LoadComboKG()
        Try
            Dim GewerteTable As DataTable = FMCommon.GetDistinctWerteAusEinerSpalte(m_DataSource, "Name_KG", "T_liegenschaft", "")
            FMCommon.InsertLeerzeileToDatatable(GewerteTable, "Distinctwert", "Distinctwert", "")

            cbKGName.DisplayMember = "Distinctwert"
            cbKGName.ValueMember = "Distinctwert"
            cbKGName.DataSource = GewerteTable
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(LiegBearbeitung), "Fehler beim Laden der Combo(KGName) " & vbNewLine & ex.Message, ex)
        End Try
    End Sub
    Private Sub LoadComboKGNummer()
        Try
            ' The column expression converts Nummer_KG to nvarchar, so the numbers arrive as text
            ' like the other combos' values and can take the empty text row.
            Dim GewerteTable As DataTable = FMCommon.GetDistinctWerteAusEinerSpalte(m_DataSource, "convert(nvarchar,Nummer_KG)", "T_liegenschaft", "")
            FMCommon.InsertLeerzeileToDatatable(GewerteTable, "Distinctwert", "Distinctwert", "")

            cbKgnr.DisplayMember = "Distinctwert"
            cbKgnr.ValueMember = "Distinctwert"
            cbKgnr.DataSource = GewerteTable
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(LiegBearbeitung), "Fehler beim Laden der Combo(KGName) " & vbNewLine & ex.Message, ex)
        End Try
    End Sub
#End Region

End Class
