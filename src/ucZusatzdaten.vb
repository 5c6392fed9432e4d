' User control that fills a grid with every row of t_liegenschaft_zusatzdaten, queried through the
' data source passed to the constructor once the control loads.
Imports TORTERIO.TORTERIO_Localization.Localization

Public Class ucZusatzdaten
    Private m_ds As TORTERIO.XMLStructure.TORTERIODataSource

    Public Sub New(ByVal ds As TORTERIO.XMLStructure.TORTERIODataSource)
        
        ' Dieser Aufruf gehört zum Designer.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_ds = ds
    End Sub

    Private Sub ucZusatzdaten_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With auto-generation off, the grid shows only columns defined beforehand, whatever the
        ' query returns.
        dgLIGZusatz.AutoGenerateColumns = False
        TORTERIO.Tools.DataGridViewTools.DoubleBuffered(dgLIGZusatz, True)
        LoadData()

    End Sub

    Private Sub LoadData()
        Dim strSQL As String

        strSQL = "SELECT * FROM t_liegenschaft_zusatzdaten"

        dgLIGZusatz.DataSource = m_ds.RunQuery(strSQL)

    End Sub
End Class
