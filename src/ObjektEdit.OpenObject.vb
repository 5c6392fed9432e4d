' Loads one building object into the ObjektEdit control and prepares its lookups. Four LoadCombo
' methods bind combos to the distinct values of T_Objekt columns, and LoadStrukturNebenadressen
' gives the secondary-address grid its columns. OpenObjData reads the T_OBJEKT row for m_LiegId
' and m_ObjId into the form. Each person field shows names from PNRs2Names, while its Tag keeps
' the raw semicolon-separated string from the row. OpenObjData holds the m_dataSource connection
' open while it fills the energy, Betreuung and address parts and passes new commands on that
' connection to ReadBrandData and ReadOldLiegData, which adds fire-protection data from
' T_BRANDSCHUTZ. Combo selections in OpenObjData only match entries already present in each
' combo's bound list.
Imports System.Data.Common
Imports TORTERIO.BLL
Imports TORTERIO.BLL.FMPerson
Imports TORTERIO.LogHandler
Imports LROOESecure
Imports CommonUIControls

Partial Public Class ObjektEdit
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Builds a new list of the designer controls on every call, so callers can walk them as one
    ''' group.
    ''' </summary>
    Private Function GetAlleControls() As List(Of Control)

        Dim lContInList As New List(Of Control) From {Label40, Panel12, txtPolReferent, Label39, Label38, Panel10, txtNAdrStrasse,
                 Label36, Label35, Label34, lstDocs, Label33, Panel9, Label32, Panel8, cmdBauHoch, Label31, Label30, Label29, Panel7, cmdAlarmZutritt,
                 cmdAlarmHeizung, cmdAlarmAufzug, cmdObjBetrExt, cmdObjBetrInt, cmdObjManExt, txtBrandAlarm, Panel6, Panel5, Panel4, txtBrandVertret,
                 Label20, txtBrandBeauf, txtSchneeFirma, txtSchneeAnsprech, chkSchneeEigen, Label28, txtAlarmZutritt, txtPortier, Label19, Label25,
                 Label26, Label18, txtAlarmHeizung, Label17, Panel2, Label11, txtAlarmAufzug, Panel1, Label12, txtReinAnsprech, Label24, chkEigenreinigung,
                 Label10, Label16, txtReinFirma, Label7, Label22, Label21, Label5, txtHausNr, tbVST, Label4, Label15, Label9, Label3, Label8, Label14, Label1, Label2, Label13,
                 txtStrasse, txtBez, txtBezKurz, txtNutz, Label6, dgBT, txtManInt, txtManExt, txtBetrInt, txtBetrExt, Label23, txtReinFlaeche,
                 Label27, txtSchneeFlaeche, cmdObjManInt, lstPlanDir, cmdBrandBeauf, cmdBrandVertret, chkTUS, txtBauHoch, txtBauHaus, Panel11, cmdAddAdr,
                 cmdBauHaus, cmdPolReferent, cmbEnBer, lnkEn, lnkEnBerVer, txtOBJId, txtLiegID, cmdLiegInventar, Label41, Label42, Label43,
                 Label44, Label46, txtCAFMBetr, txtCAFMBetrStv, txtCAFMTechn, txtCAFMTechnStv, txtMedTechniker, cmdCAFMBetr, cmdCAFMBetrStv,
                 cmdCAFMTechn, cmdCAFMTechnStv, cmdMedTechn, Label45, txtEDVAdmin, cmdEDVAdmin, Label48, txtSicherheitsbeauftragter, cmdPortier, cmdSicherheit,
                 Panel3, Label47, chkDenkmalschutz, lblBezugsgroessen, Label49, tbErrichtungsjahr, Label50, cbEigentuemer, Label51, cbGebaeudeverantwortung, lbFehlerPlan,
                 txtNAdrHausNr, lbBezeichnung, Label52, tbBezeichnung, dgNebenadressen, lnkUEnBerVer, TableLayoutPanel1, Label37, dgFassaden,
                 dgDach, FlowLayoutPanel1, Label53, lbSummeFassade, FlowLayoutPanel2, Label54, lbSummeDach, Label55, Label56, cmbVerwaltung,
                 cmbInstandhaltung, tbEigentumText, tbVerwaltungText, tbInstandhaltungText, SplitContainer1, dgZusaetzlichePersonen, cmdVerantwortliche, cmdHelp, TableLayoutPanel2, chkAufgelassen, dtpAufgelassen, tbVST, Label57, tbAdressId}

        Return lContInList

    End Function

    Private Sub LoadComboEigentuemer()
        Try

            ' Value and display both use the helper's distinctwert column, so the shown text is
            ' also the selected value; OpenObjData later selects by that same string.
            cbEigentuemer.ValueMember = "distinctwert"
            cbEigentuemer.DisplayMember = "distinctwert"
            cbEigentuemer.DataSource = FMCommon.GetDistinctWerteAusEinerSpalte(m_dataSource, "Eigentuemer", "T_Objekt", "")

        Catch ex As Exception
            ' On failure the message is shown and the combo keeps whatever it held before; nothing
            ' retries the load.
            ShowError(GetType(ObjektEdit), "Fehler beim Laden der Combo " & ex.Message, ex)
        End Try
    End Sub

    Private Sub LoadComboObjektverantwortung()
        Try

            ' The DataSource is assigned before the member names here, but the end state matches
            ' the owner combo: value and display are both distinctwert.
            cbGebaeudeverantwortung.DataSource = FMCommon.GetDistinctWerteAusEinerSpalte(m_dataSource, "Gebaeudeverantwortung", "T_Objekt", "")
            cbGebaeudeverantwortung.ValueMember = "distinctwert"
            cbGebaeudeverantwortung.DisplayMember = "distinctwert"

        Catch ex As Exception
            ShowError(GetType(ObjektEdit), "Fehler beim Laden der Combo " & ex.Message, ex)
        End Try
    End Sub

    Private Sub LoadComboVerwaltung()
        Try
            ' Fills the Verwaltung choices from the distinct values already stored in T_Objekt, so
            ' only values used before appear in the list.
            cmbVerwaltung.DataSource = FMCommon.GetDistinctWerteAusEinerSpalte(m_dataSource, "Verwaltung", "T_Objekt", "")
            cmbVerwaltung.ValueMember = "distinctwert"
            cmbVerwaltung.DisplayMember = "distinctwert"
        Catch ex As Exception
            ShowError(GetType(ObjektEdit), "Fehler beim Laden der Combo " & ex.Message, ex)
        End Try
    End Sub

    Private Sub LoadComboInstandhaltung()
        Try
            ' Same pattern as Verwaltung, for the Instandhaltung column.
            cmbInstandhaltung.DataSource = FMCommon.GetDistinctWerteAusEinerSpalte(m_dataSource, "Instandhaltung", "T_Objekt", "")
            cmbInstandhaltung.ValueMember = "distinctwert"
            cmbInstandhaltung.DisplayMember = "distinctwert"
        Catch ex As Exception
            ShowError(GetType(ObjektEdit), "Fehler beim Laden der Combo " & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Erstellt die Spalten für die Nebenadressen Darstellung
    ''' </summary>
    Private Sub LoadStrukturNebenadressen()
        Try
            ' Adds the three text columns in display order, then the delete column last, so the
            ' delete column sits at the right edge.
            FMCommon.AddTextboxColumnToDG(Me.dgNebenadressen, "colstrasse", "Strasse", "strasse", 70, 270, DataGridViewAutoSizeColumnsMode.None, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            FMCommon.AddTextboxColumnToDG(Me.dgNebenadressen, "colHausnummer", "Hausnr.", "hausnr", 20, 70, DataGridViewAutoSizeColumnsMode.None, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            FMCommon.AddTextboxColumnToDG(Me.dgNebenadressen, "colBezeichnung", "Bezeichnung", "Bezeichnung", 250, 270, DataGridViewAutoSizeColumnsMode.None, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            FMCommon.AddDeleteColumnToDG(Me.dgNebenadressen)

        Catch ex As Exception
            ' A failure partway leaves the grid with only the columns added before the error.
            ShowError(GetType(ObjektEdit), "Fehler " & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Liest die Objektdaten aus der Datenbank und fügt sie in die entsprechenden Felder ein
    ''' </summary>
    Private Sub OpenObjData()
        ' Without a data source nothing is loaded and the connection is neither opened nor closed.
        If m_dataSource Is Nothing = False Then
            ' The connection stays open through the brand and old-property reads below, and is
            ' closed only at the end of this block.
            m_dataSource.OpenConnection()
            Dim Conn As DbConnection = m_dataSource.Connection()
            Dim DT_Daten As DataTable
            Dim DR_Daten As DataRow
            Try
                ' Single quotes are doubled before being put into the SQL text, e.g. an id O'1
                ' becomes 'O''1', so the value cannot end the string literal early.
                DT_Daten = m_dataSource.RunQuery("SELECT * FROM T_OBJEKT WHERE LiegId='" & Replace(m_LiegId, "'", "''") & "' AND OBJID='" & Replace(m_ObjId, "'", "''") & "'")
                ' If no row matches, Rows(0) throws and the catch below shows a message; fields
                ' set before the throw keep their new values and the rest keep their old ones.
                DR_Daten = DT_Daten.Rows(0)
                ' ToString on a DBNull field yields an empty string, so NULL columns clear the
                ' text box instead of throwing.
                txtBez.Text = DR_Daten("BEZ").ToString()
                txtBezKurz.Text = DR_Daten("KBEZ").ToString()
                ' Heading example: BEZ "Hauptgebäude", LiegId "L01", ObjId "3" gives
                ' "Objektbearbeitung - Hauptgebäude (L01-3)".
                Me.lbUeberschrift.Text = "Objektbearbeitung - " & DR_Daten("BEZ").ToString() & " (" & m_LiegId & "-" & m_ObjId & ")"

                txtNutz.Text = DR_Daten("NUTZ").ToString()
                txtStrasse.Text = DR_Daten("STRASSE").ToString().TrimEnd()
                txtHausNr.Text = DR_Daten("HAUSNR").ToString()

                tbErrichtungsjahr.Text = DR_Daten("errichtungsjahr").ToString()
                tbVST.Text = DR_Daten("vst").ToString()

                ' NULL selects the combo's first entry. Any other value is passed to SelectedItem
                ' as it is, so it only shows if it equals an item in the list.
                If Not IsDBNull(DR_Daten("Behindertengerecht")) Then
                    cbBehindertengerecht.SelectedItem = DR_Daten("Behindertengerecht")
                Else
                    cbBehindertengerecht.SelectedItem = cbBehindertengerecht.Items.Item(0)
                End If
                tbBHG_Bemerkung.Text = DR_Daten("Behindertengerecht_Bemerkung").ToString()

                ' DBNull is checked first because assigning it to Text would fail the conversion
                ' to String.
                txtWebLink.Text = If(IsDBNull(DR_Daten("Weblink")), "", DR_Daten("Weblink"))
                txtAnmerkung.Text = If(IsDBNull(DR_Daten("Anmerkung")), "", DR_Daten("Anmerkung"))
                txtTBeschreibung.Text = If(IsDBNull(DR_Daten("TechnischeBeschreibung")), "", DR_Daten("TechnischeBeschreibung"))
                tbAdressId.Text = If(IsDBNull(DR_Daten("AdressID")), "", DR_Daten("AdressID"))
                ' The Text shows names resolved from the stored person numbers split at ";", while
                ' the Tag keeps the unresolved string from the row. The same Text/Tag pairing
                ' repeats for every person field below.
                txtManInt.Text = PNRs2Names(m_dataSource, DR_Daten("MANAGEMENT_INT").ToString(), ";")
                txtManInt.Tag = DR_Daten("MANAGEMENT_INT").ToString()

                txtManExt.Text = PNRs2Names(m_dataSource, DR_Daten("MANAGEMENT_EXT").ToString(), ";")
                txtManExt.Tag = DR_Daten("MANAGEMENT_EXT").ToString()

                txtBetrInt.Text = PNRs2Names(m_dataSource, DR_Daten("BETREUUNG_INT").ToString(), ";")
                txtBetrInt.Tag = DR_Daten("BETREUUNG_INT").ToString()

                txtBetrExt.Text = PNRs2Names(m_dataSource, DR_Daten("BETREUUNG_EXT").ToString(), ";")
                txtBetrExt.Tag = DR_Daten("BETREUUNG_EXT").ToString()
                txtPortier.Text = PNRs2Names(m_dataSource, DR_Daten("PORTIER").ToString(), ";")
                txtPortier.Tag = DR_Daten("PORTIER").ToString()
                txtPolReferent.Text = PNRs2Names(m_dataSource, DR_Daten("POLREFERENT").ToString(), ";")
                txtPolReferent.Tag = DR_Daten("POLREFERENT").ToString()

                txtBauHoch.Text = PNRs2Names(m_dataSource, DR_Daten("BETR_HOCHBAU").ToString(), ";")
                txtBauHoch.Tag = DR_Daten("BETR_HOCHBAU").ToString()
                txtBauHaus.Text = PNRs2Names(m_dataSource, DR_Daten("BETR_HAUSTECH").ToString(), ";")
                txtBauHaus.Tag = DR_Daten("BETR_HAUSTECH").ToString()
                txtAlarmAufzug.Text = PNRs2Names(m_dataSource, DR_Daten("ALARM_AUFZUEGE").ToString(), ";")
                txtAlarmAufzug.Tag = DR_Daten("ALARM_AUFZUEGE").ToString()
                txtAlarmHeizung.Text = PNRs2Names(m_dataSource, DR_Daten("ALARM_HEIZUNG").ToString(), ";")
                txtAlarmHeizung.Tag = DR_Daten("ALARM_HEIZUNG").ToString()
                txtAlarmZutritt.Text = PNRs2Names(m_dataSource, DR_Daten("ALARM_ZUTRITT").ToString(), ";")
                txtAlarmZutritt.Tag = DR_Daten("ALARM_ZUTRITT").ToString()
                txtCAFMBetr.Text = PNRs2Names(m_dataSource, DR_Daten("CAFM_BETR").ToString(), ";")
                txtCAFMBetr.Tag = DR_Daten("CAFM_BETR").ToString()

                txtCAFMBetrStv.Text = PNRs2Names(m_dataSource, DR_Daten("CAFM_BETR_STV").ToString(), ";")
                txtCAFMBetrStv.Tag = DR_Daten("CAFM_BETR_STV").ToString()

                txtCAFMTechn.Text = PNRs2Names(m_dataSource, DR_Daten("CAFM_TECHN").ToString(), ";")
                txtCAFMTechn.Tag = DR_Daten("CAFM_TECHN").ToString()

                txtCAFMTechnStv.Text = PNRs2Names(m_dataSource, DR_Daten("CAFM_TECHN_STV").ToString(), ";")
                txtCAFMTechnStv.Tag = DR_Daten("CAFM_TECHN_STV").ToString()

                txtEDVAdmin.Text = PNRs2Names(m_dataSource, DR_Daten("EDVADMIN").ToString(), ";")
                txtEDVAdmin.Tag = DR_Daten("EDVADMIN").ToString()


                txtSicherheitsbeauftragter.Text = PNRs2Names(m_dataSource, DR_Daten("sicherheitsbeauftragter").ToString(), ";")
                txtSicherheitsbeauftragter.Tag = DR_Daten("sicherheitsbeauftragter").ToString()

                txtMedTechniker.Text = PNRs2Names(m_dataSource, DR_Daten("MEDTECHN").ToString(), ";")
                txtMedTechniker.Tag = DR_Daten("MEDTECHN").ToString()

                ' NULL is treated as unchecked; any other value is converted to Boolean by the
                ' assignment.
                If Not IsDBNull(DR_Daten("EIGENREINIGUNG")) Then chkEigenreinigung.Checked = DR_Daten("EIGENREINIGUNG") Else chkEigenreinigung.Checked = False
                txtReinFirma.Text = DR_Daten("REIN_FIRMA").ToString()
                txtReinAnsprech.Text = DR_Daten("REIN_ANSPRECH").ToString()
                txtReinFlaeche.Text = DR_Daten("REIN_FLAECHE").ToString()

                If Not IsDBNull(DR_Daten("EIGENSCHNEERAEUM")) Then chkSchneeEigen.Checked = DR_Daten("EIGENSCHNEERAEUM") Else chkSchneeEigen.Checked = False
                txtSchneeFirma.Text = DR_Daten("SCHNEE_FIRMA").ToString()
                txtSchneeAnsprech.Text = DR_Daten("SCHNEE_ANSPRECH").ToString()
                txtSchneeFlaeche.Text = DR_Daten("SCHNEE_FLAECHE").ToString()

                ' Denkmalschutz
                If Not IsDBNull(DR_Daten("DenkmalGeschuetzt")) Then chkDenkmalschutz.Checked = DR_Daten("DenkmalGeschuetzt") Else chkDenkmalschutz.Checked = False

                ' Externe Ids der Energiebereiche
                FillEnBerIds()

                ' Betreuungen im Grid zusammenstellen
                FillBTGrid()

                ' Nebenadressen im Grid zusammenstellen
                FillNAdrs()

                ' Energiebereich ergänzen
                If IsDBNull(DR_Daten("EnBereichId")) Then
                    ' -1 is assigned when no energy area is stored, so the combo should end up
                    ' with no selection.
                    cmbEnBer.SelectedValue = -1
                Else
                    cmbEnBer.SelectedValue = CInt(DR_Daten("EnBereichId"))
                End If

                ' Beauftragte auslesen
                DT_Daten.Dispose()
                ' Reads the Wirtschaftskoerper of the parent property. If that row is missing,
                ' Rows(0) throws into the same catch.
                DT_Daten = m_dataSource.RunQuery("SELECT Wirtschaftskoerper FROM t_liegenschaft WHERE LiegId='" & Replace(m_LiegId, "'", "''") & "'")
                ' Shows, for example, "Spital Nord (L01)": the Wirtschaftskoerper value followed
                ' by the LiegId in brackets.
                txtLiegID.Text = DT_Daten.Rows(0).Item(0) & " (" & m_LiegId & ")"

                ' Queries the same T_OBJEKT row a second time, reading only the two
                ' fire-protection person columns.
                Dim DR_Row As DataRow = m_dataSource.RunQuery("SELECT BRAND_BEAUF,BRAND_VERTRET FROM T_OBJEKT WHERE LiegId='" & Replace(m_LiegId, "'", "''") & "' AND OBJID='" & Replace(m_ObjId, "'", "''") & "'").Rows(0)

                txtBrandBeauf.Text = PNRs2Names(m_dataSource, DR_Row("BRAND_BEAUF").ToString(), ";")
                ' The Tag takes the raw value from the first query's row, while the Text is
                ' resolved from the second query.
                txtBrandBeauf.Tag = DR_Daten("BRAND_BEAUF").ToString()

                txtBrandVertret.Text = PNRs2Names(m_dataSource, DR_Row("BRAND_VERTRET").ToString(), ";")
                txtBrandVertret.Tag = DR_Daten("BRAND_VERTRET").ToString()

                ' neue Felder laden

                Me.cbEigentuemer.SelectedValue = CStr(DR_Daten("eigentuemer").ToString())
                ' Only the owner value "AUFGELASSEN" checks the box and loads AufgelassenDatum,
                ' when one is stored.
                If CStr(DR_Daten("eigentuemer").ToString()) = "AUFGELASSEN" Then
                    ' A stored AufgelassenDatum replaces the picker value. Without one, the picker
                    ' still becomes checked and keeps its current date.
                    chkAufgelassen.Checked = True
                    If Not IsDBNull(DR_Daten("AufgelassenDatum")) Then dtpAufgelassen.Value = CDate(DR_Daten("AufgelassenDatum"))
                    dtpAufgelassen.Checked = True
                Else
                    chkAufgelassen.Checked = False
                    dtpAufgelassen.Checked = False
                End If

                ' These string selections take effect only if the stored value is an entry of the
                ' combo's distinct-value list.
                Me.cmbVerwaltung.SelectedValue = CStr(DR_Daten("Verwaltung").ToString())
                Me.cmbInstandhaltung.SelectedValue = CStr(DR_Daten("instandhaltung").ToString())

                Me.tbEigentumText.Text = CStr(DR_Daten("eigentumText").ToString())
                Me.tbVerwaltungText.Text = CStr(DR_Daten("VerwaltungText").ToString())
                Me.tbInstandhaltungText.Text = CStr(DR_Daten("InstandhaltungText").ToString())

                Me.cbGebaeudeverantwortung.SelectedValue = CStr(DR_Daten("Gebaeudeverantwortung").ToString())

            Catch exc As Exception
                ' A failure anywhere in the block skips every later field, but the code after the
                ' Try still runs.
                MsgBox("Fehler beim Laden der Objektdaten!" & vbNewLine & exc.Message, MsgBoxStyle.Critical, "Laden...")
            End Try
            ' Runs whether or not the object row loaded. Each reader gets its own new command on
            ' the still-open connection, and ReadBrandData disposes the command it receives.
            ReadBrandData(m_dataSource.Connection.CreateCommand)
            ReadOldLiegData(m_dataSource.Connection.CreateCommand)
            ' Closed only after both follow-up reads, since they use commands on this connection.
            m_dataSource.CloseConnection()
        End If

    End Sub

    ''' <summary>
    ''' Takes ownership of tCmd: the command is always disposed at the end, including after an
    ''' error.
    ''' </summary>
    Private Sub ReadBrandData(tCmd As DbCommand)
        Dim tRead As DbDataReader = Nothing
        Try
            ' Becomes True only when the LiegId-only fallback finds a row, not when the first
            ' query hits.
            Dim bFound As Boolean = False
            ' The parameter names in the SQL differ in case from the ones added (OBJID vs objid).
            ' Whether they bind depends on the provider, which this code relies on.
            tCmd.CommandText = "SELECT BS_Beauf,BS_Beauf_STV,BS_BMA_auto,BS_naechste_FW FROM T_BRANDSCHUTZ WHERE LIEGID=@liegid AND OBJEKT_ID=@OBJID"
            tCmd.Parameters.Add(m_dataSource.GetNewParameter("liegid", m_LiegId))
            tCmd.Parameters.Add(m_dataSource.GetNewParameter("objid", m_ObjId))
            tRead = tCmd.ExecuteReader()
            ' No row for this exact object, so the query is retried with the property id alone.
            If tRead.Read() = False Then
                ' neu einlesen aber nur nach LiegId, da anonyme Daten aufliegen
                tRead.Close()
                tCmd.CommandText = "SELECT BS_Beauf,BS_Beauf_STV,BS_BMA_auto,BS_naechste_FW FROM T_BRANDSCHUTZ WHERE LIEGID=@liegid"
                tRead.Dispose()
                ' Runs on the same command, so both parameters stay attached; the fallback SQL
                ' simply does not use objid.
                tRead = tCmd.ExecuteReader()
                bFound = tRead.Read()
                ' An emptied CommandText marks that neither query found a row.
                If bFound = False Then tCmd.CommandText = ""
            End If
            ' True exactly when the reader is on a row. First query hit: bFound False but
            ' CommandText is set. Fallback hit: bFound True. No hit: CommandText was emptied, so
            ' the block is skipped.
            If bFound OrElse tCmd.CommandText.Length > 0 Then
                ' Brand data fills the field only when T_OBJEKT gave no name. The salmon
                ' background and the warning icon then mark the value as coming from
                ' T_BRANDSCHUTZ.
                If txtBrandBeauf.Text = String.Empty AndAlso tRead("BS_BEAUF").ToString <> String.Empty Then
                    txtBrandBeauf.Text = tRead("BS_BEAUF").ToString
                    txtBrandBeauf.BackColor = Drawing.Color.LightSalmon
                    warnPro.SetIconAlignment(txtBrandBeauf, ErrorIconAlignment.MiddleLeft)
                    warnPro.SetError(txtBrandBeauf, "Brandschutzbeauftragter stammt noch aus Brandschutzdatenbank!" & vbNewLine & "Bitte korrigieren!")
                End If
                ' Same rule for the deputy: only an empty field takes the T_BRANDSCHUTZ value, and
                ' it gets the same highlight and warning.
                If txtBrandVertret.Text = String.Empty AndAlso tRead("BS_Beauf_STV").ToString <> String.Empty Then
                    txtBrandVertret.Text = tRead("BS_Beauf_STV").ToString
                    txtBrandVertret.BackColor = Drawing.Color.LightSalmon
                    warnPro.SetIconAlignment(txtBrandVertret, ErrorIconAlignment.MiddleLeft)
                    warnPro.SetError(txtBrandVertret, "Brandschutzbeauftragter Stellvertreter stammt noch aus Brandschutzdatenbank!" & vbNewLine & "Bitte korrigieren!")
                End If
                ' The fire-brigade text is always overwritten from the brand row, unlike the two
                ' person fields above.
                txtBrandAlarm.Text = tRead("BS_naechste_FW").ToString
                ' Ordinal 2 is BS_BMA_auto in the SELECT list. A NULL there makes GetBoolean
                ' throw, which lands in the catch with the load message.
                chkTUS.Checked = tRead.GetBoolean(2)
            End If
            tRead.Dispose()
            tRead = Nothing
        Catch ex As Exception
            ' Closes a reader still open after an error, before the message is shown.
            If tRead IsNot Nothing AndAlso tRead.IsClosed = False Then tRead.Close()
            MsgBox("Fehler beim Laden der Brandschutzdaten!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Laden...")
        End Try
        ' Disposed after the Try so the command is released on both the success and the error
        ' path.
        tCmd.Dispose()
        tCmd = Nothing
    End Sub

End Class
