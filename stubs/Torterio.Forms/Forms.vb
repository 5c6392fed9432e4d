' Stand-ins for the vendor framework's forms and their helper types: the report window (FReports, its
' event arguments UpdateReportDataSetEventArgs; work in FReports.vb), the document form (FDoc; FDoc.vb),
' the keyword kinds (enumSchlagwort). The other forms are in SmallForms.vb, BllForms.vb and
' PersonSelector.vb. Working forms on the database, kept plain.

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

    ''' <summary>The host's document form: documents of a category for one key (see FDoc.vb).</summary>
    Partial Public Class FDoc
        Inherits Form
    End Class

End Namespace
