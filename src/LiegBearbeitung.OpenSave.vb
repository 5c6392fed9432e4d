' Loads one T_LIEGENSCHAFT row into the form, writes the form back as an UPDATE or INSERT, and
' fills the document list with counts per category. OpenLiegData reads the row keyed by m_LiegId
' and copies its columns into the controls while m_ValidatingDisabled is set. It then opens one
' connection, hands its command to OpenObjData, and calls the other Open* loaders before clearing
' Dirty. SaveLiegData validates the child controls, checks for a duplicate key in add mode and
' runs one parameterised statement in a transaction on the active project's data source;
' afterwards it schedules or aborts the resubmission-date event. OpenDocData groups category and
' word rows into lstDocs, adds an ixDOC count item, and can hide items and groups whose count is
' zero.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Threading
Imports TORTERIO.BLL
Imports TORTERIO.BLL.Documents
Imports TORTERIO.XMLStructure
Imports LROOESecure
Imports TORTERIO.PM.Runtime.ClientInterface

Partial Public Class LiegBearbeitung
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Reads the row for m_LiegId and copies it into the controls. A failing query reaches the
    ''' caller, while errors during the copy are only logged and can leave the form partly filled.
    ''' </summary>
    Private Sub OpenLiegData()

        Dim dt As DataTable = Nothing
        Try
            ' Single quotes in the key are doubled so the value stays one SQL string literal; for
            ' example, O'X becomes 'O''X'.
            dt = (m_DataSource.RunQuery("Select * FROM T_LIEGENSCHAFT WHERE LIEGID='" & Replace(m_LiegId, "'", "''") & "'"))
            My.Resources.sqlLiegZugwGrst.Replace("@liegid", "'" & m_LiegId & "'")

        Catch ex As Exception
            ' The caller reports the error; without the row there is nothing to show.
            Throw
        End Try
       


        ' Coordinates are stored with a comma. Replacing the comma with the current culture's
        ' decimal separator makes them display in local form; for example, 12,5 shows as 12.5
        ' under a culture that uses a point.
        Dim strNumSep As String = Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator

        'Daten ins Formular übertragen
        With dt.Rows(0)
            SuspendLayout()
            Try
                ' Set for the whole fill and cleared only on the success path at the end of the
                ' Try.
                m_ValidatingDisabled = True
                txtLIEGID.Text = .Item("LIEGID").ToString
                txtLfNr.Text = .Item("LFNR").ToString
                txtMAPPEN_NR.Text = .Item("MAPPEN_NR").ToString
                txtSAP_ANLAGEN_NR.Text = .Item("SAP_ANLAGEN_NR").ToString
                txtSAPWirNr.Text = .Item("SAPNr").ToString
                tbLiegWidmung.Text = .Item("liegwidmung").ToString
                txtAD_ID.Text = .Item("AdressID").ToString
                txtx_Koord.Text = .Item("x_Koord").ToString.Replace(",", strNumSep)
                txty_Koord.Text = .Item("y_Koord").ToString.Replace(",", strNumSep)
                txtDorisLink.Text = .Item("DORIS_LINK").ToString
                ' The box shows an identifier that FMCommon.GetIdentFromPNR derives from the
                ' stored contact value, while the Tag assigned next keeps the raw column value.
                tbKontaktLiegenschaft.Text = FMCommon.GetIdentFromPNR(m_DataSource, .Item("kontaktLiegenschaft").ToString)
                tbKontaktLiegenschaft.Tag = .Item("kontaktliegenschaft").ToString

                cmbObjTyp.Text = .Item("Objekttyp").ToString
                cmbEigVerhaeltnisse.Text = .Item("Eigentuemer").ToString
                txtWirEinheit.Text = .Item("Wirtschaftskoerper").ToString
                ' The heading uses the form "Liegenschaftsbearbeitung - <Wirtschaftskoerper>
                ' (<LIEGID>)", and SaveLiegData rebuilds it from the textboxes after a save.
                lbUeberschrift.Text = "Liegenschaftsbearbeitung - " & .Item("wirtschaftskoerper").ToString & " (" & .Item("liegid") & ")"
                txtStrasse.Text = .Item("Strasse").ToString.TrimEnd()
                txtHausNr.Text = .Item("Hausnr").ToString
                txtPLZ.Text = .Item("PLZ").ToString
                txtOrt.Text = .Item("Ort").ToString
                txtKbez.Text = .Item("KBEZ").ToString
                txtKbez2.Text = .Item("KBEZ2").ToString


                Dim ni As NumberFormatInfo = CType(NumberFormatInfo.CurrentInfo.Clone(), NumberFormatInfo)
                ni.CurrencySymbol = ""
                ' Each group's ValueBox.Tag holds the column name it shows. Non-null values are
                ' formatted with two decimals and the culture's grouping; for example, 1234.5
                ' becomes 1,234.50 under en-US. A null value leaves the box's text unchanged.
                For Each wcGroup As WertControlGroup In WertControls
                    Dim fld As String = wcGroup.ValueBox.Tag
                    If Not IsDBNull(.Item(fld)) Then
                        wcGroup.ValueBox.Text = FormatNumber(.Item(fld), 2,,,)
                    End If
                Next

                txtBesonderes.Text = .Item("Besonderes").ToString
                tbGFZ.Text = .Item("gfz").ToString
                txtAnmerkungen.Text = .Item("Anmerkung").ToString
                txtVeraeusBemerk.Text = .Item("VER_BEMERKUNG").ToString
                txtNebenStr1.Text = .Item("Strasse_1").ToString
                txtNebenStr2.Text = .Item("Strasse_2").ToString
                txtNebenStr3.Text = .Item("Strasse_3").ToString
                txtNebenStr4.Text = .Item("Strasse_4").ToString
                txtNebenStr5.Text = .Item("Strasse_5").ToString
                txtNebenNr1.Text = .Item("Hausnr_1").ToString
                txtNebenNr2.Text = .Item("Hausnr_2").ToString
                txtNebenNr3.Text = .Item("Hausnr_3").ToString
                txtNebenNr4.Text = .Item("Hausnr_4").ToString
                txtNebenNr5.Text = .Item("Hausnr_5").ToString

                cbBezirk.Text = .Item("name_bezirk").ToString
                ' The municipality is matched against the combo's value member, not its display
                ' text, unlike the other combos here.
                cbGemeinde.SelectedValue = .Item("name_gemeinde").ToString
                cbKGName.Text = .Item("name_kg").ToString
                cbKgnr.Text = .Item("nummer_kg").ToString
                tbEznr.Text = .Item("eznr").ToString
                tbgstnr.Text = .Item("gstnr").ToString
                ' A null area leaves tbGstFl with whatever text it already had.
                If Not IsDBNull(.Item("GSTFL")) Then
                    tbGstFl.Text = CStr(.Item("GSTFL"))
                End If


                ' DateFromDB turns the stored date text into the program's display format given by
                ' strDateFormatProgramm.
                txtDatWiedervorlage.Text = DateFromDB(.Item("datum_erinnerung").ToString, My.Resources.strDateFormatProgramm)

                For Each wcGroup As WertControlGroup In WertControls
                    ' Date-typed columns are formatted directly as dd.MM.yyyy. Any other value,
                    ' including DBNull, whose ToString is an empty string, goes through
                    ' DateFromDB.
                    If TypeOf (.Item(wcGroup.DateBox.Tag)) Is Date Then
                        wcGroup.DateBox.Text = String.Format("{0:dd.MM.yyyy}", .Item(wcGroup.DateBox.Tag))
                    Else
                        'Normal Date 
                        wcGroup.DateBox.Text = DateFromDB(.Item(wcGroup.DateBox.Tag).ToString(), My.Resources.strDateFormatProgramm)
                    End If

                Next

                ' The checkbox shows whether an Aufgelassen value is stored. The picker is
                ' assigned only in that case, so otherwise it keeps its previous value.
                chkAufgelassen.Checked = Not IsDBNull(.Item("Aufgelassen"))
                If chkAufgelassen.Checked Then dpickAufgelassen.Value = CDate(.Item("Aufgelassen"))

                tbHomepage.Text = .Item("homepage").ToString

                AddControlParsers()
                AddOldLiegValues(tpan1)

                ' One connection is opened for all the sub-loaders, and its command is passed to
                ' OpenObjData. The connection is closed only after all four loaders have returned.
                m_DataSource.OpenConnection()
                Dim cmd As IDbCommand
                cmd = m_DataSource.Connection.CreateCommand

                OpenObjData(cmd)
                OpenPlanData()
                OpenNAdrs()
                OpenGBData()

                m_DataSource.CloseConnection()
                ' Dirty is cleared after every programmatic assignment above, so loading does not
                ' count as an unsaved change.
                Dirty = False
                ResumeLayout(False)

                m_ValidatingDisabled = False
            Catch ex As Exception
                ' On failure the error is only logged, not shown, and m_ValidatingDisabled and
                ' Dirty keep the values they had when the exception occurred.
                TORTERIO.LogHandler.LogError(GetType(LiegBearbeitung), "Fehler beim Laden der Daten " & ControlChars.NewLine & ex.Message, ex)
            End Try
            ResumeLayout(False)
        End With


    End Sub

    ''' <summary>
    ''' Returns True only after the statement has been committed. Failed validation, an empty key, a
    ''' missing data source, a duplicate key or an exception all return False.
    ''' </summary>
    Private Function SaveLiegData() As Boolean

        Dim bReturn As Boolean = False

        ' ValidateChildren raises Validating on the child controls, and it returns False if any
        ' handler cancels.
        If Me.ValidateChildren() Then

            ' In add mode the key comes from the textbox, in edit mode from m_LiegId. An empty key
            ' ends the method without a message and returns False.
            If IIf(m_LiegMode = ModeEnum.Add, txtLIEGID.Text, m_LiegId) <> String.Empty Then
                If XMLProject.ActiveProject IsNot Nothing Then
                    If XMLProject.ActiveProject.GetDataSource(My.Settings.DataSource) IsNot Nothing Then

                        'Okay, alle Eingaben die formalen Erfordernissen entsprechen, jetzt noch weiterprüfen,
                        'ob z. B. die LiegID bereits vorhanden ist oder ob ein Wirtschaftskoerper bereits erfasst wurde

                        Dim blnSaveOkay As Boolean = True

                        ' The duplicate check runs only in add mode. A match does not return here;
                        ' it clears blnSaveOkay, and the "already present" message comes later,
                        ' after the transaction has been opened and disposed.
                        If m_LiegMode = ModeEnum.Add Then
                            'Neuaufnahme einer Liegenschaft. Prüfen, ob sie bereits vorhanden ist.
                            Dim strSQL As String = "select liegid from t_liegenschaft where liegid='" & Replace(txtLIEGID.Text, "'", "''") & "'"
                            If m_DataSource.RunQuery(strSQL).Rows.Count > 0 Then
                                blnSaveOkay = False
                            End If
                        End If

                        Try
                            'Verarbeitung unter Wiedervorlage muss außerhalb der Transaktion stehen,
                            'ThreadLock bzw. deadlock-Vermeidung, sonst hängt der Vorgang in MPS
                            m_DataSource.OpenConnection()
                            ' Only in edit mode, when the Aufgelassen value was changed and is now
                            ' checked, the user may set every object of this property to
                            ' AUFGELASSEN. An error in this step is shown but does not stop the
                            ' save below.
                            If m_LiegMode = ModeEnum.Edit AndAlso m_ChangedValueAufgelassen AndAlso chkAufgelassen.Checked Then
                                If MsgBox("Wollen Sie die Objekte auf AUFGELASSEN setzen?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                    Dim strSQL As String = "update t_objekt set eigentuemer='AUFGELASSEN' where liegid='" & Replace(m_LiegId, "'", "''") & "'"
                                    m_DataSource.RunQuery(strSQL)
                                    m_DataSource.CloseConnection()
                                End If
                            End If
                        Catch ex As Exception
                            TORTERIO.LogHandler.ShowError(GetType(LiegBearbeitung), "Ein Fehler ist beim Speichern der Daten aufgetreten! Transaktion wird rückgängig gemacht.", ex)
                            m_DataSource.CloseConnection()
                        End Try

                        ' ds is looked up from the active project again. The statement below uses
                        ' its connection and transaction, while m_DataSource serves the queries
                        ' before and after it.
                        Dim ds As TORTERIODataSource = XMLProject.ActiveProject.GetDataSource(My.Settings.DataSource)

                        If ds.OpenConnection() Then

                            Dim tr As System.Data.Common.DbTransaction = ds.Connection.BeginTransaction()

                            Dim cmd As System.Data.Common.DbCommand = ds.Connection.CreateCommand

                            Try
                                Dim strSQL As String
                                If m_LiegMode = ModeEnum.Edit Then


                                    ' In edit mode every listed column is set from a named
                                    ' parameter, and the row is chosen by @liegid. The command
                                    ' needs a parameter for each name used here or in the INSERT,
                                    ' and AddQueryParameters supplies them.
                                    strSQL = "UPDATE T_Liegenschaft Set LFNr=@lfnr, MAPPEN_NR=@mappennr, SAP_ANLAGEN_NR=@sapnr,SAPNR=@sapwirnr," & ControlChars.NewLine
                                    strSQL &= "x_koord=@xkor, y_koord=@ykor,doris_link=@dorislink, Eigentuemer=@eigver,Objekttyp=@objtyp," & ControlChars.NewLine
                                    strSQL &= "Wirtschaftskoerper=@wirkorp, Strasse=@strasse, HausNr=@hausnr,datum_erinnerung=@datwieder," & ControlChars.NewLine
                                    strSQL &= "PLZ=@plz, Ort=@ort, Anmerkung=@anmerkung, Ver_Bemerkung=@verbemerk, Besonderes=@besonderes," & ControlChars.NewLine
                                    strSQL &= " Sachwertschaetzung=@swert,Grundwert=@gwert, Verkehrswert=@vwert," & ControlChars.NewLine
                                    strSQL &= "datum_verk=@datverk,datum_sach=@datsach,datum_grund=@datgrund," & ControlChars.NewLine
                                    strSQL &= "strasse_1=@strasse_1,strasse_2=@strasse_2,strasse_3=@strasse_3,strasse_4=@strasse_4,strasse_5=@strasse_5," & ControlChars.NewLine
                                    strSQL &= "hausnr_1=@hausnr_1,hausnr_2=@hausnr_2,hausnr_3=@hausnr_3,hausnr_4=@hausnr_4,hausnr_5=@hausnr_5,aufgelassen=@aufgelassen " & ControlChars.NewLine
                                    strSQL &= ",name_bezirk=@name_bezirk,name_gemeinde=@name_gemeinde,name_kg=@name_kg,nummer_kg=@nummer_kg" & ControlChars.NewLine
                                    strSQL &= ",homepage=@homepage,gfz=@gfz,eznr=@eznr,gstnr=@gstnr,gstfl=@gstfl,liegwidmung=@liegwidmung,kontaktLiegenschaft=@kontaktLiegenschaft" & ControlChars.NewLine
                                    strSQL &= ",KBEZ=@KBEZ,KBEZ2=@KBEZ2,buchwert=@buchwert,bodenwert=@bodenwert,datum_buchwert=@datum_buchwert,datum_bodenwert=@datum_bodenwert, AdressID=@adressid" & ControlChars.NewLine
                                    strSQL &= " WHERE LIEGID=@liegid"

                                Else
                                    ' The INSERT writes liegid explicitly, so the key typed in add
                                    ' mode is stored exactly as entered.
                                    strSQL = "INSERT INTO T_LIEGENSCHAFT (LFNr, MAPPEN_NR, SAP_ANLAGEN_NR,SAPNr,x_koord, y_koord,doris_link, Eigentuemer,Objekttyp,"
                                    strSQL &= "Wirtschaftskoerper, Strasse, HausNr,datum_erinnerung,PLZ, Ort, Anmerkung, Ver_Bemerkung, Besonderes,"
                                    strSQL &= "Sachwertschaetzung,Grundwert, Verkehrswert,datum_verk,datum_sach,datum_grund,"
                                    strSQL &= "strasse_1,strasse_2,strasse_3,strasse_4,strasse_5,"
                                    strSQL &= "hausnr_1,hausnr_2,hausnr_3,hausnr_4,hausnr_5, liegid, aufgelassen,homepage,name_bezirk,name_gemeinde,name_kg,nummer_kg,gfz,eznr,gstnr,gstfl,liegwidmung, "
                                    strSQL &= "kontaktliegenschaft,KBEZ,KBEZ2,buchwert,bodenwert,datum_buchwert,datum_bodenwert, AdressID) "

                                    strSQL &= "VALUES (@lfnr,@mappennr,@sapnr,@sapwirnr,@xkor,@ykor,@dorislink,@eigver,@objtyp,@wirkorp,@strasse,@hausnr,"
                                    strSQL &= "@datwieder,@plz,@ort,@anmerkung,@verbemerk,@besonderes,@swert,"
                                    strSQL &= "@gwert,@vwert,@datverk,@datsach,@datgrund,@strasse_1,@strasse_2,"
                                    strSQL &= "@strasse_3,@strasse_4,@strasse_5,@hausnr_1,@hausnr_2,@hausnr_3,@hausnr_4,@hausnr_5, @liegid,@aufgelassen,@homepage,@name_bezirk,@name_gemeinde,@name_kg,@nummer_kg,@gfz,"
                                    strSQL &= "@eznr,@gstnr,@gstfl,@liegwidmung,@kontaktLiegenschaft,@KBEZ,@KBEZ2,@buchwert,@bodenwert,@datum_buchwert,@datum_bodenwert, @adressid)"

                                End If

                                ' With a duplicate key nothing is executed, and the transaction is
                                ' disposed without being committed.
                                If blnSaveOkay Then

                                    cmd.CommandText = strSQL
                                    AddQueryParameters(ds, cmd)
                                    cmd.Transaction = tr
                                    ' Only this one statement runs inside the transaction. It is
                                    ' committed before the event handling and object updates that
                                    ' follow, so those steps are not part of the transaction.
                                    cmd.ExecuteNonQuery()

                                    tr.Commit()

                                    lbUeberschrift.Text = "Liegenschaftsbearbeitung - " & txtWirEinheit.Text.ToString & " (" & txtLIEGID.Text.ToString & ")"


                                    ' A non-empty date is cut up by position and must be in
                                    ' dd.MM.yyyy form: characters 6 to 9 give the year, 3 to 4 the
                                    ' month and 0 to 1 the day. CInt(txtLIEGID.Text) requires a
                                    ' numeric key; otherwise the catch below handles the
                                    ' exception. An empty date aborts any pending WiederDat event
                                    ' for this property.
                                    If txtDatWiedervorlage.Text <> String.Empty Then
                                        Dim wieddate As String = txtDatWiedervorlage.Text
                                        Dim parTermin As New PM.Parameters.Termin(String.Empty, "Datum der Wiedervorlage für den Abschluss der Tätigkeiten", "Liegenschaftsmanagement", "WiederDat", CInt(txtLIEGID.Text), txtLIEGID.Text, FMCommon.ToX14DateNulled(New Date(CInt(wieddate.Substring(6, 4)), CInt(wieddate.Substring(3, 2)), CInt(wieddate.Substring(0, 2)))))
                                        FMTerminLayer.HandleTerminEvent(ds, parTermin, LROOESecurityProvider.CurrentUser.ID)
                                    Else
                                        PMClient.AbortEvent(ds, "Liegenschaftsmanagement", "WiederDat", txtLIEGID.Text)
                                    End If

                                    ' After the commit, if the owner is AUFGELASSEN and some
                                    ' object of this property still has another owner, the user is
                                    ' asked whether to update all objects. The update runs on
                                    ' m_DataSource, outside the committed transaction.
                                    If cmbEigVerhaeltnisse.Text = "AUFGELASSEN" Then
                                        Dim strSQL2 As String = "select eigentuemer from t_objekt where liegid='" & Replace(m_LiegId, "'", "''") & "' and eigentuemer <> 'AUFGELASSEN'"
                                        If m_DataSource.RunQuery(strSQL2).Rows.Count > 0 Then
                                            If MsgBox("Wollen Sie die Objekte auf AUFGELASSEN setzen?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                                Dim strSQL3 As String = "update t_objekt set eigentuemer='AUFGELASSEN' where liegid='" & Replace(m_LiegId, "'", "''") & "'"
                                                m_DataSource.ExcecuteNonQuery(strSQL3)
                                            End If
                                        End If
                                    End If

                                    tr.Dispose()
                                    ds.CloseConnection()

                                    ' The success message is shown only for a new property; edits
                                    ' return without one.
                                    If m_LiegMode = ModeEnum.Add Then MsgBox("Liegenschaft wurde erfolgreich angelegt.", MsgBoxStyle.Information, "Liegenschaft anlegen...")

                                    bReturn = True
                                Else

                                    tr.Dispose()
                                    ds.CloseConnection()

                                    MsgBox("LiegID bereits vorhanden.", MsgBoxStyle.Information)
                                End If


                            Catch ex As Exception
                                TORTERIO.LogHandler.ShowError(GetType(LiegBearbeitung), "Ein Fehler ist beim Speichern der Daten aufgetreten! Transaktion wird rückgängig gemacht.", ex)
                                ' A committed transaction has no connection any more and is not rolled back.
                                If tr.Connection IsNot Nothing Then tr.Rollback()
                                ' The transaction is disposed and the connection closed on this
                                ' error path as well as on both normal paths above.
                                tr.Dispose()
                                ds.CloseConnection()
                            End Try
                        End If

                    End If
                End If
            End If
        Else
            ' Failed validation is the only case that shows a message and returns False without
            ' touching the database.
            MsgBox("Im Formular wurden noch Eingabefehler oder Fehlende Eingaben gefunden!", MsgBoxStyle.Critical, "Eingabeprüfung...")
            bReturn = False
        End If

        Return bReturn

    End Function

    ''' <summary>
    ''' Fills lstDocs with one item per category word, grouped by category. Each item shows how many
    ''' documents are assigned to this property. Repeated calls refresh the counts of existing items
    ''' instead of adding duplicates.
    ''' </summary>
    Private Sub OpenDocData()
        Dim strSQL As String

        Try

            If m_DataSource IsNot Nothing Then
                m_DataSource.OpenConnection()

                strSQL = "SELECT T_DOC_CAT.CategoryId,T_DOC_CAT.Category,T_DOC_WORDTOCAT.Word,T_DOC_WORDTOCAT.WID" & ControlChars.NewLine
                ' Only categories with an ID below 100 are listed, sorted by the stored sort order
                ' of the categories and then of the words.
                strSQL &= "From T_DOC_CAT INNER Join T_DOC_WORDTOCAT On T_DOC_CAT.CategoryID=T_DOC_WORDTOCAT.CategoryID WHERE T_DOC_CAT.CategoryId < 100" & ControlChars.NewLine
                strSQL &= "order by t_doc_cat.sortierung,t_doc_wordtocat.sortierung" & ControlChars.NewLine

                Dim dt As DataTable = m_DataSource.RunQuery(strSQL)
                Dim dr As DataRow
                For Each dr In dt.Rows
                    ' Groups are keyed "grp_<CategoryId>" and created once, the first time a
                    ' category appears.
                    If lstDocs.Groups("grp_" & dr.Item("CategoryId")) Is Nothing Then
                        lstDocs.Groups.Add("grp_" & dr.Item("CategoryId"), dr.Item("Category")).Tag = dr.Item("CategoryId")
                    End If

                    ' The count covers documents of this category and word assigned to the
                    ' property identified by m_LiegId.
                    Dim DocCount As Integer = TORTERIO.BLL.FMDocuments.GetDocumentCount(m_DataSource, m_LiegId, CInt(dr("CategoryId")), CInt(dr.Item("WID")), DocumentAssignType.Liegenschaft, m_LiegId, True)

                    Dim liItem As ListViewItem
                    ' Items are keyed "<CategoryId>-<Word>"; for example, category 3 with the word
                    ' Plan gives "3-Plan". An existing item only gets its count column refreshed.
                    If lstDocs.Items.ContainsKey(dr.Item("Categoryid") & "-" & dr.Item("Word")) Then
                        liItem = lstDocs.Items.Item(dr.Item("Categoryid") & "-" & dr.Item("Word"))
                        liItem.SubItems(1).Text = DocCount.ToString

                    Else
                        liItem = lstDocs.Items.Add(dr.Item("Categoryid") & "-" & dr.Item("Word"), dr.Item("Word"), "")
                        liItem.SubItems.Add(DocCount.ToString)
                        liItem.Group = lstDocs.Groups("grp_" & dr.Item("CategoryID"))
                        liItem.Tag = dr.Item("WID")
                    End If


                Next

                '################################# innerer ixDOC Bereich################################################
                'Sonderfall für innere Dokumente

                Try
                    ' ixDOC refers to the property by the numeric ID column together with
                    ' RKV='LIEG', not by LIEGID. If no row is found, ExecuteScalar returns Nothing
                    ' and CInt turns it into 0.
                    Dim xCmd As System.Data.Common.DbCommand = m_DataSource.Connection.CreateCommand
                    xCmd.CommandText = "SELECT ID FROM T_LIEGENSCHAFT WHERE LIEGID = '" & Replace(m_LiegId, "'", "''") & "'"
                    Dim iRkvId As Integer = CInt(xCmd.ExecuteScalar)
                    xCmd.Dispose()
                    Dim xCmd2 As System.Data.Common.DbCommand = m_DataSource.Connection.CreateCommand

                    Dim xdt As DataTable
                    ' The grouped count yields one row when this property has any ixDOC entries
                    ' and none otherwise, so a property without entries gets no ixFMS item.
                    xdt = m_DataSource.RunQuery("SELECT Count(RKVID) AS CNTRKV FROM ixDOC GROUP BY RKVID,RKV HAVING RKV='LIEG' AND RKVID='" & iRkvId & "'")
                    If xdt.Rows.Count > 0 Then
                        Dim xdr As DataRow
                        xdr = xdt.Rows.Item(0)
                        ' The ixFMS item gets its own group the first time; later calls only
                        ' update its count.
                        If lstDocs.Items.ContainsKey("ixfms") = False Then

                            Dim x As ListViewItem = lstDocs.Items.Add("ixfms", "Sonstige (ixFMS)", "")
                            x.SubItems.Add(xdr.Item(0))
                            x.Group = lstDocs.Groups.Add("grpixfms", "Sonstige (ixFMS)")
                            x.Tag = iRkvId
                        Else

                            lstDocs.Items("ixfms").SubItems(1).Text = CStr(xdr.Item(0))
                        End If
                    End If
                Catch ex As Exception
                    ' Any error in this block is replaced by a generic message, which the outer
                    ' Catch shows; the original exception text is not passed on.
                    Throw New Exception("Fehler beim laden der inneren ixFMS Dokument Daten!")
                End Try
                '######################################inneres ixDoc Ende##########################################
                m_DataSource.CloseConnection()
                ' When hiding is on, every item whose count text is "0" is removed, and so is
                ' every group in which all items are zero. Items and groups are collected first
                ' and removed afterwards, because the collections cannot change while they are
                ' being enumerated. A removed item's key no longer exists, so the next call adds
                ' it again.
                If cb_dok_ausblenden.Checked Then
                    Dim leeregruppen As New List(Of ListViewGroup)
                    Dim leereItems As New List(Of ListViewItem)
                    For Each lV_group As ListViewGroup In lstDocs.Groups
                        Dim leeregruppenItems As New List(Of ListViewItem)
                        For Each lV_Item As ListViewItem In lV_group.Items
                            If lV_Item.SubItems(1).Text = "0" Then
                                leereItems.Add(lV_Item)
                                leeregruppenItems.Add(lV_Item)
                            End If
                        Next

                        ' A group with no items also passes this test (0 <= 0) and is removed.
                        If lV_group.Items.Count <= leeregruppenItems.Count Then
                            leeregruppen.Add(lV_group)
                        End If
                    Next

                    For Each lV_Item As ListViewItem In leereItems
                        lstDocs.Items.Remove(lV_Item)
                    Next
                    For Each lv_group As ListViewGroup In leeregruppen
                        lstDocs.Groups.Remove(lv_group)
                    Next
                End If
            End If
        Catch ex As Exception
            ' The connection is closed before the message box is shown, so a failed load does not
            ' leave it open.
            If m_DataSource IsNot Nothing Then
                m_DataSource.CloseConnection()
            End If
            MsgBox("Fehler beim Laden der Dokumentdaten!" & ControlChars.NewLine & ex.Message, MsgBoxStyle.Critical, "Fehler...")
        End Try
    End Sub

End Class
