' Fills the form's controls from two database tables for the record chosen by m_EnID, m_EnBerID
' and m_BlattNr. LoadEnData opens the connection held by m_dslrooe and reads the header row from
' T_UEnergiebereich (address, abbreviation, year, code number). It then reuses the same command,
' with its parameters cleared, to read the sheet row from T_GD_W. AddParam builds each named
' parameter, and DBVal2Bool turns database flag values into check box states. Several check boxes
' have no column of their own and are derived from whether a related text field holds something
' other than blank or "0".
Option Explicit On

Imports System.Data.Common

Partial Public Class uc_GDW
    Inherits uc_GDBBase

    ''' <summary>
    ''' If a query returns no row, the controls it would fill are left untouched and keep whatever
    ''' they showed before. Any exception shows a message box and closes the connection instead of
    ''' propagating to the caller.
    ''' </summary>
    Public Overrides Sub LoadEnData()
        Try
            m_dslrooe.OpenConnection()

            ' Command- und Reader-Objekt initialisieren
            Dim sqlCmd As DbCommand

            ' One command object serves both queries, so its parameters must be reset between
            ' them.
            sqlCmd = m_dslrooe.Connection.CreateCommand

            sqlCmd.CommandText = "SELECT * FROM T_UEnergiebereich WHERE EnBereichID = @EnID AND UEnBereichID = @EnBerID"
            ' Both queries use the same parameter names and bind the same key values, so the
            ' header and sheet rows belong to the same area.
            AddParam(sqlCmd, "@EnID", m_EnID)
            AddParam(sqlCmd, "@EnBerID", m_EnBerID)

            Dim Datenleser As DbDataReader = sqlCmd.ExecuteReader

            If Datenleser.Read Then
                'Daten holen
                txtAnschrift1.Text = Trim(Datenleser("Anschr_Name").ToString)
                txtAnschrift2.Text = Trim(Datenleser("Anschr_Strasse").ToString)
                ' Postcode and town come from two columns and share one text box, each trimmed and
                ' joined with a single space.
                txtAnschrift3.Text = Trim(Datenleser("Anschr_PLZ").ToString) & " " & Trim(Datenleser("Anschr_Ort").ToString)
                txtEBBAbkuerzung.Text = Trim(Datenleser("UEnBereich_Benennung_Kurz").ToString)
                txtJahr.Text = Trim(Datenleser("Jahr").ToString)
                txtCodenr.Text = Trim(Datenleser("CodeNR").ToString)

            End If

            ' The reader is closed before the second ExecuteReader because the next query runs on
            ' the same connection.
            Datenleser.Close()
            Datenleser.Dispose()

            sqlCmd.CommandText = "SELECT * FROM T_GD_W WHERE EnBereichID = @EnID AND UEnBereichID = @EnBerID AND BlattNR = @BlattNr"
            ' Without Clear, the parameters from the first query would still be attached, and
            ' @EnID and @EnBerID would be added a second time.
            sqlCmd.Parameters.Clear()
            AddParam(sqlCmd, "@EnID", m_EnID)
            AddParam(sqlCmd, "@EnBerID", m_EnBerID)
            AddParam(sqlCmd, "@BlattNr", m_BlattNr)

            'Datenleser öffnen

            Datenleser = sqlCmd.ExecuteReader

            ' Only the first matching row is read, and any further rows are ignored.
            If Datenleser.Read Then
                'Daten holen
                txtBlattnr.Text = Datenleser("Blattnr").ToString
                chkWWB_Brauchwasser.Checked = DBVal2Bool(Datenleser("WWBer_Brauchwasser"))
                chkWWB_Hallenbad.Checked = DBVal2Bool(Datenleser("WWBer_Hallenbad"))
                txtWWB_sonstiges.Text = Datenleser("WWBer_Sonstiges_Beschr").ToString
                ' The box is checked only when the description is non-blank after trimming and is
                ' not "0". For example, "0" or "   " leaves it unchecked, and " Sauna " checks it.
                If Len(Trim(txtWWB_sonstiges.Text)) > 0 And (txtWWB_sonstiges.Text.Trim) <> "0" Then
                    chkWWB_sonstiges.Checked = True
                Else
                    chkWWB_sonstiges.Checked = False
                End If

                txtZB_ZHKAnzahl.Text = Datenleser("Zent_WWBer_ZentHeizKessel_Anz").ToString
                txtZB_ZHKLeistung.Text = Datenleser("Zent_WWBer_Zentheizkessel_Leistung").ToString
                txtZB_ZHKInhalt.Text = Datenleser("Zent_WWBer_Zentheizkessel_Inhalte").ToString
                txtZB_zBNr.Text = Datenleser("Zent_WWBer_Zentheizkessel_BlattNr").ToString
                chkZB_ZHK_währendHp.Checked = DBVal2Bool(Datenleser("Zent_WWBer_Zentheizkessel_HeizPer_In"))
                chkZB_ZHK_außerhalbHp.Checked = DBVal2Bool(Datenleser("Zent_WWBer_Zentheizkessel_HeizPer_Out"))
                chkZB_ZHK_Eigene.Checked = DBVal2Bool(Datenleser("Zent_WWBer_Zentheizkessel_EigVerbrMess"))
                txtZB_WWHKAnzahl.Text = Datenleser("Zent_WWBer_WWHKessel_Anz").ToString
                txtZB_WWHKLeistung.Text = Datenleser("Zent_WWBer_WWHKessel_Leistung").ToString
                txtZB_WWHKInhalt.Text = Datenleser("Zent_WWBer_WWHKessel_Inhalte").ToString
                chkZB_WWHK_währendHP.Checked = DBVal2Bool(Datenleser("Zent_WWBer_WWHKessel_HeizPer_In"))
                chkZB_WWHK_außerhalbHP.Checked = DBVal2Bool(Datenleser("Zent_WWBer_WWHKessel_HeizPer_Out"))
                chkZB_WWHK_Eigene.Checked = DBVal2Bool(Datenleser("Zent_WWBer_WWHKessel_EigVerbrMess"))
                txtZB_GTAnzahl.Text = Datenleser("Zent_WWBer_GasT_Anz").ToString
                txtZB_GTLeistung.Text = Datenleser("Zent_WWBer_GasT_Leistung").ToString
                txtZB_GTInhalt.Text = Datenleser("Zent_WWBer_GasT_Inhalte").ToString
                chkZB_GT_währendHp.Checked = DBVal2Bool(Datenleser("Zent_WWBer_GasT_HeizPer_In"))
                chkZB_GT_außerhalbHp.Checked = DBVal2Bool(Datenleser("Zent_WWBer_GasT_HeizPer_Out"))
                chkZB_GT_Eigene.Checked = DBVal2Bool(Datenleser("Zent_WWBer_GasT_EigVerbrMess"))
                txtZB_EBAnzahl.Text = Datenleser("Zent_WWBer_EBoiler_Anz").ToString
                txtZB_EBLeistung.Text = Datenleser("Zent_WWBer_EBoiler_Leistung").ToString
                txtZB_EBInhalt.Text = Datenleser("Zent_WWBer_EBoiler_Inhalte").ToString
                chkZB_EB_währendHp.Checked = DBVal2Bool(Datenleser("Zent_WWBer_EBoiler_HeizPer_In"))
                chkZB_EB_außerhalbHp.Checked = DBVal2Bool(Datenleser("Zent_WWBer_EBoiler_HeizPer_Out"))
                chkZB_EB_Eigene.Checked = DBVal2Bool(Datenleser("Zent_WWBer_EBoiler_EigVerbrMess"))
                txtZB_FWAnzahl.Text = Datenleser("Zent_WWBer_FW_Anz").ToString
                txtZB_FWLeistung.Text = Datenleser("Zent_WWBer_FW_Leistung").ToString
                txtZB_FWInhalt.Text = Datenleser("Zent_WWBer_FW_Inhalte").ToString
                chkZB_FW_währendHp.Checked = DBVal2Bool(Datenleser("Zent_WWBer_FW_HeizPer_In"))
                chkZB_FW_außerhalbHp.Checked = DBVal2Bool(Datenleser("Zent_WWBer_FW_HeizPer_Out"))
                chkZB_FW_Eigene.Checked = DBVal2Bool(Datenleser("Zent_WWBer_FW_EigVerbrMess"))
                txtZB_sonstiges.Text = Datenleser("Zent_WWBer_Sonst_Text").ToString
                txtZB_sonstigesAnzahl.Text = Datenleser("Zent_WWBer_Sonst_Anz").ToString
                txtZB_sonstigesLeistung.Text = Datenleser("Zent_WWBer_Sonst_Leistung").ToString
                chkZB_sonstiges_währendHp.Checked = DBVal2Bool(Datenleser("Zent_WWBer_Sonst_HeizPer_In"))
                chkZB_sonstiges_außerhalbHp.Checked = DBVal2Bool(Datenleser("Zent_WWBer_Sonst_HeizPer_Out"))
                chkZB_sonstiges_Eigene.Checked = DBVal2Bool(Datenleser("Zent_WWBer_Sonst_EigVervrMess"))
                txtZBsA_GesSpInhalt.Text = Datenleser("Zent_WWBer_GesSpeichInh").ToString
                txtZBsA_Wassertemp.Text = Datenleser("Zent_WWBer_Wassertemp").ToString
                chkZBsA_abhängvdHeizung.Checked = DBVal2Bool(Datenleser("Zent_WWBer_Wassertemp_von_Heiz"))
                chkZBsA_Wärmerückgew.Checked = DBVal2Bool(Datenleser("Zent_WWBer_WaermeRueckgew"))
                chkZBsA_Rohrbegleitheizung.Checked = DBVal2Bool(Datenleser("Zent_WWBer_RohrbeglHeiz"))
                ' The logic is inverted because the column records presence and the box means "not
                ' present". A stored -1 leaves the box unchecked, while 0 or DBNull checks it.
                chkZBsA_WWzirk_nichtVorhanden.Checked = Not DBVal2Bool(Datenleser("Zent_WWBer_WWZirk_vorh"))
                chkZBsA_WWzirk_Dauerbetrieb.Checked = DBVal2Bool(Datenleser("Zent_WWBer_WWZirk_Dauerbetrieb"))
                Dim VonBis() As String
                ' Both times share one column, separated by ";". For example "06:00;22:00" gives
                ' Von "06:00" and Bis "22:00". With no ";" only Von is set, and Bis is cleared.
                VonBis = Split(Datenleser("Zent_WWBer_WWZirk_Zeitgesch_VonBis").ToString, ";")
                If VonBis.Length > 0 Then txtZBsA_WWzirk_zeitgeschVon.Text = Trim(VonBis(0).ToString)
                If VonBis.Length > 1 Then txtZBsA_WWzirk_zeitgeschBis.Text = Trim(VonBis(1).ToString) Else txtZBsA_WWzirk_zeitgeschBis.Text = ""
                ' And binds tighter than Or, so the box is checked when either the start time or
                ' the end time is non-blank and not "0".
                If Len(Trim(txtZBsA_WWzirk_zeitgeschVon.Text)) > 0 And (txtZBsA_WWzirk_zeitgeschVon.Text.Trim) <> "0" _
                    Or Len(Trim(txtZBsA_WWzirk_zeitgeschBis.Text)) > 0 And (txtZBsA_WWzirk_zeitgeschBis.Text.Trim) <> "0" Then
                    chkZBsA_WWzirk_Zeitgesch.Checked = True
                Else
                    chkZBsA_WWzirk_Zeitgesch.Checked = False
                End If
                txtDZB_EDAnzahl.Text = Datenleser("deZent_WWBer_EDurchlauferh_Anz").ToString
                ' The length here is taken without trimming. An all-blank count such as "  "
                ' therefore passes both tests and checks the box, while "0" or an empty value
                ' leaves it unchecked. The same pattern is repeated for the other decentral counts
                ' below.
                If Len(txtDZB_EDAnzahl.Text) > 0 And (txtDZB_EDAnzahl.Text.Trim) <> "0" Then chkDZB_ED.Checked = True Else chkDZB_ED.Checked = False
                txtDZB_EDGesLeistung.Text = Datenleser("deZent_WWBer_EDurchlauferh_GesamtLeistung").ToString
                txtDZB_EKAnzahl.Text = Datenleser("deZent_WWBer_EKleinspeicher_Anz").ToString
                If Len(txtDZB_EKAnzahl.Text) > 0 And (txtDZB_EKAnzahl.Text.Trim) <> "0" Then chkDZB_EK.Checked = True Else chkDZB_EK.Checked = False
                txtDZB_EKGesLeistung.Text = Datenleser("deZent_WWBer_EKleinspeicher_GesamtLeistung").ToString
                txtDZB_GDAnzahl.Text = Datenleser("deZent_WWBer_GasDurchlauferh_Anz").ToString
                If Len(txtDZB_GDAnzahl.Text) > 0 And (txtDZB_GDAnzahl.Text.Trim) <> "0" Then chkDZB_GD.Checked = True Else chkDZB_GD.Checked = False
                txtDZB_GDGesLeistung.Text = Datenleser("deZent_WWBer_GasDurchlauferh_GesamtLeistung").ToString
                txtDZB_sonstiges.Text = Datenleser("deZent_WWBer_Sonstiges_Text").ToString
                txtDZB_sonstigesAnzahl.Text = Datenleser("deZent_WWBer_Sonstiges_Anz").ToString
                If Len(txtDZB_sonstigesAnzahl.Text) > 0 And (txtDZB_sonstigesAnzahl.Text.Trim) <> "0" Then chkDZB_sonstiges.Checked = True Else chkDZB_sonstiges.Checked = False
                txtDZB_sonstigesGesLeistung.Text = Datenleser("deZent_WWBer_Sonstiges_Gesamtleistung").ToString
                txtWasserVerbrauch.Text = Datenleser("WasserVerbr").ToString
                txtPW_Erzeugung.Text = Datenleser("ProzWaerm_Erzeugung").ToString
                txtPW_Energieträger.Text = Datenleser("ProzWaerm_Energietraeger").ToString
                txtPW_Heizleistung.Text = Datenleser("ProzWaerm_Heizleistung").ToString
                txtPWTemp.Text = Datenleser("ProzWaerm_Temperatur").ToString
                txtPWVerbrauch.Text = Datenleser("ProzWaerm_Verbrauch").ToString
                txtAnmerkung.Text = Datenleser("Anmerkung").ToString
            End If

            Datenleser.Close()
            Datenleser.Dispose()

            ' The command is disposed only after both readers are closed, because the second
            ' reader was produced by this command.
            sqlCmd.Dispose()

            m_dslrooe.CloseConnection()

        Catch ex As Exception

            ' The message adds the exception text to a fixed German heading. Controls filled
            ' before the failure keep their new values.
            MsgBox("Fehler beim Laden der Formulardaten!" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Fehler...")
            m_dslrooe.CloseConnection()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' A Nothing value is sent as an empty string rather than as a missing value. The parameter's
    ''' database type is left for the provider to infer from the value.
    ''' </summary>
    Private Sub AddParam(cmd As DbCommand, name As String, value As Object)
        Dim p As DbParameter = cmd.CreateParameter()
        p.ParameterName = name
        ' If returns the left operand unless it is Nothing, so 0 or an empty string passes through
        ' unchanged.
        p.Value = If(value, String.Empty)
        cmd.Parameters.Add(p)
    End Sub

    ''' <summary>
    ''' Only a value equal to -1 yields True, which matches how Visual Basic stores True as an
    ''' integer. For example, -1 gives True, while 0, 1, DBNull and Nothing give False.
    ''' </summary>
    Private Function DBVal2Bool(obj As Object) As Boolean
        If Not IsDBNull(obj) AndAlso obj IsNot Nothing Then
            ' The comparison is late-bound. A value that cannot convert to a number throws here,
            ' and the exception reaches the Catch in LoadEnData.
            If obj = -1 Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Turns a text box string into a value suitable for a numeric column. An empty string or text
    ''' that CDbl cannot convert becomes DBNull, so a bad entry is stored as no value rather than
    ''' raising an error.
    ''' </summary>
    Private Function DBStr2doub(valstr As String) As Object

        Try
            If valstr = String.Empty Then
                Return DBNull.Value
            End If

            ' CDbl parses using the current culture, so the decimal separator that is accepted
            ' depends on the machine's regional settings.
            Return CDbl(valstr)
        Catch ex As Exception
            Return DBNull.Value
        End Try

    End Function


End Class
