' Data access for three related tables: areas (Bereich), reference quantities (Bezugsgroessen)
' that belong to an area and carry a type, and value assignments that tie a quantity to a
' LIEGID/OBJID pair with a validity range. Every method is shared and receives the
' TORTERIODataSource to use. Reads return a DataTable from RunQuery, and inserts and updates go
' through InsertUpateManager. The value -1 means "new row" for the save methods and "all areas"
' for the area filters. The CheckIf… methods only read, and the delete methods run without
' consulting them.
Imports TORTERIO.BLL
Imports TORTERIO.XMLStructure

Public Class BezugDBLayer

#Region "Bezugsgroessen Bereiche"


    ''' <summary>
    ''' Returns every area row, sorted by name, for lists and selection boxes.
    ''' </summary>
    Public Shared Function GetAllBezugsgroessenBereiche(ds As TORTERIODataSource) As DataTable
        Dim sql As String = "select * from T_LIEGENSCHAFT_BEZUGSGROESSEN_Bereich order by Bereich"

        Dim dt As DataTable = ds.RunQuery(sql)

        Return dt
    End Function

    ''' <summary>
    ''' Only the Bereich column is written, so an update renames the row with that ID and an insert
    ''' leaves the database to fill in the ID.
    ''' </summary>
    Public Shared Sub InsertUpdateBezuggroessenBereich(ds As TORTERIODataSource, bereichid As Integer, Bereich As String)
        Dim iManager As New InsertUpateManager(ds, "T_LIEGENSCHAFT_BEZUGSGROESSEN_Bereich")
        iManager.AddDataParameter("Bereich", Bereich)

        ' -1 marks a new area; any other value is the ID of the row to update.
        If bereichid <> -1 Then
            'update
            iManager.AddWhereParameter("ID", bereichid)
            iManager.PerformUpdate()
        Else
            'insert
            iManager.PerformInsert()
        End If


    End Sub

    ''' <summary>
    ''' Exact name match against the area table. If RunQuery returns Nothing, the null-conditional
    ''' comparison yields Nothing, which If treats as False, so the result is False.
    ''' </summary>
    Public Shared Function CheckIfBereichExists(ds As TORTERIODataSource, bereich As String) As Boolean
        Dim sql = "select * from T_LIEGENSCHAFT_BEZUGSGROESSEN_BEREICH where Bereich = @bereich"
        Dim dt As DataTable = ds.RunQuery(sql, {ds.GetNewParameter("@bereich", bereich)})

        If dt?.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

#End Region


#Region "Bezugsgroessen"

    ''' <summary>
    ''' The inner join keeps only quantities whose TypID matches a type row, and BerId must be set
    ''' even when all areas are requested. For example, bereichid 3 adds "and bzg.BerId = 3", while
    ''' -1 returns the quantities of every area.
    ''' </summary>
    Public Shared Function GetAllBezugsgroessenByBereich(ds As TORTERIODataSource, bereichid As Integer) As DataTable
        Dim sql As String = "select Autoid, Bezugsgroesse, isnull(TypID,0) TypID, Typ, Funktion from T_LIEGENSCHAFT_BEZUGSGROESSEN bzg" & vbNewLine
        sql &= "inner join T_LIEGENSCHAFT_BEZUGSGROESSEN_typ typ on bzg.TypID =  typ.id" & vbNewLine
        sql &= "where bzg.BerId is not null " & vbNewLine
        If bereichid <> -1 Then
            sql &= "and bzg.BerId = " & bereichid & vbNewLine
        End If

        sql &= "order by Bezugsgroesse"

        Dim dt As DataTable = ds.RunQuery(sql)

        Return dt
    End Function


    Public Shared Function GetAlleLiegenschaften(ds As TORTERIODataSource, ZuweisungsDaten As DataTable, FilterActive As Boolean, BezugRefIDs As String) As DataTable
        Dim ObjektIDs As List(Of String) = New List(Of String)
        Dim filtertext As String = "'"
        Dim sql As String

        If FilterActive = True Then
            For Each dr As DataRow In ZuweisungsDaten.Rows

                If ObjektIDs.Contains(dr("liegid").ToString) = False Then
                    ObjektIDs.Add(dr("liegid").ToString)
                End If

            Next
        End If

        For Each ElementID In ObjektIDs
            filtertext &= ElementID & ","

        Next
        filtertext &= "'"

        ' One row per property and object: the left join gives a property without objects a single
        ' row with a null OBJID. Properties whose aufgelassen flag is set are excluded.
        sql = "select lieg.LIEGID, obj.OBJID, Wirtschaftskoerper, obj.bez as Objektbezeichnung, lieg.Eigentuemer, lieg.Objekttyp from T_LIEGENSCHAFT lieg left join T_OBJEKT obj on LIEG.liegid = obj.LIEGID" & vbNewLine
        sql &= "where ISNULL(aufgelassen,0) = 0 order by Wirtschaftskoerper, obj.OBJID"

        Dim dt As DataTable = ds.RunQuery(sql)


        Return dt


    End Function

    ''' <summary>
    ''' A -1 BezugsgroesseID inserts into bereichid; any other ID updates that row and ignores
    ''' bereichid. The name is always written, but the type only when the check below allows it.
    ''' </summary>
    Public Shared Sub InsertUpdateBezugsgroesse(ds As TORTERIODataSource, Bezugsgroesse As String, bereichid As Integer, BezugsgroesseID As Integer, Typ As Integer)

        Dim iManager As New InsertUpateManager(ds, "T_LIEGENSCHAFT_BEZUGSGROESSEN")

        iManager.AddDataParameter("Bezugsgroesse", Bezugsgroesse)

        ' If assignments already reference this quantity and its stored TypID differs from Typ,
        ' TypID is left out. The update then keeps the old type, saves the new name and informs
        ' the user.
        If Not CheckIfBezugsgroesseTypeChangedAndHasZuweisungen(ds, BezugsgroesseID, Typ) Then
            iManager.AddDataParameter("TypID", Typ)
        Else
            MsgBox(Bezugsgroesse & " - der Typ konnte nicht verändert werden, da schon Zuweisungen existieren", MsgBoxStyle.Information)

        End If


        ' Updates stamp the change user and time. Inserts stamp the creation user and time and set
        ' BerID, so an existing quantity cannot be moved to another area here.
        If BezugsgroesseID <> -1 Then
            'update
            iManager.AddDataParameter("CHUID", LROOESecurityProvider.CurrentUser.PNR)
            iManager.AddDataParameter("CHDAT", Now)
            iManager.AddWhereParameter("Autoid", BezugsgroesseID)
            iManager.PerformUpdate()
        Else
            'insert
            iManager.AddDataParameter("BerID", bereichid)
            iManager.AddDataParameter("CRUID", LROOESecurityProvider.CurrentUser.PNR)
            iManager.AddDataParameter("CRDAT", Now)
            iManager.PerformInsert()
        End If

    End Sub

    ''' <summary>
    ''' A duplicate is the same name within the same area, so one name can exist in different areas.
    ''' A Nothing table yields False, as in CheckIfBereichExists.
    ''' </summary>
    Public Shared Function CheckIfBezugsgroesseAlreadyExistsÍnBereich(ds As TORTERIODataSource, Bezugsgroesse As String, bereichid As Integer) As Boolean


        Dim sql = "select * from T_LIEGENSCHAFT_BEZUGSGROESSEN where Bezugsgroesse = @bezugsgroesse and BerID = " & bereichid
        Dim dt As DataTable = ds.RunQuery(sql, {ds.GetNewParameter("@bezugsgroesse", Bezugsgroesse)})

        If dt?.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' No return type is declared, so callers receive the table typed as Object. It holds all type
    ''' rows, whose Typ column is matched against 'Boolean' elsewhere in this class.
    ''' </summary>
    Public Shared Function GetBezugsgroessenTypen(ds As TORTERIODataSource)
        Dim sql As String = "Select * from T_LIEGENSCHAFT_BEZUGSGROESSEN_TYP"

        Dim dt As DataTable = ds.RunQuery(sql)
        Return dt
    End Function

