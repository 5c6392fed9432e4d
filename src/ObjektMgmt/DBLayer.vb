' Shared data-access helpers for object records. Each method either fills an InsertUpateManager or
' builds a SQL string against the passed TORTERIODataSource, then runs it immediately. Text values
' go through SqlText before they are put into SQL. Query methods return Nothing on failure without
' logging. Responsible-person and Hüllflächen rows use an rkvid of the form liegid-objid: the
' delete method builds it, and the lookups split it.
Imports TORTERIO.XMLStructure
Imports TORTERIO.BLL
Namespace ObjektMgmt
Public Class DBLayer
    Dim m_ds As TORTERIODataSource

    ''' <summary>
    ''' Doubles each single quote so the value stays one quoted SQL literal, e.g. O'Neil becomes
    ''' O''Neil; Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

#Region "Verantwortliche"
    ''' <summary>
    ''' Adds one category row for RKVID with creation stamps; any failure is logged and reported as
    ''' False instead of being thrown.
    ''' </summary>
    Public Shared Function InsertKategorieModul(ds As TORTERIODataSource, RKVID As String, Kategorie As String, Beschreibung As String) As Boolean
        Try
            Dim im As New InsertUpateManager(ds, "t_objekt_verantwortliche")
            im.AddDataParameter("rkvid", RKVID)
            im.AddDataParameter("kategorie", Kategorie)
            im.AddDataParameter("Beschreibung", Beschreibung)
            im.AddDataParameter("CRDAT", Now)
            im.AddDataParameter("CRUID", LROOESecurityProvider.CurrentUser.ID)
            im.PerformInsert()

            Return True

        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(DBLayer), "Fehler beim Einfügen der Zeile" & ex.Message, ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns each category name once, sorted; Nothing on any error.
    ''' </summary>
    Public Shared Function GetAlleKategorien(ds As TORTERIODataSource) As DataTable
        Try
            Dim sql = "select distinct kategorie  from t_objekt_verantwortliche order by kategorie"
            Return ds.RunQuery(sql)

        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns rows for the exact RKVID plus rows stored under its first six characters followed by
    ''' -000, e.g. 123456-789 also matches 123456-000. RKVID needs at least six characters: a
    ''' shorter or Nothing value makes Substring throw, and the method returns Nothing.
    ''' </summary>
    Public Shared Function GetVerantwortlicheByRKVID(ds As TORTERIODataSource, RKVID As String) As DataTable
        Try
            Dim sql As String = ""
            ' Every person in pnr ("1234;5678;") is resolved to a name, as in GetVerantwortlicheByRKVIDNew.
            sql += "select verant.*,dbo.PnrsToNames(verant.pnr,';',',','') as ident,anl.Aktiv" & vbNewLine
            sql += " from t_objekt_verantwortliche verant" & vbNewLine
            ' There is no DISTINCT, so a row is repeated for each matching row of either left
            ' join.
            sql += "left join T_FMS_Person on replace(verant.pnr,';','') =  T_FMS_Person.PNR " & vbNewLine
            sql += "left join T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE  anl on anl.Kategorie = verant.Kategorie and Unterscheidung ='Kategorie'" & vbNewLine
            sql += " where rkvid='" & SqlText(RKVID) & "' or rkvid='" & SqlText(RKVID.Substring(0, 6)) & "-000' " & vbNewLine
            sql += " order by rkvid,kategorie,beschreibung"

            Return ds.RunQuery(sql)

        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Uses the same filter as GetVerantwortlicheByRKVID, but DISTINCT drops rows repeated by the
    ''' joins, and two counts are added to each row.
    ''' </summary>
    Public Shared Function GetVerantwortlicheByRKVIDNew(ds As TORTERIODataSource, RKVID As String) As DataTable
        Try
            Dim sql As String = ""
            sql += "select distinct verant.*,dbo.PnrsToNames(verant.pnr,';',',','') as Ident,lieg.Aktiv," & vbNewLine
            ' Lieg counts Elemente entries for the row's category whose LIEG_ID is the first six
            ' rkvid characters and whose OBJ_ID is null. LiegObj also requires OBJ_ID to equal
            ' characters eight to ten, e.g. 123456-789 gives 123456 and 789. The inner alias lieg
            ' hides the outer join of the same name.
            sql += "(Select COUNT(*) from T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE lieg where lieg.Kategorie = verant.Kategorie and lieg.Unterscheidung = 'Elemente' and OBJ_ID is null and lieg.LIEG_ID = SUBSTRING(verant.RKVID, 1, 6)) as Lieg," & vbNewLine
            sql += "(Select COUNT(*) from T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE lieg where lieg.Kategorie = verant.Kategorie and lieg.Unterscheidung = 'Elemente' and OBJ_ID is not null and lieg.LIEG_ID = SUBSTRING(verant.RKVID, 1, 6) and lieg.OBJ_ID = SUBSTRING(verant.rkvid,8,3)) as LiegObj" & vbNewLine
            sql += "from t_objekt_verantwortliche verant" & vbNewLine
            sql += "left join T_FMS_Person on replace(verant.pnr,';','') =  T_FMS_Person.PNR " & vbNewLine
            sql += "left join T_FMS_PERSON_VIRTUELLE_AUTOMATISCHE_ANLAGE  lieg on lieg.Kategorie = verant.Kategorie and lieg.Unterscheidung ='Kategorie'" & vbNewLine
            sql += "where rkvid='" & SqlText(RKVID) & "' or rkvid='" & SqlText(RKVID.Substring(0, 6)) & "-000' " & vbNewLine
            sql += "order by rkvid,kategorie,beschreibung"

            Return ds.RunQuery(sql)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Writes category, description and pnr to the row whose autoid matches dr and sets the change
    ''' stamps. Kategorie and Beschreibung pass through ToString, so DBNull becomes an empty string;
    ''' rkvid and pnr go in as raw column values.
    ''' </summary>
    Public Shared Function UpdateVerantwortliche(ds As TORTERIODataSource, dr As DataRow) As Boolean
        Try
            Dim im As New InsertUpateManager(ds, "t_objekt_verantwortliche")
            im.AddDataParameter("rkvid", dr("RKVID"))
            im.AddDataParameter("kategorie", dr("Kategorie").ToString)
            im.AddDataParameter("Beschreibung", dr("Beschreibung").ToString)
            im.AddDataParameter("PNR", dr("pnr"))
            im.AddDataParameter("CHDAT", Now)
            im.AddDataParameter("CHUID", LROOESecurityProvider.CurrentUser.ID)
            im.AddWhereParameter("autoid", dr("autoid"))
            im.PerformUpdate()
            Return True

        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(DBLayer), "Fehler beim Einfügen der Zeile" & ex.Message, ex)
            Return False
        End Try

    End Function
