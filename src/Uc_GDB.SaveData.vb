' Writes the entries of one sheet back to the database and handles the sheet's OK and Cancel
' buttons and its construction-period controls. SaveENData reads every field of the form into the
' parameters of a single UPDATE on T_GD_B and records success in m_SaveOk. The UPDATE is keyed by
' the entry ID, sub-entry ID and sheet number held in the base class. cmdOK_Click validates the
' child controls, saves, and raises the Finalized event only when m_SaveOk is set, while Cancel
' raises it without saving. The period handlers keep the seven check boxes and the free-text field
' mutually exclusive, so the save supplies one value for the year column.
Imports GarlaRen.Import
Imports System.Data.SqlClient
Imports TORTERIO.Classes

Partial Public Class Uc_GDB
    Inherits uc_GDBBase

#Region "Function"

    ''' <summary>
    ''' Builds and runs the UPDATE and shows a message box for either outcome. m_SaveOk ends True
    ''' only when ExecuteNonQuery returns without an exception.
    ''' </summary>
    Private Sub SaveENData()

        ' Reset first, so a failed save after an earlier successful one is not read as success by
        ' cmdOK_Click.
        m_SaveOk = False
        Try
            m_dslrooe.OpenConnection()
            Dim m_sqlCmd As Common.DbCommand = m_dslrooe.Connection.CreateCommand
            ' Every @name in this statement is bound below. The three in the WHERE clause come
            ' from m_EnID, m_EnBerID and m_BlattNr, which the base constructor or its properties
            ' set.
            m_sqlCmd.CommandText = "UPDATE T_GD_B SET Baujahr=@bauj,Wand_A_Dicke=@WandAD,Wand_A_Flaeche=@WandAF,Wand_A_kWert=@WandAK,Wand_A_Aufb_Stein=@WandAAS,Wand_A_Aufb_Ziegel_V=@WandAAZV,Wand_A_Aufb_Ziegel_H=@WandAAZH,Wand_A_Aufb_Beton=@WandAAB,Wand_A_Aufb_HolzR=@WandAAHr,Wand_A_Aufb_mehrsch=@WandAAm,Wand_A_Aufb_Sonst_Beschr=@WandAASB,Tuer_A_Flaeche=@TuerAF,Tuer_A_kWert=@TuerAK,Tuer_A_Aufbau=@TuerAA,Fenster_Flaeche=@FenstF,Fenster_kwert=@FenstK,Fenster_Einbaujahr=@FenstEbJ,Fenster_Aufbau_Vergl_Holz=@FenstAVH,Fenster_Aufbau_Vergl_DoppelV=@FenstAVDV,Fenster_Aufbau_Vergl_Iso2=@FenstAVI2,Fenster_Aufbau_Vergl_Iso3=@FenstAVI3,Fenster_Aufbau_Vergl_Waerm=@FenstAVW,Fenster_Aufbau_Vergl_Sonst_Beschr=@FenstAVSB,Fenster_Aufbau_Rahmen_Holz=@FenstARH,Fenster_Aufbau_Rahmen_Kunstst=@FenstARK,Fenster_Aufbau_Rahmen_Met_U=@FenstARMU,Fenster_Aufbau_Rahmen_Met_G=@FenstARMG,Fenster_Aufbau_Rahmen_HoME=@FenstRHoMe,Fenster_Aufbau_Rahmen_Sonst_Beschr=@FenstARSB,Glas_Flaeche=@GlasF,Glas_kWert=@GlasK,Glas_EinbauJahr=@GlasEbJ,Glas_Aufbau_Vergl_Holz=@GlasAVH,Glas_Aufbau_Vergl_DoppelV=@GlasAVDV,Glas_Aufbau_Vergl_Iso2=@GlasAVI2,Glas_Aufbau_Vergl_Iso3=@GlasAVI3,Glas_Aufbau_Vergl_Waerm=@GlasAVW,Glas_Aufbau_Vergl_Sonst_Beschr=@GlasAVSB,Glas_Aufbau_Rahmen_Holz=@GlasAVRH,Glas_Aufbau_Rahmen_Kunstst=@GlasAVRK,Glas_Aufbau_Rahmen_Met_U=@GlasAVRMU,Glas_Aufbau_Rahmen_Met_G=@GlasAVRMG,Glas_Aufbau_Rahmen_HoMe=@GlasAVRHoMe,Glas_Aufbau_Rahmen_Sonst_Beschr=@GlasAVRSB,Decke_Keller_Flaeche=@DeckeKF,Decke_keller_kWert=@DeckeKK,Decke_Keller_Aufbau=@DeckeKA,Fb_Erd_Flaeche=@FbEF,Fb_erd_kwert=@FbEK,Fb_erd_Aufbau=@FBeA,Decke_Dach_Flaeche=@DeckeDF,Decke_Dach_kWert=@DeckeDK,Decke_Dach_Aufbau=@DeckeDA,Dachschr_Steigung=@DachschrS,Dachschr_Flaeche=@DachschrF,Dachschr_kWert=@DachschrK,Dachschr_Aufbau=@DachschrA,Sonstiges=@sonst WHERE EnBereichID=@enid AND UEnBereichID = @uenid AND BlattNR=@blattnr;"

            ' A ticked period is stored as "start;end" text; for example cbBA_bis1960 gives
            ' "1945;1960". Only one box may be ticked, otherwise "bauj" would be added more than
            ' once.
            If cbBA_vor1919.Checked = True Then m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("bauj", "0000;1919"))
            If cbBA_bis1944.Checked = True Then m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("bauj", "1919;1944"))
            If cbBA_bis1960.Checked = True Then m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("bauj", "1945;1960"))
            If cbBA_bis1974.Checked = True Then m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("bauj", "1961;1974"))
            If cbBA_bis1980.Checked = True Then m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("bauj", "1975;1980"))
            If cbBA_bis1985.Checked = True Then m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("bauj", "1981;1985"))
            If cbBA_ab1985.Checked = True Then m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("bauj", "1985;9999"))

            ' With no period ticked and no free text, the year column is set to NULL.
            If cbBA_vor1919.Checked = False And cbBA_bis1944.Checked = False And cbBA_bis1960.Checked = False And cbBA_bis1974.Checked = False And cbBA_bis1980.Checked = False And cbBA_bis1985.Checked = False And cbBA_ab1985.Checked = False And txtBA_sonstiges.Text = String.Empty Then m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("bauj", DBNull.Value))
            ' Free text takes the place of a period and is trimmed before saving. While
            ' m_EnableEvents is on, the period handlers clear this field, so a period and free
            ' text do not both reach this point.
            If txtBA_sonstiges.Text <> "" Then m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("bauj", Trim(txtBA_sonstiges.Text)))
            ' Numeric fields are trimmed and passed through DBStr2doub before they are bound.
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("WandAD", DBStr2doub(Trim(txtAW_Dicke.Text))))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("WandAF", DBStr2doub(Trim(txtAW_Fläche.Text))))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("WandAK", DBStr2doub(Trim(txtAW_kWert.Text))))
            ' Multiplying a Boolean by 1 relies on Visual Basic converting True to -1, so a ticked
            ' box is stored as -1 and an unticked one as 0. All of the check-box parameters below
            ' follow this rule.
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("WandAAS", chkAW_Aufbau_Stein.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("WandAAZV", chkAW_Aufbau_ZeigelVoll.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("WandAAZH", chkAW_Aufbau_ZiegelHohl.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("WandAAB", chkAW_Aufbau_Beton.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("WandAAHr", chkAW_Aufbau_Holzriegel.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("WandAAm", chkAW_Aufbau_mehrschichtig.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("WandAASB", Trim(txtAW_AufbauSonstiges.Text)))

            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("TuerAF ", DBStr2doub(Trim(txtAT_GesFläche.Text))))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("TuerAK", DBStr2doub(Trim(txtAT_kWert.Text))))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("TuerAA", Trim(txtAT_Aufbau.Text)))

            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("FenstF", DBStr2doub(Trim(txtF_FesFläche.Text))))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("FenstK", DBStr2doub(Trim(txtF_kWert.Text))))
            ' The window installation year is bound as trimmed text, unlike the glazing year
            ' further down, which passes through DBStr2doub.
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("FenstEbJ", Trim(txtF_Einbau.Text)))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("FenstAVH", chkF_Verglasung_einfach.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("FenstAVDV", chkF_Verglasung_doppelt.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("FenstAVI2", chkF_Verglasung_Iso2f.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("FenstAVI3", chkF_Verglasung_Iso3f.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("FenstAVW", chkF_Verglasung_Wärmeschutz.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("FenstAVSB", Trim(txtF_Verglasung_sonstiges.Text)))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("FenstARH", chkF_Aufbau_Holz.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("FenstARK", chkF_Aufbau_Kunststoff.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("FenstARMU", chkF_Aufbau_MetalUngedämmt.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("FenstARMG", chkF_Aufbau_MetalGedämmt.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("FenstRHoMe", chkF_Aufbau_HolzMetal.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("FenstARSB", Trim(txtF_Aufbau_sonstiges.Text)))

            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("GlasF", DBStr2doub(Trim(txtsGF_GesFläche.Text))))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("GlasK", DBStr2doub(Trim(txtsGF_kWert.Text))))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("GlasEbJ", DBStr2doub(Trim(txtsGF_Einbau.Text))))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("GlasAVH", chksGF_Verglasung_einfach.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("GlasAVDV", chksGF_Verglasung_doppelt.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("GlasAVI2", chksGF_Verglasung_Iso2f.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("GlasAVI3", chksGF_Verglasung_Iso3f.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("GlasAVW", chksGF_Verglasung_Wärmeschutz.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("GlasAVSB", Trim(txtsGF_Verglasung_sonstiges.Text)))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("GlasAVRH", chksGF_Aufbau_Holz.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("GlasAVRK", chksGF_Aufbau_Kunststoff.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("GlasAVRMU", chksGF_Aufbau_MetalUngedämmt.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("GlasAVRMG", chksGF_Aufbau_MetalGedämmt.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("GlasAVRHoMe", chksGF_Aufbau_HolzMetal.Checked * 1))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("GlasAVRSB", Trim(txtsGF_Aufbau_sonstiges.Text)))

            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("DeckeKF", DBStr2doub(Trim(txtKD_Fläche.Text))))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("DeckeKK", DBStr2doub(Trim(txtKD_kWert.Text))))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("DeckeKA", Trim(txtKD_Aufbau.Text)))

            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("FbEF", DBStr2doub(Trim(txtKDeF_Fläche.Text))))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("FbEK", DBStr2doub(Trim(txtKDeF_kWert.Text))))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("FbeA", Trim(txtKDeF_Aufbau.Text)))

            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("DeckeDF", DBStr2doub(Trim(txtOGD_Fläche.Text))))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("DeckeDK", DBStr2doub(Trim(txtOGD_kWert.Text))))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("DeckeDA", Trim(txtOGD_Aufbau.Text)))

            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("DachschrS", DBStr2doub(Trim(txtOGDDS_Steig.Text))))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("DachschrF", DBStr2doub(Trim(txtOGDDS_Fläche.Text))))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("DachschrK", DBStr2doub(Trim(txtOGDDS_kWert.Text))))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("DachschrA", Trim(txtOGDDS_Aufbau.Text)))

            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("sonst", Trim(txtSonstiges.Text)))

            ' The key parameters come last. They only locate the row and are not taken from any
            ' field on the form.
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnID))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("Uenid", m_EnBerID))
            m_sqlCmd.Parameters.Add(m_dslrooe.GetNewParameter("Blattnr", m_BlattNr))
            ' The inner Try disposes the command and closes the connection whether or not the
            ' statement succeeds. Any error still reaches the outer Catch.
            Try
                m_sqlCmd.ExecuteNonQuery()
            Finally
                m_sqlCmd.Dispose()
                m_dslrooe.CloseConnection()
            End Try
        Catch ex As Exception
            ' The message includes the exception text. Exit Sub skips the success lines, so
            ' m_SaveOk stays False and cmdOK_Click does not raise the Finalized event.
            MsgBox("Beim Speichern ist ein Fehler aufgetreten" & vbCr & vbCr & ex.Message, MsgBoxStyle.Critical, "Fehler beim Speichern")
            Exit Sub
        End Try
        ' Reached only when nothing above threw.
        m_SaveOk = True
        MsgBox("Formular erfolgreich gespeichert", MsgBoxStyle.Information, "Speichern")

    End Sub

