''' <summary>
''' Lets the user assign land parcels to the record identified by m_liegid, and remove them again.
''' Four combo boxes form a chain: choosing a value in cmdBDL reloads cmbBEZ, that reloads cmbGEM,
''' and that reloads cmbKG. Choosing a KG lists its parcels in dgGRST. Clicking the add column in
''' dgGRST inserts a row into T_LIEG_ZUW_GRST. Clicking the remove column in dgZugwGRST deletes that
''' row. Every database action opens and closes the shared connection of m_datasource around its own
''' work. cmdBack raises GRSTAddFinalized so the host can carry on.
''' </summary>
Public Class ZuwGRST

    Private m_datasource As TORTERIO.XMLStructure.TORTERIODataSource
    Private m_liegid As String
    Public Sub New(ByVal datasource As TORTERIO.XMLStructure.TORTERIODataSource, ByVal LiegId As String)
        InitializeComponent()
        m_datasource = datasource
        m_liegid = LiegId

        ' With automatic columns off, both grids show only the columns defined on the form,
        ' whatever extra fields the queries return.
        dgGRST.AutoGenerateColumns = False
        dgZugwGRST.AutoGenerateColumns = False

        ' Without a data source the form stays empty, and every handler below skips its database
        ' work.
        If Not m_datasource Is Nothing Then
            m_datasource.OpenConnection()
            If m_datasource.Connection.State = ConnectionState.Open Then

                ' The assigned list is loaded first so that its first row can preselect the combo
                ' chain further down.
                FillGRSTZugewList()         'Zugewiesene Grundstücksliste

                ' Value and display members are set before DataSource, so the binding uses these
                ' columns from the start.
                cmdBDL.ValueMember = "BDLNR"
                cmdBDL.DisplayMember = "BDLNAME"
                Dim sql As String = ""
                sql = "SELECT BDLNR,BDLNAME FROM LDB_TABDL ORDER BY BDLNAME"
                cmdBDL.DataSource = m_datasource.RunQuery(sql)

                ' Each SelectedValue assignment fires that combo's SelectedValueChanged handler,
                ' which loads the next combo's list. The order BDL, BEZ, GEM, KG is therefore
                ' required: each value can only be found once the list before it has been filled.
                If m_GRSTZugew.Rows.Count > 0 Then
                    cmdBDL.SelectedValue = m_GRSTZugew.Rows(0).Item("bdlnr")
                    cmbBEZ.SelectedValue = m_GRSTZugew.Rows(0).Item("beznr")
                    cmbGEM.SelectedValue = m_GRSTZugew.Rows(0).Item("gemnr")
                    cmbKG.SelectedValue = m_GRSTZugew.Rows(0).Item("kgnr")
                End If

            End If
            m_datasource.CloseConnection()
        End If

    End Sub

    ''' <summary>
    ''' Holds the assigned parcels for m_liegid. It stays Nothing until a fill returns at least one
    ''' table.
    ''' </summary>
    Private m_GRSTZugew As DataTable
    Private Sub FillGRSTZugewList()

        Dim cmd As IDbCommand = m_datasource.Connection.CreateCommand
        ' The query text comes from GetLiegSQL and takes the record id as the "liegid" parameter.
        cmd.CommandText = LiegtMgmt.DBLayer.GetLiegSQL(m_liegid)
        cmd.Parameters.Add(m_datasource.GetNewParameter("liegid", m_liegid))
        Dim adp As Common.DbDataAdapter = m_datasource.GetDataAdapter(cmd)
        Dim ds As New DataSet
        adp.Fill(ds)
        If ds.Tables.Count > 0 Then
            ' A computed column that is True when inverkauf holds any text. For example, "X" gives
            ' Len 1 and True, while an empty value gives 0 and False.
            ds.Tables(0).Columns.Add("InVerkaufBool", GetType(Boolean), "iif(len(inverkauf + '')>0,true,false)")
            m_GRSTZugew = ds.Tables(0)
        End If
        ' If no table came back, the grid is rebound to the table from the previous fill.
        dgZugwGRST.DataSource = m_GRSTZugew

    End Sub

