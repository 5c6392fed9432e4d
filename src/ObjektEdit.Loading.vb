' Holds the construction and first loading of an object-editing user control. The constructor
' stores the object and property ids, the data source, the plugin manager, the plan groups and
' several security policies. The Load handler reads these: it fills the grids and combo boxes,
' opens the object, plan and document data, and uses the policies to make the editor writable or
' read-only. It then hides the controls that resources mark invisible and collapses every layout
' row left with no visible control. Any error during loading is shown to the user and ends the
' remaining steps.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports TORTERIO
Imports TORTERIO.BLL.Localization
Imports TORTERIO.BLL.ModuleBase
Imports TORTERIO.XMLConstants
Imports TORTERIO.XMLStructure

Partial Public Class ObjektEdit
    Inherits System.Windows.Forms.UserControl

    Private m_cellinerror As New Point(-2, -2)
    Private m_BTGridNeedsUpdate As Boolean = False

    Private m_EventsEnabled As Boolean = True

    Public Property DataSource() As TORTERIODataSource
        Get
            Return m_dataSource
        End Get
        Set(ByVal value As TORTERIODataSource)
            m_dataSource = value
        End Set
    End Property

    ''' <summary>
    ''' Only stores arguments and fetches the extra policies; data is not loaded until the Load
    ''' event.
    ''' </summary>
    Public Sub New(ByVal LiegId As String,
                   ByVal ObjId As String,
                   ByVal dataSource As TORTERIODataSource,
                   ByVal PluginManager As PlugInLib.PlugInManager,
                   ByVal PlanGroups As ArrayList,
                   ByVal secpol As LROOESecurityPolicy)
        InitializeComponent()

        m_dataSource = dataSource
        m_PluginManager = PluginManager
        m_LiegId = LiegId
        m_ObjId = ObjId

        m_plangroups = PlanGroups

        dgBT.AutoGenerateColumns = False
        m_secPol = secpol
        ' These three policies are read once here and then checked in the Load handler to show or
        ' hide the related buttons and labels.
        m_secPolBezugsgroesse = LROOESecurityProvider.GetInheritedSecPolicy("ObjektmanagementBezugsgroesse")
        m_secPolObjektverantwortlicheUbertragung = LROOESecurityProvider.GetInheritedSecPolicy("ObjektmanagementObjektverantwortlicheUbertragung")
        m_secPolAdresslisteSehen = LROOESecurityProvider.GetInheritedSecPolicy("AdresslisteSehen")

        hlp.InitializeHelpNamespaceFromType(GetType(OBJMan))


    End Sub

    Private Sub ObjektEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            txtOBJId.Text = m_ObjId

            ' With column generation off, the grid shows only the columns that
            ' LoadStrukturNebenadressen defines.
            dgNebenadressen.AutoGenerateColumns = False
            LoadStrukturNebenadressen()

            LoadComboEigentuemer()
            LoadComboObjektverantwortung()
            LoadComboVerwaltung()
            LoadComboInstandhaltung()

            OpenObjData()
            OpenPlanData()
            OpenDocData()

            'zuerst wird Security policy evaluiert werden ob Schreibrechte oder Objektverantwortlicher
            'und im Anschluss die Schreibrechte nach Bearbeitungsinstrument "DatenverwaltungOBJMan" überprüft.
            Dim SecPolObjektverantwortlicher As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicyProjectDependend(My.Resources.strSecProvidedName, m_LiegId)

            'Bearbeitungsinstrument "DatenverwaltungOBJMan"
            Dim secpol = LROOESecurityProvider.GetInheritedSecPolicy(My.Resources.strSecProvidedName)

            ' The customer name is lowercased before comparing, so any capitalisation matches.
            ' Both conditions are needed, e.g. GroupLevel 400 for another customer keeps the
            ' address-change button and field hidden.
            If m_secPolAdresslisteSehen.GroupLevel <= 500 AndAlso PropertyService.Get("RKVView.Costumer").ToLower = "zalsavex" Then
                btnAdressaenderung.Visible = True
                tbAdressId.Visible = True
            Else
                btnAdressaenderung.Visible = False
                tbAdressId.Visible = False
            End If

            ' Write access comes either from the project-dependent policy or from the general
            ' policy with GroupLevel at most 100 plus write. For example, level 150 with write and
            ' no project write makes the editor read-only.
            If SecPolObjektverantwortlicher.AllowWrite Or (secpol.GroupLevel <= 100 And secpol.AllowWrite = True) Then
                cmdFinalize.Visible = True
                cmdSave.Visible = True
            Else
                cmdCancel.Text = "Schließen"
                cmdFinalize.Visible = False
                cmdSave.Visible = False
                dgBT.AllowUserToAddRows = False
                dgBT.ReadOnly = True

                cmnuNAdrs.Enabled = False
                cmdAddAdr.Enabled = False
            End If

            ' Any GroupLevel below 9999 shows the label; 9999 or more hides it.
            If m_secPolBezugsgroesse.GroupLevel < 9999 Then
                lblBezugsgroessen.Visible = True
            Else
                lblBezugsgroessen.Visible = False
            End If

            If m_secPolObjektverantwortlicheUbertragung.GroupLevel < 9999 Then
                btnObjektverantwortlicheUbertragen.Visible = True
            Else
                btnObjektverantwortlicheUbertragen.Visible = False
            End If

            'Objektverantwortlicher kann nur Bemerkungen bearbeiten
            cmbEnBer.Enabled = (secpol.GroupLevel <= 200 And secpol.AllowWrite = True)
            ' These links follow the same level-200 test as the combo above, so a user who can
            ' write only through the project-dependent policy leaves all three disabled.
            lnkEnBerVer.Enabled = (secpol.GroupLevel <= 200 And secpol.AllowWrite = True)
            lnkUEnBerVer.Enabled = (secpol.GroupLevel <= 200 And secpol.AllowWrite = True)

            LoadStrukturFassaden()
            LoadDatenFassaden()

            LoadStrukturDach()
            LoadDatenDach()

            ' As for the address grid, only the columns set up in LoadStrukturZusaetzlichePersonen
            ' appear.
            dgZusaetzlichePersonen.AutoGenerateColumns = False
            LoadStrukturZusaetzlichePersonen()
            LoadDatenZusaetzlichePersonen()
            Dim dcontrols As List(Of Control) = New List(Of Control)
            dcontrols = GetAlleControls()
            Dim groupedElements As Dictionary(Of Integer, List(Of Control)) = New Dictionary(Of Integer, List(Of Control))()

            ' Fills groupedElements with the panel's controls keyed by an integer, which is used
            ' below as the index into RowStyles.
            TORTERIOResourceManager.SR.GroupControlsByTableRows(tpanLiegAnVer, tpanLiegAnVer, groupedElements)
            For Each ctl As Control In dcontrols
                Dim cv As Object = TORTERIOResourceManager.SR.GetResource("Objektmanagement$Visible_" & ctl.Name)
                Dim isV As Boolean = True
                ' A control is hidden only when its resource parses as the boolean False. A
                ' missing, empty, "True" or non-boolean value leaves it as it is.
                If Boolean.TryParse(CType(cv, String), isV) AndAlso cv <> String.Empty AndAlso CType(cv, Boolean) = False Then
                    ctl.Visible = False
                End If
            Next
            Dim hideRows As New List(Of Integer)
            For Each el As KeyValuePair(Of Integer, List(Of Control)) In groupedElements
                ' A row is marked for hiding only when none of its controls is still visible.
                Dim hide As Boolean = True
                For Each ctl As Control In el.Value
                    If ctl.Visible AndAlso ctl.Visible Then
                        hide = False
                    End If
                Next
                If hide Then hideRows.Add(el.Key)
            Next
            Dim both As Integer = 0
            For i As Integer = 0 To tpanLiegAnVer.RowCount - 1
                both += tpanLiegAnVer.RowStyles(i).Height
            Next
            Dim hideh As Integer = 0
            ' Each hidden row is set to height 0 and its old height is added up, so rows of 30 and
            ' 25 shrink the panel by 55.
            For Each j As Integer In hideRows
                hideh += tpanLiegAnVer.RowStyles(j).Height
                tpanLiegAnVer.RowStyles(j).Height = 0
            Next

            tpanLiegAnVer.Height = tpanLiegAnVer.Height - hideh


        Catch ex As Exception
            ' Any failure in the steps above skips the rest, including the row hiding.
            LogHandler.ShowError(GetType(ObjektEdit), "Fehler beim Laden der Daten " & vbCrLf & ex.Message, ex)
        End Try

    End Sub

    Private m_Allecontrola As String = ""

End Class
