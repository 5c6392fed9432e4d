' Declares part of a Windows Forms plugin control, derived from AbstractPlugInUC and registered
' through attributes under the name "Objektmanagement", which is also listed for security. Public
' constants hold the plugin and rights names and the setting keys for drawing options.
' ProvidedNameDocUpload is built from ProvidedName when the code is compiled. Private fields hold
' state that other members of the class share: the selected graph node and its property
' descriptor, the data adapter and data source, edit panels, counters, flags and report id
' strings. The constructor only calls InitializeComponent, and Dispose releases the designer's
' component container before the base class cleans up.
Option Explicit On
Option Strict On

Imports System.Data.Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<TORTERIO.PlugInLib.PlugInInfoAttribute("Objektmanagement", False, "Objektmanagement", False, "", True)> _
<TORTERIO.PlugInLib.SecurityInfoAttribute(New String() {"Objektmanagement"})> _
Partial Public Class OBJMan
    Inherits TORTERIO.PlugInLib.AbstractPlugInUC

#Region "Constants"
    Public Const ProvidedName As String = "Objektmanagement"
    ''' <summary>
    ''' This evaluates to "Objektmanagement_DokumenteBearbeiten", so changing ProvidedName renames
    ''' this right too and the two stay in step.
    ''' </summary>
    Public Const ProvidedNameDocUpload As String = ProvidedName & "_DokumenteBearbeiten"
    Public Const ProvidedNameBezugsgroesse As String = "ObjektmanagementBezugsgroesse"
    Public Const ProvidedNameObjektverantwortlicheUbertragung As String = "ObjektmanagementObjektverantwortlicheUbertragung"
    Public Const ProvidedNameAdressliste As String = "AdresslisteSehen"
    Public Const ProvidedNameArchivPfad As String = "ArchivPfadAnzeigen"

    ''' <summary>
    ''' These are full dotted setting keys. The text itself is the key, so any edit names a
    ''' different setting.
    ''' </summary>
    Public Const DrawingRootFolderSetting As String = "RKVView.Liegenschaftsmanagement.DrawingRootFolder"
    Public Const DrawingGroupsSetting As String = "RKVView.Liegenschaftsmanagement.DrawingGroups"

#End Region


#Region "Fields"

#Region "Filterfelder"

    ''' <summary>
    ''' Although it sits in the filter field region, this is a constant string and not a field.
    ''' </summary>
    Public Const PreFixVirtuelle As String = "Objektverantwortlicher"

#End Region


#End Region

#Region "Private Attributes"

    ''' <summary>
    ''' Both start as Nothing, so any code that reads them must allow for no node being selected
    ''' yet.
    ''' </summary>
    Private m_SelectedGraphNode As TORTERIO.XMLStructure.TORTERIOGraphNode = Nothing
    Private m_NodePropertyValues As TORTERIO.XMLStructure.TORTERIOTypeDescriptor = Nothing

    ''' <summary>
    ''' Indicates if events from controlls are enabled or disbled.
    ''' </summary>
    Private m_EventsEnabled As Boolean = True


    Private m_errorToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' (-2, -2) is a position that no grid cell or header can have, because DataGridView uses -1
    ''' for header rows and columns. It therefore marks that no cell is currently in error.
    ''' </summary>
    Private m_cellinerror As New Point(-2, -2)

    Private m_objectDataAdapter As DbDataAdapter
    Private m_dataSource As TORTERIO.XMLStructure.TORTERIODataSource
    Private m_ObjectEdit As ObjektEdit
    Private m_ConfigEdit As ObjektMgmt.ucConfig

    Private m_Plangroups As ArrayList

    ''' <summary>
    ''' Both dictionaries are keyed by string and created empty with the instance, so they are not
    ''' Nothing unless they are reassigned.
    ''' </summary>
    Private m_OldAnVerValues As New Dictionary(Of String, String)
    Private m_AnVerControlParsers As New Dictionary(Of String, TORTERIO.Parsers.IParser)

    Private m_SecPolicy As LROOESecurityPolicy

    ''' <summary>
    ''' This is nullable and stays Nothing until a time is stored, so HasValue must be checked
    ''' before Value is read.
    ''' </summary>
    Private m_lastKeytime As Date? = Nothing
    Private m_dt As Data.DataTable
    ''' <summary>
    ''' The counters start at zero, and m_AllowChanges starts True, so changes are allowed until it
    ''' is cleared.
    ''' </summary>
    Private m_ObjCount As Integer = 0
    Private m_AufgObjCount As Integer = 0
    Private m_AllowChanges As Boolean = True

    Private m_ShowAufgelasseneObjekte As Boolean = False

    Private m_SelOBj As New List(Of String)

#End Region

#Region "Options Handling"

#End Region

    ''' <summary>
    ''' This is keyed by Guid and created empty with the instance, so lookups work before any report
    ''' window is added.
    ''' </summary>
    Private m_ReportWindows As New Dictionary(Of Guid, TORTERIO.BLL.LROOE.FReports)

    ''' <summary>
    ''' The report id strings start as String.Empty rather than Nothing, so they can be concatenated
    ''' or compared without a null check.
    ''' </summary>
    Private m_ReportObjIds As String = String.Empty

    Private m_ReportLiegIds As String = String.Empty
    Private m_ReportManLiegIds As String = String.Empty
    Private m_ReportManObjIds As String = String.Empty

#Region "Property Handling"


#End Region

    ''' <summary>
    ''' The constructor does nothing beyond InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso skips components when it was never created. When disposing is False the call
        ' comes from finalization, where managed members must not be touched, so only the base
        ' class runs.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs in both cases and after the container is released, so base cleanup always
        ' happens.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class attach to these controls' events. Assigning a
    ''' new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents toolTipMain As System.Windows.Forms.ToolTip
    Friend WithEvents errPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewImageColumn2 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents cmnuLiegAnVerkauf As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuNewSale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents panMain As System.Windows.Forms.Panel
    Friend WithEvents DataGridViewImageColumn3 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents panNoDataSource As System.Windows.Forms.Panel
    Friend WithEvents Label38 As System.Windows.Forms.Label
    ''' <summary>
    ''' The two grids use different library types, TORTERIO_DataGridView and AdvancedDataGridView,
    ''' so code written for one cannot be assumed to fit the other.
    ''' </summary>
    Friend WithEvents dgOBJ As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents dgLIGObj As TORTERIO.ADGV.AdvancedDataGridView
    Friend WithEvents splDatagrids As System.Windows.Forms.SplitContainer
    Friend WithEvents panHTrim_Filter As System.Windows.Forms.Panel
    Friend WithEvents lblFilterCount As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbEig As System.Windows.Forms.ComboBox
    Friend WithEvents chkFilEig As System.Windows.Forms.CheckBox
    Friend WithEvents chkFilAdr As System.Windows.Forms.CheckBox
    Friend WithEvents chkFilGrstNr As System.Windows.Forms.CheckBox
    Friend WithEvents chkFilLiegID As System.Windows.Forms.CheckBox
    Friend WithEvents chkFilObjtyp As System.Windows.Forms.CheckBox
    Friend WithEvents chkFilWIEin As System.Windows.Forms.CheckBox
    Friend WithEvents cmbGRSTNr As System.Windows.Forms.ComboBox
    Friend WithEvents chkFilter As System.Windows.Forms.CheckBox
    Friend WithEvents cmbAdresse As System.Windows.Forms.ComboBox
    Friend WithEvents colObjCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAufgObjCnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLiegSpan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents chkShowAufgelasseneObjekte As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSaveOBJView As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel5 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
