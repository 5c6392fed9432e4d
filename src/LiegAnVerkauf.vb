' Edits one row of T_LIEG_AN_VERKAUF in a designer-built control. The constructor stores the row
' key, the mode and the data source. Load attaches shared TextChanged and Validating handlers to
' every TextBox and ComboBox in tpanLiegAnVer, fills the two lookup combos, reads the row in Edit
' mode, applies the write policy and finally installs per-control parsers. Each tracked edit
' passes through OnControlValueChanged to LiegAnVerValueChanged, which sets Dirty and runs
' ValidateControl. Saving runs ValidateChildren, then an UPDATE or an INSERT; after an insert the
' control switches to Edit mode with the new AVID.
Imports TORTERIO
Imports GarlaRen.LiegtMgmt
Imports TORTERIO.Parsers
Imports System.Data.Common

Public Class LiegAnVerkauf

    ''' <summary>
    ''' Raised only by cmdCancelAnVer_Click, which the finish button also calls after saving, so the
    ''' host gets one signal for both closing and finishing.
    ''' </summary>
    Public Event EditFinalized(sender As Object, e As EventArgs)
    ''' <summary>
    ''' Signature of the per-control handler kept in m_RegisteredControls; OnControlValueChanged
    ''' looks it up by control name and passes it the old and new text.
    ''' </summary>
    Private Delegate Sub ControlValueChanged(sender As System.Windows.Forms.Control, e As ControlValueChangedEventArgs)
    Private m_LiegId As String
    ''' <summary>
    ''' Together with m_LiegId these form the WHERE key for loading and updating. In Add mode
    ''' SaveAnVerkauf overwrites m_LID from T_LIEGENSCHAFT and m_AVID from the inserted row.
    ''' </summary>
    Private m_AVID As Integer, m_LID As Integer
    Private m_DataSource As XMLStructure.TORTERIODataSource
    Private m_Dirty As Boolean = False
    ''' <summary>
    ''' Starts True and becomes False once a write statement in SaveAnVerkauf runs without throwing,
    ''' so the host can read Cancled to learn whether anything was written.
    ''' </summary>
    Private m_Cancled As Boolean = True
    Private m_LiegMode As ModeEnum = ModeEnum.Edit
    Private m_EventsEnabled As Boolean = True
    ''' <summary>
    ''' While True, OnControlValueChanged ignores text changes, so programmatic filling does not
    ''' mark the record dirty.
    ''' </summary>
    Private m_ChangeTrackingDisabled As Boolean = False
    Private m_ValidatingDisabled As Boolean = False
    ''' <summary>
    ''' Keyed by control name. The code here adds entries only with Nothing as the old value.
    ''' </summary>
    Private m_OldControlValues As New Dictionary(Of String, String)
    ''' <summary>
    ''' Filled by AddControlParsers at the end of Load; until then ValidateControl finds no parser
    ''' and only clears icons.
    ''' </summary>
    Private m_ControlParsers As New Dictionary(Of String, IParser)
    ''' <summary>
    ''' Maps each control name to its change handler. Dictionary.Add throws on a name already
    ''' present, so each control may be registered only once.
    ''' </summary>
    Private m_RegisteredControls As New Dictionary(Of String, ControlValueChanged)
    ''' <summary>
    ''' One ErrorProvider shared by all fields; ValidateControl sets or clears the icon for each
    ''' control separately.
    ''' </summary>
    Private m_errPro As New ErrorProvider
    ''' <summary>
    ''' Its AllowWrite value decides in Load whether the save and finish buttons are shown.
    ''' </summary>
    Private m_SecPolicy As LROOESecurityPolicy


    Public Property LiegId() As String
        Get
            Return m_LiegId
        End Get
        Set(ByVal value As String)
            m_LiegId = value
        End Set
    End Property

    Public Property LID As Integer
        Get
            Return m_LID
        End Get
        Set(value As Integer)
            m_LID = value
        End Set
    End Property
    Public Property AVID() As Integer
        Get
            Return m_AVID
        End Get
        Set(ByVal value As Integer)
            m_AVID = value
        End Set
    End Property

    Public Property Dirty As Boolean
        Get
            Return m_Dirty
        End Get
        Set(value As Boolean)
            m_Dirty = value
            ' Both buttons follow the flag, so they enable as soon as an edit is tracked and
            ' disable again after a load or a successful save.
            cmdCancelAnVer.Enabled = value
            Me.cmdSaveAnVer.Enabled = value
        End Set
    End Property

    Public ReadOnly Property Cancled As Boolean
        Get
            Return m_Cancled
        End Get
    End Property

    ''' <summary>
    ''' WirEinheit defaults to an empty string. txtWirEinAnVer is set before its TextChanged handler
    ''' is attached, so this default does not mark the record dirty.
    ''' </summary>
    Public Sub New(DataSource As XMLStructure.TORTERIODataSource, LiegId As String, ByVal AVID As Integer, ByVal LID As Integer, Mode As ModeEnum, Optional WirEinheit As String = "")

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_AVID = AVID
        m_LID = LID
        m_LiegId = LiegId
        m_LiegMode = Mode
        m_DataSource = DataSource
        Me.txtWirEinAnVer.Text = WirEinheit
        m_SecPolicy = LROOESecurityProvider.GetInheritedSecPolicy("Liegenschaftsmanagement")
    End Sub

    ''' <summary>
    ''' Handlers are attached first, then lookups and the row are loaded; each load step suppresses
    ''' or resets Dirty before the buttons are set.
    ''' </summary>
    Private Sub LiegBearbeitung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Ereignisse registrieren
        m_ChangeTrackingDisabled = True
        ' Tracking is off while handlers are attached, although attaching them changes no text.
        RegisterControlValuesChangedEvents(Me.tpanLiegAnVer, AddressOf LiegAnVerValueChanged)
        m_ChangeTrackingDisabled = False

        OpenLookUpData()
        ' In Add mode there is no row to read yet; only the passed LiegId is shown and the buttons
        ' are relabelled for creating.
        If m_LiegMode = ModeEnum.Add Then
            Me.cmdFinalizeAnVer.Visible = False
            Me.cmdSaveAnVer.Text = "Anlegen"
            Me.cmdCancelAnVer.Text = "Abbrechen"
            Me.txtLiegIdAnVer.Text = m_LiegId
        Else
            OpenAnVerkauf()
        End If

        ' This runs after the mode branch, so with write permission the finish button is shown in
        ' Add mode as well. Without write permission save and finish are hidden, and cancel
        ' becomes an enabled Schliessen button.
        cmdFinalizeAnVer.Visible = m_SecPolicy.AllowWrite
        cmdSaveAnVer.Visible = m_SecPolicy.AllowWrite
        cmdCancelAnVer.Text = IIf(m_SecPolicy.AllowWrite, "Abbrechen", "Schliessen")
        ' With write permission cancel starts disabled; the Dirty setter enables it once an edit
        ' is tracked.
        cmdCancelAnVer.Enabled = Not m_SecPolicy.AllowWrite
        ' Installed after all loading, so the text filled in by OpenAnVerkauf was checked against
        ' an empty parser table and got no error icon.
        AddControlParsers()
    End Sub

    ''' <summary>
    ''' Iteriert (rekursiv) durch die Controls des angegebenen Parent-Controls und registriert
    ''' eine Handleradresse (DestEventHandler) für das Event "ControlValueChanged" an allen Controls vom Typ
    ''' TextBox oder ComboBox, die den Original TextChanged-Event des Controls auslösen soll. 
    ''' </summary>
    ''' <param name="Parent"> Das Parent-Control, welches Controls enthält, die das "ControlValueChanged"-Event auslösen sollen.</param>
    ''' <param name="DestEventHandler"> Die Ereignisprozedur, die bei Änderung des Controls den "ControlValueChanged"-Event auslösen soll.</param>
    Private Sub RegisterControlValuesChangedEvents(Parent As Control, DestEventHandler As ControlValueChanged)
        ' Recurses into every child before checking its type, so TextBoxes and ComboBoxes nested
        ' in inner panels are wired as well; a child with no children simply loops zero times.
        For Each ctr As Control In Parent.Controls
            If Parent.Controls.Count > 0 Then RegisterControlValuesChangedEvents(ctr, DestEventHandler)
            ' Compares exact type names, so a control of a class derived from TextBox or ComboBox
            ' under another name is not registered.
            Select Case ctr.GetType.Name
                Case GetType(TextBox).Name, GetType(ComboBox).Name
                    ' Both handlers are shared by all controls; the sender tells them which
                    ' control fired.
                    AddHandler ctr.TextChanged, AddressOf OnControlValueChanged
                    AddHandler ctr.Validating, AddressOf OnControlValidating
                    m_RegisteredControls.Add(ctr.Name, DestEventHandler)
            End Select
        Next
    End Sub


    ''' <summary>
    ''' Reads the row matching m_LiegId, m_AVID and m_LID and copies it into the fields. Only the
    ''' first row is used, and the fields stay unchanged if no row matches.
    ''' </summary>
    Private Sub OpenAnVerkauf()

        If XMLStructure.XMLProject.ActiveProject IsNot Nothing AndAlso XMLStructure.XMLProject.ActiveProject.GetDataSource(My.Settings.DataSource) IsNot Nothing Then
            ' The data source comes from the active project, by the name in
            ' My.Settings.DataSource, rather than from the one passed to the constructor; only
            ' OpenLookUpData uses that one.
            Dim m_DataSource = XMLStructure.XMLProject.ActiveProject.GetDataSource(My.Settings.DataSource)
            Dim tDs = m_DataSource
            If tDs IsNot Nothing AndAlso tDs.OpenConnection = True Then
                Dim tCmd As IDbCommand = tDs.Connection.CreateCommand
                tCmd.CommandText = "SELECT * FROM T_LIEG_AN_VERKAUF WHERE LiegID=@LiegID AND AVID=@avid AND LID=@lid"
                tCmd.Parameters.Add(tDs.GetNewParameter("LiegId", m_LiegId))
                tCmd.Parameters.Add(tDs.GetNewParameter("avid", m_AVID))
                tCmd.Parameters.Add(tDs.GetNewParameter("lid", m_LID))
                Try
                    Dim DataAdapter As DbDataAdapter = tDs.GetDataAdapter(CType(tCmd, DbCommand))
                    Dim tdt As New DataTable
                    DataAdapter.Fill(tdt)
                    DataAdapter.Dispose()
                    If tdt.Rows.Count > 0 Then
                        Dim tRow As DataRow = tdt.Rows(0)
                        ' Every column is read with ToString, which turns NULL into an empty
                        ' string.
                        Me.txtLiegIdAnVer.Text = tRow.Item("LiegId").ToString
                        Me.txtWirEinAnVer.Text = tRow.Item("wirtschaftseinheit").ToString
                        Me.cmbAnVerArt.Text = tRow.Item("art").ToString
                        Me.txtMappenNrAnVer.Text = tRow.Item("mappen_nr").ToString
                        Me.txtVertragsNr.Text = tRow.Item("vertrags_nr").ToString
                        Me.cmbVertragsArt.Text = tRow.Item("vertrags_art").ToString
                        ' DateFromDB gets the column text and strDateFormatProgramm, the same
                        ' format the date pickers write, so loaded and picked dates look alike.
                        Me.txtDatum1Ver.Text = M_Shared.DateFromDB(tRow.Item("datum_1").ToString, My.Resources.strDateFormatProgramm)
                        Me.txtDatum2Ver.Text = M_Shared.DateFromDB(tRow.Item("datum_2").ToString, My.Resources.strDateFormatProgramm)
                        Me.txtDatum3Ver.Text = M_Shared.DateFromDB(tRow.Item("datum_3").ToString, My.Resources.strDateFormatProgramm)
                        Me.txtBName1.Text = tRow.Item("name_1").ToString
                        Me.txtBAdresse1.Text = tRow.Item("adresse_1").ToString
                        Me.txtBName2.Text = tRow.Item("name_2").ToString
                        Me.txtBAdresse2.Text = tRow.Item("adresse_2").ToString
                        Me.txtBName3.Text = tRow.Item("name_3").ToString
                        Me.txtBAdresse3.Text = tRow.Item("adresse_3").ToString
                        Me.txtGrundbuchAnVer.Text = tRow.Item("grundbuch").ToString
                        Me.txtGerichtAnVer.Text = tRow.Item("bezirksgericht").ToString
                        Me.txtEZAnVer.Text = tRow.Item("einlagezahl").ToString
                        ' The area gets the N0 format (no decimals); the value and the fee get N2
                        ' (two decimals).
                        Me.txtFlaecheAnVer.Text = M_Shared.NumberFromDB(tRow.Item("flaeche_m2").ToString, "N0")
                        Me.txtVWert.Text = M_Shared.NumberFromDB(tRow.Item("kaufverkaufwert").ToString, "N2")
                        Me.txtGebuehren.Text = M_Shared.NumberFromDB(tRow.Item("wertgebuehr").ToString, "N2")
                        Me.txtAnmerkungVer.Text = tRow.Item("anmerkung").ToString
                    End If
                Catch ex As Exception

                End Try
                ' Runs after success and after a caught error alike, so the connection is closed
                ' either way.
                tCmd.Dispose()
                tDs.CloseConnection()
                ' Filling the text boxes fired TextChanged and set Dirty through
                ' LiegAnVerValueChanged; this reset makes a freshly loaded record count as
                ' unchanged.
                Me.Dirty = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Formulardaten speichern...
    ''' </summary>
    ''' <returns>True wenn gespeichert, False wenn ein Fehler beim Speichern auftaucht.</returns>
    Private Function SaveAnVerkauf() As Boolean
        ' ValidateChildren raises Validating on every child, which runs OnControlValidating and
        ' ValidateControl. If any parser rejects its field this returns False and nothing is
        ' written.
        If Me.ValidateChildren Then
            Dim tSaved As Boolean = True
            If Not m_LiegId = String.Empty Then
                If XMLStructure.XMLProject.ActiveProject IsNot Nothing Then
                    If XMLStructure.XMLProject.ActiveProject.GetDataSource(My.Settings.DataSource) IsNot Nothing Then
                        Dim m_DataSource = XMLStructure.XMLProject.ActiveProject.GetDataSource(My.Settings.DataSource)
                        Dim tDs = m_DataSource
                        If tDs.OpenConnection = True Then
                            Dim tCmd As IDbCommand = tDs.Connection.CreateCommand

                            Try

                                ' The UPDATE keys on LiegId, LID and AVID, which must match the
                                ' row loaded by OpenAnVerkauf.
                                If m_LiegMode = ModeEnum.Edit Then
                                    tCmd.CommandText = "UPDATE T_LIEG_AN_VERKAUF SET ART=@Art, MAPPEN_NR=@Mappen_Nr, WIRTSCHAFTSEINHEIT=@WirEinheit, VERTRAGS_NR=@VNr,VERTRAGS_Art=@VArt, DATUM_1=@Dat1, DATUM_2=@Dat2, DATUM_3=@Dat3, NAME_1=@Name1, NAME_2=@Name2, NAME_3=@Name3," & _
                                    "ADRESSE_1=@Adr1, ADRESSE_2=@Adr2, ADRESSE_3=@Adr3,ANMERKUNG=@Anmerkung,GRUNDBUCH=@Grundbuch,BEZIRKSGERICHT=@BezGericht,EINLAGEZAHL=@Ez,KAUFVERKAUFWERT=@VWert,WERTGEBUEHR=@WGeb,FLAECHE_M2=@Flaeche" & _
                                    " WHERE LIEGID=@LiegId AND LID=@lid AND AVID=@avid"
                                Else 'Neuen LiegAnVerkauf Datenssatz anlegen (INSERT...
                                    'Get LID (Verbindung zur übergeordneten Liegenschaft
                                    tCmd.CommandText = "SELECT ID FROM T_LIEGENSCHAFT WHERE LiegId=@LiegId"
                                    ' The new row is linked to its parent through the ID looked up
                                    ' by LiegId. If no row matches, ExecuteScalar returns Nothing
                                    ' and CInt turns that into 0.
                                    tCmd.Parameters.Add(tDs.GetNewParameter("LiegId", m_LiegId))
                                    m_LID = CInt(tCmd.ExecuteScalar)
                                    ' Cleared because AddParameters adds @LiegId again; keeping
                                    ' this one would leave two parameters of the same name on the
                                    ' command.
                                    tCmd.Parameters.Clear()
                                    'Neu Anlegen
                                    tCmd.CommandText = "INSERT INTO T_LIEG_AN_VERKAUF (ART, MAPPEN_NR, WIRTSCHAFTSEINHEIT, VERTRAGS_NR,VERTRAGS_Art,DATUM_1, DATUM_2, DATUM_3, NAME_1, NAME_2, NAME_3," & _
                                    "ADRESSE_1, ADRESSE_2, ADRESSE_3,ANMERKUNG,GRUNDBUCH,BEZIRKSGERICHT,EINLAGEZAHL,KAUFVERKAUFWERT,WERTGEBUEHR,FLAECHE_M2,LiegID,LID)" & _
                                    " VALUES (@Art,@Mappen_Nr,@WirEinheit,@VNr,@VArt,@Dat1,@Dat2,@Dat3,@Name1,@Name2,@Name3,@Adr1,@Adr2,@Adr3,@Anmerkung,@Grundbuch,@BezGericht,@Ez,@VWert,@WGeb,@Flaeche,@LiegId,@lid)"
                                End If
                                ' Both statements use the same parameter list. @avid is added only
                                ' in Edit mode because the INSERT has no such placeholder.
                                Call AddParameters(tDs, tCmd)
                                tCmd.ExecuteNonQuery()
                                m_Cancled = False

                                ' After the first insert the mode switches to Edit and keeps the new
                                ' row's AVID, so the next save issues the UPDATE of that row.
                                If m_LiegMode = ModeEnum.Add Then
                                    ' Reuses the @lid parameter still on the command from
                                    ' AddParameters and takes the largest AVID under that LID as
                                    ' the id of the row just inserted.
                                    tCmd.CommandText = "SELECT max(AVID) FROM T_LIEG_AN_VERKAUF WHERE LID=@lid"
                                    m_AVID = CInt(tCmd.ExecuteScalar)
                                    m_LiegMode = ModeEnum.Edit
                                    MsgBox("Anlegen des Liegenschafts An-Verkauf erfolgreich!", MsgBoxStyle.Information, "Liegenschafts An-Verkauf...")
                                    Me.cmdFinalizeAnVer.Visible = True
                                    Me.cmdSaveAnVer.Text = "Speichern"
                                End If
                            Catch ex As Exception
                                ' Any exception from the lookup, the write or the AVID query ends
                                ' here with tSaved False, so callers keep Dirty set and the editor
                                ' open.
                                tSaved = False
                                MsgBox("Ein Fehler ist beim Speichern der Daten aufgetreten! Transaktion wird rückgängig gemacht.", MsgBoxStyle.Critical, "Speichern...")

                            End Try
                            tCmd.Dispose()
                            tDs.CloseConnection()
                        End If
                    End If
                End If
            End If
            ' True means validation passed and no statement threw. It is also returned when saving
            ' was skipped (empty LiegId, no project or data source, no connection).
            Return tSaved
        Else
            MsgBox("Im Formular wurden noch Eingabefehler oder Fehlende Eingaben gefunden!", MsgBoxStyle.Critical, "Eingabeprüfung...")
            Return False
        End If
    End Function

    'Fügt die gewünschten Parameter hinzu...
    Private Sub AddParameters(tDs As XMLStructure.TORTERIODataSource, tCmd As IDbCommand)

        ' Parameter names match the placeholders in both SQL texts; GetNewParameter is given each
        ' name without the @ sign.
        tCmd.Parameters.Add(tDs.GetNewParameter("Art", Me.cmbAnVerArt.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("Mappen_Nr", Me.txtMappenNrAnVer.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("WirEinheit", Me.txtWirEinAnVer.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("VNr", Me.txtVertragsNr.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("VArt", Me.cmbVertragsArt.Text))
        ' Dates are converted with strDateFormatDB, the database format, which is the reverse of
        ' the program format DateFromDB uses when loading.
        tCmd.Parameters.Add(tDs.GetNewParameter("Dat1", M_Shared.DateToDB(Me.txtDatum1Ver.Text, My.Resources.strDateFormatDB)))
        tCmd.Parameters.Add(tDs.GetNewParameter("Dat2", M_Shared.DateToDB(Me.txtDatum2Ver.Text, My.Resources.strDateFormatDB)))
        tCmd.Parameters.Add(tDs.GetNewParameter("Dat3", M_Shared.DateToDB(Me.txtDatum3Ver.Text, My.Resources.strDateFormatDB)))
        tCmd.Parameters.Add(tDs.GetNewParameter("Name1", Me.txtBName1.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("Name2", Me.txtBName2.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("Name3", Me.txtBName3.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("Adr1", Me.txtBAdresse1.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("Adr2", Me.txtBAdresse2.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("Adr3", Me.txtBAdresse3.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("Anmerkung", Me.txtAnmerkungVer.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("Grundbuch", Me.txtGrundbuchAnVer.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("BezGericht", Me.txtGerichtAnVer.Text))
        tCmd.Parameters.Add(tDs.GetNewParameter("Ez", Me.txtEZAnVer.Text))
        ' Amounts go through NumberToDB, the counterpart of NumberFromDB used when loading.
        tCmd.Parameters.Add(tDs.GetNewParameter("VWert", M_Shared.NumberToDB(Me.txtVWert.Text)))
        tCmd.Parameters.Add(tDs.GetNewParameter("WGeb", M_Shared.NumberToDB(Me.txtGebuehren.Text)))
        tCmd.Parameters.Add(tDs.GetNewParameter("Flaeche", M_Shared.NumberToDB(Me.txtFlaecheAnVer.Text)))
        tCmd.Parameters.Add(tDs.GetNewParameter("LiegId", m_LiegId))
        tCmd.Parameters.Add(tDs.GetNewParameter("lid", m_LID))
        If Me.m_LiegMode = ModeEnum.Edit Then
            tCmd.Parameters.Add(tDs.GetNewParameter("avid", m_AVID))
        End If
    End Sub

    ''' <summary>
    ''' Stellt für die Eingabecontrols die benötigten Parser zur Datenüberprüfung ein.
    ''' </summary>
    ''' <remarks>(einheitliche Methode verwenden zum Aufbau der Dictionaries)</remarks>
    Private Sub AddControlParsers()
        ' Cleared first because Dictionary.Add would throw on names already present if this ran a
        ' second time.
        Me.m_ControlParsers.Clear()
        'Liegenschaft An-Verkauf
        m_ControlParsers.Add(Me.cmbVertragsArt.Name, New NullValueParser())
        m_ControlParsers.Add(Me.cmbAnVerArt.Name, New NullValueParser)
        m_ControlParsers.Add(Me.txtVertragsNr.Name, New NullValueParser)
        m_ControlParsers.Add(Me.txtBName1.Name, New NullValueParser)
        m_ControlParsers.Add(Me.txtGrundbuchAnVer.Name, New NullValueParser)
        m_ControlParsers.Add(Me.txtGerichtAnVer.Name, New NullValueParser)
        m_ControlParsers.Add(Me.txtEZAnVer.Name, New NullValueParser)
        m_ControlParsers.Add(Me.txtFlaecheAnVer.Name, New NullValueParser)

        ' Both money fields get a DoubleParser whose message appears next to the field when its
        ' text does not parse.
        m_ControlParsers.Add(Me.txtGebuehren.Name, New DoubleParser("Keine gültige Zahl!", True))
        m_ControlParsers.Add(Me.txtVWert.Name, New DoubleParser("Keine gültige Zahl!", True))
    End Sub

    'Cancel Button in der Formularsteuerung für die An-Verkäufe gedrückt...
    Private Sub cmdCancelAnVer_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelAnVer.Click
        ' Raised for both cancel and finish; whether anything was saved is left to the Cancled
        ' property.
        RaiseEvent EditFinalized(Me, New EventArgs)
    End Sub

    'Speichern Button in der Formularsteuerung im Tab der An-Verkäufe gedrückt
    Private Sub cmdSaveAnVer_Click(sender As System.Object, e As System.EventArgs) Handles cmdSaveAnVer.Click
        If SaveAnVerkauf() Then
            ' A successful insert has already switched the mode to Edit, so Dirty is cleared then
            ' as well. It stays set only while the mode is still Add.
            If Me.m_LiegMode = ModeEnum.Edit Then
                Dirty = False
            End If

            ' The labels switch to the edit state after every successful save; for an insert,
            ' SaveAnVerkauf has already done part of this.
            Me.cmdFinalizeAnVer.Visible = True
            Me.cmdSaveAnVer.Text = "Speichern"
            Me.cmdCancelAnVer.Text = "Bearbeitung Abbrechen"
        End If
    End Sub

    'Finalize Button in der Formularsteuerung gedrückt...
    Private Sub cmdFinalizeAnVer_Click(sender As System.Object, e As System.EventArgs) Handles cmdFinalizeAnVer.Click
        ' With no pending changes the editor closes at once without writing.
        If Dirty Then
            ' Dirty is cleared only after a successful save. If the save fails, the editor stays
            ' open.
            If Not SaveAnVerkauf() Then Return
            Dirty = False
        End If
        ' Reuses the cancel handler, so finishing and cancelling raise the same EditFinalized
        ' event.
        cmdCancelAnVer_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The picker writes its date into the text box in program format. The box's TextChanged then
    ''' tracks and validates it like typed input.
    ''' </summary>
    Private Sub datPick1_ValueChanged(sender As Object, e As EventArgs) Handles datPick1.ValueChanged
        Me.txtDatum1Ver.Text = Me.datPick1.Value.ToString(My.Resources.strDateFormatProgramm)
    End Sub

    Private Sub datPick2_ValueChanged(sender As Object, e As EventArgs) Handles datPick2.ValueChanged
        Me.txtDatum2Ver.Text = Me.datPick2.Value.ToString(My.Resources.strDateFormatProgramm)
    End Sub

    Private Sub datPick3_ValueChanged(sender As Object, e As EventArgs) Handles datPick3.ValueChanged
        Me.txtDatum3Ver.Text = Me.datPick3.Value.ToString(My.Resources.strDateFormatProgramm)
    End Sub
    '-->Lookups

    Private Sub OpenLookUpData()
        ' Uses the data source from the constructor; if none was passed, the combos get no list.
        If m_DataSource IsNot Nothing Then
            'Art und Vertrags-Art aus der Tabelle T_LIEG_AN_VERKAUF übernehmen
            m_DataSource.OpenConnection()
            Try
                ' Tracking is off so binding the lookups does not mark the record dirty. If a
                ' query throws, the flag is reset in the catch.
                m_ChangeTrackingDisabled = True
                'Anver-Eingabe
                'Art
                Me.cmbAnVerArt.DataSource = m_DataSource.RunQuery("SELECT DISTINCT ART FROM T_LIEG_AN_VERKAUF WHERE Len(RTrim(ART + '')) > 0")
                Me.cmbAnVerArt.ValueMember = "ART"

                ' Clears any text selection that binding leaves in the combo's edit field.
                Me.cmbAnVerArt.SelectionLength = 0
                'Vertrags Art 
                Me.cmbVertragsArt.DataSource = m_DataSource.RunQuery("SELECT DISTINCT VERTRAGS_ART FROM T_LIEG_AN_VERKAUF WHERE Len(RTrim(VERTRAGS_ART + '')) > 0 ")
                Me.cmbVertragsArt.ValueMember = "VERTRAGS_ART"


                Me.cmbVertragsArt.SelectionLength = 0
                m_ChangeTrackingDisabled = False
            Catch ex As Exception
                ' On a failed query the flag is reset here, and the connection is still closed
                ' below.
                m_ChangeTrackingDisabled = False
            End Try
            m_DataSource.CloseConnection()
        End If
    End Sub

    ''' <summary>
    ''' The single TextChanged handler shared by every registered control.
    ''' </summary>
    Private Sub OnControlValueChanged(sender As Object, e As System.EventArgs)
        'Validierung prüfen. Wenn nötig - OldText abfragen und ControlValueChanged auslösen
        If Not m_ChangeTrackingDisabled Then

            Select Case sender.GetType.Name
                Case GetType(TextBox).Name, GetType(ComboBox).Name
                    Dim tCtr As Control = sender
                    ' On a control's first change, an entry is created with Nothing as its old
                    ' value.
                    If Not m_OldControlValues.ContainsKey(tCtr.Name) Then
                        m_OldControlValues.Add(tCtr.Name, Nothing)
                    End If
                    ' VB compares Nothing as equal to "". Typing "12" calls the handler with old
                    ' Nothing and new "12". Clearing the field to "" takes the Else branch, which
                    ' only validates and leaves Dirty as it was.
                    If Not m_OldControlValues.ContainsKey(tCtr.Name) OrElse Not m_OldControlValues(tCtr.Name) = tCtr.Text Then
                        ' Invokes the handler registered for this control; registration here
                        ' always passes LiegAnVerValueChanged.
                        m_RegisteredControls(tCtr.Name).Invoke(tCtr, New ControlValueChangedEventArgs(m_OldControlValues(tCtr.Name), tCtr.Text))
                    Else
                        If Not m_ValidatingDisabled Then ValidateControl(CType(sender, Control))
                    End If
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Marks the record dirty, which enables save and cancel, then checks the new text so an error
    ''' icon appears while typing.
    ''' </summary>
    Private Sub LiegAnVerValueChanged(sender As System.Windows.Forms.Control, e As ControlValueChangedEventArgs)
        If Not m_ValidatingDisabled Then Me.Dirty = True
        Select Case sender.GetType.Name
            Case GetType(TextBox).Name, GetType(ComboBox).Name
                If Not m_ValidatingDisabled Then ValidateControl(CType(sender, Control))
        End Select
    End Sub

    ''' <summary>
    ''' Daten eines Eingabecontrols überprüfen und Fehlerhinweis (Errorprovider-Symbol) je nach Resultat anzeigen oder entfernen. 
    ''' </summary>
    ''' <param name="Control">Das Control, für welches die Daten geprüft werden sollen.</param>
    ''' <returns>Gibt "True" zurück, wenn keine Fehler gefunden wurden, oder "False" wenn das Control einen
    ''' ungültigen Wert enthält. </returns>
    Private Function ValidateControl(Control As Control) As Boolean
        ' Controls without a parser entry, and entries holding Nothing, fall through to clearing
        ' the icon and count as valid.
        If m_ControlParsers.ContainsKey(Control.Name) Then
            ' The icon position and blink style are set on the shared provider each time a parser
            ' is found.
            Me.m_errPro.SetIconAlignment(Control, ErrorIconAlignment.MiddleLeft)
            Me.m_errPro.BlinkStyle = ErrorBlinkStyle.NeverBlink
            Select Case Control.GetType.Name
                Case GetType(TextBox).Name, GetType(ComboBox).Name
                    Dim tParser As IParser = m_ControlParsers(Control.Name)
                    If tParser IsNot Nothing Then
                        If Not tParser.Parse(Control.Text) Then
                            Me.m_errPro.SetError(Control, tParser.ErrorText)
                            Return False
                        End If
                    End If
            End Select
        End If
        ' Reached when the text parsed or there was nothing to check; setting the error to an
        ' empty string removes any earlier icon.
        Me.m_errPro.SetError(Control, String.Empty)
        Return True
    End Function

    Private Sub OnControlValidating(sender As Object, e As System.ComponentModel.CancelEventArgs)
        ' Setting Cancel keeps focus in the invalid control and makes ValidateChildren in
        ' SaveAnVerkauf return False.
        e.Cancel = Not ValidateControl(CType(sender, Control))
    End Sub

    ''' <summary>
    ''' One handler serves all three date boxes. Delete or Backspace empties the whole text rather
    ''' than one character, and only a box that is not already empty is touched.
    ''' </summary>
    Private Sub txtDatum1Ver_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDatum1Ver.KeyDown, txtDatum3Ver.KeyDown, txtDatum2Ver.KeyDown
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then
            If Not CType(sender, TextBox).Text = String.Empty Then
                CType(sender, TextBox).Text = ""
                ' Set here because clearing to "" runs through the validate-only branch of
                ' OnControlValueChanged, which does not set Dirty.
                Me.Dirty = True
            End If

        End If
    End Sub
End Class
