' Lists the report definitions found in the Reports folder and renders the chosen one in a newly
' built ReportViewer. On load, the combo box is filled with the file names minus their prefix. On
' click, the name is turned back into a path and the report information is read from that file.
' The user is asked for each prompted parameter, and each dataset query of the report is run
' against the project's configured data source. The resulting tables become the viewer's data
' sources before it refreshes.
Imports TORTERIO.XMLStructure
Imports Microsoft.Reporting.WinForms

Public Class FReports
#Region "Fields"

    ''' <summary>
    ''' The path is relative, so it is resolved against the process's current directory.
    ''' </summary>
    Private Const RepPath = "Reports\"

#End Region ' Fields

#Region "Methods"

    Private Sub FReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If IO.Directory.Exists(RepPath) Then
            Dim di As New IO.DirectoryInfo(RepPath)
            ' The "Lieg_" prefix is removed for display and added again in cmdShow_Click. Only the
            ' leading prefix is removed, so a file like "Lieg_Lieg_X" round-trips.
            For Each f As IO.FileInfo In di.GetFiles("Lieg_*.rdlc")
                cmbReports.Items.Add(IO.Path.GetFileNameWithoutExtension(f.FullName).Substring("Lieg_".Length))
            Next
        End If
        ' With no matching files nothing is selected, cmbReports.Text can stay empty, and the
        ' click handler then builds the path "Reports\Lieg_.rdlc".
        If cmbReports.Items.Count > 0 Then cmbReports.SelectedIndex = 0
    End Sub

  Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
    Me.UseWaitCursor = True

    Dim reportFullname = RepPath & "Lieg_" & cmbReports.Text & ".rdlc"
    Dim repInfo = M_Shared.GetReportInformation(reportFullname)
    If repInfo IsNot Nothing Then
      Try
        Me.SuspendLayout()
        Try

        ' The old viewer is removed and disposed, and a new one is created on every click, so no
        ' parameters or data sources from the previous report carry over.
        panReport.Controls.Clear()
        repView.Dispose()
        repView = Nothing
        GC.Collect()
        GC.WaitForPendingFinalizers()

        repView = New Microsoft.Reporting.WinForms.ReportViewer()
        panReport.Controls.Add(repView)
        repView.Dock = DockStyle.Fill
        repView.BorderStyle = System.Windows.Forms.BorderStyle.None

        repView.LocalReport.DataSources.Clear()

        repView.LocalReport.ReportPath = reportFullname

        ' Prepare Report parameters
        ' Parameter List
        Dim params As ReportParameterInfoCollection = repView.LocalReport.GetParameters
        ' Set Data source and parameters
        For Each rParam In params
            ' Only parameters with a prompt are asked for, and each answer is set at once as a
            ' string; cancelling the box gives an empty string.
            If rParam.Prompt <> String.Empty Then
                Dim sParam = InputBox(rParam.Prompt, "Berichtparameter")
                Dim reportParameter As ReportParameter = New ReportParameter(rParam.Name, sParam)
                repView.LocalReport.SetParameters(New ReportParameter() {reportParameter})
            End If
        Next

        ' Prepare DataSource
        Dim ds As TORTERIODataSource = XMLProject.ActiveProject.GetDataSource(My.Settings.DataSource)
        Dim cnn = ds.Connection
        ds.OpenConnection()
        Try

        ' One command and one adapter serve every dataset; only CommandText changes per query.
        Dim cmd = ds.Connection.CreateCommand
        Dim da = ds.GetDataAdapter(cmd)
        For Each cDataSet In repInfo.DataSources
          If cDataSet.Query <> String.Empty Then
            Dim cTable As New DataSet

            cmd.CommandText = cDataSet.Query
            Dim dt = DateAndTime.Timer
            da.Fill(cTable)

            If cTable.Tables.Count > 0 Then
              ' Only the first table a query fills is bound, under the dataset name the report
              ' expects, and queries that return no table are skipped.
              repView.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource(cDataSet.DataSetName, cTable.Tables(0)))
            End If
          End If
        Next

        Finally
        'close connection
        ds.CloseConnection()
        End Try
        Finally
        Me.ResumeLayout()
        End Try
        ' Rendering starts only after layout resumes and the connection is closed, so it works
        ' from the tables already filled.
        repView.RefreshReport()
      Catch ex As Exception
        MsgBox("Beim Erstellen des Berichts ist ein Fehler aufgetreten!" + (vbCrLf + ex.Message), MsgBoxStyle.Critical, "Berichte..")
      End Try
    Else
      ' Reached when no report information came back for the path; the current viewer is left as
      ' it was.
      MsgBox("Beim Erstellen des Berichts ist ein Fehler aufgetreten!" & vbCrLf & "Berichtsinformationen konnten nicht geladen werden!", MsgBoxStyle.Critical, "Berichte..")
    End If

    Me.UseWaitCursor = False
  End Sub

#End Region ' Methods
End Class
