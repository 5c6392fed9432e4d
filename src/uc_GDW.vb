' Editor user control, derived from uc_GDBBase, that tracks edits to its text and combo boxes,
' checks their contents with parsers keyed by control name, and marks itself dirty. On load it
' walks the control tree to attach TextChanged and Validating handlers and registers the parsers.
' It then loads data with validation off, so each loaded text becomes that control's baseline. A
' text change that differs from the baseline goes to a registered callback, which sets Dirty and
' validates. A change that matches the baseline is validated directly, and both paths then raise
' the changed event.
Partial Public Class uc_GDW
    Inherits GarlaRen.uc_GDBBase

    ''' <summary>
    ''' Recurses into every child before matching the control itself, so boxes inside nested
    ''' containers are hooked too. Matching compares exact type names, so a class derived from
    ''' TextBox, ComboBox or CheckBox is skipped. Check boxes get only a CheckedChanged handler and
    ''' no entry in m_RegisteredControls.
    ''' </summary>
    Private Sub RegisterControlValuesChangedEvents(ByVal Parent As Control, ByVal DestEventHandler As uc_GDBBase.ControlValueChanged)
        For Each Ctrl As Control In Parent.Controls
            If Parent.Controls.Count > 0 Then
                RegisterControlValuesChangedEvents(Ctrl, DestEventHandler)
            End If
            Select Case Ctrl.GetType().Name
                Case GetType(CheckBox).Name
                    AddHandler CType(Ctrl, CheckBox).CheckedChanged, AddressOf OnCheckBoxCheckedChanged
                Case GetType(TextBox).Name, GetType(ComboBox).Name
                    AddHandler Ctrl.TextChanged, AddressOf OnControlValueChanged
                    AddHandler Ctrl.Validating, AddressOf OnControlValidating
                    ' The control name is the key OnControlValueChanged later uses to look up this
                    ' callback, so each hooked box needs a distinct name.
                    m_RegisteredControls.Add(Ctrl.Name, DestEventHandler)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' GDWEditValueChanged sets this to True after a real edit outside loading, but nothing shown
    ''' here sets it back to False. Retyping the loaded value therefore leaves it True.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return m_Dirty
        End Get
        Set(ByVal value As Boolean)
            m_Dirty = value
        End Set
    End Property

    ''' <summary>
    ''' The first TextChanged seen for a control during loading stores its current text as that
    ''' control's old value; a control first seen after loading gets an empty old value, since
    ''' loading left it empty. Later changes are compared against that stored value, not against the previous
    ''' keystroke. While validation is off during loading, the loaded texts become this baseline.
    ''' </summary>
    Private Sub OnControlValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The flag is set only while Load attaches handlers, so any TextChanged raised then
        ' neither stores a baseline nor raises events.
        If m_ChangeTrackingDisabled Then Return

        Select Case sender.GetType().Name
            Case GetType(TextBox).Name, GetType(ComboBox).Name
                Dim ctrl As Control = DirectCast(sender, Control)
                If Not m_OldControlValues.ContainsKey(ctrl.Name) Then
                    m_OldControlValues.Add(ctrl.Name, If(m_ValidatingDisabled, ctrl.Text, String.Empty))
                End If
                ' Example: the loaded text is "5" and the user types "7". Because "5" differs from
                ' "7", the callback gets old "5" and new "7", sets Dirty and validates. Typing "5"
                ' again matches the baseline, so only ValidateControl runs and Dirty stays True.
                If m_OldControlValues(ctrl.Name) <> ctrl.Text Then
                    m_RegisteredControls(ctrl.Name).Invoke(ctrl, New GarlaRen.ObjektMgmt.ControlValueChangedEventArgs(m_OldControlValues(ctrl.Name), ctrl.Text))
                Else
                    If Not m_ValidatingDisabled Then
                        ValidateControl(DirectCast(sender, Control))
                    End If
                End If
                ' This runs on both branches, so the changed event fires for every tracked change,
                ' including one that restores the baseline.
                RaiseChangedEvent()
        End Select
    End Sub

    ''' <summary>
    ''' Load registers this callback for text and combo boxes. If a control's text changes a second
    ''' time during LoadEnData, the change still reaches here. The m_ValidatingDisabled checks keep
    ''' such loading changes from setting Dirty or showing errors.
    ''' </summary>
    Private Sub GDWEditValueChanged(ByVal sender As Control, ByVal e As GarlaRen.ObjektMgmt.ControlValueChangedEventArgs)
        If Not m_ValidatingDisabled Then Dirty = True
        Select Case sender.GetType().Name
            Case GetType(TextBox).Name, GetType(ComboBox).Name
                If Not m_ValidatingDisabled Then
                    ValidateControl(sender)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Controls with no parser entry, or with a Nothing parser, fall through to clearing the error
    ''' and returning True. So only fields registered in AddControlParsers can fail. After a failed
    ''' parse the error stays until a later successful check clears it with the empty string.
    ''' </summary>
    Private Function ValidateControl(ByVal Control As Control) As Boolean
        If m_ControlParsers.ContainsKey(Control.Name) Then
            m_errPro.SetIconAlignment(Control, ErrorIconAlignment.MiddleLeft)
            m_errPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
            Select Case Control.GetType().Name
                Case GetType(TextBox).Name, GetType(ComboBox).Name
                    Dim Parser As TORTERIO.Parsers.IParser = m_ControlParsers(Control.Name)
                    If Parser IsNot Nothing Then
                        If Not Parser.Parse(Control.Text) Then
                            m_errPro.SetError(Control, Parser.ErrorText)
                            Return False
                        End If
                    End If
            End Select
        End If
        m_errPro.SetError(Control, String.Empty)
        Return True
    End Function

    Private Sub OnControlValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Cancelling Validating keeps focus in the control under WinForms rules, so the user
        ' cannot leave it until its text parses.
        e.Cancel = Not ValidateControl(DirectCast(sender, Control))
    End Sub


    ''' <summary>
    ''' Fields named ...Anzahl use IntParser, and the ...Leistung, ...Verbrauch, ...Heizleistung and
    ''' txtPWTemp fields use DoubleParser. txtZBsA_GesSpInhalt and txtZBsA_Wassertemp use IntParser.
    ''' Keys are control names, matching the lookups in ValidateControl.
    ''' </summary>
    Private Sub AddControlParsers()
        m_ControlParsers.Add(txtZB_ZHKAnzahl.Name, New TORTERIO.Parsers.IntParser("Keine gültige Anzahl! (Bitte nur ganze Zahlen eingeben)", True))
        m_ControlParsers.Add(txtZB_ZHKLeistung.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Leistungsangabe!", True))
        m_ControlParsers.Add(txtZB_WWHKAnzahl.Name, New TORTERIO.Parsers.IntParser("Keine gültige Anzahl! (Bitte nur ganze Zahlen eingeben)", True))
        m_ControlParsers.Add(txtZB_WWHKLeistung.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Leistungsangabe!", True))
        m_ControlParsers.Add(txtZB_GTAnzahl.Name, New TORTERIO.Parsers.IntParser("Keine gültige Anzahl! (Bitte nur ganze Zahlen eingeben)", True))
        m_ControlParsers.Add(txtZB_GTLeistung.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Leistungsangabe!", True))
        m_ControlParsers.Add(txtZB_EBAnzahl.Name, New TORTERIO.Parsers.IntParser("Keine gültige Anzahl! (Bitte nur ganze Zahlen eingeben)", True))
        m_ControlParsers.Add(txtZB_EBLeistung.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Leistungsangabe!", True))
        m_ControlParsers.Add(txtZB_FWAnzahl.Name, New TORTERIO.Parsers.IntParser("Keine gültige Anzahl! (Bitte nur ganze Zahlen eingeben)", True))
        m_ControlParsers.Add(txtZB_FWLeistung.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Leistungsangabe!", True))
        m_ControlParsers.Add(txtZB_sonstigesAnzahl.Name, New TORTERIO.Parsers.IntParser("Keine gültige Anzahl! (Bitte nur ganze Zahlen eingeben)", True))
        m_ControlParsers.Add(txtZB_sonstigesLeistung.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Leistungsangabe!", True))
        m_ControlParsers.Add(txtZBsA_GesSpInhalt.Name, New TORTERIO.Parsers.IntParser("Keine gültige Angabe! (Bitte nur ganze Zahlen eingeben)", True))
        m_ControlParsers.Add(txtZBsA_Wassertemp.Name, New TORTERIO.Parsers.IntParser("Keine gültige Temperatur! (Bitte nur ganze Zahlen eingeben)", True))
        m_ControlParsers.Add(txtDZB_EDAnzahl.Name, New TORTERIO.Parsers.IntParser("Keine gültige Anzahl! (Bitte nur ganze Zahlen eingeben)", True))
        m_ControlParsers.Add(txtDZB_EDGesLeistung.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Leistungsangabe!", True))
        m_ControlParsers.Add(txtDZB_EKAnzahl.Name, New TORTERIO.Parsers.IntParser("Keine gültige Anzahl! (Bitte nur ganze Zahlen eingeben)", True))
        m_ControlParsers.Add(txtDZB_EKGesLeistung.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Leistungsangabe!", True))
        m_ControlParsers.Add(txtDZB_GDAnzahl.Name, New TORTERIO.Parsers.IntParser("Keine gültige Anzahl! (Bitte nur ganze Zahlen eingeben)", True))
        m_ControlParsers.Add(txtDZB_GDGesLeistung.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Leistungsangabe!", True))
        m_ControlParsers.Add(txtDZB_sonstigesAnzahl.Name, New TORTERIO.Parsers.IntParser("Keine gültige Anzahl! (Bitte nur ganze Zahlen eingeben)", True))
        m_ControlParsers.Add(txtDZB_sonstigesGesLeistung.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Leistungsangabe!", True))
        m_ControlParsers.Add(txtWasserVerbrauch.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Verbrauchsangabe!", True))
        m_ControlParsers.Add(txtPW_Heizleistung.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Leistungsangabe!", True))
        m_ControlParsers.Add(txtPWTemp.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Temperatur!", True))
        m_ControlParsers.Add(txtPWVerbrauch.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Verbrauchsangabe!", True))
    End Sub


    Public Sub New(ByVal dsLrooe As TORTERIO.XMLStructure.TORTERIODataSource, ByVal EnID As Integer, ByVal EnBerID As String, ByVal BlattNr As String, ByVal AllowWrite As Boolean)
        MyBase.New(dsLrooe, EnID, EnBerID, BlattNr, AllowWrite)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' This runs after InitializeComponent because the button exists only from then on. When
        ' AllowWrite is False, OK stays disabled.
        cmdOK.Enabled = AllowWrite
    End Sub

    Public Overrides Sub Save()
        ' Saving takes the same path as clicking OK, with Nothing passed as the event args.
        cmdOK_Click(Me, Nothing)
    End Sub

    Private Sub uc_GDW_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The order matters. Tracking is off while handlers are attached, and parsers exist before
        ' any validation runs. Validation stays off through LoadEnData, so loaded values set the
        ' baseline without error icons or Dirty.
        m_ChangeTrackingDisabled = True
        RegisterControlValuesChangedEvents(Me, New uc_GDBBase.ControlValueChanged(AddressOf GDWEditValueChanged))
        m_ChangeTrackingDisabled = False
        AddControlParsers()

        m_ValidatingDisabled = True
        LoadEnData()
        m_ValidatingDisabled = False
    End Sub
End Class