#End Region
#Region "Generelle Daten"
    ''' <summary>
    ''' Removes an object's rows from five tables inside one transaction, so any failure rolls all
    ''' of them back and returns False.
    ''' </summary>
    Public Shared Function DeleteObjektdaten(ds As TORTERIODataSource, LiegID As String, ObjID As String) As Boolean
        Try
            ds.BeginTransaction()
            Dim sql = "delete from t_objekt where liegid='" & SqlText(LiegID) & "' and objid='" & SqlText(ObjID) & "'"
            ds.ExcecuteNonQuery(sql)
            sql = "delete from T_OBJEKT_ADR where liegid='" & SqlText(LiegID) & "' and objid='" & SqlText(ObjID) & "'"
            ds.ExcecuteNonQuery(sql)
            sql = "delete from T_OBJEKT_HISTORIE where liegid='" & SqlText(LiegID) & "' and objid='" & SqlText(ObjID) & "'"
            ds.ExcecuteNonQuery(sql)

            ' These two tables are keyed by the combined rkvid, e.g. LiegID 123456 and ObjID 789
            ' give 123456-789.
            sql = "delete from T_OBJEKT_HUELLFLAECHEN where  rkvid='" & SqlText(LiegID) & "-" & SqlText(ObjID) & "'"
            ds.ExcecuteNonQuery(sql)

            sql = "delete from T_OBJEKT_VERANTWORTLICHE where rkvid='" & SqlText(LiegID) & "-" & SqlText(ObjID) & "'"
            ds.ExcecuteNonQuery(sql)

            ds.CommitTransaction()
            Return True
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(DBLayer), "Fehler beim Löschen der Objektdaten" & ex.Message, ex)
            ds.RollbackTransaction()
            Return False
        End Try
    End Function
#End Region
#Region "Nebenadressen"
    ''' <summary>
    ''' Finds persons by dort, vnam and person type; PersType is an Integer, so it goes into the SQL
    ''' unquoted.
    ''' </summary>
    Public Shared Function GetPersonByDortFnamPerstype(ds As TORTERIODataSource, Dort As String, VNam As String, PersType As Integer) As DataTable
        Try

            Dim sql = "select * from t_fms_person" & vbNewLine
            sql += "where dort = '" & SqlText(Dort) & "'" & vbNewLine
            sql += "and vnam='" & SqlText(VNam) & "'" & vbNewLine
            sql += "and perstype=" & PersType

            Return ds.RunQuery(sql)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Updates the street, house number and designation of the address row matching dr's adrid,
    ''' with DBNull values becoming empty strings. Errors appear in a message box and are not passed
    ''' on, so the caller cannot tell whether the save worked.
    ''' </summary>
    Public Shared Sub UpdateNebenadressen(ds As TORTERIODataSource, dr As DataRow)
        Try
            Dim IM As New InsertUpateManager(ds, "T_Objekt_ADR")
            With IM
                .AddDataParameter("Strasse", dr("strasse").ToString)
                .AddDataParameter("hausnr", dr("hausnr").ToString)
                .AddDataParameter("bezeichnung", dr("bezeichnung").ToString)

                .AddWhereParameter("adrID", dr("adrid"))
                .PerformUpdate()
            End With
        Catch ex As Exception
            MsgBox("Fehler beim Speichern der Nebenadressen" & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
#End Region
#Region "Hüllflächen"
    ''' <summary>
    ''' Adds one row for rkvid with creation stamps; failures are logged and return False.
    ''' </summary>
    Public Shared Function InsertHuellflaechen(ds As TORTERIODataSource, rkvid As String, Unterscheidung As String, Bezeichnung As String) As Boolean
        Try
            Dim IM As New InsertUpateManager(ds, "T_OBJEKT_HUELLFLAECHEN")
            With IM
                .AddDataParameter("rkvid", rkvid)
                .AddDataParameter("unterscheidung", Unterscheidung)
                .AddDataParameter("bezeichnung", Bezeichnung)
                .AddDataParameter("Cruid", LROOESecurityProvider.CurrentUser.ID)
                .AddDataParameter("crdat", Now)
                .PerformInsert()
            End With
            Return True
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(DBLayer), "Fehler beim Einfügen der Zeile" & ex.Message, ex)
            Return False
        End Try
    End Function

#End Region
End Class
End Namespace
