' Stand-in for the vendor host's report window (TORTERIO.BLL.LROOE.FReports) and its report chooser
' (TORTERIO.BLL.Reporting.ucReports). The window lists the .rdlc definitions of one report type, runs
' each data set's query on the given connection with the caller's SQL parameters, lets the plug-in
' change the rows (UpdateReportDataSetEvent) and shows the tables in the ReportViewer stand-in.
' Rule for the list: the reports of type T are the files <reportsPath>\T\*.rdlc (T = LIEG, OBJ, BEZUG).
Imports System.Data.Common
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports Microsoft.Reporting.WinForms
Imports TORTERIO.BLL.Reporting

Namespace TORTERIO.BLL.Reporting

    ''' <summary>Report chooser of the report window: the report list and an optional date range.</summary>
    Public Class ucReports
        Inherits UserControl

        Public Event ReportNameChangedEvent(sender As ucReports, e As EventArgs)

        Private ReadOnly cmbReports As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 260, .Name = "cmbReports"}
        Private ReadOnly lblVon As New Label With {.Text = "von", .AutoSize = True, .Visible = False, .Margin = New Padding(6, 6, 0, 0)}
        Private ReadOnly dtVon As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "dd.MM.yyyy HH:mm", .Width = 140, .Visible = False, .Name = "dtVon"}
        Private ReadOnly lblBis As New Label With {.Text = "bis", .AutoSize = True, .Visible = False, .Margin = New Padding(6, 6, 0, 0)}
        Private ReadOnly dtBis As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "dd.MM.yyyy HH:mm", .Width = 140, .Visible = False, .Name = "dtBis"}

        Public Sub New()
            Dim flow As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False}
            flow.Controls.AddRange({cmbReports, lblVon, dtVon, lblBis, dtBis})
            Controls.Add(flow)
            Height = 30
            Width = 620
            AddHandler cmbReports.SelectedIndexChanged, Sub(s, e) RaiseEvent ReportNameChangedEvent(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Name of the chosen report (its file name without extension), or "".</summary>
        Public ReadOnly Property SelectedReport As String
            Get
                Return cmbReports.Text
            End Get
        End Property

        Public Sub ShowDateControls(von As Date, bis As Date)
            dtVon.Value = von
            dtBis.Value = bis
            For Each c As Control In {lblVon, dtVon, lblBis, dtBis}
                c.Visible = True
            Next
        End Sub

        Public Sub HideDateControls()
            For Each c As Control In {lblVon, dtVon, lblBis, dtBis}
                c.Visible = False
            Next
        End Sub

        Friend ReadOnly Property DateControlsShown As Boolean
            Get
                Return dtVon.Visible
            End Get
        End Property

        Friend ReadOnly Property DateFrom As Date
            Get
                Return dtVon.Value
            End Get
        End Property

        Friend ReadOnly Property DateTo As Date
            Get
                Return dtBis.Value
            End Get
        End Property

        Friend Sub SetReports(names As IEnumerable(Of String))
            cmbReports.Items.Clear()
            cmbReports.Items.AddRange(names.ToArray())
        End Sub

        Friend Sub SelectFirst()
            If cmbReports.Items.Count > 0 AndAlso cmbReports.SelectedIndex < 0 Then cmbReports.SelectedIndex = 0
        End Sub
    End Class

End Namespace

Namespace TORTERIO.BLL.LROOE

    Partial Public Class FReports

        Public Event UpdateReportDataSetEvent(sender As Object, e As UpdateReportDataSetEventArgs)
        Public Event ArrangeReportWindows As EventHandler
        Public Event MinimizeReportWindows As EventHandler
        Public Event RestoreReportWindows As EventHandler

        ''' <summary>Values of the @names in the report queries, e.g. "@ids" -> "'000042','000043'".</summary>
        Public ReadOnly Property SQLParameters As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Public Property Filter As FilterScope = FilterScope.Everything
        Public ReadOnly Property ID As Guid = Guid.NewGuid()
        Public ReadOnly Property ReportControl As New ucReports With {.Name = "ReportControl"}

        Private ReadOnly m_connection As DbConnection
        Private ReadOnly m_files As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly cmbObjects As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 150, .Name = "cmbObjects"}
        Private ReadOnly m_viewer As New ReportViewer With {.Dock = DockStyle.Fill, .Name = "ReportViewer"}
        Private m_selectedObjects As String = ""

        Public Sub New(reportsPath As String, type As String, ids As String(), connection As DbConnection, title As String, userName As String,
                       style As ReportWindowStyle, Optional output As EnumReportAusgabe = EnumReportAusgabe.REPVIEW)
            m_connection = connection
            Text = "Berichte " & type & If(String.IsNullOrEmpty(title), "", " - " & title) & " (" & userName & ")"
            Size = New Size(1000, 700)
            TopMost = (style = ReportWindowStyle.Modal)

            Dim folder = Path.Combine(If(reportsPath, ""), type)
            If Directory.Exists(folder) Then
                For Each f In Directory.GetFiles(folder, "*.rdlc").OrderBy(Function(x) x)
                    m_files(Path.GetFileNameWithoutExtension(f)) = f
                Next
            End If
            ReportControl.SetReports(m_files.Keys)
            ObjectList = If(ids, {})

            Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34, .WrapContents = False}
            bar.Controls.Add(ReportControl)
            bar.Controls.Add(New Label With {.Text = "Objekt", .AutoSize = True, .Margin = New Padding(6, 6, 0, 0)})
            bar.Controls.Add(cmbObjects)
            bar.Controls.Add(MakeButton("Anzeigen", "cmdShow", Sub() RunReport(UpdateReportDataSetEventArgs.ReportTypes.RDLC)))
            bar.Controls.Add(MakeButton("Word", "cmdWord", Sub() RunReport(UpdateReportDataSetEventArgs.ReportTypes.Word)))
            bar.Controls.Add(MakeButton("Excel", "cmdExcel", Sub() RunReport(UpdateReportDataSetEventArgs.ReportTypes.Excel)))
            bar.Controls.Add(MakeButton("Nebeneinander", "cmdArrange", Sub() RaiseEvent ArrangeReportWindows(Me, EventArgs.Empty)))
            bar.Controls.Add(MakeButton("Alle minimieren", "cmdMinimize", Sub() RaiseEvent MinimizeReportWindows(Me, EventArgs.Empty)))
            bar.Controls.Add(MakeButton("Alle wiederherstellen", "cmdRestore", Sub() RaiseEvent RestoreReportWindows(Me, EventArgs.Empty)))
            Controls.Add(m_viewer)
            Controls.Add(bar)
        End Sub

        Private Shared Function MakeButton(text As String, name As String, click As Action) As Button
            Dim b As New Button With {.Text = text, .Name = name, .AutoSize = True}
            AddHandler b.Click, Sub(s, e) click()
            Return b
        End Function

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            ' Selected only now, so the caller's ReportNameChangedEvent handler sees the first choice.
            ReportControl.SelectFirst()
        End Sub

        ''' <summary>Whether the object choice can be changed (passed to the queries as @objekt).</summary>
        Public Property ComboObjEnabled As Boolean
            Get
                Return cmbObjects.Enabled
            End Get
            Set(value As Boolean)
                cmbObjects.Enabled = value
            End Set
        End Property

        ''' <summary>RKV ids selected in the drawing (a quoted SQL list), passed to the queries as @selectedobjects.</summary>
        Public Property SelectedObjects As String
            Get
                Return m_selectedObjects
            End Get
            Set(value As String)
                m_selectedObjects = If(value, "")
            End Set
        End Property

        ''' <summary>The ids offered in the object choice (at first the ids given to the constructor).</summary>
        Public Property ObjectList As String()
            Get
                Return cmbObjects.Items.Cast(Of String)().ToArray()
            End Get
            Set(value As String())
                Dim current = cmbObjects.Text
                cmbObjects.Items.Clear()
                cmbObjects.Items.AddRange(If(value, {}).Where(Function(s) Not String.IsNullOrEmpty(s)).Distinct().ToArray())
                If cmbObjects.Items.Contains(current) Then cmbObjects.Text = current Else If cmbObjects.Items.Count > 0 Then cmbObjects.SelectedIndex = 0
            End Set
        End Property

        ''' <summary>
        ''' RDLC: runs every data set of the chosen report and shows the tables. Word/Excel: raises the
        ''' event once with that type, so the plug-in writes the document (ReportPath is a same-named
        ''' .dotx/.docx template beside the report when there is one, else the report itself).
        ''' </summary>
        Private Sub RunReport(kind As UpdateReportDataSetEventArgs.ReportTypes)
            Dim name = ReportControl.SelectedReport
            If name = "" OrElse Not m_files.ContainsKey(name) Then Return
            Dim file = m_files(name)
            Try
                UseWaitCursor = True
                If kind <> UpdateReportDataSetEventArgs.ReportTypes.RDLC Then
                    Dim template = file
                    If kind = UpdateReportDataSetEventArgs.ReportTypes.Word Then
                        template = {".dotx", ".docx"}.Select(Function(x) Path.ChangeExtension(file, x)).Where(AddressOf IO.File.Exists).DefaultIfEmpty(file).First()
                    End If
                    RaiseEvent UpdateReportDataSetEvent(Me, New UpdateReportDataSetEventArgs With {.ReportName = name, .ReportPath = template, .DataSetName = "", .ReportType = kind})
                    Return
                End If

                m_viewer.LocalReport.ReportPath = file
                m_viewer.LocalReport.DataSources.Clear()
                For Each ds In XDocument.Load(file).Descendants().Where(Function(x) x.Name.LocalName = "DataSet")
                    Dim query = ds.Descendants().Where(Function(x) x.Name.LocalName = "CommandText").Select(Function(x) x.Value).FirstOrDefault()
                    Dim table = If(String.IsNullOrWhiteSpace(query), New DataTable(), RunQuery(query))
                    table.TableName = ds.@Name
                    Dim args As New UpdateReportDataSetEventArgs With {.ReportName = name, .ReportPath = file, .DataSetName = ds.@Name,
                        .ReportType = UpdateReportDataSetEventArgs.ReportTypes.RDLC, .Data = table}
                    RaiseEvent UpdateReportDataSetEvent(Me, args)
                    m_viewer.LocalReport.DataSources.Add(New ReportDataSource(ds.@Name, If(args.UpdatedData, args.Data)))
                Next
                Dim values = QueryParameters()
                Dim reportParams = m_viewer.LocalReport.GetParameters().Where(Function(p) values.ContainsKey("@" & p.Name)).
                    Select(Function(p) New ReportParameter(p.Name, values("@" & p.Name))).ToList()
                m_viewer.LocalReport.SetParameters(reportParams)
                m_viewer.RefreshReport()
            Catch ex As Exception
                LogHandler.ShowError(GetType(FReports), "Fehler beim Erstellen des Berichts " & name, ex)
            Finally
                UseWaitCursor = False
            End Try
        End Sub

        ''' <summary>The caller's SQL parameters plus the window's own: object choice, selection and date range.</summary>
        Private Function QueryParameters() As Dictionary(Of String, Object)
            Dim values As New Dictionary(Of String, Object)(SQLParameters, StringComparer.OrdinalIgnoreCase)
            values("@objekt") = cmbObjects.Text
            values("@selectedobjects") = m_selectedObjects
            If ReportControl.DateControlsShown Then
                values("@DatumVon") = ReportControl.DateFrom
                values("@DatumBis") = ReportControl.DateTo
            End If
            Return values
        End Function

        ''' <summary>Runs one report query; each @name it contains gets its value as a parameter.</summary>
        Private Function RunQuery(sql As String) As DataTable
            Dim table As New DataTable()
            Dim wasOpen = m_connection.State = ConnectionState.Open
            If Not wasOpen Then m_connection.Open()
            Try
                Using cmd = m_connection.CreateCommand()
                    cmd.CommandText = sql
                    For Each kv In QueryParameters()
                        If Regex.IsMatch(sql, Regex.Escape(kv.Key) & "(?![\w@$#])", RegexOptions.IgnoreCase) Then
                            Dim p = cmd.CreateParameter()
                            p.ParameterName = kv.Key
                            p.Value = If(kv.Value, DBNull.Value)
                            cmd.Parameters.Add(p)
                        End If
                    Next
                    ' Filled by hand, so the plug-ins may change every column (no read-only or length limits).
                    ' Columns are named as the query text writes them (the server may fold the case).
                    Dim written = SqlServerStandIn.TSqlRewriter.WrittenNames(sql)
                    Using r = cmd.ExecuteReader()
                        For i = 0 To r.FieldCount - 1
                            Dim n As String = Nothing
                            If Not written.TryGetValue(r.GetName(i), n) Then n = r.GetName(i)
                            table.Columns.Add(UniqueName(table, n), r.GetFieldType(i))
                        Next
                        Dim row(r.FieldCount - 1) As Object
                        While r.Read()
                            r.GetValues(row)
                            table.Rows.Add(row)
                        End While
                    End Using
                End Using
            Finally
                If Not wasOpen Then m_connection.Close()
            End Try
            table.AcceptChanges()
            Return table
        End Function

        Private Shared Function UniqueName(table As DataTable, name As String) As String
            Dim n = If(String.IsNullOrEmpty(name), "Column", name)
            Dim i = 1
            While table.Columns.Contains(n)
                i += 1
                n = name & i
            End While
            Return n
        End Function

    End Class

End Namespace
