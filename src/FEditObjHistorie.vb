' Dialog for adding or editing one object history entry. The constructor loads the LiegId list,
' which fills the dependent object and project lists through cmbLiegId_SelectedIndexChanged, and
' then applies the passed-in values. On save, m_Id decides between insert and update through
' FMObjektHistorieLayer. The caller reads DialogResult to learn whether the save succeeded.
Imports TORTERIO.BLL
Imports TORTERIO.Oracle
Imports TORTERIO.Localization.Localization
Imports TORTERIO.Localization

Public Class FEditObjHistorie

#Region "Declarations"

    ''' <summary>
    ''' Passed to every FMObjektHistorieLayer call this dialog makes.
    ''' </summary>
    Private m_datasource As TORTERIO.XMLStructure.TORTERIODataSource

    ''' <summary>
    ''' -1 marks a new entry. Any other value is the key of the entry being edited and makes
    ''' bSave_Click call Update instead of Insert.
    ''' </summary>
    Private m_Id As Integer = -1

#End Region

    Public Sub New(ByVal liegId As String, ByVal objId As String, ByVal vom As String, ByVal bis As String, ByVal ereignis As String, ByVal prnr As String, ByVal datasource As TORTERIO.XMLStructure.TORTERIODataSource, Optional ByVal id As Integer = -1, Optional ByVal enableLigId As Boolean = True, Optional ByVal enableObjId As Boolean = True)
        MyBase.New()
        Me.InitializeComponent()
        m_datasource = datasource
        ' Must run before the selections below. Binding cmbLiegId and then setting its
        ' SelectedValue raises SelectedIndexChanged, which fills cmbObjID and cmbPrNr, so their
        ' SelectedValue assignments have items to match.
        LoadLiegIDs()

        'Set infos
        cmbLiegId.SelectedValue = liegId
        cmbObjID.SelectedValue = objId
        cmbPrNr.SelectedValue = prnr
        mtbVonJahr.Text = vom
        mtbBisJahr.Text = bis
        tbEreignis.Text = ereignis
        m_Id = id

        cmbLiegId.Enabled = enableLigId
        cmbObjID.Enabled = enableObjId

        If liegId Is String.Empty And cmbLiegId.Items.Count > 0 Then cmbLiegId.SelectedIndex = 0
        If objId Is String.Empty And cmbObjID.Items.Count > 0 Then cmbObjID.SelectedIndex = 0
        If prnr Is String.Empty And cmbPrNr.Items.Count > 0 Then cmbPrNr.SelectedIndex = 0

        If m_Id = -1 Then
            Me.Text = "Objekthistorie hinzufügen"
        Else
            ' When editing, the key fields stay locked even if the caller passed True for
            ' enableLigId or enableObjId.
            Me.cmbLiegId.Enabled = False
            Me.cmbObjID.Enabled = False
        End If

    End Sub

    Private Sub FEditObjHistorie_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Each LiegId change rebinds both dependent lists, so any earlier object or project choice is
    ''' replaced.
    ''' </summary>
    Private Sub cmbLiegId_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLiegId.SelectedIndexChanged
        Try
            ' On a failed load both lists are emptied and the error is shown.
            cmbObjID.DataSource = FMObjektHistorieLayer.SelectObjHistorieObjId(m_datasource, cmbLiegId.SelectedValue)

            cmbPrNr.DataSource = FMObjektHistorieLayer.SelectObjProjeNr(m_datasource, cmbLiegId.SelectedValue)
        Catch ex As Exception
            cmbObjID.DataSource = Nothing
            cmbPrNr.DataSource = Nothing
            MsgBox("Fehler beim Laden. " & ex.Message)
        End Try
    End Sub

    Private Sub bSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bSave.Click
        'Save data
        Try
            Dim liegId As String = cmbLiegId.SelectedValue
            Dim objektId As String = cmbObjID.SelectedValue
            Dim vom As String = mtbVonJahr.Text
            Dim bis As String = mtbBisJahr.Text
            Dim ereignis As String = tbEreignis.Text
            Dim prNr As String = cmbPrNr.SelectedValue
            If prNr = 0 Then prNr = String.Empty

            If m_Id = -1 Then
                FMObjektHistorieLayer.InsertObjHistorie(m_datasource, liegId, objektId, vom, bis, ereignis, prNr)
            Else
                FMObjektHistorieLayer.UpdateObjHistorie(m_datasource, liegId, objektId, vom, bis, ereignis, prNr, m_Id)
            End If

            'Query ok
            DialogResult = DialogResult.OK
            ' OK is set only after a successful insert or update. On an exception the dialog stays
            ' open with its input intact.
            Me.Close()
        Catch ex As Exception
            'Error accrured
            MsgBox("Fehler beim Speichern. " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Cancel tells the caller that nothing was saved.
    ''' </summary>
    Private Sub bCancle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bCancle.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub LoadLiegIDs()
        Try
            ' The distinct events become autocomplete suggestions for tbEreignis.
            Dim ereignis As DataTable = FMObjektHistorieLayer.SelectObjHistorieDistEreignis(m_datasource)
            cmbLiegId.DataSource = FMObjektHistorieLayer.SelectObjHistorieLiegId(m_datasource)

            If Not ereignis Is Nothing Then
                For Each row As DataRow In ereignis.Rows
                    tbEreignis.AutoCompleteCustomSource.Add(CStr(row.Item("EREIGNIS")))
                Next
            End If
        Catch ex As Exception
            ' Saving is blocked because the LiegId list may not be loaded.
            bSave.Enabled = False
            MsgBox("Fehler beim Laden. " & ex.Message)
        End Try
    End Sub

End Class
