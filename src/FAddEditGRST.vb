' A dialog for creating or editing a parcel record made up of its number, EZ, address, note, a
' Grundbuch choice, a location picked in ucLDBSelect, and one or more numbered sections shown as
' tab pages. The caller builds it with a data source, may call Edit and SetStaat before showing
' it, and Load then builds the section tabs and the Grundbuch list and applies the stored
' location. The m_New flag is shared by all the steps: it decides whether sections are read from
' FMLDB, whether a duplicate check runs, and whether saving inserts or updates.
Imports TORTERIO.XMLStructure
Imports TORTERIO.BLL

Public Class FAddEditGRST
    Private m_ds As TORTERIODataSource
    ''' <summary>
    ''' Set True by the constructor and cleared only by Edit with tNew False or after a successful
    ''' save.
    ''' </summary>
    Private m_New As Boolean
    ''' <summary>
    ''' Parcel key given to the constructor or Edit. Edit mode uses it to load, update and delete
    ''' sections instead of the text boxes.
    ''' </summary>
    Private m_KGNR As String
    Private m_GSTNR As String
    Private m_EZNR As String

    ''' <summary>
    ''' Location values stored by SetStaat and pushed into ucLDBSelect on Load. A value of 0 or an
    ''' empty string means the selector's own value is kept.
    ''' </summary>
    Private m_Staat As Integer = 0
    Private m_Bundesland As Integer = 0
    Private m_Bezirk As String = ""
    Private m_Gemeinde As String = ""
    Private m_Katastralgemeinde As String = ""

    Public Sub New(ByVal ds As TORTERIODataSource, ByVal KG As String)
        MyBase.New()

        InitializeComponent()
        ucLDBSelect.DataSource = ds
        ucLDBSelect.ShowSTAAT = True
        m_ds = ds
        m_New = True
        m_KGNR = KG

    End Sub
    ''' <summary>
    ''' Load runs when the form is first shown, so values set earlier by Edit and SetStaat are
    ''' already in place here.
    ''' </summary>
    Private Sub FAddEditGRST_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        FillBenAbschn()
        ' Skipped when Edit has already filled the list, because calling FillGB again would
        ' replace the DataSource and drop the Grundbuch that Edit selected.
        If m_New AndAlso cmbGrundbuch.DataSource Is Nothing Then FillGB()
        ucLDBSelect.SelectedKGNR = m_KGNR
        If Not m_Staat = 0 Then ucLDBSelect.SelectedSTAATNR = m_Staat
        If Not m_Bundesland = 0 Then ucLDBSelect.SelectedBDLNR = m_Bundesland
        If Not m_Bezirk = String.Empty Then ucLDBSelect.SelectedBEZNR = m_Bezirk
        If Not m_Gemeinde = String.Empty Then ucLDBSelect.SelectedGEMNR = m_Gemeinde
        ' A Katastralgemeinde from SetStaat overrides the KG from the constructor. It is also used
        ' as the GBNR value of the Grundbuch list.
        If Not m_Katastralgemeinde = String.Empty Then
            ucLDBSelect.SelectedKGNR = m_Katastralgemeinde
            cmbGrundbuch.SelectedValue = m_Katastralgemeinde
        End If

    End Sub
    ''' <summary>
    ''' With tNew True the form stays in new mode and only preselects the Grundbuch whose GBNR
    ''' equals kgnr. Otherwise it switches to edit mode, fills the fields and locks the key fields
    ''' and the location selector, because updates are keyed on the stored values.
    ''' </summary>
    Public Sub Edit(ByVal kgnr As String, ByVal gstnr As String, ByVal eznr As String, ByVal adresse As String, ByVal anmerkung As String, ByVal tNew As Boolean, ByVal GBNR As String)
        m_KGNR = kgnr
        m_GSTNR = gstnr
        m_EZNR = eznr

        If tNew Then
            FillGB()
            If kgnr IsNot Nothing Then
                cmbGrundbuch.SelectedValue = kgnr
            End If
        Else
            m_New = False
            txtGSTNR.Text = m_GSTNR
            txtEZ.Text = m_EZNR
            txtADR.Text = adresse
            txtAnmerkung.Text = anmerkung
            ucLDBSelect.Enabled = False
            txtEZ.ReadOnly = True
            txtGSTNR.ReadOnly = True
            FillGB()
            cmbGrundbuch.SelectedValue = GBNR
        End If

    End Sub
    ''' <summary>
    ''' Only non-zero and non-empty arguments overwrite the stored values, so repeated calls add to
    ''' each other. The values take effect only if the call comes before Load.
    ''' </summary>
    Public Sub SetStaat(ByVal Staat As Integer, ByVal Bundesland As Integer, ByVal Bezirk As String, ByVal Gemeinde As String, ByVal Katastralgemeinde As String)
        Try
            If Not Staat = 0 Then m_Staat = Staat
            If Not Bundesland = 0 Then m_Bundesland = Bundesland
            If Not Bezirk = String.Empty Then m_Bezirk = Bezirk
            If Not Gemeinde = String.Empty Then m_Gemeinde = Gemeinde
            If Not Katastralgemeinde = String.Empty Then m_Katastralgemeinde = Katastralgemeinde
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FAddEditGRST), "Fehler " + ex.Message, ex)
        End Try
    End Sub

    Private Sub FillGB()

        cmbGrundbuch.DataSource = FMLDB.SelectGBList(m_ds)
        ' Calculated display column. For example, GBBEZ "X" and GBNR "12" give "X (12)", while the
        ' selected value stays the bare GBNR.
        CType(cmbGrundbuch.DataSource, DataTable).Columns.Add("GBBEZ_NR", GetType(String), "GBBEZ + ' (' + GBNR + ')'")
        cmbGrundbuch.DisplayMember = "GBBEZ_NR"
        cmbGrundbuch.ValueMember = "GBNR"

    End Sub
    Private Sub FillBenAbschn()
        ' A new parcel starts with the single section "00001". An existing parcel gets one tab for
        ' each stored section row.
        If m_New Then
            Me.AddBenAbschn("00001", Nothing)
        Else
            Dim tab As DataTable
            tab = FMLDB.SelectGRSTBenAbschn(m_ds, m_KGNR, m_GSTNR, m_EZNR)
            For Each row As DataRow In tab.Rows
                Me.AddBenAbschn(row("ABSCHNNR"), row)
            Next
        End If
    End Sub
    Private Sub AddBenAbschn(ByVal abschNr As String, ByVal abschnRow As DataRow)

        ' The page key is "tp_" plus the number, and the Tag holds the bare number that saving and
        ' deleting use as the section key.
        Me.tabBenAbschn.TabPages.Add("tp_" + abschNr, "Abschnitt " + abschNr)
        Dim tp As TabPage = Me.tabBenAbschn.TabPages("tp_" + abschNr)
        tp.Tag = abschNr
        ' The section control is the only child of the page, because SaveGRST reads it back
        ' through Controls(0).
        Dim ctrl As New ucGSTBenAbschn(Me.m_ds, abschNr)
        tp.Controls.Add(ctrl)
        ctrl.Dock = DockStyle.Fill

        If abschnRow IsNot Nothing Then
            ctrl.LDBFlaeche = abschnRow("FLAECHE").ToString
            ctrl.LDBBenArtNr = abschnRow("BENUETZARTNR").ToString
            ctrl.LDBNuNR = abschnRow("NUNR").ToString
            ctrl.LDBVermessung = abschnRow("VERMESSUNG").ToString
            ctrl.LDBG = abschnRow("G")
            ' A Tag set on the control marks the section as already stored, so SaveGRST updates it
            ' instead of inserting it.
            ctrl.Tag = abschnRow
        End If
    End Sub

    Private Sub cmdAddBenAbschn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddBenAbschn.Click
        Dim tNr As String
        ' The next number comes from the last tab's Tag plus one, padded to five digits. For
        ' example, "00003" becomes 4, then "000004", then "00004".
        tNr = Strings.Right("00000" & (Val(Me.tabBenAbschn.TabPages(Me.tabBenAbschn.TabPages.Count - 1).Tag) + 1), 5)
        Me.AddBenAbschn(tNr, Nothing)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            ' ValidateChildren runs the Validating handlers below. The duplicate check against the
            ' database follows only for new parcels.
            If Me.ValidateChildren Then
                If m_New Then
                    'Prüfung für Neuanlage
                    errProvider.SetError(txtGSTNR, "")
                    If FMLDB.ExistsGST(m_ds, ucLDBSelect.SelectedKGNR, txtGSTNR.Text, txtEZ.Text) Then
                        errProvider.SetError(txtGSTNR, "Grundstück ist bereits vorhanden.")
                        Exit Sub
                    End If
                End If
                SaveGRST()
                m_New = False
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FAddEditGRST), "Fehler beim Speichern der Daten." + ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private Sub SaveGRST()
        'Prüfung der Pflichtfelder erfolgt über ValidateChildren

        If Me.m_New Then
            Try
                m_ds.BeginTransaction()

                TORTERIO.BLL.FMLDB.InsertGST(m_ds, Me.ucLDBSelect.SelectedKGNR, Me.txtGSTNR.Text, Me.txtEZ.Text, Me.txtADR.Text, Me.txtAnmerkung.Text)
                FMLDB.InsertEZ(m_ds, Me.cmbGrundbuch.SelectedValue, txtEZ.Text, "")
                For Each tp As TabPage In Me.tabBenAbschn.TabPages
                    Dim ctrl As ucGSTBenAbschn = tp.Controls(0)
                    FMLDB.InsertGSTBenAbschn(m_ds, Me.ucLDBSelect.SelectedKGNR, Me.txtGSTNR.Text, Me.txtEZ.Text, tp.Tag, ctrl.LDBNuNR, ctrl.LDBBenArtNr, ctrl.LDBFlaeche, ctrl.LDBG, ctrl.LDBVermessung, cmbGrundbuch.SelectedValue)
                Next
                m_ds.CommitTransaction()
                MsgBox("Grundstück wurde erfolgreich angelegt.", MsgBoxStyle.Information)
            Catch ex As Exception
                m_ds.RollbackTransaction()
                Throw
            End Try
        Else
            ' Edit mode runs without a transaction and keys on the stored m_KGNR, m_GSTNR and
            ' m_EZNR.
            FMLDB.UpdateGST(m_ds, m_KGNR, m_GSTNR, m_EZNR, Me.txtADR.Text, Me.txtAnmerkung.Text, Me.cmbGrundbuch.SelectedValue)
            For Each tp As TabPage In Me.tabBenAbschn.TabPages
                Dim ctrl As ucGSTBenAbschn = tp.Controls(0)
                If ctrl.Tag Is Nothing Then
                    FMLDB.InsertGSTBenAbschn(m_ds, Me.m_KGNR, Me.m_GSTNR, Me.m_EZNR, tp.Tag, ctrl.LDBNuNR, ctrl.LDBBenArtNr, ctrl.LDBFlaeche, ctrl.LDBG, ctrl.LDBVermessung, cmbGrundbuch.SelectedValue)
                Else
                    FMLDB.UpdateGSTBenAbschn(m_ds, Me.m_KGNR, Me.m_GSTNR, Me.m_EZNR, tp.Tag, ctrl.LDBNuNR, ctrl.LDBBenArtNr, ctrl.LDBFlaeche, ctrl.LDBG, ctrl.LDBVermessung)
                End If
            Next
            MsgBox("Grundstück wurde erfolgreich geändert.", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub mnuDeleteBenAbschn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteBenAbschn.Click
        'Abschnitt löschen
        Dim tp As TabPage
        ' At least one section tab must remain.
        If Me.tabBenAbschn.TabPages.Count > 1 Then
            If MsgBox("Wollen Sie den Abschnitt wirklich löschen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Abschnitt löschen...") = MsgBoxResult.Yes Then
                ' The row is deleted from the database at once, independent of whether the dialog
                ' is later confirmed or cancelled.
                FMLDB.DeleteGSTBenAbschn(m_ds, m_KGNR, m_GSTNR, m_EZNR, Me.tabBenAbschn.SelectedTab.Tag)
                tp = Me.tabBenAbschn.SelectedTab
                Me.tabBenAbschn.TabPages.Remove(tp)
                tp = Nothing
                MsgBox("Abschnitt wurde erfolgreich gelöscht.", MsgBoxStyle.Information, "Abschnitt löschen...")

            End If

        Else
            MsgBox("Der Abschnitt kann leider nicht gelöscht werden, da mindestens ein Abschnitt vorhanden sein muß", MsgBoxStyle.Information, "Abschnitt löschen...")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Setting Cancel keeps the focus in the box and makes ValidateChildren return False, which
    ''' blocks saving.
    ''' </summary>
    Private Sub txtGSTNR_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtGSTNR.Validating

        errProvider.SetError(txtGSTNR, String.Empty)
        If txtGSTNR.Text = String.Empty Then
            errProvider.SetError(txtGSTNR, "Grundstücksnummer muß ausgefüllt werden.")
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Same rule as for the parcel number: an empty EZ blocks saving.
    ''' </summary>
    Private Sub txtEZ_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtEZ.Validating

        errProvider.SetError(txtEZ, String.Empty)
        If txtEZ.Text = String.Empty Then
            errProvider.SetError(txtEZ, "Einlagezahl muß ausgefüllt werden.")
            e.Cancel = True
        End If

    End Sub

End Class
