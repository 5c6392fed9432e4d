' A user control that edits one usage section: two combo boxes bound to lookup tables read through
' FMLDB, two free-text combos and an area text box, each exposed as a string property. The
' constructor stores the data source and section string, then fills both lookup combos, so the
' value-based setters can only match rows after construction. Validating keeps focus in the
' control until the area is an unsigned integer.
Option Strict Off
Option Explicit On

Imports TORTERIO.BLL
Imports TORTERIO.XMLStructure

Public Class ucGSTBenAbschn
    Private m_ds As TORTERIODataSource
    Private m_BenAbschn As String

#Region "Properties"
    Public Property LDBBenArtNr() As String
        Get
            ' Yields the BENUETZARTNR of the selected row, or Nothing when no row is selected.
            Return Me.cmbART.SelectedValue
        End Get
        Set(ByVal value As String)
            Me.cmbART.SelectedValue = value
        End Set
    End Property

    Public Property LDBNuNR() As String
        Get
            Return Me.cmbNU.SelectedValue
        End Get
        Set(ByVal value As String)
            Me.cmbNU.SelectedValue = value
        End Set
    End Property

    Public Property LDBG() As String
        Get
            ' Text rather than SelectedValue, so typed entries outside the list pass through
            ' unchanged.
            Return Me.cmbG.Text
        End Get
        Set(ByVal value As String)
            Me.cmbG.Text = value
        End Set
    End Property

    Public Property LDBVermessung() As String
        Get
            Return Me.cmbVermessung.Text
        End Get
        Set(ByVal value As String)
            Me.cmbVermessung.Text = value
        End Set
    End Property


    Public Property LDBFlaeche() As String
        Get
            Return Me.txtFlaeche.Text
        End Get
        Set(ByVal value As String)
            Me.txtFlaeche.Text = value
        End Set
    End Property

#End Region

#Region "Konstruktoren und Destruktoren"
    Public Sub New(ByVal ds As TORTERIODataSource, ByVal benAbschn As String)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()


        m_ds = ds
        m_BenAbschn = benAbschn

        ' Both fill methods query through m_ds, so it must be assigned before these calls.
        FillNutzung()
        FillBenArt()

    End Sub

#End Region

#Region "Eventhandler"
    Private Sub ucGSTBenAbschn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub
#End Region

#Region "Lokale Prozeduren"

    Private Sub FillNutzung()
        ' Members are set before DataSource so the binding uses them immediately.
        cmbNU.DisplayMember = "NUBEZ"
        cmbNU.ValueMember = "NUNR"
        Dim dt As DataTable = FMLDB.SelectNutzung(m_ds)
        ' The "keine Nutzung" row is inserted before binding, giving the user a way to choose no
        ' usage.
        FMCommon.InsertLeerzeileToDatatable(dt, "Nunr", "nubez", "keine Nutzung")
        cmbNU.DataSource = dt
    End Sub

    Private Sub FillBenArt()
        cmbART.DisplayMember = "BENUETZARTBEZ"
        cmbART.ValueMember = "BENUETZARTNR"
        cmbART.DataSource = FMLDB.SelectBenArt(m_ds)
    End Sub


#End Region

#Region "Validations"
    ''' <summary>
    ''' Fläche muß eine Ganzzahl sein
    ''' </summary>

    Private Sub ucGSTBenAbschn_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
            Handles Me.Validating
        Dim int As UInteger = 0
        ' Cleared first so a corrected value removes an earlier error icon.
        errProvider.SetError(txtFlaeche, "")
        ' Empty text, "-3", "12.5" or anything above 4294967295 fails here.
        If UInteger.TryParse(txtFlaeche.Text, int) = False Then
            e.Cancel = True
            errProvider.SetError(txtFlaeche, "Fläche muß eine Ganzzahl sein.")
        End If

    End Sub
#End Region

End Class
