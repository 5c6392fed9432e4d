Option Strict Off
Option Explicit On
Imports TORTERIO.Parsers


Partial Public Class Uc_GDB
    Inherits uc_GDBBase

#Region "Deklaration"

    Private m_EnableEvents As Boolean = True
#End Region


#Region "Eigene Implementierung des Editable- und Validierungsprozess"


#Region "Dynamische Control-Binding Überwachung"

    Private Sub RegisterControlValuesChangedEvents(ByVal Parent As Control, ByVal DestEventHandler As ControlValueChanged)
        Dim Ctrl As Control
        For Each Ctrl In Parent.Controls
            ' Rekursiver Aufruf für Controls, die wiederum Child-Controls
            ' enthalten -> die Reihenfolge ist nicht vertauschbar, da ansonsten
            ' die Child-Controls bei einer Änderung vor dem Parent-Control
            ' reagieren würden!
            If Parent.Controls.Count > 0 Then RegisterControlValuesChangedEvents(Ctrl, DestEventHandler)


            ' Nur bestimmte Controls überwachen:
            Select Case Ctrl.GetType().Name
                ' The match is on the exact type name, so controls derived from TextBox or
                ' ComboBox are not monitored.
                Case GetType(CheckBox).Name
                    AddHandler CType(Ctrl, CheckBox).CheckedChanged, AddressOf OnCheckBoxCheckedChanged
                Case GetType(TextBox).Name, GetType(ComboBox).Name
                    AddHandler Ctrl.TextChanged, AddressOf OnControlValueChanged
                    AddHandler Ctrl.Validating, AddressOf OnControlValidating
                    ' Wird hier vollständig für alle Controls vorbereitet, daher sind über die
                    ' registrierte Liste keine collections mehr erzeugt werden...!
                    m_RegisteredControls.Add(Ctrl.Name, DestEventHandler)
            End Select
        Next
    End Sub


    Public Property Dirty() As Boolean
        Get
            Return m_Dirty
        End Get
        Set(ByVal Value As Boolean)
            m_Dirty = Value
        End Set
    End Property


    Private Sub OnControlValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Neu: mit Vergleich der alten Werte, da diese Ereignis
        ' ansonsten bei jeder erreichenden Aktion ausgelöst wird!
        If m_ChangeTrackingDisabled = False Then

            Select Case sender.GetType().Name
                Case GetType(TextBox).Name, GetType(ComboBox).Name
                    ' Nur bestimmte Controls zulassen:
                    Dim Ctrl As Control = sender

                    ' A first change seen during loading stores the loaded text as the baseline;
                    ' a first change seen after loading compares against an empty baseline so that
                    ' it raises the change handler.
                    If m_OldControlValues.ContainsKey(Ctrl.Name) = False Then
                        If m_ValidatingDisabled Then
                            m_OldControlValues.Add(Ctrl.Name, Ctrl.Text)
                        Else
                            m_OldControlValues.Add(Ctrl.Name, String.Empty)
                        End If
                    End If

                    Dim OldValue As String = m_OldControlValues.Item(Ctrl.Name)

                    ' Werte wirklich geändert?
                    ' this method is also fired on "onLeave" an therefore checks whether the Value has really changed
                    If OldValue <> Ctrl.Text Then
                        Dim Target As ControlValueChanged = m_RegisteredControls.Item(Ctrl.Name)
                        ' Die Event-Handler der eigenen Implementierung (GDWEditValueChanged) auslösen:
                        Target.Invoke(Ctrl, New ObjektMgmt.ControlValueChangedEventArgs(OldValue, Ctrl.Text))
                    Else
                        ' wenn es sich nicht um eine Wertänderung handelt, muss das Feld trotzdem validiert
                        ' werden. Dieses, da auch gelöschte werte neu überprüft werden müssen.
                        ' Dies passiert soblad der User das Feld wieder verlässt.
                        If m_ValidatingDisabled = False Then ValidateControl(sender)
                    End If

                    ' raise all event handlers
                    RaiseChangedEvent()

            End Select

        End If
    End Sub

    Private Sub GDWEditValueChanged(ByVal sender As System.Windows.Forms.Control, ByVal e As ObjektMgmt.ControlValueChangedEventArgs)
        ' Only marks the sheet dirty while validation is enabled, so values written by LoadEnData
        ' in Uc_GDB_Load do not count as user changes.
        If m_ValidatingDisabled = False Then Me.Dirty = True

        ' Parsers auslösen:
        Select Case sender.GetType().Name
            Case GetType(TextBox).Name, GetType(ComboBox).Name

                If m_ValidatingDisabled = False Then ValidateControl(sender)

        End Select
    End Sub

#End Region

