' Sets up a form for editing land-register reference data. The constructor gives the shared data
' source to both location selector controls. The Load handler then fills the KG, GB and GRST grids
' and the lookup lists. The KG and GRST queries are filtered by whatever each selector currently
' shows, so the selectors need their data source before Load runs. cmdAdd inserts a Bundesland and
' reloads the lists that show it.
Imports TORTERIO.BLL
Imports TORTERIO.XMLStructure
Imports System.Windows.Forms

Partial Public Class FEditLDB

#Region "Member"
    ''' <summary>
    ''' Staat setzen
    ''' </summary>
    Dim m_tStaat As String = "0"
    ''' <summary>
    ''' Bundesland setzen
    ''' </summary>
    Dim m_tBdl As String = "0"
    ''' <summary>
    ''' Bezirk setzen
    ''' </summary>
    Dim m_tBezirk As String = "0"
    ''' <summary>
    ''' Gemeinde setzen
    ''' </summary>
    Dim m_tGem As String = "0"
#End Region

    Public Sub New(ByVal ds As TORTERIODataSource)
        InitializeComponent()

        m_ds = ds

        ' With automatic columns off, these grids show only the columns defined in the designer,
        ' whatever the returned tables contain.
        dgKG.AutoGenerateColumns = False
        dgGB.AutoGenerateColumns = False
        dgGRST.AutoGenerateColumns = False

        dgGRSTBen.AutoGenerateColumns = False
        ' FillKGList and FillGSTList read these selectors' combo values, so the data source must
        ' be set before the form loads.
        UcSelectLDB1.DataSource = m_ds

        ucSelectLDB_GS.DataSource = m_ds


        UcSelectLDB1.ShowSTAAT = True

        ucSelectLDB_GS.ShowSTAAT = True

    End Sub

    Private Sub FEditLDB_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        FillKGList()

        FillGBList()

        LoadCombokgnr()

        FillGSTList()
        Call LoadStaaten()

        Call LoadDGBundesland()

        LoadBezirk()

        LoadGemDaten()


    End Sub

    Private Sub FillKGList()

        ' If a combo has no selection, CStr turns Nothing into an empty string, and that is passed
        ' as the filter.
        m_dtKG = FMLDB.SelectKGList(m_ds, CStr(UcSelectLDB1.cmbBDL.SelectedValue), CStr(UcSelectLDB1.cmbBEZ.SelectedValue), CStr(UcSelectLDB1.cmbGEM.SelectedValue))

        dgKG.DataSource = m_dtKG
        cmdSaveKG.Enabled = False
    End Sub

    Private Sub FillGBList()

        m_dtGB = FMLDB.SelectGBList(m_ds)

        dgGB.DataSource = m_dtGB
        cmdSaveGB.Enabled = False
    End Sub


    Private Sub FillGSTList()

        m_dtGST = FMLDB.SelectGRSTList(m_ds, CStr(ucSelectLDB_GS.cmbBDL.SelectedValue), CStr(ucSelectLDB_GS.cmbBEZ.SelectedValue), CStr(ucSelectLDB_GS.cmbGEM.SelectedValue), ucSelectLDB_GS.SelectedKGNR)

        dgGRST.DataSource = m_dtGST

    End Sub

    Private Sub LoadCombokgnr()
        Try
            Dim sSQL As String = "select * from LDB_TBLKG order by kgnr "
            Dim dtZW As DataTable = m_ds.RunQuery(sSQL)
            ' Value and display members are set before DataSource, so the binding uses kgnr as
            ' soon as the table is attached.
            cmbKgnr.ValueMember = "kgnr"
            cmbKgnr.DisplayMember = "kgnr"
            cmbKgnr.DataSource = dtZW

        Catch ex As Exception
            ' On failure the error is shown and cmbKgnr stays unbound.
            TORTERIO.LogHandler.ShowError(GetType(FEditLDB), "Fehler " & ex.Message, ex)

        End Try

    End Sub

    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Try
            If tbBundesland.Text.ToString() <> String.Empty AndAlso tbBundeslandNr.Text.ToString() <> String.Empty Then
                ' A state code that cannot convert to Integer throws, and the catch below
                ' reports it to the user.
                If FMLDB.InsertBundesland(m_ds, CInt(cmbStaatsKz.SelectedValue), tbBundesland.Text.ToString(), tbBundeslandNr.Text.ToString()) Then
                    ' If the insert returns False, no message appears and nothing is reloaded.
                    MsgBox("Speichern erfolgreich.", MsgBoxStyle.Information)
                    LoadDGBundesland()
                    LoadBezirk()
                End If
            Else
                ' Both the name and the number are required; the state combo is not checked here.
                MsgBox("Textbox muss ausgefüllt sein", MsgBoxStyle.Information)
            End If

        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FEditLDB), "Fehler beim Hinzufügen eines Bundeslandes", ex)
        End Try

    End Sub


End Class
