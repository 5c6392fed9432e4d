''' <summary>
''' Hosts a ucZusatzdaten control, built in the constructor from the passed data source, inside
''' Panel1; cmdClose closes the window.
''' </summary>
Public Class FZusatzdaten

    Dim m_ds As TORTERIO.XMLStructure.TORTERIODataSource
    Dim m_Zusatz As ucZusatzdaten


    Public Sub New(ByVal ds As TORTERIO.XMLStructure.TORTERIODataSource)
        MyBase.New()
        InitializeComponent()
        m_ds = ds
        m_Zusatz = New ucZusatzdaten(ds)

    End Sub

    Private Sub FZusatzdaten_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The control is created in the constructor but only added to Panel1 here in Load, then
        ' docked to fill it.
        Panel1.Controls.Add(m_Zusatz)
        m_Zusatz.Dock = DockStyle.Fill
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
