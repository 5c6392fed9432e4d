' Builds the plug-in control that lists property records (LIGMan) and opens one in an editor when
' it is picked in the drawing. On load the controls are set up and plan groups are read first.
' CheckDataSource then binds the active project's data source, fills the grid and filters, and
' syncs with the current graphic selection. The header, web link image, permission-dependent menu
' and data provider registration follow, and the saved list layout is applied last. m_datasource,
' m_SecPolicy, m_PlanGroups and m_LiegBearbeitung are shared across these steps, and a change of
' active project runs CheckDataSource again.
Imports TORTERIO.BLL
Imports TORTERIO.RKVView.BLL.LROOE.DataAccess
Imports TORTERIO.RKVView.BLL.LROOE.Fesseln
Imports TORTERIO.Tools
Imports TORTERIO.XMLStructure
Imports TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects
Imports TORTERIOClientLROOE
Imports GarlaRen.Liegenschaftsmanagement
Imports PMRuntime.PMSecurity
Imports System.ComponentModel
Imports System.IO
Imports System.Xml.Serialization
Imports TORTERIO.TORTERIOCollections
Imports TORTERIO.LogHandler
Imports TORTERIO.PropertyService
Imports TORTERIO_Localization.My.Resources
Imports TORTERIO.PlugInLib
Imports TORTERIO.RKVView.BLL.LROOE.Views.FMWPF

