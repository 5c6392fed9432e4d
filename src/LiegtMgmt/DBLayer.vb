' Supplies the SQL text for reading property records, their assigned parcels and the areas of
' those parcels. The three shared functions only return a query string; the caller binds the named
' parameters and runs the query. On an exception each function logs through
' TORTERIO.LogHandler.ShowError and returns a fallback. GetLiegSQL and GetsqlLiegListFilter_SS
' return Nothing, and GETSqlLiegList_SS returns an empty string, so callers must handle both.
Imports CommonUIControls
Imports CommonUIFunctions

Namespace LiegtMgmt
''' <summary>
''' Kapselt datenzugriff
''' </summary>
Public Class DBLayer

  Public Shared Function GetLiegSQL(ByVal LiegID As String) As String
    Try
      ' @liegid appears twice, in the inner aggregation and in the outer WHERE, and both take the
      ' same parameter value. The inner joins to LDB_TBLKG, LDB_TABEZ and LDB_TAGEM drop any
      ' assigned parcel whose KGNR has no match there. The ldb_tabdl join is a left join, so a
      ' missing BDLNR only leaves STAATKZ null. T_AbschnittAnz left-joins the sections per
      ' KGNR/GSTNR/EZNR. Count of the section GSTNR skips the nulls from unmatched rows, so a
      ' parcel with three sections gives AbschnittAnz 3 and one with none gives 0. A FLAECHE that
      ' is not numeric adds 0 to the sum. BEZGEM trims before joining, so "A  " and "B" become
      ' "A/B".
      GetLiegSQL = "" _
        & " SELECT ldb_tabdl.STAATKZ, LDB_TABEZ.BDLNR,LDB_TABEZ.BEZNR,LDB_TAGEM.GEMNR," + vbCrLf _
        & "T_LIEG_ZUW_GRST.LIEGID, " + vbCrLf _
        & "T_LIEG_ZUW_GRST.GSTNR, " + vbCrLf _
        & "T_LIEG_ZUW_GRST.EZNR, " + vbCrLf _
        & "T_LIEG_ZUW_GRST.KGNR, " + vbCrLf _
        & "T_LIEG_ZUW_GRST.INVERKAUF, " + vbCrLf _
        & "LDB_TABEZ.BEZNAME, LDB_TAGEM.GEMNAME, " + vbCrLf _
        & "RTrim(LDB_TABEZ.BEZNAME) + '/' + RTrim(LDB_TAGEM.GEMNAME) AS BEZGEM, " + vbCrLf _
        & "RTrim(LDB_TBLKG.KGNR) + '/' + RTrim(LDB_TBLKG.KGBEZ) AS KGKG, " + vbCrLf _
        & "T_AbschnittAnz.AbschnittAnz, T_AbschnittAnz.SumFLAECHE" + vbCrLf _
        & "FROM " + vbCrLf _
        & "(T_LIEG_ZUW_GRST INNER JOIN " + vbCrLf _
        & "((LDB_TBLKG INNER JOIN LDB_TABEZ " + vbCrLf _
        & "ON (LDB_TBLKG.BDLNR = LDB_TABEZ.BDLNR) AND (LDB_TBLKG.BEZNR = LDB_TABEZ.BEZNR)) " + vbCrLf _
        & "INNER JOIN LDB_TAGEM " + vbCrLf _
        & "ON (LDB_TBLKG.GEMNR = LDB_TAGEM.GEMNR) AND (LDB_TBLKG.BEZNR = LDB_TAGEM.BEZNR) AND (LDB_TBLKG.BDLNR = LDB_TAGEM.BDLNR)) ON T_LIEG_ZUW_GRST.KGNR = LDB_TBLKG.KGNR) " + vbCrLf _
        & "INNER JOIN " + vbCrLf _
        & "" + vbCrLf _
        & "(SELECT T_LIEG_ZUW_GRST.KGNR, T_LIEG_ZUW_GRST.GSTNR, T_LIEG_ZUW_GRST.EZNR, " + vbCrLf _
        & "Count(LDB_TBLBenuetzAbschn.GSTNR) AS AbschnittAnz, " + vbCrLf _
        & "Sum('0' + CASE IsNumeric(LDB_TBLBenuetzAbschn.FLAECHE) WHEN 1 THEN LDB_TBLBenuetzAbschn.FLAECHE ELSE 0 END) AS SumFLAECHE" + vbCrLf _
        & "FROM T_LIEG_ZUW_GRST LEFT JOIN LDB_TBLBenuetzAbschn " + vbCrLf _
        & "ON (T_LIEG_ZUW_GRST.GSTNR = LDB_TBLBenuetzAbschn.GSTNR) AND (T_LIEG_ZUW_GRST.EZNR = LDB_TBLBenuetzAbschn.EZNR) AND (T_LIEG_ZUW_GRST.KGNR = LDB_TBLBenuetzAbschn.KGNR)" + vbCrLf _
        & "WHERE T_LIEG_ZUW_GRST.LIEGID=@liegid" + vbCrLf _
        & "GROUP BY T_LIEG_ZUW_GRST.KGNR, T_LIEG_ZUW_GRST.GSTNR, T_LIEG_ZUW_GRST.EZNR" + vbCrLf _
        & ") AS T_AbschnittAnz " + vbCrLf _
        & "" + vbCrLf _
        & "ON (T_LIEG_ZUW_GRST.GSTNR = T_AbschnittAnz.GSTNR) AND (T_LIEG_ZUW_GRST.EZNR = T_AbschnittAnz.EZNR) AND (T_LIEG_ZUW_GRST.KGNR = T_AbschnittAnz.KGNR)" + vbCrLf _
        & "left join ldb_tabdl on ldb_tabdl.BDLNR = LDB_TABEZ.BDLNR" + vbCrLf _
        & "WHERE T_LIEG_ZUW_GRST.LIEGID=@liegid" + vbCrLf _
        & "ORDER BY T_LIEG_ZUW_GRST.KGNR, T_LIEG_ZUW_GRST.GSTNR;" + vbCrLf

    Catch ex As Exception
      ' Nothing tells the caller that no query is available.
      TORTERIO.LogHandler.ShowError(GetType(DBLayer), "Fehler " + ex.Message, ex)
      GetLiegSQL = Nothing
    End Try
  End Function

  ''' <summary>
  ''' Returns the filtered property list for SQL Server. It first collects the regular parcel
  ''' assignments and the manual ones (T_LIEG_ZUW_GRST_MANUELL) into the temp table
  ''' #ALL_LIEG_ZUW_GRST. The later subqueries and joins all read from that table, so the SELECT
  ''' INTO must stay at the top of the batch. Regular rows carry 0 as their manual area, so only
  ''' manual rows add to the fs.flaeche sum.
  ''' </summary>
  Public Shared Function GetsqlLiegListFilter_SS() As String
    Try
      ' Every filter uses LIKE with a caller-supplied pattern, such as '%' to accept anything.
      ' Null columns are wrapped in isnull(...,'') so that '%' still matches them. The parcel
      ' filters @grstnr, @eznr and @kgnr are joined by OR, so a match on any one of them keeps the
      ' property. The left join to lg repeats a property once per assigned parcel, and DISTINCT
      ' folds those copies together when all selected columns are equal. The FOR XML path('')
      ' subqueries build comma-terminated lists, so parcels 12 and 13 give "12,13,".
      ' SumFlaeche_lieg falls back to gstfl when no section areas exist and turns '.' into ','.
      ' SumFlaeche adds fs.flaeche to that value, and isnull supplies 0 when the CASE yields null.
      ' A non-null Aufgelassen adds " (Aufgelassen)" to the wirtschaftskoerper text. ObjCount
      ' counts all T_OBJEKT rows of the property and AufgObjCount counts only those with an
      ' AufgelassenDatum. Auswahl is always the constant '0'.
      GetsqlLiegListFilter_SS = "SELECT *
										INTO #ALL_LIEG_ZUW_GRST
										FROM (
											SELECT [LIEGID],
												[KGNR],
												[EZNR],
												[GSTNR],
												[INVERKAUF],
												0 AS sumflaeche_Grst_Manuell
											FROM T_LIEG_ZUW_GRST
	
											UNION ALL
	
											SELECT [LIEGID],
												[KGNR],
												[EZNR],
												[GSTNR],
												[INVERKAUF],
												SumFLAECHE
											FROM T_LIEG_ZUW_GRST_MANUELL
											) x

										SELECT DISTINCT t_liegenschaft.ID,
											t_liegenschaft.LIEGID,
											t_liegenschaft.Objekttyp,
											t_liegenschaft.Eigentuemer,
											t_liegenschaft.Strasse + ' ' + t_liegenschaft.Hausnr + ' ' + t_liegenschaft.PLZ + ' ' + t_liegenschaft.Ort AS adresse,
											CASE 
												WHEN t_liegenschaft.Aufgelassen IS NULL
													THEN T_LIEGENSCHAFT.Wirtschaftskoerper
												ELSE T_LIEGENSCHAFT.Wirtschaftskoerper + ' (Aufgelassen)'
												END AS wirtschaftskoerper,
											t_liegenschaft.DORIS_LINK,
											name_bezirk,
											liegcnt = CASE
												WHEN t_lieggrst.liegcntgg IS NULL
													THEN 0
												ELSE t_lieggrst.liegcntgg
												END,
											liegvercntform = CASE t_liegver.liegvercnt
												WHEN NULL
													THEN NULL
												ELSE '(' + CAST(t_liegver.liegvercnt AS NVARCHAR) + ')'
												END,
											CASE 
												WHEN liegfl.SumFLAECHE IS NULL
													THEN convert(NVARCHAR, t_liegenschaft.gstfl)
												ELSE replace(liegfl.SumFLAECHE, '.', ',')
												END AS SumFlaeche_lieg,
											fs.flaeche + isnull(CASE 
													WHEN liegfl.SumFLAECHE IS NULL
														AND fs.flaeche IS NULL
														THEN convert(NVARCHAR, t_liegenschaft.gstfl)
													ELSE replace(liegfl.SumFLAECHE, '.', ',')
													END, 0) AS SumFlaeche,
											t_liegenschaft.Datum_erinnerung,
											homepage,
											liegwidmung,
											mappen_nr,
											(
												SELECT DISTINCT NUTZ + ',' AS [text()]
												FROM T_OBJEKT obj
												WHERE obj.LIEGID = T_LIEGENSCHAFT.LIEGID
													AND len(obj.NUTZ) > 0
												FOR XML path('')
												) AS objektnutzung,
											(
												SELECT DISTINCT bez + ',' AS [text()]
												FROM T_OBJEKT obj
												WHERE obj.LIEGID = T_LIEGENSCHAFT.LIEGID
													AND len(obj.bez) > 0
												FOR XML path('')
												) AS objektbezeichnung,
											(
												SELECT DISTINCT Strasse + ' ' + HAUSNR + ',' AS [text()]
												FROM T_OBJEKT obj
												WHERE obj.LIEGID = T_LIEGENSCHAFT.LIEGID
													AND len(obj.STRASSE) > 0
												FOR XML path('')
												) AS objektadresse,
											(
												SELECT GSTNR + ',' AS [text()]
												FROM #ALL_LIEG_ZUW_GRST grst
												WHERE grst.LIEGID = t_liegenschaft.liegid
												FOR XML path('')
												) AS gstnr,
											'0' AS Auswahl,
											(
												SELECT count(*)
												FROM T_OBJEKT o
												WHERE o.LIEGID = t_liegenschaft.LIEGID
												) ObjCount,
											(
												SELECT count(*)
												FROM T_OBJEKT o
												WHERE o.LIEGID = t_liegenschaft.LIEGID
													AND o.AufgelassenDatum IS NOT NULL
												) AufgObjCount
										FROM (
											(
												(
													t_liegenschaft LEFT JOIN (
														SELECT count(lg.liegid) AS liegcntgg,
															lg.liegid
														FROM #ALL_LIEG_ZUW_GRST lg
														GROUP BY lg.liegid
														) AS t_lieggrst ON t_liegenschaft.LIEGID = t_lieggrst.liegid
													) LEFT JOIN (
													SELECT count(t_lieg_an_verkauf.liegid) AS liegvercnt,
														t_lieg_an_verkauf.liegid
													FROM t_lieg_an_verkauf
													GROUP BY t_lieg_an_verkauf.liegid
													) AS t_liegver ON t_liegenschaft.LIEGID = t_liegver.liegid
												) LEFT JOIN (
												SELECT lg.LIEGID,
													Sum(CASE IsNumeric(LDB_TBLBenuetzAbschn.FLAECHE)
															WHEN 1
																THEN LDB_TBLBenuetzAbschn.FLAECHE
															ELSE 0
															END) AS SumFLAECHE
												FROM #ALL_LIEG_ZUW_GRST lg
												INNER JOIN LDB_TBLBenuetzAbschn ON (lg.KGNR = LDB_TBLBenuetzAbschn.KGNR)
													AND (lg.EZNR = LDB_TBLBenuetzAbschn.EZNR)
													AND (lg.GSTNR = LDB_TBLBenuetzAbschn.GSTNR)
												GROUP BY lg.LIEGID
												) AS liegfl ON t_liegenschaft.LIEGID = liegfl.LIEGID
											)
										LEFT JOIN #ALL_LIEG_ZUW_GRST lg ON t_liegenschaft.LIEGID = lg.LIEGID
										LEFT JOIN (
											SELECT sum(sumflaeche_Grst_Manuell) flaeche,
												liegid
											FROM #ALL_LIEG_ZUW_GRST
											GROUP BY liegid
											) fs ON fs.liegid = lg.LIEGID
											--ACHTUNG Like MUSS SO GESCHREIBEN WERDEN!!!!!!!!
										WHERE t_liegenschaft.LIEGID Like @liegid
											AND isnull(t_liegenschaft.Wirtschaftskoerper,'') Like @weinheit
											AND isnull(t_liegenschaft.Strasse,'') + ' ' + isnull(t_liegenschaft.PLZ,'') + ' ' + isnull(t_liegenschaft.Ort,'') Like @adr
											AND isnull(t_liegenschaft.Objekttyp,'') Like @objtyp
											AND isnull(t_liegenschaft.Eigentuemer,'') Like @eig
											AND (
												RTrim(isnull(lg.GSTNR, '')) Like @grstnr
												OR RTrim(isnull(lg.eznr, '')) Like @eznr
												OR RTrim(isnull(lg.kgnr, '')) Like @kgnr
												)
										ORDER BY t_liegenschaft.LIEGID;
										"

    Catch ex As Exception
      ' The same Nothing fallback as in GetLiegSQL is used.
      TORTERIO.LogHandler.ShowError(GetType(DBLayer), "Fehler " + ex.Message, ex)
      GetsqlLiegListFilter_SS = Nothing
    End Try
  End Function

  ''' <summary>
  ''' Returns the unfiltered property list. It takes no parameters and reads only T_LIEG_ZUW_GRST,
  ''' so manual parcel assignments are not counted here, unlike in GetsqlLiegListFilter_SS. Each
  ''' property appears once because no join multiplies it by its parcels.
  ''' </summary>
  Public Shared Function GETSqlLiegList_SS() As String
    Try
      ' Each fragment ends with vbCrLf, and that matters here because the string holds SQL line
      ' comments starting with "--". Without the line break, such a comment would swallow the
      ' fragment after it. liegcnt is 0 for a property with no assigned parcels. SumFlaeche uses
      ' gstfl when no usage-section area exists, otherwise the summed section area with '.'
      ' replaced by ','. The objektnutzung, objektadresse and gstnr columns are comma-terminated
      ' lists built with FOR XML path('').
      GETSqlLiegList_SS = "" _
        & "SELECT t_liegenschaft.ID, t_liegenschaft.LIEGID,  t_liegenschaft.Objekttyp,  t_liegenschaft.Eigentuemer," + vbCrLf _
        & "t_liegenschaft.Strasse + ' ' + t_liegenschaft.Hausnr + ' ' + t_liegenschaft.PLZ + ' ' + t_liegenschaft.Ort AS adresse, " + vbCrLf _
        & "t_liegenschaft.Wirtschaftskoerper, t_liegenschaft.DORIS_LINK, t_liegenschaft.homepage,name_bezirk,mappen_nr," + vbCrLf _
        & "--IIf(t_lieggrst.liegcntgg Is Null,0,t_lieggrst.liegcntgg) AS liegcnt, " + vbCrLf _
        & "liegcnt = " + vbCrLf _
        & "CASE" + vbCrLf _
        & "  WHEN t_lieggrst.liegcntgg IS NULL THEN 0" + vbCrLf _
        & "  ELSE t_lieggrst.liegcntgg" + vbCrLf _
        & "END," + vbCrLf _
        & "--iif(t_liegver.liegvercnt is null,null,'(' + t_liegver.liegvercnt + ')') as liegvercntform," + vbCrLf _
        & "liegvercntform =" + vbCrLf _
        & "CASE t_liegver.liegvercnt" + vbCrLf _
        & "  WHEN NULL THEN NULL" + vbCrLf _
        & "  ELSE '(' + Cast(t_liegver.liegvercnt as nvarchar) + ')'" + vbCrLf _
        & "END," + vbCrLf _
        & "case when liegfl.SumFLAECHE is null then convert(nvarchar,t_liegenschaft.gstfl) else replace(liegfl.SumFLAECHE,'.',',')  end as SumFlaeche, t_liegenschaft.Datum_erinnerung" + vbCrLf _
        & ",(select distinct NUTZ+ ',' as [text()] from T_OBJEKT obj where obj.LIEGID = T_LIEGENSCHAFT.LIEGID and len(obj.NUTZ) > 0   FOR XML path('')) as objektnutzung" + vbCrLf _
        & ",(select distinct Strasse+ ' ' + HAUSNR +',' as [text()] from T_OBJEKT obj where obj.LIEGID = T_LIEGENSCHAFT.LIEGID and len(obj.STRASSE) > 0  FOR XML path('')) as objektadresse" + vbCrLf _
        & ",(select GSTNR+ ',' as [text()] from T_LIEG_ZUW_GRST grst where grst.LIEGID = t_liegenschaft.liegid  FOR XML path('') ) as gstnr" + vbCrLf _
        & "FROM " + vbCrLf _
        & "((t_liegenschaft " + vbCrLf _
        & "LEFT JOIN " + vbCrLf _
        & "(SELECT count(T_LIEG_ZUW_GRST.liegid) as liegcntgg, T_LIEG_ZUW_GRST.liegid " + vbCrLf _
        & "FROM T_LIEG_ZUW_GRST " + vbCrLf _
        & "group by T_LIEG_ZUW_GRST.liegid" + vbCrLf _
        & ") AS t_lieggrst " + vbCrLf _
        & "ON t_liegenschaft.LIEGID = t_lieggrst.liegid)" + vbCrLf _
        & "" + vbCrLf _
        & "LEFT JOIN " + vbCrLf _
        & "( SELECT count(t_lieg_an_verkauf.liegid) as liegvercnt,t_lieg_an_verkauf.liegid" + vbCrLf _
        & "  from t_lieg_an_verkauf" + vbCrLf _
        & "  group by t_lieg_an_verkauf.liegid" + vbCrLf _
        & ") as t_liegver" + vbCrLf _
        & "" + vbCrLf _
        & "ON t_liegenschaft.LIEGID = t_liegver.LIEGID) " + vbCrLf _
        & "" + vbCrLf _
        & "LEFT JOIN" + vbCrLf _
        & "(" + vbCrLf _
        & "SELECT T_LIEG_ZUW_GRST.LIEGID, " + vbCrLf _
        & "Sum(" + vbCrLf _
        & "Case IsNumeric(LDB_TBLBenuetzAbschn.FLAECHE) " + vbCrLf _
        & "WHEN 1 THEN LDB_TBLBenuetzAbschn.FLAECHE " + vbCrLf _
        & "ELSE 0 " + vbCrLf _
        & "END) AS SumFLAECHE" + vbCrLf _
        & "FROM T_LIEG_ZUW_GRST INNER JOIN LDB_TBLBenuetzAbschn ON (T_LIEG_ZUW_GRST.KGNR = LDB_TBLBenuetzAbschn.KGNR) AND (T_LIEG_ZUW_GRST.EZNR = LDB_TBLBenuetzAbschn.EZNR) AND (T_LIEG_ZUW_GRST.GSTNR = LDB_TBLBenuetzAbschn.GSTNR)" + vbCrLf _
        & "GROUP BY T_LIEG_ZUW_GRST.LIEGID" + vbCrLf _
        & "" + vbCrLf _
        & ") as liegfl" + vbCrLf _
        & "on t_liegenschaft.liegid=liegfl.liegid" + vbCrLf _
        & "" + vbCrLf _
        & "ORDER BY t_liegenschaft.LIEGID;" + vbCrLf

    Catch ex As Exception
      ' The error is logged against GetType(LIGMan) rather than DBLayer.
      TORTERIO.LogHandler.ShowError(GetType(LIGMan), "Fehler beim Sql " & vbCrLf + ex.Message, ex)
      ' An empty string, not Nothing, marks the failure, so a caller checking only for Nothing
      ' would pass it on as a query.
      GETSqlLiegList_SS = ""
    End Try
  End Function

End Class
End Namespace
