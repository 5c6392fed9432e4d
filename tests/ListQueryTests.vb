Imports GarlaRen.LiegtMgmt

''' <summary>
''' LIGMan's property list, its filter and the assigned parcels rest on the three list queries of LiegtMgmt.DBLayer (T-SQL with #temp tables,
''' FOR XML PATH lists and IsNumeric sums): run as the plug-ins run them, on rows made here.
''' </summary>
Public Class ListQueryTests

    ''' <summary>
    ''' The shared initializer inserts the rows once for the whole class. Each test asserts s_rows,
    ''' so the rows exist before any query runs.
    ''' </summary>
    Private Shared ReadOnly s_rows As Boolean = MakeRows()

    Private Shared Function MakeRows() As Boolean
        ' Q20001 has sections and objects. Q20002 has none, only its own parcel area of 75.
        TestHost.Exec("INSERT INTO T_LIEGENSCHAFT (LIEGID, Wirtschaftskoerper, Eigentuemer, Objekttyp, Strasse, Hausnr, PLZ, Ort, GSTFL) VALUES ('Q20001', 'Schule Süd', 'Land', 'Schule', 'Ring', '2', '4020', 'Linz', 99), ('Q20002', 'Leerer Grund', 'Land', 'Wiese', 'Au', '1', '4020', 'Linz', 75)")
        TestHost.Exec("INSERT INTO LDB_TABEZ (BDLNR, BEZNR, BEZNAME) VALUES ('9', '91', 'Linz-Stadt')")
        TestHost.Exec("INSERT INTO LDB_TAGEM (BDLNR, BEZNR, GEMNR, GEMNAME) VALUES ('9', '91', '90101', 'Linz')")
        TestHost.Exec("INSERT INTO LDB_TBLKG (KGNR, KGBEZ, BDLNR, BEZNR, GEMNR) VALUES ('99203', 'Waldegg', '9', '91', '90101')")
        ' Two parcels are assigned, 12/1 and 12/2, both in EZ 7.
        TestHost.Exec("INSERT INTO T_LIEG_ZUW_GRST (LIEGID, KGNR, EZNR, GSTNR, INVERKAUF) VALUES ('Q20001', '99203', '7', '12/1', ''), ('Q20001', '99203', '7', '12/2', '')")
        ' Parcel 12/1 has sections of 400 and 100; parcel 12/2 has one of 150.
        TestHost.Exec("INSERT INTO LDB_TBLBenuetzAbschn (KGNR, GSTNR, EZNR, ABSCHNNR, FLAECHE) VALUES ('99203', '12/1', '7', '1', 400), ('99203', '12/1', '7', '2', 100), ('99203', '12/2', '7', '1', 150)")
        ' The manually assigned parcel 13 is counted by the filter query but not by the plain list
        ' query.
        TestHost.Exec("INSERT INTO T_LIEG_ZUW_GRST_MANUELL (LIEGID, KGNR, EZNR, GSTNR, SUMFLAECHE) VALUES ('Q20001', '99203', '8', '13', 50.5)")
        TestHost.Exec("INSERT INTO T_LIEG_AN_VERKAUF (LIEGID, ART) VALUES ('Q20001', 'Kauf')")
        ' "Büro" and "büro" differ only in case.
        TestHost.Exec("INSERT INTO T_OBJEKT (LIEGID, OBJID, NUTZ, STRASSE, HAUSNR) VALUES ('Q20001', '001', 'Büro', 'Ring', '2'), ('Q20001', '002', 'Lager', 'Ring', '4'), ('Q20001', '003', 'büro', 'Ring', '6')")
        Return True
    End Function

    Private Shared Function Row(table As DataTable, liegId As String) As DataRow
        ' The ID is spliced into the filter string, and Single requires exactly one matching row.
        Return table.Select("LIEGID = '" & liegId & "'").Single()
    End Function

    <Fact>
    Public Sub PropertyList_CountsParcelsSalesAndSumsSections()
        Assert.True(s_rows)
        Dim dt = TestHost.Db.RunQuery(DBLayer.GETSqlLiegList_SS())
        Dim r = Row(dt, "Q20001")
        ' Only the two rows in T_LIEG_ZUW_GRST are counted here.
        Assert.Equal(2, CInt(r("liegcnt")))
        ' The one sale row is counted and shown in brackets.
        Assert.Equal("(1)", CStr(r("liegvercntform")))
        ' 400 + 100 + 150 = 650.
        Assert.Equal(650.0, CDbl(r("SumFlaeche")))
        ' Each parcel number is followed by a comma, including the last.
        Assert.Equal("12/1,12/2,", CStr(r("gstnr")))
        ' DISTINCT on a case-insensitive column keeps one of "Büro"/"büro".
        Assert.Equal(2, CStr(r("objektnutzung")).Split({","c}, StringSplitOptions.RemoveEmptyEntries).Length)
        ' Without usage sections the parcel area of the property itself is shown.
        Assert.Equal(75.0, CDbl(Row(dt, "Q20002")("SumFlaeche")))
    End Sub

    <Fact>
    Public Sub FilterBatch_CountsManualParcelsToo()
        Assert.True(s_rows)
        Dim cmd = TestHost.Db.Connection.CreateCommand()
        ' Each placeholder is replaced textually with a SQL literal, and '%' matches everything.
        ' '%süd%' must match "Schule Süd", which differs in case.
        cmd.CommandText = DBLayer.GetsqlLiegListFilter_SS().Replace("@liegid", "'Q2%'").Replace("@weinheit", "'%süd%'").Replace("@adr", "'%'").Replace("@objtyp", "'%'").Replace("@eig", "'%'").Replace("@grstnr", "'%'").Replace("@eznr", "'%'").Replace("@kgnr", "'%'")
        Dim ds As New DataSet
        ' The result is read from the first table the adapter fills.
        TestHost.Db.GetDataAdapter(cmd).Fill(ds)
        Dim r = Row(ds.Tables(0), "Q20001")
        ' Two assigned parcels plus the manual one give 3.
        Assert.Equal(3, CInt(r("liegcnt")))
        ' All three objects are counted, and the count comes back as a Long.
        Assert.Equal(3L, CLng(r("ObjCount")))
    End Sub

    <Fact>
    Public Sub AssignedParcels_GroupSectionsPerParcel()
        Assert.True(s_rows)
        Dim dt = TestHost.Db.RunQuery(DBLayer.GetLiegSQL("Q20001"), TestHost.Db.GetNewParameter("@liegid", "Q20001"))
        ' There is one row per parcel, in the order 12/1, 12/2.
        Assert.Equal({"12/1", "12/2"}, dt.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("GSTNR"))).ToArray())
        Assert.Equal(2, CInt(dt.Rows(0)("AbschnittAnz")))
        ' The two sections of parcel 12/1 add up to 400 + 100 = 500.
        Assert.Equal(500.0, CDbl(dt.Rows(0)("SumFLAECHE")))
        ' The district and municipality names are reached through KG 99203 and joined with "/".
        Assert.Equal("Linz-Stadt/Linz", CStr(dt.Rows(0)("BEZGEM")))
    End Sub

End Class
