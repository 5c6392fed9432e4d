' Stores the form's checkbox and text entries into one existing T_GD_WA row, and keeps several
' checkbox and description pairs consistent while the user edits. The OK button first validates
' the child controls. SaveENData then builds a single parameterised UPDATE on the shared m_dslrooe
' connection, keyed by m_EnID, m_EnBerID and m_BlattNr, and reports the outcome in m_SaveOk.
' RaiseFinalizedEvent ends the form either after a successful save or directly on Cancel. The
' CheckedChanged and TextChanged handlers clear a description when its checkbox is unticked and
' tick the checkbox once text appears.
Imports CommonUIControls.DialogBox.uc_FormDoc
Imports CommonUIControls.DragDrop
Imports CommonUIControls.Toolbar
Imports TORTERIOObjectLibrary.Controls
Imports TORTERIOObjectLibrary.DataClasses.ReadWrite
Imports System.Data.Common
Imports System.Windows.Forms

Partial Public Class uc_GDWA
    Inherits uc_GDBBase

    ''' <summary>
    ''' Writes every field of the form into the existing T_GD_WA row for the current sheet in
    ''' one UPDATE. Text fields are trimmed before saving and checkboxes are stored as numbers.
    ''' Errors are shown to the user and not rethrown. m_SaveOk tells the caller whether
    ''' the save worked.
    ''' </summary>
    Private Sub SaveENData()
        ' The flag is reset first so that an exception anywhere before the final assignment leaves
        ' it False; cmdOK_Click reads it right after this call returns.
        m_SaveOk = False
        Try
            ' The connection is opened here and closed in the Finally block, so it is released on
            ' both the success path and the error path, including the early Return inside Catch.
            m_dslrooe.OpenConnection()
            Dim dbcommand As DbCommand = m_dslrooe.Connection.CreateCommand

            ' Every SET fragment ends with a comma except the last, which ends with a space so
            ' that WHERE does not run into the placeholder name. A new column needs both a
            ' fragment here and a matching parameter below. UPDATE never creates a row, so a row
            ' with the three key values must already exist for anything to be written.
            dbcommand.CommandText = "UPDATE T_GD_WA SET " _
                        & "WaVers_Zweck_Sonst_Beschr = @WaVers_ZSB," _
                        & "WaVers_WaVers_Sonst_Beschr = @WaVers_WSB," _
                        & "WaVers_oeWa_Trink = @WaVers_oeWa_T," _
                        & "WaVers_oeWa_WCSp = @WaVers_oeWa_WCSp," _
                        & "WaVers_oeWa_Wasch = @WaVers_oeWa_Wasch," _
                        & "WaVers_oeWa_KFZRein = @WaVers_oeWa_KFZ," _
                        & "WaVers_oeWa_Gruen = @WaVers_oeWa_Gruen," _
                        & "WaVers_oeWa_SchwB = @WaVers_oeWa_SchwB," _
                        & "WaVers_oeWa_Sonst = @WaVers_oeWa_Sons," _
                        & "WaVers_HB_Trink = @WaVers_HB_T," _
                        & "WaVers_HB_WCSp = @WaVers_HB_WCSp," _
                        & "WaVers_HB_Wasch = @WaVers_HB_Wasch," _
                        & "WaVers_HB_KFZRein = @WaVers_HB_KFZ," _
                        & "WaVers_HB_Gruen = @WaVers_HB_Gruen," _
                        & "WaVers_HB_SchwB = @WaVers_HB_SchwB," _
                        & "WaVers_HB_Sonst = @WaVers_HB_Sons," _
                        & "WaVers_OflW_Trink = @WaVers_OflW_T," _
                        & "WaVers_OflW_WCSp = @WaVers_OflW_WCSp," _
                        & "WaVers_OflW_Wasch = @WaVers_OflW_Wasch," _
                        & "WaVers_OflW_KFZRein = @WaVers_OflW_KFZ," _
                        & "WaVers_OflW_Gruen = @WaVers_OflW_Gruen," _
                        & "WaVers_OflW_SchwB = @WaVers_OflW_SchwB," _
                        & "WaVers_OflW_Sonst = @WaVers_OflW_Sons," _
                        & "WaVers_RgWa_Trink = @WaVers_RgWA_T," _
                        & "WaVers_RgWa_WCSp = @WaVers_RgWA_WCSp," _
                        & "WaVers_RgWa_Wasch = @WaVers_RgWA_Wasch," _
                        & "WaVers_RgWa_KFZRein = @WaVers_RgWA_KFZ," _
                        & "WaVers_RgWa_Gruen = @WaVers_RgWA_Gruen," _
                        & "WaVers_RgWa_SchwB = @WaVers_RgWA_SchwB," _
                        & "WaVers_RgWa_Sonst = @WaVers_RgWA_Sons," _
                        & "WaVers_Sonst_Trink = @WaVers_Sons_T," _
                        & "WaVers_Sonst_WCSp = @WaVers_Sons_WCSp," _
                        & "WaVers_Sonst_Wasch = @WaVers_Sons_Wasch," _
                        & "WaVers_Sonst_KFZRein = @WaVers_Sons_KFZ," _
                        & "WaVers_Sonst_Gruen = @WaVers_Sons_Gruen," _
                        & "WaVers_Sonst_SchwB = @WaVers_Sons_SchwB," _
                        & "WaVers_Sonst_Sonst = @WaVers_Sons_Sons," _
                        & "WaSp_Zist = @WaSp_Z," _
                        & "WaSp_Zist_Vol = @WaSp_ZV," _
                        & "WaSp_Zist_BrwSp = @WaSp_Z_BrwSp," _
                        & "WaSp_Oeltank = @WaSp_OT," _
                        & "WaSp_Oeltank_Vol = @WaSp_OTV," _
                        & "WaSp_Oeltank_BrwSp = @WaSp_OT_BrwSp," _
                        & "WaSp_Sonst = @WaSp_sons," _
                        & "WaSp_Sonst_Beschr = @WaSp_sons_Beschr, " _
                        & "WaSp_Sonst_Vol = @WaSp_sons_Vol," _
                        & "WaSp_Sonst_BrwSp = @WaSp_sons_BrwSp," _
                        & "RegwEnts_Mischkanal = @RE_M," _
                        & "RegwEnts_RegenwKanal = @RE_RK," _
                        & "RegwEnts_Versickerung = @RE_V," _
                        & "RegwEnts_sonst = @RE_sons," _
                        & "RegwEnts_sonst_Beschr = @RE_sonsB," _
                        & "Waufb_Entkalk = @WA_EK," _
                        & "Waufb_Entkalk_Anw = @WA_EKA," _
                        & "Waufb_EntKeim = @WA_EKeim," _
                        & "Waufb_EntKeim_Anw = @WA_EKeimA," _
                        & "Waufb_EntIonisierung = @WA_EI," _
                        & "Waufb_EntIonisierung_Anw = @WA_EIA," _
                        & "Waufb_Destillation = @WA_D," _
                        & "Waufb_Destillation_Anw = @WA_DA," _
                        & "Waufb_Sonstiges = @WA_sons," _
                        & "Waufb_Sonstiges_Beschr = @WA_sonsB," _
                        & "Waufb_Sonstiges_Anw = @WA_sonsA," _
                        & "AufbTech_Phys = @AT_P," _
                        & "AufbTech_Chem = @AT_C," _
                        & "AufbTech_Chem_Chlor = @AT_CC," _
                        & "AufbTech_Chem_Ozon = @AT_CO," _
                        & "AufbTech_Chem_UV = @AT_CUV," _
                        & "AbW_oeff_Kanal = @Abw_oK," _
                        & "AbW_Senkgrube = @Abw_Senk," _
                        & "AbW_Klaeranl = @Abw_KA," _
                        & "AbW_Klaeranl_Mech = @Abw_KA_M," _
                        & "AbW_Klaeranl_Bio = @Abw_KA_B," _
                        & "AbW_Klaeranl_zusPhos = @Abw_KA_zP," _
                        & "AbW_sonst = @Abw_sons," _
                        & "AbW_sonst_Beschr = @AbW_sonstB," _
                        & "AbW_Kost_WZins = @Abw_Kost_WZ," _
                        & "AbW_Kost_pausch = @Abw_Kost_p," _
                        & "AbW_Kost_pausch_Krit = @Abw_Kost_pK," _
                        & "AbW_Vorb_Fettabsch = @Abw_VF," _
                        & "AbW_Vorb_Oelabsch = @Abw_VO," _
                        & "AbW_Vorb_Neutral = @Abw_VN," _
                        & "AbW_Vorb_Sonst = @Abw_Vsons," _
                        & "AbW_Vorb_Sonst_Beschr = @Abw_VsonsB " _
                    & "WHERE EnBereichID=@enid AND UEnBereichID = @uenid AND BlattNR=@blattnr"

            'WaVers Parameters
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_ZSB", Trim(txtWV_sonstiges1.Text)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_WSB", Trim(txtWV_sonstiges2.Text)))
            ' In Visual Basic, CInt on a Boolean gives -1 for True and 0 for False, so a ticked
            ' box is stored as -1 rather than 1. Code reading these columns must treat any nonzero
            ' value, or -1, as ticked.
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_oeWa_T", CInt(chkWV_öffentlich_TrinkWAnw.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_oeWa_WCSp", CInt(chkWV_öffentlich_WC.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_oeWa_Wasch", CInt(chkWV_öffentlich_Waschen.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_oeWa_KFZ", CInt(chkWV_öffentlich_Fahrzeug.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_oeWa_Gruen", CInt(chkWV_öffentlich_Grünanlag.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_oeWa_SchwB", CInt(chkWV_öffentlich_Hallenbad.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_oeWa_Sons", CInt(chkWV_öffentlich_sonstiges.Checked)))
            ' Each source group binds seven usage flags in the same order as its block in the SET
            ' list, which keeps the groups easy to compare line by line.
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_HB_T", CInt(chkWV_eigQuelle_TrinkWAnw.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_HB_WCSp", CInt(chkWV_eigQuelle_WC.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_HB_Wasch", CInt(chkWV_eigQuelle_Waschen.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_HB_KFZ", CInt(chkWV_eigQuelle_Fahrzeug.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_HB_Gruen", CInt(chkWV_eigQuelle_Grünanlag.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_HB_SchwB", CInt(chkWV_eigQuelle_Hallenbad.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_HB_Sons", CInt(chkWV_eigQuelle_sonstiges.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_OflW_T", CInt(chkWV_Oflächgew_TrinkWAnw.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_OflW_WCSp", CInt(chkWV_Oflächgew_WC.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_OflW_Wasch", CInt(chkWV_Oflächgew_Waschen.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_OflW_KFZ", CInt(chkWV_Oflächgew_Fahrzeug.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_OflW_Gruen", CInt(chkWV_Oflächgew_Grünanlag.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_OflW_SchwB", CInt(chkWV_Oflächgew_Hallenbad.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_OflW_Sons", CInt(chkWV_Oflächgew_sonstiges.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_RgWA_T", CInt(chkWV_Regenwss_TrinkWAnw.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_RgWA_WCSp", CInt(chkWV_Regenwss_WC.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_RgWA_Wasch", CInt(chkWV_Regenwss_Waschen.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_RgWA_KFZ", CInt(chkWV_Regenwss_Fahrzeug.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_RgWA_Gruen", CInt(chkWV_Regenwss_Grünanlag.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_RgWA_SchwB", CInt(chkWV_Regenwss_Hallenbad.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_RgWA_Sons", CInt(chkWV_Regenwss_Sonstiges.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_Sons_T", CInt(chkWV_sonstiges_TrinkWAnw.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_Sons_WCSp", CInt(chkWV_sonstiges_WC.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_Sons_Wasch", CInt(chkWV_sonstiges_Waschen.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_Sons_KFZ", CInt(chkWV_sonstiges_Fahrzeug.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_Sons_Gruen", CInt(chkWV_sonstiges_Grünanlag.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_Sons_SchwB", CInt(chkWV_sonstiges_Hallenbad.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaVers_Sons_Sons", CInt(chkWV_sonstiges_sonstiges.Checked)))

            'WaSp Parameters
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaSp_Z", CInt(chkWS_Speimögl_Zisterne.Checked)))
            ' The volume text is trimmed and passed through DBStr2doub before binding, so whatever
            ' that conversion returns for empty or non-numeric text is the value stored.
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaSp_ZV", DBStr2doub(Trim(txtWS_ungefSpeiVol_Zisterne.Text))))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaSp_Z_BrwSp", CInt(chkWS_BrauchWS_Zisterne.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaSp_OT", CInt(chkWS_Speimögl_Öltank.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaSp_OTV", DBStr2doub(Trim(txtWS_ungefSpeiVol_Öltank.Text))))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaSp_OT_BrwSp", CInt(chkWS_BrauchWS_Öltank.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaSp_sons", CInt(chkWS_Speimögl_sonstiges.Checked)))
            ' Only trimmed text is saved. A description made only of spaces is stored as an empty
            ' string, even though its TextChanged handler has already ticked the matching
            ' checkbox.
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaSp_sons_Beschr", Trim(txtWS_Speimögl_sonstiges.Text)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaSp_sons_Vol", DBStr2doub(Trim(txtWS_ungefSpeiVol_sonstiges.Text))))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WaSp_sons_BrwSp", CInt(chkWS_BrauchWS_sonstiges.Checked)))

            'WaSp RegenW_Entsorg
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("RE_M", CInt(chkWS_entsorgung_Mischkanal.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("RE_RK", CInt(chkWS_entsorgung_RegenWkanal.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("RE_V", CInt(chkWS_entsorgung_versickerung.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("RE_sons", CInt(chkWS_entsorgung_sonstiges.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("RE_sonsB", Trim(txtWS_entsorgung_sonstiges.Text)))

            'WaufB Parameters
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WA_EK", CInt(chkWA_AufBerTung_Entkalkung.Checked)))
            ' Each application-area text is saved on its own, whether or not its treatment flag is
            ' ticked; no handler in this file clears these texts when the flag is unticked.
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WA_EKA", Trim(txtWA_AnwBereich_Entkalkung.Text)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WA_EKeim", CInt(chkWA_AufBerTung_Entkeimung.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WA_EKeimA", Trim(txtWA_AnwBereich_Entkeimung.Text)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WA_EI", CInt(chkWA_AufBerTung_Entionisierung.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WA_EIA", Trim(txtWA_AnwBereich_Entionisierung.Text)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WA_D", CInt(chkWA_AufBerTung_destillation.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WA_DA", Trim(txtWA_AnwBereich_Destillation.Text)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WA_sons", CInt(chkWA_AufBerTung_sonstiges.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WA_sonsB", Trim(txtWA_AufBerTung_sonstiges.Text)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("WA_sonsA", Trim(txtWA_AnwBereich_Sonstiges.Text)))

            'WaufB_Tech Parameters
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("AT_P", CInt(chkWA_AufBerTungTech_physikalisch.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("AT_C", CInt(chkWA_AufBerTungTech_chemisch.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("AT_CC", CInt(chkWA_AufBerTungTech_chlor.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("AT_CO", CInt(chkWA_AufBerTungTech_ozon.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("AT_CUV", CInt(chkWA_AufBerTungTech_UV.Checked)))

            'AW_entsorung Parameters
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("Abw_oK", CInt(chkAW_AWentsorg_Kanal.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("Abw_Senk", CInt(chkAW_AWentsorg_Senkgrube.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("Abw_KA", CInt(chkAW_AWentsorg_Kläranalage.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("Abw_KA_M", CInt(chkAW_AWentsorg_Kläranlage_mech.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("Abw_KA_B", CInt(chkAW_AWentsorg_Kläranlage_bio.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("Abw_KA_zP", CInt(chkAW_AWentsorg_Kläranlage_Phos.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("Abw_sons", CInt(chkAW_AWentsorg_Sonstiges.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("Abw_sonstB", Trim(txtAW_AWentsorg_sonstiges.Text)))

            'AW_kosten Parameters
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("Abw_Kost_WZ", CInt(chkAW_AWkosten_überWasserzins.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("Abw_Kost_p", CInt(chkAW_AWkosten_pauschaliert.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("Abw_Kost_pK", Trim(txtAW_AWkosten_Kriterium.Text)))

            'AW_vorbehand Parameters
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("Abw_VF", CInt(chkAW_AWvorbehand_Fettabscheider.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("Abw_VO", CInt(chkAW_AWvorbehand_Ölabscheider.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("Abw_VN", CInt(chkAW_AWvorbehand_Neutralisation.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("Abw_Vsons", CInt(chkAW_AWvorbehand_sonstiges.Checked)))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("Abw_VsonsB", Trim(txtAW_AWvorbehand_sonstiges.Text)))

            ' The area ID is spliced into the SQL text as a literal rather than bound, and
            ' String.Replace swaps every occurrence of @enid. For example, with m_EnID = 7 the key
            ' clause becomes EnBereichID=7 AND UEnBereichID = @uenid AND BlattNR=@blattnr, leaving
            ' two parameters to bind.
            dbcommand.CommandText = dbcommand.CommandText.Replace("@enid", CStr(m_EnID))
            ' m_EnBerID fills UEnBereichID and m_BlattNr fills BlattNR; together with the spliced
            ' area ID they decide which rows the UPDATE changes.
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("uenid", m_EnBerID))
            dbcommand.Parameters.Add(m_dslrooe.GetNewParameter("blattnr", m_BlattNr))

            ' Exceptions raised while executing, like those from the parameter conversions above,
            ' all end in the Catch block below.
            dbcommand.ExecuteNonQuery()

        Catch ex As Exception
            ' The German message tells the user that saving failed and appends the exception text.
            ' The Return then leaves the Sub before the success message and before m_SaveOk is
            ' set, but only after Finally has closed the connection.
            MsgBox("Beim Speichern ist ein Fehler aufgetreten" & vbCr & vbCr & ex.Message, MsgBoxStyle.Critical, "Fehler beim Speichern")
            Return
        Finally
            m_dslrooe.CloseConnection()
        End Try

        ' This is reached only when the Try block finished without an exception, because the Catch
        ' block always returns.
        MsgBox("Formular erfolgreich gespeichert", MsgBoxStyle.Information, "Speichern")
        m_SaveOk = True
    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
        ' ValidateChildren raises Validating on the child controls and returns False if any
        ' handler cancels it, so nothing is written while an input is invalid.
        If Me.ValidateChildren Then
            SaveENData()
            ' SaveENData shows its own error box and returns normally when it fails. The
            ' finalized event is therefore raised only after a successful save.
            If m_SaveOk Then RaiseFinalizedEvent()
        Else
            ' The German prompt asks the user to correct the entries. No finalized event is raised
            ' on this path, so the form stays open for correction.
            MsgBox("Fehler beim Prüfen der Formulardaten! Bitte stellen sie alle Eingaben richtig!", MsgBoxStyle.Exclamation, "Prüfung...")
        End If
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        ' Cancel finalizes without calling SaveENData, so edits made since the last save are not
        ' written.
        RaiseFinalizedEvent()
    End Sub

    ''' <summary>
    ''' Unticking clears the description. Setting Text to an empty string fires the TextChanged
    ''' handler below, which does nothing for empty text, so the two handlers do not loop.
    ''' </summary>
    Private Sub chkAW_AWentsorg_Sonstiges_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAW_AWentsorg_Sonstiges.CheckedChanged
        If chkAW_AWentsorg_Sonstiges.Checked = False Then
            txtAW_AWentsorg_sonstiges.Text = ""
        End If
    End Sub

    Private Sub txtAW_AWentsorg_sonstiges_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAW_AWentsorg_sonstiges.TextChanged
        ' Any non-empty text, even a single space, ticks the checkbox. Ticking it fires
        ' CheckedChanged with Checked True, which leaves the text untouched.
        If Not txtAW_AWentsorg_sonstiges.Text = "" Then
            chkAW_AWentsorg_Sonstiges.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' This uses the same pairing as above for this checkbox and its description: unticking empties
    ''' the text, which is then saved as an empty string.
    ''' </summary>
    Private Sub chkAW_AWvorbehand_sonstiges_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAW_AWvorbehand_sonstiges.CheckedChanged
        If chkAW_AWvorbehand_sonstiges.Checked = False Then
            txtAW_AWvorbehand_sonstiges.Text = ""
        End If
    End Sub

    Private Sub txtAW_AWvorbehand_sonstiges_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAW_AWvorbehand_sonstiges.TextChanged
        ' Because typing ticks the box and unticking clears the text, a saved description is
        ' normally paired with a ticked box.
        If Not txtAW_AWvorbehand_sonstiges.Text = "" Then
            chkAW_AWvorbehand_sonstiges.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Unticking clears both textboxes that belong to this checkbox, the description and the second
    ''' text saved as WA_sonsA.
    ''' </summary>
    Private Sub chkWA_AufBerTung_sonstiges_CheckedChanged(sender As Object, e As EventArgs) Handles chkWA_AufBerTung_sonstiges.CheckedChanged
        If chkWA_AufBerTung_sonstiges.Checked = False Then
            txtWA_AufBerTung_sonstiges.Text = ""
            ' Only the first of these two textboxes has a TextChanged handler here. Text typed
            ' into txtWA_AnwBereich_Sonstiges alone does not tick the checkbox, yet it is still
            ' saved as WA_sonsA.
            txtWA_AnwBereich_Sonstiges.Text = ""
        End If
    End Sub

    Private Sub txtWA_AufBerTung_sonstiges_TextChanged(sender As Object, e As EventArgs) Handles txtWA_AufBerTung_sonstiges.TextChanged
        ' Typing a description ticks the box, so the handler above clears both texts again only if
        ' the user later unticks it.
        If Not txtWA_AufBerTung_sonstiges.Text = "" Then
            chkWA_AufBerTung_sonstiges.Checked = True
        End If
    End Sub

    Private Sub chkWS_entsorgung_sonstiges_CheckedChanged(sender As Object, e As EventArgs) Handles chkWS_entsorgung_sonstiges.CheckedChanged
        ' Unticking this box clears its description, so RE_sonsB is saved empty whenever RE_sons
        ' is 0 because of an untick.
        If chkWS_entsorgung_sonstiges.Checked = False Then
            txtWS_entsorgung_sonstiges.Text = ""
        End If
    End Sub

    Private Sub txtWS_entsorgung_sonstiges_TextChanged(sender As Object, e As EventArgs) Handles txtWS_entsorgung_sonstiges.TextChanged
        ' Non-empty text ticks the matching box, so a non-empty RE_sonsB is normally saved
        ' alongside RE_sons = -1.
        If Not txtWS_entsorgung_sonstiges.Text = "" Then
            chkWS_entsorgung_sonstiges.Checked = True
        End If
    End Sub

    Private Sub chkWS_Speimögl_sonstiges_CheckedChanged(sender As Object, e As EventArgs) Handles chkWS_Speimögl_sonstiges.CheckedChanged
        ' Unticking clears only the description saved as WaSp_sons_Beschr. The volume text
        ' txtWS_ungefSpeiVol_sonstiges and the chkWS_BrauchWS_sonstiges box keep their values and
        ' are still saved.
        If chkWS_Speimögl_sonstiges.Checked = False Then
            txtWS_Speimögl_sonstiges.Text = ""
        End If
    End Sub

    Private Sub txtWS_Speimögl_sonstiges_TextChanged(sender As Object, e As EventArgs) Handles txtWS_Speimögl_sonstiges.TextChanged
        ' Non-empty text ticks the box that is saved as WaSp_sons, and the ticked state fires the
        ' CheckedChanged handler above without clearing anything.
        If Not txtWS_Speimögl_sonstiges.Text = "" Then
            chkWS_Speimögl_sonstiges.Checked = True
        End If
    End Sub

    Private Sub Panel4_Paint(sender As Object, e As PaintEventArgs) Handles Panel4.Paint

    End Sub

End Class
