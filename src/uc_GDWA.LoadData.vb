' Fills the water-supply form of this user control from the database, keyed by m_EnID, m_EnBerID
' and m_BlattNr, which must be set before LoadEnData runs. One command on a single connection
' first reads header address data from T_UEnergiebereich and then the sheet row from T_GD_WA. Flag
' columns pass through DBVal2Bool into check boxes, and text columns go straight into text boxes.
' DBStr2doub converts text to a Double, or to DBNull when it is empty or not numeric.
Imports System.Data.Common

Partial Public Class uc_GDWA
    Inherits uc_GDBBase

    ''' <summary>
    ''' When either query finds no row, the controls it would fill are left as they are rather than
    ''' cleared, so values from an earlier load stay visible.
    ''' </summary>
    Public Overrides Sub LoadEnData()

        Try
            m_dslrooe.OpenConnection()

            ' One command object serves both queries; only CommandText changes between them.
            Dim lrooeCmd As DbCommand = m_dslrooe.Connection.CreateCommand

            '**********************************************
            'Anschriftdaten aus T_UEnergieBer holen (Kopfdaten)
            '**********************************************

            With lrooeCmd
                ' m_EnID is inserted without quotes, so it is compared as a number, while
                ' m_EnBerID is quoted with each single quote doubled, so a key A'1 becomes 'A''1'
                ' in the SQL text. Only the first returned row is read.
                .CommandText = "SELECT * FROM T_UEnergiebereich WHERE EnBereichID = " & m_EnID & " AND UEnBereichID = '" & Replace(m_EnBerID, "'", "''") & "'"
                Dim lr As DbDataReader = .ExecuteReader
                If lr.Read Then
                    txtAnschrift1.Text = Trim(lr.Item("Anschr_Name").ToString)
                    txtAnschrift2.Text = Trim(lr.Item("Anschr_Strasse").ToString)
                    ' Postcode and town are joined by one space into the third address line, so
                    ' when both are empty the box holds a single space.
                    txtAnschrift3.Text = Trim(lr.Item("Anschr_PLZ").ToString) & " " & Trim(lr.Item("Anschr_Ort").ToString)
                    txtEBBAbkuerzung.Text = Trim(lr.Item("UEnBereich_Benennung_Kurz").ToString)
                    txtJahr.Text = Trim(lr.Item("Jahr").ToString)
                    txtCodenr.Text = Trim(lr.Item("CodeNR").ToString)
                End If
                ' The reader is closed before the command runs its next ExecuteReader, since many
                ' providers allow only one open reader per connection.
                lr.Close()
                lr.Dispose()
            End With

            With lrooeCmd

                '**********************************************
                'Formulardaten aus T_GD_WA holen
                '**********************************************

                Dim lr As DbDataReader

                ' Adds the sheet number to the same key, with its quotes doubled the same way as
                ' m_EnBerID.
                .CommandText = "SELECT * FROM T_GD_WA WHERE EnBereichID = " & m_EnID & " AND UEnBereichID = '" & Replace(m_EnBerID, "'", "''") & "' AND BlattNR = '" & Replace(m_BlattNr, "'", "''") & "'"
                lr = .ExecuteReader


                If lr.Read Then

                    ' ToString turns DBNull into an empty string; unlike the header fields, these
                    ' texts are not trimmed.
                    txtBlattnr.Text = lr.Item("Blattnr").ToString

                    txtWV_sonstiges1.Text = lr.Item("WaVers_Zweck_Sonst_Beschr").ToString
                    txtWV_sonstiges2.Text = lr.Item("WaVers_WaVers_Sonst_Beschr").ToString

                    ' Five blocks of seven flags follow, one block per column prefix (oeWa, HB,
                    ' OflW, RgWa, Sonst), each with the same seven suffixes; every box is ticked
                    ' only when its column holds -1 as judged by DBVal2Bool.
                    chkWV_öffentlich_TrinkWAnw.Checked = DBVal2Bool(lr.Item("WaVers_oeWa_Trink"))
                    chkWV_öffentlich_WC.Checked = DBVal2Bool(lr.Item("WaVers_oeWa_WCSp"))
                    chkWV_öffentlich_Waschen.Checked = DBVal2Bool(lr.Item("WaVers_oeWa_Wasch"))
                    chkWV_öffentlich_Fahrzeug.Checked = DBVal2Bool(lr.Item("WaVers_oeWa_KFZRein"))
                    chkWV_öffentlich_Grünanlag.Checked = DBVal2Bool(lr.Item("WaVers_oeWa_Gruen"))
                    chkWV_öffentlich_Hallenbad.Checked = DBVal2Bool(lr.Item("WaVers_oeWa_SchwB"))
                    chkWV_öffentlich_sonstiges.Checked = DBVal2Bool(lr.Item("WaVers_oeWa_Sonst"))

                    chkWV_eigQuelle_TrinkWAnw.Checked = DBVal2Bool(lr.Item("WaVers_HB_Trink"))
                    chkWV_eigQuelle_WC.Checked = DBVal2Bool(lr.Item("WaVers_HB_WCSp"))
                    chkWV_eigQuelle_Waschen.Checked = DBVal2Bool(lr.Item("WaVers_HB_Wasch"))
                    chkWV_eigQuelle_Fahrzeug.Checked = DBVal2Bool(lr.Item("WaVers_HB_KFZRein"))
                    chkWV_eigQuelle_Grünanlag.Checked = DBVal2Bool(lr.Item("WaVers_HB_Gruen"))
                    chkWV_eigQuelle_Hallenbad.Checked = DBVal2Bool(lr.Item("WaVers_HB_SchwB"))
                    chkWV_eigQuelle_sonstiges.Checked = DBVal2Bool(lr.Item("WaVers_HB_Sonst"))

                    chkWV_Oflächgew_TrinkWAnw.Checked = DBVal2Bool(lr.Item("WaVers_OflW_Trink"))
                    chkWV_Oflächgew_WC.Checked = DBVal2Bool(lr.Item("WaVers_OflW_WCSp"))
                    chkWV_Oflächgew_Waschen.Checked = DBVal2Bool(lr.Item("WaVers_OflW_Wasch"))
                    chkWV_Oflächgew_Fahrzeug.Checked = DBVal2Bool(lr.Item("WaVers_OflW_KFZRein"))
                    chkWV_Oflächgew_Grünanlag.Checked = DBVal2Bool(lr.Item("WaVers_OflW_Gruen"))
                    chkWV_Oflächgew_Hallenbad.Checked = DBVal2Bool(lr.Item("WaVers_OflW_SchwB"))
                    chkWV_Oflächgew_sonstiges.Checked = DBVal2Bool(lr.Item("WaVers_OflW_Sonst"))

                    chkWV_Regenwss_TrinkWAnw.Checked = DBVal2Bool(lr.Item("WaVers_RgWa_Trink"))
                    chkWV_Regenwss_WC.Checked = DBVal2Bool(lr.Item("WaVers_RgWa_WCSp"))
                    chkWV_Regenwss_Waschen.Checked = DBVal2Bool(lr.Item("WaVers_RgWa_Wasch"))
                    chkWV_Regenwss_Fahrzeug.Checked = DBVal2Bool(lr.Item("WaVers_RgWa_KFZRein"))
                    chkWV_Regenwss_Grünanlag.Checked = DBVal2Bool(lr.Item("WaVers_RgWa_Gruen"))
                    chkWV_Regenwss_Hallenbad.Checked = DBVal2Bool(lr.Item("WaVers_RgWa_SchwB"))
                    chkWV_Regenwss_Sonstiges.Checked = DBVal2Bool(lr.Item("WaVers_RgWa_Sonst"))

                    chkWV_sonstiges_TrinkWAnw.Checked = DBVal2Bool(lr.Item("WaVers_Sonst_Trink"))
                    chkWV_sonstiges_WC.Checked = DBVal2Bool(lr.Item("WaVers_Sonst_WCSp"))
                    chkWV_sonstiges_Waschen.Checked = DBVal2Bool(lr.Item("WaVers_Sonst_Wasch"))
                    chkWV_sonstiges_Fahrzeug.Checked = DBVal2Bool(lr.Item("WaVers_Sonst_KFZRein"))
                    chkWV_sonstiges_Grünanlag.Checked = DBVal2Bool(lr.Item("WaVers_Sonst_Gruen"))
                    chkWV_sonstiges_Hallenbad.Checked = DBVal2Bool(lr.Item("WaVers_Sonst_SchwB"))
                    chkWV_sonstiges_sonstiges.Checked = DBVal2Bool(lr.Item("WaVers_Sonst_Sonst"))

                    ' Each storage option has a flag, a volume shown as raw text and a second
                    ' flag; the volume is not parsed, so whatever the column holds is displayed.
                    chkWS_Speimögl_Zisterne.Checked = DBVal2Bool(lr.Item("WaSp_Zist"))
                    txtWS_ungefSpeiVol_Zisterne.Text = lr.Item("WaSp_Zist_Vol").ToString
                    chkWS_BrauchWS_Zisterne.Checked = DBVal2Bool(lr.Item("WaSp_Zist_BrwSp"))

                    chkWS_Speimögl_Öltank.Checked = DBVal2Bool(lr.Item("WaSp_Oeltank"))
                    txtWS_ungefSpeiVol_Öltank.Text = lr.Item("WaSp_Oeltank_Vol").ToString
                    chkWS_BrauchWS_Öltank.Checked = DBVal2Bool(lr.Item("WaSp_Oeltank_BrwSp"))

                    txtWS_Speimögl_sonstiges.Text = lr.Item("WaSp_Sonst_Beschr").ToString
                    ' No stored flag is read for this box: it is ticked when the description has
                    ' non-blank text, so a description of "  " trims to length 0 and leaves it
                    ' unchecked.
                    If Len(Trim(txtWS_Speimögl_sonstiges.Text)) > 0 Then
                        chkWS_Speimögl_sonstiges.Checked = True
                    Else
                        chkWS_Speimögl_sonstiges.Checked = False
                    End If
                    txtWS_ungefSpeiVol_sonstiges.Text = lr.Item("WaSp_Sonst_Vol").ToString
                    chkWS_BrauchWS_sonstiges.Checked = DBVal2Bool(lr.Item("WaSp_Sonst_BrwSp"))

                    chkWS_entsorgung_Mischkanal.Checked = DBVal2Bool(lr.Item("RegwEnts_Mischkanal"))
                    chkWS_entsorgung_RegenWkanal.Checked = DBVal2Bool(lr.Item("RegwEnts_RegenwKanal"))
                    chkWS_entsorgung_versickerung.Checked = DBVal2Bool(lr.Item("RegwEnts_Versickerung"))
                    ' This value is overwritten a few lines below by the description test, so with
                    ' RegwEnts_sonst = -1 and an empty description the box still ends unchecked.
                    chkWS_entsorgung_sonstiges.Checked = DBVal2Bool(lr.Item("RegwEnts_sonst"))
                    txtWS_entsorgung_sonstiges.Text = lr.Item("RegwEnts_sonst_Beschr").ToString
                    If Len(Trim(txtWS_entsorgung_sonstiges.Text)) > 0 Then
                        chkWS_entsorgung_sonstiges.Checked = True
                    Else
                        chkWS_entsorgung_sonstiges.Checked = False
                    End If

                    chkWA_AufBerTung_Entkalkung.Checked = DBVal2Bool(lr.Item("Waufb_Entkalk"))
                    txtWA_AnwBereich_Entkalkung.Text = lr.Item("Waufb_Entkalk_Anw").ToString

                    chkWA_AufBerTung_Entkeimung.Checked = DBVal2Bool(lr.Item("Waufb_EntKeim"))
                    txtWA_AnwBereich_Entkeimung.Text = lr.Item("Waufb_EntKeim_Anw").ToString

                    chkWA_AufBerTung_Entionisierung.Checked = DBVal2Bool(lr.Item("Waufb_EntIonisierung"))
                    txtWA_AnwBereich_Entionisierung.Text = lr.Item("Waufb_EntIonisierung_Anw").ToString

                    chkWA_AufBerTung_destillation.Checked = DBVal2Bool(lr.Item("Waufb_Destillation"))
                    txtWA_AnwBereich_Destillation.Text = lr.Item("Waufb_Destillation_Anw").ToString

                    txtWA_AufBerTung_sonstiges.Text = lr.Item("Waufb_Sonstiges_Beschr").ToString
                    ' Same description-driven rule as for the storage option: non-blank text ticks
                    ' the box, whitespace alone clears it.
                    If Len(Trim(txtWA_AufBerTung_sonstiges.Text)) > 0 Then
                        chkWA_AufBerTung_sonstiges.Checked = True
                    Else
                        chkWA_AufBerTung_sonstiges.Checked = False
                    End If
                    txtWA_AnwBereich_Sonstiges.Text = lr.Item("Waufb_Sonstiges_Anw").ToString

                    ' Five independent flags; nothing here ties the chlor, ozon or UV boxes to the
                    ' chemisch box, so any combination from the row is shown as stored.
                    chkWA_AufBerTungTech_physikalisch.Checked = DBVal2Bool(lr.Item("AufbTech_Phys"))
                    chkWA_AufBerTungTech_chemisch.Checked = DBVal2Bool(lr.Item("AufbTech_Chem"))
                    chkWA_AufBerTungTech_chlor.Checked = DBVal2Bool(lr.Item("AufbTech_Chem_Chlor"))
                    chkWA_AufBerTungTech_ozon.Checked = DBVal2Bool(lr.Item("AufbTech_Chem_Ozon"))
                    chkWA_AufBerTungTech_UV.Checked = DBVal2Bool(lr.Item("AufbTech_Chem_UV"))

                    chkAW_AWentsorg_Kanal.Checked = DBVal2Bool(lr.Item("AbW_oeff_Kanal"))
                    chkAW_AWentsorg_Senkgrube.Checked = DBVal2Bool(lr.Item("AbW_Senkgrube"))
                    chkAW_AWentsorg_Kläranalage.Checked = DBVal2Bool(lr.Item("AbW_Klaeranl"))
                    chkAW_AWentsorg_Kläranlage_mech.Checked = DBVal2Bool(lr.Item("AbW_Klaeranl_Mech"))
                    chkAW_AWentsorg_Kläranlage_bio.Checked = DBVal2Bool(lr.Item("AbW_Klaeranl_Bio"))
                    chkAW_AWentsorg_Kläranlage_Phos.Checked = DBVal2Bool(lr.Item("AbW_Klaeranl_zusPhos"))
                    txtAW_AWentsorg_sonstiges.Text = lr.Item("AbW_sonst_Beschr").ToString
                    ' Same description-driven rule for the wastewater disposal box and, below, for
                    ' the pretreatment box.
                    If Len(Trim(txtAW_AWentsorg_sonstiges.Text)) > 0 Then
                        chkAW_AWentsorg_Sonstiges.Checked = True
                    Else
                        chkAW_AWentsorg_Sonstiges.Checked = False
                    End If
                    ' The two cost flags are loaded independently, so a row may show both, one or
                    ' neither ticked.
                    chkAW_AWkosten_überWasserzins.Checked = DBVal2Bool(lr.Item("AbW_Kost_WZins"))
                    chkAW_AWkosten_pauschaliert.Checked = DBVal2Bool(lr.Item("AbW_Kost_pausch"))
                    txtAW_AWkosten_Kriterium.Text = lr.Item("AbW_Kost_pausch_Krit").ToString
                    chkAW_AWvorbehand_Fettabscheider.Checked = DBVal2Bool(lr.Item("AbW_Vorb_Fettabsch"))
                    chkAW_AWvorbehand_Ölabscheider.Checked = DBVal2Bool(lr.Item("AbW_Vorb_Oelabsch"))
                    chkAW_AWvorbehand_Neutralisation.Checked = DBVal2Bool(lr.Item("AbW_Vorb_Neutral"))
                    txtAW_AWvorbehand_sonstiges.Text = lr.Item("AbW_Vorb_Sonst_Beschr").ToString
                    If Len(Trim(txtAW_AWvorbehand_sonstiges.Text)) > 0 Then
                        chkAW_AWvorbehand_sonstiges.Checked = True
                    Else
                        chkAW_AWvorbehand_sonstiges.Checked = False
                    End If

                    txtAnmerkung.Text = lr.Item("Anmerkung").ToString

                End If


                lr.Close()
                lr.Dispose()

            End With

            ' The command is disposed only after both readers are closed.
            lrooeCmd.Dispose()

            ' Closing here covers only the success path; the Catch block closes the connection
            ' again when a query or conversion throws.
            m_dslrooe.CloseConnection()
        Catch ex As Exception
            ' The error is shown in a message box and not rethrown, so the caller continues as if
            ' loading had finished, with the form possibly half filled.
            MsgBox("Fehler beim Laden der Formulardaten!" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler...")
            m_dslrooe.CloseConnection()
        End Try


    End Sub

    ''' <summary>
    ''' Returns True only for a value equal to -1; for example -1 gives True, while 0, 1, DBNull and
    ''' Nothing give False. Under VB conversion a Boolean True also compares equal to -1.
    ''' </summary>
    Private Function DBVal2Bool(ByVal obj As Object) As Boolean
        Dim BolRest As Boolean
        ' AndAlso stops at the first failed test, so the late-bound comparison with -1 is never
        ' reached for DBNull or Nothing.
        If Not IsDBNull(obj) AndAlso Not obj Is Nothing AndAlso obj = -1 Then
            BolRest = True
        Else
            BolRest = False
        End If
        Return BolRest
    End Function

    ''' <summary>
    ''' Returns Object so that a number and DBNull.Value share one return type, the form a nullable
    ''' numeric column takes.
    ''' </summary>
    Private Function DBStr2doub(ByVal valstr As String) As Object
        Try
            ' In VB, Nothing compares equal to String.Empty, so a Nothing argument also yields
            ' DBNull.
            If valstr = String.Empty Then
                Return DBNull.Value
            Else
                ' CDbl follows the current culture, so with a comma as decimal separator "3,5"
                ' gives 3.5; text such as "abc" throws and falls to the Catch, which also returns
                ' DBNull.
                Return CDbl(valstr)
            End If
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function

End Class
