Imports GarlaRen

''' <summary>Jobs 1–19: the property list of LIGMan.</summary>
Public Class LIGManTests

    Private Shared Sub AddProperty(liegId As String, wirtschaftseinheit As String, eigentuemer As String)
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT (LIEGID, Wirtschaftskoerper, Eigentuemer, Objekttyp, Strasse, Hausnr, PLZ, Ort) VALUES (@p0, @p1, @p2, 'Amt', 'Hauptstraße', '1', '4020', 'Linz')", liegId, wirtschaftseinheit, eigentuemer)
    End Sub

    Private Shared Function ListedIds(lig As LIGMan) As List(Of String)
        Return lig.dgLIG.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("colLigID").Value)).ToList()
    End Function

    <Fact>
    Public Sub Load_ListsPropertiesWithoutAufgelassene()
        AddProperty("100001", "Amtshaus Nord", "Land")
        AddProperty("100002", "Altes Lager", "AUFGELASSEN")
        Using window As New Form()
            Dim lig = TestHost.ShowPlugIn(Of LIGMan)(window)
            Dim ids = ListedIds(lig)
            Assert.Contains("100001", ids)
            Assert.DoesNotContain("100002", ids)
        End Using
    End Sub

End Class