#End Region


#Region "Bezugsgroessenzuweisungen"


    ''' <summary>
    ''' Writes one assignment row stamped with the current user and time. DateTo is not written, so
    ''' the row keeps the column's default, which GetLastActiveBezugEingabe treats as open only when
    ''' it is null.
    ''' </summary>
    Public Shared Function InsertBezungsgroessenZuweisungen(ds As TORTERIODataSource, liegid As String, objid As String, Bezugsgroesseid As String, value As String, anmerkung As String, gueltigvon As Date) As DataTable


        Dim iManager As New InsertUpateManager(ds, "T_LIEGENSCHAFT_BEZUGSGROESSEN_EINGABE")
        iManager.AddDataParameter("Eingabewert", value)
        iManager.AddDataParameter("Anmerkung", anmerkung)
        iManager.AddDataParameter("DateFrom", gueltigvon)
        iManager.AddDataParameter("BezugsRefID", Bezugsgroesseid)
        iManager.AddDataParameter("LIEGID", liegid)
        iManager.AddDataParameter("OBJID", objid)
        iManager.AddDataParameter("CRUID", LROOESecurityProvider.CurrentUser.PNR)
        iManager.AddDataParameter("CRDAT", Now)
        iManager.PerformInsert()
    End Function

    ''' <summary>
    ''' Copies value, note and both validity dates from dr onto the row whose Autoid matches
    ''' dr("Autoid"), so dr must contain all of these columns.
    ''' </summary>
    Public Shared Sub UpdateBezugsgroessenZuweisungen(ds As TORTERIODataSource, dr As DataRow)
        Dim iManager As New InsertUpateManager(ds, "T_LIEGENSCHAFT_BEZUGSGROESSEN_EINGABE")
        iManager.AddDataParameter("Eingabewert", dr("Eingabewert"))
        iManager.AddDataParameter("Anmerkung", dr("Anmerkung"))
        iManager.AddDataParameter("DateFrom", dr("DateFrom"))
        iManager.AddDataParameter("DateTo", dr("DateTo"))
        iManager.AddDataParameter("CHUID", LROOESecurityProvider.CurrentUser.PNR)
        iManager.AddDataParameter("CHDAT", Now)
        iManager.AddWhereParameter("Autoid", dr("Autoid"))
        iManager.PerformUpdate()
    End Sub


    ''' <summary>
    ''' Returns the Autoid of a matching assignment as text, or Nothing when the property, object
    ''' and quantity combination has none.
    ''' </summary>
    Public Shared Function CheckBezugZuweisungExistiert(ds As TORTERIODataSource, Liegid As String, objid As String, bezugsgroesseid As String) As String
        Dim sql = "select * from T_LIEGENSCHAFT_BEZUGSGROESSEN_EINGABE where LIEGID  = @liegid and OBJID = @objid and BezugsRefID = @bezugsgroesseid"
        Dim dt As DataTable = ds.RunQuery(sql, {ds.GetNewParameter("@liegid", Liegid), ds.GetNewParameter("@objid", objid), ds.GetNewParameter("@bezugsgroesseid", bezugsgroesseid)})

        If dt?.Rows.Count > 0 Then
            ' The query has no ORDER BY, so when several rows match, which one comes first is left
            ' to the database.
            Return dt.ElementAtOrDefault(0)("Autoid").ToString
        Else
            Return Nothing
        End If

    End Function


    ''' <summary>
    ''' Joins each assignment to its quantity and type. ShowValue turns an empty or null Boolean
    ''' entry into 'False', so unchecked cells display consistently; other types pass the stored
    ''' value through.
    ''' </summary>
    Public Shared Function GetBezugsgroessenZuweisungenbyBereichAndGueltigkeit(ds As TORTERIODataSource, bereichid As Integer, MatrixVon As Date, MatrixBis As Date, filteraktiv As Boolean, cbCheckboxFilter As String) As DataTable

        Dim sql As String = "select *, case when typ.typ = 'Boolean' and ISNULL(eingabewert,'') = '' then 'False' else Eingabewert end as ShowValue from T_LIEGENSCHAFT_BEZUGSGROESSEN_EINGABE eingabe" & vbNewLine
        sql &= "inner join T_LIEGENSCHAFT_BEZUGSGROESSEN bzg on eingabe.BezugsRefID = bzg.Autoid" & vbNewLine
        sql &= "inner join T_LIEGENSCHAFT_BEZUGSGROESSEN_TYP typ on bzg.TypID = typ.ID" & vbNewLine
        ' A row counts as valid in the window if it starts inside it, ends inside it, started
        ' before it and ends after it, or started before it and has no end date (null or empty).
        ' Both bounds are inclusive.
        sql &= "where ((DateFrom >= @datefrom and DateFrom <= @dateto) or  (DateTo >= @datefrom and DateTo <= @dateto) or (DateFrom < @datefrom and DateTo > @dateto) or (DateFrom < @datefrom and isnull(DateTo,'') = ''))" & vbNewLine
        ' The list starts with both window bounds and is extended only when the optional quantity
        ' filter is appended below, keeping the SQL placeholders and the parameter array aligned.
        Dim parameters As New List(Of System.Data.Common.DbParameter) From {ds.GetNewParameter("@datefrom", MatrixVon), ds.GetNewParameter("@dateto", MatrixBis)}
        If bereichid <> -1 Then
            sql &= "and bzg.BerID = " & bereichid & vbNewLine
        End If
        If filteraktiv = True Then
            ' "-1" from the filter control means no single quantity is selected, so only the area
            ' and window conditions apply.
            If cbCheckboxFilter <> "-1" Then
                sql &= "and eingabe.BezugsRefID = @bezugsrefid" & vbNewLine
                parameters.Add(ds.GetNewParameter("@bezugsrefid", cbCheckboxFilter))
            End If
        End If

        Dim dt As DataTable = ds.RunQuery(sql, parameters.ToArray())

        Return dt
    End Function

    ''' <summary>
    ''' History of one quantity on one property and object, newest first by start date. Ties on
    ''' DateFrom are ordered by DateTo, latest first.
    ''' </summary>
    Public Shared Function GetBezugsgroessenZuweisungenByBezugID(ds As TORTERIODataSource, bezugid As String, liegid As String, objid As String) As DataTable
        Dim sql As String = "select * from T_LIEGENSCHAFT_BEZUGSGROESSEN_EINGABE" & vbNewLine
        sql &= "where BezugsRefID = @bezugid and LIEGID = @liegid and OBJID = @objid" & vbNewLine
        sql &= "order by DateFrom desc, DateTo desc"

        Dim dt As DataTable = ds.RunQuery(sql, {ds.GetNewParameter("@bezugid", bezugid), ds.GetNewParameter("@liegid", liegid), ds.GetNewParameter("@objid", objid)})
        Return dt
    End Function

    ''' <summary>
    ''' True as soon as any assignment references the quantity, whatever its property, object or
    ''' dates.
    ''' </summary>
    Public Shared Function CheckIfBezugsgroesseHasZuweisungen(ds As TORTERIODataSource, bezugid As Integer) As Boolean
        If bezugid.ToString = "" Then Exit Function

        Dim sql = "select * from T_LIEGENSCHAFT_BEZUGSGROESSEN_EINGABE where BezugsRefID = " & bezugid
        Dim dt As DataTable = ds.RunQuery(sql)

        If dt?.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Compares the stored TypID from the first joined row with currentvalue as strings. For
    ''' example, stored 2 against "3" gives True, and stored 2 against "2" gives False. With no
    ''' assignments the result is False even if the type changes, so InsertUpdateBezugsgroesse
    ''' accepts the new type.
    ''' </summary>
    Public Shared Function CheckIfBezugsgroesseTypeChangedAndHasZuweisungen(ds As TORTERIODataSource, bezugid As Integer, currentvalue As String)
        If bezugid.ToString = "" Then Exit Function

        Dim sql = "select * from T_LIEGENSCHAFT_BEZUGSGROESSEN_EINGABE eingabe" & vbNewLine
        sql &= "left join T_LIEGENSCHAFT_BEZUGSGROESSEN bzg on eingabe.BezugsRefID = bzg.autoid" & vbNewLine
        sql &= "where BezugsRefID = " & bezugid
        Dim dt As DataTable = ds.RunQuery(sql)

        If dt?.Rows.Count > 0 Then
            If dt.ElementAtOrDefault(0)("TypID").ToString <> currentvalue.ToString Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Removes the quantity row by Autoid without looking at its assignments. The success message
    ''' appears once ExcecuteNonQuery returns, and the affected row count is not inspected.
    ''' </summary>
    Public Shared Sub DeleteBezugsgroesse(ds As TORTERIODataSource, bezugid As Integer)
        If bezugid.ToString = "" Then Exit Sub

        Dim sql = "delete from T_LIEGENSCHAFT_BEZUGSGROESSEN where Autoid = " & bezugid
        ds.ExcecuteNonQuery(sql)
        MsgBox("Bezugsgröße wurde erfolgreich gelöscht!", MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' True when at least one quantity has this BerID.
    ''' </summary>
    Public Shared Function CheckIfBereichHasBezugsgroessen(ds As TORTERIODataSource, berid As Integer) As Boolean
        If berid.ToString = "" Then Exit Function

        Dim sql = "SELECT * FROM T_LIEGENSCHAFT_BEZUGSGROESSEN where BerID = " & berid
        Dim dt As DataTable = ds.RunQuery(sql)

        If dt?.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Deletes the area row by ID. Whether quantities still point to it is answered by
    ''' CheckIfBereichHasBezugsgroessen, which is not called here.
    ''' </summary>
    Public Shared Sub DeleteBereich(ds As TORTERIODataSource, berid As Integer)
        If berid.ToString = "" Then Exit Sub

        Dim sql = "delete from T_LIEGENSCHAFT_BEZUGSGROESSEN_BEREICH where ID =  " & berid
        ds.ExcecuteNonQuery(sql)
        MsgBox("Bereich wurde erfolgreich gelöscht!", MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Deletes a single assignment by its Autoid, with no message to the user.
    ''' </summary>
    Public Shared Sub DelteBezugsgroesseZuweisung(ds As TORTERIODataSource, BezugZuweiID As Integer)
        Dim sql = "delete from T_LIEGENSCHAFT_BEZUGSGROESSEN_EINGABE where Autoid = " & BezugZuweiID
        ds.ExcecuteNonQuery(sql)

    End Sub

    ''' <summary>
    ''' At most one row: the open assignment (DateTo null) with the latest DateFrom for this
    ''' quantity, property and object. The table is empty when every assignment has an end date.
    ''' </summary>
    Public Shared Function GetLastActiveBezugEingabe(ds As TORTERIODataSource, liegid As String, objid As String, bezugid As Integer) As DataTable
        Dim sql = "select top 1 * from T_LIEGENSCHAFT_BEZUGSGROESSEN_EINGABE where BezugsRefID = " & bezugid & " and DateTo is null and LIEGID = @liegid and OBJID = @objid order by DateFrom desc"


        Dim dt As DataTable = ds.RunQuery(sql, {ds.GetNewParameter("@liegid", liegid), ds.GetNewParameter("@objid", objid)})
        Return dt
    End Function


    ''' <summary>
    ''' Writes only the Funktion column of the quantity and leaves the change stamps untouched.
    ''' </summary>
    Public Shared Sub UpdateFunktionZuBezugsgroesse(ds As TORTERIODataSource, bezugid As Integer, funktion As String)
        Dim iManager As New InsertUpateManager(ds, "T_LIEGENSCHAFT_BEZUGSGROESSEN")
        iManager.AddDataParameter("Funktion", funktion)
        iManager.AddWhereParameter("Autoid", bezugid)
        iManager.PerformUpdate()

    End Sub

    ''' <summary>
    ''' Lists the quantities of type 'Boolean'. The WHERE on typ drops quantities without a matching
    ''' type despite the left join. berid -1 lists those of every area.
    ''' </summary>
    Public Shared Function GetAllBooleanColumnsByBereich(ds As TORTERIODataSource, berid As Integer) As DataTable
        Dim sql As String = "select Autoid, Bezugsgroesse from T_LIEGENSCHAFT_BEZUGSGROESSEN bzg"
        sql &= vbNewLine & "left join T_LIEGENSCHAFT_BEZUGSGROESSEN_TYP typ on bzg.TypID = typ.ID" & vbNewLine
        sql &= "where typ = 'Boolean'" & vbNewLine
        If berid <> "-1" Then
            sql &= "and BerID = " & berid & vbNewLine
        End If

        Dim dt As DataTable = ds.RunQuery(sql)
        Return dt
    End Function


#End Region

End Class