#Region "Dynamischer Validierungsprozess"

    ''' <summary>
    ''' Validiert die Eingaben eines Controls:
    ''' </summary>
    Private Function ValidateControl(ByVal Control As Control) As Boolean

        ' Controls without a parser always pass and have any shown error cleared.
        If m_ControlParsers.ContainsKey(Control.Name) Then
            m_errPro.SetIconAlignment(Control, ErrorIconAlignment.MiddleLeft)
            m_errPro.BlinkStyle = ErrorBlinkStyle.NeverBlink


            ' Text-Felder validieren:
            Select Case Control.GetType().Name
                Case GetType(TextBox).Name, GetType(ComboBox).Name

                    Dim m_Parser As IParser = m_ControlParsers.Item(Control.Name)

                    ' A control registered with no parser counts as valid.
                    If m_Parser Is Nothing = False Then
                        If m_Parser.Parse(Control.Text) = False Then
                            ' The error icon stays on the control until a later validation of the
                            ' same control succeeds.
                            m_errPro.SetError(Control, m_Parser.ErrorText)
                            Return False
                        End If
                    End If
            End Select

        End If

        ' Bei kompletter Validierung und kein Fehler vorliegend, die Fehlermeldungen
        ' bei Verlassen entfernen, ansonsten ggf. manuell entfernen...:
        m_errPro.SetError(Control, String.Empty)
        Return True

    End Function

    Private Sub OnControlValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Cancelling keeps the focus in the control until its text passes the parser.
        e.Cancel = ValidateControl(sender) = False
    End Sub

#End Region

#End Region


#Region "Private Methoden"
    ''' <summary>
    ''' Parsers are looked up by control name, so this must run after InitializeComponent; until it
    ''' has run, ValidateControl finds no parser and accepts every entry.
    ''' </summary>
    Private Sub AddControlParsers()

        ' Thickness takes whole numbers only; all other fields accept decimal values.
        m_ControlParsers.Add(txtAW_Dicke.Name, New IntParser("Keine gültige Dicke! (Bitte nur ganze Zahlen eingeben)", True))
        m_ControlParsers.Add(txtAW_Fläche.Name, New DoubleParser("Keine gültige Fläche!", True))
        m_ControlParsers.Add(txtAW_kWert.Name, New DoubleParser("Kein gültiger kWert!", True))
        m_ControlParsers.Add(txtAT_GesFläche.Name, New DoubleParser("Keine gültige Fläche!", True))
        m_ControlParsers.Add(txtAT_kWert.Name, New DoubleParser("Kein gültiger kWert!", True))
        m_ControlParsers.Add(txtF_FesFläche.Name, New DoubleParser("Keine gültige Fläche!", True))
        m_ControlParsers.Add(txtF_kWert.Name, New DoubleParser("Kein gültiger kWert!", True))
        m_ControlParsers.Add(txtsGF_GesFläche.Name, New DoubleParser("Keine gültige Fläche!", True))
        m_ControlParsers.Add(txtsGF_kWert.Name, New DoubleParser("Kein gültiger kWert!", True))
        m_ControlParsers.Add(txtKD_Fläche.Name, New DoubleParser("Keine gültige Fläche!", True))
        m_ControlParsers.Add(txtKD_kWert.Name, New DoubleParser("Kein gültiger kWert!", True))
        m_ControlParsers.Add(txtKDeF_Fläche.Name, New DoubleParser("Keine gültige Fläche!", True))
        m_ControlParsers.Add(txtKDeF_kWert.Name, New DoubleParser("Kein gültiger kWert!", True))
        m_ControlParsers.Add(txtOGD_Fläche.Name, New DoubleParser("Keine gültige Fläche!", True))
        m_ControlParsers.Add(txtOGD_kWert.Name, New DoubleParser("Kein gültiger kWert!", True))
        m_ControlParsers.Add(txtOGDDS_Fläche.Name, New DoubleParser("Keine gültige Fläche!", True))
        m_ControlParsers.Add(txtOGDDS_kWert.Name, New DoubleParser("Kein gültiger kWert!", True))
        m_ControlParsers.Add(txtOGDDS_Steig.Name, New DoubleParser("Keine gültige Steigungsangabe!", True))

    End Sub
#End Region

#Region "Public Methoden"
    ''' <summary>
    ''' Calls the OK handler directly with no event arguments, so that handler must not rely on e,
    ''' and the Enabled state set in New does not stop this call.
    ''' </summary>
    Public Overrides Sub Save()
        cmdOK_Click(Me, Nothing)
    End Sub
#End Region

#Region "Objektspezifischer Code (übernommen nach L4160, d.h. bis hier auch nach GDB)"

    Public Sub New(ByVal dsLrooe As TORTERIO.XMLStructure.TORTERIODataSource, ByVal EnID As Integer, ByVal EnBerID As String, ByVal BlattNr As String, ByVal AllowWrite As Boolean)
        MyBase.New(dsLrooe, EnID, EnBerID, BlattNr, AllowWrite)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.cmdOK.Enabled = AllowWrite
    End Sub


    Private Sub Uc_GDB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Sorgt für Übernahme der Control-Werte in den recordset:
        Me.m_ChangeTrackingDisabled = True
        RegisterControlValuesChangedEvents(Me, AddressOf GDWEditValueChanged)
        Me.m_ChangeTrackingDisabled = False

        'register validation process
        AddControlParsers()

        'to load original values into the controls using the lost_focus events
        Me.m_ValidatingDisabled = True
        LoadEnData()
        Me.m_ValidatingDisabled = False

    End Sub
#End Region

End Class
