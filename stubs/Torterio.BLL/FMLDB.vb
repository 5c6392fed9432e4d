' Stand-in for the vendor's land-register module (TORTERIO.BLL.FMLDB): states, Bundesländer, Bezirke,
' Gemeinden, Katastralgemeinden, Grundbücher, Einlagezahlen, parcels and their usage sections (LDB_* tables).
Imports TORTERIO.XMLStructure

Namespace TORTERIO.BLL

    Public Module FMLDB

        Private Const KGSelect As String = "SELECT kg.KGNR, kg.KGBEZ, kg.BDLNR, kg.BEZNR, kg.GEMNR, kg.ANMERKUNG, bdl.BDLNAME, bez.BEZNAME, gem.GEMNAME FROM LDB_TBLKG kg " &
            "LEFT JOIN LDB_TABDL bdl ON bdl.BDLNR = kg.BDLNR " &
            "LEFT JOIN LDB_TABEZ bez ON bez.BDLNR = kg.BDLNR AND bez.BEZNR = kg.BEZNR " &
            "LEFT JOIN LDB_TAGEM gem ON gem.BDLNR = kg.BDLNR AND gem.BEZNR = kg.BEZNR AND gem.GEMNR = kg.GEMNR"

        ''' <summary>Adds "AND column = @name" for each non-empty value.</summary>
        Private Function Filter(sql As String, pairs As List(Of Object), ParamArray columnValue() As Object) As String
            Dim conds As New List(Of String)
            For i = 0 To columnValue.Length - 2 Step 2
                Dim v = Text(columnValue(i + 1)).Trim()
                If v = "" Then Continue For
                Dim p = "@f" & i
                conds.Add(CStr(columnValue(i)) & " = " & p)
                pairs.Add(p) : pairs.Add(v)
            Next
            Return sql & If(conds.Count = 0, "", " WHERE " & String.Join(" AND ", conds))
        End Function

#Region "Lists"

        Public Function SelectStaatList(ds As TORTERIODataSource) As DataTable
            Return Query(ds, "SELECT STAATKZ, STAAT FROM LDB_TASTAAT ORDER BY STAAT")
        End Function

        Public Function SelectBDLList(ds As TORTERIODataSource, staatKz As Integer) As DataTable
            Return Query(ds, "SELECT BDLNR, BDLNAME, STAATKZ FROM LDB_TABDL WHERE STAATKZ = @s ORDER BY BDLNAME", "@s", staatKz.ToString())
        End Function

        Public Function SelectBEZList(ds As TORTERIODataSource, bdlNr As String) As DataTable
            Return Query(ds, "SELECT BDLNR, BEZNR, BEZNAME FROM LDB_TABEZ WHERE BDLNR = @b ORDER BY BEZNAME", "@b", Text(bdlNr))
        End Function

        Public Function SelectGEMList(ds As TORTERIODataSource, bdlNr As String, bezNr As String) As DataTable
            Return Query(ds, "SELECT BDLNR, BEZNR, GEMNR, GEMNAME FROM LDB_TAGEM WHERE BDLNR = @b AND BEZNR = @z ORDER BY GEMNAME", "@b", Text(bdlNr), "@z", Text(bezNr))
        End Function

        ''' <summary>The Katastralgemeinden of a Gemeinde (empty keys do not narrow the list), with the names of their places.</summary>
        Public Function SelectKGList(ds As TORTERIODataSource, bdlNr As String, bezNr As String, gemNr As String) As DataTable
            Dim pairs As New List(Of Object)
            Dim sql = Filter(KGSelect, pairs, "kg.BDLNR", bdlNr, "kg.BEZNR", bezNr, "kg.GEMNR", gemNr)
            Return Query(ds, sql & " ORDER BY kg.KGBEZ", pairs.ToArray())
        End Function

        ''' <summary>The Katastralgemeinde with that number (with BDLNR, BEZNR, GEMNR of its place).</summary>
        Public Function SelectKGList(ds As TORTERIODataSource, kgNr As String) As DataTable
            Return Query(ds, KGSelect & " WHERE kg.KGNR = @k", "@k", Text(kgNr))
        End Function

        Public Function SelectKGDatenByKGnr(ds As TORTERIODataSource, kgNr As String) As DataTable
            Return SelectKGList(ds, kgNr)
        End Function

        ''' <summary>All Grundbücher with the name of their Katastralgemeinde.</summary>
        Public Function SelectGBList(ds As TORTERIODataSource) As DataTable
            Return Query(ds, "SELECT gb.GBNR, gb.GBBEZ, gb.KGNR, gb.ANMERKUNG, kg.KGBEZ FROM LDB_TBLGB gb LEFT JOIN LDB_TBLKG kg ON kg.KGNR = gb.KGNR ORDER BY gb.GBBEZ")
        End Function

        Public Function SelectGBDatenByGBnr(ds As TORTERIODataSource, gbNr As String) As DataTable
            Return Query(ds, "SELECT gb.GBNR, gb.GBBEZ, gb.KGNR, gb.ANMERKUNG FROM LDB_TBLGB gb WHERE gb.GBNR = @g", "@g", Text(gbNr))
        End Function

        ''' <summary>The parcels of a place (empty keys do not narrow the list) with their Grundbuch number
        ''' (the parcel's own, else the one its Einlagezahl is recorded in).</summary>
        Public Function SelectGRSTList(ds As TORTERIODataSource, bdlNr As String, bezNr As String, gemNr As String, kgNr As String) As DataTable
            Dim pairs As New List(Of Object)
            Dim sql = Filter("SELECT g.KGNR, g.GSTNR, g.EZNR, g.GSTADR, g.ANMERKUNG, kg.KGBEZ, bdl.BDLNAME, " &
                             "isnull(g.GBNR, (SELECT min(ez.GBNR) FROM LDB_TBLEZ ez INNER JOIN LDB_TBLGB gb ON gb.GBNR = ez.GBNR WHERE ez.EZNR = g.EZNR AND gb.KGNR = g.KGNR)) AS GBNR " &
                             "FROM LDB_TBLGRUNDSTUECK g LEFT JOIN LDB_TBLKG kg ON kg.KGNR = g.KGNR LEFT JOIN LDB_TABDL bdl ON bdl.BDLNR = kg.BDLNR",
                             pairs, "kg.BDLNR", bdlNr, "kg.BEZNR", bezNr, "kg.GEMNR", gemNr, "g.KGNR", kgNr)
            Return Query(ds, sql & " ORDER BY g.KGNR, g.GSTNR", pairs.ToArray())
        End Function

        ''' <summary>The usage sections of a parcel with the names of use and kind of use.</summary>
        Public Function SelectGRSTBenAbschn(ds As TORTERIODataSource, kgNr As String, gstNr As String, ezNr As String) As DataTable
            Return Query(ds, "SELECT a.KGNR, a.GSTNR, a.EZNR, a.ABSCHNNR, a.NUNR, nu.NUBEZ, a.BENUETZARTNR, art.BENUETZARTBEZ, a.FLAECHE, isnull(a.G, '') AS G, isnull(a.VERMESSUNG, '') AS VERMESSUNG " &
                             "FROM LDB_TBLBENUETZABSCHN a LEFT JOIN LDB_TBLNUTZUNG nu ON nu.NUNR = a.NUNR LEFT JOIN LDB_TBLBENUETZART art ON art.BENUETZARTNR = a.BENUETZARTNR " &
                             "WHERE a.KGNR = @k AND a.GSTNR = @g AND a.EZNR = @e ORDER BY a.ABSCHNNR", "@k", Text(kgNr), "@g", Text(gstNr), "@e", Text(ezNr))
        End Function

        Public Function SelectNutzung(ds As TORTERIODataSource) As DataTable
            Return Query(ds, "SELECT NUNR, NUBEZ FROM LDB_TBLNUTZUNG ORDER BY NUBEZ")
        End Function

        Public Function SelectBenArt(ds As TORTERIODataSource) As DataTable
            Return Query(ds, "SELECT BENUETZARTNR, BENUETZARTBEZ FROM LDB_TBLBENUETZART ORDER BY BENUETZARTBEZ")
        End Function

        ''' <summary>Whether an entry is still referred to: a state by Bundesländer, a Bundesland by Bezirke,
        ''' a Bezirk by Gemeinden, a Gemeinde or KG by Katastralgemeinden / Grundbücher / parcels / assignments,
        ''' a Grundbuch by Einlagezahlen or parcels. parent1 and parent2 are the Bundesland and Bezirk keys.</summary>
        Public Function IsInUse(ds As TORTERIODataSource, art As EnumArt, key As String, parent1 As String, parent2 As String) As Boolean
            Dim sql As String
            Select Case art
                Case EnumArt.Staat
                    sql = "SELECT count(*) FROM LDB_TABDL WHERE STAATKZ = @k"
                Case EnumArt.bundesLand
                    sql = "SELECT (SELECT count(*) FROM LDB_TABEZ WHERE BDLNR = @k) + (SELECT count(*) FROM LDB_TBLKG WHERE BDLNR = @k)"
                Case EnumArt.bezirk
                    sql = "SELECT (SELECT count(*) FROM LDB_TAGEM WHERE BDLNR = @p1 AND BEZNR = @k) + (SELECT count(*) FROM LDB_TBLKG WHERE BDLNR = @p1 AND BEZNR = @k)"
                Case EnumArt.gemeinde
                    sql = "SELECT count(*) FROM LDB_TBLKG WHERE BDLNR = @p1 AND BEZNR = @p2 AND GEMNR = @k"
                Case EnumArt.kg
                    sql = "SELECT (SELECT count(*) FROM LDB_TBLGB WHERE KGNR = @k) + (SELECT count(*) FROM LDB_TBLGRUNDSTUECK WHERE KGNR = @k) + (SELECT count(*) FROM T_LIEG_ZUW_GRST WHERE KGNR = @k)"
                Case Else
                    sql = "SELECT (SELECT count(*) FROM LDB_TBLEZ WHERE GBNR = @k) + (SELECT count(*) FROM LDB_TBLGRUNDSTUECK WHERE GBNR = @k)"
            End Select
            Return Num(Scalar(ds, sql, "@k", Text(key), "@p1", Text(parent1), "@p2", Text(parent2))) > 0
        End Function

#End Region

#Region "States, Bundesländer, Bezirke, Gemeinden"

        ''' <summary>Adds a state under the next free number.</summary>
        Public Function InsertStaat(ds As TORTERIODataSource, staat As String) As Boolean
            Return Exec(ds, "INSERT INTO LDB_TASTAAT (STAATKZ, STAAT) SELECT isnull(max(CAST(STAATKZ AS int)), 0) + 1, @s FROM LDB_TASTAAT", "@s", staat) > 0
        End Function

        Public Function InsertBundesland(ds As TORTERIODataSource, staatKz As Integer, bdlName As String, bdlNr As String) As Boolean
            Return Exec(ds, "INSERT INTO LDB_TABDL (BDLNR, BDLNAME, STAATKZ) VALUES (@n, @name, @s)", "@n", bdlNr, "@name", bdlName, "@s", staatKz.ToString()) > 0
        End Function

        Public Function UpdateBundesland(ds As TORTERIODataSource, bdlName As String, bdlNr As String) As Boolean
            Return Exec(ds, "UPDATE LDB_TABDL SET BDLNAME = @name WHERE BDLNR = @n", "@name", bdlName, "@n", bdlNr) > 0
        End Function

        Public Function DeleteBundesland(ds As TORTERIODataSource, bdlNr As String) As Boolean
            Return Exec(ds, "DELETE FROM LDB_TABDL WHERE BDLNR = @n", "@n", bdlNr) > 0
        End Function

        Public Function InsertBezirk(ds As TORTERIODataSource, bdlNr As String, bezNr As String, bezName As String) As Boolean
            Return Exec(ds, "INSERT INTO LDB_TABEZ (BDLNR, BEZNR, BEZNAME) VALUES (@b, @n, @name)", "@b", bdlNr, "@n", bezNr, "@name", bezName) > 0
        End Function

        Public Function UpdateBezirk(ds As TORTERIODataSource, bdlNr As String, bezNr As String, bezName As String) As Boolean
            Return Exec(ds, "UPDATE LDB_TABEZ SET BEZNAME = @name WHERE BDLNR = @b AND BEZNR = @n", "@name", bezName, "@b", bdlNr, "@n", bezNr) > 0
        End Function

        Public Function DeleteBezirk(ds As TORTERIODataSource, bdlNr As String, bezNr As String) As Boolean
            Return Exec(ds, "DELETE FROM LDB_TABEZ WHERE BDLNR = @b AND BEZNR = @n", "@b", bdlNr, "@n", bezNr) > 0
        End Function

        Public Function InsertGemeinde(ds As TORTERIODataSource, bdlNr As String, bezNr As String, gemNr As String, gemName As String) As Boolean
            Return Exec(ds, "INSERT INTO LDB_TAGEM (BDLNR, BEZNR, GEMNR, GEMNAME) VALUES (@b, @z, @n, @name)", "@b", bdlNr, "@z", bezNr, "@n", gemNr, "@name", gemName) > 0
        End Function

        Public Function UpdateGemeinde(ds As TORTERIODataSource, bdlNr As String, bezNr As String, gemNr As String, gemName As String) As Boolean
            Return Exec(ds, "UPDATE LDB_TAGEM SET GEMNAME = @name WHERE BDLNR = @b AND BEZNR = @z AND GEMNR = @n", "@name", gemName, "@b", bdlNr, "@z", bezNr, "@n", gemNr) > 0
        End Function

        Public Function DeleteGemeinde(ds As TORTERIODataSource, bdlNr As String, bezNr As String, gemNr As String) As Boolean
            Return Exec(ds, "DELETE FROM LDB_TAGEM WHERE BDLNR = @b AND BEZNR = @z AND GEMNR = @n", "@b", bdlNr, "@z", bezNr, "@n", gemNr) > 0
        End Function

#End Region

#Region "Katastralgemeinden, Grundbücher, Einlagezahlen"

        Public Function InsertKG(ds As TORTERIODataSource, bdlNr As String, bezNr As String, gemNr As String, kgNr As String, kgBez As String, anmerkung As String) As Boolean
            Return Exec(ds, "INSERT INTO LDB_TBLKG (KGNR, KGBEZ, BDLNR, BEZNR, GEMNR, ANMERKUNG) VALUES (@k, @name, @b, @z, @g, @a)",
                        "@k", kgNr, "@name", kgBez, "@b", bdlNr, "@z", bezNr, "@g", gemNr, "@a", anmerkung) > 0
        End Function

        Public Function UpdateKG(ds As TORTERIODataSource, kgNr As String, kgBez As String, anmerkung As String) As Boolean
            Return Exec(ds, "UPDATE LDB_TBLKG SET KGBEZ = @name, ANMERKUNG = @a WHERE KGNR = @k", "@name", kgBez, "@a", anmerkung, "@k", kgNr) > 0
        End Function

        Public Function DeleteKatastralgemeinde(ds As TORTERIODataSource, kgNr As String) As Boolean
            Return Exec(ds, "DELETE FROM LDB_TBLKG WHERE KGNR = @k", "@k", kgNr) > 0
        End Function

        Public Function InsertGrundbuch(ds As TORTERIODataSource, kgNr As String, gbNr As String, gbBez As String, anmerkung As String) As Boolean
            Return Exec(ds, "INSERT INTO LDB_TBLGB (GBNR, GBBEZ, KGNR, ANMERKUNG) VALUES (@g, @name, @k, @a)", "@g", gbNr, "@name", gbBez, "@k", kgNr, "@a", anmerkung) > 0
        End Function

        ''' <summary>Updates name and remark of a Grundbuch; its KG too when kgNr is not empty.</summary>
        Public Function UpdateGrundbuch(ds As TORTERIODataSource, kgNr As String, gbNr As String, gbBez As String, anmerkung As String) As Boolean
            If Text(kgNr) = "" Then
                Return Exec(ds, "UPDATE LDB_TBLGB SET GBBEZ = @name, ANMERKUNG = @a WHERE GBNR = @g", "@name", gbBez, "@a", anmerkung, "@g", gbNr) > 0
            End If
            Return Exec(ds, "UPDATE LDB_TBLGB SET GBBEZ = @name, ANMERKUNG = @a, KGNR = @k WHERE GBNR = @g", "@name", gbBez, "@a", anmerkung, "@k", kgNr, "@g", gbNr) > 0
        End Function

        Public Function DeleteGrundbuch(ds As TORTERIODataSource, gbNr As String) As Boolean
            Return Exec(ds, "DELETE FROM LDB_TBLGB WHERE GBNR = @g", "@g", gbNr) > 0
        End Function

        ''' <summary>Records an Einlagezahl in a Grundbuch (once).</summary>
        Public Function InsertEZ(ds As TORTERIODataSource, gbNr As Object, ezNr As String, anmerkung As String) As Boolean
            If Num(Scalar(ds, "SELECT count(*) FROM LDB_TBLEZ WHERE GBNR = @g AND EZNR = @e", "@g", Text(gbNr), "@e", ezNr)) > 0 Then Return True
            Return Exec(ds, "INSERT INTO LDB_TBLEZ (GBNR, EZNR, ANMERKUNG) VALUES (@g, @e, @a)", "@g", Text(gbNr), "@e", ezNr, "@a", anmerkung) > 0
        End Function

#End Region

#Region "Parcels and usage sections"

        ''' <summary>Whether the KG already has a parcel with that number (a parcel number is unique within its KG).</summary>
        Public Function ExistsGST(ds As TORTERIODataSource, kgNr As String, gstNr As String, ezNr As String) As Boolean
            Return Num(Scalar(ds, "SELECT count(*) FROM LDB_TBLGRUNDSTUECK WHERE KGNR = @k AND GSTNR = @g", "@k", Text(kgNr), "@g", Text(gstNr))) > 0
        End Function

        Public Function InsertGST(ds As TORTERIODataSource, kgNr As Object, gstNr As Object, ezNr As Object, gstAdr As Object, anmerkung As String) As Boolean
            Return Exec(ds, "INSERT INTO LDB_TBLGRUNDSTUECK (KGNR, GSTNR, EZNR, GSTADR, ANMERKUNG) VALUES (@k, @g, @e, @adr, @a)",
                        "@k", Text(kgNr), "@g", Text(gstNr), "@e", Text(ezNr), "@adr", Text(gstAdr), "@a", anmerkung) > 0
        End Function

        Public Function UpdateGST(ds As TORTERIODataSource, kgNr As String, gstNr As String, ezNr As String, gstAdr As String, anmerkung As String, gbNr As Object) As Boolean
            Return Exec(ds, "UPDATE LDB_TBLGRUNDSTUECK SET GSTADR = @adr, ANMERKUNG = @a, GBNR = @gb WHERE KGNR = @k AND GSTNR = @g AND EZNR = @e",
                        "@adr", gstAdr, "@a", anmerkung, "@gb", If(Text(gbNr) = "", Nothing, Text(gbNr)), "@k", kgNr, "@g", gstNr, "@e", ezNr) > 0
        End Function

        ''' <summary>Deletes a parcel with its usage sections.</summary>
        Public Function DeleteGST(ds As TORTERIODataSource, kgNr As Object, gstNr As Object, ezNr As Object) As Boolean
            Exec(ds, "DELETE FROM LDB_TBLBENUETZABSCHN WHERE KGNR = @k AND GSTNR = @g AND EZNR = @e", "@k", Text(kgNr), "@g", Text(gstNr), "@e", Text(ezNr))
            Return Exec(ds, "DELETE FROM LDB_TBLGRUNDSTUECK WHERE KGNR = @k AND GSTNR = @g AND EZNR = @e", "@k", Text(kgNr), "@g", Text(gstNr), "@e", Text(ezNr)) > 0
        End Function

        ''' <summary>Adds a usage section; a Grundbuch number given is recorded on the parcel.</summary>
        Public Function InsertGSTBenAbschn(ds As TORTERIODataSource, kgNr As Object, gstNr As Object, ezNr As Object, abschnNr As String, nuNr As String, benArtNr As String, flaeche As String, g As Object, vermessung As String, gbNr As Object) As Boolean
            Dim ok = Exec(ds, "INSERT INTO LDB_TBLBENUETZABSCHN (KGNR, GSTNR, EZNR, ABSCHNNR, NUNR, BENUETZARTNR, FLAECHE, G, VERMESSUNG) VALUES (@k, @g, @e, @nr, @nu, @art, @fl, @gg, @v)",
                          "@k", Text(kgNr), "@g", Text(gstNr), "@e", Text(ezNr), "@nr", abschnNr, "@nu", NullIfEmpty(nuNr), "@art", NullIfEmpty(benArtNr), "@fl", flaeche, "@gg", Text(g), "@v", vermessung) > 0
            If Text(gbNr) <> "" Then
                Exec(ds, "UPDATE LDB_TBLGRUNDSTUECK SET GBNR = @gb WHERE KGNR = @k AND GSTNR = @g AND EZNR = @e", "@gb", Text(gbNr), "@k", Text(kgNr), "@g", Text(gstNr), "@e", Text(ezNr))
            End If
            Return ok
        End Function

        Public Function UpdateGSTBenAbschn(ds As TORTERIODataSource, kgNr As Object, gstNr As Object, ezNr As Object, abschnNr As String, nuNr As String, benArtNr As String, flaeche As String, g As Object, vermessung As String) As Boolean
            Return Exec(ds, "UPDATE LDB_TBLBENUETZABSCHN SET NUNR = @nu, BENUETZARTNR = @art, FLAECHE = @fl, G = @gg, VERMESSUNG = @v WHERE KGNR = @k AND GSTNR = @g AND EZNR = @e AND ABSCHNNR = @nr",
                        "@nu", NullIfEmpty(nuNr), "@art", NullIfEmpty(benArtNr), "@fl", flaeche, "@gg", Text(g), "@v", vermessung, "@k", Text(kgNr), "@g", Text(gstNr), "@e", Text(ezNr), "@nr", abschnNr) > 0
        End Function

        Public Function DeleteGSTBenAbschn(ds As TORTERIODataSource, kgNr As String, gstNr As String, ezNr As String, abschnNr As Object) As Boolean
            Return Exec(ds, "DELETE FROM LDB_TBLBENUETZABSCHN WHERE KGNR = @k AND GSTNR = @g AND EZNR = @e AND ABSCHNNR = @nr", "@k", kgNr, "@g", gstNr, "@e", ezNr, "@nr", Text(abschnNr)) > 0
        End Function

        ''' <summary>No use / kind of use chosen ("" or 0) is stored as NULL.</summary>
        Private Function NullIfEmpty(v As String) As Object
            Dim s = Text(v).Trim()
            Return If(s = "" OrElse s = "0", Nothing, s)
        End Function

#End Region

    End Module

End Namespace
