' Tracks edits on a user control derived from uc_GDBBase and validates three numeric text boxes.
' On load, each TextBox and ComboBox in the control tree is wired to shared change and validating
' handlers. Data is then loaded with validation off, so the loaded text becomes each control's
' baseline. Later text that differs from its baseline goes to the registered handler, which sets
' Dirty and runs the control's parser, showing failures through an error provider. Save reuses the
' OK button's click handler.
Imports System.Windows.Forms
Imports TORTERIO.XMLStructure
Imports GarlaRen.ObjektMgmt

Partial Public Class uc_GDWA
    Inherits GarlaRen.uc_GDBBase

#Region " Windows Form-Designer generierter Code "

    ''' <summary>
    ''' InitializeComponent() ist als nicht vorgesehen, Controls zuzuweisen.
    ''' </summary>
    Private Sub RegisterControlValuesChangedEvents(ByVal Parent As Control, ByVal DestEventHandler As ControlValueChanged)
        Dim control As Control
        For Each control In Parent.Controls
            ' Recursing into every child covers controls inside nested containers. Matching
            ' compares exact type names, so subclasses of TextBox or ComboBox are not wired.
            If Parent.Controls.Count > 0 Then RegisterControlValuesChangedEvents(control, DestEventHandler)
            Select Case control.GetType.Name
                Case GetType(CheckBox).Name
                    AddHandler CType(control, CheckBox).CheckedChanged, AddressOf OnCheckBoxCheckedChanged
                Case GetType(TextBox).Name, GetType(ComboBox).Name
                    AddHandler control.TextChanged, AddressOf OnControlValueChanged
                    AddHandler control.Validating, AddressOf OnControlValidating
                    ' Keyed by control name, because OnControlValueChanged looks the handler up by
                    ' name, so tracked names must be unique across the tree.
                    m_RegisteredControls.Add(control.Name, DestEventHandler)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Property Dirty zeigt Änderungen in den Daten an.
    ''' In vielen Modulen wird dieses Member als Checksumme benutzt...
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return m_Dirty
        End Get
        Set(ByVal value As Boolean)
            m_Dirty = value
        End Set
    End Property

    Private Sub OnControlValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        If m_ChangeTrackingDisabled Then Return
        Select Case sender.GetType.Name
            Case GetType(TextBox).Name, GetType(ComboBox).Name
                Dim control As Control = sender
                ' The baseline is stored once per control and never updated, so every later text
                ' is compared with the first text seen, not with the previous one. A control first
                ' seen after loading was left empty by it.
                If Not m_OldControlValues.ContainsKey(control.Name) Then
                    m_OldControlValues.Add(control.Name, If(m_ValidatingDisabled, control.Text, String.Empty))
                End If
                If m_OldControlValues(control.Name) <> control.Text Then
                    ' A change from the baseline goes to the registered handler, which here is
                    ' GDWEditValueChanged, with the old and new text.
                    m_RegisteredControls(control.Name).Invoke(control, New ControlValueChangedEventArgs(m_OldControlValues(control.Name), control.Text))
                Else
                    ' Text back at its baseline skips the handler, so Dirty is not set, but it is
                    ' still validated to refresh the error icon.
                    If Not m_ValidatingDisabled Then ValidateControl(sender)
                End If
                ' Raised on every tracked text change, whether or not the text differs from the
                ' baseline.
                RaiseChangedEvent()
        End Select
    End Sub

    Private Sub GDWEditValueChanged(ByVal sender As Control, ByVal e As ControlValueChangedEventArgs)
        ' Validation is off while LoadEnData runs, so loaded values never set Dirty.
        If Not m_ValidatingDisabled Then
            Dirty = True
        End If

        Select Case sender.GetType.Name
            Case GetType(TextBox).Name, GetType(ComboBox).Name
                If Not m_ValidatingDisabled Then ValidateControl(sender)
        End Select
    End Sub

    Private Function ValidateControl(ByVal Control As Control) As Boolean
        ' A control without a parser always passes, and any earlier error on it is cleared.
        If Not m_ControlParsers.ContainsKey(Control.Name) Then
            m_errPro.SetError(Control, String.Empty)
            Return True
        End If
        m_errPro.SetIconAlignment(Control, ErrorIconAlignment.MiddleLeft)
        m_errPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
        Select Case Control.GetType.Name
            Case GetType(TextBox).Name, GetType(ComboBox).Name
                Dim parser As TORTERIO.Parsers.IParser = Me.m_ControlParsers(Control.Name)
                ' A parser registered as Nothing accepts any text.
                If Not parser Is Nothing Then
                    If Not parser.Parse(Control.Text) Then
                        m_errPro.SetError(Control, parser.ErrorText)
                        Return False
                    End If
                End If
        End Select
        m_errPro.SetError(Control, String.Empty)
        Return True
    End Function

    Private Sub OnControlValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Cancelling keeps focus in the control until its text parses.
        e.Cancel = Not ValidateControl(sender)
    End Sub

    Private Sub AddControlParsers()
        ' These three text boxes are parsed as Double values and show this message when parsing
        ' fails.
        m_ControlParsers.Add(txtWS_ungefSpeiVol_Zisterne.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Leistungsangabe!", True))
        m_ControlParsers.Add(txtWS_ungefSpeiVol_Öltank.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Leistungsangabe!", True))
        m_ControlParsers.Add(txtWS_ungefSpeiVol_sonstiges.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Leistungsangabe!", True))
    End Sub

    Public Sub New(ByVal dsLrooe As TORTERIODataSource, ByVal EnID As Integer, ByVal EnBerID As String, ByVal BlattNr As String, ByVal AllowWrite As Boolean)
        MyBase.New(dsLrooe, EnID, EnBerID, BlattNr, AllowWrite)
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        cmdOK.Enabled = AllowWrite
    End Sub

    Public Overrides Sub Save()
        ' Nothing is passed as the event arguments, so the click handler must not depend on them.
        cmdOK_Click(Me, Nothing)
    End Sub

    Private Sub uc_GDWA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Registration runs with change tracking off, so any TextChanged raised during it is
        ' ignored.
        m_ChangeTrackingDisabled = True
        RegisterControlValuesChangedEvents(Me, New ControlValueChanged(AddressOf Me.GDWEditValueChanged))
        m_ChangeTrackingDisabled = False
        ' Parsers must exist before any validation runs, so they are added before loading.
        AddControlParsers()
        ' During LoadEnData, each control's first text change stores the loaded text as its
        ' baseline and skips validation.
        m_ValidatingDisabled = True
        LoadEnData()
        m_ValidatingDisabled = False
    End Sub
#End Region

End Class
