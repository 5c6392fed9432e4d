' Handles the editing screen of a Liegenschaft record: it binds form fields to a database command,
' tracks changes and validates input, and opens related dialogs. Saving goes through SaveLiegBearb
' or FinalizeLiegBearb to SaveLiegData, which fills its command through AddQueryParameters. Change
' tracking compares each TextBox or ComboBox against a text snapshot in m_OldControlValues. On a
' difference it invokes the handler registered in m_RegisteredControls, such as
' LiegEditValueChanged, which sets Dirty and runs ValidateControl with the parser from
' m_ControlParsers. Date pickers write their value into text boxes, which AddQueryParameters later
' converts with DateToDB. Link and button handlers open modal dialogs and reload the affected
' lists when the dialog closes.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports CommonUIControls.SimpleDataGrid
Imports CommonUIControls.CommonValidationControlDirtyFlag
Imports TORTERIO
Imports TORTERIO.BLL.GBA
Imports TORTERIO.BLL.EnumMisc
Imports TORTERIO.BLL
Imports TORTERIO.BLL.Documents
Imports TORTERIO.BLL.Persons
Imports TORTERIO.TORTERIO_Theming
Imports TORTERIO.Parsers
Imports TORTERIO.PlugInLib
Imports TORTERIO.Structures
Imports TORTERIO.Tools
Imports TORTERIO.XMLStructure
Imports Secure.Interface
Imports LROOESecure
Imports TORTERIO.BLL.BezugsgroessenPlugIn
Imports TORTERIO.Configuration
Imports TORTERIO.BLL.FileNavigator
Imports System.Data.Common
Imports System.Threading

