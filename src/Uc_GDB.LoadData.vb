' Fills a building-envelope entry form from the database in two steps. First it reads an address
' and header record keyed by m_EnID and m_EnBerID. Then it reads a sheet record keyed by those two
' values plus m_BlattNr. Both queries reuse one command on a connection opened and closed through
' m_dslrooe, and any exception ends in a message box and a closed connection. Stored flag columns
' become checkbox states through DBVal2Bool, and DBStr2doub turns entered text into a Double or
' DBNull.
Imports CommonUIControls

Imports XMLStructure

Partial Public Class Uc_GDB
    Inherits uc_GDBBase


#Region "Load Data"
    Public Overrides Sub LoadEnData()
        Try
            m_dslrooe.OpenConnection()
            Dim tmpCmdE As System.Data.Common.DbCommand = m_dslrooe.Connection.CreateCommand
            ' m_EnID is placed into the SQL unquoted, so it is treated as a number. m_EnBerID is
            ' wrapped in single quotes with each embedded quote doubled, so a value O'X becomes
            ' 'O''X'.
            tmpCmdE.CommandText = "SELECT * FROM T_UEnergiebereich WHERE EnBereichID = " & m_EnID & " AND UEnBereichID = '" & Replace(m_EnBerID, "'", "''") & "'"
            Dim tmprde As System.Data.Common.DbDataReader = tmpCmdE.ExecuteReader
            ' Only the first matching row is read. If nothing matches, the address, abbreviation,
            ' year and code fields keep whatever they showed before.
            If tmprde.Read Then
                'Anschrift
                txtAnschrift1.Text = Trim(tmprde("Anschr_Name").ToString)
                txtAnschrift2.Text = Trim(tmprde("Anschr_Strasse").ToString)
                ' Postcode and town are joined with a single space, so when both columns are empty
                ' the field holds just that space.
                txtAnschrift3.Text = Trim(tmprde("Anschr_PLZ").ToString) & " " & Trim(tmprde("Anschr_Ort").ToString)
                'Energiebereichs-Kurzform
                txtEBBAbkuerzung.Text = Trim(tmprde("UEnBereich_Benennung_Kurz").ToString)
                txtJahr.Text = Trim(tmprde("Jahr").ToString)
                txtCodenr.Text = Trim(tmprde("CodeNR").ToString)
            End If
            ' This reader is closed and disposed before the same command object runs the second
            ' query.
            tmprde.Close()
            tmprde.Dispose()
            ' The key is the same as the header query, narrowed by sheet number, which is quoted
            ' and escaped the same way as m_EnBerID.
            tmpCmdE.CommandText = "SELECT * FROM T_GD_B WHERE EnBereichID = " & m_EnID & " AND UEnBereichID = '" & Replace(m_EnBerID, "'", "''") & "' AND BlattNR = '" & Replace(m_BlattNr, "'", "''") & "'"
            Dim tmprd As System.Data.Common.DbDataReader = tmpCmdE.ExecuteReader
            If tmprd.Read Then
                'BlattNr :
                txtBlattnr.Text = tmprd("Blattnr").ToString
                'Baualter:
                Select Case tmprd("Baujahr").ToString
                    ' The construction period is stored as a "start;end" range string, and each
                    ' known range ticks one checkbox. Two different ranges map to the same box:
                    ' "1960;1975" and "1961;1974" both tick cbBA_bis1974, and "1974;1981" and
                    ' "1975;1980" both tick cbBA_bis1980. Boxes are only ever set, never cleared
                    ' here.
                    Case "0000;1919"
                        cbBA_vor1919.Checked = True
                    Case "1919;1944"
                        cbBA_bis1944.Checked = True
                    Case "1945;1960"
                        cbBA_bis1960.Checked = True
                    Case "1960;1975"
                        cbBA_bis1974.Checked = True
                    Case "1961;1974"
                        cbBA_bis1974.Checked = True
                    Case "1974;1981"
                        cbBA_bis1980.Checked = True
                    Case "1975;1980"
                        cbBA_bis1980.Checked = True
                    Case "1981;1985"
                        cbBA_bis1985.Checked = True
                    Case "1985;9999"
                        cbBA_ab1985.Checked = True
                    ' A NULL column also lands here, because DBNull's ToString yields an empty
                    ' string. An empty value therefore ticks nothing and leaves the free-text
                    ' field unchanged.
                    Case Is = String.Empty
                    Case Else
                        ' Any value that is neither a known range nor empty is shown verbatim in
                        ' the free-text field, for example a single year such as "1990".
                        txtBA_sonstiges.Text = tmprd("Baujahr").ToString
                End Select
                '---------------------------------------------
                'Aussenwand:
                txtAW_Dicke.Text = tmprd("Wand_A_Dicke").ToString
                txtAW_Fläche.Text = tmprd("Wand_A_Flaeche").ToString
                txtAW_kWert.Text = tmprd("Wand_A_kWert").ToString
                ' Each construction flag goes through DBVal2Bool, so only a stored -1 ticks the
                ' box, while NULL or 0 leaves it unticked.
                chkAW_Aufbau_Stein.Checked = DBVal2Bool(tmprd("Wand_A_Aufb_Stein"))
                chkAW_Aufbau_ZeigelVoll.Checked = DBVal2Bool(tmprd("Wand_A_Aufb_Ziegel_V"))
                chkAW_Aufbau_ZiegelHohl.Checked = DBVal2Bool(tmprd("Wand_A_Aufb_Ziegel_H"))
                chkAW_Aufbau_Beton.Checked = DBVal2Bool(tmprd("Wand_A_Aufb_Beton"))
                chkAW_Aufbau_Holzriegel.Checked = DBVal2Bool(tmprd("Wand_A_Aufb_HolzR"))
                chkAW_Aufbau_mehrschichtig.Checked = DBVal2Bool(tmprd("Wand_A_Aufb_mehrsch"))
                txtAW_AufbauSonstiges.Text = tmprd("Wand_A_Aufb_Sonst_Beschr").ToString
                '-------------------------------------------------------------
                'Tueren:
                txtAT_GesFläche.Text = tmprd("Tuer_A_Flaeche").ToString
                txtAT_kWert.Text = tmprd("Tuer_A_kWert").ToString
                txtAT_Aufbau.Text = tmprd("Tuer_A_Aufbau").ToString
                '------------------------------------------------------------
                'Fenster:
                txtF_FesFläche.Text = tmprd("Fenster_Flaeche").ToString
                txtF_kWert.Text = tmprd("Fenster_kwert").ToString
                txtF_Einbau.Text = tmprd("Fenster_Einbaujahr").ToString
                '------------------------------------------------------------
                'Fenster:Verglasung
                chkF_Verglasung_einfach.Checked = DBVal2Bool(tmprd("Fenster_Aufbau_Vergl_Holz"))
                chkF_Verglasung_doppelt.Checked = DBVal2Bool(tmprd("Fenster_Aufbau_Vergl_DoppelV"))
                chkF_Verglasung_Iso2f.Checked = DBVal2Bool(tmprd("Fenster_Aufbau_Vergl_Iso2"))
                chkF_Verglasung_Iso3f.Checked = DBVal2Bool(tmprd("Fenster_Aufbau_Vergl_Iso3"))
                chkF_Verglasung_Wärmeschutz.Checked = DBVal2Bool(tmprd("Fenster_Aufbau_Vergl_Waerm"))
                txtF_Verglasung_sonstiges.Text = tmprd("Fenster_Aufbau_Vergl_Sonst_Beschr").ToString
                'Fenster:Rahmen
                chkF_Aufbau_Holz.Checked = DBVal2Bool(tmprd("Fenster_Aufbau_Rahmen_Holz"))
                chkF_Aufbau_Kunststoff.Checked = DBVal2Bool(tmprd("Fenster_Aufbau_Rahmen_Kunstst"))
                chkF_Aufbau_MetalUngedämmt.Checked = DBVal2Bool(tmprd("Fenster_Aufbau_Rahmen_Met_U"))
                chkF_Aufbau_MetalGedämmt.Checked = DBVal2Bool(tmprd("Fenster_Aufbau_Rahmen_Met_G"))
                chkF_Aufbau_HolzMetal.Checked = DBVal2Bool(tmprd("Fenster_Aufbau_Rahmen_HoME"))
                txtF_Aufbau_sonstiges.Text = tmprd("Fenster_Aufbau_Rahmen_Sonst_Beschr").ToString
                '------------------------------------------------------------
                'sonstige GF Glasflachen Schaufenster
                txtsGF_GesFläche.Text = tmprd("Glas_Flaeche").ToString
                txtsGF_kWert.Text = tmprd("Glas_kWert").ToString
                txtsGF_Einbau.Text = tmprd("Glas_EinbauJahr").ToString
                'sonstige GF Glasflachen Schaufenster:Verglasung
                chksGF_Verglasung_einfach.Checked = DBVal2Bool(tmprd("Glas_Aufbau_Vergl_Holz"))
                chksGF_Verglasung_doppelt.Checked = DBVal2Bool(tmprd("Glas_Aufbau_Vergl_DoppelV"))
                chksGF_Verglasung_Iso2f.Checked = DBVal2Bool(tmprd("Glas_Aufbau_Vergl_Iso2"))
                chksGF_Verglasung_Iso3f.Checked = DBVal2Bool(tmprd("Glas_Aufbau_Vergl_Iso3"))
                chksGF_Verglasung_Wärmeschutz.Checked = DBVal2Bool(tmprd("Glas_Aufbau_Vergl_Waerm"))
                txtsGF_Verglasung_sonstiges.Text = tmprd("Glas_Aufbau_Vergl_Sonst_Beschr").ToString
                'sonstige GF Glasflachen Schaufenster:Rahmen
                chksGF_Aufbau_Holz.Checked = DBVal2Bool(tmprd("Glas_Aufbau_Rahmen_Holz"))
                chksGF_Aufbau_Kunststoff.Checked = DBVal2Bool(tmprd("Glas_Aufbau_Rahmen_Kunstst"))
                chksGF_Aufbau_MetalUngedämmt.Checked = DBVal2Bool(tmprd("Glas_Aufbau_Rahmen_Met_U"))
                chksGF_Aufbau_MetalGedämmt.Checked = DBVal2Bool(tmprd("Glas_Aufbau_Rahmen_Met_G"))
                chksGF_Aufbau_HolzMetal.Checked = DBVal2Bool(tmprd("Glas_Aufbau_Rahmen_HoMe"))
                txtsGF_Aufbau_sonstiges.Text = tmprd("Glas_Aufbau_Rahmen_Sonst_Beschr").ToString
                'Kellerdecke
                txtKD_Fläche.Text = tmprd("Decke_Keller_Flaeche").ToString
                txtKD_kWert.Text = tmprd("Decke_keller_kWert").ToString
                txtKD_Aufbau.Text = tmprd("Decke_Keller_Aufbau").ToString
                'Fußddecke Erd
                txtKDeF_Fläche.Text = tmprd("Fb_Erd_Flaeche").ToString
                txtKDeF_kWert.Text = tmprd("Fb_erd_kwert").ToString
                txtKDeF_Aufbau.Text = tmprd("Fb_erd_Aufbau").ToString
                'Oberste Geschoßdecke
                txtOGD_Fläche.Text = tmprd("Decke_Dach_Flaeche").ToString
                txtOGD_kWert.Text = tmprd("Decke_Dach_kWert").ToString
                txtOGD_Aufbau.Text = tmprd("Decke_Dach_Aufbau").ToString
                'OGDDS- Dachschrägen
                txtOGDDS_Steig.Text = tmprd("Dachschr_Steigung").ToString
                txtOGDDS_Fläche.Text = tmprd("Dachschr_Flaeche").ToString
                txtOGDDS_kWert.Text = tmprd("Dachschr_kWert").ToString
                txtOGDDS_Aufbau.Text = tmprd("Dachschr_Aufbau").ToString
                'Sonstiges:
                txtSonstiges.Text = tmprd("Sonstiges").ToString
                txtAnmerkung.Text = tmprd("Anmerkung").ToString
            End If
            tmprd.Close()
            tmprd.Dispose()
            ' The command is disposed only after both readers are finished, because both queries
            ' ran through it.
            tmpCmdE.Dispose()
            ' The connection is closed only on the success path here, and the Catch block closes
            ' it again when an error occurs.
            m_dslrooe.CloseConnection()

        Catch ex As Exception
            ' The exception message is appended to the German error text, and the user only sees a
            ' dialog, since nothing is rethrown.
            MsgBox("Fehler beim Laden der Formulardaten!" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Fehler...")
            m_dslrooe.CloseConnection()
        End Try
    End Sub
    ''' <summary>
    ''' Returns False for DBNull or Nothing. Any other value is compared late-bound with -1, and
    ''' only an equal value gives True, so a stored 1 yields False.
    ''' </summary>
    Private Function DBVal2Bool(ByVal obj As Object) As Boolean
        DBVal2Bool = False
        ' AndAlso short-circuits, so the -1 comparison is never attempted on a NULL value.
        If Not IsDBNull(obj) AndAlso Not obj Is Nothing Then
            If obj = -1 Then
                DBVal2Bool = True
            End If
        End If
    End Function
    ''' <summary>
    ''' Turns text into a value suitable for a database parameter. An empty string gives DBNull,
    ''' parsable text gives a Double, and text CDbl cannot parse (for example "abc") throws inside
    ''' the Try and also yields DBNull.
    ''' </summary>
    Private Function DBStr2doub(ByVal valstr As String) As Object
        Try
            ' In Visual Basic a Nothing string compares equal to String.Empty, so Nothing also
            ' returns DBNull here.
            If valstr = String.Empty Then Return DBNull.Value
            ' CDbl parses with the current culture, so under a German culture "12,5" becomes 12.5.
            Return CDbl(valstr)
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function

#End Region


End Class
