' Edits one sheet row of table T_GD_L, keyed by area id, sub-area id and sheet number, and also
' shows header values from T_UEnergiebereich that are never written back. On load it hooks change
' and validation handlers onto every TextBox, ComboBox and CheckBox in the control tree and
' attaches parsers to the count and output fields. It then fills the controls from the database
' while validation is switched off, so the loaded values become the baselines that later edits are
' compared against. Edits mark the sheet Dirty and are checked by the parsers, with errors shown
' through m_errPro. OK or Save validates all children, writes the row with an UPDATE and raises
' the finalized event only on success, while Cancel raises it without writing.
Imports GarlaRen.ObjektMgmt

Public Class Uc_GDL
    Inherits GarlaRen.uc_GDBBase

    'ValuesChanged-Handling begins here...
    Private Sub RegisterControlValuesChangedEvents(ByVal Parent As Control, ByVal DestEventHandler As ControlValueChanged)
        ' Walks the tree depth first: each child's own children are registered before the child's
        ' type is checked, so controls inside panels or group boxes are reached at any nesting
        ' depth.
        For Each Control As Control In Parent.Controls
            If Parent.Controls.Count > 0 Then
                Call RegisterControlValuesChangedEvents(Control, DestEventHandler)
            End If
            ' Matches the exact type name only. Subclasses of TextBox or ComboBox are never
            ' tracked. Ticking a CheckBox sets Dirty but validates nothing.
            Select Case Control.GetType.Name
                Case GetType(CheckBox).Name
                    AddHandler CType(Control, CheckBox).CheckedChanged, AddressOf OnCheckBoxCheckedChanged
                Case GetType(TextBox).Name, GetType(ComboBox).Name
                    AddHandler Control.TextChanged, AddressOf OnControlValueChanged
                    AddHandler Control.Validating, AddressOf OnControlValidating
                    ' Keyed by control name; OnControlValueChanged later looks up the handler by
                    ' the sender's name. Every TextBox and ComboBox gets the same handler, the one
                    ' passed in from Uc_GDL_Load.
                    m_RegisteredControls.Add(Control.Name, DestEventHandler)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' GDWEditValueChanged is the only code here that sets this, and only while validation is
    ''' active, so values loaded from the database do not make the sheet dirty.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return m_Dirty
        End Get
        Set(ByVal Value As Boolean)
            m_Dirty = Value
        End Set
    End Property

    ''' <summary>
    ''' The first TextChanged seen for a control during load stores the database value as its
    ''' baseline and invokes no handler. A field not filled during load has an empty baseline, so
    ''' only later edits count as changes.
    ''' </summary>
    Private Sub OnControlValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        If m_ChangeTrackingDisabled Then Exit Sub
        Select Case sender.GetType.Name
            Case GetType(TextBox).Name, GetType(ComboBox).Name
                Dim ctrl As Control = CType(sender, Control)
                If Not m_OldControlValues.ContainsKey(ctrl.Name) Then m_OldControlValues.Add(ctrl.Name, If(m_ValidatingDisabled, ctrl.Text, String.Empty))

                ' The baseline is added once and never replaced, so every comparison is against
                ' the loaded value. For example, loaded "12" and typed "123" invokes the handler
                ' with old "12" and new "123". Typing back to "12" takes the Else branch and only
                ' revalidates.
                If m_OldControlValues(ctrl.Name) <> ctrl.Text Then
                    m_RegisteredControls.Item(ctrl.Name).Invoke(ctrl, New ControlValueChangedEventArgs(m_OldControlValues(ctrl.Name), ctrl.Text))
                Else
                    If Not m_ValidatingDisabled Then
                        ValidateControl(CType(sender, Control))
                    End If
                End If
                ' Runs after every tracked TextChanged, including the baseline-setting ones during
                ' load and edits that restore the original text.
                Call RaiseChangedEvent()
        End Select
    End Sub

    Private Sub GDWEditValueChanged(ByVal sender As Control, ByVal e As ControlValueChangedEventArgs)
        ' m_ValidatingDisabled is True only while Uc_GDL_Load runs LoadEnData, so this marks only
        ' user edits.
        If Not m_ValidatingDisabled Then Dirty = True
        Select Case sender.GetType.Name
            Case GetType(TextBox).Name, GetType(ComboBox).Name
                If Not m_ValidatingDisabled Then
                    ' Revalidating on each change keeps the error icon in step with the text as it
                    ' is typed, not only when focus leaves the field.
                    ValidateControl(sender)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Returns False only when a parser is registered under the control's name, is not Nothing and
    ''' rejects the text. In every other case it clears any earlier error and returns True, so
    ''' controls without a parser always pass.
    ''' </summary>
    Private Function ValidateControl(ByVal Control As Control) As Boolean
        If m_ControlParsers.ContainsKey(Control.Name) Then
            ' The icon alignment and blink style are set before SetError, so the icon appears on
            ' the left of the field and does not blink.
            m_errPro.SetIconAlignment(Control, ErrorIconAlignment.MiddleLeft)
            m_errPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
            Dim Parser As TORTERIO.Parsers.IParser
            Select Case Control.GetType.Name
                Case GetType(TextBox).Name, GetType(ComboBox).Name
                    Parser = m_ControlParsers(Control.Name)
                    If Parser IsNot Nothing AndAlso Not Parser.Parse(Control.Text) Then
                        m_errPro.SetError(Control, Parser.ErrorText)
                        Return False
                    End If
            End Select
        End If
        m_errPro.SetError(Control, String.Empty)
        Return True
    End Function

    Private Sub OnControlValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' A cancelled Validating event keeps focus in the control and makes ValidateChildren in
        ' cmdOK_Click return False, which blocks the save.
        e.Cancel = Not ValidateControl(CType(sender, Control))
    End Sub

    ''' <summary>
    ''' Keys are control names, the same keys used by m_RegisteredControls and m_OldControlValues.
    ''' Count fields get an integer parser and heating-output fields get a double parser. Fields not
    ''' listed, such as txtAbsaug_elGesLeistung and the free-text boxes, always validate.
    ''' </summary>
    Private Sub AddControlParsers()
        m_ControlParsers.Add(txtLW_LHUmluft_Anzahl.Name, New TORTERIO.Parsers.IntParser("Keine gültige Anzahl! (Bitte nur ganze Zahlen eingeben)", True))
        m_ControlParsers.Add(txtLW_LHUmluft_Hleistung.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Heizleistung!", True))
        m_ControlParsers.Add(txtLW_LHZuluft_Anzahl.Name, New TORTERIO.Parsers.IntParser("Keine gültige Anzahl! (Bitte nur ganze Zahlen eingeben)", True))
        m_ControlParsers.Add(txtLW_LHZuluft_Hleistung.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Heizleistung!", True))
        m_ControlParsers.Add(txtLW_sonstiges_Anzahl.Name, New TORTERIO.Parsers.IntParser("Keine gültige Anzahl! (Bitte nur ganze Zahlen eingeben)", True))
        m_ControlParsers.Add(txtLW_sonstiges_Hleistung.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Heizleistung!", True))
        m_ControlParsers.Add(txtLW_ZuLuftew_Anzahl.Name, New TORTERIO.Parsers.IntParser("Keine gültige Anzahl! (Bitte nur ganze Zahlen eingeben)", True))
        m_ControlParsers.Add(txtLW_ZuLuftew_Hleistung.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Heizleistung!", True))
        m_ControlParsers.Add(txtAbsaug_Anzahl.Name, New TORTERIO.Parsers.IntParser("Keine gültige Anzahl! (Bitte nur ganze Zahlen eingeben)", True))

    End Sub
    'ValuesChanged-Handling ends here...

    Public Sub New(ByVal dsLrooe As TORTERIO.XMLStructure.TORTERIODataSource, ByVal EnID As Integer, ByVal EnBerID As String, ByVal BlattNr As String, ByVal AllowWrite As Boolean)
        MyBase.New(dsLrooe, EnID, EnBerID, BlattNr, AllowWrite)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Without write permission the OK button is disabled. Save still reaches the same handler
        ' directly.
        cmdOK.Enabled = AllowWrite
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
    Public Overrides Sub Save()
        ' Passing Nothing as EventArgs is harmless because cmdOK_Click never reads e. Save
        ' therefore follows exactly the validate, write and finalize path of the button.
        cmdOK_Click(Me, Nothing)
    End Sub

    ''' <summary>
    ''' The order matters. Handlers are registered first with tracking off, and parsers are added
    ''' before any validation can run. The data is then loaded with validating off, so each database
    ''' value becomes its control's baseline without validation or Dirty. Only edits made after this
    ''' point count as changes.
    ''' </summary>
    Private Sub Uc_GDL_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_ChangeTrackingDisabled = True
        Call RegisterControlValuesChangedEvents(Me, AddressOf GDWEditValueChanged)
        m_ChangeTrackingDisabled = False
        Call AddControlParsers()
        m_ValidatingDisabled = True
        Call LoadEnData()
        m_ValidatingDisabled = False
    End Sub

    ''' <summary>
    ''' Runs two reads on one command over one open connection and uses only the first row of each.
    ''' On an exception it shows a message and closes the connection, and controls filled before the
    ''' failure keep their new text.
    ''' </summary>
    Public Overrides Sub LoadEnData()
        Try
            m_dslrooe.OpenConnection()
            Dim lcmd As IDbCommand = m_dslrooe.Connection.CreateCommand
            lcmd.CommandText = "SELECT * FROM T_UEnergiebereich WHERE EnBereichID = @enid AND UEnBereichID = @uenid"
            ' The enid and Uenid parameters carry m_EnID and m_EnBerID. The second query binds the
            ' same pair again after the parameters are cleared.
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnID))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("Uenid", m_EnBerID))
            Dim lreader As IDataReader = lcmd.ExecuteReader
            If lreader.Read Then
                txtAnschrift1.Text = Trim(lreader.Item("Anschr_Name").ToString)
                txtAnschrift2.Text = Trim(lreader.Item("Anschr_Strasse").ToString)
                ' Postcode and town are trimmed separately and joined by a space. For example,
                ' "1234" and "A" give "1234 A", and two empty columns give a single space.
                txtAnschrift3.Text = Trim(lreader.Item("Anschr_PLZ").ToString) & " " & Trim(lreader.Item("Anschr_Ort").ToString)
                txtEBBAbkuerzung.Text = Trim(lreader.Item("UEnBereich_Benennung_Kurz").ToString)
                txtJahr.Text = Trim(lreader.Item("Jahr").ToString)
                txtCodenr.Text = Trim(lreader.Item("CodeNR").ToString)
            End If
            lreader.Close()
            lreader.Dispose()

            ' The parameters are cleared before the command is reused, so the second statement
            ' gets a fresh set that also includes the sheet number.
            lcmd.Parameters.Clear()
            lcmd.CommandText = "SELECT * FROM T_GD_L WHERE EnBereichID = @enid AND UEnBereichID = @uenid AND BlattNR = @blattnr"
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnID))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("Uenid", m_EnBerID))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("Blattnr", m_BlattNr))
            lreader = lcmd.ExecuteReader
            If lreader.Read Then
                ' The sheet number and the header fields above are only displayed. SaveENData
                ' writes none of them and uses m_BlattNr as the key instead.
                txtBlattnr.Text = lreader.Item("Blattnr").ToString
                ' Every check box goes through DBVal2Bool, so only a stored -1 ticks a box.
                chkLKA_Lüftungsanlag.Checked = DBVal2Bool(lreader.Item("BetrD_Luftanl_vorh"))
                chkLKA_Lüftungsanlag_jahr.Checked = DBVal2Bool(lreader.Item("BetrD_Luftanl_Jahr"))
                chkLKA_Lüftungsanlag_monat.Checked = DBVal2Bool(lreader.Item("BetrD_Luftanl_Monatl"))
                chkLKA_Lüftungsanlag_stunden.Checked = DBVal2Bool(lreader.Item("BetrD_Luftanl_Stundl"))
                chkLKA_Lufterwärm.Checked = DBVal2Bool(lreader.Item("BetrD_Lufterw_Vorh"))
                chkLKA_Lufterwärm_jahr.Checked = DBVal2Bool(lreader.Item("BetrD_Lufterw_Jahr"))
                chkLKA_Lufterwärm_monat.Checked = DBVal2Bool(lreader.Item("BetrD_Lufterw_Monatl"))
                chkLKA_Lufterwärm_stunde.Checked = DBVal2Bool(lreader.Item("BetrD_Lufterw_Stundl"))
                chkLKA_Luftkühl.Checked = DBVal2Bool(lreader.Item("BetrD_Luftk_Vorh"))
                chkLKA_Luftkühl_jahr.Checked = DBVal2Bool(lreader.Item("BetrD_Luftk_Jahr"))
                chkLKA_Luftkühl_monat.Checked = DBVal2Bool(lreader.Item("BetrD_Luftk_Monatl"))
                chkLKA_Luftkühl_stunden.Checked = DBVal2Bool(lreader.Item("BetrD_Luftk_Stundl"))
                chkLKA_Abluft.Checked = DBVal2Bool(lreader.Item("BetrD_AblWRueck_Vorh"))
                chkLKA_Abluft_jahr.Checked = DBVal2Bool(lreader.Item("BetrD_AblWRueck_Jahr"))
                chkLKA_Abluft_monat.Checked = DBVal2Bool(lreader.Item("BetrD_AblWRueck_Monatl"))
                chkLKA_Abluft_stunden.Checked = DBVal2Bool(lreader.Item("BetrD_AblWRueck_Stundl"))
                chkLKA_Klima.Checked = DBVal2Bool(lreader.Item("BetrD_Klimaanl_Vorh"))
                chkLKA_Klima_jahr.Checked = DBVal2Bool(lreader.Item("BetrD_Klimaanl_Jahr"))
                chkLKA_Klima_monat.Checked = DBVal2Bool(lreader.Item("BetrD_Klimaanl_Monatl"))
                chkLKA_Klima_stunden.Checked = DBVal2Bool(lreader.Item("BetrD_Klimaanl_Stundl"))
                chkLKA_Absaug.Checked = DBVal2Bool(lreader.Item("BetrD_Abs_vorh"))
                chkLKA_Absaug_jahr.Checked = DBVal2Bool(lreader.Item("BetrD_Abs_Jahr"))
                chkLKA_Absaug_monat.Checked = DBVal2Bool(lreader.Item("BetrD_Abs_Monatl"))
                chkLKA_Absaug_stunden.Checked = DBVal2Bool(lreader.Item("BetrD_Abs_Stundl"))
                ' Text columns are loaded untrimmed, unlike the header fields. SaveENData trims
                ' them before writing.
                txtLKA_sonstiges.Text = lreader.Item("BetrDauer_Sonstiges_Beschr").ToString
                chkLKA_sonstiges_jahr.Checked = DBVal2Bool(lreader.Item("BetrD_Sonstiges_Jahr"))
                chkLKA_sonstiges_monat.Checked = DBVal2Bool(lreader.Item("BetrD_Sonstiges_Monatl"))
                chkLKA_sonstiges_stunden.Checked = DBVal2Bool(lreader.Item("BetrD_Sonstiges_Stundl"))
                txtLW_ZHeizung.Text = lreader.Item("Lufterw_ZentrH").ToString
                txtLW_GasLufterwärmer.Text = lreader.Item("Lufterw_GasLuft").ToString
                txtLW_elektrisch.Text = lreader.Item("Lufterw_Elektr").ToString
                txtLW_sonstiges.Text = lreader.Item("Lufterw_Sonstiges").ToString
                ' These parsed fields fire TextChanged as they are filled. With validating off,
                ' that stores the text as the baseline without running the parser, even if the
                ' stored value would fail it.
                txtLW_ZuLuftew_Anzahl.Text = lreader.Item("Lufterw_Zulufterw_Anz").ToString
                txtLW_ZuLuftew_Hleistung.Text = lreader.Item("Lufterw_Zulufterw_Leistung").ToString
                txtLW_LHUmluft_Anzahl.Text = lreader.Item("Lufterw_LuftErh_Uml_Anz").ToString
                txtLW_LHUmluft_Hleistung.Text = lreader.Item("Lufterw_LuftErh_Uml_Leistung").ToString
                txtLW_LHZuluft_Anzahl.Text = lreader.Item("Lufterw_LuftErh_Zul_Anz").ToString
                txtLW_LHZuluft_Hleistung.Text = lreader.Item("Lufterw_LuftErh_Zul_Leistung").ToString
                txtLW_sonstiges_Anzahl.Text = lreader.Item("Lufterw_LuftErh_sonstiges_Anz").ToString
                txtLW_sonstiges_Hleistung.Text = lreader.Item("Lufterw_LuftErh_sonstiges_Leistung").ToString
                txtAbsaug_Anzahl.Text = lreader.Item("Abs_Anz").ToString
                txtAbsaug_elGesLeistung.Text = lreader.Item("Abs_Leistungen").ToString
                txtAnmerkung.Text = lreader.Item("Anmerkung").ToString
            End If
            lreader.Close()
            lreader.Dispose()
            lcmd.Dispose()
            m_dslrooe.CloseConnection()
        Catch ex As Exception
            MsgBox("Fehler beim Laden der Formulardaten!" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Fehler...")
            m_dslrooe.CloseConnection()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the value compares equal to -1, the number CInt gives for a checked
    ''' box in SaveENData. For example, -1 gives True, while 0, 1, DBNull and Nothing give False.
    ''' </summary>
    Private Function DBVal2Bool(ByVal obj As Object) As Boolean

        If Not IsDBNull(obj) AndAlso Not obj Is Nothing Then
            If obj = -1 Then
                'Ist angehakt
                Return True
            Else
                'Ist nicht angehakt
                Return False
            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Turns trimmed text into a Double or DBNull. For example, "" gives DBNull and "3" gives 3.0.
    ''' Text that CDbl cannot convert also gives DBNull through the Catch, so a bad value clears the
    ''' column instead of failing the save. CDbl follows the current culture, so the decimal
    ''' separator depends on it.
    ''' </summary>
    Private Function DBStr2doub(ByVal valstr As String) As Object
        Try
            If valstr = String.Empty Then
                Return DBNull.Value
            End If
            Return CDbl(valstr)
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function

    ''' <summary>
    ''' m_SaveOk starts False and becomes True only after the UPDATE completed without an exception.
    ''' cmdOK_Click reads it to decide whether to raise the finalized event.
    ''' </summary>
    Private Sub SaveENData()
        ' lcmd stays Nothing until CreateCommand, which is why the Catch checks it before
        ' disposing when OpenConnection throws.
        Dim lcmd As IDbCommand
        m_SaveOk = False
        Try
            m_dslrooe.OpenConnection()
            lcmd = m_dslrooe.Connection.CreateCommand
            ' The UPDATE changes only a row already matching the three keys and inserts nothing.
            lcmd.CommandText = "UPDATE T_GD_L " &
"SET BetrD_Luftanl_vorh = @BLA_v,BetrD_Luftanl_Jahr = @BLA_J,BetrD_Luftanl_Monatl = @BLA_M,BetrD_Luftanl_Stundl = @BLA_S," &
"BetrD_Lufterw_Vorh = @BLW_V,BetrD_Lufterw_Jahr = @BLW_J,BetrD_Lufterw_Monatl = @BLW_M,BetrD_Lufterw_Stundl = @BLW_S," &
"BetrD_Luftk_Vorh = @BLK_V,BetrD_Luftk_Jahr = @BLK_J,BetrD_Luftk_Monatl = @BLK_M,BetrD_Luftk_Stundl = @BLK_S," &
"BetrD_AblWRueck_Vorh = @BAR_V,BetrD_AblWRueck_Jahr = @BAR_J,BetrD_AblWRueck_Monatl = @BAR_M,BetrD_AblWRueck_Stundl = @BAR_S," &
"BetrD_Klimaanl_Vorh = @BKA_V,BetrD_Klimaanl_Jahr = @BKA_J,BetrD_Klimaanl_Monatl = @BKA_M,BetrD_Klimaanl_Stundl = @BKA_S," &
"BetrD_Abs_vorh = @BA_V,BetrD_Abs_Jahr = @BA_J,BetrD_Abs_Monatl = @BA_M,BetrD_Abs_Stundl = @BA_S," &
"BetrDauer_Sonstiges_Beschr = @BDS_B,BetrD_Sonstiges_Jahr = @BDS_J,BetrD_Sonstiges_Monatl = @BDS_M,BetrD_Sonstiges_Stundl = @BDS_S," &
"Lufterw_ZentrH = @LZH,Lufterw_GasLuft = @LGL,Lufterw_Elektr = @LE,Lufterw_Sonstiges = @LS," &
"Lufterw_Zulufterw_Anz = @LZ_A,Lufterw_Zulufterw_Leistung = @LZ_L," &
"Lufterw_LuftErh_Uml_Anz = @LL_UA,Lufterw_LuftErh_Uml_Leistung = @LL_UL," &
"Lufterw_LuftErh_Zul_Anz = @LL_ZA,Lufterw_LuftErh_Zul_Leistung = @LL_ZL," &
"Lufterw_LuftErh_sonstiges_Anz = @LL_SA,Lufterw_LuftErh_sonstiges_Leistung = @LL_SL," &
"Abs_Anz = @AA,Abs_Leistungen = @AL WHERE EnBereichID=@enid AND UEnBereichID = @uenid AND BlattNR=@blattnr"
            ' CInt(True) is -1 and CInt(False) is 0, which DBVal2Bool reads back as ticked and
            ' unticked. The parameters are added in the order of their placeholders in the
            ' statement, which matters for providers that bind by position.
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BLA_v", CInt(chkLKA_Lüftungsanlag.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BLA_J", CInt(chkLKA_Lüftungsanlag_jahr.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BLA_M", CInt(chkLKA_Lüftungsanlag_monat.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BLA_S", CInt(chkLKA_Lüftungsanlag_stunden.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BLW_V", CInt(chkLKA_Lufterwärm.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BLW_J", CInt(chkLKA_Lufterwärm_jahr.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BLW_M", CInt(chkLKA_Lufterwärm_monat.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BLW_S", CInt(chkLKA_Lufterwärm_stunde.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BLK_V", CInt(chkLKA_Luftkühl.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BLK_J", CInt(chkLKA_Luftkühl_jahr.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BLK_M", CInt(chkLKA_Luftkühl_monat.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BLK_S", CInt(chkLKA_Luftkühl_stunden.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BAR_V", CInt(chkLKA_Abluft.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BAR_J", CInt(chkLKA_Abluft_jahr.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BAR_M", CInt(chkLKA_Abluft_monat.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BAR_S", CInt(chkLKA_Abluft_stunden.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BKA_V", CInt(chkLKA_Klima.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BKA_J", CInt(chkLKA_Klima_jahr.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BKA_M", CInt(chkLKA_Klima_monat.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BKA_S", CInt(chkLKA_Klima_stunden.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BA_V", CInt(chkLKA_Absaug.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BA_J", CInt(chkLKA_Absaug_jahr.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BA_M", CInt(chkLKA_Absaug_monat.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BA_S", CInt(chkLKA_Absaug_stunden.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BDS_B", Trim(txtLKA_sonstiges.Text)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BDS_J", CInt(chkLKA_sonstiges_jahr.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BDS_M", CInt(chkLKA_sonstiges_monat.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("BDS_S", CInt(chkLKA_sonstiges_stunden.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("LZH", Trim(txtLW_ZHeizung.Text)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("LGL", Trim(txtLW_GasLufterwärmer.Text)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("LE", Trim(txtLW_elektrisch.Text)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("LS", Trim(txtLW_sonstiges.Text)))
            ' Count and output fields go through DBStr2doub, so empty or unconvertible text is
            ' stored as NULL. Counts are sent as Double even though their parsers accept only
            ' whole numbers.
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("LZ_A", DBStr2doub((Trim(txtLW_ZuLuftew_Anzahl.Text)))))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("LZ_L", DBStr2doub((Trim(txtLW_ZuLuftew_Hleistung.Text)))))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("LL_UA", DBStr2doub((Trim(txtLW_LHUmluft_Anzahl.Text)))))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("LL_UL", DBStr2doub((Trim(txtLW_LHUmluft_Hleistung.Text)))))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("LL_ZA", DBStr2doub((Trim(txtLW_LHZuluft_Anzahl.Text)))))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("LL_ZL", DBStr2doub((Trim(txtLW_LHZuluft_Hleistung.Text)))))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("LL_SA", DBStr2doub((Trim(txtLW_sonstiges_Anzahl.Text)))))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("LL_SL", DBStr2doub((Trim(txtLW_sonstiges_Hleistung.Text)))))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("AA", DBStr2doub((Trim(txtAbsaug_Anzahl.Text)))))
            ' The total output is sent as trimmed text with no conversion, matching this field
            ' having no parser.
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("AL", Trim(txtAbsaug_elGesLeistung.Text)))
            ' The key parameters come last, in the same order as in the WHERE clause.
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnID))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("Uenid", m_EnBerID))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("Blattnr", m_BlattNr))
            lcmd.ExecuteNonQuery()
            lcmd.Dispose()
            m_dslrooe.CloseConnection()
        Catch ex As Exception
            MsgBox("Beim Speichern ist ein Fehler aufgetreten" & vbCr & vbCr & ex.Message, MsgBoxStyle.Critical, "Fehler beim Speichern")
            If lcmd IsNot Nothing Then lcmd.Dispose()
            m_dslrooe.CloseConnection()
            Exit Sub
        End Try
        ' Reached only when the Try block finished, because the Catch leaves early with m_SaveOk
        ' still False.
        m_SaveOk = True
        MsgBox("Formular erfolgreich gespeichert", MsgBoxStyle.Information, "Speichern")
    End Sub


    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' ValidateChildren raises Validating for the child controls, and any OnControlValidating
        ' that cancels makes it return False. In that case nothing is written, and the error icons
        ' set by ValidateControl stay visible next to the failing fields.
        If ValidateChildren() Then
            SaveENData()
            ' Raised only when the save worked, so after an error the sheet still counts as changed.
            If m_SaveOk Then RaiseFinalizedEvent()
        Else
            MsgBox("Fehler beim Prüfen der Formulardaten! Bitte stellen sie alle Eingaben richtig!", MsgBoxStyle.Exclamation, "Prüfung...")
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Finalizes without writing or resetting the controls, so the database keeps its last
        ' saved state.
        RaiseFinalizedEvent()
    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
