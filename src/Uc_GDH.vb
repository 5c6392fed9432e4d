Imports GarlaRen.ObjektMgmt

''' <summary>
''' Heating sheet GD-H. The header fields come from T_UEnergiebereich, and the heating fields from
''' one T_GD_H row keyed by EnBereichID, UEnBereichID and BlattNR. Built like its sibling sheets:
''' GDBView creates it by reflection with (data source, EnID, UEnBereichID, BlattNr, AllowWrite).
''' </summary>
Public Class Uc_GDH
    Inherits GarlaRen.uc_GDBBase

    ''' <summary>
    ''' Hooks every TextBox and ComboBox of the sheet, however deep, keyed by control name. Check
    ''' boxes are not tracked, as on the sibling sheets.
    ''' </summary>
    Private Sub RegisterControlValuesChangedEvents(ByVal Parent As Control, ByVal DestEventHandler As ControlValueChanged)
        For Each Control As Control In Parent.Controls
            If Control.Controls.Count > 0 Then
                Call RegisterControlValuesChangedEvents(Control, DestEventHandler)
            End If
            Select Case Control.GetType.Name
                Case GetType(CheckBox).Name
                    AddHandler CType(Control, CheckBox).CheckedChanged, AddressOf OnCheckBoxCheckedChanged
                Case GetType(TextBox).Name, GetType(ComboBox).Name
                    AddHandler Control.TextChanged, AddressOf OnControlValueChanged
                    AddHandler Control.Validating, AddressOf OnControlValidating
                    m_RegisteredControls.Add(Control.Name, DestEventHandler)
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

    ''' <summary>
    ''' The first text seen for a control during loading is its baseline; a control first seen
    ''' after loading has an empty one. Later text that differs from it calls the
    ''' registered handler; text equal to it is only validated.
    ''' </summary>
    Private Sub OnControlValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        If m_ChangeTrackingDisabled Then Exit Sub
        Dim ctrl As Control = CType(sender, Control)
        If Not m_OldControlValues.ContainsKey(ctrl.Name) Then m_OldControlValues.Add(ctrl.Name, If(m_ValidatingDisabled, ctrl.Text, String.Empty))

        If m_OldControlValues(ctrl.Name) <> ctrl.Text Then
            m_RegisteredControls.Item(ctrl.Name).Invoke(ctrl, New ControlValueChangedEventArgs(m_OldControlValues(ctrl.Name), ctrl.Text))
        ElseIf Not m_ValidatingDisabled Then
            ValidateControl(ctrl)
        End If
        Call RaiseChangedEvent()
    End Sub

    Private Sub GDHEditValueChanged(ByVal sender As Control, ByVal e As ControlValueChangedEventArgs)
        If Not m_ValidatingDisabled Then
            Dirty = True
            ValidateControl(sender)
        End If
    End Sub

    ''' <summary>
    ''' Controls without a parser always pass and have any error icon cleared.
    ''' </summary>
    Private Function ValidateControl(ByVal Control As Control) As Boolean
        If m_ControlParsers.ContainsKey(Control.Name) Then
            m_errPro.SetIconAlignment(Control, ErrorIconAlignment.MiddleLeft)
            m_errPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
            Dim Parser As TORTERIO.Parsers.IParser = m_ControlParsers(Control.Name)
            If Parser IsNot Nothing AndAlso Not Parser.Parse(Control.Text) Then
                m_errPro.SetError(Control, Parser.ErrorText)
                Return False
            End If
        End If
        m_errPro.SetError(Control, String.Empty)
        Return True
    End Function

    Private Sub OnControlValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Cancelling keeps focus in the invalid field and makes ValidateChildren in cmdOK_Click
        ' return False.
        e.Cancel = Not ValidateControl(CType(sender, Control))
    End Sub

    ''' <summary>
    ''' Only the output and the two counts are checked; the other fields take any text.
    ''' </summary>
    Private Sub AddControlParsers()
        m_ControlParsers.Add(txtKessel_Leistung.Name, New TORTERIO.Parsers.DoubleParser("Keine gültige Leistungseingabe!", True))
        m_ControlParsers.Add(txtKessel_Anz.Name, New TORTERIO.Parsers.IntParser("Keine gültige Anzahl! (Bitte nur ganze Zahlen eingeben)", True))
        m_ControlParsers.Add(txtHeizkreise_Anz.Name, New TORTERIO.Parsers.IntParser("Keine gültige Anzahl! (Bitte nur ganze Zahlen eingeben)", True))
    End Sub

    Public Sub New(ByVal dsLrooe As TORTERIO.XMLStructure.TORTERIODataSource, ByVal EnID As Integer, ByVal EnBerID As String, ByVal BlattNr As String, ByVal AllowWrite As Boolean)
        MyBase.New(dsLrooe, EnID, EnBerID, BlattNr, AllowWrite)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Only the button is disabled; Save reaches cmdOK_Click directly.
        cmdOK.Enabled = AllowWrite
    End Sub

    Public Overrides Sub Save()
        cmdOK_Click(Me, Nothing)
    End Sub

    ''' <summary>
    ''' Parsers come before any validation, and validation stays off while the stored values are
    ''' filled in, so they become the baselines without marking the sheet dirty.
    ''' </summary>
    Private Sub Uc_GDH_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_ChangeTrackingDisabled = True
        Call RegisterControlValuesChangedEvents(Me, AddressOf GDHEditValueChanged)
        m_ChangeTrackingDisabled = False
        Call AddControlParsers()
        m_ValidatingDisabled = True
        Call LoadEnData()
        m_ValidatingDisabled = False
    End Sub

    Public Overrides Sub LoadEnData()
        Try
            m_dslrooe.OpenConnection()
            Dim lcmd As IDbCommand = m_dslrooe.Connection.CreateCommand
            lcmd.CommandText = "SELECT * FROM T_UEnergiebereich WHERE EnBereichID = @enid AND UEnBereichID = @uenid"
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnID))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("uenid", m_EnBerID))
            Dim lreader As IDataReader = lcmd.ExecuteReader
            If lreader.Read Then
                txtAnschrift1.Text = Trim(lreader.Item("Anschr_Name").ToString)
                txtAnschrift2.Text = Trim(lreader.Item("Anschr_Strasse").ToString)
                txtAnschrift3.Text = Trim(lreader.Item("Anschr_PLZ").ToString) & " " & Trim(lreader.Item("Anschr_Ort").ToString)
                txtEBBAbkuerzung.Text = Trim(lreader.Item("UEnBereich_Benennung_Kurz").ToString)
                txtJahr.Text = Trim(lreader.Item("Jahr").ToString)
                txtCodenr.Text = Trim(lreader.Item("CodeNR").ToString)
            End If
            lreader.Close()
            lreader.Dispose()

            lcmd.Parameters.Clear()
            lcmd.CommandText = "SELECT * FROM T_GD_H WHERE EnBereichID = @enid AND UEnBereichID = @uenid AND BlattNR = @blattnr"
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnID))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("uenid", m_EnBerID))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("blattnr", m_BlattNr))
            lreader = lcmd.ExecuteReader
            ' Without a row every control keeps its designer default (empty, unchecked).
            If lreader.Read Then
                txtBlattnr.Text = lreader.Item("BlattNR").ToString
                chkEnergietr_Gas.Checked = DBVal2Bool(lreader.Item("Energietr_Gas"))
                chkEnergietr_Oel.Checked = DBVal2Bool(lreader.Item("Energietr_Oel"))
                chkEnergietr_Fernw.Checked = DBVal2Bool(lreader.Item("Energietr_Fernw"))
                chkEnergietr_Strom.Checked = DBVal2Bool(lreader.Item("Energietr_Strom"))
                chkEnergietr_Holz.Checked = DBVal2Bool(lreader.Item("Energietr_Holz"))
                txtEnergietr_Sonst.Text = lreader.Item("Energietr_Sonst_Beschr").ToString
                txtKessel_Fabrikat.Text = lreader.Item("Kessel_Fabrikat").ToString
                txtKessel_Typ.Text = lreader.Item("Kessel_Typ").ToString
                txtKessel_Baujahr.Text = lreader.Item("Kessel_Baujahr").ToString
                txtKessel_Leistung.Text = lreader.Item("Kessel_Leistung").ToString
                txtKessel_Anz.Text = lreader.Item("Kessel_Anz").ToString
                chkRegelung_Witterung.Checked = DBVal2Bool(lreader.Item("Regelung_Witterung"))
                txtRegelung_Fabrikat.Text = lreader.Item("Regelung_Fabrikat").ToString
                chkAbgabe_Radiator.Checked = DBVal2Bool(lreader.Item("Abgabe_Radiator"))
                chkAbgabe_Fussbodenh.Checked = DBVal2Bool(lreader.Item("Abgabe_Fussbodenh"))
                txtHeizkreise_Anz.Text = lreader.Item("Heizkreise_Anz").ToString
                txtSonstiges.Text = lreader.Item("Sonstiges").ToString
                ' Read-only here and not part of the UPDATE in SaveENData.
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
    ''' Only -1 counts as ticked, which matches CInt(True) written by SaveENData. A boolean column
    ''' that reads back as True counts as ticked too.
    ''' </summary>
    Private Function DBVal2Bool(ByVal obj As Object) As Boolean
        If IsDBNull(obj) OrElse obj Is Nothing Then Return False
        If TypeOf obj Is Boolean Then Return CBool(obj)
        Return CInt(obj) = -1
    End Function

    ''' <summary>
    ''' Empty or unparsable text is stored as NULL. CDbl follows the current culture.
    ''' </summary>
    Private Function DBStr2doub(ByVal valstr As String) As Object
        Try
            If valstr = String.Empty Then Return DBNull.Value
            Return CDbl(valstr)
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function

    ''' <summary>
    ''' Writes by UPDATE only: the row is created when the sheet is added (GDBView, ucAddGDPage).
    ''' </summary>
    Private Sub SaveENData()
        Dim lcmd As IDbCommand
        m_SaveOk = False
        Try
            m_dslrooe.OpenConnection()
            lcmd = m_dslrooe.Connection.CreateCommand
            lcmd.CommandText = "UPDATE T_GD_H " &
"SET Energietr_Gas = @EG,Energietr_Oel = @EO,Energietr_Fernw = @EF,Energietr_Strom = @ES,Energietr_Holz = @EH,Energietr_Sonst_Beschr = @ESB," &
"Kessel_Fabrikat = @KF,Kessel_Typ = @KT,Kessel_Baujahr = @KB,Kessel_Leistung = @KL,Kessel_Anz = @KA," &
"Regelung_Witterung = @RW,Regelung_Fabrikat = @RF,Abgabe_Radiator = @AR,Abgabe_Fussbodenh = @AF,Heizkreise_Anz = @HA," &
"Sonstiges = @sonst WHERE EnBereichID = @enid AND UEnBereichID = @uenid AND BlattNR = @blattnr"
            ' Parameters follow the placeholder order, key columns last.
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("EG", CInt(chkEnergietr_Gas.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("EO", CInt(chkEnergietr_Oel.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("EF", CInt(chkEnergietr_Fernw.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("ES", CInt(chkEnergietr_Strom.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("EH", CInt(chkEnergietr_Holz.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("ESB", Trim(txtEnergietr_Sonst.Text)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("KF", Trim(txtKessel_Fabrikat.Text)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("KT", Trim(txtKessel_Typ.Text)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("KB", Trim(txtKessel_Baujahr.Text)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("KL", DBStr2doub(Trim(txtKessel_Leistung.Text))))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("KA", DBStr2doub(Trim(txtKessel_Anz.Text))))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("RW", CInt(chkRegelung_Witterung.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("RF", Trim(txtRegelung_Fabrikat.Text)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("AR", CInt(chkAbgabe_Radiator.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("AF", CInt(chkAbgabe_Fussbodenh.Checked)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("HA", DBStr2doub(Trim(txtHeizkreise_Anz.Text))))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("sonst", Trim(txtSonstiges.Text)))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnID))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("uenid", m_EnBerID))
            lcmd.Parameters.Add(m_dslrooe.GetNewParameter("blattnr", m_BlattNr))
            lcmd.ExecuteNonQuery()
            lcmd.Dispose()
            m_dslrooe.CloseConnection()
        Catch ex As Exception
            m_dslrooe.CloseConnection()
            MsgBox("Beim Speichern ist ein Fehler aufgetreten" & vbCr & vbCr & ex.Message, MsgBoxStyle.Critical, "Fehler beim Speichern")
            Exit Sub
        End Try
        Dirty = False
        m_SaveOk = True
        MsgBox("Formular erfolgreich gespeichert", MsgBoxStyle.Information, "Speichern")
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' One failing parser blocks the whole save.
        If ValidateChildren() Then
            SaveENData()
            If m_SaveOk Then RaiseFinalizedEvent()
        Else
            MsgBox("Fehler beim Prüfen der Formulardaten! Bitte stellen sie alle Eingaben richtig!", MsgBoxStyle.Exclamation, "Prüfung...")
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        RaiseFinalizedEvent()
    End Sub

End Class
