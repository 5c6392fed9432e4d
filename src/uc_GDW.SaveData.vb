' Writes the state of this heating and hot-water entry form back to one row of T_GD_W, and keeps
' paired checkbox and text controls in step while the user edits. The OK handler validates the
' child controls first. SaveENData then builds a single parameterized UPDATE from the controls and
' runs it on the connection held by m_dslrooe, and afterwards the changed event is raised. Cancel
' only raises the finalized event. The row is chosen by m_EnID, m_EnBerID and m_BlattNr, which
' must hold the right keys before OK is pressed. The CheckedChanged and TextChanged handlers
' couple each optional group: unticking a checkbox empties its text boxes, and typing into certain
' text boxes ticks the checkbox.
Imports System.Data.SqlClient
Imports CommonUIControls.DataChangedEventManager
Imports System.Data.OleDb

Partial Public Class uc_GDW
    Inherits uc_GDBBase

#Region "Save & Change Events"
    ''' <summary>
    ''' Reports its own outcome through message boxes instead of returning a result, so callers
    ''' cannot tell success from failure. Any exception shows the error box and returns early. The
    ''' affected-row count from ExecuteNonQuery is not examined, so a key combination that matches
    ''' no row still ends in the success message.
    ''' </summary>
    Private Sub SaveENData()

        Try
            ' The connection is opened before the command is created because the command comes
            ' from m_dslrooe.Connection. The inner Finally closes it again.
            m_dslrooe.OpenConnection()

            Dim dbcmd As Data.Common.DbCommand = m_dslrooe.Connection.CreateCommand
            ' Every form field is written in one statement, so a field left empty replaces
            ' whatever the row held before; nothing is read back or merged. Each @name placeholder
            ' needs a matching Add below.
            dbcmd.CommandText = "UPDATE T_GD_W SET " &
                "WWBer_Brauchwasser = @WWBer_BW," &
                "WWBer_Hallenbad = @WWBer_HB," &
                "WWBer_Sonstiges = @WWBer_s," &
                "WWBer_Sonstiges_Beschr = @WWBer_sB," &
                "Zent_WWBer_ZentHeizKessel_Anz = @WWBer_ZHK_A," &
                "Zent_WWBer_Zentheizkessel_Leistung = @WWBer_ZHK_L," &
                "Zent_WWBer_Zentheizkessel_Inhalte = @WWBer_ZHK_I," &
                "Zent_WWBer_Zentheizkessel_BlattNr = @WWBer_ZHK_Bn," &
                "Zent_WWBer_Zentheizkessel_HeizPer_In = @WWBer_ZHK_Hi," &
                "Zent_WWBer_Zentheizkessel_HeizPer_Out = @WWBer_ZHK_Ho," &
                "Zent_WWBer_Zentheizkessel_EigVerbrMess = @WWBer_ZHK_Ev," &
                "Zent_WWBer_WWHKessel_Anz = @WWBer_WWHK_A," &
                "Zent_WWBer_WWHKessel_Leistung = @WWBer_WWHK_L," &
                "Zent_WWBer_WWHKessel_Inhalte = @WWBer_WWHK_I," &
                "Zent_WWBer_WWHKessel_HeizPer_In = @WWBer_WWHK_Hi," &
                "Zent_WWBer_WWHKessel_HeizPer_Out = @WWBer_WWHK_Ho," &
                "Zent_WWBer_WWHKessel_EigVerbrMess = @WWBer_WWHK_Ev," &
                "Zent_WWBer_GasT_Anz = @WWBer_GT_A," &
                "Zent_WWBer_GasT_Leistung = @WWBer_GT_L," &
                "Zent_WWBer_GasT_Inhalte = @WWBer_GT_I," &
                "Zent_WWBer_GasT_HeizPer_In = @WWBer_GT_Hi," &
                "Zent_WWBer_GasT_HeizPer_Out = @WWBer_GT_Ho," &
                "Zent_WWBer_GasT_EigVerbrMess = @WWBer_GT_Ev," &
                "Zent_WWBer_EBoiler_Anz = @WWBer_EB_A," &
                "Zent_WWBer_EBoiler_Leistung = @WWBer_EB_L," &
                "Zent_WWBer_EBoiler_Inhalte = @WWBer_EB_I," &
                "Zent_WWBer_EBoiler_HeizPer_In = @WWBer_EB_Hi," &
                "Zent_WWBer_EBoiler_HeizPer_Out = @WWBer_EB_Ho," &
                "Zent_WWBer_EBoiler_EigVerbrMess = @WWBer_EB_Ev," &
                "Zent_WWBer_FW_Anz = @WWBer_FW_A," &
                "Zent_WWBer_FW_Leistung = @WWBer_FW_L," &
                "Zent_WWBer_FW_Inhalte = @WWBer_FW_I," &
                "Zent_WWBer_FW_HeizPer_In = @WWBer_FW_Hi," &
                "Zent_WWBer_FW_HeizPer_Out = @WWBer_FW_Ho," &
                "Zent_WWBer_FW_EigVerbrMess = @WWBer_FW_Ev," &
                "Zent_WWBer_Sonst_Text = @WWBer_s_T," &
                "Zent_WWBer_Sonst_Anz = @WWBer_s_A," &
                "Zent_WWBer_Sonst_Leistung = @WWBer_s_L," &
                "Zent_WWBer_Sonst_HeizPer_In = @WWBer_s_Hi," &
                "Zent_WWBer_Sonst_HeizPer_Out = @WWBer_s_Ho," &
                "Zent_WWBer_Sonst_EigVervrMess = @WWBer_s_Ev," &
                "Zent_WWBer_GesSpeichInh = @WWBer_GSI," &
                "Zent_WWBer_Wassertemp = @WWBer_Wt," &
                "Zent_WWBer_Wassertemp_von_Heiz = @WWBer_WtvH," &
                "Zent_WWBer_WaermeRueckgew = @WWBer_WRg," &
                "Zent_WWBer_RohrbeglHeiz = @WWBer_RbH," &
                "Zent_WWBer_WWZirk_vorh = @WWBer_WWZ_V," &
                "Zent_WWBer_WWZirk_Dauerbetrieb = @WWBer_WWZ_DB," &
                "Zent_WWBer_WWZirk_Zeitgesch = @WWBer_WWZ_Zg," &
                "Zent_WWBer_WWZirk_Zeitgesch_VonBis = @WWBer_WWZ_VonBis," &
                "deZent_WWBer_EDurchlauferh_Anz = @WWBer_ED_A," &
                "deZent_WWBer_EDurchlauferh_GesamtLeistung = @WWBer_ED_GL," &
                "deZent_WWBer_EKleinspeicher_Anz = @WWBer_EK_A," &
                "deZent_WWBer_EKleinspeicher_GesamtLeistung = @WWBer_EK_GL," &
                "deZent_WWBer_GasDurchlauferh_Anz = @WWBer_GD_A," &
                "deZent_WWBer_GasDurchlauferh_GesamtLeistung = @WWBer_GD_GL," &
                "deZent_WWBer_Sonstiges_Text = @WWBer_Sons_T," &
                "deZent_WWBer_Sonstiges_Anz = @WWBer_Sons_A," &
                "deZent_WWBer_Sonstiges_Gesamtleistung = @WWBer_Sons_GL," &
                "WasserVerbr = @WV," &
                "ProzWaerm_Erzeugung = @PW_Erz," &
                "ProzWaerm_Energietraeger = @PW_EnerT," &
                "ProzWaerm_Heizleistung = @PW_HeizL," &
                "ProzWaerm_Temperatur = @PW_Temp," &
                "ProzWaerm_Verbrauch = @PW_Verbrau " &
                "WHERE EnBereichID=@enid AND UEnBereichID = @uenid AND BlattNR=@blattnr"


            ' Checkbox states go through CInt, which in Visual Basic turns True into -1 and False
            ' into 0. Those columns therefore receive -1 or 0, not 1 or 0.
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_BW", CInt(chkWWB_Brauchwasser.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_HB", CInt(chkWWB_Hallenbad.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_s", CInt(chkWWB_sonstiges.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_sB", Trim(txtWWB_sonstiges.Text)))
            ' Count and other numeric fields are trimmed and passed through DBStr2doub. The power
            ' (Leistung) and volume (Inhalt) fields of the central heater groups and the sheet
            ' number are sent as trimmed text, exactly as typed.
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_ZHK_A", DBStr2doub(Trim(txtZB_ZHKAnzahl.Text))))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_ZHK_L", Trim(txtZB_ZHKLeistung.Text)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_ZHK_I", Trim(txtZB_ZHKInhalt.Text)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_ZHK_Bn", Trim(txtZB_zBNr.Text)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_ZHK_Hi", CInt(chkZB_ZHK_währendHp.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_ZHK_Ho", CInt(chkZB_ZHK_außerhalbHp.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_ZHK_Ev", CInt(chkZB_ZHK_Eigene.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_WWHK_A", DBStr2doub(txtZB_WWHKAnzahl.Text)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_WWHK_L", Trim(txtZB_WWHKLeistung.Text)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_WWHK_I", Trim(txtZB_WWHKInhalt.Text)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_WWHK_Hi", CInt(chkZB_WWHK_währendHP.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_WWHK_Ho", CInt(chkZB_WWHK_außerhalbHP.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_WWHK_Ev", CInt(chkZB_WWHK_Eigene.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_GT_A", DBStr2doub(Trim(txtZB_GTAnzahl.Text))))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_GT_L", Trim(txtZB_GTLeistung.Text)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_GT_I", Trim(txtZB_GTInhalt.Text)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_GT_Hi", CInt(chkZB_GT_währendHp.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_GT_Ho", CInt(chkZB_GT_außerhalbHp.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_GT_Ev", CInt(chkZB_GT_Eigene.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_EB_A", DBStr2doub(Trim(txtZB_EBAnzahl.Text))))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_EB_L", Trim(txtZB_EBLeistung.Text)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_EB_I", Trim(txtZB_EBInhalt.Text)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_EB_Hi", CInt(chkZB_EB_währendHp.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_EB_Ho", CInt(chkZB_EB_außerhalbHp.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_EB_Ev", CInt(chkZB_EB_Eigene.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_FW_A", DBStr2doub(Trim(txtZB_FWAnzahl.Text))))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_FW_L", Trim(txtZB_FWLeistung.Text)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_FW_I", Trim(txtZB_FWInhalt.Text)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_FW_Hi", CInt(chkZB_FW_währendHp.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_FW_Ho", CInt(chkZB_FW_außerhalbHp.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_FW_Ev", CInt(chkZB_FW_Eigene.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_s_T", Trim(txtZB_sonstiges.Text)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_s_A", DBStr2doub(Trim(txtZB_sonstigesAnzahl.Text))))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_s_L", Trim(txtZB_sonstigesLeistung.Text)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_s_Hi", CInt(chkZB_sonstiges_währendHp.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_s_Ho", CInt(chkZB_sonstiges_außerhalbHp.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_s_Ev", CInt(chkZB_sonstiges_Eigene.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_GSI", DBStr2doub(Trim(txtZBsA_GesSpInhalt.Text))))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_Wt", DBStr2doub(Trim(txtZBsA_Wassertemp.Text))))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_WtvH", CInt(chkZBsA_abhängvdHeizung.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_WRg", CInt(chkZBsA_Wärmerückgew.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_RbH", CInt(chkZBsA_Rohrbegleitheizung.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_WWZ_V", CInt(chkZBsA_WWzirk_nichtVorhanden.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_WWZ_DB", CInt(chkZBsA_WWzirk_Dauerbetrieb.Checked)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_WWZ_Zg", CInt(chkZBsA_WWzirk_Zeitgesch.Checked)))
            ' The from and to boxes are joined with a semicolon into one column, and only the
            ' joined string is trimmed. With both boxes empty the value is ";". With "6:00 " and "
            ' 22:00" the result keeps the inner spaces: "6:00 ; 22:00".
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_WWZ_VonBis", Trim(txtZBsA_WWzirk_zeitgeschVon.Text & ";" & txtZBsA_WWzirk_zeitgeschBis.Text)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_ED_A", DBStr2doub(Trim(txtDZB_EDAnzahl.Text))))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_ED_GL", DBStr2doub(Trim(txtDZB_EDGesLeistung.Text))))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_EK_A", DBStr2doub(Trim(txtDZB_EKAnzahl.Text))))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_EK_GL", DBStr2doub(Trim(txtDZB_EKGesLeistung.Text))))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_GD_A", DBStr2doub(Trim(txtDZB_GDAnzahl.Text))))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_GD_GL", DBStr2doub(Trim(txtDZB_GDGesLeistung.Text))))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_Sons_T", Trim(txtDZB_sonstiges.Text)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_Sons_A", DBStr2doub(Trim(txtDZB_sonstigesAnzahl.Text))))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WWBer_Sons_GL", DBStr2doub(Trim(txtDZB_sonstigesGesLeistung.Text))))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("WV", DBStr2doub(Trim(txtWasserVerbrauch.Text))))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("PW_Erz", Trim(txtPW_Erzeugung.Text)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("PW_EnerT", Trim(txtPW_Energieträger.Text)))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("PW_HeizL", DBStr2doub(Trim(txtPW_Heizleistung.Text))))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("PW_Temp", DBStr2doub(Trim(txtPWTemp.Text))))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("PW_Verbrau", DBStr2doub(Trim(txtPWVerbrauch.Text))))

            ' The three key parameters come last because their placeholders sit in the WHERE
            ' clause after all SET placeholders. Every Add above follows the statement's
            ' placeholder order, so binding stays correct even with a provider that matches
            ' parameters by position, as OLE DB does. When adding a column, insert it at the same
            ' spot in both lists.
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnID))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("Uenid", m_EnBerID))
            dbcmd.Parameters.Add(m_dslrooe.GetNewParameter("Blattnr", m_BlattNr))

            ' The command is disposed and the connection closed whether the update succeeds or
            ' throws. An exception still reaches the outer Catch, which therefore runs with the
            ' connection already closed.
            Try
                dbcmd.ExecuteNonQuery()
            Finally
                dbcmd.Dispose()
                m_dslrooe.CloseConnection()
            End Try
        Catch ex As Exception
            ' vbCr line breaks separate the fixed text from the exception message. Exit Sub skips
            ' the success box below.
            MsgBox("Beim Speichern ist ein Fehler aufgetreten" & vbCr & vbCr & ex.Message, MsgBoxStyle.Critical, "Fehler beim Speichern")
            Exit Sub
        End Try

        ' Reached only when ExecuteNonQuery returned without throwing.
        MsgBox("Formular erfolgreich gespeichert", MsgBoxStyle.Information, "Speichern")

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' ValidateChildren raises Validating on the child controls and returns False if any
        ' handler cancels. In that case nothing is written and no event is raised.
        If Me.ValidateChildren Then
            SaveENData()
            ' Runs once SaveENData returns. That happens both after a successful save and after
            ' its error box, because SaveENData handles its own exceptions.
            RaiseChangedEvent()
        Else
            MsgBox("Fehler beim Prüfen der Formulardaten! Bitte stellen sie alle Eingaben richtig!", vbExclamation, "Prüfung...")
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Nothing is written here. Edits not yet saved with OK stay unwritten when the finalized
        ' event goes out.
        RaiseFinalizedEvent()
    End Sub

    ''' <summary>
    ''' Emptying the two text boxes fires their TextChanged handlers, but with empty text those do
    ''' not tick the box again, so the handlers cannot loop. This checkbox is not among the saved
    ''' parameters. What the next save sends for this group comes only from the emptied boxes.
    ''' </summary>
    Private Sub chkDZB_ED_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDZB_ED.CheckedChanged
        If chkDZB_ED.Checked = False Then
            txtDZB_EDAnzahl.Text = ""
            txtDZB_EDGesLeistung.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same coupling for the EK group: unticking empties both its count and its total-power box.
    ''' </summary>
    Private Sub chkDZB_EK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDZB_EK.CheckedChanged
        If chkDZB_EK.Checked = False Then
            txtDZB_EKAnzahl.Text = ""
            txtDZB_EKGesLeistung.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same coupling for the GD group: unticking empties both its count and its total-power box.
    ''' </summary>
    Private Sub chkDZB_GD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDZB_GD.CheckedChanged
        If chkDZB_GD.Checked = False Then
            txtDZB_GDAnzahl.Text = ""
            txtDZB_GDGesLeistung.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Unticking clears the description as well as the count and total. Of these three boxes, only
    ''' the description ticks the box again when typed into.
    ''' </summary>
    Private Sub chkDZB_sonstiges_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDZB_sonstiges.CheckedChanged
        If chkDZB_sonstiges.Checked = False Then
            txtDZB_sonstiges.Text = ""
            txtDZB_sonstigesAnzahl.Text = ""
            txtDZB_sonstigesGesLeistung.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Only the count box ticks the checkbox; entering a total power alone leaves it unticked.
    ''' Windows Forms raises no CheckedChanged when Checked is set to the value it already has. When
    ''' the box does change to ticked, its CheckedChanged handler clears nothing.
    ''' </summary>
    Private Sub txtDZB_EDAnzahl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDZB_EDAnzahl.TextChanged
        If txtDZB_EDAnzahl.Text <> "" Then
            chkDZB_ED.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Typing a description ticks the group. Count and total alone do not.
    ''' </summary>
    Private Sub txtDZB_sonstiges_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDZB_sonstiges.TextChanged
        If txtDZB_sonstiges.Text <> "" Then
            chkDZB_sonstiges.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Same rule as for ED: only the count box ticks the EK checkbox.
    ''' </summary>
    Private Sub txtDZB_EKAnzahl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDZB_EKAnzahl.TextChanged
        If txtDZB_EKAnzahl.Text <> "" Then
            chkDZB_EK.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Same rule as for ED: only the count box ticks the GD checkbox.
    ''' </summary>
    Private Sub txtDZB_GDAnzahl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDZB_GDAnzahl.TextChanged
        If txtDZB_GDAnzahl.Text <> "" Then
            chkDZB_GD.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Weitere Wärmeverbraucher bei angeschlossenen Brauchwassererwärmern
    ''' </summary>
    Private Sub chkWWB_sonstiges_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWWB_sonstiges.CheckedChanged
        ' Unlike the DZB group checkboxes, this one is saved itself (WWBer_s) along with its
        ' description text. Unticking also blanks the description, so both columns agree on the
        ' next save.
        If chkWWB_sonstiges.Checked = False Then
            txtWWB_sonstiges.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Any non-empty text ticks the box, even spaces only. The save, however, stores the trimmed
    ''' text, so typing two spaces leaves a ticked box with an empty description.
    ''' </summary>
    Private Sub txtWWB_sonstiges_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWWB_sonstiges.TextChanged
        If txtWWB_sonstiges.Text <> "" Then
            chkWWB_sonstiges.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Zirkulation
    ''' </summary>
    Private Sub chkZBsA_WWzirk_Zeitgesch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkZBsA_WWzirk_Zeitgesch.CheckedChanged
        ' Both time boxes are emptied, so the next save writes ";" to the combined from/to column.
        ' The checkbox itself is saved as WWBer_WWZ_Zg.
        If chkZBsA_WWzirk_Zeitgesch.Checked = False Then
            txtZBsA_WWzirk_zeitgeschBis.Text = ""
            txtZBsA_WWzirk_zeitgeschVon.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Either time box on its own is enough to tick the time-controlled checkbox. The box is only
    ''' ever set to ticked here, never unticked.
    ''' </summary>
    Private Sub txtZBsA_WWzirk_zeitgeschVon_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZBsA_WWzirk_zeitgeschVon.TextChanged
        If txtZBsA_WWzirk_zeitgeschVon.Text <> "" Then
            chkZBsA_WWzirk_Zeitgesch.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the handler for the from box. Clearing this box does not untick the checkbox, even
    ''' when the from box is empty too.
    ''' </summary>
    Private Sub txtZBsA_WWzirk_zeitgeschBis_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZBsA_WWzirk_zeitgeschBis.TextChanged
        If txtZBsA_WWzirk_zeitgeschBis.Text <> "" Then
            chkZBsA_WWzirk_Zeitgesch.Checked = True
        End If
    End Sub

#End Region

End Class