#Region "Events"

    ''' <summary>
    ''' Signals the host that assigning parcels is done.
    ''' </summary>
    Public Event GRSTAddFinalized(ByVal sender As Object, ByVal e As EventArgs)

    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click

        'GRSTAdd Abgeschlossen... kromplexe Einheit kann jetzt wieder speichern...
        RaiseEvent GRSTAddFinalized(Me, New EventArgs)

    End Sub
    Private Sub cmdBDL_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBDL.SelectedValueChanged
        If Not m_datasource Is Nothing Then
            m_datasource.OpenConnection()
            Try
                cmbBEZ.ValueMember = "BEZNR"
                cmbBEZ.DisplayMember = "BEZNAME"
                Dim sql As String = ""
                ' Concatenating with "" turns a Nothing selection into an empty string. Doubling
                ' single quotes keeps a value containing an apostrophe inside the SQL literal.
                sql = "SELECT BEZNR,BEZNAME FROM LDB_TABEZ WHERE BDLNR='" & Replace(cmdBDL.SelectedValue & "", "'", "''") & "' ORDER BY BEZNAME"
                cmbBEZ.DataSource = m_datasource.RunQuery(sql)
            Catch ex As Exception
                ' On a failed load the district list is cleared, so nothing stale stays
                ' selectable.
                cmbBEZ.DataSource = Nothing
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Bezirke laden...")

            End Try
            m_datasource.CloseConnection()
        End If
    End Sub
    Private Sub cmbBEZ_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBEZ.SelectedValueChanged
        If Not m_datasource Is Nothing Then
            m_datasource.OpenConnection()
            Try
                cmbGEM.ValueMember = "GEMNR"
                cmbGEM.DisplayMember = "GEMNAME"
                Dim sql As String = ""
                ' Municipalities are filtered by both parent selections, BDLNR and BEZNR.
                sql = "SELECT GEMNR,GEMNAME FROM LDB_TAGEM WHERE BDLNR='" & Replace(cmdBDL.SelectedValue & "", "'", "''") & "' AND BEZNR='" & Replace(cmbBEZ.SelectedValue & "", "'", "''") & "' ORDER BY GEMNAME"
                cmbGEM.DataSource = m_datasource.RunQuery(sql)
            Catch ex As Exception
                cmbGEM.DataSource = Nothing
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Gemeinden laden...")

            End Try
            m_datasource.CloseConnection()
        End If
    End Sub
    Private Sub cmbGEM_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGEM.SelectedValueChanged
        If Not m_datasource Is Nothing Then
            m_datasource.OpenConnection()
            Try
                cmbKG.ValueMember = "KGNR"
                cmbKG.DisplayMember = "KGBEZ"
                Dim sql As String = ""
                ' KG entries are filtered by all three parent selections and sorted by their
                ' display text.
                sql = "SELECT KGNR,KGBEZ FROM LDB_TBLKG WHERE BDLNR='" & Replace(cmdBDL.SelectedValue & "", "'", "''") & "' AND BEZNR='" & Replace(cmbBEZ.SelectedValue & "", "'", "''") & "' AND GEMNR='" & Replace(cmbGEM.SelectedValue & "", "'", "''") & "' ORDER BY KGBEZ"
                cmbKG.DataSource = m_datasource.RunQuery(sql)
            Catch ex As Exception
                cmbKG.DataSource = Nothing
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Katastralgemeinden laden...")

            End Try
            m_datasource.CloseConnection()
        End If
    End Sub

    Private Sub cmbKG_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKG.SelectedValueChanged
        If Not m_datasource Is Nothing Then
            m_datasource.OpenConnection()
            Try
                ' Parcels are filtered by KGNR alone and ordered by GBNR, then GSTNR. The selected
                ' KG feeds this grid directly.
                dgGRST.DataSource = m_datasource.RunQuery("SELECT GSTNR,GBNR,GSTADR,KGNR,EZNR FROM LDB_TBLGRUNDSTUECK WHERE KGNR='" & Replace(cmbKG.SelectedValue & "", "'", "''") & "' ORDER BY GBNR,GSTNR")
            Catch ex As Exception
                dgGRST.DataSource = Nothing
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Grundstücke laden...")

            End Try
            m_datasource.CloseConnection()
        End If
    End Sub

    Private Sub dgGRST_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgGRST.CellContentClick

        ' Header clicks report index -1, so they are ignored. Only clicks in the add column
        ' trigger an insert.
        If e.ColumnIndex >= 0 AndAlso e.RowIndex >= 0 AndAlso dgGRST.Columns(e.ColumnIndex).Name = colAddGRST.Name Then
            If Not m_datasource Is Nothing Then
                m_datasource.OpenConnection()
                Try

                    Dim cmd As IDbCommand = m_datasource.Connection.CreateCommand
                    ' The key values are read by the designer column names. They are converted
                    ' implicitly to String.
                    Dim kgnr As String = dgGRST.Rows(e.RowIndex).Cells(colKGNR.Name).Value
                    Dim eznr As String = dgGRST.Rows(e.RowIndex).Cells(colEZNR.Name).Value
                    Dim gstnr As String = dgGRST.Rows(e.RowIndex).Cells(colGSTNR.Name).Value
                    Using cmd
                        cmd.CommandText = "SELECT liegid from T_LIEG_ZUW_GRST WHERE liegid=@liegid AND kgnr=@kgnr and eznr=@eznr and gstnr=@gstnr"
                        cmd.Parameters.Add(m_datasource.GetNewParameter("liegid", m_liegid))
                        cmd.Parameters.Add(m_datasource.GetNewParameter("kgnr", kgnr))
                        cmd.Parameters.Add(m_datasource.GetNewParameter("eznr", eznr))
                        cmd.Parameters.Add(m_datasource.GetNewParameter("gstnr", gstnr))
                        ' ExecuteScalar returns Nothing when no row matches. In that case the
                        ' parcel is not yet assigned and may be inserted, which prevents duplicate
                        ' assignments.
                        If cmd.ExecuteScalar = Nothing Then
                            ' The same command is reused, so the four parameters bound above also
                            ' serve the INSERT.
                            cmd.CommandText = "INSERT INTO T_LIEG_ZUW_GRST (liegid,kgnr,eznr,gstnr) Values(@liegid,@kgnr,@eznr,@gstnr)"
                            cmd.ExecuteNonQuery()
                            ' The assigned list is re-queried, so the new row and its computed
                            ' InVerkaufBool column appear.
                            FillGRSTZugewList()
                        Else
                            MsgBox("Grundstück bereits zugewiesen!", MsgBoxStyle.Information, "Grundstück zuweisen...")
                        End If
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Grundstück zuweisen...")

                End Try
                m_datasource.CloseConnection()
            End If
        End If

    End Sub

    Private Sub dgZugwGRST_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgZugwGRST.CellContentClick

        ' Like the add handler, only real rows in the remove column act.
        If e.ColumnIndex >= 0 AndAlso e.RowIndex >= 0 AndAlso dgZugwGRST.Columns(e.ColumnIndex).Name = colRem.Name Then
            If Not m_datasource Is Nothing Then
                Try
                    m_datasource.OpenConnection()
                    Dim cmd As IDbCommand = m_datasource.Connection.CreateCommand
                    ' The key comes from the assigned grid's own columns (colKG, colEZ, colGRST),
                    ' not from the parcel grid.
                    Dim kgnr As String = dgZugwGRST.Rows(e.RowIndex).Cells(colKG.Name).Value
                    Dim eznr As String = dgZugwGRST.Rows(e.RowIndex).Cells(colEZ.Name).Value
                    Dim gstnr As String = dgZugwGRST.Rows(e.RowIndex).Cells(colGRST.Name).Value

                    Using cmd
                        cmd.CommandText = "DELETE FROM T_LIEG_ZUW_GRST WHERE Liegid=@liegid AND kgnr=@kgnr AND eznr=@eznr AND gstnr=@gstnr"
                        cmd.Parameters.Add(m_datasource.GetNewParameter("liegid", m_liegid))
                        cmd.Parameters.Add(m_datasource.GetNewParameter("kgnr", kgnr))
                        cmd.Parameters.Add(m_datasource.GetNewParameter("eznr", eznr))
                        cmd.Parameters.Add(m_datasource.GetNewParameter("gstnr", gstnr))
                        cmd.ExecuteNonQuery()
                    End Using

                    ' The row is removed from the grid directly instead of re-querying. This line
                    ' runs only if the DELETE did not throw.
                    dgZugwGRST.Rows.RemoveAt(e.RowIndex)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Grundstück entfernen...")

                End Try
                ' The connection is closed after the Try block, so it is also closed when the
                ' delete failed.
                m_datasource.CloseConnection()
            End If
        End If

    End Sub
#End Region

End Class
