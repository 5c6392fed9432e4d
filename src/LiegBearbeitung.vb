' Declares the child controls of the LiegBearbeitung user control (combo boxes, text boxes, date
' pickers, buttons and TORTERIO list views) and the state fields it keeps while editing. Declaring
' the controls WithEvents lets methods handle their events through Handles clauses. The fields
' hold the current mode and identifier, Boolean flags, string-keyed lookup dictionaries, security
' policy references and the EditFinalized event, all shared by every member of the class.
Imports RKVView.BLL
Imports XMLStructure
Imports PlugInLib.TORTERIOEvents
Imports TORTERIO.XMLStructure
Imports TORTERIO.Interfaces
Imports TORTERIO.Classes
Imports TORTERIO.BLL
Imports System.ComponentModel
Imports GarlaRen.Base
Imports TORTERIO.Parsers
Imports PlugInLib
Imports TORTERIO_Localization
Imports FormPrinting
Imports TORTERIO
Imports PlugInLib.ChangeTracking
Imports SecureBase.TORTERIO_Secure.Base
Imports SecureBase.TORTERIO_Secure
Imports GarlaRen.ReportView

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class LiegBearbeitung
    Inherits System.Windows.Forms.UserControl

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents cbBezirk As ComboBox
    Friend WithEvents cbGemeinde As ComboBox
    Friend WithEvents cbKgnr As ComboBox
    Friend WithEvents cbKGName As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents tbGFZ As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents tbEznr As TextBox
    Friend WithEvents tbgstnr As TextBox
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents Label18 As Label
    Friend WithEvents tbGstFl As TextBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents cmdPdfDIrekt As Button
    Friend WithEvents Label19 As Label
    Friend WithEvents tbLiegWidmung As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents tbKontaktLiegenschaft As TextBox
    Friend WithEvents cmdKontaktLiegenschaft As Button
    Friend WithEvents cb_dok_ausblenden As CheckBox
    Friend WithEvents txtWirEinheit As TextBox
    Friend WithEvents txtKbez2 As TextBox
    Friend WithEvents txtKbez As TextBox
    Friend WithEvents KbezLayoutPanel As TableLayoutPanel
    Friend WithEvents Label22 As Label
    Friend WithEvents hlp As TORTERIO.BLL.TORTERIOHelpProvider
    Private WithEvents btnToObjektmanagement As Button
    Friend WithEvents lblBodenwert As Label
    Friend WithEvents lblBuchwert As Label
    Friend WithEvents txtBodenwert As TextBox
    Friend WithEvents txtBuchwert As TextBox
    Private WithEvents Label25 As Label
    Private WithEvents Label26 As Label
    Private WithEvents dpickDatBuchwert As DateTimePicker
    Private WithEvents dpickDatBodenwert As DateTimePicker
    Private WithEvents AdressenlisteBtn As Button
    Friend WithEvents txtAD_ID As TextBox
    Private WithEvents lAdressId As Label
    Private WithEvents lstFMAreas As TORTERIO.TORTERIO_ListView
    Private WithEvents lstContracts As TORTERIO.TORTERIO_ListView
    Private WithEvents lstDocs As TORTERIO.TORTERIO_ListView
    Private WithEvents lstObjMan As TORTERIO.TORTERIO_ListView
    Private WithEvents lstPlanDir As TORTERIO.TORTERIO_ListView
    Private WithEvents lstNAdr As TORTERIO.TORTERIO_ListView

#Region "Declarations"
    ''' <summary>
    ''' Fields without an initializer start at their type's default: the enum fields at the member
    ''' with value 0, the Booleans at False, m_LiegId at Nothing and m_LiegTabId at 0.
    ''' </summary>
    Dim m_LiegIDSource As LiegIdSourceEnum
    Dim m_LiegMode As ModeEnum
    Dim m_Dirty As Boolean
    Dim m_Cancled As Boolean
    Dim m_LiegId As String
    Dim m_LiegTabId As Integer
    Dim m_DataSource As TORTERIO.XMLStructure.TORTERIODataSource
    Dim m_ChangedValueAufgelassen As Boolean
    Dim m_ChangeTrackingDisabled As Boolean
    Dim m_ValidatingDisabled As Boolean
    ''' <summary>
    ''' Created in the field initializer, so each control instance gets its own ErrorProvider.
    ''' </summary>
    Dim m_errPro As New System.Windows.Forms.ErrorProvider
    Dim m_plangroups As ArrayList
    ''' <summary>
    ''' Read once when the instance is constructed, so a later reassignment of LIGMan.PManager does
    ''' not change this field.
    ''' </summary>
    Dim m_PManager As TORTERIO.PlugInLib.PlugInManager = LIGMan.PManager
    ''' <summary>
    ''' Uses the default case-sensitive string comparer: Add with an existing key throws, while
    ''' assigning through the indexer overwrites the stored value.
    ''' </summary>
    Dim m_OldControlValues As New Dictionary(Of String, String)
    Private m_ControlParsers As New Dictionary(Of String, IParser)
    Dim m_RegisteredControls As New Dictionary(Of String, ControlValueChanged)
    ''' <summary>
    ''' RaiseEvent for this event does nothing when no handler is attached.
    ''' </summary>
    Public Event EditFinalized As EditFinalizedEventHandler
    ''' <summary>
    ''' Being Const, this one-character separator is substituted at compile time wherever it is
    ''' used.
    ''' </summary>
    Private Const SepPNR As String = ";"
    ''' <summary>
    ''' These policy references have no initializer and stay Nothing until assigned, so
    ''' dereferencing one earlier throws NullReferenceException.
    ''' </summary>
    Private m_secPolicyBezugsgroessen As LROOESecurityPolicy
    Private m_secPolicyBezugsgroessenAdmin As LROOESecurityPolicy
    Private m_secPolicy As LROOESecurityPolicy
    ''' <summary>
    ''' Not created here, so it stays Nothing until a list is assigned.
    ''' </summary>
    Private WertControls As List(Of WertControlGroup)
    Private m_secPolAdresslisteSehen As LROOESecurityPolicy
    Private m_secPolArchivPfadAnzeigen As LROOESecurityPolicy
#End Region

End Class
