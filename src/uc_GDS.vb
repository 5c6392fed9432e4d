''' <summary>
''' Displays one T_GD_S sheet row, chosen by area ID, sub-area ID and sheet number, with header
''' fields from T_UEnergiebereich, and writes the edited row back with an UPDATE. Load wires events
''' on the nested text boxes, combo boxes and check boxes, installs number parsers for five power
''' fields, then calls LoadEnData with validation off. Each text change is compared with that
''' control's baseline in m_OldControlValues; differing text goes to the handler stored in
''' m_RegisteredControls, which marks Dirty and validates. The flags m_ChangeTrackingDisabled and
''' m_ValidatingDisabled gate that path during setup. OK validates all children, saves, and raises
''' Finalized only on success.
''' </summary>
Public Class uc_GDS
    Inherits uc_GDBBase

    ''' <summary>
    ''' Walks the control tree depth first. Parent.Controls is non-empty whenever the loop body
    ''' runs, so every child is recursed into before its own type is checked, and controls inside
    ''' panels and table layouts are reached. Types are matched by exact runtime type name, so a
    ''' class derived from TextBox, ComboBox or CheckBox is not wired. Only text boxes and combo
    ''' boxes get an entry in m_RegisteredControls, keyed by Name, which is the key
    ''' OnControlValueChanged uses to find DestEventHandler.
    ''' </summary>
    Private Sub RegisterControlValuesChangedEvents(ByVal Parent As Control, ByVal DestEventHandler As ControlValueChanged)
        For Each ctrl As Control In Parent.Controls
            If Parent.Controls.Count > 0 Then
                RegisterControlValuesChangedEvents(ctrl, DestEventHandler)
            End If

            Select Case ctrl.GetType.Name
                Case GetType(CheckBox).Name
                    AddHandler CType(ctrl, CheckBox).CheckedChanged, AddressOf OnCheckBoxCheckedChanged
                Case GetType(TextBox).Name, GetType(ComboBox).Name
                    AddHandler ctrl.TextChanged, AddressOf OnControlValueChanged
                    AddHandler ctrl.Validating, AddressOf OnControlValidating
                    m_RegisteredControls.Add(ctrl.Name, DestEventHandler)
            End Select
        Next
    End Sub
    ''' <summary>
    ''' GDWEditValueChanged sets this to True once an edit differs from its baseline; nothing in
    ''' this class sets it back to False.
    ''' </summary>
    Public Property Dirty() As Boolean
        Set(ByVal value As Boolean)
            m_Dirty = value
        End Set
        Get
            Return m_Dirty
        End Get
    End Property
    ''' <summary>
    ''' The first text seen for a control during loading becomes its baseline; a control first
    ''' seen after loading gets an empty baseline. It is never refreshed here.
    ''' Later text that differs from it calls the registered handler; text equal to it is only
    ''' validated. LoadEnData runs with tracking on, so the loaded values become the baselines.
    ''' </summary>
    Private Sub OnControlValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Not m_ChangeTrackingDisabled Then
            Select Case sender.GetType.Name
                Case GetType(TextBox).Name, GetType(ComboBox).Name
                    Dim Ctrl As Control = CType(sender, Control)
                    If Not m_OldControlValues.ContainsKey(Ctrl.Name) Then
                        m_OldControlValues.Add(Ctrl.Name, If(m_ValidatingDisabled, Ctrl.Text, String.Empty))
                    End If

                    ' Example: txtSonstigesKw loads "12", so its baseline is "12". Typing "125"
                    ' differs, so the registered handler runs with old "12" and new "125".
                    ' Deleting back to "12" matches the baseline and only ValidateControl runs,
                    ' yet Dirty stays True.
                    If m_OldControlValues(Ctrl.Name) <> Ctrl.Text Then
                        ' The handler is found by the same Name under which
                        ' RegisterControlValuesChangedEvents stored it when it hooked this
                        ' control's TextChanged.
                        m_RegisteredControls(Ctrl.Name).Invoke(Ctrl, New ObjektMgmt.ControlValueChangedEventArgs(m_OldControlValues(Ctrl.Name), Ctrl.Text))
                    Else
                        If Not m_ValidatingDisabled Then ValidateControl(CType(sender, Control))
                    End If
                    ' Runs for every tracked text change, including those made by LoadEnData and
                    ' by the check box handlers clearing fields.
                    RaiseChangedEvent()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Dirty is set only while validation is enabled, so text written by LoadEnData never marks the
    ''' sheet.
    ''' </summary>
    Private Sub GDWEditValueChanged(ByVal sender As Control, ByVal e As ObjektMgmt.ControlValueChangedEventArgs)
        If Not m_ValidatingDisabled Then Dirty = True
        Select Case sender.GetType.Name
            Case GetType(TextBox).Name, GetType(ComboBox).Name
                If Not m_ValidatingDisabled Then ValidateControl(CType(sender, Control))
        End Select
    End Sub
    ''' <summary>
    ''' Returns True and clears the error icon for any control without a parser entry or with a
    ''' Nothing parser; only a failed Parse leaves an error shown and returns False. Example: if the
    ''' DoubleParser for txtSonstigesKw rejects its text, that parser's ErrorText appears beside the
    ''' field and False is returned; once the text parses, validating again clears it.
    ''' </summary>
    Private Function ValidateControl(ByVal Control As Control) As Boolean
        If m_ControlParsers.ContainsKey(Control.Name) Then
            m_errPro.SetIconAlignment(Control, ErrorIconAlignment.MiddleLeft)
            m_errPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
            Select Case Control.GetType.Name
                Case GetType(TextBox).Name, GetType(ComboBox).Name
                    Dim parser As TORTERIO.Parsers.IParser = m_ControlParsers.Item(Control.Name)
                    If Not parser Is Nothing Then
                        If Not parser.Parse(Control.Text) Then
                            m_errPro.SetError(Control, parser.ErrorText)
                            Return False
                        End If
                    End If
                Case Else
            End Select
        End If
        ' Reached on success and on every path that skips parsing; the empty string removes any
        ' earlier error for the control.
        m_errPro.SetError(Control, String.Empty)
        Return True
    End Function
    Private Sub OnControlValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Cancelling Validating keeps focus in the invalid field, and ValidateChildren in
        ' cmdOK_Click_1 sees the same result through this handler.
        e.Cancel = Not ValidateControl(CType(sender, Control))
    End Sub
    ''' <summary>
    ''' Keys are control Names, matching the lookup in ValidateControl; these are the power fields
    ''' that SaveENData passes through DBStr2doub.
    ''' </summary>
    Private Sub AddControlParsers()
        Me.m_ControlParsers.Add(txtEigErz_elektLeistung.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Leistungseingabe!", True))
        Me.m_ControlParsers.Add(txtEigErz_Motorleistung.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Leistungseingabe!", True))
        Me.m_ControlParsers.Add(txtHeizKw_elektLeistung.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Leistungseingabe!", True))
        Me.m_ControlParsers.Add(txtHeizKw_thermLeistung.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Leistungseingabe!", True))
        Me.m_ControlParsers.Add(txtSonstigesKw.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Leistungseingabe!", True))
    End Sub

    Public Sub New(ByVal dsLrooe As TORTERIO.XMLStructure.TORTERIODataSource, ByVal EnID As Integer, ByVal EnBerID As String, ByVal BlattNr As String, ByVal AllowWrite As Boolean)
        ' AllowWrite decides whether cmdOK is enabled, which also gates Save.
        MyBase.New(dsLrooe, EnID, EnBerID, BlattNr, AllowWrite)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cmdOK.Enabled = AllowWrite
    End Sub
    ''' <summary>
    ''' Goes through cmdOK_Click_1, which validates before saving, and only when cmdOK.Enabled
    ''' allows writing.
    ''' </summary>
    Public Overrides Sub Save()
        ' cmdOK_Click_1 ignores its sender and event arguments, so passing Nothing is enough.
        If cmdOK.Enabled Then cmdOK_Click_1(Me, Nothing)
    End Sub

    ''' <summary>
    ''' Order matters. Parsers must exist before any validation runs. Validation stays off while
    ''' LoadEnData fills the fields, so loaded values are neither flagged nor mark the sheet dirty.
    ''' Check boxes loaded then only resize their sections.
    ''' </summary>
    Private Sub uc_GDS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_ChangeTrackingDisabled = True
        RegisterControlValuesChangedEvents(Me, New ControlValueChanged(AddressOf GDWEditValueChanged))
        m_ChangeTrackingDisabled = False

        AddControlParsers()
        m_ValidatingDisabled = True
        LoadEnData()
        m_ValidatingDisabled = False
    End Sub

    ''' <summary>
    ''' Both queries share one open connection and one command object. If a query finds no row, the
    ''' fields it would fill keep their current text. Any exception shows a message box and closes
    ''' the connection, leaving the form filled only up to the failing step.
    ''' </summary>
    Public Overrides Sub LoadEnData()
        Try
            m_dslrooe.OpenConnection()
            Dim dbCMD As Data.Common.DbCommand = m_dslrooe.Connection.CreateCommand
            dbCMD.CommandText = "SELECT * FROM T_UEnergiebereich WHERE EnBereichID = @enid AND UEnBereichID = @uenid"
            dbCMD.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnID))
            dbCMD.Parameters.Add(m_dslrooe.GetNewParameter("uenid", m_EnBerID))
            Dim thisrd As Data.Common.DbDataReader = dbCMD.ExecuteReader()
            If thisrd.Read Then
                txtAnschrift1.Text = Trim(thisrd.Item("Anschr_Name").ToString)
                txtAnschrift2.Text = Trim(thisrd.Item("Anschr_Strasse").ToString)
                ' Postal code and town share one box joined by a space; with both empty the box
                ' holds a single space.
                txtAnschrift3.Text = Trim(thisrd.Item("Anschr_PLZ").ToString) & " " & Trim(thisrd.Item("Anschr_Ort").ToString)
                txtEBBAbkuerzung.Text = Trim(thisrd.Item("UEnBereich_Benennung_Kurz").ToString)
                txtJahr.Text = Trim(thisrd.Item("Jahr").ToString)
                txtCodenr.Text = Trim(thisrd.Item("CodeNR").ToString)
            End If
            ' The reader is closed before the same command executes again on this connection.
            thisrd.Close()
            thisrd.Dispose()


            dbCMD.CommandText = "SELECT * FROM T_GD_S WHERE EnBereichID = @enid AND UEnBereichID = @uenid AND BlattNR = @blattnr"
            ' Only blattnr is added; enid and uenid from the first query stay on the command and
            ' are bound again.
            dbCMD.Parameters.Add(m_dslrooe.GetNewParameter("blattnr", m_BlattNr))
            thisrd = dbCMD.ExecuteReader()
            If thisrd.Read Then
                txtBlattnr.Text = thisrd.Item("Blattnr").ToString

                chkBlindstrom.Checked = DBVal2Bool(thisrd.Item("BlindstKomp"))
                chkWachAnlage.Checked = DBVal2Bool(thisrd.Item("MaxUerberw_Vorh"))
                txtWachanlage_Fabrikat.Text = thisrd.Item("MaxUerberw_Fabrikat").ToString
                txtWachanlage_Typ.Text = thisrd.Item("MaxUerberw_Typ").ToString
                txtWachanlage_Jahr.Text = thisrd.Item("MaxUerberw_Einbaujahr").ToString

                chkEigenStrom.Checked = DBVal2Bool(thisrd.Item("EigStrErz_Not_Vorh"))
                txtEigErz_Energieträger.Text = thisrd.Item("EigStrErz_Not_Energietraeger").ToString
                txtEigErz_Fabrikat.Text = thisrd.Item("EigStrErz_Not_Fabrikat").ToString
                txtEigErz_Typ.Text = thisrd.Item("EigStrErz_Not_Typ").ToString
                txtEigErz_elektLeistung.Text = thisrd.Item("EigStrErz_Not_el_Leistung").ToString
                txtEigErz_Motorleistung.Text = thisrd.Item("EigStrErz_Not_Motorleistung").ToString
                txtEigErz_Baujahr.Text = thisrd.Item("EigStrErz_Not_Baujahr").ToString

                chkHeiz.Checked = DBVal2Bool(thisrd.Item("EigStrErz_BlockH_Vorh"))
                txtHeizKw_Energieträger.Text = thisrd.Item("EigStrErz_BlockH_Energietraeger").ToString
                txtHeizKw_Fabrikat.Text = thisrd.Item("EigStrErz_BlockH_Fabrikat").ToString
                txtHeizKw_Typ.Text = thisrd.Item("EigStrErz_BlockH_Typ").ToString
                txtHeizKw_elektLeistung.Text = thisrd.Item("EigStrErz_BlockH_el_Leistung").ToString
                txtHeizKw_thermLeistung.Text = thisrd.Item("EigStrErz_BlockH_therm_Leistung").ToString
                txtHeizKw_Baujahr.Text = thisrd.Item("EigStrErz_BlockH_Baujahr").ToString

                txtSonstiges.Text = thisrd.Item("EigStrErz_Sonst_Text").ToString
                txtSonstigesKw.Text = thisrd.Item("EigStrErz_Sonst_el_Leistung").ToString
                txtAnmerkung.Text = thisrd.Item("Anmerkung").ToString

            End If
            thisrd.Close()
            thisrd.Dispose()

            dbCMD.Dispose()

            m_dslrooe.CloseConnection()
        Catch ex As Exception
            MsgBox("Fehler beim Laden der Formulardaten!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler...")
            m_dslrooe.CloseConnection()
        End Try
    End Sub
    ''' <summary>
    ''' Only the value -1 maps to True; DBNull, Nothing, 0 and 1 all give False. This matches
    ''' SaveENData, where CInt(True) is -1 and CInt(False) is 0.
    ''' </summary>
    Private Function DBVal2Bool(ByVal obj As Object) As Boolean
        If Not IsDBNull(obj) Then
            If obj IsNot Nothing AndAlso obj = -1 Then
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Has no declared return type, so it returns Object: a Double for text CDbl accepts, otherwise
    ''' DBNull.Value. Example: "" gives DBNull, and text CDbl rejects is caught and also gives
    ''' DBNull, so such a value is stored as NULL instead of aborting the save.
    ''' </summary>
    Private Function DBStr2doub(ByVal valstr As String)
        Try
            If valstr = String.Empty Then Return System.DBNull.Value
            Return CDbl(valstr)
        Catch ex As Exception
            Return System.DBNull.Value
        End Try
    End Function
    ''' <summary>
    ''' m_SaveOk starts False and becomes True only after ExecuteNonQuery finishes without an
    ''' exception; cmdOK_Click_1 reads it to decide on Finalized. The statement only updates, so if
    ''' no row matches these keys none is created, and that case still counts as saved.
    ''' </summary>
    Private Sub SaveENData()
        Dim cmd As Data.Common.DbCommand = Nothing
        m_SaveOk = False
        Try
            m_dslrooe.OpenConnection()

            cmd = m_dslrooe.Connection.CreateCommand()
            cmd.CommandText = "UPDATE T_GD_S SET BlindstKomp = @BS_K," & _
                                "MaxUerberw_Vorh = @MU_V," & _
                                "MaxUerberw_Fabrikat = @MU_F," & _
                                "MaxUerberw_Typ = @MU_T," & _
                                "MaxUerberw_Einbaujahr = @MU_EJ," & _
                                "EigStrErz_Not_Vorh = @ESN_V," & _
                                "EigStrErz_Not_Energietraeger = @ESN_E," & _
                                "EigStrErz_Not_Fabrikat = @ESN_F," & _
                                "EigStrErz_Not_Typ = @ESN_T," & _
                                "EigStrErz_Not_el_Leistung = @ESN_eL," & _
                                "EigStrErz_Not_Motorleistung = @ESN_ML," & _
                                "EigStrErz_Not_Baujahr = @ESN_B," & _
                                "EigStrErz_BlockH_Vorh = @ESB_V," & _
                                "EigStrErz_BlockH_Energietraeger = @ESB_E," & _
                                "EigStrErz_BlockH_Fabrikat = @ESB_F," & _
                                "EigStrErz_BlockH_Typ = @ESB_T," & _
                                "EigStrErz_BlockH_el_Leistung = @ESB_EL," & _
                                "EigStrErz_BlockH_therm_Leistung = @ESB_tL," & _
                                "EigStrErz_BlockH_Baujahr = @ESB_B," & _
                                "EigStrErz_Sonst_Text = @ESS_T," & _
                                "EigStrErz_Sonst_el_Leistung = @ESS_eL" & _
                              " WHERE EnBereichID=@enid AND UEnBereichID = @uenid AND BlattNR=@blattnr;"


            ' Parameters follow the order of the placeholders in the SQL, with the three keys last
            ' as in the WHERE clause; keep that order when adding a column. Check boxes go in as
            ' CInt of a Boolean, -1 or 0, the values DBVal2Bool reads back.
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("BS_K", CInt(chkBlindstrom.Checked)))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("MU_V", CInt(chkWachAnlage.Checked)))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("MU_F", Trim(txtWachanlage_Fabrikat.Text)))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("MU_T", Trim(txtWachanlage_Typ.Text)))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("MU_EJ", Trim(txtWachanlage_Jahr.Text)))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("ESN_V", CInt(chkEigenStrom.Checked)))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("ESN_E", Trim(txtEigErz_Energieträger.Text)))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("ESN_F", Trim(txtEigErz_Fabrikat.Text)))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("ESN_T", Trim(txtEigErz_Typ.Text)))
            ' The four power fields pass through DBStr2doub, so an empty box is written as NULL;
            ' other texts, years included, are stored as trimmed strings.
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("ESN_EL", DBStr2doub(Trim(txtEigErz_elektLeistung.Text))))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("ESN_ML", DBStr2doub(Trim(txtEigErz_Motorleistung.Text))))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("ESN_B", Trim(txtEigErz_Baujahr.Text)))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("ESB_V", CInt(chkHeiz.Checked)))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("ESB_E", Trim(txtHeizKw_Energieträger.Text)))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("ESB_F", Trim(txtHeizKw_Fabrikat.Text)))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("ESB_T", Trim(txtHeizKw_Typ.Text)))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("ESB_EL", DBStr2doub(Trim(txtHeizKw_elektLeistung.Text))))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("ESB_tL", DBStr2doub(Trim(txtHeizKw_thermLeistung.Text))))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("ESB_B", Trim(txtHeizKw_Baujahr.Text)))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("ESS_T", Trim(txtSonstiges.Text)))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("ESS_eL", DBStr2doub(Trim(txtSonstigesKw.Text))))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnID))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("uenid", m_EnBerID))
            cmd.Parameters.Add(m_dslrooe.GetNewParameter("blattnr", m_BlattNr))

            cmd.ExecuteNonQuery()
            cmd.Dispose()
            m_dslrooe.CloseConnection()
        Catch ex As Exception
            MsgBox("Beim Speichern ist ein Fehler aufgetreten" & vbCr & vbCr & ex.Message, MsgBoxStyle.Critical, "Fehler beim Speichern")
            If cmd IsNot Nothing Then cmd.Dispose()
            m_dslrooe.CloseConnection()
            ' Leaving here skips m_SaveOk = True and the success message, so cmdOK_Click_1 does
            ' not raise Finalized.
            Exit Sub
        End Try
        m_SaveOk = True

        MsgBox("Formular erfolgreich gespeichert", MsgBoxStyle.Information, "Speichern")
    End Sub

    ''' <summary>
    ''' Unchecking hides the input panel, collapses row 3 of TPanStrom to zero and shrinks TPanStrom
    ''' and this control by 165 pixels (65 + 100); checking reverses each step. CheckedChanged fires
    ''' only on an actual change, so shrinking and growing alternate and the sizes stay balanced.
    ''' The cleared fields raise TextChanged, so they can mark the sheet Dirty and be validated.
    ''' </summary>
    Private Sub chkStrom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEigenStrom.CheckedChanged
        If chkEigenStrom.Checked = False Then
            PanStrom_EigErz_Eingabe.Visible = False
            TPanStrom.RowStyles.Item(3).Height = 0
            TPanStrom.Height = TPanStrom.Height - 65 - 100
            Me.Height = Me.Height - 65 - 100
            txtEigErz_Baujahr.Text = ""
            txtEigErz_elektLeistung.Text = ""
            txtEigErz_Energieträger.Text = ""
            txtEigErz_Fabrikat.Text = ""
            txtEigErz_Motorleistung.Text = ""
            txtEigErz_Typ.Text = ""
        Else
            PanStrom_EigErz_Eingabe.Visible = True
            TPanStrom.RowStyles.Item(3).Height = 65 + 100
            TPanStrom.Height = TPanStrom.Height + 65 + 100
            Me.Height = Me.Height + 65 + 100
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as chkStrom_CheckedChanged, for row 5 and the txtHeizKw fields, with the same
    ''' 165-pixel step.
    ''' </summary>
    Private Sub chkHeiz_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHeiz.CheckedChanged
        If chkHeiz.Checked = False Then
            PanHeiz_BlockKw_Eingabe.Visible = False
            TPanStrom.RowStyles.Item(5).Height = 0
            TPanStrom.Height = TPanStrom.Height - 65 - 100
            Me.Height = Me.Height - 65 - 100
            txtHeizKw_Baujahr.Text = ""
            txtHeizKw_elektLeistung.Text = ""
            txtHeizKw_Energieträger.Text = ""
            txtHeizKw_Fabrikat.Text = ""
            txtHeizKw_thermLeistung.Text = ""
            txtHeizKw_Typ.Text = ""
        Else
            PanHeiz_BlockKw_Eingabe.Visible = True
            TPanStrom.RowStyles.Item(5).Height = 65 + 100
            TPanStrom.Height = TPanStrom.Height + 65 + 100
            Me.Height = Me.Height + 65 + 100
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for row 1 and the three txtWachanlage fields, with a step of 88 pixels.
    ''' </summary>
    Private Sub chkWachAnlage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWachAnlage.CheckedChanged
        If chkWachAnlage.Checked = False Then
            PanWachAnlage_Eingabe.Visible = False
            TPanStrom.RowStyles.Item(1).Height = 0
            TPanStrom.Height = TPanStrom.Height - 88
            Me.Height = Me.Height - 88
            txtWachanlage_Fabrikat.Text = ""
            txtWachanlage_Jahr.Text = ""
            txtWachanlage_Typ.Text = ""
        Else
            PanWachAnlage_Eingabe.Visible = True
            TPanStrom.RowStyles.Item(1).Height = 88
            TPanStrom.Height = TPanStrom.Height + 88
            Me.Height = Me.Height + 88
        End If
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Finalizes without calling SaveENData, so nothing typed since loading is written.
        RaiseFinalizedEvent()
    End Sub
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        SaveENData()

        RaiseFinalizedEvent()

    End Sub

    Private Sub PanStrom_EigErz_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanStrom_EigErz.Paint

    End Sub

    ''' <summary>
    ''' ValidateChildren raises Validating on the child controls, and any power field that fails to
    ''' parse stops the save. Finalized is raised only if SaveENData did not report an error.
    ''' </summary>
    Private Sub cmdOK_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If Me.ValidateChildren Then

            SaveENData()

            If m_SaveOk Then RaiseFinalizedEvent()
        Else
            MsgBox("Fehler beim Prüfen der Formulardaten! Bitte stellen sie alle Eingaben richtig!", MsgBoxStyle.Exclamation, "Prüfung...")
        End If
    End Sub
End Class
