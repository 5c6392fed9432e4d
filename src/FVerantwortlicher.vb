' Edits the responsible persons per category for one property (m_LiegID) and one of its objects,
' shown in the grid dgStammdaten and stored under the key property ID, "-" and object ID. Load
' fills the object and category lists, builds the grid columns, loads the rows and then applies
' the security policy. Choosing another object reloads the rows and the two activation checkboxes.
' Grid clicks assign persons, delete a row, or create automatic virtual persons for the property
' or for the object level. Every write goes through SpeichernVirtuellePersonen, which stores the
' row, matches T_FMS_PERSON_VIRTUELLE against the semicolon-split PNR lists, and then rebuilds the
' display text of the virtual persons. m_DialogResult records whether anything was written, and
' the close button hands it back to the caller.
Imports System.Windows.Forms
Imports TORTERIO
Imports TORTERIO.BLL
Imports TORTERIO.BLL.FMPerson
Imports TORTERIO.PlugInLib

Public Class FVerantwortlicher

    ''' <summary>
    ''' Every query and update in the form runs through this data source.
    ''' </summary>
    Dim m_ds As TORTERIO.XMLStructure.TORTERIODataSource
    ''' <summary>
    ''' The property ID. Many methods join it to the selected object as m_LiegID &amp; "-" &amp;
    ''' object, and they take it back out of a key with Substring(0, 6). So keys are assumed to be
    ''' six characters, a dash, then three characters.
    ''' </summary>
    Dim m_LiegID As String
    Dim m_ObjID As String
    ''' <summary>
    ''' Filled in LoadLiegObjekte before the synthetic "000" row is appended, so it holds only the
    ''' real object IDs of the property.
    ''' </summary>
    Dim m_listOBJIDs As New List(Of String)
    ''' <summary>
    ''' The table bound to the grid. LoadDaten replaces it, and Speichern walks its RowState to find
    ''' edited rows.
    ''' </summary>
    Dim m_dt As DataTable
    Dim m_sec As LROOESecurityPolicy
    ''' <summary>
    ''' Starts as Cancel. A delete, an add or a successful save sets it to OK, so the caller sees OK
    ''' even if the user later closes with unsaved edits.
    ''' </summary>
    Dim m_DialogResult As DialogResult = DialogResult.Cancel
    ''' <summary>
    ''' Reset at the start of Speichern and set by the catch block of SpeichernVirtuellePersonen. A
    ''' failure in any row suppresses the success message and keeps the save button enabled.
    ''' </summary>
    Dim m_SaveFailed As Boolean = False

    Public Sub New(ByVal ds As TORTERIO.XMLStructure.TORTERIODataSource, ByVal LiegID As String, ByVal ObjID As String, ByVal secpolicy As LROOESecurityPolicy)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_ds = ds
        m_LiegID = LiegID
        m_ObjID = ObjID
        m_sec = secpolicy
        ' Columns are not generated from the data. LoadStruktur adds each one and binds it to a
        ' field name.
        dgStammdaten.AutoGenerateColumns() = False
    End Sub

    Private Sub fVerantwortlicher_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' LoadStruktur must run before LoadBerechtigung, because the permission step looks up
            ' colZuw, colDelete and the column list by name.
            LoadLiegObjekte()
            LoadKategorie()

            LoadStruktur()
            LoadDaten()
            LoadBerechtigung()

            ' The object list was just set to "000". If m_ObjID differs, the change of selection
            ' raises SelectedIndexChanged, which reloads the rows and the checkboxes for that
            ' object.
            cmbObjekt.SelectedValue = m_ObjID

            ' From this GroupLevel upward the category box accepts only listed entries, not free
            ' text. cmdAdd_Click uses cmbKategorie.Text as the category.
            If m_sec.GroupLevel >= 550 Then
                cmbKategorie.DropDownStyle = ComboBoxStyle.DropDownList
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FVerantwortlicher), "Fehler beim Laden " & ex.Message, ex)
        End Try


    End Sub

    Private Sub LoadLiegObjekte()
        Try
            lbLiegenschaft.Text = FMLiegenschaftsLayer.GetLiegDaten(m_ds, m_LiegID, True, True)

            Dim dt As DataTable
            dt = FMObjektLayer.GetAlleObjekteZuEinerLiegenschaft(m_ds, m_LiegID)
            m_listOBJIDs.Clear()
            For Each dr As DataRow In dt.Rows
                m_listOBJIDs.Add(dr("objid"))
            Next

            ' The synthetic row "000" stands for all objects. It is added after m_listOBJIDs was
            ' filled, and it becomes the default selection. LoadDaten then builds the key, for
            ' example "123456-000".
            Dim m_dr As DataRow = dt.NewRow
            m_dr("objID") = "000"
            m_dr("objektbezeichnung") = "Alle Objekte (000)"
            dt.Rows.Add(m_dr)

            cmbObjekt.DisplayMember = "objektbezeichnung"
            cmbObjekt.ValueMember = "objid"
            cmbObjekt.DataSource = dt
            cmbObjekt.SelectedValue = "000"
        Catch ex As Exception
            LogHandler.ShowError(GetType(FVerantwortlicher), "Fehler beim Laden der Objekte" & ex.Message, ex)
        End Try
    End Sub


    Private Sub LoadKategorie()
        Try
            Dim dt As DataTable = ObjektMgmt.DBLayer.GetAlleKategorien(m_ds)
            ' No DisplayMember is set, so only the Kategorie column matters for the value.
            ' cmdAdd_Click reads the category back through Text.
            cmbKategorie.ValueMember = "Kategorie"
            cmbKategorie.DataSource = (dt)

        Catch ex As Exception
            LogHandler.ShowError(GetType(FVerantwortlicher), "Fehler beim Laden der Kategorie " & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' setzt die Berechtigung im Form abhängig 
    ''' </summary>
    Private Sub LoadBerechtigung()
        Try
            ' Without write permission, the grid is read-only, adding is disabled, and the delete
            ' and assign columns are hidden. colDelete exists only when GroupLevel < 560, so it is
            ' checked before use. colZuw is always created in LoadStruktur.
            If Not m_sec.AllowWrite Then
                Me.dgStammdaten.ReadOnly = True
                Me.cmdAdd.Enabled = False
                If Me.dgStammdaten.Columns.Contains("colDelete") Then Me.dgStammdaten.Columns("colDelete").Visible = False
                Me.dgStammdaten.Columns("colZuw").Visible = False
            Else
                ' Users with write permission and GroupLevel >= 560 lose the input panel and both
                ' checkboxes. Every grid column except colZuw is marked read-only, and at this
                ' level LoadStruktur did not create colVirLieg, colVirLiegObj or colDelete.
                If m_sec.GroupLevel >= 560 Then
                    TableLayoutPanel2.Enabled = False
                    chkLieg.Enabled = False
                    chkLiegObj.Enabled = False
                    Me.dgStammdaten.ReadOnly = True
                    For Each dgc As DataGridViewColumn In Me.dgStammdaten.Columns
                        If dgc.Name.ToLower = "colzuw" Then
                            dgc.ReadOnly = False
                        Else
                            dgc.ReadOnly = True
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FVerantwortlicher), "Fehler beim Laden der Berechtigung" & ex.Message, ex)
        End Try
    End Sub

    Private Sub LoadStruktur()
        Try
            ' The DataPropertyName arguments (kategorie, Beschreibung, ident, pnr, autoid) must
            ' match the column names returned by GetVerantwortlicheByRKVIDNew. The click handler
            ' reads colautoid and the bound row's pnr.
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(Me.dgStammdaten, "colKategorie", "Kategorie", "kategorie", 150, 50, DataGridViewAutoSizeColumnsMode.Fill, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(Me.dgStammdaten, "colBeschreibung", "Beschreibung", "Beschreibung", 150, 150, DataGridViewAutoSizeColumnsMode.Fill, False, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(Me.dgStammdaten, "colIdent", "Person", "ident", 50, 150, DataGridViewAutoSizeColumnsMode.None, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(Me.dgStammdaten, "colpnr", "pnr", "pnr", 50, 50, DataGridViewAutoSizeColumnsMode.None, True, False, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddImageColumnToDG(Me.dgStammdaten, "colZuw", My.Resources.search4peopleGIF, 30, Nothing)
            ' The virtual-person and delete columns exist only below GroupLevel 560. That is why
            ' CellFormatting and LoadBerechtigung test for them with Columns.Contains.
            If m_sec.GroupLevel < 560 Then
                TORTERIO.BLL.FMCommon.AddImageColumnToDG(Me.dgStammdaten, "colVirLieg", My.Resources.Verwaltung, 40, Nothing)
                TORTERIO.BLL.FMCommon.AddImageColumnToDG(Me.dgStammdaten, "colVirLiegObj", My.Resources.Verwaltung, 40, Nothing)
                TORTERIO.BLL.FMCommon.AddDeleteColumnToDG(Me.dgStammdaten)
                Me.dgStammdaten.Columns("colVirLieg").HeaderText = "Lieg"
                Me.dgStammdaten.Columns("colVirLiegObj").HeaderText = "Obj"
            End If


            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(Me.dgStammdaten, "colAutoID", "AutoID", "autoid", 10, 50, DataGridViewAutoSizeColumnsMode.None, True, False, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
        Catch ex As Exception
            LogHandler.ShowError(GetType(FVerantwortlicher), "Fehler beim Laden der Struktur " & ex.Message, ex)
        End Try
    End Sub


    Private Sub LoadDaten()
        Try
            ' The key combines the property and the selected object, for example "123456" and
            ' "001" give "123456-001". Any unsaved edits in the old m_dt are dropped when the new
            ' table is bound, so the save button is reset.
            m_dt = ObjektMgmt.DBLayer.GetVerantwortlicheByRKVIDNew(m_ds, m_LiegID & "-" & cmbObjekt.SelectedValue)
            dgStammdaten.DataSource = m_dt
            cmdSave.Enabled = False
        Catch ex As Exception
            LogHandler.ShowError(GetType(FVerantwortlicher), "Fehler beim Laden der Daten " & ex.Message, ex)
        End Try
    End Sub


    Private Sub LoadZuweisungen()
        Try
            Dim sql As String
            ' Reads the activation flags of the automatic virtual persons for this property with
            ' unterscheidung Elemente. This query has no obj_id filter, so the first matching row
            ' sets chkLieg, whatever its object. If nothing matches, chkLieg keeps its previous
            ' value.
            sql = "select * from T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE " & vbNewLine
            sql += "where   unterscheidung ='" & EnumUnterscheidungVirtuelle.Elemente.ToString & "'" & vbNewLine
            sql += "and lieg_id=@liegid" & vbNewLine

            Dim Dt As DataTable = m_ds.RunQuery(sql, m_ds.GetNewParameter("@liegid", m_LiegID))
            If Dt.Rows.Count > 0 Then
                chkLieg.Checked = Dt.Rows(0)("aktiv")
            End If

            sql = "select * from T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE " & vbNewLine
            sql += "where  unterscheidung ='" & EnumUnterscheidungVirtuelle.Elemente.ToString & "'" & vbNewLine
            sql += "and lieg_id=@liegid" & vbNewLine
            sql += "and obj_id=@objid" & vbNewLine
            ' This query adds the selected object. Unlike chkLieg, chkLiegObj is cleared when no
            ' record exists, so it never shows the state of an object selected earlier. The & ""
            ' turns a Nothing selection into an empty string.
            Dt = m_ds.RunQuery(sql, m_ds.GetNewParameter("@liegid", m_LiegID), m_ds.GetNewParameter("@objid", cmbObjekt.SelectedValue & ""))
            If Dt.Rows.Count > 0 Then
                chkLiegObj.Checked = Dt.Rows(0)("aktiv")
            Else
                chkLiegObj.Checked = False
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FVerantwortlicher), "Fehler beim Laden der Zuweisungen " & vbNewLine & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Bound to CellClick, so image columns respond to any click in the cell. Clicks on header rows
    ''' or row headers have a negative index and are ignored.
    ''' </summary>
    Private Sub dgStammdaten_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgStammdaten.CellClick
        Try

            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                If dgStammdaten.Columns(e.ColumnIndex).Name = "colZuw" Then
                    ' The current pnr value is passed to the person selector as its starting
                    ' selection.
                    Dim selected_pnr As String = CType(Me.dgStammdaten.Rows(e.RowIndex).DataBoundItem, System.Data.DataRowView).Item("pnr").ToString
                    Dim PersBLL As New TORTERIO.BLL.Persons.PersonSelector(selected_pnr, 10, m_ds, TORTERIO.BLL.Persons.PersonSelector.FormContent.PersonenUndAdressen, , TORTERIO.BLL.Persons.PersonSelector.ExternalActions.SuchvorgangSpeichernMöglich, Nothing)
                    If PersBLL.ShowSelector(Me) = Windows.Forms.DialogResult.OK Then
                        ' Writing the cells marks the bound row as Modified, which Speichern
                        ' needs. The pnr column may hold several numbers separated by ';', which
                        ' is how SpeichernVirtuellePersonen and spSplitString split it.
                        Me.dgStammdaten.Rows(e.RowIndex).Cells("colPNR").Value = PersBLL.PNRs
                        Me.dgStammdaten.Rows(e.RowIndex).Cells("colident").Value = PersBLL.Names
                        cmdSave.Enabled = True
                    End If
                ElseIf dgStammdaten.Columns(e.ColumnIndex).Name = "colDelete" Then
                    If MsgBox("Wollen Sie die Daten wirklich löschen", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' Removes the responsible row by its autoid, then the object-level
                        ' automatic virtual person of this category with its member assignments.
                        ' The assignments go first, because their subquery finds the RefPNR
                        ' through the automatic record. The object ID is taken from the key, for
                        ' example "123456-001".Substring(7, 3) gives "001".
                        Dim sql As String = "delete from t_objekt_verantwortliche where autoid=@autoid"
                        m_ds.ExcecuteNonQuery(sql, m_ds.GetNewParameter("@autoid", dgStammdaten.Rows(e.RowIndex).Cells("colautoid").Value))
                        Dim drview As DataRowView = CType(Me.dgStammdaten.Rows(e.RowIndex).DataBoundItem, System.Data.DataRowView)
                        sql = " Delete from T_FMS_PERSON_VIRTUELLE where RefPNR in (select RefPNR from T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE where Kategorie=@kat and unterscheidung='Elemente' and lieg_id=@liegid and  obj_id=@objid)"
                        m_ds.ExcecuteNonQuery(sql, m_ds.GetNewParameter("@kat", drview("Kategorie")), m_ds.GetNewParameter("@liegid", m_LiegID), m_ds.GetNewParameter("@objid", drview("rkvid").ToString.Substring(7, 3)))
                        ' This condition matches the member delete above. It removes only the
                        ' record of this object for this category.
                        sql = "Delete from T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE where Kategorie=@kat and unterscheidung='Elemente' and (lieg_id=@liegid and obj_id=@objid)"
                        m_ds.ExcecuteNonQuery(sql, m_ds.GetNewParameter("@kat", drview("Kategorie")), m_ds.GetNewParameter("@liegid", m_LiegID), m_ds.GetNewParameter("@objid", drview("rkvid").ToString.Substring(7, 3)))
                        sql = ""
                        ' The deleted row is still in m_dt. It is passed on so that the
                        ' assignments of the remaining property-level virtual person and the
                        ' display texts are matched again before the grid is reloaded.
                        SpeichernVirtuellePersonen(drview.Row)
                        UpdatePersonIdent(drview("kategorie"), m_LiegID)
                        LoadDaten()
                        m_DialogResult = DialogResult.OK
                    End If
                ElseIf dgStammdaten.Columns(e.ColumnIndex).Name = "colVirLieg" Then
                    Dim drview As DataRowView = CType(Me.dgStammdaten.Rows(e.RowIndex).DataBoundItem, System.Data.DataRowView)
                    ' Runs only while the row's Lieg flag is not yet positive and writing is
                    ' allowed. It makes sure the category-level person exists, creates the
                    ' property-level person, sets the flag and saves the row so its members are
                    ' assigned. The grid reloads in every case.
                    If Not drview("Lieg") > 0 AndAlso m_sec.AllowWrite Then
                        CheckKategorieExist(drview)
                        VirLieg(drview)
                        drview("lieg") = 1
                        SpeichernVirtuellePersonen(drview.Row)
                    End If
                    LoadDaten()
                ElseIf dgStammdaten.Columns(e.ColumnIndex).Name = "colVirLiegObj" Then
                    Dim drview As DataRowView = CType(Me.dgStammdaten.Rows(e.RowIndex).DataBoundItem, System.Data.DataRowView)
                    ' Same sequence for the object level, using the object selected in cmbObjekt.
                    ' The LiegObj flag decides whether anything is created.
                    If Not drview("LiegObj") > 0 AndAlso m_sec.AllowWrite Then
                        CheckKategorieExist(drview)

                        VirLiegObj(drview)
                        drview("LiegObj") = 1
                        SpeichernVirtuellePersonen(drview.Row)
                    End If
                    LoadDaten()
                End If
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FVerantwortlicher), "Fehler" & ex.Message, ex)
        End Try
    End Sub

    Private Sub CheckKategorieExist(dr As DataRowView)
        ' Makes sure one automatic virtual person exists per category with unterscheidung
        ' Kategorie. It has no property or object. When missing, a new PNR is drawn, a person
        ' named "Kategorie(<category>)" is inserted, and the record is stored as active with the
        ' current user and time.
        Dim sql As String = "select * from T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE  where unterscheidung='" & EnumUnterscheidungVirtuelle.Kategorie.ToString & "' and kategorie=@kat"
        Dim Dt As DataTable = m_ds.RunQuery(sql, m_ds.GetNewParameter("@kat", dr("kategorie")))
        If Dt.Rows.Count = 0 Then
            Dim refpnr As String = GetNextPNR(m_ds, True, 11500)
            InsertPerson(m_ds, refpnr, "Kategorie(" & dr("kategorie") & ")", "Objektverantwortlicher", 1, True, 11500)
            Dim IM As New InsertUpateManager(m_ds, "T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE ")
            IM.AddDataParameter("kategorie", dr("kategorie"))
            IM.AddDataParameter("unterscheidung", EnumUnterscheidungVirtuelle.Kategorie.ToString)
            IM.AddDataParameter("aktiv", 1)
            IM.AddDataParameter("refpnr", refpnr)
            IM.AddDataParameter("cruid", PlugInManager.Instance.SecurityProvider.CurrentUser.ID)
            IM.AddDataParameter("crdat", Now)
            IM.PerformInsert()
        End If
    End Sub

    Private Sub VirLieg(dr As DataRowView)
        ' Looks for the property-level record: category, this property and a null OBJ_ID. Only
        ' when none exists are a new person and record created, so repeated clicks add nothing.
        ' The person's dort is set to the bare property ID.
        Dim sql As String = "select * from T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE  where unterscheidung='" & EnumUnterscheidungVirtuelle.Elemente.ToString & "' and kategorie=@kat and lieg_id=@liegid" & " and OBJ_ID is null"
        Dim Dt As DataTable = m_ds.RunQuery(sql, m_ds.GetNewParameter("@kat", dr("kategorie")), m_ds.GetNewParameter("@liegid", m_LiegID))
        If Dt.Rows.Count = 0 Then
            Dim refpnr As String = GetNextPNR(m_ds, True, 11500)
            InsertPerson(m_ds, refpnr, dr("kategorie"), "Objektverantwortlicher", 1, True, 11500)
            SetDortFMSPerson(m_ds, refpnr, m_LiegID)
            Dim IM As New InsertUpateManager(m_ds, "T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE ")
            IM.AddDataParameter("kategorie", dr("kategorie"))
            IM.AddDataParameter("unterscheidung", EnumUnterscheidungVirtuelle.Elemente.ToString)
            IM.AddDataParameter("lieg_id", m_LiegID)
            IM.AddDataParameter("aktiv", 1)
            IM.AddDataParameter("refpnr", refpnr)
            IM.AddDataParameter("cruid", PlugInManager.Instance.SecurityProvider.CurrentUser.ID)
            IM.AddDataParameter("crdat", Now)
            IM.PerformInsert()
        End If
    End Sub

    Private Sub VirLiegObj(dr As DataRowView)
        ' The object-level counterpart of VirLieg. It matches on obj_id, and it sets the new
        ' person's dort to the full key, for example "123456-001".
        Dim sql As String = "select * from T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE  where unterscheidung='" & EnumUnterscheidungVirtuelle.Elemente.ToString & "' and kategorie=@kat and lieg_id=@liegid and obj_id=@objid"
        Dim Dt As DataTable = m_ds.RunQuery(sql, m_ds.GetNewParameter("@kat", dr("kategorie")), m_ds.GetNewParameter("@liegid", m_LiegID), m_ds.GetNewParameter("@objid", cmbObjekt.SelectedValue & ""))
        If Dt.Rows.Count = 0 Then
            Dim refpnr As String = GetNextPNR(m_ds, True, 11500)
            InsertPerson(m_ds, refpnr, dr("kategorie"), "Objektverantwortlicher", 1, True, 11500)
            SetDortFMSPerson(m_ds, refpnr, m_LiegID & "-" & cmbObjekt.SelectedValue)
            Dim IM As New InsertUpateManager(m_ds, "T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE ")
            IM.AddDataParameter("kategorie", dr("kategorie"))
            IM.AddDataParameter("unterscheidung", EnumUnterscheidungVirtuelle.Elemente.ToString)
            IM.AddDataParameter("lieg_id", m_LiegID)
            IM.AddDataParameter("obj_id", cmbObjekt.SelectedValue)
            IM.AddDataParameter("aktiv", 1)
            IM.AddDataParameter("refpnr", refpnr)
            IM.AddDataParameter("cruid", PlugInManager.Instance.SecurityProvider.CurrentUser.ID)
            IM.AddDataParameter("crdat", Now)
            IM.PerformInsert()
        End If
    End Sub

    Private Sub DeleteKategorie(ByVal dr As DataRowView, ByVal IsObjLieg As Boolean)
        ' Removes automatic virtual persons of one category and property, first their member rows
        ' and then the records. IsObjLieg picks all object-level records (OBJ_ID not null) or the
        ' single property-level one (OBJ_ID null). The property is the first six characters of
        ' RKVID. Reversing the two deletes would leave the member rows, because the subquery would
        ' find no RefPNR.
        Dim sql As String = "delete from t_fms_person_virtuelle where refpnr in (" & vbNewLine
        sql += "select refpnr from T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE " & _
        "where Kategorie = @kat"
        sql += " and LIEG_ID = @liegid"
        If IsObjLieg Then
            sql += " and OBJ_ID is not null"
        Else
            sql += " and OBJ_ID is null"
        End If
        sql += ")"
        m_ds.ExcecuteNonQuery(sql, m_ds.GetNewParameter("@kat", dr("Kategorie")), m_ds.GetNewParameter("@liegid", dr("RKVID").ToString.Substring(0, 6)))
        Dim sql2 As String = "Delete from T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE " & _
                   "where Kategorie = @kat"
        sql2 += " and LIEG_ID = @liegid"
        If IsObjLieg Then
            sql2 += " and OBJ_ID is not null"
        Else
            sql2 += " and OBJ_ID is null"
        End If
        m_ds.ExcecuteNonQuery(sql2, m_ds.GetNewParameter("@kat", dr("Kategorie")), m_ds.GetNewParameter("@liegid", dr("RKVID").ToString.Substring(0, 6)))
    End Sub

    Private Sub dgStammdaten_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgStammdaten.CellValueChanged
        ' Any cell edit, including the values written by the person selector, counts as unsaved.
        ' cmdClose_Click and cmdAdd_Click check this state through cmdSave.Enabled.
        cmdSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Also fires when the selection is changed in code, as in the Load handler. Switching objects
    ''' drops unsaved edits without asking, because LoadDaten rebinds the grid.
    ''' </summary>
    Private Sub cmbObjekt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbObjekt.SelectedIndexChanged
        LoadDaten()
        LoadZuweisungen()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' An enabled save button means unsaved edits, so closing then needs confirmation. Either
        ' way the form returns m_DialogResult, not a fixed value.
        If cmdSave.Enabled Then
            If MsgBox("Daten wurden noch nicht gespeichert." & vbNewLine & "Wollen Sie wirklich das Fenster schließen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.DialogResult = m_DialogResult
                Me.Close()
            End If
        Else
            Me.DialogResult = m_DialogResult
            Me.Close()
        End If

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Speichern()
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            ' The offer to save comes first, because LoadDaten below replaces m_dt and would drop
            ' pending edits.
            If cmdSave.Enabled Then
                If MsgBox("Änderungen wurden noch nicht gespeichert." & vbNewLine & "Wollen Sie die Daten speichern?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Speichern()
                End If
            End If
            If cmbKategorie.Text <> String.Empty AndAlso tbModul.Text <> String.Empty Then
                ' The new category and module are stored under the current key, for example
                ' "123456-001" or "123456-000" for all objects.
                If ObjektMgmt.DBLayer.InsertKategorieModul(m_ds, m_LiegID & "-" & cmbObjekt.SelectedValue, cmbKategorie.Text, tbModul.Text.ToString) Then
                    MsgBox("Einfügen erfolgreich", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)

                End If

                ' LoadKategorie rebinds the combo, which resets its text, so the typed category is
                ' kept and restored. m_DialogResult becomes OK whether or not the insert reported
                ' success.
                Dim txtKategorie As String = cmbKategorie.Text
                LoadDaten()
                LoadKategorie()
                cmbKategorie.Text = txtKategorie
                m_DialogResult = DialogResult.OK
            Else
                MsgBox("Kategorie und Modul müssen eingegeben bzw. ausgewählt werden", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            LogHandler.ShowError(GetType(FVerantwortlicher), "Fehler beim Hinzufügen eines Verantwortlichen " & ex.Message, ex)
        End Try
    End Sub

    Private Sub Speichern()
        Try
            m_SaveFailed = False
            ' Only rows in state Modified are written. A failing row sets m_SaveFailed inside
            ' SpeichernVirtuellePersonen, but the loop goes on with the next rows.
            For Each dr As DataRow In m_dt.Rows
                If dr.RowState = DataRowState.Modified Then
                    SpeichernVirtuellePersonen(dr)
                End If
            Next
            If m_SaveFailed Then Exit Sub
            MsgBox("Speichern erfolgreich", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            cmdSave.Enabled = False
            m_DialogResult = DialogResult.OK
        Catch ex As Exception
            LogHandler.ShowError(GetType(FVerantwortlicher), "Fehler beim Speichern " & ex.Message, ex)
        End Try
    End Sub


    Private Sub UpdateVirtuAutomPnrZuweisungenFromObjektVerantwortliche(ByVal ds As TORTERIO.XMLStructure.TORTERIODataSource, ByVal kategorie As String, ByVal liegId As String, ByVal objId As String)
        Try
            Dim sql As String = ""
            ' Builds one T-SQL batch. The table variable @tabzuw collects the wanted (member PNR,
            ' RefPNR) pairs. The property-level virtual person gets the split PNR lists of all
            ' rows of the property, whatever the object; the object-level person gets only the
            ' list of this object's row.
            sql += "declare @tabzuw table (PNRSoll nvarchar(100), RefPNR nvarchar(100) )" & vbNewLine
            sql += "" & vbNewLine
            ' Zuweisungen, die bestehen sollen: Virtuelle Person = Objektverantwortliche
            sql += "insert into @tabzuw" & vbNewLine
            sql += "select distinct spl.PNR,aut.RefPNR from T_OBJEKT_VERANTWORTLICHE objv" & vbNewLine
            sql += "left join T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE aut on objv.Kategorie = aut.Kategorie and left(objv.RKVID,6)=Aut.LIEG_ID and aut.OBJ_ID is null" & vbNewLine
            sql += "cross apply dbo.spSplitString(PNR,';') as spl" & vbNewLine
            sql += "where left(objv.RKVID,6)=@liegid and not aut.RefPNR is null" & vbNewLine
            sql += "union all" & vbNewLine
            sql += "select distinct spl.PNR,aut.RefPNR from T_OBJEKT_VERANTWORTLICHE objv" & vbNewLine
            sql += "left join T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE aut on objv.Kategorie = aut.Kategorie and left(objv.RKVID,6)=Aut.LIEG_ID and aut.OBJ_ID=@objid" & vbNewLine
            sql += "cross apply dbo.spSplitString(PNR,';') as spl" & vbNewLine
            sql += "where objv.RKVID=@liegid + '-' + @objid and not aut.RefPNR is null" & vbNewLine
            sql += "" & vbNewLine
            sql += "" & vbNewLine
            ' anzulegende Zuweisungen
            sql += "select vzuw.ZuwPNR, xx.* " & vbNewLine
            sql += "from @tabzuw as xx" & vbNewLine
            sql += "left join T_FMS_PERSON_VIRTUELLE vzuw on vzuw.RefPNR = xx.RefPNR and vzuw.ZuwPNR=xx.PNRSoll" & vbNewLine
            sql += "where vzuw.ZuwPNR is null" & vbNewLine
            sql += "union" & vbNewLine
            ' zu löschende Zuweisungen
            sql += "select vzuw.ZuwPNR,null as pnr,vzuw.RefPNR from T_FMS_PERSON_VIRTUELLE vzuw " & vbNewLine
            sql += "left join @tabzuw xx on vzuw.RefPNR = xx.RefPNR and vzuw.ZuwPNR=xx.PNRSoll" & vbNewLine
            sql += "where xx.PNRSoll is null and not xx.RefPNR is null" & vbNewLine
            ' Columns of a UNION take their names from the first select, so the second part's null
            ' column is read as pnrsoll. A null zuwpnr means the pair is missing and is inserted;
            ' a null pnrsoll means the stored pair is deleted.
            Dim dt As DataTable = m_ds.RunQuery(sql, ds.GetNewParameter("@kat", kategorie), ds.GetNewParameter("@liegid", liegId), ds.GetNewParameter("@objid", objId))
            For Each dr As DataRow In dt.Rows
                If IsDBNull(dr("zuwpnr")) Then
                    TORTERIO.BLL.FMPersonVirtuelle.InsertVirtuellePerson(m_ds, dr("refpnr"), dr("pnrsoll"), PlugInManager.Instance.SecurityProvider.CurrentUser.ID)
                End If
                If IsDBNull(dr("pnrsoll")) Then
                    Dim sql2 As String = "delete from t_fms_person_virtuelle where zuwpnr=@zuwpnr and refpnr =@refpnr"
                    m_ds.ExcecuteNonQuery(sql2, m_ds.GetNewParameter("@zuwpnr", dr("zuwpnr")), m_ds.GetNewParameter("@refpnr", dr("refpnr")))
                End If
            Next
        Catch ex As Exception
            LogHandler.ShowError(GetType(FVerantwortlicher), "Fehler beim Update der Personen " & vbNewLine & ex.Message, ex)
        End Try
    End Sub

    Private Sub SpeichernVirtuellePersonen(ByVal dr As DataRow)
        Try
            ' The row is written first, so the queries below read the PNR list that was just
            ' saved.
            GarlaRen.ObjektMgmt.DBLayer.UpdateVerantwortliche(m_ds, dr)
            ' The key is split by position, for example "123456-001" gives LiegID "123456" and
            ' ObjID "001". A key shorter than ten characters raises an exception, which the catch
            ' block turns into m_SaveFailed.
            Dim LiegID As String = dr("rkvid").ToString.Substring(0, 6)
            Dim ObjID As String = dr("rkvid").ToString.Substring(7, 3)

            Dim sql As String = ""

            ' The wanted pairs come from the same two-part query as in
            ' UpdateVirtuAutomPnrZuweisungenFromObjektVerantwortliche. It joins on category but
            ' does not filter by @kat, so pairs of every category of the property are in it.
            sql += "select distinct spl.PNR,aut.RefPNR from T_OBJEKT_VERANTWORTLICHE objv" & vbNewLine
            sql += "left join T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE aut on objv.Kategorie = aut.Kategorie and left(objv.RKVID,6)=Aut.LIEG_ID and aut.OBJ_ID is null" & vbNewLine
            sql += "cross apply dbo.spSplitString(PNR,';') as spl" & vbNewLine
            sql += "where left(objv.RKVID,6)=@liegid and not aut.RefPNR is null" & vbNewLine
            sql += "union all" & vbNewLine
            sql += "select distinct spl.PNR,aut.RefPNR from T_OBJEKT_VERANTWORTLICHE objv" & vbNewLine
            sql += "left join T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE aut on objv.Kategorie = aut.Kategorie and left(objv.RKVID,6)=Aut.LIEG_ID and aut.OBJ_ID=@objid" & vbNewLine
            sql += "cross apply dbo.spSplitString(PNR,';') as spl" & vbNewLine
            sql += "where objv.RKVID=@liegid + '-' + @objid and not aut.RefPNR is null" & vbNewLine

            Dim dtObjVerantw As DataTable = m_ds.RunQuery(sql, m_ds.GetNewParameter("@kat", dr("kategorie")), m_ds.GetNewParameter("@liegid", LiegID), m_ds.GetNewParameter("@objid", ObjID))
            Dim ListType1 As New List(Of String)
            For Each drVirtuellePerson As DataRow In dtObjVerantw.Rows
                ' Empty parts, for example from a trailing ';' in a PNR list, are skipped. Each
                ' wanted pair is kept as "refpnr;pnr", for example "900001;4711".
                If drVirtuellePerson("pnr").ToString <> String.Empty Then
                    ListType1.Add(drVirtuellePerson("refpnr") & ";" & drVirtuellePerson("pnr"))
                End If
            Next
            sql = ""
            ' The existing pairs are limited to this category's property-level and object-level
            ' records. So the deletes below touch only this category, while inserts can cover
            ' others.
            sql += "select * from T_FMS_PERSON_VIRTUELLE where RefPNR in" & vbNewLine
            sql += "	(select RefPNR from T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE where Kategorie =@kat and ((LIEG_ID = @liegid and OBJ_ID is NULL) OR (LIEG_ID = @liegid and OBJ_ID = @objid))  )" & vbNewLine
            Dim dt As DataTable = m_ds.RunQuery(sql, m_ds.GetNewParameter("@kat", dr("kategorie")), m_ds.GetNewParameter("@liegid", LiegID), m_ds.GetNewParameter("@objid", ObjID))
            Dim ListType2 As New List(Of String)
            For Each drVirtuellePerson As DataRow In dt.Rows
                ListType2.Add(drVirtuellePerson("refpnr") & ";" & drVirtuellePerson("zuwpnr"))
            Next
            For Each item As String In ListType1.ToArray
                Dim arrItem As String() = item.ToString.Split(";")
                If Not ListType2.Contains(item) Then
                    ' ListType1 can hold the same pair twice, because UNION ALL keeps duplicates.
                    ' The database is checked again right before each insert, so a second
                    ' occurrence does not add a duplicate member.
                    Dim sql2 As String = "select * from t_fms_person_virtuelle where refpnr=@refpnr and zuwPNR=@zuwpnr"
                    Dim exists As DataTable = m_ds.RunQuery(sql2, m_ds.GetNewParameter("@refpnr", arrItem(0)), m_ds.GetNewParameter("@zuwpnr", arrItem(1)))
                    If exists.Rows.Count = 0 Then
                        TORTERIO.BLL.FMPersonVirtuelle.InsertVirtuellePerson(m_ds, arrItem(0), arrItem(1), PlugInManager.Instance.SecurityProvider.CurrentUser.ID)
                    End If
                End If
            Next

            ' Stored pairs that no longer appear in any wanted list are removed.
            For Each item As String In ListType2.ToArray
                If Not ListType1.Contains(item) Then
                    Dim arrItem As String() = item.ToString.Split(";")
                    Dim sqldelete As String = "delete from T_FMS_PERSON_VIRTUELLE where refpnr=@refpnr and zuwpnr=@zuwpnr"
                    m_ds.ExcecuteNonQuery(sqldelete, m_ds.GetNewParameter("@refpnr", arrItem(0)), m_ds.GetNewParameter("@zuwpnr", arrItem(1)))
                End If
            Next

            UpdatePersonIdent(dr("kategorie").ToString, m_LiegID)
        Catch ex As Exception
            m_SaveFailed = True
            LogHandler.ShowError(GetType(FVerantwortlicher), "Fehler beim Speichern der Virtuellen " & vbNewLine & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the ident text of every automatic virtual person of this category and property,
    ''' both property and object level. Only the first six characters of RKVID are used, so both
    ''' callers pass m_LiegID.
    ''' </summary>
    Private Sub UpdatePersonIdent(ByVal Kategorie As String, ByVal RKVID As String)
        Try

            Dim sql As String = "select vir.*,lieg.Wirtschaftskoerper,obj.BEZ from T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE vir" & vbNewLine
            sql += "left join T_LIEGENSCHAFT lieg on lieg.LIEGID = vir.LIEG_ID" & vbNewLine
            sql += "Left Join T_OBJEKT obj on obj.LIEGID = vir.LIEG_ID And obj.OBJID = vir.OBJ_ID" & vbNewLine
            sql += "where kategorie=@kat and lieg_id =@liegid"
            Dim dt As DataTable = m_ds.RunQuery(sql, m_ds.GetNewParameter("@kat", Kategorie), m_ds.GetNewParameter("@liegid", RKVID.ToString.Substring(0, 6)))
            For Each dr As DataRow In dt.Rows
                Dim sql2 As String = "select vir.*,pers.IDENT from T_FMS_PERSON_VIRTUELLE vir" & vbNewLine
                sql2 += "Left Join T_FMS_Person pers on pers.PNR = vir.ZuwPNR" & vbNewLine
                sql2 += "where RefPNR =@refpnr" + vbNewLine
                sql2 += "order by pers.ident"
                Dim dt2 As DataTable = m_ds.RunQuery(sql2, m_ds.GetNewParameter("@refpnr", dr("refpnr").ToString))
                Dim liste As New List(Of String)
                Dim PersonZuw As String = ""
                ' Member names come sorted by ident and are added once each. For example, members
                ' A, B and A give "A,B" after the trailing comma is trimmed.
                For Each dr2 As DataRow In dt2.Rows
                    If Not liste.Contains(dr2("ident").ToString) Then
                        PersonZuw += dr2("ident").ToString.Trim & ","
                        liste.Add(dr2("ident").ToString)
                    End If
                Next
                ' Produces "<Wirtschaftskoerper> - Objektverantwortlicher Kategorie(K) - A,B".
                ' Object-level records, which have a non-null obj_id, get " - <BEZ>" after the
                ' property name.
                Dim ident As String = dr("wirtschaftskoerper").ToString & If(IsDBNull(dr("obj_id")), "", " - " & dr("bez").ToString) & " - Objektverantwortlicher Kategorie(" & Kategorie & ") - " & PersonZuw.ToString.TrimEnd(",")
                Dim sqlUpd As String = "update t_fms_person set ident=@ident where pnr=@pnr"
                m_ds.ExcecuteNonQuery(sqlUpd, m_ds.GetNewParameter("@ident", ident), m_ds.GetNewParameter("@pnr", dr("refpnr").ToString))
            Next
        Catch ex As Exception
            LogHandler.ShowError(GetType(FVerantwortlicher), "Fehler beim Update der Personen " & vbNewLine & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True as soon as any person of type 11500 has this dort and this category as vnam.
    ''' The &amp; "" turns a Nothing argument into an empty string.
    ''' </summary>
    Private Function FMSPersonExistsVirtuelleAutomAnlage(ByVal ds As TORTERIO.XMLStructure.TORTERIODataSource, ByVal rkvid As String, ByVal Kategorie As String) As Boolean
        Dim tSQL As String = "select * from t_fms_person" & vbNewLine
        tSQL &= "where dort = @rkvid" & vbNewLine
        tSQL &= "and vnam=@kat" & vbNewLine
        tSQL &= "and perstype=" & 11500

        If ds.RunQuery(tSQL, ds.GetNewParameter("@rkvid", rkvid & ""), ds.GetNewParameter("@kat", Kategorie & "")).Rows.Count = 0 Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Writes a RefPNR, with any ';' removed, into the automatic record that matches
    ''' unterscheidung, category, property and object. An empty property or object ID is matched as
    ''' DBNull, which selects the property-level or category-level records.
    ''' </summary>
    Private Function SetRefPNRVirtuelleAutomAnlage(ByVal ds As TORTERIO.XMLStructure.TORTERIODataSource, ByVal tNextPNR As String, ByVal Kategorie As String, ByVal LIEGID As String, ByVal OBJID As String, ByVal Unterscheidung As String)
        Try

            Dim IM As New TORTERIO.BLL.InsertUpateManager(ds, "T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE")

            IM.AddDataParameter("refpnr", tNextPNR.ToString.Replace(";", ""))
            IM.AddWhereParameter("unterscheidung", Unterscheidung)
            IM.AddWhereParameter("Kategorie", Kategorie)
            If LIEGID <> String.Empty Then
                IM.AddWhereParameter("lieg_id", LIEGID)
            Else
                IM.AddWhereParameter("lieg_id", DBNull.Value)
            End If
            If OBJID <> String.Empty Then
                IM.AddWhereParameter("obj_id", OBJID)
            Else
                IM.AddWhereParameter("obj_id", DBNull.Value)
            End If
            IM.PerformUpdate()

        Catch ex As Exception
            LogHandler.ShowError(GetType(FVerantwortlicher), "Fehler beim Setzen der RefPNR der Virtuellen Person(autom. Anlage) " & vbNewLine & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Sets the dort field of a person. VirLieg passes the property ID and VirLiegObj the full key,
    ''' and FMSPersonExistsVirtuelleAutomAnlage later looks up by that value.
    ''' </summary>
    Private Function SetDortFMSPerson(ByVal ds As TORTERIO.XMLStructure.TORTERIODataSource, ByVal tNextPNR As String, RKVID As String)
        Try
            Dim sql As String = "update t_fms_person set dort=@dort where pnr=@pnr"
            m_ds.ExcecuteNonQuery(sql, m_ds.GetNewParameter("@dort", RKVID & ""), m_ds.GetNewParameter("@pnr", tNextPNR & ""))
        Catch ex As Exception
            LogHandler.ShowError(GetType(FVerantwortlicher), "Fehler beim Setzen vom Dort in der T_FMS_PERSON " & vbNewLine & ex.Message, ex)
        End Try
    End Function


    Private Sub dgStammdaten_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgStammdaten.CellFormatting
        If dgStammdaten?.Rows.Count > 0 Then
            ' The grid row index is used directly as an index into the bound table's Rows. A
            ' positive Lieg or LiegObj value shows green, anything else red. The Contains checks
            ' skip users at GroupLevel >= 560, for whom these columns are not created.
            Dim drFrist As DataRow = DirectCast(dgStammdaten.DataSource, DataTable).Rows(e.RowIndex)
            If dgStammdaten.Columns.Contains("colVirLieg") Then
                If drFrist("Lieg") > 0 Then
                    dgStammdaten.Rows(e.RowIndex).Cells("colVirLieg").Style.BackColor = Color.Green
                Else
                    dgStammdaten.Rows(e.RowIndex).Cells("colVirLieg").Style.BackColor = Color.Red
                End If
            End If
            If dgStammdaten.Columns.Contains("colVirLiegObj") Then
                If drFrist("LiegObj") > 0 Then
                    dgStammdaten.Rows(e.RowIndex).Cells("colVirLiegObj").Style.BackColor = Color.Green
                Else
                    dgStammdaten.Rows(e.RowIndex).Cells("colVirLiegObj").Style.BackColor = Color.Red
                End If
            End If
        End If

    End Sub

End Class
