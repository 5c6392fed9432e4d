' Declares one partial part of a plug-in user control, built on AbstractPlugInUC, that carries the
' plug-in and security attributes. It also holds grid column fields, setting-key constants,
' location strings shared by all instances and per-instance state fields. Its only logic is the
' Dispose override, which frees the designer's components container before handing off to the base
' class.
Imports TORTERIO.PlugInLib
Imports TORTERIO.PlugInLib.FilterBuilderHelper
Imports TORTERIO.XMLStructure
Imports TORTERIO.BLL.TORTERIODataSourceHelper
Imports GarlaRen.XMLStructure
Imports Microsoft.Reporting.WinForms
Imports TORTERIO.Liegenschaftsmanagement.TypeDefinition
Imports GarlaRen.Interfaces
Imports TORTERIO.BLL
Imports TORTERIO.TORTERIO_Debugging
Imports TORTERIO.BLL.LROOE

''' <summary>Enthält alle Funktionen zur Bearbeitung der Liegenschaften</summary>
''' <remarks>Im Liegenschaftsmanagement ist auch das AVN verbaut. Es gibt historische 
''' Weiterentwicklungen (LiegenschaftsmanagementBezugsgroesse und LiegenschaftRegel),
''' deswegen gibt es mehrere Code-Verstrickungen (Eigentümer / AnVerkauf AnVer %Ges%)
''' Im Code wird immer von Listen gesprochen, es gibt aber auch Karten-Module auf manchen Tab
''' </remarks>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated(), PlugInInfo("Liegenschaftsmanagement", False, "Liegenschaftsmanagement", False, "", True), SecurityInfo("Liegenschaftsmanagement")>
Partial Public Class LIGMan
    Inherits AbstractPlugInUC

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets other parts of the class attach handlers to these columns with Handles
    ''' clauses, and the handlers move along when a field is reassigned.
    ''' </summary>
    Friend WithEvents colGRST As TORTERIO.TORTERIO_LinkColumn
    Friend WithEvents colAnVerkauf As TORTERIO.TORTERIO_LinkColumn
    Friend WithEvents colAdr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colArea As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDatWieder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDosrisLnkText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLiegTabID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLiegZusatzDaten As TORTERIO.TORTERIO_LinkColumn
    Friend WithEvents colDorisLnk As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents colHomepageText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHomepage As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents colLiegwidmung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDatW As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents colMappennummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGSTNR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' This value is the same string as the first argument of the PlugInInfo attribute and the
    ''' SecurityInfo argument, so the two must be changed together.
    ''' </summary>
    Public Const ProvidedName As String = "Liegenschaftsmanagement"
    Public Const ProvidedNameBezugsgroesse As String = "LiegenschaftsmanagementBezugsgroesse" 'Spezifische Implementierung
    Public Const ProvidedNameBezugsgroesseAdmin As String = "LiegenschaftsmanagementBezugsgroesseAdmin" 'Spezifische Implementierung
    ''' <summary>
    ''' Both setting keys share the same prefix and differ only in the last segment, and being
    ''' constants they are fixed when the program is compiled.
    ''' </summary>
    Public Const DrawingRootFolderSetting As String = "RKVView.Liegenschaftsmanagement.DrawingRootFolder"
    Public Const DrawingGroupsSetting As String = "RKVView.Liegenschaftsmanagement.DrawingGroups"

    'Man kann es nur im Context-menu machen, weil man ja mit rightclick eine zeile in der 
    'liegenschaftsliste auswählt
    Public Shared Staat As String = ""
    ''' <summary>
    ''' These Shared strings hold one value for all instances of the control, so a value set by one
    ''' instance is seen by every other, and each starts out empty.
    ''' </summary>
    Public Shared BDLNR As String = ""
    Public Shared Bezirk As String = ""
    Public Shared Gemeinde As String = ""
    Public Shared Katastralgemeinde As String = ""
    ''' <summary>
    ''' These per-instance fields stay Nothing until assigned.
    ''' </summary>
    Private m_SelectedGraphNode As TORTERIOGraphNode
    Private m_NodePropertyValues As TORTERIOTypeDescriptor
    Private m_LastActivePanel As String
    Private m_datasource As TORTERIODataSource
    Private m_LiegBearbeitung As LiegBearbeitung
    Private m_LiegAnVerkauf As LiegAnVerkauf
    Private m_Config As LiegtMgmt.ucConfig
    Private m_PlanGroups As ArrayList
    Private m_SecPolicy As LROOESecurityPolicy

    Private m_DataProvider As Liegenschaftsmanagement.LIGDataProvider
    ''' <summary>
    ''' HasValue is False until a time is stored.
    ''' </summary>
    Private m_lastKeytime As Nullable(Of DateTime)
    Private m_dt As DataTable

#Region "Construction - Destruction"

    ''' <summary>
    ''' Shared, so all instances use one manager reference.
    ''' </summary>
    Private Shared m_PManager As PlugInManager

#End Region

    ''' <summary>
    ''' The debugger steps over this method rather than into it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are only disposed when disposing is True, that is, when called through
        ' Dispose rather than from the finalizer.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If

        ' The base call runs in both cases, after the components are released.
        MyBase.Dispose(disposing)
    End Sub

End Class
