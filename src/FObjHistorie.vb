''' <summary>
''' Dialog around the object-history control. Without a chosen property or object it lists the
''' whole history; OBJMan sets obhObjHistorie.SelectLiegId (and SelectObjId) first, then DataSource,
''' which loads, then SetTextToLiegInfo.
''' </summary>
Public Class FObjHistorie

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        Me.Icon = System.Drawing.Icon.FromHandle(My.Resources.Objektmanagement.GetHicon)
    End Sub

    ''' <summary>
    ''' Loads the whole history at once.
    ''' </summary>
    Public Sub New(ByVal ds As TORTERIO.XMLStructure.TORTERIODataSource)
        Me.New()
        Me.DataSource = ds
    End Sub

    ''' <summary>
    ''' Passed on to the history control, where setting it (re)loads the list.
    ''' </summary>
    Public Property DataSource() As TORTERIO.XMLStructure.TORTERIODataSource
        Get
            Return obhObjHistorie.DataSource
        End Get
        Set(ByVal value As TORTERIO.XMLStructure.TORTERIODataSource)
            obhObjHistorie.DataSource = value
        End Set
    End Property

    ''' <summary>
    ''' Puts the chosen property (and object) with its Wirtschaftskörper and type into the title,
    ''' for example "Objekthistorie 000042-001 - Amtsgebäude (Verwaltung)". GetLiegInfo hides the
    ''' two grid columns that would repeat them.
    ''' </summary>
    Public Sub SetTextToLiegInfo()
        Dim wirtschaftskoerper As String = String.Empty
        Dim objTyp As String = String.Empty
        obhObjHistorie.GetLiegInfo(wirtschaftskoerper, objTyp)

        Dim title As String = "Objekthistorie " & obhObjHistorie.SelectLiegId
        If obhObjHistorie.SelectObjId <> String.Empty Then title &= "-" & obhObjHistorie.SelectObjId
        If wirtschaftskoerper <> String.Empty Then title &= " - " & wirtschaftskoerper
        If objTyp <> String.Empty Then title &= " (" & objTyp & ")"
        Me.Text = title
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