#End Region

    ''' <summary>
    ''' OK saves only when every child control passes validation.
    ''' </summary>
    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click

        ' ValidateChildren raises Validating on the child controls and returns False if any
        ' handler cancels. In that case nothing is written.
        If ValidateChildren() Then
            ' SaveENData reports its own errors and records success in m_SaveOk. The host is
            ' notified below only when the save worked.
            SaveENData()
            If m_SaveOk Then RaiseFinalizedEvent()
        Else
            ' Nothing is saved and the host is not notified, so the user can correct the inputs
            ' and press OK again.
            MsgBox("Fehler beim Prüfen der Formulardaten! Bitte stellen sie alle Eingaben richtig!", MsgBoxStyle.Exclamation, "Prüfung...")
        End If
    End Sub

    ''' <summary>
    ''' Cancel notifies the host through the same event as a successful save but writes nothing.
    ''' Because the event arguments are Nothing, the host cannot tell the two cases apart from them.
    ''' </summary>
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        RaiseFinalizedEvent()
    End Sub

    ''' <summary>
    ''' Typing a free-text year clears all seven period boxes. m_EnableEvents is off during the
    ''' clearing, so the CheckedChanged handlers this fires do not empty the text again.
    ''' </summary>
    Private Sub txtBA_sonstiges_TextChanged(sender As Object, e As EventArgs) Handles txtBA_sonstiges.TextChanged
        If m_EnableEvents Then
            m_EnableEvents = False
            cbBA_ab1985.Checked = False
            cbBA_bis1944.Checked = False
            cbBA_bis1960.Checked = False
            cbBA_bis1974.Checked = False
            cbBA_bis1980.Checked = False
            cbBA_bis1985.Checked = False
            cbBA_vor1919.Checked = False
            m_EnableEvents = True
        End If
    End Sub

    ''' <summary>
    ''' Ticking or unticking this box empties the free text and unticks the other six boxes. The
    ''' flag is off meanwhile, so those changes do not run their own handlers in turn. The handlers
    ''' below repeat this pattern, each leaving its own box out.
    ''' </summary>
    Private Sub cbBA_vor1919_CheckedChanged(sender As Object, e As EventArgs) Handles cbBA_vor1919.CheckedChanged
        If m_EnableEvents Then
            m_EnableEvents = False
            txtBA_sonstiges.Text = ""
            cbBA_ab1985.Checked = False
            cbBA_bis1944.Checked = False
            cbBA_bis1960.Checked = False
            cbBA_bis1974.Checked = False
            cbBA_bis1980.Checked = False
            cbBA_bis1985.Checked = False
            m_EnableEvents = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern; for example ticking this box after cbBA_vor1919 unticks cbBA_vor1919, so at
    ''' save time only "1919;1944" is bound to the year.
    ''' </summary>
    Private Sub cbBA_bis1944_CheckedChanged(sender As Object, e As EventArgs) Handles cbBA_bis1944.CheckedChanged
        If m_EnableEvents Then
            m_EnableEvents = False
            txtBA_sonstiges.Text = ""
            cbBA_ab1985.Checked = False
            cbBA_bis1960.Checked = False
            cbBA_bis1974.Checked = False
            cbBA_bis1980.Checked = False
            cbBA_bis1985.Checked = False
            cbBA_vor1919.Checked = False
            m_EnableEvents = True
        End If
    End Sub

    Private Sub cbBA_bis1960_CheckedChanged(sender As Object, e As EventArgs) Handles cbBA_bis1960.CheckedChanged
        If m_EnableEvents Then
            m_EnableEvents = False
            txtBA_sonstiges.Text = ""
            cbBA_ab1985.Checked = False
            cbBA_bis1944.Checked = False
            cbBA_bis1974.Checked = False
            cbBA_bis1980.Checked = False
            cbBA_bis1985.Checked = False
            cbBA_vor1919.Checked = False
            m_EnableEvents = True
        End If
    End Sub

    Private Sub cbBA_bis1974_CheckedChanged(sender As Object, e As EventArgs) Handles cbBA_bis1974.CheckedChanged
        If m_EnableEvents Then
            m_EnableEvents = False
            txtBA_sonstiges.Text = ""
            cbBA_ab1985.Checked = False
            cbBA_bis1944.Checked = False
            cbBA_bis1960.Checked = False
            cbBA_bis1980.Checked = False
            cbBA_bis1985.Checked = False
            cbBA_vor1919.Checked = False
            m_EnableEvents = True
        End If
    End Sub

    Private Sub cbBA_bis1980_CheckedChanged(sender As Object, e As EventArgs) Handles cbBA_bis1980.CheckedChanged
        If m_EnableEvents Then
            m_EnableEvents = False
            txtBA_sonstiges.Text = ""
            cbBA_ab1985.Checked = False
            cbBA_bis1944.Checked = False
            cbBA_bis1960.Checked = False
            cbBA_bis1974.Checked = False
            cbBA_bis1985.Checked = False
            cbBA_vor1919.Checked = False
            m_EnableEvents = True
        End If
    End Sub

    Private Sub cbBA_bis1985_CheckedChanged(sender As Object, e As EventArgs) Handles cbBA_bis1985.CheckedChanged
        If m_EnableEvents Then
            m_EnableEvents = False
            txtBA_sonstiges.Text = ""
            cbBA_ab1985.Checked = False
            cbBA_bis1944.Checked = False
            cbBA_bis1960.Checked = False
            cbBA_bis1974.Checked = False
            cbBA_bis1980.Checked = False
            cbBA_vor1919.Checked = False
            m_EnableEvents = True
        End If
    End Sub

    ''' <summary>
    ''' Last of the seven period handlers. A new period needs a new check box, a handler of this
    ''' shape, a line in each other handler and in txtBA_sonstiges_TextChanged, and a branch plus a
    ''' term in SaveENData's year checks.
    ''' </summary>
    Private Sub cbBA_ab1985_CheckedChanged(sender As Object, e As EventArgs) Handles cbBA_ab1985.CheckedChanged
        If m_EnableEvents Then
            m_EnableEvents = False
            txtBA_sonstiges.Text = ""
            cbBA_bis1944.Checked = False
            cbBA_bis1960.Checked = False
            cbBA_bis1974.Checked = False
            cbBA_bis1980.Checked = False
            cbBA_bis1985.Checked = False
            cbBA_vor1919.Checked = False
            m_EnableEvents = True
        End If
    End Sub
End Class
