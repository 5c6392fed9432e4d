' Base control that holds the data source and the row key a sheet works on, plus the events and
' change-tracking state its subclasses share. The host passes the data source, entry ID, sub-entry
' ID, sheet number and write flag to the constructor. A subclass such as Uc_GDB uses these values
' in its save. Subclasses report edits through RaiseChangedEvent or OnCheckBoxCheckedChanged, and
' report closing through RaiseFinalizedEvent.
Imports System.ComponentModel
Imports TORTERIO.XMLStructure
Imports TORTERIO.Parsers
Imports System.Windows.Forms

Public Class uc_GDBBase

#Region "Declarations"

    ''' <summary>
    ''' The parameterless designer constructor leaves this Nothing, so a save needs the other
    ''' constructor.
    ''' </summary>
    Protected m_dslrooe As TORTERIODataSource
    Protected m_EnID As Integer
    Protected m_EnBerID As String
    ''' <summary>
    ''' Together with m_EnID and m_EnBerID, this is the key of the row that Uc_GDB's UPDATE targets.
    ''' </summary>
    Protected m_BlattNr As String

#End Region

#Region "Events"

    ''' <summary>
    ''' Raised with Nothing as its event arguments, so handlers must not read e.Cancel.
    ''' </summary>
    Public Event GDFinalized(ByVal sender As Object, ByVal e As CancelEventArgs)
    Public Event ControlValueChangedEvent(ByVal sender As Object, ByVal e As System.EventArgs)

    Protected Delegate Sub ControlValueChanged(ByVal sender As Control, ByVal e As ObjektMgmt.ControlValueChangedEventArgs)

#End Region

#Region "Members"

    Protected m_errPro As New ErrorProvider
    Protected m_Dirty As Boolean
    Protected m_ChangeTrackingDisabled As Boolean = False
    Protected m_ValidatingDisabled As Boolean = False
    Protected m_OldControlValues As New Dictionary(Of String, String)
    ' Set by SaveENData; the sheets raise Finalized only after a save that worked.
    Protected m_SaveOk As Boolean
    Protected m_ControlParsers As New Dictionary(Of String, IParser)
    Protected m_RegisteredControls As New Dictionary(Of String, ControlValueChanged)
    Protected m_AllowWrite As Boolean

#End Region

#Region "ConstructionAndDeconstruction"

    Public Sub New(ByVal dsLrooe As TORTERIODataSource,
                   ByVal EnID As Integer,
                   ByVal EnBerID As String,
                   ByVal BlattNr As String,
                   ByVal allowWrite As Boolean)

        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        m_dslrooe = dsLrooe
        m_EnID = EnID
        m_EnBerID = EnBerID
        m_BlattNr = BlattNr
        m_AllowWrite = allowWrite
    End Sub

    ''' <summary>
    ''' Designer constructor; the key fields keep their defaults until the properties below set
    ''' them.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call
    End Sub

#End Region

#Region "Function"
    Public Overridable Sub Save()

    End Sub
    Public Overridable Sub LoadEnData()

    End Sub

#End Region

#Region "Commands"

    Public Property EnID() As Integer
        Get
            Return m_EnID
        End Get
        Set(ByVal value As Integer)
            m_EnID = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes m_EnBerID, which the save binds to UEnBereichID.
    ''' </summary>
    Public Property UEnBerId() As String
        Get
            Return m_EnBerID
        End Get
        Set(ByVal value As String)
            m_EnBerID = value
        End Set
    End Property

    Public Property BlattNr() As String
        Get
            Return m_BlattNr
        End Get
        Set(ByVal value As String)
            m_BlattNr = value
        End Set
    End Property

    Protected Sub RaiseChangedEvent()
        RaiseEvent ControlValueChangedEvent(Me, Nothing)
    End Sub

    ''' <summary>
    ''' Ticking a check box of a sheet is a change like typing in a field, except while loading.
    ''' </summary>
    Protected Sub OnCheckBoxCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' While either flag is set, changes are not tracked, so they neither mark the sheet dirty
        ' nor raise ControlValueChangedEvent.
        If m_ChangeTrackingDisabled OrElse m_ValidatingDisabled Then Exit Sub
        m_Dirty = True
        Call RaiseChangedEvent()
    End Sub

    Protected Sub RaiseFinalizedEvent()
        RaiseEvent GDFinalized(Me, Nothing)
    End Sub


#End Region

End Class
