' Declares the designer-managed half of the Uc_GDB user control, which derives from uc_GDBBase and
' holds the label, text box, button and check box fields the Windows Forms designer creates. Every
' control field uses WithEvents, so event handlers in any part of this partial class can bind to
' them with Handles clauses.
Imports TORTERIO.Classes
Imports System.Runtime.InteropServices
Imports TORTERIO.Report.AddOns
Imports LROOESecure

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Uc_GDB
    Inherits uc_GDBBase

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Sie kann mit dem Windows Form-Designer modifiziert werden.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    ''' <summary>
    ''' The txtOGDDS_ and txtOGD_ text boxes form two parallel groups, each with Aufbau, kWert and
    ''' Fläche fields, so a change to one group usually needs the same change in the other.
    ''' </summary>
    Friend WithEvents txtOGDDS_Aufbau As System.Windows.Forms.TextBox
    Friend WithEvents txtOGDDS_kWert As System.Windows.Forms.TextBox
    Friend WithEvents txtOGDDS_Fläche As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents txtOGD_Aufbau As System.Windows.Forms.TextBox
    Friend WithEvents txtOGD_kWert As System.Windows.Forms.TextBox
    Friend WithEvents txtOGD_Fläche As System.Windows.Forms.TextBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    ''' <summary>
    ''' Steig exists only for the OGDDS group and has no txtOGD_ counterpart.
    ''' </summary>
    Friend WithEvents txtOGDDS_Steig As System.Windows.Forms.TextBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents txtSonstiges As System.Windows.Forms.TextBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents txtAnmerkung As System.Windows.Forms.TextBox
    Friend WithEvents lblTitel3 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    ''' <summary>
    ''' These are independent CheckBox controls rather than radio buttons, so these declarations do
    ''' not stop several year ranges from being checked at the same time.
    ''' </summary>
    Friend WithEvents cbBA_vor1919 As System.Windows.Forms.CheckBox
    Friend WithEvents cbBA_bis1944 As System.Windows.Forms.CheckBox
    Friend WithEvents cbBA_bis1960 As System.Windows.Forms.CheckBox
    Friend WithEvents cbBA_bis1974 As System.Windows.Forms.CheckBox
    Friend WithEvents cbBA_bis1980 As System.Windows.Forms.CheckBox
    Friend WithEvents cbBA_bis1985 As System.Windows.Forms.CheckBox
    Friend WithEvents cbBA_ab1985 As System.Windows.Forms.CheckBox

#Region "Klassenvariablen"

    ''' <summary>
    ''' Typed as Object, so any value can be stored here, and code reading it as a flag must convert
    ''' it first; being Private, it is visible to all parts of Uc_GDB but not to derived classes.
    ''' </summary>
    Private m_ValueChanged As Object

#End Region

End Class
