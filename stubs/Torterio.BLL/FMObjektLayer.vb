' Stand-in for the vendor's object modules (TORTERIO.BLL.FMObjektLayer, TORTERIO.BLL.FMObjektHistorieLayer):
' object lists and names, floor names, the object report universe and the object history (T_OBJEKT_HISTORIE).
Imports TORTERIO.XMLStructure

Namespace TORTERIO.BLL

    Public Module FMObjektLayer

        ''' <summary>The objects of a property: OBJID and objektbezeichnung "BEZ (OBJID)".</summary>
        Public Function GetAlleObjekteZuEinerLiegenschaft(ds As TORTERIODataSource, liegId As String) As DataTable
            Dim dt = Query(ds, "SELECT LIEGID, OBJID, BEZ FROM T_OBJEKT WHERE LIEGID = @l ORDER BY OBJID", "@l", liegId)
            dt.Columns.Add("objektbezeichnung", GetType(String))
            For Each r As DataRow In dt.Rows
                r("objektbezeichnung") = (Text(r("BEZ")).Trim() & " (" & Text(r("OBJID")).Trim() & ")").Trim()
            Next
            Return dt
        End Function

        ''' <summary>Objects with rkv_id "LIEGID-OBJID" and obj_name_clean (BEZ without line breaks, the
        ''' OBJID when empty); only those of liegId and of the quoted or plain list objIds when given.</summary>
        Public Function SelectObjektList(ds As TORTERIODataSource, includeAufgelassene As Boolean, cleanNames As Boolean, liegId As String, objIds As String) As DataTable
            Dim pairs As New List(Of Object)
            Dim sql = "SELECT LIEGID, OBJID, BEZ, EIGENTUEMER FROM T_OBJEKT WHERE 1 = 1"
            If Not includeAufgelassene Then sql &= " AND (EIGENTUEMER IS NULL OR EIGENTUEMER <> 'AUFGELASSEN') AND AUFGELASSENDATUM IS NULL"
            If Text(liegId) <> "" Then sql &= " AND LIEGID = @l" : pairs.AddRange({"@l", liegId})
            Dim dt = Query(ds, sql & " ORDER BY LIEGID, OBJID", pairs.ToArray())
            dt.Columns.Add("rkv_id", GetType(String))
            dt.Columns.Add("obj_name_clean", GetType(String))
            Dim wanted = SplitIds(objIds)
            For Each r In dt.Rows.Cast(Of DataRow)().ToList()
                r("rkv_id") = Text(r("LIEGID")).Trim() & "-" & Text(r("OBJID")).Trim()
                If wanted.Count > 0 AndAlso Not wanted.Contains(CStr(r("rkv_id"))) Then r.Delete() : Continue For
                Dim name = If(cleanNames, FMLiegenschaftsLayer.CleanName(r("BEZ")), Text(r("BEZ")))
                r("obj_name_clean") = If(name = "", Text(r("OBJID")).Trim(), name)
            Next
            dt.AcceptChanges()
            Return dt
        End Function

        ''' <summary>The floors of the project tree (rkv_key "liegid-objid-floor") with their name.</summary>
        Public Function SelectGeschossNameList(ds As TORTERIODataSource) As DataTable
            Return Query(ds, "SELECT RKV_KEY AS rkv_key, isnull(NAME, '') AS name FROM fmsProject WHERE RKV_KEY LIKE '%-%-%' AND RKV_KEY NOT LIKE '%-%-%-%' ORDER BY RKV_KEY")
        End Function

        ''' <summary>The objects of the quoted list "'liegid-objid',..." with their property's data, for
        ''' Word/Excel reports: tables "Objekte" and "Liegenschaften" of DataSet "ObjUniverse".</summary>
        Public Function GetObjUniverse(ds As TORTERIODataSource, objIds As String) As DataSet
            Dim pairs As New List(Of Object)
            Dim conds As New List(Of String)
            For Each id In SplitIds(objIds)
                Dim i = id.IndexOf("-"c)
                If i < 0 Then Continue For
                conds.Add(String.Format("(o.LIEGID = @l{0} AND o.OBJID = @o{0})", conds.Count))
                pairs.AddRange({"@l" & (conds.Count - 1), id.Substring(0, i), "@o" & (conds.Count - 1), id.Substring(i + 1)})
            Next
            Dim where = If(conds.Count = 0, "1 = 0", String.Join(" OR ", conds))
            Dim result As New DataSet("ObjUniverse")
            Dim objekte = Query(ds, "SELECT l.WIRTSCHAFTSKOERPER, l.OBJEKTTYP, o.* FROM T_OBJEKT o LEFT JOIN T_LIEGENSCHAFT l ON l.LIEGID = o.LIEGID WHERE " & where & " ORDER BY o.LIEGID, o.OBJID", pairs.ToArray())
            objekte.TableName = "Objekte"
            Dim liegenschaften = Query(ds, "SELECT * FROM T_LIEGENSCHAFT WHERE LIEGID IN (SELECT o.LIEGID FROM T_OBJEKT o WHERE " & where & ") ORDER BY LIEGID", pairs.ToArray())
            liegenschaften.TableName = "Liegenschaften"
            result.Tables.Add(objekte)
            result.Tables.Add(liegenschaften)
            Return result
        End Function

    End Module

    Public Module FMObjektHistorieLayer

        ''' <summary>History entries (all for id -1), of one property and object when given, with the
        ''' names of property, object and project; IsObjekt tells object from property entries.</summary>
        Public Function SelectObjHistorie(ds As TORTERIODataSource, id As Integer, liegId As String, objId As String) As DataTable
            Dim pairs As New List(Of Object)
            Dim sql = "SELECT h.ID, h.LIEGID, h.OBJID, h.IM, h.BIS, h.EREIGNIS, h.PROJEKTNUMMER, l.OBJEKTTYP AS Objekttyp, l.WIRTSCHAFTSKOERPER AS Wirtschaftskoerper, o.BEZ, p.NAME AS Projektname " &
                      "FROM T_OBJEKT_HISTORIE h LEFT JOIN T_LIEGENSCHAFT l ON l.LIEGID = h.LIEGID LEFT JOIN T_OBJEKT o ON o.LIEGID = h.LIEGID AND o.OBJID = h.OBJID " &
                      "LEFT JOIN fmsProject p ON CAST(p.ID AS nvarchar(20)) = h.PROJEKTNUMMER WHERE 1 = 1"
            If id <> -1 Then sql &= " AND h.ID = @id" : pairs.AddRange({"@id", id})
            If Text(liegId) <> "" Then sql &= " AND h.LIEGID = @l" : pairs.AddRange({"@l", liegId})
            If Text(objId) <> "" Then sql &= " AND h.OBJID = @o" : pairs.AddRange({"@o", objId})
            Dim dt = Query(ds, sql & " ORDER BY h.LIEGID, h.OBJID, h.IM", pairs.ToArray())
            dt.Columns.Add("RKVID", GetType(String))
            dt.Columns.Add("IsObjekt", GetType(String))
            For Each r As DataRow In dt.Rows
                Dim obj = Text(r("OBJID")).Trim()
                r("RKVID") = Text(r("LIEGID")).Trim() & If(obj = "", "", "-" & obj)
                r("IsObjekt") = If(obj = "" OrElse obj = "000", "Liegenschaft", "Objekt")
            Next
            Return dt
        End Function

        ''' <summary>All properties as LIEGID / ANZEIGE "LIEGID - name".</summary>
        Public Function SelectObjHistorieLiegId(ds As TORTERIODataSource) As DataTable
            Dim dt = Query(ds, "SELECT LIEGID, WIRTSCHAFTSKOERPER FROM T_LIEGENSCHAFT ORDER BY LIEGID")
            Return WithDisplay(dt, "LIEGID", "WIRTSCHAFTSKOERPER")
        End Function

        ''' <summary>"000" (the property itself) and the objects of the property as OBJID / ANZEIGE.</summary>
        Public Function SelectObjHistorieObjId(ds As TORTERIODataSource, liegId As Object) As DataTable
            Dim dt = Query(ds, "SELECT OBJID, BEZ FROM T_OBJEKT WHERE LIEGID = @l ORDER BY OBJID", "@l", Text(liegId))
            If dt.Columns.Count = 0 Then dt.Columns.Add("OBJID", GetType(String)) : dt.Columns.Add("BEZ", GetType(String))
            Dim r = dt.NewRow()
            r("OBJID") = "000" : r("BEZ") = "Liegenschaft"
            dt.Rows.InsertAt(r, 0)
            Return WithDisplay(dt, "OBJID", "BEZ")
        End Function

        ''' <summary>The projects of the property's project tree as Projektnr (project id) / ANZEIGE, after
        ''' the entry 0 "(kein Projekt)".</summary>
        Public Function SelectObjProjeNr(ds As TORTERIODataSource, liegId As Object) As DataTable
            Dim l = Text(liegId).Trim()
            Dim src = Query(ds, "SELECT ID, RKV_KEY, NAME FROM fmsProject WHERE RKV_KEY = @l OR RKV_KEY LIKE @pattern ORDER BY RKV_KEY", "@l", l, "@pattern", l & "-%")
            Dim dt As New DataTable()
            dt.Columns.Add("Projektnr", GetType(String))
            dt.Columns.Add("ANZEIGE", GetType(String))
            dt.Rows.Add("0", "(kein Projekt)")
            If l <> "" Then
                For Each r As DataRow In src.Rows
                    dt.Rows.Add(Text(r("ID")), (Text(r("RKV_KEY")).Trim() & " " & Text(r("NAME")).Trim()).Trim())
                Next
            End If
            Return dt
        End Function

        ''' <summary>The distinct event texts used so far (for completion).</summary>
        Public Function SelectObjHistorieDistEreignis(ds As TORTERIODataSource) As DataTable
            Return Query(ds, "SELECT DISTINCT EREIGNIS FROM T_OBJEKT_HISTORIE WHERE EREIGNIS IS NOT NULL ORDER BY EREIGNIS")
        End Function

        Public Function InsertObjHistorie(ds As TORTERIODataSource, liegId As String, objId As String, vom As String, bis As String, ereignis As String, projektNr As String) As Boolean
            Return Exec(ds, "INSERT INTO T_OBJEKT_HISTORIE (LIEGID, OBJID, IM, BIS, EREIGNIS, PROJEKTNUMMER) VALUES (@l, @o, @im, @bis, @e, @p)",
                        "@l", liegId, "@o", objId, "@im", vom, "@bis", bis, "@e", ereignis, "@p", projektNr) > 0
        End Function

        Public Function UpdateObjHistorie(ds As TORTERIODataSource, liegId As String, objId As String, vom As String, bis As String, ereignis As String, projektNr As String, id As Integer) As Boolean
            Return Exec(ds, "UPDATE T_OBJEKT_HISTORIE SET LIEGID = @l, OBJID = @o, IM = @im, BIS = @bis, EREIGNIS = @e, PROJEKTNUMMER = @p WHERE ID = @id",
                        "@l", liegId, "@o", objId, "@im", vom, "@bis", bis, "@e", ereignis, "@p", projektNr, "@id", id) > 0
        End Function

        Public Function DeleteObjHistorie(ds As TORTERIODataSource, id As Integer) As Boolean
            Return Exec(ds, "DELETE FROM T_OBJEKT_HISTORIE WHERE ID = @id", "@id", id) > 0
        End Function

        ''' <summary>Adds column ANZEIGE "key - name" (just the key when the name is empty).</summary>
        Private Function WithDisplay(dt As DataTable, keyColumn As String, nameColumn As String) As DataTable
            If Not dt.Columns.Contains(keyColumn) Then dt.Columns.Add(keyColumn, GetType(String))
            dt.Columns.Add("ANZEIGE", GetType(String))
            For Each r As DataRow In dt.Rows
                Dim name = If(dt.Columns.Contains(nameColumn), FMLiegenschaftsLayer.CleanName(r(nameColumn)), "")
                r("ANZEIGE") = Text(r(keyColumn)).Trim() & If(name = "", "", " - " & name)
            Next
            Return dt
        End Function

    End Module

End Namespace
