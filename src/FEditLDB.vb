' Declares the controls and data holders of a Windows Forms window built from a tab control with
' pages for KG, GB, GRST and Bundesland, each with TORTERIO grids and buttons, plus context menus,
' a text box with label, and save, close and Abschliessen buttons. The designer-generated
' attribute marks the declarations as owned by the Windows Forms designer. The form's behaviour
' lives in code that handles these controls' events through Handles clauses. That code can also
' reach the data source and DataTable fields declared at the end.
Imports TORTERIO.XMLStructure
Imports TORTERIO.WebServiceConnector
Imports LROOESecure.Secure
Imports TORTERIO.Connector
Imports TORTERIO.XMLStructure.XMLStructHelper
Imports System.Xml.Serialization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FEditLDB
    Inherits System.Windows.Forms.Form

    'Erforderlich für den Windows Form-Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods elsewhere in this partial class subscribe with Handles clauses.
    ''' Friend keeps each control reachable from the rest of the assembly.
    ''' </summary>
    Friend WithEvents tabLDB As System.Windows.Forms.TabControl
    Friend WithEvents tpKG As System.Windows.Forms.TabPage
    Friend WithEvents tpGB As System.Windows.Forms.TabPage
    Friend WithEvents tbGRST As System.Windows.Forms.TabPage
    ''' <summary>
    ''' TORTERIO_DataGridView is used instead of the plain grid for all four data grids. Code that
    ''' fills or reads them must go through its members.
    ''' </summary>
    Friend WithEvents dgKG As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents cmdAddKG As Button
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents cmdAddGB As Button
    Friend WithEvents dgGB As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents DataGridViewImageColumn1 As DataGridViewImageColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The GRST page is the only one declared with a SplitContainer and two grids, dgGRST and
    ''' dgGRSTBen.
    ''' </summary>
    Friend WithEvents splGRST As SplitContainer
    Friend WithEvents dgGRST As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents dgGRSTBen As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents cmdGRSTAdd As Button
    ''' <summary>
    ''' Each ContextMenuStrip is declared beside exactly one ToolStripMenuItem, for KG, GST and GB.
    ''' </summary>
    Friend WithEvents cmsEditKG As ContextMenuStrip
    Friend WithEvents cmsBearbeitenKG As ToolStripMenuItem
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As DataGridViewTextBoxColumn
    Friend WithEvents cmsEditGST As ContextMenuStrip
    Friend WithEvents mnuEditGST As ToolStripMenuItem
    Friend WithEvents cmsEditGB As ContextMenuStrip
    Friend WithEvents mnuEditGB As ToolStripMenuItem
    Friend WithEvents tpBundesland As TabPage
    Friend WithEvents tbBundesland As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cmdAdd As Button
    Friend WithEvents dgBundesland As TORTERIO.TORTERIO_DataGridView
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents cmdAbschliessen As Button
    Friend WithEvents cmdSave As Button
    Friend WithEvents cmdClose As Button

#Region "Variablendeklaration"
    ''' <summary>
    ''' Held as a field so one data source instance can be used by every event handler of the form.
    ''' </summary>
    Private m_ds As TORTERIO.XMLStructure.TORTERIODataSource
    ''' <summary>
    ''' One DataTable per level: Bundesland, Bezirk, Gem, KG, GB and GST. As fields, their rows
    ''' outlive any single handler call.
    ''' </summary>
    Private m_dtBundesland As DataTable
    Private m_dtBezirk As DataTable
    Private m_dtGem As DataTable
    Private m_dtKG As DataTable
    Private m_dtGB As DataTable
    Private m_dtGST As DataTable
#End Region

End Class
