' Lets the user add a new KG record or edit an existing one, depending on the NeuBearbeiten mode
' given to the constructor together with the data source and location numbers. In edit mode, Load
' presets the location selector, fills the text boxes from SelectKGDatenByKGnr and locks the key
' fields. Save reads the selector's values and calls InsertKG or UpdateKG according to the same
' mode.
Imports TORTERIO.XMLStructure
Imports TORTERIO.BLL

Public Class FAddEditKG
    Private m_ds As TORTERIODataSource
    Dim m_status As NeuBearbeiten
    Private m_BundeslandNr As String = ""
    Private m_BezirkNr As String = ""
    Private m_GemeindeNr As String = ""
    Private m_KGNr As String = ""

    Public Sub New(ds As TORTERIODataSource,
                   Status As NeuBearbeiten,
                   BundeslandNr As String,
                   BezirkNr As String,
                   GemNr As String,
                   KGNr As String)
        InitializeComponent()
        m_ds = ds
        m_status = Status
        m_BundeslandNr = BundeslandNr
        m_BezirkNr = BezirkNr
        m_GemeindeNr = GemNr
        m_KGNr = KGNr
        ' The selector control is given the same data source in the constructor, so it already has
        ' it by the time Load sets its combo texts.
        UcSelectLDB1.DataSource = m_ds
    End Sub

    Private Sub FAddEditKG_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If m_status = NeuBearbeiten.Bearbeiten Then

                UcSelectLDB1.cmbBDL.Text = m_BundeslandNr
                UcSelectLDB1.cmbBEZ.Text = m_BezirkNr
                UcSelectLDB1.cmbGEM.Text = m_GemeindeNr

                ' Only the first returned row is used; if no row matches, the text boxes stay
                ' empty but the fields below are still locked.
                Dim otable As DataTable = TORTERIO.BLL.FMLDB.SelectKGDatenByKGnr(m_ds, m_KGNr)

                If otable.Rows.Count > 0 Then
                    tbKgnr.Text = otable.Rows(0)("kgnr").ToString
                    tbKGbez.Text = otable.Rows(0)("kgbez").ToString
                    tbKGAnmerkung.Text = otable.Rows(0)("anmerkung").ToString

                End If
                'Gemeinde kann nicht verändert werden, falls sich die Gemeinde geändert haben feht das Speichern
                tbKgnr.ReadOnly = True
                ' The location stays fixed in edit mode because UpdateKG is passed only the
                ' number, designation and remark.
                UcSelectLDB1.cmbBDL.Enabled = False
                UcSelectLDB1.cmbBEZ.Enabled = False
                UcSelectLDB1.cmbGEM.Enabled = False
            Else
                'Einfügen 

            End If

        Catch ex As Exception
            ' The error is logged and shown, and the form stays open with whatever was filled so
            ' far.
            TORTERIO.LogHandler.LogError(GetType(FAddEditKG), "Fehler beim Laden", ex)
            MsgBox("Fehler beim Laden der KG-Daten.", MsgBoxStyle.Exclamation)
        End Try

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try

            ' The check is only against the empty string, so a value made of spaces passes.
            If tbKGbez.Text.ToString <> String.Empty AndAlso tbKgnr.Text.ToString <> String.Empty Then

                Dim BNr As String = UcSelectLDB1.cmbBDL.SelectedValue
                Dim BztNR As String = UcSelectLDB1.cmbBEZ.SelectedValue
                Dim GemNr As String = UcSelectLDB1.cmbGEM.SelectedValue
                If m_status = NeuBearbeiten.Neu Then
                    'Neu eingefügt
                    If TORTERIO.BLL.FMLDB.InsertKG(m_ds, BNr, BztNR, GemNr, tbKgnr.Text.ToString, tbKGbez.Text.ToString, tbKGAnmerkung.Text.ToString) Then
                        ' The boxes are cleared only on a successful insert, so the next record
                        ' can be entered; on failure the input is kept.
                        tbKGAnmerkung.Text = ""
                        tbKGbez.Text = ""
                        tbKgnr.Text = ""

                    End If
                ElseIf m_status = NeuBearbeiten.Bearbeiten Then
                    'Aktualisieren
                    If TORTERIO.BLL.FMLDB.UpdateKG(m_ds, tbKgnr.Text.ToString, tbKGbez.Text.ToString, tbKGAnmerkung.Text.ToString) Then
                    End If
                Else
                    'Fehler noch was anderes
                End If

            Else
                MsgBox("Textboxen müssen ausgefüllt werden.", MsgBoxStyle.Information)
            End If

        Catch ex As Exception
            ' Save errors are only logged, with no message to the user.
            TORTERIO.LogHandler.LogError(GetType(FAddEditKG), "Fehler beim Speichern", ex)
        End Try
    End Sub
End Class
