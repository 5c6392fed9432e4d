' Stand-in for Microsoft.Reporting.WinForms (the RDLC report viewer). It cannot render RDLC: it shows each
' data source of the local report as a table, with the report's parameters above them.
Imports System.Xml.Linq

Namespace Microsoft.Reporting.WinForms

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object
        Public Sub New(name As String, value As Object)
            Me.Name = name : Me.Value = value
        End Sub
    End Class

    Public Class ReportParameter
        Public Property Name As String
        Public Property Values As New List(Of String)
        Public Sub New(name As String, value As Object)
            Me.Name = name
            Values.Add(If(value Is Nothing, Nothing, value.ToString()))
        End Sub
    End Class

    Public Class ReportParameterInfo
        Public Property Name As String
        Public Property Prompt As String
        Public Property Values As New List(Of String)
    End Class

    Public Class ReportParameterInfoCollection
        Inherits List(Of ReportParameterInfo)
    End Class

    Public Class LocalReport
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
        Public Property ReportPath As String
        Private ReadOnly m_values As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)

        ''' <summary>The parameters the report definition declares, with the values set so far.</summary>
        Public Function GetParameters() As ReportParameterInfoCollection
            Dim result As New ReportParameterInfoCollection()
            ' A missing or unset report path gives an empty list here, whereas the real
            ' LocalReport throws when no report definition has been given.
            If String.IsNullOrEmpty(ReportPath) OrElse Not IO.File.Exists(ReportPath) Then Return result
            For Each p In XDocument.Load(ReportPath).Descendants().Where(Function(x) x.Name.LocalName = "ReportParameter")
                Dim info As New ReportParameterInfo With {.Name = p.@Name}
                info.Prompt = p.Elements().Where(Function(x) x.Name.LocalName = "Prompt").Select(Function(x) x.Value).FirstOrDefault()
                If m_values.ContainsKey(info.Name) Then info.Values.AddRange(m_values(info.Name))
                result.Add(info)
            Next
            Return result
        End Function

        Public Sub SetParameters(parameters As IEnumerable(Of ReportParameter))
            For Each p In parameters
                ' Any name is stored here, even one the report does not declare; the real
                ' SetParameters throws for a parameter that is not defined in the report.
                m_values(p.Name) = p.Values
            Next
        End Sub
    End Class

    Public Class ReportViewer
        Inherits UserControl
        Public ReadOnly Property LocalReport As New LocalReport()
        Private ReadOnly m_panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False}

        Public Sub New()
            Controls.Add(m_panel)
        End Sub

        ''' <summary>Shows the report's parameters and one grid a data source.</summary>
        Public Sub RefreshReport()
            m_panel.Controls.Clear()
            m_panel.Controls.Add(New Label With {.AutoSize = True, .Text = IO.Path.GetFileNameWithoutExtension(If(LocalReport.ReportPath, "")) & " " &
                String.Join(", ", LocalReport.GetParameters().Select(Function(p) p.Name & "=" & String.Join(";", p.Values)))})
            For Each src In LocalReport.DataSources
                m_panel.Controls.Add(New Label With {.AutoSize = True, .Text = src.Name, .Font = New Font(Font, FontStyle.Bold)})
                m_panel.Controls.Add(New DataGridView With {.DataSource = src.Value, .ReadOnly = True, .Width = Math.Max(200, Width - 30), .Height = 200, .Name = src.Name})
            Next
        End Sub
    End Class

End Namespace