Partial Public Class LIGMan
    Inherits TORTERIO.PlugInLib.AbstractPlugInUC
    Private m_EventsEnabled As Boolean = True
    Private m_ReportFormSize As New Size(0, 0)
    Private m_ListSelLiegIDs As New List(Of String)
    Private m_ReportWindows As New Dictionary(Of Guid, TORTERIO.BLL.LROOE.FReports)

    Public Sub New()
        InitializeComponent()
        ' Sicherheitseinstellungen laden
        m_SecPolicy = LROOESecurityProvider.GetInheritedSecPolicy(ProvidedName)
        hlp.InitializeHelpNamespaceFromType(GetType(LIGMan))
        ' m_PManager must be Shared, because the Shared PManager property returns it, so every new
        ' instance overwrites the value all instances see; OnLoad assigns it again.
        m_PManager = PlugInManager
        ' The grid is registered here so that the later DataGridViewServiceProvider.Fill call in
        ' FillLigList can fill dgLIG.
        TORTERIO.RKVView.CommonUIControls.Tools.DataGridViewServiceProvider.Register(dgLIG)
    End Sub

    Public Shared ReadOnly Property PManager() As TORTERIO.PlugInLib.PlugInManager
        Get
            Return m_PManager
        End Get
    End Property

    ''' <summary>
    ''' The order matters: panels must already be in panMain and plan groups loaded before
    ''' CheckDataSource can open an editor, and RegisterProvider needs the m_datasource that
    ''' CheckDataSource sets.
    ''' </summary>
    Public Sub LIGMan_OnLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        InitializeControlState()
        ' m_PlanGroups is handed to every LiegBearbeitung created in SelectedGraphElementsChanged,
        ' so it is read before the first selection sync.
        ReadPlanGroups()
        m_PManager = PlugInManager
        AddHandler ContainerForm.FormClosing, AddressOf ContainerFormClosing
        ' When another project becomes active, the data source is looked up again and the list is
        ' reloaded.
        AddHandler XMLProject.ActiveProjectChanged, AddressOf ActiveProjectChanged
        CheckDataSource()
        LoadHeader()
        LoadWebLinkImage()
        LoadBerechtigung()
        RegisterProvider()
        ' Restores the stored column layout of the "Uebersicht" view for the current user on
        ' dgLIG.
        Call FMWPFLayer.ApplyListenansicht(m_datasource, ProvidedName, "Uebersicht", PlugInManager.Instance.SecurityProvider.CurrentUser.ID,
                                            Me.dgLIG)
    End Sub

    ''' <summary>
    ''' The header's reserve button is reused as a "Grundstücksdaten" button that runs OnEditLDB,
    ''' and right-clicking the header shows cmnuConfig.
    ''' </summary>
    Private Sub LoadHeader()
        Dim m_ucHeader As New ucHeader
        With m_ucHeader
            panTop.Controls.Add(m_ucHeader)
            .Title = ProvidedName
            .ShowReports = False
            .ShowReserve = True
            .CMDReserve.Text = "Grundstücksdaten"
            .CMDReserve.Width = 110
            AddHandler .ReserveClicked, AddressOf OnEditLDB
            AddHandler .HelpClicked, AddressOf cmdHelp_Click
            .ContextMenuStrip = cmnuConfig
            .Dock = DockStyle.Fill
        End With
    End Sub

    ''' <summary>
    ''' With no active project this does nothing. If the project lacks the data source named in the
    ''' settings, only the no-data-source panel is shown and m_datasource keeps its earlier value.
    ''' </summary>
    Private Sub CheckDataSource()
        If XMLProject.ActiveProject IsNot Nothing Then
            If (XMLProject.ActiveProject.GetDataSource(My.Settings.DataSource)) IsNot Nothing Then
                tabMain.Enabled = True
                panNoDataSource.Visible = False
                dgLIG.Visible = True
                m_datasource = XMLProject.ActiveProject.GetDataSource(My.Settings.DataSource)
                ' The list and filter combos are filled before InitFilter presets the owner filter
                ' to "AUFGELASSEN" and turns filtering on.
                FillLigList()
                FillFilterCombos()
                InitFilter()
                ' Objects already selected in the open drawing are processed at once, so the
                ' matching editor can open without a new click.
                If (XMLDocument.XMLDoc.CurrentXMLDoc IsNot Nothing) AndAlso (XMLDocument.XMLDoc.CurrentXMLDoc.GraphDoc IsNot Nothing) Then
                    SelectedGraphElementsChanged(XMLDocument.XMLDoc.CurrentXMLDoc.GraphDoc.SelectedObjects)
                End If
            Else
                SelectActivePanel(panNoDataSource.Name)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An entry with the same name is overwritten rather than added again, so loading twice leaves
    ''' one provider registered under that name.
    ''' </summary>
    Private Sub RegisterProvider()
        m_DataProvider = New LIGDataProvider(m_datasource)
        If PlugInManager.ElementsDataProviders.ContainsKey(m_DataProvider.Name) Then
            PlugInManager.ElementsDataProviders(m_DataProvider.Name) = m_DataProvider
        Else
            PlugInManager.ElementsDataProviders.Add(m_DataProvider.Name, m_DataProvider)
        End If
    End Sub


    Private Sub InitializeControlState()
        SuspendLayout()
        ContainerFormMenu.Visible = False
        ' The container form gets a minimum size 10 pixels wider and 30 pixels taller than this
        ' control's own minimum.
        ContainerForm.MinimumSize = New Size(MinimumSize.Width + 10, MinimumSize.Height + 30)
        ContainerForm.Icon = System.Drawing.Icon.FromHandle(My.Resources.Liegenschaftsmanagement.GetHicon)
        dgLIG.AutoGenerateColumns = False
        DataGridViewTools.DoubleBuffered(dgLIG, True)
        dgLiegAnVerAusw.AutoGenerateColumns = False
        tabMain.Visible = False
        panLiegList.Visible = True
        panLiegAnVerAusw.Visible = False
        panNoDataSource.Visible = False
        ' All three panels are hosted in panMain, and SelectActivePanel switches between them by
        ' name.
        panMain.Controls.Add(panLiegList)
        panMain.Controls.Add(panLiegAnVerAusw)
        panMain.Controls.Add(panNoDataSource)

        ResumeLayout(True)
        ' After layout resumes, panMain is stretched to the right and bottom edges of this
        ' control.
        panMain.Width = Me.Width - panMain.Left
        panMain.Height = Me.Height - panMain.Top
        panLiegList.Dock = DockStyle.Fill
        panLiegAnVerAusw.Dock = DockStyle.Fill
    End Sub

    Private Sub InitFilter()
        chkFilEig.Checked = True
        cmbEig.Text = "AUFGELASSEN"
        chkFilter.Checked = True
    End Sub

    ''' <summary>
    ''' Looks first for Images\webLink\weblink.jpg under AppDataPath, then for the file named in the
    ''' WebLinkLogo property. If neither exists, colDorisLnk keeps its current image, and any error
    ''' while loading is swallowed.
    ''' </summary>
    Private Sub LoadWebLinkImage()
        Dim webLinkImageFilePath As String = Path.Combine("Images", "webLink")
        Try
            webLinkImageFilePath = Path.Combine(PlugInManager.AppDataPath, webLinkImageFilePath & "\weblink.jpg")

            If File.Exists(webLinkImageFilePath) Then

                Dim img As Image = Image.FromFile(webLinkImageFilePath)
                colDorisLnk.Image = img
            Else
                'Wenn im Par nix angegeben ist dann nix machen
                Dim str As String = TORTERIO.PropertyService.Get(Of String)("RKVView.Liegenschaftsmanagement.WebLinkLogo", "")

                If System.IO.File.Exists(str) Then
                    Dim img As Image = Image.FromFile(str)
                    colDorisLnk.Image = img
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Deserializes a PlanGroup array from the XML stored under DrawingGroupsSetting, falling back
    ''' to the defaultPlanGroups resource. If parsing fails, m_PlanGroups is left unchanged.
    ''' </summary>
    Private Sub ReadPlanGroups()
        Dim ser As XmlSerializer = New XmlSerializer(GetType(LiegtMgmt.PlanGroup()))
        Dim grpList As LiegtMgmt.PlanGroup()
        Try
            Dim sr As New StringReader(TORTERIO.PropertyService.Get(Of String)(DrawingGroupsSetting, My.Resources.defaultPlanGroups))
            grpList = CType(ser.Deserialize(sr), LiegtMgmt.PlanGroup())
            m_PlanGroups = New ArrayList
            m_PlanGroups.AddRange(grpList)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ContainerFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
    End Sub

    Private Sub ActiveProjectChanged(ByVal sender As System.Object, ByVal e As ActiveProjectChangedEventArgs)
        CheckDataSource()
    End Sub

    Private Sub LoadBerechtigung()
        Try
            ' Example: a GroupLevel of 100 enables document sorting, while 101 disables it.
            If m_SecPolicy.GroupLevel <= 100 Then
                cmnuDokumenteSortieren.Enabled = True
            Else
                cmnuDokumenteSortieren.Enabled = False
            End If
        Catch ex As Exception
            ShowError(GetType(LIGMan), "Fehler bei der Berechtigung(Liegenschaftsmanagement) " & ControlChars.NewLine & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Acts only on a single selected object whose RKVId has six digits or P plus five digits. For
    ''' example, "123456" and "P12345" match, but "P1234" does not.
    ''' </summary>
    Public Overrides Sub SelectedGraphElementsChanged(Elements As TORTERIO.TORTERIOCollections.TORTERIOHashArrayList)
        If Elements IsNot Nothing AndAlso Elements.Count = 1 Then
            Dim selObj As TORTERIOGBase = DirectCast(Elements(0), TORTERIOGBase)
            If selObj.RKVId <> String.Empty AndAlso (selObj.RKVId Like "######" OrElse selObj.RKVId Like "P#####") Then
                ' The view switches only from the list, from no panel, or from an editor without
                ' unsaved changes, so pending edits are never replaced.
                If m_LastActivePanel = "dglig" OrElse m_LastActivePanel = String.Empty OrElse (m_LastActivePanel = "liegbearbeitung" AndAlso Not m_LiegBearbeitung.Dirty) Then
                    Dim secpolicy As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicyProjectDependend(ProvidedName, selObj.RKVId)
                    ' A GroupLevel of 100 or lower bypasses the per-property read right.
                    If m_SecPolicy.GroupLevel <= 100 OrElse secpolicy.AllowRead Then
                        ' The previous editor is removed from panMain and disposed before a new
                        ' one is built.
                        If m_LastActivePanel = "liegbearbeitung" Then
                            panMain.Controls.Remove(m_LiegBearbeitung)
                            m_LiegBearbeitung.Dispose()
                        End If
                        Try
                            m_datasource.OpenConnection()
                            Dim dt As DataTable = m_datasource.RunQuery("SELECT ID FROM T_LIEGENSCHAFT WHERE LIEGID='" & selObj.RKVId & "'")
                            ' If no T_LIEGENSCHAFT row matches, no new editor is created and the
                            ' list is shown instead.
                            If dt.Rows.Count > 0 Then
                                m_LiegBearbeitung = New LiegBearbeitung(m_datasource, selObj.RKVId, CType(dt.Rows(0)(0), Integer), ModeEnum.Edit, m_PlanGroups)
                            End If
                            m_datasource.CloseConnection()
                            If dt.Rows.Count > 0 Then
                                SelectActivePanel("liegbearbeitung")
                            Else
                                SelectActivePanel("dglig")
                            End If
                        Catch ex As Exception
                            ' On any error the connection is closed, the editor is disposed and
                            ' the list is shown again.
                            If m_datasource IsNot Nothing Then
                                m_datasource.CloseConnection()
                            End If
                            If m_LiegBearbeitung IsNot Nothing Then
                                m_LiegBearbeitung.Dispose()
                            End If
                            SelectActivePanel("dglig")
                        End Try
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub LIGMan_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Centers both panels horizontally in panMain. Example: with panMain 800 wide and a panel
        ' 300 wide, x is 250. The first panel stays 100 pixels from the top, and the second is
        ' also centered vertically against tpLiegList.
        panLiegAnVerAusw.Location = New Point((panMain.Width / 2) - (panLiegAnVerAusw.Width / 2), 100)
        panNoDataSource.Location = New Point((panMain.Width / 2) - (panNoDataSource.Width / 2), tpLiegList.Height / 2 - panNoDataSource.Height / 2)
    End Sub

    Private Function QueryLiegList() As DataTable
        Dim dt As DataTable

        ' Users with a GroupLevel of 100 or lower see every row. For others, rows are dropped when
        ' the read right for their LIEGID is missing or the policy lookup throws.
        If m_SecPolicy.GroupLevel <= 100 Then
            dt = m_datasource.RunQuery(LiegtMgmt.DBLayer.GETSqlLiegList_SS())
        Else
            dt = m_datasource.RunQuery(LiegtMgmt.DBLayer.GETSqlLiegList_SS())
            Dim todeleteItems As New ArrayList

            For Each dRow As DataRow In dt.Rows
                Try
                    'Prüfen, ob Rechte auf Grundstück bestehen
                    Dim secpolicy As LROOESecurityPolicy = CType(LROOESecurityProvider.GetInheritedSecPolicyProjectDependend(ProvidedName, dRow("LIEGID")), LROOESecurityPolicy)

                    If Not secpolicy.AllowRead Then
                        todeleteItems.Add(dRow)
                    End If
                Catch ex As Exception
                    todeleteItems.Add(dRow)
                End Try
            Next

            ' Rows are removed only after the loop, because removing them from dt.Rows while
            ' enumerating it would break the For Each.
            For Each dRow As DataRow In todeleteItems
                dt.Rows.Remove(dRow)
            Next
        End If

        Return dt
    End Function

    ''' <summary>
    ''' Passing Fill=False refreshes m_dt and republishes the rows without touching the grid. The
    ''' icon setting and CalcArea run even when the connection cannot be opened.
    ''' </summary>
    Private Sub FillLigList(Optional Fill As Boolean = True)
        If m_datasource.OpenConnection() Then
            dgLIG.SuspendLayout()
            Try
                Dim dt As DataTable = QueryLiegList()
                If Fill Then
                    TORTERIO.RKVView.CommonUIControls.Tools.DataGridViewServiceProvider.Fill(dgLIG, dt)
                End If
                m_dt = dt
                PublishInfo(dt)
            Catch ex As Exception
                ShowError(GetType(LIGMan), "Fehler beim Laden der Liegenschaftsliste " & ControlChars.NewLine & ex.Message, ex)
            End Try


            ' The connection is closed after the Try block, so it is closed on both success and a
            ' handled error.
            m_datasource.CloseConnection()
            dgLIG.ResumeLayout()
        End If

        Me.colDatW.ValuesAreIcons = True
        CalcArea()
    End Sub

    ''' <summary>
    ''' For each row, publishes five values (ID, object type, economic unit, address, ownership)
    ''' under the row's LiegId. An exception on one row stops publishing for all following rows.
    ''' </summary>
    Private Sub PublishInfo(ByVal dt As DataTable)
        Dim dValues As Dictionary(Of String, TORTERIO.PropertyValue)
        Dim propValue As TORTERIO.PropertyValue
        Try
            For Each row As DataRow In dt.Rows
                dValues = New Dictionary(Of String, TORTERIO.PropertyValue)
                propValue = New TORTERIO.PropertyValue("LiegID", row("LIEGID"), "Liegenschafts Id", ProvidedName, "", GetType(String).FullName)
                dValues.Add(propValue.Name, propValue)
                propValue = New TORTERIO.PropertyValue("LiegObj", row("Objekttyp"), "Objekttyp", ProvidedName, "", GetType(String).FullName)
                dValues.Add(propValue.Name, propValue)
                propValue = New TORTERIO.PropertyValue("WIREinheit", row("Wirtschaftskoerper"), "Wirtschaftseinheit", ProvidedName, "", GetType(String).FullName)
                dValues.Add(propValue.Name, propValue)
                ' Appending an empty string turns a database null address into text before it is
                ' trimmed.
                propValue = New TORTERIO.PropertyValue("LiegAdr", Trim(row("Adresse") & ""), "Adresse", ProvidedName, "", GetType(String).FullName)
                dValues.Add(propValue.Name, propValue)
                propValue = New TORTERIO.PropertyValue("LiegEig", row("Eigentuemer"), "Eigentumsverhältniss", ProvidedName, "", GetType(String).FullName)
                dValues.Add(propValue.Name, propValue)
                PlugInManager.PublishInformation("GarlaRen.DRARALIODataCollector", "LIGMan", row("LiegId").ToString, dValues)
            Next
        Catch ex As Exception
            'ignore error
        End Try
    End Sub

End Class
