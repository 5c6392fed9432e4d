' Stand-in for the vendor's report output helpers (TORTERIO.BLL.Report): the Word and Excel exports
' of report data. Word files are written with DocumentFormat.OpenXml, Excel files with ClosedXML.
' The data source argument is only passed through, so it is taken As Object.
Imports System.IO
Imports ClosedXML.Excel
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing

Namespace TORTERIO.BLL.Report

    Public NotInheritable Class Word

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Writes outFile, a .docx holding the rows of table under a header row of column captions:
        ''' a copy of the template (a .docx or .dotx file) with the table added at its end, or a new
        ''' document when there is no such template.
        ''' </summary>
        Public Shared Sub NewWordFromTemplate(ds As Object, templatePath As String, outFile As String, table As DataTable)
            Dim ext = If(File.Exists(templatePath), Path.GetExtension(templatePath).ToLowerInvariant(), "")
            If ext = ".docx" OrElse ext = ".dotx" Then
                File.Copy(templatePath, outFile, True)
            Else
                Using doc = WordprocessingDocument.Create(outFile, WordprocessingDocumentType.Document)
                    doc.AddMainDocumentPart().Document = New W.Document(New W.Body())
                End Using
            End If

            Using doc = WordprocessingDocument.Open(outFile, True)
                If ext = ".dotx" Then doc.ChangeDocumentType(WordprocessingDocumentType.Document)
                Dim t As New W.Table(New W.TableProperties(New W.TableBorders(
                    New W.TopBorder With {.Val = W.BorderValues.Single},
                    New W.BottomBorder With {.Val = W.BorderValues.Single},
                    New W.LeftBorder With {.Val = W.BorderValues.Single},
                    New W.RightBorder With {.Val = W.BorderValues.Single},
                    New W.InsideHorizontalBorder With {.Val = W.BorderValues.Single},
                    New W.InsideVerticalBorder With {.Val = W.BorderValues.Single})))
                t.AppendChild(Row(table.Columns.Cast(Of DataColumn).Select(Function(c) c.Caption)))
                For Each r As DataRow In table.Rows
                    t.AppendChild(Row(r.ItemArray.Select(Function(v) Convert.ToString(v))))
                Next
                ' The section properties must stay the last element of the body.
                Dim body = doc.MainDocumentPart.Document.Body
                Dim sect = body.GetFirstChild(Of W.SectionProperties)()
                If sect Is Nothing Then body.AppendChild(t) Else body.InsertBefore(t, sect)
                doc.MainDocumentPart.Document.Save()
            End Using
        End Sub

        Private Shared Function Row(texts As IEnumerable(Of String)) As W.TableRow
            Return New W.TableRow(texts.Select(Function(s) New W.TableCell(New W.Paragraph(New W.Run(New W.Text(s) With {.Space = SpaceProcessingModeValues.Preserve})))))
        End Function

        ''' <summary>
        ''' Display names by column name for the report data set dataSetName, which the callers put
        ''' into the column captions: the lookup rows (t_fms_lookup) whose module is the data set.
        ''' </summary>
        Public Shared Function GetColumnDisplayNames(ds As Object, kind As Integer, dataSetName As String) As Dictionary(Of String, String)
            Dim result As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim dt As DataTable = ds.RunQuery("SELECT name, display_name FROM t_fms_lookup WHERE modul = @modul AND display_name IS NOT NULL", ds.GetNewParameter("@modul", dataSetName))
            If dt IsNot Nothing Then
                For Each r As DataRow In dt.Rows
                    result(CStr(r("name"))) = CStr(r("display_name"))
                Next
            End If
            Return result
        End Function

    End Class

    Public NotInheritable Class Excel

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Writes config.OutPutPath, an .xlsx with one sheet per table of data (named after the
        ''' table); with header, row 1 holds the column captions.
        ''' </summary>
        Public Shared Sub WriteExcel(ds As Object, data As DataSet, config As ExcelReportConfig, header As Boolean)
            Using wb As New XLWorkbook()
                For Each t As DataTable In data.Tables
                    Dim name = If(t.TableName = "", "Tabelle" & (wb.Worksheets.Count + 1), t.TableName)
                    Dim ws = wb.Worksheets.Add(Left(name, 31))
                    Dim row = 1
                    If header Then
                        For c = 0 To t.Columns.Count - 1
                            ws.Cell(1, c + 1).Value = t.Columns(c).Caption
                        Next
                        row = 2
                    End If
                    For Each r As DataRow In t.Rows
                        For c = 0 To t.Columns.Count - 1
                            ws.Cell(row, c + 1).Value = XLCellValue.FromObject(r(c))
                        Next
                        row += 1
                    Next
                Next
                wb.SaveAs(config.OutPutPath)
            End Using
        End Sub

    End Class

    ''' <summary>Where an Excel export of a report goes: My Documents, report name plus timestamp.</summary>
    Public Class ExcelReportConfig

        Public Sub New(reportName As String, reportPath As String)
            OutPutPath = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments),
                                      reportName & "_" & Now.ToString("yyyyMMddhhmmss") & ".xlsx")
        End Sub

        Public ReadOnly Property OutPutPath As String

    End Class

End Namespace