Partial Public Class LiegBearbeitung
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Adds one named parameter per form field to tCmd, so the names must match the placeholders in
    ''' the command text the caller sets. Text fields are passed as typed, amounts go through
    ''' NumberToDB, and most dates go through DateToDB.
    ''' </summary>
    Private Sub AddQueryParameters(tDs As TORTERIODataSource, tCmd As DbCommand)
        'FMS Tabellen
        'Liegenschaften
        Dim NumberToDbSeparater As String = Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator

        tCmd.Parameters.Add(tDs.GetNewParameter("lfnr", txtLfNr.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("mappennr", txtMAPPEN_NR.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("sapnr", txtSAP_ANLAGEN_NR.Text))

        tCmd.Parameters.Add(tDs.GetNewParameter("sapwirnr", txtSAPWirNr.Text))

        tCmd.Parameters.Add(tDs.GetNewParameter("liegwidmung", tbLiegWidmung.Text))

        'GBA Koordinaten
        tCmd.Parameters.Add(tDs.GetNewParameter("xkor", txtx_Koord.Text.Replace(NumberToDbSeparater, ",")))
        tCmd.Parameters.Add(tDs.GetNewParameter("ykor", txty_Koord.Text.Replace(NumberToDbSeparater, ",")))

        ' The Tag holds the PNRs chosen in cmdKontaktLiegenschaft_Click. With no selection, DBNull
        ' is sent instead of Nothing.
        If tbKontaktLiegenschaft.Tag Is Nothing Then
            tCmd.Parameters.Add(tDs.GetNewParameter("kontaktLiegenschaft", DBNull.Value))
        Else
            tCmd.Parameters.Add(tDs.GetNewParameter("kontaktLiegenschaft", tbKontaktLiegenschaft.Tag))
        End If

        tCmd.Parameters.Add(tDs.GetNewParameter("dorislink", txtDorisLink.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("eigver", cmbEigVerhaeltnisse.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("objtyp", cmbObjTyp.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("wirkorp", txtWirEinheit.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("strasse", txtStrasse.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("hausnr", txtHausNr.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("datwieder", M_Shared.DateToDB(txtDatWiedervorlage.Text, My.Resources.strDateFormatDB)))
        tCmd.Parameters.Add(tDs.GetNewParameter("plz", txtPLZ.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("ort", txtOrt.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("anmerkung", txtAnmerkungen.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("verbemerk", txtVeraeusBemerk.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("besonderes", txtBesonderes.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("GFZ", tbGFZ.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("swert", M_Shared.NumberToDB(txtSachwertSchaetz.Text)))
        tCmd.Parameters.Add(tDs.GetNewParameter("gwert", M_Shared.NumberToDB(txtGrundwert.Text)))
        tCmd.Parameters.Add(tDs.GetNewParameter("vwert", M_Shared.NumberToDB(txtVerkehrsWert.Text)))
        tCmd.Parameters.Add(tDs.GetNewParameter("buchwert", M_Shared.NumberToDB(txtBuchwert.Text)))
        tCmd.Parameters.Add(tDs.GetNewParameter("bodenwert", M_Shared.NumberToDB(txtBodenwert.Text)))

        tCmd.Parameters.Add(tDs.GetNewParameter("datverk", M_Shared.DateToDB(txtDatVWert.Text, My.Resources.strDateFormatDB)))
        tCmd.Parameters.Add(tDs.GetNewParameter("datsach", M_Shared.DateToDB(txtDatWertSchaetz.Text, My.Resources.strDateFormatDB)))
        tCmd.Parameters.Add(tDs.GetNewParameter("datgrund", M_Shared.DateToDB(txtDatGWert.Text, My.Resources.strDateFormatDB)))
        ' These two dates are passed as the displayed text, not through DateToDB like the other
        ' dates.
        tCmd.Parameters.Add(tDs.GetNewParameter("datum_buchwert", txtDatBuchwert.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("datum_bodenwert", txtDatBodenwert.Text))

        tCmd.Parameters.Add(tDs.GetNewParameter("strasse_1", txtNebenStr1.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("strasse_2", txtNebenStr2.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("strasse_3", txtNebenStr3.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("strasse_4", txtNebenStr4.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("strasse_5", txtNebenStr5.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("hausnr_1", txtNebenNr1.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("hausnr_2", txtNebenNr2.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("hausnr_3", txtNebenNr3.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("hausnr_4", txtNebenNr4.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("hausnr_5", txtNebenNr5.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("name_bezirk", cbBezirk.Text.ToString))
        tCmd.Parameters.Add(tDs.GetNewParameter("name_gemeinde", cbGemeinde.Text.ToString))
        'neue Grundstücksdaten hinzufügen
        tCmd.Parameters.Add(tDs.GetNewParameter("name_kg", cbKGName.Text.ToString))
        tCmd.Parameters.Add(tDs.GetNewParameter("nummer_kg", cbKgnr.Text.ToString))
        tCmd.Parameters.Add(tDs.GetNewParameter("eznr", tbEznr.Text.ToString))
        tCmd.Parameters.Add(tDs.GetNewParameter("gstnr", tbgstnr.Text.ToString))
        ' Strips the "m2" unit and turns the comma into a dot, for example "1234,5m2" becomes
        ' "1234.5". ValidateControl rejects a dot in tbGstFl, so the comma is the only separator
        ' expected in the input.
        tCmd.Parameters.Add(tDs.GetNewParameter("gstfl", tbGstFl.Text.ToString.Replace("m2", "").Replace(",", ".")))

        ' In Add mode the key comes from the user-entered txtLIEGID; in any other mode the stored
        ' m_LiegId is used, so editing the text box cannot change the key of an existing record.
        tCmd.Parameters.Add(tDs.GetNewParameter("liegid", IIf(m_LiegMode = ModeEnum.Add, txtLIEGID.Text, m_LiegId)))

        ' An empty text box means no date and is sent as DBNull; otherwise the picker's value is
        ' used. The text box is cleared by txtAufgelassenAm_KeyDown and by unchecking
        ' chkAufgelassen.
        tCmd.Parameters.Add(tDs.GetNewParameter("aufgelassen", IIf(txtAufgelassenAm.Text = String.Empty, DBNull.Value, dpickAufgelassen.Value)))

        tCmd.Parameters.Add(tDs.GetNewParameter("homepage", tbHomepage.Text.ToString))

        tCmd.Parameters.Add(tDs.GetNewParameter("KBEZ", txtKbez.Text.ToString))
        tCmd.Parameters.Add(tDs.GetNewParameter("KBEZ2", txtKbez2.Text.ToString))
        tCmd.Parameters.Add(tDs.GetNewParameter("AdressID", txtAD_ID.Text.ToString))
    End Sub
    ''' <summary>
    ''' Rebuilds the text snapshot used by OnControlValueChanged. Only the immediate children of
    ''' Parent are visited, so controls inside nested containers get no entry here. They get one
    ''' later, on their first change.
    ''' </summary>
    Private Sub AddOldLiegValues(Parent As Control)
        m_OldControlValues.Clear()

        For Each c As Control In Parent.Controls
            If TypeOf c Is TextBox OrElse TypeOf c Is ComboBox Then
                m_OldControlValues.Add(c.Name, c.Text)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Saves only when there are changes. If SaveLiegData fails, m_Dirty stays True and the edit
    ''' stays open; otherwise CancelLiegBearb clears Dirty and raises EditFinalized.
    ''' </summary>
    Private Sub FinalizeLiegBearb()
        If m_Dirty Then
            m_Dirty = Not SaveLiegData()
        End If

        If Not m_Dirty Then
            CancelLiegBearb()
        End If
    End Sub
    ''' <summary>
    ''' Ends editing without saving: Dirty is cleared before EditFinalized is raised, so listeners
    ''' see a clean state.
    ''' </summary>
    Private Sub CancelLiegBearb()
        Me.Dirty = False
        RaiseEvent EditFinalized(Me, New EventArgs)
    End Sub
    ''' <summary>
    ''' After a successful save of a new record, the control switches to Edit mode. It shows the
    ''' finalize button, relabels the buttons and locks the ID field, so later saves go through the
    ''' Edit branch of AddQueryParameters.
    ''' </summary>
    Private Sub SaveLiegBearb()
        If SaveLiegData() Then
            If m_LiegMode = ModeEnum.Add Then
                cmdFinalizeLieg.Visible = True
                cmdSaveLieg.Text = "Speichern"
                cmdCancelLieg.Text = "Bearbeitung abbrechen"

                txtLIEGID.ReadOnly = True
                txtLIEGID.BackColor = Theming.CurrentTheme.InfoColor
                ' m_LiegId must be set before the mode changes, because in Edit mode
                ' AddQueryParameters reads the key from m_LiegId and no longer from txtLIEGID.
                m_LiegId = txtLIEGID.Text
                m_LiegMode = ModeEnum.Edit
            End If
            Me.Dirty = False
            m_Cancled = False
            m_ChangedValueAufgelassen = False

        End If
    End Sub

    'Liegenschaftsbearbeitung                               
    Private Sub cmbFMAreas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFMAreas.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Each picker writes its value into its text box in the program format; the text box, not the
    ''' picker, is what AddQueryParameters reads.
    ''' </summary>
    Private Sub dpickDatVerk_ValueChanged(sender As Object, e As EventArgs) Handles dpickDatVerk.ValueChanged
        txtDatVWert.Text = dpickDatVerk.Value.ToString(My.Resources.strDateFormatProgramm)
    End Sub
    Private Sub dpickDatSach_ValueChanged(sender As Object, e As EventArgs) Handles dpickDatSach.ValueChanged
        txtDatWertSchaetz.Text = dpickDatSach.Value.ToString(My.Resources.strDateFormatProgramm)
    End Sub
    Private Sub dpickDatGrund_ValueChanged(sender As Object, e As EventArgs) Handles dpickDatGrund.ValueChanged
        txtDatGWert.Text = dpickDatGrund.Value.ToString(My.Resources.strDateFormatProgramm)
    End Sub
    Private Sub dpickDatBuchwert_ValueChanged(sender As Object, e As EventArgs) Handles dpickDatBuchwert.ValueChanged
        txtDatBuchwert.Text = dpickDatBuchwert.Value.ToString(My.Resources.strDateFormatProgramm)
    End Sub
    Private Sub dpickDatBodenwert_ValueChanged(sender As Object, e As EventArgs) Handles dpickDatBodenwert.ValueChanged
        txtDatBodenwert.Text = dpickDatBodenwert.Value.ToString(My.Resources.strDateFormatProgramm)
    End Sub
    Private Sub dpickDatWieder_ValueChanged(sender As Object, e As EventArgs) Handles dpickDatWieder.ValueChanged
        txtDatWiedervorlage.Text = dpickDatWieder.Value.ToString(My.Resources.strDateFormatProgramm)
    End Sub

    ''' <summary>
    ''' Setting a date also checks chkAufgelassen, whose CheckStateChanged handler then sets
    ''' cmbEigVerhaeltnisse to "AUFGELASSEN".
    ''' </summary>
    Private Sub dpickAufgelassen_ValueChanged(sender As Object, e As EventArgs) Handles dpickAufgelassen.ValueChanged
        txtAufgelassenAm.Text = dpickAufgelassen.Value.ToString(My.Resources.strDateFormatProgramm)
        chkAufgelassen.Checked = True
    End Sub
    ''' <summary>
    ''' Any key press clears the date and unchecks the box, so a date can only be entered through
    ''' dpickAufgelassen.
    ''' </summary>
    Private Sub txtAufgelassenAm_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAufgelassenAm.KeyDown
        txtAufgelassenAm.Text = String.Empty
        chkAufgelassen.Checked = False
    End Sub
    ''' <summary>
    ''' On Click, Checked already holds the new state. Checking with no date takes the picker's
    ''' current value; unchecking with a date clears the text. Both branches mark the change in
    ''' m_ChangedValueAufgelassen.
    ''' </summary>
    Private Sub chkAufgelassen_Click(sender As Object, e As EventArgs) Handles chkAufgelassen.Click
        If chkAufgelassen.Checked AndAlso txtAufgelassenAm.Text = String.Empty Then
            dpickAufgelassen_ValueChanged(Me, EventArgs.Empty)
            m_ChangedValueAufgelassen = True
            Exit Sub
        End If

        If Not chkAufgelassen.Checked AndAlso txtAufgelassenAm.Text <> String.Empty Then
            txtAufgelassenAm.Text = String.Empty
            m_ChangedValueAufgelassen = True
        End If
    End Sub

    ''' <summary>
    ''' Runs only for a record that already has a key, so nothing happens for a new record that has
    ''' not been saved yet. After the modal dialog, the connection is opened just long enough for
    ''' OpenGBData to reload the land register data.
    ''' </summary>
    Private Sub lbllnkGRST_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lbllnkGRST.LinkClicked
        Try
            If m_LiegId <> String.Empty Then
                Dim Fzug As New FGrstZuw(XMLProject.ActiveProject.GetDataSource(My.Settings.DataSource))
                Fzug.LiegId = m_LiegId
                Fzug.ShowDialog()
                Fzug.Dispose()
                m_DataSource.OpenConnection()
                OpenGBData()
                m_DataSource.CloseConnection()
            End If
        Catch ex As Exception
            ' The connection is closed on error and the error is shown.
            If Not m_DataSource Is Nothing Then
                m_DataSource.CloseConnection()
            End If
            LogHandler.ShowError(GetType(LiegBearbeitung), "Fehler bei der Grundstückszuordnung " + ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Both links pass the text box content unchanged to OpenDorisLink.
    ''' </summary>
    Private Sub lblDORIS_LINK_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblDORIS_LINK.LinkClicked
        OpenDorisLink(txtDorisLink.Text)
    End Sub
    Private Sub lblHomepage_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblHomepage.LinkClicked
        OpenDorisLink(tbHomepage.Text)
    End Sub
    Private Sub lnklblFMAreas_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnklblFMAreas.LinkClicked
        FillFMAreaList(m_LiegId, lstFMAreas, m_DataSource)
    End Sub
    Private Sub cmdCancelLieg_Click(sender As Object, e As EventArgs) Handles cmdCancelLieg.Click
        CancelLiegBearb()
    End Sub
    ''' <summary>
    ''' The flag set after SaveLiegBearb overrides the False that a successful save sets. It is also
    ''' set when saving failed.
    ''' </summary>
    Private Sub cmdSaveLieg_Click(sender As Object, e As EventArgs) Handles cmdSaveLieg.Click
        SaveLiegBearb()
        'diese Zeile wird aufgerufen um die Liegenschaft wieder aufzulassen, 
        'wenn bei vorigen Abspeichern eine Liegenschaft aufgelassen wurde
        m_ChangedValueAufgelassen = True

    End Sub
    Private Sub cmdFinalizeLieg_Click(sender As Object, e As EventArgs) Handles cmdFinalizeLieg.Click
        FinalizeLiegBearb()
    End Sub
    Private Sub lnkGBA_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkGBA.LinkClicked
        ' The dialog is modal with this control as owner and is disposed right after it closes.
        Dim tGBAForm As New FGBA(m_LiegId, XMLProject.ActiveProject.GetDataSource(My.Settings.DataSource))
        tGBAForm.ShowDialog(Me)
        tGBAForm.Dispose()
    End Sub

    ''' <summary>
    ''' Skips everything while m_ChangeTrackingDisabled is set. The type check compares exact type
    ''' names, so classes derived from TextBox or ComboBox fall through. If a control has no
    ''' snapshot, its current text becomes the baseline. A differing text invokes the handler
    ''' registered under the control's name with old and new text. Text equal to the snapshot is
    ''' only revalidated, which clears the error icon when a value is typed back to its original.
    ''' </summary>
    Private Sub OnControlValueChanged(sender As Object, e As EventArgs)
        If m_ChangeTrackingDisabled Then Exit Sub
        Select Case sender.GetType().Name
            Case GetType(TextBox).Name, GetType(ComboBox).Name
                Dim tCntrl As Control = DirectCast(sender, Control)
                If Not m_OldControlValues.ContainsKey(tCntrl.Name) Then
                    m_OldControlValues.Add(tCntrl.Name, tCntrl.Text)
                End If
                If m_OldControlValues(tCntrl.Name) <> tCntrl.Text Then
                    m_RegisteredControls(tCntrl.Name).Invoke(tCntrl, New LiegtMgmt.ControlValueChangedEventArgs(m_OldControlValues(tCntrl.Name), tCntrl.Text))
                Else
                    If m_ValidatingDisabled = False Then
                        ValidateControl(DirectCast(sender, Control))
                    End If
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Registered handler for changed values: sets Dirty and validates, both only while
    ''' m_ValidatingDisabled is off.
    ''' </summary>
    Private Sub LiegEditValueChanged(sender As Control, e As LiegtMgmt.ControlValueChangedEventArgs)
        If Not m_ValidatingDisabled Then
            Dirty = True
        End If
        Select Case sender.GetType().Name
            Case GetType(TextBox).Name, GetType(ComboBox).Name
                If Not m_ValidatingDisabled Then
                    ValidateControl(sender)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Only controls with an entry in m_ControlParsers are checked; a Nothing parser skips the
    ''' parse step. For example, "12.5" in tbGstFl fails because of the dot, while "12,5" passes if
    ''' the parser accepts it. Any success clears the error text, which removes the icon.
    ''' </summary>
    Private Function ValidateControl(Control As Control) As Boolean
        If m_ControlParsers.ContainsKey(Control.Name) Then
            m_errPro.SetIconAlignment(Control, ErrorIconAlignment.MiddleLeft)
            m_errPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
            Select Case Control.GetType().Name
                Case GetType(TextBox).Name, GetType(ComboBox).Name
                    Dim p As IParser = m_ControlParsers(Control.Name)
                    If p IsNot Nothing Then
                        If Not p.Parse(Control.Text) Then
                            m_errPro.SetError(Control, p.ErrorText)
                            Return False
                        End If
                    End If
                    If Control.Name = "tbGstFl" Then
                        If Control.Text.Contains(".") Then
                            m_errPro.SetError(Control, "Werteingabe ohne '.'")
                            Return False
                        End If
                    End If
            End Select
        End If
        Me.m_errPro.SetError(Control, String.Empty)
        Return True
    End Function
    ''' <summary>
    ''' Setting e.Cancel when validation fails makes WinForms keep the focus in the invalid control.
    ''' </summary>
    Private Sub OnControlValidating(sender As Object, e As CancelEventArgs)
        e.Cancel = Not ValidateControl(DirectCast(sender, Control))
    End Sub


    Private Sub ReadGBData(tCmd As IDbCommand)
    End Sub
    Private Sub mnuShowDoc_Click(sender As Object, e As EventArgs) Handles mnuShowDoc.Click
        LoadDokumente()
    End Sub
    Private Sub lstDocs_DoubleClick(sender As Object, e As EventArgs) Handles lstDocs.DoubleClick
        LoadDokumente()
    End Sub
    ''' <summary>
    ''' Uses only the first selected item and skips the "grpixfms" group. The group Tag and item Tag
    ''' must hold values CInt accepts. Writing is allowed if either the record-specific or the
    ''' general policy allows it. Server settings fall back to the defaults shown, and the document
    ''' list is reloaded after the dialog closes.
    ''' </summary>
    Private Sub LoadDokumente()
        Try
            If lstDocs.SelectedItems.Count > 0 Then
                Dim selItem = lstDocs.SelectedItems.Item(0)
                If selItem.Group.Name <> "grpixfms" Then
                    Dim GroupInt As Integer = CInt(selItem.Group.Tag)
                    Dim ItemInt As Integer = CInt(selItem.Tag)
                    Dim docSecPolicy As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicyProjectDependend("Liegenschaftsmanagement", m_LiegId)
                    Dim SecPolicyLiegenschaftsmanagement As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicy("Liegenschaftsmanagement")

                    Dim doc As New TORTERIO.BLL.LROOE.FDoc(m_DataSource, m_PManager, GroupInt, ItemInt, m_LiegId, docSecPolicy.AllowWrite Or SecPolicyLiegenschaftsmanagement.AllowWrite)
                    doc.DocServerPath = PropertyService.Get("RKVView.Documents.DocServerPath", "L:\RKVView_Dokumente")
                    doc.DocServerVerifyPath = PropertyService.Get("RKVView.Documents.DocServerVerifyPath", "L:\RKVView_Dokumente\Verify")
                    doc.DocServerTimeOut = PropertyService.Get(Of Integer)("RKVView.Documents.Timeout", 120)
                    doc.DocServerUse = PropertyService.Get(Of Boolean)("RKVView.Documents.UseDocServer", True)
                    doc.ShowAddLink = True
                    doc.ShowEntfernenColumn = True
                    doc.ShowAlleDokumenteZurLiegenschaft = True
                    doc.DocAssignPrimaryKey = m_LiegId
                    doc.DocAssignType = DocumentAssignType.Liegenschaft
                    doc.ShowDialog()
                    doc.Dispose()
                    OpenDocData()
                End If
            End If
        Catch ex As Exception
            LogHandler.LogError(GetType(LiegBearbeitung), "Fehler beim Laden der Dokumente", ex)
        End Try
    End Sub
    Private Sub lstPlanDir_DoubleClick(sender As Object, e As EventArgs) Handles lstPlanDir.DoubleClick
        OpenPlan()
    End Sub
    Private Sub cmnOpenPlan_Click(sender As Object, e As EventArgs) Handles cmnOpenPlan.Click
        OpenPlan()
    End Sub
    ''' <summary>
    ''' The plan path is in the item's Tag, and extensions are compared case-insensitively. A .dwf
    ''' file is handed to the PlugInManager of the nearest parent AbstractPlugInUC, found by walking
    ''' up the Parent chain. A .pdf file is started as a process. Any other case, including a
    ''' missing file, shows a message.
    ''' </summary>
    Private Sub OpenPlan()
        Try
            If lstPlanDir.SelectedItems.Count > 0 Then
                Dim SelectedPlan As String = CStr(lstPlanDir.SelectedItems.Item(0).Tag)
                If SelectedPlan <> String.Empty AndAlso String.Equals(Path.GetExtension(SelectedPlan), ".dwf", StringComparison.OrdinalIgnoreCase) AndAlso File.Exists(SelectedPlan) Then
                    Dim tParent As Control = Me
                    While Not TypeOf tParent Is AbstractPlugInUC
                        tParent = tParent.Parent
                    End While
                    DirectCast(tParent, AbstractPlugInUC).PlugInManager.OpenDrawing(SelectedPlan)
                    SessionService.Set("Liegenschaftsmanagement", "RKVView_ViewerDoc_Foreground", 1)
                ElseIf SelectedPlan <> String.Empty AndAlso String.Equals(Path.GetExtension(SelectedPlan), ".pdf", StringComparison.OrdinalIgnoreCase) AndAlso File.Exists(SelectedPlan) Then
                    Dim tProcess As New Process
                    tProcess.StartInfo.FileName = SelectedPlan
                    tProcess.Start()
                Else
                    MsgBox("Kein Plan vorhanden oder der Plan ist nicht im DWF/PDF Format abgelegt!", MsgBoxStyle.Exclamation, "Plan öffnen...")
                End If
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(LiegBearbeitung), "Fehler beim Plan öffnen " + ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Expects semicolon-separated PNRs with a trailing semicolon. For "12;34;" the replace gives
    ''' "12','34','", cutting two characters and adding the leading quote gives "'12','34'", and
    ''' this is put into the IN clause. The query runs through m_DataSource.RunQuery, so tCmd only
    ''' carries the text. The returned IDENTT values are joined with ", " and the final separator is
    ''' cut off.
    ''' </summary>
    Private Function PNRs2Names(PNRs As String, tCmd As IDbCommand) As String
        If PNRs <> String.Empty Then
            Dim builder As New StringBuilder
            tCmd.CommandText = "SELECT DISTINCT RTrim(IDENT) as IDENTT,PNR,VNAM,FNAM FROM T_FMS_PERSON WHERE PNR IN (@pnrs)"
            Dim PNRSkomma As String = PNRs.Replace("'", "''").Replace(";", "','")
            PNRSkomma = "'" & PNRSkomma.Substring(0, PNRSkomma.Length - 2)
            tCmd.CommandText = tCmd.CommandText.Replace("@pnrs", PNRSkomma)
            Dim Pdt As DataTable = m_DataSource.RunQuery(tCmd.CommandText)

            For Each tRow As DataRow In Pdt.Rows
                builder.Append(tRow("IDENTT"))
                builder.Append(", ")
            Next
            Pdt.Dispose()
            tCmd.Dispose()
            tCmd = Nothing

            Dim Names As String = builder.ToString
            If Names <> String.Empty Then
                Return Names.Substring(0, Names.Length - 2)
            Else
                Return ""
            End If
        Else
            Return ""
        End If
    End Function
    Private Sub tpan1_Click(sender As Object, e As EventArgs) Handles tpan1.Click
    End Sub
    ''' <summary>
    ''' The Static variable keeps the previous owner-relation text between calls. Checking saves the
    ''' current text and locks the combo on "AUFGELASSEN"; unchecking restores it, for example
    ''' "Eigentum" goes to "AUFGELASSEN" and back. A saved "AUFGELASSEN" is restored as empty
    ''' instead.
    ''' </summary>
    Private Sub chkAufgelassen_CheckStateChanged(sender As Object, e As EventArgs) Handles chkAufgelassen.CheckStateChanged
        Static strEigVerhalt As String = String.Empty
        If chkAufgelassen.CheckState = CheckState.Checked Then
            strEigVerhalt = cmbEigVerhaeltnisse.Text
            cmbEigVerhaeltnisse.Text = "AUFGELASSEN"
            cmbEigVerhaeltnisse.Enabled = False

            m_ChangedValueAufgelassen = True

        Else

            If strEigVerhalt = "AUFGELASSEN" Then
                strEigVerhalt = String.Empty
            End If
            cmbEigVerhaeltnisse.Text = strEigVerhalt
            cmbEigVerhaeltnisse.Enabled = True

            m_ChangedValueAufgelassen = True

        End If
    End Sub
    Private Sub cmdHelp_Click(sender As Object, e As EventArgs)
        PlugInManager.ShowHelp(Me, "ms-its:hilfesystem.chm::/Liegenschaftsmanagement.chm::/Liegenschaftsmanagement.htm#LiegEdit")
    End Sub
    ''' <summary>
    ''' Shared by the six date text boxes: Delete or Backspace clears the whole date and sets Dirty,
    ''' while other keys are not handled here.
    ''' </summary>
    Private Sub txtDatWiedervorlage_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDatGWert.KeyDown, txtDatBuchwert.KeyDown, txtDatBodenwert.KeyDown, txtDatWiedervorlage.KeyDown, txtDatWertSchaetz.KeyDown, txtDatVWert.KeyDown
        If (e.KeyCode = Keys.Delete) Or (e.KeyCode = Keys.Back) Then
            If DirectCast(sender, TextBox).Text <> String.Empty Then
                DirectCast(sender, TextBox).Text = ""
                Dirty = True
            End If
        End If
    End Sub
    Private Sub lblBezugsgroessen_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblBezugsgroessen.LinkClicked
        Try
            Dim myForm As Form = New FBezugsgroessenAnzeige(m_DataSource, m_LiegId, m_secPolicyBezugsgroessenAdmin, EnumModulname.LROOELIEGENSCHAFT, "", m_PManager)
            myForm.StartPosition = FormStartPosition.CenterParent
            myForm.ShowDialog()
            myForm.Dispose()
        Catch ex As Exception

            LogHandler.ShowError(GetType(LiegBearbeitung), "Fehler bei den Bezugsgrößen " + ex.Message, ex)

        End Try
    End Sub
    Private Sub cmdPdfDIrekt_Click(sender As Object, e As EventArgs) Handles cmdPdfDIrekt.Click
        Try
            ' Builds the path HelpPath\pdf\Richtlinien_Liegenschaftsmanagement.pdf and starts it
            ' as a process.
            Process.Start(Path.Combine(PlugInManager.HelpPath, "pdf") + "\Richtlinien_Liegenschaftsmanagement.pdf")
        Catch ex As Exception
            LogHandler.ShowError(GetType(LiegBearbeitung), "Fehler beim Öffnen " & vbCrLf & ex.Message, ex)
        End Try
    End Sub
    Private Sub cmdKontaktLiegenschaft_Click(sender As Object, e As EventArgs) Handles cmdKontaktLiegenschaft.Click
        Try
            ' The current PNRs in the Tag preselect the person in the selector. Only on OK are the
            ' Tag and text replaced; the Tag is what AddQueryParameters stores.
            Dim PersSelector As New PersonSelector(CStr(tbKontaktLiegenschaft.Tag), 1, m_DataSource, "T_FMS_PERSON")
            PersSelector.ShowVirtuellePersonen = True
            Dim dRet As DialogResult = PersSelector.ShowSelector(Nothing)
            If dRet = DialogResult.OK Then
                tbKontaktLiegenschaft.Tag = PersSelector.PNRs
                tbKontaktLiegenschaft.Text = PersSelector.Names
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(LiegBearbeitung), "Fehler bei der Auswahl der Person " & vbCrLf & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the document list so the checkbox setting is applied.
    ''' </summary>
    Private Sub cb_dok_ausblenden_CheckedChanged(sender As Object, e As EventArgs) Handles cb_dok_ausblenden.CheckedChanged
        OpenDocData()
    End Sub

    ''' <summary>
    ''' Hands the current LiegId to the plugin switch to jump to the object management view.
    ''' </summary>
    Private Sub btnToObjektmanagement_Click(sender As Object, e As EventArgs) Handles btnToObjektmanagement.Click
        PlugInManager.PluginSwitch.JumpToObjektFromLiegenschaftsbearbeitung(LiegId)
    End Sub
End Class
