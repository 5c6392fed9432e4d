' Stand-in for the vendor's property module (TORTERIO.BLL.FMLiegenschaftsLayer): property lists and
' labels, assigned parcels (with their SQL), the report universe and the area figures of a property
' taken from the current drawing items (T_ITEMS_AREA, 'KEY:value' attributes).
Imports TORTERIO.XMLStructure

Namespace TORTERIO.BLL

    Public Module FMLiegenschaftsLayer

        ''' <summary>Drawing layers (GEWERK_ID) of windows, doors, paved and green areas.</summary>
        Friend Const GewerkFenster As Integer = 20
        Friend Const GewerkTueren As Integer = 21
        Friend Const GewerkBefestigt As Integer = 91
        Friend Const GewerkGruen As Integer = 92
        Friend Const PersTypeIntern As Integer = 1
        Friend Const PersTypeExtern As Integer = 2

#Region "Properties and objects"

        ''' <summary>All properties (without the abandoned ones unless includeAufgelassene, optionally only
        ''' the ids of the comma list liegIds) with their name cleaned of line breaks as name_clean.</summary>
        Public Function SelectLiegList(ds As TORTERIODataSource, includeAufgelassene As Boolean, liegIds As String) As DataTable
            Dim pairs As New List(Of Object)
            Dim sql = "SELECT ID, LIEGID, WIRTSCHAFTSKOERPER, STRASSE, HAUSNR, PLZ, ORT, EIGENTUEMER FROM T_LIEGENSCHAFT WHERE 1 = 1"
            If Not includeAufgelassene Then sql &= " AND (EIGENTUEMER IS NULL OR EIGENTUEMER <> 'AUFGELASSEN')"
            Dim ids = SplitIds(liegIds)
            If ids.Count > 0 Then sql &= " AND LIEGID IN (" & InList("l", ids, pairs) & ")"
            Dim dt = Query(ds, sql & " ORDER BY LIEGID", pairs.ToArray())
            dt.Columns.Add("name_clean", GetType(String))
            For Each r As DataRow In dt.Rows
                r("name_clean") = CleanName(r("WIRTSCHAFTSKOERPER"))
            Next
            Return dt
        End Function

        Friend Function CleanName(v As Object) As String
            Return String.Join(" ", Text(v).Split({vbCr, vbLf, vbTab}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) s.Trim())).Trim()
        End Function

        ''' <summary>"LIEGID - Wirtschaftskörper, Straße Hausnr, PLZ Ort" of a property, the parts as asked.</summary>
        Public Function GetLiegDaten(ds As TORTERIODataSource, liegId As String, mitWirtschaftskoerper As Boolean, mitAdresse As Boolean) As String
            Dim dt = Query(ds, "SELECT LIEGID, WIRTSCHAFTSKOERPER, STRASSE, HAUSNR, PLZ, ORT FROM T_LIEGENSCHAFT WHERE LIEGID = @l", "@l", liegId)
            If dt.Rows.Count = 0 Then Return Text(liegId)
            Dim r = dt.Rows(0)
            Dim s = Text(r("LIEGID")).Trim()
            If mitWirtschaftskoerper AndAlso Text(r("WIRTSCHAFTSKOERPER")).Trim() <> "" Then s &= " - " & CleanName(r("WIRTSCHAFTSKOERPER"))
            If mitAdresse Then
                Dim street = (Text(r("STRASSE")).Trim() & " " & Text(r("HAUSNR")).Trim()).Trim()
                Dim town = (Text(r("PLZ")).Trim() & " " & Text(r("ORT")).Trim()).Trim()
                Dim adr = String.Join(", ", {street, town}.Where(Function(x) x <> ""))
                If adr <> "" Then s &= ", " & adr
            End If
            Return s
        End Function

        ''' <summary>The objects of a property (OBJID, BEZ), in OBJID order.</summary>
        Public Function GetObjekteByLiegId(ds As TORTERIODataSource, liegId As String) As DataTable
            Return Query(ds, "SELECT LIEGID, OBJID, BEZ FROM T_OBJEKT WHERE LIEGID = @l ORDER BY OBJID", "@l", liegId)
        End Function

        ''' <summary>The full row of one object.</summary>
        Public Function GetObjekteByLiegIUndObjektId(ds As TORTERIODataSource, liegId As String, objId As String) As DataTable
            Return Query(ds, "SELECT * FROM T_OBJEKT WHERE LIEGID = @l AND OBJID = @o", "@l", liegId, "@o", objId)
        End Function

#End Region

#Region "Assigned parcels"

        ''' <summary>SQL (parameter @liegid) of the parcels assigned from the land register: place names,
        ''' number of usage sections (AbschnittAnz) and their area sum (SumFLAECHE).</summary>
        Public Function GetLiegZugwGrst_SS_SQL() As String
            Return "SELECT z.LIEGID, z.KGNR, z.GSTNR, z.EZNR, z.INVERKAUF, kg.KGBEZ, bez.BEZNAME, gem.GEMNAME," & vbCrLf &
                   " RTRIM(isnull(bez.BEZNAME, '')) + '/' + RTRIM(isnull(gem.GEMNAME, '')) AS BEZGEM," & vbCrLf &
                   " RTRIM(z.KGNR) + '/' + RTRIM(isnull(kg.KGBEZ, '')) AS KGKG," & vbCrLf &
                   " (SELECT CAST(count(*) AS int) FROM LDB_TBLBENUETZABSCHN a WHERE a.KGNR = z.KGNR AND a.GSTNR = z.GSTNR AND a.EZNR = z.EZNR) AS AbschnittAnz," & vbCrLf &
                   " (SELECT CAST(isnull(sum(CASE WHEN IsNumeric(a.FLAECHE) = 1 THEN CAST(a.FLAECHE AS float) ELSE 0 END), 0) AS float) FROM LDB_TBLBENUETZABSCHN a WHERE a.KGNR = z.KGNR AND a.GSTNR = z.GSTNR AND a.EZNR = z.EZNR) AS SumFLAECHE" & vbCrLf &
                   "FROM T_LIEG_ZUW_GRST z" & vbCrLf &
                   " LEFT JOIN LDB_TBLKG kg ON kg.KGNR = z.KGNR" & vbCrLf &
                   " LEFT JOIN LDB_TABEZ bez ON bez.BDLNR = kg.BDLNR AND bez.BEZNR = kg.BEZNR" & vbCrLf &
                   " LEFT JOIN LDB_TAGEM gem ON gem.BDLNR = kg.BDLNR AND gem.BEZNR = kg.BEZNR AND gem.GEMNR = kg.GEMNR" & vbCrLf &
                   "WHERE z.LIEGID = @liegid" & vbCrLf &
                   "ORDER BY z.KGNR, z.GSTNR"
        End Function

        ''' <summary>SQL (parameter @liegid) of the manually entered parcels, with the same types for the
        ''' columns both lists share (the callers merge them).</summary>
        Public Function GetsqlLiegZugwGrst_Man_SQL() As String
            Return "SELECT m.AUTOID AS AutoID, m.LIEGID, m.KGNR, m.GSTNR, m.EZNR, m.INVERKAUF, m.KGBEZ, m.BEZNAME, m.GEMNAME," & vbCrLf &
                   " RTRIM(isnull(m.BEZNAME, '')) + '/' + RTRIM(isnull(m.GEMNAME, '')) AS BEZGEM," & vbCrLf &
                   " RTRIM(isnull(m.KGNR, '')) + '/' + RTRIM(isnull(m.KGBEZ, '')) AS KGKG," & vbCrLf &
                   " CAST(isnull(m.ABSCHNITTANZ, 0) AS int) AS AbschnittAnz," & vbCrLf &
                   " CAST(isnull(m.SUMFLAECHE, 0) AS float) AS SumFLAECHE," & vbCrLf &
                   " m.EIGENTUEMER, m.BEMERKUNG, m.WIDMUNG1, m.fläche1, m.WIDMUNG2, m.fläche2, m.WIDMUNG3, m.BEBAUT, m.bebautefläche," & vbCrLf &
                   " m.REK, m.BPLAN, m.MAXGFZ, m.BEMERKUNG1, m.BEMERKUNG2" & vbCrLf &
                   "FROM T_LIEG_ZUW_GRST_MANUELL m" & vbCrLf &
                   "WHERE m.LIEGID = @liegid" & vbCrLf &
                   "ORDER BY m.KGNR, m.GSTNR"
        End Function

        Public Function GetLiegZugwGrst(ds As TORTERIODataSource, liegId As String) As DataTable
            Return Query(ds, GetLiegZugwGrst_SS_SQL(), "@liegid", liegId)
        End Function

        Public Function GetLiegZugwGrst_Man(ds As TORTERIODataSource, liegId As String) As DataTable
            Return Query(ds, GetsqlLiegZugwGrst_Man_SQL(), "@liegid", liegId)
        End Function

#End Region

#Region "Report universe"

        ''' <summary>The data of the properties in the comma list liegIds for Word/Excel reports: tables
        ''' "Liegenschaften", "Objekte" and "Grundstuecke" of DataSet "LigUniverse".</summary>
        Public Function GetLigUniverse(ds As TORTERIODataSource, liegIds As String) As DataSet
            Dim ids = SplitIds(liegIds)
            Dim pairs As New List(Of Object)
            Dim idList = InList("l", ids, pairs)
            Dim result As New DataSet("LigUniverse")
            For Each t In {New String() {"Liegenschaften", "SELECT * FROM T_LIEGENSCHAFT WHERE LIEGID IN ({0}) ORDER BY LIEGID"},
                           New String() {"Objekte", "SELECT * FROM T_OBJEKT WHERE LIEGID IN ({0}) ORDER BY LIEGID, OBJID"},
                           New String() {"Grundstuecke", "SELECT * FROM T_LIEG_ZUW_GRST WHERE LIEGID IN ({0}) ORDER BY LIEGID, KGNR, GSTNR"}}
                Dim dt = Query(ds, String.Format(t(1), idList), pairs.ToArray())
                dt.TableName = t(0)
                result.Tables.Add(dt)
            Next
            Return result
        End Function

#End Region

#Region "Area figures"

        ''' <summary>Number (cnt) and area sum in m² (summe) of the property's items of a drawing layer.</summary>
        Public Function GetData(gewerk As Integer, liegId As String, ds As TORTERIODataSource) As DataTable
            Dim items = FMCommon.AreaItems(ds, liegId, gewerk, Nothing)
            Return CountSum(items.Rows.Count, items.Rows.Cast(Of DataRow)().Sum(Function(r) CDbl(r("FLAECHE"))))
        End Function

        Private Function CountSum(cnt As Integer, summe As Double) As DataTable
            Dim dt As New DataTable()
            dt.Columns.Add("cnt", GetType(Integer))
            dt.Columns.Add("summe", GetType(Double))
            dt.Rows.Add(cnt, summe)
            Return dt
        End Function

        ''' <summary>Number (cnt) and opening area in cm² (summe = sum of BREITE x HOEHE, in cm) of the windows.</summary>
        Public Function GetData_FensterSum(ds As TORTERIODataSource, liegId As String) As DataTable
            Return Openings(ds, liegId, GewerkFenster)
        End Function

        Public Function GetData_TuerenSum(ds As TORTERIODataSource, liegId As String) As DataTable
            Return Openings(ds, liegId, GewerkTueren)
        End Function

        Private Function Openings(ds As TORTERIODataSource, liegId As String, gewerk As Integer) As DataTable
            Dim items = FMCommon.AreaItems(ds, liegId, gewerk, Nothing)
            Return CountSum(items.Rows.Count, items.Rows.Cast(Of DataRow)().Sum(Function(r) Num(AttValue(r("ATTRIBUTES"), "BREITE:")) * Num(AttValue(r("ATTRIBUTES"), "HOEHE:"))))
        End Function

        ''' <summary>summe_new: area sum from the items' FLAECHE; summe_old: from LAENGE x BREITE of the items
        ''' without FLAECHE (older drawings). NULL where no item counts.</summary>
        Private Function NewOld(ds As TORTERIODataSource, liegId As String, gewerk As Integer) As DataTable
            Dim items = FMCommon.AreaItems(ds, liegId, gewerk, Nothing).Rows.Cast(Of DataRow)().ToList()
            Dim withArea = items.Where(Function(r) AttValue(r("ATTRIBUTES"), "FLAECHE:") <> "").ToList()
            Dim without = items.Except(withArea).ToList()
            Dim dt As New DataTable()
            dt.Columns.Add("summe_new", GetType(Double))
            dt.Columns.Add("summe_old", GetType(Double))
            dt.Rows.Add(If(withArea.Count = 0, CObj(DBNull.Value), withArea.Sum(Function(r) CDbl(r("FLAECHE")))),
                        If(without.Count = 0, CObj(DBNull.Value), without.Sum(Function(r) Num(AttValue(r("ATTRIBUTES"), "LAENGE:")) * Num(AttValue(r("ATTRIBUTES"), "BREITE:")))))
            Return dt
        End Function

        Public Function GetData_BefestigteFlaeche(ds As TORTERIODataSource, liegId As String) As DataTable
            Return NewOld(ds, liegId, GewerkBefestigt)
        End Function

        Public Function GetData_GruenFlaeche(ds As TORTERIODataSource, liegId As String) As DataTable
            Return NewOld(ds, liegId, GewerkGruen)
        End Function

        ''' <summary>Area (m²) of the parking spaces.</summary>
        Public Function GetData_ParkplatzFlaeche(ds As TORTERIODataSource, liegId As String) As Object
            Return CDbl(GetData(FMCommon.GewerkParkplatz, liegId, ds).Rows(0)("summe"))
        End Function

        ''' <summary>Number of internal staff placed in the property's rooms (current occupancy), Nothing without occupancy data.</summary>
        Public Function GetData_MitarbeiterIntern(ds As TORTERIODataSource, liegId As String) As Object
            Return Staff(ds, liegId, PersTypeIntern)
        End Function

        Public Function GetData_MitarbeiterExtern(ds As TORTERIODataSource, liegId As String) As Object
            Return Staff(ds, liegId, PersTypeExtern)
        End Function

        Private Function Staff(ds As TORTERIODataSource, liegId As String, persType As Integer) As Object
            Dim dt = Query(ds, "SELECT DISTINCT b.PNR, p.PERSTYPE FROM T_FM_BELEGPERS b LEFT JOIN T_FMS_PERSON p ON p.PNR = b.PNR " &
                               "WHERE b.VERSION_ID IN (SELECT ID FROM T_FM_VERSION WHERE BER_ID = 2 AND BESTAND = 1) AND (b.RKV_ID = @l OR b.RKV_ID LIKE @pattern)",
                           "@l", liegId, "@pattern", liegId & "-%")
            If dt.Rows.Count = 0 Then Return Nothing
            Return dt.Rows.Cast(Of DataRow)().Count(Function(r) CInt(Num(r("PERSTYPE"))) = persType)
        End Function

#End Region

    End Module

End Namespace
