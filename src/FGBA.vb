' Shows a land-register extract report for one property id, chosen by an EZNR number. On load, the
' form fills the EZNR combo box with the distinct values linked to the id. When Show is clicked,
' it reads the report template's XML for its data sets and queries. It runs each query with the id
' and the chosen EZNR as parameters, then binds each result to a new ReportViewer. The report path
' field is set before the constructor body runs, so Load and Show can both use it.
Imports System.IO

Imports TORTERIO.Localization
Imports TORTERIO.PlugInLib
Imports TORTERIO.XMLStructure
Imports Microsoft.Reporting.WinForms
Imports System.Xml

Public Class FGBA
  Private m_DataSource As TORTERIODataSource
  Private m_LiegId As String

  Private Class ReportDataInformation
    Public DataSources As New List(Of ReportDataSet)
  End Class
  Private Class ReportDataSet
    Public Query As String
    Public DataSetName As String
  End Class

#Region " Life Cycle "
  Public Sub New(ByVal LiegId As String, DataSource As TORTERIODataSource)
    ' Dieser Aufruf ist für den Designer erforderlich.
    InitializeComponent()

    ' Hinzufügen von Initialisierungen nach dem InitializeComponent()-Aufruf.
    m_LiegId = LiegId
    m_DataSource = DataSource

  End Sub
#End Region

  ''' <summary>
  ''' Field initializers run before the constructor body, so this path is already set when Load
  ''' fires.
  ''' </summary>
  Private GBAReportPath As String = IO.Path.Combine(PlugInManager.ReportsPath, "Grundbuchsauszug.rdlc")
  Private Sub FGBA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' Without the template there is nothing to show, so the form closes right after the message.
    If File.Exists(GBAReportPath) = True Then
      Dim info = Me.GetReportInformation(GBAReportPath)

      If Not m_DataSource Is Nothing Then
        m_DataSource.OpenConnection()
        With m_DataSource.Connection

          Try
            Dim cmd As IDbCommand = .CreateCommand()
            ' Quotes in the id are doubled so that it stays a single SQL string literal.
            cmd.CommandText = "SELECT distinct T_LIEG_ZUW_GRST.EZNR FROM T_LIEG_ZUW_GRST where liegid='" & Replace(m_LiegId, "'", "''") & "'"
            Dim adp = m_DataSource.GetDataAdapter(cmd)
            Dim ds = New DataSet()
            adp.Fill(ds)
            ' Both members are set before DataSource so the combo shows and returns the EZNR
            ' column from the first bind.
            cmbEZ.DisplayMember = "EZNR"
            cmbEZ.ValueMember = "EZNR"
            cmbEZ.DataSource = ds.Tables(0)


          Catch ex As Exception
            MsgBox(ex.Message)
          End Try
        End With
        ' This is outside the Try, so the connection is also closed when the query failed and only
        ' a message was shown.
        m_DataSource.CloseConnection()
      End If

    Else
      MsgBox("Keine Grundbuchsauszugvorlage gefunden!")
      Me.Close()
    End If

  End Sub

  Private Sub cmdShow_Click(sender As Object, e As EventArgs) Handles cmdShow.Click
    If cmbEZ.SelectedValue IsNot Nothing AndAlso cmbEZ.SelectedValue.ToString <> String.Empty Then
      Me.SuspendLayout()

      ' The old viewer is disposed and a new one is created, so no report or data source from an
      ' earlier click survives.
      panReport.Controls.Clear()
      repView.Dispose()
      repView = Nothing
      GC.Collect()
      GC.WaitForPendingFinalizers()

      repView = New ReportViewer()
      panReport.Controls.Add(repView)
      repView.Dock = DockStyle.Fill
      repView.BorderStyle = BorderStyle.None

      repView.LocalReport.DataSources.Clear()

      repView.LocalReport.ReportPath = GBAReportPath
      Me.ResumeLayout()

      m_DataSource.OpenConnection()
      With m_DataSource.Connection
        Dim reportinfo = GetReportInformation(GBAReportPath)

        If reportinfo Is Nothing Then
          MsgBox("Grundbuchsauszugvorlage konnte nicht gelesen werden!")
        Else
        For Each ds In reportinfo.DataSources
          Dim cmd As IDbCommand = .CreateCommand()
          cmd.CommandTimeout = 100
          Using cmd
            cmd.CommandText = ds.Query
            ' Every data set query gets both parameters, whether or not its SQL uses them.
            cmd.Parameters.Add(m_DataSource.GetNewParameter("liegid", m_LiegId))
            cmd.Parameters.Add(m_DataSource.GetNewParameter("eznr", cmbEZ.SelectedValue))
            Dim adp = m_DataSource.GetDataAdapter(cmd)
            Try
              Dim datalogedundad = New DataSet()
              adp.Fill(datalogedundad)

              If datalogedundad.Tables.Count > 0 Then
                repView.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource(ds.DataSetName, datalogedundad.Tables(0)))
              Else

                ' An empty table under the data set name still gives the report each data source
                ' it declares.
                repView.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource(ds.DataSetName, New DataTable(ds.DataSetName)))
              End If


            Catch ex As Exception
              MsgBox(ex.Message)
            End Try

          End Using
        Next
        End If


      End With
      m_DataSource.CloseConnection()


      repView.RefreshReport()
    End If
  End Sub

  ''' <summary>
  ''' Collects each child of Report/DataSets as its Name attribute plus its Query/CommandText text.
  ''' It returns Nothing if the file is missing or any node is absent, because the null access
  ''' throws inside the Try.
  ''' </summary>
  Private Function GetReportInformation(ReportPath As String) As ReportDataInformation
    If File.Exists(ReportPath) = True Then
      Dim doc As New XmlDocument
      ' With no resolver, the document loads without fetching external DTDs or entities.
      doc.XmlResolver = Nothing

      Dim rep = New ReportDataInformation
      Try
        doc.LoadXml(File.ReadAllText(ReportPath))
        Dim report = doc("Report")
        Dim datasources = report("DataSources")
        Dim datasets = report("DataSets")
        ' A template without DataSets yields an empty list, so Show binds no data.
        If Not datasets Is Nothing Then
          For Each datatable As XmlNode In datasets.ChildNodes
            Dim ds = New ReportDataSet
            ds.DataSetName = datatable.Attributes("Name").Value
            ds.Query = datatable("Query")("CommandText").InnerText
            rep.DataSources.Add(ds)

          Next

        End If


        Return rep

      Catch ex As Exception
        Return Nothing
      End Try
    Else
      Return Nothing
    End If
  End Function
End Class
