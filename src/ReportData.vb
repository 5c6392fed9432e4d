''' <summary>
''' Report data sets, each pairing a data set name with its query text.
''' </summary>
Public Class ReportDataInformation
    Public DataSources As New List(Of ReportDataSet)
End Class
Public Class ReportDataSet
    Public Query As String
    Public DataSetName As String
End Class
