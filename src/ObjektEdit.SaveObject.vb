' Loads legacy property data into the edit form for one building object and saves that form back
' to the database. ReadOldLiegData copies the property's bauleiter_hochbau, bauleiter_haustechnik
' and pol_referent values into empty text boxes and flags them for correction. SaveObjData first
' writes the form to the T_OBJEKT row addressed by m_LiegId and m_ObjId. It then writes the facade
' and roof grid rows back to t_objekt_huellflaechen and offers to mark the whole property
' AUFGELASSEN once every object is. Last, it saves modified secondary addresses from m_dt. All
' database work goes through m_dataSource.
Partial Public Class ObjektEdit
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Fills a field only when it is empty, so values already loaded for the object win over the
    ''' property's legacy values. The command comes from the caller, so its connection must already
    ''' be open for ExecuteReader. The command is disposed at the end on both the success and the
    ''' error path, so the caller must not reuse it.
    ''' </summary>
    Private Sub ReadOldLiegData(tCmd As Common.DbCommand)
        Dim tReader As Common.DbDataReader = Nothing
        Try
            tCmd.CommandText = "SELECT bauleiter_hochbau, bauleiter_haustechnik,pol_referent FROM T_Liegenschaft WHERE Liegid=@liegid"
            tCmd.Parameters.Add(m_dataSource.GetNewParameter("liegid", m_LiegId))
            tReader = tCmd.ExecuteReader
            ' The result of Read is not checked; if no property row matches, the first column
            ' access throws and the catch shows the load error instead.
            tReader.Read()

            'bauleiter hoch zuordnen
            If Not tReader("bauleiter_hochbau").ToString = String.Empty Then
                If txtBauHoch.Text = String.Empty Then    'wenn das feld schon gefüllt ist, nicht überschreiben

                    txtBauHoch.Text = tReader("bauleiter_hochbau").ToString
                    'hintergrund faerben
                    txtBauHoch.BackColor = Color.LightSalmon
                    warnPro.SetIconAlignment(txtBauHoch, ErrorIconAlignment.MiddleLeft)
                    warnPro.SetError(txtBauHoch, "Daten stammen noch aus Liegenschaftsmanagement!" + vbCrLf + "Bitte korrigieren!")
                End If
            End If
            'bauleiter haus zuordnen
            If Not tReader("bauleiter_haustechnik").ToString = String.Empty Then
                If txtBauHaus.Text = String.Empty Then

                    txtBauHaus.Text = tReader("bauleiter_haustechnik").ToString
                    'hintergrund faerben
                    txtBauHaus.BackColor = Color.LightSalmon
                    warnPro.SetIconAlignment(txtBauHaus, ErrorIconAlignment.MiddleLeft)
                    warnPro.SetError(txtBauHaus, "Daten stammen noch aus Liegenschaftsmanagement!" + vbCrLf + "Bitte korrigieren!")
                End If

            End If

            'umsetzen politik referent
            If Not tReader("pol_referent").ToString = String.Empty Then
                If txtPolReferent.Text = String.Empty Then

                    txtPolReferent.Text = tReader("pol_referent").ToString
                    'hintergrund faerben
                    txtPolReferent.BackColor = Color.LightSalmon
                    warnPro.SetIconAlignment(txtPolReferent, ErrorIconAlignment.MiddleLeft)
                    warnPro.SetError(txtPolReferent, "Daten stammen noch aus Liegenschaftsmanagement!" + vbCrLf + "Bitte korrigieren!")
                End If
            End If


            tReader.Close()
            tReader.Dispose()
            tReader = Nothing
        Catch ex As Exception
            ' Reached when reading or assigning failed, which skips the normal close above, so the
            ' reader is closed here when it was opened.
            If tReader IsNot Nothing Then
                If Not tReader.IsClosed Then
                    tReader.Close()
                End If
            End If
            MsgBox("Fehler beim Laden der Altdaten aus der Liegenschaftsdatenbank!" + vbCrLf + ex.Message, MsgBoxStyle.Critical, "Laden...")
        End Try
        ' Placed after the Try block so the command is disposed whether loading succeeded or
        ' failed.
        tCmd.Dispose()
    End Sub


    ''' <summary>
    ''' Saves only when txtBez is filled and a data source exists; an empty name shows a hint, and a
    ''' missing data source does nothing at all.
    ''' </summary>
    Private Sub SaveObjData()
        'Objekt speichern
        If Not txtBez.Text.ToString = String.Empty Then
            If Not m_dataSource Is Nothing Then
                'speichern
                m_dataSource.OpenConnection()
                Dim tCmd As Common.DbCommand

                tCmd = m_dataSource.Connection.CreateCommand
                ' The row is addressed by the pair LIEGId and OBJID, so the UPDATE changes only
                ' this object within its property.
                tCmd.CommandText = "UPDATE T_OBJEKT SET BEZ=@bez,NUTZ=@nutz,STRASSE=@strasse,HAUSNR=@hausnr,MANAGEMENT_INT=@manint,MANAGEMENT_EXT=@manext,BETREUUNG_INT=@betrint, BETREUUNG_EXT=@betrext,PORTIER=@portier,POLREFERENT=@pol,BETR_HOCHBAU=@betrhoch,BETR_HAUSTECH=@betrhaus,EIGENREINIGUNG=@reine,REIN_FIRMA=@reinf,REIN_ANSPRECH=@reina, REIN_FLAECHE=@reinfl,EIGENSCHNEERAEUM=@schneer,SCHNEE_FIRMA=@schneef,SCHNEE_ANSPRECH=@schneea,SCHNEE_FLAECHE=@schneefl,ALARM_AUFZUEGE=@alarma,ALARM_HEIZUNG=@alarmh,ALARM_ZUTRITT=@alarmz, BRAND_BEAUF=@brandb,BRAND_VERTRET=@brandv,CAFM_BETR=@cafmbetr,CAFM_BETR_STV=@cafmbetrstv,CAFM_TECHN=@cafmtechn,CAFM_TECHN_STV=@cafmtechnstv,EDVADMIN=@edvadmin,MEDTECHN=@medtechn, EnBereichId=@einid,DenkmalGeschuetzt=@denkmal,Sicherheitsbeauftragter=@sicherheitsbeauftragter ,Errichtungsjahr=@errichtungsjahr,eigentuemer=@eigentuemer,Gebaeudeverantwortung=@Gebaeudeverantwortung,AufgelassenDatum=@AufgelassenDatum,Verwaltung=@Verwaltung,Instandhaltung=@Instandhaltung, eigentumText=@eigentumText,verwaltungtext=@verwaltungtext,Instandhaltungtext=@instandhaltungText,vst=@Vst,KBEZ=@KBEZ,Behindertengerecht=@BHG, Behindertengerecht_Bemerkung=@BHG_BEM, Weblink=@Weblink, Anmerkung=@Anmerkung, TechnischeBeschreibung=@technischeBeschreibung, AdressID=@adressId WHERE LIEGId=@whereLiegId AND OBJID=@whereObjId;"

                tCmd.Parameters.Add(m_dataSource.GetNewParameter("bez", txtBez.Text))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("KBEZ", txtBezKurz.Text))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("nutz", txtNutz.Text))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("strasse", txtStrasse.Text))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("hausnr", txtHausNr.Text))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("vst", tbVST.Text))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("errichtungsjahr", tbErrichtungsjahr.Text))
                ' Person fields pass their Tag, not their Text. Editing the visible text without
                ' the Tag being set therefore leaves the stored column unchanged.
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("manint", Value2DBValue(txtManInt.Tag)))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("manext", Value2DBValue(txtManExt.Tag)))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("betrint", Value2DBValue(txtBetrInt.Tag)))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("betrext", Value2DBValue(txtBetrExt.Tag)))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("portier", Value2DBValue(txtPortier.Tag)))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("pol", Value2DBValue(txtPolReferent.Tag)))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("betrhoch", Value2DBValue(txtBauHoch.Tag)))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("betrhaus", Value2DBValue(txtBauHaus.Tag)))
                ' Checkbox states go in as plain Booleans, while chkDenkmalschutz at the denkmal
                ' parameter is passed through Value2DBValue instead.
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("reine", chkEigenreinigung.Checked))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("reinf", txtReinFirma.Text))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("reina", txtReinAnsprech.Text))
                ' Areas typed with a decimal comma are turned into a dot before conversion, e.g.
                ' "12,5" becomes "12.5"; the snow area below gets the same treatment.
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("reinfl", Value2DBValue(txtReinFlaeche.Text.Replace(",", "."))))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("schneer", chkSchneeEigen.Checked))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("schneef", txtSchneeFirma.Text))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("schneea", txtSchneeAnsprech.Text))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("schneefl", Value2DBValue(txtSchneeFlaeche.Text.Replace(",", "."))))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("alarma", Value2DBValue(txtAlarmAufzug.Tag)))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("alarmh", Value2DBValue(txtAlarmHeizung.Tag)))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("alarmz", Value2DBValue(txtAlarmZutritt.Tag)))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("brandb", Value2DBValue(txtBrandBeauf.Tag)))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("brandv", Value2DBValue(txtBrandVertret.Tag)))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("cafmbetr", Value2DBValue(txtCAFMBetr.Tag)))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("cafmbetrstv", Value2DBValue(txtCAFMBetrStv.Tag)))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("cafmtechn", Value2DBValue(txtCAFMTechn.Tag)))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("cafmtechnstv", Value2DBValue(txtCAFMTechnStv.Tag)))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("edvadmin", Value2DBValue(txtEDVAdmin.Tag)))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("sicherheitsbeauftragter", Value2DBValue(txtSicherheitsbeauftragter.Tag)))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("medtechn", Value2DBValue(txtMedTechniker.Tag)))
                ' Uses the combo's bound SelectedValue, not its displayed text, unlike the owner,
                ' administration and maintenance combos below.
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("einid", Value2DBValue(cmbEnBer.SelectedValue)))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("denkmal", Value2DBValue(chkDenkmalschutz.Checked)))

                ' These three take the combo's Text rather than a selected value, so whatever the
                ' combo shows is stored as written.
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("eigentuemer", cbEigentuemer.Text))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("Verwaltung", cmbVerwaltung.Text))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("Instandhaltung", cmbInstandhaltung.Text))
                'Text-Feld
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("eigentumtext", tbEigentumText.Text))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("Verwaltungtext", tbVerwaltungText.Text))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("Instandhaltungtext", tbInstandhaltungText.Text))

                tCmd.Parameters.Add(m_dataSource.GetNewParameter("Weblink", txtWebLink.Text))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("Anmerkung", txtAnmerkung.Text))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("technischeBeschreibung", txtTBeschreibung.Text))

                tCmd.Parameters.Add(m_dataSource.GetNewParameter("adressId", tbAdressId.Text))

                ' Passes the selected item object itself rather than its text.
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("BHG", cbBehindertengerecht.SelectedItem))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("BHG_BEM", tbBHG_Bemerkung.Text))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("Gebaeudeverantwortung", cbGebaeudeverantwortung.Text))

                ' An unchecked box sends DBNull, so unchecking clears any date stored earlier; a
                ' checked box stores the picker's value.
                If chkAufgelassen.Checked Then
                    tCmd.Parameters.Add(m_dataSource.GetNewParameter("aufgelassendatum", dtpAufgelassen.Value))
                Else
                    tCmd.Parameters.Add(m_dataSource.GetNewParameter("aufgelassendatum", DBNull.Value))
                End If

                tCmd.Parameters.Add(m_dataSource.GetNewParameter("whereLiegId", m_LiegId))
                tCmd.Parameters.Add(m_dataSource.GetNewParameter("whereObjId", m_ObjId))

                ' A failed UPDATE shows a message and ends the save. The grid updates, the property
                ' check, the secondary addresses and the success message below do not run.
                Try
                    tCmd.ExecuteNonQuery()
                Catch ex As Exception
                    MsgBox("Fehler beim Speichern der Daten!" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Objektmanagement...")
                    tCmd.Dispose()
                    m_dataSource.CloseConnection()
                    Exit Sub
                End Try
                tCmd.Dispose()
                tCmd = Nothing
                m_dataSource.CloseConnection()
                ' Refreshes the heading with the saved name and keys, e.g. name "Haus A", property
                ' 100 and object 2 give "Objektbearbeitung - Haus A (100-2)".
                lbUeberschrift.Text = "Objektbearbeitung - " & txtBez.Text.ToString() & " (" & m_LiegId & "-" & m_ObjId & ")"


                'Grid aktualisieren
                For Each zd As DataRow In dgFassaden.DataSource.Rows

                    ' Each facade row is written back by its autoid with three columns, whether or
                    ' not it changed. A new InsertUpateManager is used per row. The grid's
                    ' DataSource is reached late-bound and must expose Rows of DataRow.
                    Dim iup As New TORTERIO.BLL.InsertUpateManager(m_dataSource, "t_objekt_huellflaechen")
                    iup.AddDataParameter("bezeichnung", zd("bezeichnung").ToString)
                    iup.AddDataParameter("m2", zd("m2").ToString)
                    iup.AddDataParameter("material", zd("material").ToString)
                    iup.AddWhereParameter("autoid", zd("autoid"))
                    iup.PerformUpdate()

                Next
                For Each zd As DataRow In dgDach.DataSource.Rows

                    ' Roof rows carry the same three columns plus seven roof-specific ones. Every
                    ' value is sent as its string form, so NULL cells go in as empty strings.
                    Dim iup As New TORTERIO.BLL.InsertUpateManager(m_dataSource, "t_objekt_huellflaechen")
                    iup.AddDataParameter("bezeichnung", zd("bezeichnung").ToString)
                    iup.AddDataParameter("m2", zd("m2").ToString)
                    iup.AddDataParameter("material", zd("material").ToString)
                    iup.AddDataParameter("typ", zd("typ").ToString)
                    iup.AddDataParameter("absturzsicherungtext", zd("absturzsicherungtext").ToString)
                    iup.AddDataParameter("Schneelast", zd("Schneelast").ToString)
                    iup.AddDataParameter("kritischeBT", zd("kritischeBT").ToString)
                    iup.AddDataParameter("Prioritaet", zd("Prioritaet").ToString)
                    iup.AddDataParameter("zustaendigVorOrt", zd("zustaendigVorOrt").ToString)
                    iup.AddDataParameter("Anmerkung", zd("Anmerkung").ToString)
                    iup.AddWhereParameter("autoid", zd("autoid"))
                    iup.PerformUpdate()

                Next

                ' The all-objects check runs only when this object's owner text is exactly
                ' AUFGELASSEN.
                If cbEigentuemer.Text = "AUFGELASSEN" Then
                    Dim sqlquery As String = ""
                    ' The property id is concatenated into the SQL text, so single quotes are
                    ' doubled first, e.g. O'1 becomes O''1.
                    Dim safeLiegId As String = Replace(m_LiegId, "'", "''")

                    sqlquery = ""
                    ' Every returned row carries the same subquery count of AUFGELASSEN objects in
                    ' the property, so reading it from row 0 is enough.
                    sqlquery &= "select OBJID,(select COUNT(objid) from T_OBJEKT obj where obj.LIEGID = T_OBJEKT.LIEGID and eigentuemer='AUFGELASSEN') as cntAufgelassen" & vbNewLine
                    sqlquery &= "from t_objekt" & vbNewLine
                    sqlquery &= "where liegid='" & safeLiegId & "'" & vbNewLine
                    Dim dt As DataTable = m_dataSource.RunQuery(sqlquery)

                    sqlquery = "select eigentuemer from t_liegenschaft where liegid='" & safeLiegId & "'"
                    Dim liegDt As DataTable = m_dataSource.RunQuery(sqlquery)

                    ' The number of objects equals that count only when all of them are
                    ' aufgelassen. For example, 3 objects with 3 aufgelassen lead to the question,
                    ' while 3 with 2 do not.
                    If dt.Rows.Count = dt.Rows(0).Item("cntAufgelassen") Then
                        ' No question is asked when the property is already marked AUFGELASSEN.
                        If liegDt.Rows(0).Item("eigentuemer").ToString <> "AUFGELASSEN" Then
                            If MsgBox("Alle Objekte sind als AUFGELASSEN gesetzt." & vbNewLine & "Wollen Sie die Liegenschaft ebenfalls auf AUFGELASSEN setzen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                sqlquery = "update t_liegenschaft set eigentuemer = 'AUFGELASSEN' where liegid='" & safeLiegId & "'"
                                ' The property row changes only after a Yes; a No leaves it as it
                                ' was and the save continues.
                                m_dataSource.ExcecuteNonQuery(sqlquery)
                            End If
                        End If
                    End If
                End If
                'Nebenadressen
                For Each row As DataRow In m_dt.Rows
                    ' Only rows in Modified state are sent to UpdateNebenadressen; rows in Added
                    ' or Deleted state are not handled by this loop.
                    If row.RowState = DataRowState.Modified Then
                        ObjektMgmt.DBLayer.UpdateNebenadressen(m_dataSource, row)
                    End If
                Next
                ' This message appears whenever a data source exists and the building UPDATE
                ' succeeded.
                MsgBox("Daten wurden erfolgreich gespeichert!", MsgBoxStyle.Information, "Objektmanagement...")

            End If
        Else
            ' Shown instead of saving; nothing is written to any table.
            MsgBox("Objektbezeichnung muss ausgefüllt werden", MsgBoxStyle.Information)
        End If
    End Sub


End Class
