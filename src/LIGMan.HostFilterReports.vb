Imports TORTERIO.Plugin.LIGMGMT.SecurityExtension
Imports TORTERIO.PlugInLib
Imports GarlaRen.LiegtMgmt
Imports TORTERIO.BLL.Common
Imports TORTERIO.BLL.Common.Logging
Imports TORTERIO.BLL.Reporting
Imports TORTERIO.BLL.LROOE
Imports TORTERIO.Plugin.LigMgmt
Imports TORTERIO.WINBLL

Partial Public Class LIGMan
	Inherits AbstractPlugInUC

#Region "Privates"

	''' <summary>
	''' Filters the property grid dgLIG, totals the floor area of checked rows and opens reports for
	''' them. Turning on chkFilter goes through cmdRefreshFilter_Click to FillLiegListFilter, which
	''' first lets AdaptFilterSql negate clauses, then fills the placeholders from the combo texts,
	''' drops rows the user may not read, binds the result and publishes it. FillFilterCombos
	''' supplies the combos, each starting with a "*" entry. The checkbox column colAreaSum drives
	''' CalcArea, cmdLiegInfoRep_Click and Reports_Click. Open report windows are kept in
	''' m_ReportWindows under their ID, so closing, arranging and updating can find them.
	''' </summary>
	Private Sub SelectOldRow(liegid As String)
		Try
			For Each dRow As DataGridViewRow In dgLIG.Rows
				' The first matching row is selected and scrolled to the top of the view, and the
				' search stops there.
				If dRow.Cells(Me.colLigID.Name).Value = liegid Then
					dRow.Selected = True
					dgLIG.FirstDisplayedScrollingRowIndex = dRow.Index
					Exit For
				End If
			Next
		Catch ex As Exception

		End Try
	End Sub

#End Region

	Public Overrides Sub GraphDocChanged(GraphDoc As TORTERIO.TORTERIO2DEngine.TORTERIODocuments.TORTERIOGDocument)

	End Sub

	Public Overrides Sub InitializeContainerForm()

	End Sub

	Public Overrides Function InitializePlugIn(GraphDoc As TORTERIO.TORTERIO2DEngine.TORTERIODocuments.TORTERIOGDocument, CurrXMLDoc As TORTERIO.XMLStructure.XMLDocument.XMLDoc) As Boolean

	End Function

	Public Overrides Function ShutDownPlugIn() As Boolean
		Return True
	End Function

	Public Overrides Sub XMLDocChanged(CurrXMLDoc As TORTERIO.XMLStructure.XMLDocument.XMLDoc)
		'Schickt IDs der in der DataGridView angezeigten IDs an die Console (--> UserSelection)
		If Not dgLIG.DataSource Is Nothing Then
			' The cast expects the DataTable that FillLiegListFilter binds; any other kind of grid
			' source would make it throw.
			Me.PublishInfo(CType(dgLIG.DataSource, System.Data.DataTable))
		End If
	End Sub

	Private Sub mnuConfig_Click(sender As Object, e As EventArgs) Handles mnuConfig.Click
		' Plan groups are read before ucConfig is built, so the control starts from the current
		' m_PlanGroups.
		ReadPlanGroups()
		m_Config = New ucConfig(m_PlanGroups)
		AddHandler m_Config.ConfigFinalized, AddressOf ConfigFinalized
		SelectActivePanel("config")
	End Sub

	Private Sub ConfigFinalized(sender As Object, e As EventArgs)
		' The control is disposed and released so the next mnuConfig click builds a new one, and
		' the groups are read again to pick up what was saved there.
		m_Config.Dispose()
		m_Config = Nothing

		Me.SelectActivePanel("dglig")
		ReadPlanGroups()
	End Sub

	Private Sub chkFilter_CheckedChanged(sender As Object, e As EventArgs) Handles chkFilter.CheckedChanged
		'Wird die Filter-Checkbox gechecked, wird die Filterung aufgerufen
		If chkFilter.Checked Then
			cmdRefreshFilter_Click(Me, New EventArgs())
			chkFilter.BackColor = Color.Khaki
			ShowFilterStatus()
		Else
			' Unchecking reloads the unfiltered list through FillLigList and resets the colour
			' that marked an active filter.
			FillLigList(True)
			chkFilter.BackColor = Color.Transparent
			HideFilterStatus()
		End If
	End Sub

	Private Sub FillFilterCombos()
		Try
			'Füllen des Dataset's mit allen Liegenschaft-IDs
			Dim liegnr As String
			Dim dt As DataTable
			'Einlesen aller Daten aus der Tabelle LIEGENSCHAFT
			m_datasource.OpenConnection()
			liegnr = String.Empty
			Dim cmb As ComboBox = Nothing
			' Each pass pairs one resource query with one combo. The combo shows column 0 of the
			' result, renamed to "MyCol".
			For i As Integer = 0 To 4
				Select Case i
					Case 0
						liegnr = My.Resources.sqlLiegLiegID
						cmb = cmbLiegID
					Case 1
						liegnr = My.Resources.sqlLiegWEinheit
						cmb = cmbWEinheit
					Case 2
						liegnr = My.Resources.sqlLiegEigentum
						cmb = cmbEig
					Case 3
						liegnr = My.Resources.sqlLiegAdresse
						cmb = cmbAdresse
					Case 4
						liegnr = My.Resources.sqlLiegObjTyp
						cmb = cmbObjTyp
				End Select

				dt = m_datasource.RunQuery(liegnr)
				If dt.Rows.Count > 0 Then
					' A column's DataType cannot change once it holds rows, so an empty clone is
					' retyped to String and the converted rows are copied into it. This lets the
					' "*" entry share a column with numeric IDs.
					Dim sdt As DataTable = dt.Clone()
					sdt.Columns(0).DataType = GetType(String)
					For Each srcRow As DataRow In dt.Rows
						Dim vals As Object() = srcRow.ItemArray
						If Not IsDBNull(vals(0)) Then vals(0) = Convert.ToString(vals(0))
						sdt.Rows.Add(vals)
					Next
					dt = sdt
				Else
					' With no rows, the columns are replaced by one string column, so the combo
					' still offers "*".
					dt.Columns.Clear()
					dt.Columns.Add("MyCol", GetType(String))
				End If
				dt.Columns(0).ColumnName = "MyCol"
				' Row 0 is "*", which FillLiegListFilter turns into the SQL wildcard "%", so
				' leaving a combo on it matches everything.
				dt.Rows.InsertAt(dt.NewRow(), 0)
				dt.Rows(0)(0) = "*"

				cmb.ValueMember = "MyCol"
				cmb.DataSource = dt
			Next

			' cmbGRSTNr is not filled from a query, so its list only holds "*" and other values
			' must be typed.
			dt = New DataTable()
			dt.Columns.Add("GRSTNr", GetType(String))
			dt.Rows.InsertAt(dt.NewRow(), 0)
			dt.Rows(0)(0) = "*"
			Me.cmbGRSTNr.ValueMember = "GRSTNr"
			Me.cmbGRSTNr.DataSource = dt

			m_datasource.CloseConnection()
		Catch ex As Exception
			If Not m_datasource Is Nothing Then
				m_datasource.CloseConnection()
			End If
			MsgBox("Fehler beim Laden der Filterparameter!" & vbNewLine & ex.ToString, MsgBoxStyle.Critical)
			'Liefert Pfade des Aufrufes
			Dim trace As New StackTrace(True)

			Dim stackInfo As String = ""
			' This trace is taken inside the handler, so it shows the call path into
			' FillFilterCombos, not the frames inside the failing call.
			For Each frame As StackFrame In trace.GetFrames
				stackInfo &= frame.GetMethod.Name & " ## " &
					frame.GetFileName & "  ## " & frame.GetFileLineNumber
			Next
			MsgBox(stackInfo)
		End Try


	End Sub

	Private Function FillLiegListFilter() As Integer
		Dim mysqlcmd As IDbCommand = Nothing
		Try
			' Rebinding resets scroll position, selection and sort, so all three are saved first.
			' A selRow of -100 means nothing was selected.
			Dim FirstRowOld As Integer = dgLIG.FirstDisplayedScrollingRowIndex
			Dim selRow As Integer = -100
			If dgLIG.SelectedRows.Count > 0 Then
				selRow = dgLIG.SelectedRows(0).Index
			End If

			Dim SortColumn As String = String.Empty
			Dim SortOrder As System.Windows.Forms.SortOrder = SortOrder.None
			If Not dgLIG.SortedColumn Is Nothing Then
				SortColumn = dgLIG.SortedColumn.Name
				SortOrder = dgLIG.SortOrder
			End If
			'Füllen des Dataset's mit unterschiedlichen Liegenschaft-IDs
			FillLiegListFilter = 0
			m_datasource.OpenConnection()

			mysqlcmd = m_datasource.Connection.CreateCommand
			' AdaptFilterSql must run first because it looks for the text "Like @liegid" and the
			' like, which is gone once the placeholders below are replaced.
			mysqlcmd.CommandText = AdaptFilterSql(DBLayer.GetsqlLiegListFilter_SS())
			' Each placeholder becomes a quoted literal: "*" turns into "%" and single quotes are
			' doubled. For example, typing 12* gives '12%'. @grstnr, @eznr and @kgnr all take the
			' text of cmbGRSTNr.
			mysqlcmd.CommandText = mysqlcmd.CommandText.Replace("@liegid", "'" + cmbLiegID.Text.Replace("*", "%").Replace("'", "''") + "'")
			mysqlcmd.CommandText = mysqlcmd.CommandText.Replace("@weinheit", "'" + cmbWEinheit.Text.Replace("*", "%").Replace("'", "''") + "'")
			mysqlcmd.CommandText = mysqlcmd.CommandText.Replace("@adr", "'" + cmbAdresse.Text.Replace("*", "%").Replace("'", "''") + "'")
			mysqlcmd.CommandText = mysqlcmd.CommandText.Replace("@objtyp", "'" + cmbObjTyp.Text.Replace("*", "%").Replace("'", "''") + "'")
			mysqlcmd.CommandText = mysqlcmd.CommandText.Replace("@eig", "'" + cmbEig.Text.Replace("*", "%").Replace("'", "''") + "'")
			mysqlcmd.CommandText = mysqlcmd.CommandText.Replace("@grstnr", "'" + cmbGRSTNr.Text.Replace("*", "%").Replace("'", "''") + "'")
			mysqlcmd.CommandText = mysqlcmd.CommandText.Replace("@eznr", "'" + cmbGRSTNr.Text.Replace("*", "%").Replace("'", "''") + "'")
			mysqlcmd.CommandText = mysqlcmd.CommandText.Replace("@kgnr", "'" + cmbGRSTNr.Text.Replace("*", "%").Replace("'", "''") + "'")

			'Füllen des Data-Adapter's mit allen ersten Liegenschaft-IDs der Tabelle LIEGENSCHAFT 
			Dim adapter As System.Data.Common.DbDataAdapter = m_datasource.GetDataAdapter(mysqlcmd)
			Dim lieg_ds As New DataSet
			adapter.Fill(lieg_ds)

			'Dataview anhand des Datasets befüllen und der Combobox die DataView übergeben

			Dim listliegenschaften As DataTable = lieg_ds.Tables(0)

			' Up to group level 100 every row is shown. Above that, each LIEGID is checked for
			' read permission, and rows that are denied or whose check throws are dropped.
			If m_SecPolicy.GroupLevel <= 100 Then
				dgLIG.DataSource = listliegenschaften
				Me.PublishInfo(listliegenschaften)
			Else
				Dim liegToDelete As New ArrayList
				For Each currRow As DataRow In listliegenschaften.Rows
					Try
						Dim p As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicyProjectDependend(Me.ProvidedName, currRow("LIEGID"))
						If Not p.AllowRead Then
							liegToDelete.Add(currRow)
						End If
					Catch ex As Exception
						liegToDelete.Add(currRow)
					End Try
				Next
				' Rows are collected first and removed afterwards, because removing from Rows
				' while enumerating it would break the For Each.
				For Each currRow As DataRow In liegToDelete
					listliegenschaften.Rows.Remove(currRow)
				Next
				listliegenschaften.AcceptChanges()
				dgLIG.DataSource = listliegenschaften
				Me.PublishInfo(listliegenschaften)
			End If

			' This count is taken after the permission filter, so it is the number of rows
			' actually shown. It stays 0 if an exception comes first.
			FillLiegListFilter = listliegenschaften.Rows.Count

			mysqlcmd.Dispose()
			m_datasource.CloseConnection()

			' The area totals are recalculated for the rows that were just bound.
			CalcArea()

			'gab vorher eine erste sichtbare Zeile, wiederhergeben!
			If dgLIG.Rows.Count > FirstRowOld AndAlso FirstRowOld > 0 Then
				dgLIG.FirstDisplayedScrollingRowIndex = FirstRowOld
			End If

			' The -100 sentinel fails this test, so no row gets selected when none was selected
			' before.
			If dgLIG.Rows.Count > selRow AndAlso selRow > 0 Then
				dgLIG.Rows(selRow).Selected = True
			End If

			Dim sOrder As ComponentModel.ListSortDirection
			If SortOrder = SortOrder.Ascending Then
				sOrder = ComponentModel.ListSortDirection.Ascending
			Else
				sOrder = ComponentModel.ListSortDirection.Descending
			End If
			' The sort is applied again by column name, which needs the new table to bind a column
			' of that name.
			If SortColumn <> String.Empty Then
				dgLIG.Sort(dgLIG.Columns(SortColumn), sOrder)
			End If
		Catch ex As Exception
			If mysqlcmd IsNot Nothing Then
				mysqlcmd.Dispose()
			End If
			If Not m_datasource Is Nothing Then
				m_datasource.CloseConnection()
			End If
			MsgBox("Fehler beim Laden der Liegenschaftsliste!" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
		End Try
	End Function

	Private Function AdaptFilterSql(sql As String) As String

		If Me.chkFilLiegID.Checked Then
			sql = sql.Replace("Like @liegid", " Not Like @liegid")
		End If

		If Me.chkFilWIEin.Checked Then
			sql = sql.Replace("Like @weinheit", " Not Like @weinheit")
		End If

		If Me.chkFilAdr.Checked Then
			sql = sql.Replace("Like @adr", " Not Like @adr")
		End If

		If Me.chkFilObjtyp.Checked Then
			sql = sql.Replace("Like @objtyp", " Not Like @objtyp")
		End If

		If Me.chkFilGrstNr.Checked Then
			sql = sql.Replace("Like @grstnr", " Not Like @grstnr")
		End If

		If Me.chkFilGrstNr.Checked Then
			sql = sql.Replace("Like @eznr", " Not Like @eznr")
		End If

		If Me.chkFilGrstNr.Checked Then
			sql = sql.Replace("Like @kgnr", " Not Like @kgnr")
		End If

		If Me.chkFilEig.Checked Then
			sql = sql.Replace("Like @eig", " Not Like @eig")
		End If

		Return sql
	End Function

	Private Sub ShowFilterStatus()

	End Sub

	Private Sub HideFilterStatus()

	End Sub

	Private Sub cmdRefreshFilter_Click(sender As Object, e As EventArgs) Handles cmdRefreshFilter.Click
		'Wenn Checkbox gechecked, wird die Filterung aufgerufen
		If chkFilter.Checked Then
			FillLiegListFilter()
		End If
	End Sub

	''' <summary>
	''' Pressing Enter runs the query with whatever is typed, so patterns such as 12* work without
	''' picking a list entry.
	''' </summary>
	Private Sub cmbLiegID_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbLiegID.KeyDown, cmbWEinheit.KeyDown, cmbAdresse.KeyDown, cmbObjTyp.KeyDown, cmbGRSTNr.KeyDown
		'Wird die Enter-Taste gedrückt, wird die Filterung aufgerufen
		If Me.chkFilter.Checked And e.KeyCode = Keys.Enter Then
			FillLiegListFilter()
		End If
	End Sub

	Private Sub chkWIEin_CheckedChanged(sender As Object, e As EventArgs) Handles chkFilWIEin.CheckedChanged
		ColorChange(sender)
	End Sub

	Private Sub chkFilAdr_CheckStateChanged(sender As Object, e As EventArgs) Handles chkFilAdr.CheckStateChanged
		ColorChange(sender)
	End Sub

	Private Sub chkFilEig_CheckStateChanged(sender As Object, e As EventArgs) Handles chkFilEig.CheckStateChanged
		ColorChange(sender)
	End Sub

	Private Sub chkFilGrstNr_CheckStateChanged(sender As Object, e As EventArgs) Handles chkFilGrstNr.CheckStateChanged
		ColorChange(sender)
	End Sub

	Private Sub chkFilLiegID_CheckStateChanged(sender As Object, e As EventArgs) Handles chkFilLiegID.CheckStateChanged
		ColorChange(sender)
	End Sub

	Private Sub chkFilObjtyp_CheckStateChanged(sender As Object, e As EventArgs) Handles chkFilObjtyp.CheckStateChanged
		ColorChange(sender)
	End Sub

	Private Sub ColorChange(tChekcBox As CheckBox)
		' A checked box, which negates its clause, turns light red. An unchecked box turns light
		' green.
		CType(tChekcBox, CheckBox).BackColor = CType(IIf(tChekcBox.Checked, Color.FromArgb(255, 192, 192), Color.FromArgb(192, 255, 192)), Color)
	End Sub

	''' <summary>
	''' Setting the cells in code does not update the totals by itself, so CalcArea is called
	''' afterwards.
	''' </summary>
	Private Sub cmnuAreaSel_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles cmnuAreaSel.ItemClicked
		Select Case e.ClickedItem.Name
			Case mnuSelectAll.Name
				For Each dRow As DataGridViewRow In dgLIG.Rows
					dRow.Cells(colAreaSum.Name).Value = True
				Next
			Case mnuDeselectAll.Name
				For Each dRow As DataGridViewRow In dgLIG.Rows
					dRow.Cells(colAreaSum.Name).Value = False
				Next
		End Select

		CalcArea()
	End Sub

	''' <summary>
	''' Counts the rows whose colAreaSum is checked and adds up their colArea values. Rows with an
	''' empty area still count. For example, checked rows with 1200.4 and null give a count of 2 and
	''' "1.200 m²" under German number formatting, because N0 rounds and follows the current
	''' culture.
	''' </summary>
	Private Sub CalcArea()
		Dim sum As Integer = 0
		Dim summe As Double = 0

		For Each dRow As DataGridViewRow In dgLIG.Rows
			If dRow.Cells(colAreaSum.Name).Value = True Then
				If Not IsDBNull(dRow.Cells(colArea.Name).Value) AndAlso dRow.Cells(colArea.Name).Value IsNot Nothing Then
					summe += dRow.Cells(colArea.Name).Value
				End If
				sum += 1
			End If
		Next

		txtAreaSum.Text = Format(summe, "N0") & " m²"
		lblAreaSumCount.Text = sum & " ausgewählte Liegenschaften"
	End Sub

	Private Sub cmdLiegInfoRep_Click(sender As Object, e As EventArgs) Handles cmdLiegInfoRep.Click
		Dim r As Form = Nothing
		Dim rpt As Microsoft.Reporting.WinForms.ReportViewer = Nothing
		Try
			Dim LigIDs As String = ""

			For Each dRow As DataGridViewRow In dgLIG.Rows
				If dRow.Cells(colAreaSum.Name).Value = True Then
					' Builds a quoted list of the checked IDs. For rows A1 and B2 this gives
					' 'A1','B2' once the trailing comma is trimmed. It replaces @liegid in the
					' report query.
					LigIDs &= "'" & Convert.ToString(dRow.Cells(Me.colLigID.Name).Value).Replace("'", "''") & "',"
				End If
			Next

			LigIDs = LigIDs.TrimEnd(CChar(","))

			If LigIDs <> String.Empty Then
				m_datasource.OpenConnection()
				Dim reportQuery As String = My.Resources.sqlLiegInfoRep_SS
				Dim reportDS As DataTable = m_datasource.RunQuery(reportQuery.Replace("@liegid", LigIDs))
				m_datasource.CloseConnection()

				r = New Form
				rpt = New Microsoft.Reporting.WinForms.ReportViewer()
				r.StartPosition = FormStartPosition.CenterParent
				r.Size = New Size(Me.Width - 100, Me.Height - 100)
				r.Text = "Liegenschaftskurzinfo..."
				r.Icon = My.Resources.alsavex_24
				r.Controls.Add(rpt)
				rpt.Dock = DockStyle.Fill

				rpt.LocalReport.ReportPath = PlugInManager.AppDataPath + "\reports\" + "infolieg.rdlc"
				' The data source name has to match the dataset name that infolieg.rdlc expects.
				rpt.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("LROOE_T_LIEGENSCHAFT", reportDS))
				rpt.RefreshReport()

				' ShowDialog blocks until the viewer closes, so both the form and the viewer can
				' be disposed right after it.
				r.ShowDialog(Me)
				r.Dispose()
				rpt.Dispose()
				rpt = Nothing
			Else
				MsgBox("Bitte wählen sie zuerst die Liegenschaften aus, über welche Sie Informationen erhalen wollen!", MsgBoxStyle.Information, "Liegenschaftskurzinfo...")
			End If

			GC.Collect()
			GC.WaitForPendingFinalizers()
		Catch ex As Exception
			If rpt IsNot Nothing Then
				rpt.Dispose()
			End If
			If r IsNot Nothing Then
				r.Dispose()
			End If
			If Not m_datasource Is Nothing Then
				m_datasource.CloseConnection()
			End If
			MsgBox("Fehler beim Erstellen der Liegenschaftskurzinfo!" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
		End Try
	End Sub

	''' <summary>
	''' Joins the IDs saved by the last Reports_Click without quotes, for example "A1,B2". It
	''' returns an empty string when there are none.
	''' </summary>
	Private Function GetLigIDsForReport() As String
		If Not m_ListSelLiegIDs Is Nothing AndAlso m_ListSelLiegIDs.Count > 0 Then
			Return String.Join(",", m_ListSelLiegIDs.ToArray)
		Else
			Return String.Empty
		End If
	End Function

	Private Sub Reports_Click(sender As Object, e As EventArgs) Handles cmdReports.Click
		Try
			Dim selRKVIDs As String() = {"000000-000-000"}
			Dim sAreaName As String = ""

			Dim LigIDs As String = ""
			Dim LigIDsOhne As String = ""
			' The selection list is rebuilt on every click, so it only holds the rows checked now.
			' Checked rows A1 and B2 give "'A1','B2'" for @ids and "A1,B2" for @idOhne.
			m_ListSelLiegIDs.Clear()
			For Each dRow As DataGridViewRow In dgLIG.Rows
				If dRow.Cells(colAreaSum.Name).Value = True Then
					LigIDs &= "'" & Convert.ToString(dRow.Cells(Me.colLigID.Name).Value).Replace("'", "''") & "',"
					LigIDsOhne &= dRow.Cells(Me.colLigID.Name).Value & ","
					m_ListSelLiegIDs.Add(CStr(dRow.Cells(Me.colLigID.Name).Value))
				End If
			Next

			LigIDs = LigIDs.TrimEnd(CChar(","))
			LigIDsOhne = LigIDsOhne.TrimEnd(CChar(","))

			If LigIDs <> String.Empty Then
				Dim TempPfad As String = PlugInManager.ReportsPath
				Dim nrptform2 As New TORTERIO.BLL.LROOE.FReports(TempPfad, "LIEG", selRKVIDs, m_datasource.Connection, sAreaName, LROOESecurityProvider.CurrentUser.Name, ReportWindowStyle.SINGLEWINDOW, EnumReportAusgabe.REPVIEW)
				nrptform2.Filter = TORTERIO.BLL.LROOE.FReports.FilterScope.LIEGENSCHAFTID

				' The handlers are attached before Show so that no event from the new window is
				' missed.
				AddHandler nrptform2.FormClosing, AddressOf ReportFormClosing
				AddHandler nrptform2.ArrangeReportWindows, AddressOf ArrangeReportWindows
				AddHandler nrptform2.MinimizeReportWindows, AddressOf MinimizeWindows
				AddHandler nrptform2.RestoreReportWindows, AddressOf RestoreWindows
				AddHandler nrptform2.UpdateReportDataSetEvent, AddressOf UpdateReportDataset
				AddHandler nrptform2.ReportControl.ReportNameChangedEvent, AddressOf ReportNameChangedEvent
				nrptform2.SQLParameters.Add("@ids", LigIDs)
				nrptform2.SQLParameters.Add("@idOhne", LigIDsOhne)
				nrptform2.SQLParameters.Add("@year", Now.Year)
				nrptform2.SQLParameters.Add("@TempPfad", PlugInManager.AppDataPath)
				'für Inventar-Übersicht 1.12.2023
				Dim inventarids As String = ""
				' An inventory row matches when the first six characters of its liegid equal a
				' selected ID. If nothing matches, @inventarids is an empty string.
				Dim sqlgetinventarids As String = "select id from t_liegenschaft_inventarisierung where left(liegid,6) in (" + LigIDs + ")"
				Dim dt As DataTable = m_datasource.RunQuery(sqlgetinventarids)
				For Each row As DataRow In dt.Rows
					inventarids &= row.Item("id") & ","
				Next
				inventarids = inventarids.TrimEnd(CChar(","))
				nrptform2.SQLParameters.Add("@inventarids", inventarids)
				' Keying by the window's ID lets ReportFormClosing remove exactly this window when
				' it closes.
				m_ReportWindows.Add(nrptform2.ID, nrptform2)
				nrptform2.StartPosition = FormStartPosition.CenterScreen
				nrptform2.Show()
			Else
				MsgBox("Bitte wählen Sie zuerst die Liegenschaften aus, über welche Sie Informationen erhalten wollen!", MsgBoxStyle.Information, "Liegenschaftskurzinfo...")
			End If
		Catch ex As Exception
			MsgBox("Fehler beim Öffnen der Berichte!" & vbNewLine & ex.Message, MsgBoxStyle.Critical)
		End Try
	End Sub

	'Wird eine Reportform geschlossen
	Private Sub ReportFormClosing(sender As Object, e As FormClosingEventArgs)
		Try
			' CloseAllReportWindows tags windows "IGNORE" before closing them, so they are not
			' removed from m_ReportWindows while its Values are being enumerated. That method
			' clears the dictionary afterwards instead.
			Dim nrptform2 As TORTERIO.BLL.LROOE.FReports = sender
			Dim fiden As Guid = nrptform2.ID
			If m_ReportWindows.ContainsKey(fiden) AndAlso nrptform2.Tag <> "IGNORE" Then

				m_ReportWindows.Remove(fiden)

			End If
		Catch ex As Exception
		End Try

	End Sub

	Private Sub CloseAllReportWindows()
		Try
			'Alle Reportfenster schließen
			For Each f2 As TORTERIO.BLL.LROOE.FReports In m_ReportWindows.Values

				f2.Tag = "IGNORE"
				f2.Close()

				f2.Dispose()
			Next
			m_ReportWindows.Clear()


		Catch ex As Exception

		End Try
	End Sub

	Private Sub UpdateReportWindows()
		' Pushes the current room selection, as floor IDs and RKV IDs, into every open report
		' window.
		Dim FloorIds As String() = ObjectKeyProvider.GetFloorIds_FromROOMs_SQLIn().Split(CChar(","))
		Dim RKVIds As String = ObjectKeyProvider.GetRKVIds_FromCurrentSel_SQLIn("NETTOFLAECHE")

		For Each k As TORTERIO.BLL.LROOE.FReports In Me.m_ReportWindows.Values
			k.SelectedObjects = RKVIds
			k.ObjectList = FloorIds
		Next

	End Sub

	'Ordnet alle Reportfenster nebeneinander auf dem Bildschirm an
	Private Sub ArrangeReportWindows(sender As Object, e As EventArgs)
		' The screen is taken from the window that asked, and its working area is split evenly.
		' For example, 1920 pixels for three windows gives 640 each, placed at x = 0, 640 and 1280
		' at full height.
		Dim scr As Screen = Screen.FromHandle(CType(sender, TORTERIO.BLL.LROOE.FReports).Handle)
		Dim repWidth As Integer
		Dim pos As Integer
		repWidth = CInt(scr.WorkingArea.Width / m_ReportWindows.Count)
		pos = 0

		For Each f As Form In m_ReportWindows.Values
			f.WindowState = FormWindowState.Normal
			f.Location = New Point(repWidth * pos, 0)
			f.Size = New Size(repWidth, scr.WorkingArea.Height)
			pos += 1
		Next
	End Sub
End Class
