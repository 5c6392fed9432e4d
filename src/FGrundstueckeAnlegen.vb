''' <summary>
''' Lists the cadastral parcels of the area with BDLNR 4 that are drawn as active area items, and
''' imports the ticked ones into the land register tables. The constructor stores the data source,
''' and all queries and writes go through it. On load, the grid columns are built first and the
''' query result is bound afterwards. Editing a cell enables the import button. The import walks the
''' ticked rows and creates or updates, in order, the parcel, the deed entry, the usage section and
''' the link between site and parcel.
''' </summary>
Public Class FGrundstueckeAnlegen
    ''' <summary>
    ''' Shared by every query and write in this form: LoadDaten reads through it and cmdImport_Click
    ''' writes through it.
    ''' </summary>
    Private m_ds As TORTERIO.XMLStructure.TORTERIODataSource
    ''' <summary>
    ''' Holds the query result bound to the grid, so each DataGridViewRow's DataBoundItem is a
    ''' DataRowView of this table.
    ''' </summary>
    Private m_dt As DataTable
    Sub New(ds As TORTERIO.XMLStructure.TORTERIODataSource)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_ds = ds
        ' With auto-generation off, only the columns added in LoadStruktur appear, and query
        ' columns such as KGNR or BDLNR stay hidden but are still reachable through the bound row.
        dgStammdaten.AutoGenerateColumns = False
    End Sub


    Private Sub fGrundstueckeAnlegen_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        ' Structure must run before data so the hand-made columns exist when DataSource is set and
        ' can bind by their data property names.
        Try
            LoadStruktur()
            LoadDaten()
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FGrundstueckeAnlegen), "Fehler beim Laden " & ex.Message, ex)
        End Try
    End Sub
    Private Sub LoadStruktur()
        Try
            ' colCHK is the unbound tick column that cmdImport_Click reads to decide which rows to
            ' import.
            TORTERIO.BLL.FMCommon.AddCheckboxColumnToDG(dgStammdaten, "colCHK", "", "", 25, DataGridViewAutoSizeColumnsMode.None, False, True, False)
            ' The fourth argument matches a column alias of the query in LoadDaten, here BDLNAME,
            ' which is how each text column finds its value.
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgStammdaten, "colBundesland", "Bundesland", "BDLNAME", 10, 150, DataGridViewAutoSizeColumnsMode.None, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgStammdaten, "colBezirk", "Bezirk", "BEZNAME", 10, 150, DataGridViewAutoSizeColumnsMode.None, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgStammdaten, "colKatastralgemeindename", "Katastralgemeindename", "KGBEZ", 10, 150, DataGridViewAutoSizeColumnsMode.None, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgStammdaten, "colKTNR", "Katastralnr.", "kgnummer", 10, 100, DataGridViewAutoSizeColumnsMode.None, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgStammdaten, "colGRAdresse", "GRAdresse", "GRAdresse", 10, 100, DataGridViewAutoSizeColumnsMode.None, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgStammdaten, "colGRFlaeche", "GRFlaeche", "GRFlaeche", 10, 100, DataGridViewAutoSizeColumnsMode.None, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgStammdaten, "colGRSID", "GRSID", "GRSID", 10, 100, DataGridViewAutoSizeColumnsMode.None, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgStammdaten, "colGRSNummer", "GRSNummer", "GRSNummer", 10, 100, DataGridViewAutoSizeColumnsMode.None, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgStammdaten, "colEZNR", "EZNR", "ez", 10, 100, DataGridViewAutoSizeColumnsMode.None, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            ' rkv_id88 is the value of the correlated subquery in LoadDaten and is the site key
            ' written by the import.
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgStammdaten, "colrkvid", "rkvid", "rkv_id88", 10, 100, DataGridViewAutoSizeColumnsMode.None, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgStammdaten, "colLIEGID", "LIEGID", "LIEGID", 10, 100, DataGridViewAutoSizeColumnsMode.None, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgStammdaten, "colGrundBuch", "Grundbuchnr", "gbnr", 10, 100, DataGridViewAutoSizeColumnsMode.None, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)
            TORTERIO.BLL.FMCommon.AddTextboxColumnToDG(dgStammdaten, "colGrundBuch", "Grundbuchbez", "gbbez", 10, 100, DataGridViewAutoSizeColumnsMode.None, True, True, "", DataGridViewContentAlignment.MiddleLeft, Nothing)

        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FGrundstueckeAnlegen), "Fehler beim Laden der Struktur " & ex.Message, ex)
        End Try
    End Sub

    Private Sub LoadDaten()
        Try
            Dim sql As String = ""
            sql += "select bd.BDLNR,bd.BDLNAME, kg.BEZNR,bez.BEZNAME,kg.KGNR,kg.KGBEZ" & vbCrLf
            sql += ",area.kgnummer,area.GRAdresse,area.GRFlaeche,area.GRSID,area.GRSNummer,area.ez" & vbCrLf
            sql += ",area.RKV_ID,area.UPDATE_USER,lieg.LIEGID,left(area.rkv_id,6) as arealiegid,area.dwg_name" & vbCrLf
            ' Both scalar subqueries expect at most one LDB_TBLGB row per KGNR; with no match they
            ' yield NULL, and more than one match makes SQL Server reject the query.
            sql += ",(select gbnr from LDB_TBLGB gb where gb.KGNR = kg.KGNR) as gbnr" & vbCrLf
            sql += ",(select GBBEZ from LDB_TBLGB gb where gb.KGNR = kg.KGNR) as gbbez" & vbCrLf
            ' Picks one rkv_id from an active area item of GEWERK_ID 88 in the same drawing; with
            ' none it is NULL, and the import then skips the site link.
            sql += ",(select top 1 rkv_id from t_items_area area88 where area88.GEWERK_ID=88 and area88.DWG_NAME=area.DWG_NAME and area88.END_DATE is null) as rkv_id88" & vbCrLf
            sql += " from LDB_TBLKG KG " & vbCrLf
            sql += " left join  LDB_TABEZ bez on kg.BEZNR = bez.BEZNR and kg.BDLNR=bez.BDLNR" & vbCrLf
            sql += " left join LDB_TABDL bd on bd.BDLNR = kg.BDLNR" & vbCrLf
            ' The derived table reads the active GEWERK_ID 206 area items and pulls named
            ' attributes out of the attributes text with dbo.GetAttValue, one call per key.
            sql += " left join (" & vbCrLf
            sql += vbTab & "select rkv_id,UPDATE_USER, dbo.GetAttValue(attributes,'KATASTRALGEMEINDENUMMER:') as kgnummer,dbo.GetAttValue(ATTRIBUTES,'GRUNDSTUECKSADRESSE:') as GRAdresse," & vbCrLf
            sql += vbTab & "dbo.GetAttValue(attributes,'GRUNDSTUECKSNUMMER:') as GRSNummer,dbo.GetAttValue(ATTRIBUTES,'GRUNDSTUECKSFLAECHE:')   as GRFlaeche," & vbCrLf
            sql += vbTab & "dbo.GetAttValue(ATTRIBUTES,'GRUNDSTUECKS_ID:') as GRSID, " & vbTab & "dbo.GetAttValue(ATTRIBUTES,'EINLAGEZAHL:')  as EZ,dwg_name" & vbCrLf
            sql += vbTab & vbCrLf
            sql += vbTab & "  from T_ITEMS_AREA" & vbCrLf
            ' Only items with a non-empty cadastral community number are kept, and they are joined
            ' to the community on that number.
            sql += vbTab & vbTab & vbTab & "where GEWERK_ID = 206 and END_DATE is null  and len(dbo.GetAttValue(attributes,'KATASTRALGEMEINDENUMMER:')) > 0) area on area.kgnummer= kg.KGNR" & vbCrLf
            ' The site is found by the first six characters of rkv_id, so an rkv_id starting
            ' "123456" joins LIEGID "123456".
            sql += "left join T_LIEGENSCHAFT lieg on lieg.LIEGID = left(area.rkv_id,6)" & vbCrLf
            sql += "  where bd.BDLNR=4" & vbCrLf
            sql += "  " & vbCrLf
            ' Requiring area.kgnummer makes the left join act like an inner join, so communities
            ' without a matching area item produce no row.
            sql += "and area.kgnummer is not null" & vbCrLf

            m_dt = m_ds.RunQuery(sql)
            dgStammdaten.DataSource = m_dt

        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FGrundstueckeAnlegen), "Fehler beim Laden der Daten " & ex.Message, ex)
        End Try
    End Sub


    Private Sub dgStammdaten_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgStammdaten.CellContentClick
        Try


            ' Header cells report index -1, so those clicks are ignored.
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                If dgStammdaten.Columns(e.ColumnIndex).Name = "colDelete" Then

                    MsgBox("Wollen Sie die Einheit wirklich löschen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                End If
            End If
        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FGrundstueckeAnlegen), "Fehler" & ex.Message, ex)
        End Try
    End Sub

    Private Sub dgStammdaten_CellValueChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgStammdaten.CellValueChanged
        ' Any changed cell, including a tick in colCHK, enables the import button.
        cmdImport.Enabled = True
    End Sub

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Convert.ToString turns Nothing and DBNull into an empty string, and each quote is doubled so
    ''' the value fits inside a quoted SQL literal, e.g. O'Hara becomes O''Hara.
    ''' </summary>
    Private Shared Function SqlText(value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    Private Sub cmdImport_Click(sender As System.Object, e As System.EventArgs) Handles cmdImport.Click
        Try
            If MsgBox("Wollen Sie den Import starten", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Rows are processed one after another; if one throws, the loop stops in the
                ' handler and rows already written are not undone here.
                For Each row As DataGridViewRow In dgStammdaten.Rows

                    ' Rows never ticked hold Nothing, which compares as False and is skipped.
                    If row.Cells("colCHK").Value = True Then
                        Dim sql As String
                        ' The bound row gives access to query columns without a grid column, such
                        ' as kgnr and gbnr.
                        Dim drItem As DataRowView = DirectCast(row.DataBoundItem, DataRowView)
                        Dim strGRFL As String = drItem.Item("grflaeche").ToString
                        ' Area text is reduced to its integer part: "1234.56" gives "1234",
                        ' "850m2" gives "850". With a dot, "m2" is not removed but cut off, so
                        ' "12.5m2" gives "12".
                        If strGRFL.Contains(".") Then
                            strGRFL = strGRFL.Split(".")(0)
                        Else
                            strGRFL = drItem.Item("grflaeche").ToString.Replace("m2", "")
                        End If
                        'erst die GST auf Existenz prüfen ggf anlegen
                        'Grundstück in LDB_TBLGrundstück
                        'Neuen Gst Wert anlegen

                        'Benutzungs/Eigentumsabschnitt LDB_TBLBenuetzAbschn 
                        ' - zu jedem Grundstück muss mind einer LDB_TBLBenuetzAbschn angelegt werden
                        sql = "select * from LDB_TBLGrundstueck where kgnr='" & SqlText(drItem.Item("kgnr")) & "' and eznr='" & SqlText(drItem.Item("ez")) & "' and gstnr='" & SqlText(drItem.Item("grsnummer")) & "'"
                        ' A parcel is identified by kgnr, eznr and gstnr; it is created only when
                        ' that triple is not yet stored.
                        If m_ds.RunQuery(sql).Rows.Count = 0 Then
                            'Grundsücke anlegen
                            TORTERIO.BLL.FMLDB.InsertGST(m_ds, drItem.Item("kgnr"), drItem.Item("GRSNummer"), drItem.Item("ez"), drItem.Item("gradresse"), "")
                        End If

                        ' The deed entry is requested for every ticked row, whether or not the
                        ' parcel already existed.
                        TORTERIO.BLL.FMLDB.InsertEZ(m_ds, drItem.Item("gbnr"), drItem.Item("ez"), "")
                        sql = "select * from LDB_TBLBenuetzAbschn where kgnr='" & SqlText(drItem.Item("kgnr")) & "' and gstnr='" & SqlText(drItem.Item("grsnummer")) & "' and eznr='" & SqlText(drItem.Item("ez")) & "'"
                        ' Each parcel gets at least one usage section, numbered "00001" with the
                        ' area computed above.
                        If m_ds.RunQuery(sql).Rows.Count = 0 Then
                            'Benutzungsabschnitt anlegen
                            TORTERIO.BLL.FMLDB.InsertGSTBenAbschn(m_ds, drItem.Item("kgnr"), drItem.Item("GRSNummer"), drItem.Item("ez"), "00001", "", "", strGRFL, "", "", drItem.Item("gbnr"))
                        Else
                            'Benutzungsabschnitt Aktualisieren nur die Fläche sonst nix
                            TORTERIO.BLL.FMLDB.UpdateGSTBenAbschn(m_ds, drItem.Item("kgnr"), drItem.Item("GRSNummer"), drItem.Item("ez"), "00001", "", "", strGRFL, "", "")
                        End If

                        ' Parcel and site are linked through rkv_id88 and the parcel key. The link
                        ' is inserted only when rkv_id88 is set and this exact combination is not yet present.
                        sql = "select * from T_LIEG_ZUW_GRST where liegid='" & SqlText(drItem.Item("rkv_id88")) & "' and kgnr='" & SqlText(drItem.Item("kgnr")) & "' and eznr='" & SqlText(drItem.Item("ez")) & "' and gstnr='" & SqlText(drItem.Item("grsnummer")) & "'"
                        ' AndAlso stops before the lookup when rkv_id88 is NULL, so no link is
                        ' written with the empty key that SqlText would produce.
                        If Not IsDBNull(drItem.Item("rkv_id88")) AndAlso m_ds.RunQuery(sql).Rows.Count = 0 Then
                            'verknüpfung anlegen LiegZuwGrst
                            Dim sqlins As String = "INSERT INTO T_LIEG_ZUW_GRST (liegid,kgnr,eznr,gstnr) Values('" & SqlText(drItem.Item("rkv_id88")) & "','" & SqlText(drItem.Item("kgnr")) & "','" & SqlText(drItem.Item("ez")) & "','" & SqlText(drItem.Item("grsnummer")) & "')"
                            m_ds.ExcecuteNonQuery(sqlins)
                        End If
                    End If

                Next

                ' Shown whenever the loop finishes, even if no row was ticked.
                MsgBox("Import erfolgreich")
            End If

        Catch ex As Exception
            TORTERIO.LogHandler.ShowError(GetType(FGrundstueckeAnlegen), "Fehler " & ex.Message, ex)
        End Try
    End Sub
End Class
