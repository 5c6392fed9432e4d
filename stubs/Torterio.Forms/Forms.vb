' Stand-ins for the vendor framework's forms and their helper types: report window (FReports, ucReports,
' UpdateReportDataSetEventArgs), document form (FDoc), person selector, reference-quantity view, keyword
' editors, input box, generic grid, object sorting, inventory, multi-object selector, documents and
' follow-up dates. Working forms on the database, kept plain.
Imports System.Data.Common
Imports TORTERIO.PlugInLib
Imports TORTERIO.XMLStructure

Namespace TORTERIO.BLL.LROOE

    Public Enum enumSchlagwort
        Funktion
        Dokument
    End Enum

    Public Class UpdateReportDataSetEventArgs
        Inherits EventArgs
        Public Enum ReportTypes
            RDLC
            Word
            Excel
        End Enum
        Public Property ReportName As String
        Public Property ReportPath As String
        Public Property DataSetName As String
        Public Property ReportType As ReportTypes
        Public Property Data As DataTable
        Public Property UpdatedData As DataTable
    End Class

    ''' <summary>The host's report window (see FReports.vb in this folder for the work).</summary>
    Partial Public Class FReports
        Inherits Form
        Public Enum FilterScope
            Everything
            Liegenschaft
            LIEGENSCHAFTID
            Bezug
        End Enum
    End Class

    ''' <summary>The host's document form: documents of a category for one key.</summary>
    Partial Public Class FDoc
        Inherits Form
    End Class

End Namespace
