Option Explicit On
Option Strict On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ObjektEdit
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbUeberschrift As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' From here on the types are unqualified. They resolve through the System.Windows.Forms
    ''' import, and a type with the same name in GarlaRen would take precedence over it.
    ''' </summary>
    Friend WithEvents cmdHelpPDFDirekt As Button
    Friend WithEvents lstPlanDir As TORTERIO.TORTERIO_ListView

#Region "Declarations"
    Private m_errorToolTip As System.Windows.Forms.ToolTip                  ' Tooltip für Fehlerhinweis (roter Text)

    ''' <summary>
    ''' ArrayList stores every item as Object. With Option Strict On, each element read back must be
    ''' cast explicitly to its real type, and a wrong cast fails only at run time.
    ''' </summary>
    Private m_plangroups As ArrayList

    ''' <summary>
    ''' Reference fields start as Nothing. Members of the data source and the plug-in manager can
    ''' only be used after these fields have been assigned.
    ''' </summary>
    Private m_dataSource As TORTERIO.XMLStructure.TORTERIODataSource
    Private m_PluginManager As TORTERIO.PlugInLib.PlugInManager
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string. In VB, = treats Nothing and "" as
    ''' equal, but member calls such as Length on Nothing throw NullReferenceException.
    ''' </summary>
    Private m_LiegId As String
    Private m_ObjId As String
    ''' <summary>
    ''' These policy fields start as Nothing, like every reference field, until a policy object is
    ''' assigned.
    ''' </summary>
    Private m_secPol As LROOESecurityPolicy 'Sicherheitsrichtlinie für die Bearbeitung (normal)
    Private m_secPolBezugsgroesse As LROOESecurityPolicy 'Sicherheitsrichtlinie für die Bearbeitung der Bezugsgrößen

    Private m_secPolObjektverantwortlicheUbertragung As LROOESecurityPolicy ' Sicherheitsrichtlinie zur Übertragung der Verantwortlichkeit für die Objekt/Raumstrukturdaten bei Ausgliederung eines Bereichs in ein untergeordnetes Unternehmen
    Private m_secPolAdresslisteSehen As LROOESecurityPolicy 'Sicherheitsrichtlinie zur Berechtigung zum Ansehen der Adressen

    ''' <summary>
    ''' Starts as Nothing. Reading Rows or Columns before a table is assigned throws
    ''' NullReferenceException.
    ''' </summary>
    Private m_dt As System.Data.DataTable
#End Region

    ' ";" wird als Seperator zwischen zwei Personalnummern (z.B. Verantwortlicher) verwendet
    Private Const SepPNR As String = ";"

#Region "Events"
    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so raising this never fails for lack of
    ''' a listener. Attached handlers run synchronously on the raising thread, in the order they
    ''' were added.
    ''' </summary>
    Public Event EditFinalized As EditFinalizedEventHandler

#End Region

End Class
