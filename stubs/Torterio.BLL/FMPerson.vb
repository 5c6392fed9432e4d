' Stand-in for the vendor's person modules (TORTERIO.BLL.FMPerson, TORTERIO.BLL.FMPersonVirtuelle):
' person names from PNR lists, new persons and the members of virtual (group) persons in T_FMS_PERSON*.
Imports TORTERIO.XMLStructure

Namespace TORTERIO.BLL

    Public Module FMPerson

        ''' <summary>The names (ident, else "first last") of the persons in a PNR list, in list order, joined by ", ".</summary>
        Public Function PNRs2Names(ds As TORTERIODataSource, pnrs As Object, separator As String) As String
            Dim list = Text(pnrs).Split({If(String.IsNullOrEmpty(separator), ";", separator)}, StringSplitOptions.RemoveEmptyEntries).
                Select(Function(p) p.Trim()).Where(Function(p) p <> "").Distinct().ToList()
            If list.Count = 0 Then Return ""
            Dim pairs As New List(Of Object)
            Dim dt = Query(ds, "SELECT PNR, RTRIM(IDENT) AS IDENT, VNAM, FNAM FROM T_FMS_PERSON WHERE PNR IN (" & InList("p", list, pairs) & ")", pairs.ToArray())
            Dim names As New List(Of String)
            For Each p In list
                Dim row = dt.Rows.Cast(Of DataRow)().FirstOrDefault(Function(r) String.Equals(Text(r("PNR")).Trim(), p, StringComparison.OrdinalIgnoreCase))
                If row Is Nothing Then Continue For
                Dim name = Text(row("IDENT")).Trim()
                If name = "" Then name = (Text(row("VNAM")).Trim() & " " & Text(row("FNAM")).Trim()).Trim()
                names.Add(name)
            Next
            Return String.Join(", ", names)
        End Function

        ''' <summary>The next free person number: one above the highest numeric PNR.</summary>
        Public Function GetNextPNR(ds As TORTERIODataSource, virtuell As Boolean, persType As Integer) As String
            Dim max As Long = 0
            For Each r As DataRow In Query(ds, "SELECT PNR FROM T_FMS_PERSON").Rows
                Dim n As Long
                If Long.TryParse(Text(r("PNR")).Trim(), n) AndAlso n > max Then max = n
            Next
            Return (max + 1).ToString()
        End Function

        ''' <summary>Adds a person; its ident is "vnam fnam".</summary>
        Public Function InsertPerson(ds As TORTERIODataSource, pnr As String, vnam As Object, fnam As String, aktiv As Integer, virtuell As Boolean, persType As Integer) As Boolean
            Return Exec(ds, "INSERT INTO T_FMS_PERSON (PNR, IDENT, VNAM, FNAM, PERSTYPE, AKTIV, VIRTUELL) VALUES (@pnr, @ident, @vnam, @fnam, @typ, @aktiv, @virtuell)",
                        "@pnr", pnr, "@ident", (Text(vnam) & " " & fnam).Trim(), "@vnam", Text(vnam), "@fnam", fnam, "@typ", persType, "@aktiv", aktiv, "@virtuell", If(virtuell, 1, 0)) > 0
        End Function

    End Module

    Public Module FMPersonVirtuelle

        ''' <summary>Makes person zuwPnr a member of the virtual person refPnr.</summary>
        Public Function InsertVirtuellePerson(ds As TORTERIODataSource, refPnr As Object, zuwPnr As Object, userId As Integer) As Boolean
            Return Exec(ds, "INSERT INTO T_FMS_PERSON_VIRTUELLE (REFPNR, ZUWPNR, CRUID, CRDAT) VALUES (@ref, @zuw, @uid, @dat)",
                        "@ref", Text(refPnr), "@zuw", Text(zuwPnr), "@uid", userId, "@dat", Date.Now) > 0
        End Function

    End Module

End Namespace
