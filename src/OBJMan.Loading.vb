' Builds an object-management plugin view that lists properties in one grid and the objects of the
' selected property in a second grid. Loading sets up the header, layout, data source, plan groups
' and default filter in a fixed order while m_EventsEnabled is false. A selection in the property
' grid calls LoadDatenObj, which queries that property's objects with the current owner filter and
' applies per-property and per-object security. FillLigList fills the property grid, drops rows
' the user may not read, and passes the rest to PublishInfo, which publishes each object's fields
' to the plugin manager. m_dataSource, m_SecPolicy and m_dt are shared by these methods, and each
' method opens and closes its own connection.
Imports System.Data.Common
Imports TORTERIO.RKVView.CommonUIControls.Tools
Imports Secure.Interface

Partial Public Class OBJMan
	Inherits TORTERIO.PlugInLib.AbstractPlugInUC

#Region "Controls"
#End Region

#Region "Plugin Methods"

	Public Overloads Sub LIGMan_OnLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Try
			' The flag is set back to true only after every setup step has run, so if any step
			' throws it stays false.
			m_EventsEnabled = False
			' The plugin-wide policy is read first because FillLigList and LoadDatenObj compare
			' its GroupLevel and AllowWrite later.
			m_SecPolicy = LROOESecurityProvider.GetInheritedSecPolicy(ProvidedName)

			LoadHeader()
			InitializeControlState()
			AddHandler ContainerForm.FormClosing, AddressOf ContainerFormClosing
			' Switching the active project reruns CheckDataSource, so the view rebinds to the new
			' project's data source or shows the no-data-source panel.
			AddHandler TORTERIO.XMLStructure.XMLProject.ActiveProjectChanged, AddressOf ActiveProjectChanged
			CheckDataSource()
			ReadPlanGroups()
			InitFilter()
			DataGridViewServiceProvider.Register(Me.dgLIGObj)
			LoadBerechtigung()
			m_EventsEnabled = True
			hlp.HelpNamespace = TORTERIO.PlugInLib.PlugInManager.OnlineHelpURL & "Objektmanagement/Objektmanagement"
			hlp.InitializeHelpNamespaceFromType(GetType(OBJMan))
			AddHandler TORTERIO.SessionService.SessionValueChanged, AddressOf OnSessionValueChanged
			TORTERIO.BLL.FMWPFLayer.ApplyListenansicht(m_dataSource, ProvidedName, "Uebersicht", TORTERIO.PlugInLib.PlugInManager.Instance.SecurityProvider.CurrentUser.ID, Me.dgLIGObj)
		Catch ex As Exception
			TORTERIO.LogHandler.ShowError(GetType(OBJMan), "Fehler beim Onload " & vbCrLf & ex.Message, ex)
		End Try
	End Sub

	Private Sub CheckDataSource()
		Try
			' The data source is looked up by the name in My.Settings.DataSource on the active
			' project, and both the project and that source must exist before anything is bound.
			If Not (TORTERIO.XMLStructure.XMLProject.ActiveProject Is Nothing) AndAlso Not (TORTERIO.XMLStructure.XMLProject.ActiveProject.GetDataSource(My.Settings.DataSource) Is Nothing) Then
				panNoDataSource.Visible = False
				m_dataSource = TORTERIO.XMLStructure.XMLProject.ActiveProject.GetDataSource(My.Settings.DataSource)
				FillFilterCombos()
				If Not (TORTERIO.XMLStructure.XMLDocument.XMLDoc.CurrentXMLDoc Is Nothing) AndAlso Not (TORTERIO.XMLStructure.XMLDocument.XMLDoc.CurrentXMLDoc.GraphDoc Is Nothing) Then
					SelectedGraphElementsChanged(TORTERIO.XMLStructure.XMLDocument.XMLDoc.CurrentXMLDoc.GraphDoc.SelectedObjects)
				End If
			Else
				SelectActivePanel(Me.panNoDataSource.Name)
			End If
		Catch ex As Exception
			TORTERIO.LogHandler.ShowError(GetType(OBJMan), "Fehler Checkdatasource" & vbCrLf & ex.Message, ex)
		End Try
	End Sub

	Private Sub LoadHeader()
		Dim uc As New TORTERIO.PlugInLib.ucHeader
		panTop.Controls.Add(uc)
		uc.Title = ProvidedName
		uc.ShowReports = True
		AddHandler uc.HelpClicked, AddressOf Me.HelpClicked
		AddHandler uc.ReportClicked, AddressOf Reports_Click
		' Only a right click gets through, and each one builds a new context menu with a single
		' item routed to ConfigContext.
		AddHandler uc.MouseUp, Sub(s As Object, ev As MouseEventArgs)
								   If ev.Button <> MouseButtons.Right Then Return
								   Dim cmsConfig As New ContextMenuStrip
								   cmsConfig.Items.Add("Konfiguration")
								   AddHandler cmsConfig.ItemClicked, AddressOf ConfigContext
								   cmsConfig.Show(uc, ev.Location)
							   End Sub
		uc.Dock = DockStyle.Fill
	End Sub

	Private Sub InitializeControlState()
		Try
			ContainerFormMenu.Visible = False
			' The host form is kept slightly larger than this control's minimum, e.g. 600x400
			' becomes 610x430.
			ContainerForm.MinimumSize = New Size(Me.MinimumSize.Width + 10, Me.MinimumSize.Height + 30)
			ContainerForm.Icon = System.Drawing.Icon.FromHandle(My.Resources.Objektmanagement.GetHicon)
			Me.dgLIGObj.AutoGenerateColumns = False
			Me.dgOBJ.AutoGenerateColumns = False
			Me.panNoDataSource.Visible = False
			Me.splDatagrids.Dock = DockStyle.Fill
			' panMain is stretched to fill the rest of the control to the right of and below its
			' own offset.
			Me.panMain.Width = Me.Width - Me.panMain.Left
			Me.panMain.Height = Me.Height() - Me.panMain.Top
		Catch ex As Exception
			TORTERIO.LogHandler.ShowError(GetType(OBJMan), "Fehler InitializeControlState" & vbCrLf & ex.Message, ex)
		End Try
	End Sub

	Private Sub InitFilter()
		Try
			Me.chkFilEig.Checked = True
			' The default filter is set up in exclusion mode for owner "AUFGELASSEN" and applied
			' at once through the refresh handler.
			Me.cmbEig.Text = "AUFGELASSEN"
			Me.chkFilter.Checked = True
			cmdRefreshFilter_Click(Me, Nothing)
		Catch ex As Exception
			TORTERIO.LogHandler.ShowError(GetType(OBJMan), "Fehler InitFilter" & vbCrLf & ex.Message, ex)
		End Try
	End Sub

	Private Sub ReadPlanGroups()
		Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(ObjektMgmt.PlanGroup()))

		Try
			' Plan groups are read as XML from the DrawingGroupsSetting property, falling back to
			' the resource default when it is not set; if deserialization fails, m_Plangroups
			' keeps its previous value.
			Dim reader As New System.IO.StringReader(TORTERIO.PropertyService.Get(Of String)(DrawingGroupsSetting, My.Resources.defaultPlanGroups))
			Dim gr() As ObjektMgmt.PlanGroup = serializer.Deserialize(reader)
			m_Plangroups = New ArrayList
			m_Plangroups.AddRange(gr)
		Catch ex As Exception
			TORTERIO.LogHandler.ShowError(GetType(OBJMan), "Fehler ReadPlanGroups" & vbCrLf & ex.Message, ex)
		End Try
	End Sub

	Private Sub ContainerFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
	End Sub

	Private Sub ActiveProjectChanged(ByVal sender As Object, ByVal e As TORTERIO.XMLStructure.ActiveProjectChangedEventArgs)
		CheckDataSource()
	End Sub

	Public Overrides Sub SelectedGraphElementsChanged(ByVal Elements As TORTERIO.TORTERIOCollections.TORTERIOHashArrayList)
	End Sub

	Private Function CheckNode4LiegId(ByVal GraphNode As TORTERIO.XMLStructure.TORTERIOGraphNode) As String
		If Not (GraphNode.Theme Is Nothing) AndAlso GraphNode.ThemeFieldValColl.Count > 0 Then
			For Each key As String In GraphNode.ThemeFieldValColl.Keys
				' The key match ignores case, and the value must be exactly six digits by Like, so
				' "012345" is returned while "12345" or "A12345" is skipped; the first match wins
				' and Nothing is returned if none match.
				If key.ToLower = "liegid" AndAlso GraphNode.ThemeFieldValColl.Item(key) Like "######" Then
					Return GraphNode.ThemeFieldValColl.Item(key)
				End If
			Next
		End If
		Return Nothing
	End Function

	Private Sub LIGMan_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
		' Centres the panel inside panMain, e.g. panMain 800 wide and panel 200 wide gives x =
		' 300.
		Me.panNoDataSource.Location = New Point(((Me.panMain.Width / 2) - (Me.panNoDataSource.Width / 2)), (Me.panMain.Height / 2) - (Me.panNoDataSource.Height / 2))
	End Sub

	Private Sub FillLigList()
		Try
			Dim dt As System.Data.DataTable
			m_dataSource.OpenConnection()
			' max. Speed für Security Policy
			If m_SecPolicy.GroupLevel <= 100 Then
				dt = m_dataSource.RunQuery(My.Resources.sqlLiegList_SS)
			Else
				dt = m_dataSource.RunQuery(My.Resources.sqlLiegList_SS)
				' Rows are collected first and removed afterwards, because removing rows from
				' dt.Rows inside its own For Each would break the enumeration.
				Dim toDeleteRows As New ArrayList()
				For Each row As DataRow In dt.Rows
					Try
						If Not LROOESecurityProvider.GetInheritedSecPolicyProjectDependend(ProvidedName, row("LIEGID")).AllowRead Then
							toDeleteRows.Add(row)
						End If
					Catch
						' A row whose policy lookup throws is treated as unreadable and removed.
						toDeleteRows.Add(row)
					End Try
				Next
				For Each row As DataRow In toDeleteRows
					dt.Rows.Remove(row)
				Next

			End If
			' RepLiegObj is an extra Boolean column not filled by the query, so it starts as
			' DBNull in every row and is toggled from dgLIG_CellContentClick.
			dt.Columns.Add("RepLiegObj", GetType(Boolean))
			m_dt = dt

			DataGridViewServiceProvider.Fill(Me.dgLIGObj, m_dt)

			' PublishInfo runs before the connection is closed because it issues its own query on
			' m_dataSource.
			PublishInfo(dt)
			Me.dgLIGObj.ResumeLayout()

			m_dataSource.CloseConnection()

		Catch ex As Exception
			If Not (m_dataSource Is Nothing) Then
				m_dataSource.CloseConnection()
			End If
			TORTERIO.LogHandler.ShowError(GetType(OBJMan), "Fehler beim Laden der Objekte " & vbCrLf & ex.Message, ex)
		End Try
		' This runs whether or not loading failed.
		Me.colDatW.ValuesAreIcons = True
	End Sub

	Private Sub PublishInfo(ByVal dtLieg As System.Data.DataTable)
		Try
			Dim liegIDs As String = ""
			For Each row As DataRow In dtLieg.Rows
				' Each ID is quoted with inner single quotes doubled, e.g. IDs 12 and O'X give
				' "'12','O''X',", and the trailing comma is trimmed next.
				liegIDs = liegIDs & "'" & Convert.ToString(row("LIEGID")).Replace("'", "''") & "',"
			Next
			liegIDs = liegIDs.TrimEnd(",")
			' With no properties left there is nothing to query, so the object grid is cleared
			' instead.
			If liegIDs <> String.Empty Then
				Dim sql As String = "SELECT LIEGID,OBJID,BEZ,NUTZ,STRASSE,HAUSNR FROM T_OBJEKT WHERE LIEGID in (" & liegIDs & ")"
				Dim dt As DataTable = m_dataSource.RunQuery(sql)
				For Each row As DataRow In dt.Rows
					Dim pvals As New Generic.Dictionary(Of String, TORTERIO.PropertyValue)
					Dim pval As TORTERIO.PropertyValue

					pval = New TORTERIO.PropertyValue("Obj_ObjectID", "" & row("OBJID") & "", "ObjektID", ProvidedName, "", GetType(String).FullName)
					pvals.Add(pval.Name, pval)

					pval = New TORTERIO.PropertyValue("Obj_Bez", "" & row("BEZ") & "", "Bezeichnung", ProvidedName, "", GetType(String).FullName)
					pvals.Add(pval.Name, pval)
					pval = New TORTERIO.PropertyValue("Obj_Nutz", "" & row("NUTZ") & "", "Nutzung", ProvidedName, "", GetType(String).FullName)
					pvals.Add(pval.Name, pval)
					pval = New TORTERIO.PropertyValue("Obj_Strasse", "" & row("STRASSE") & "", "Strasse", ProvidedName, "", GetType(String).FullName)
					pvals.Add(pval.Name, pval)
					pval = New TORTERIO.PropertyValue("Obj_HausNr", "" & row("HAUSNR") & "", "HausNr.", ProvidedName, "", GetType(String).FullName)
					pvals.Add(pval.Name, pval)
					' One publication is made per object, keyed "LIEGID-OBJID", e.g. "123456-7",
					' and carries the five values built above.
					PlugInManager.PublishInformation("GarlaRen.DRARALIODataCollector", "OBJMan", row("LiegId") & "-" & row("OBJID"), pvals)
				Next
			Else
				Me.dgOBJ.DataSource = Nothing
			End If
		Catch ex As Exception
			TORTERIO.LogHandler.ShowError(GetType(OBJMan), "Fehler PublishInfo" & vbCrLf & ex.Message, ex)
		End Try
	End Sub

	Private Sub dgLIG_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgLIGObj.CellContentClick
		Try
			If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
				If Me.dgLIGObj.Columns(e.ColumnIndex).Name = Me.colRepLiegObj.Name Then
					Dim cell As DataGridViewCheckBoxCell = DirectCast(Me.dgLIGObj.Rows(e.RowIndex).Cells(e.ColumnIndex), DataGridViewCheckBoxCell)
					' The new value comes from FormattedValue, so a DBNull cell shows unchecked
					' and the first click sets it to True.
					cell.Value = Not CBool(cell.FormattedValue)
				ElseIf Me.dgLIGObj.Columns(e.ColumnIndex).Name = Me.colHistorie.Name Then
					Dim tmpFObjHistorie As New FObjHistorie
					' The history dialog is opened modally for the LIEGID of the clicked row and
					' uses the same data source.
					tmpFObjHistorie.obhObjHistorie.SelectLiegId = Me.dgLIGObj.Item(Me.colLigID.Name, e.RowIndex).Value
					tmpFObjHistorie.DataSource = m_dataSource
					tmpFObjHistorie.SetTextToLiegInfo()
					Call tmpFObjHistorie.ShowDialog()
				End If
			End If
		Catch ex As Exception
			TORTERIO.LogHandler.ShowError(GetType(OBJMan), "Fehler dgLIG_CellContentClick" & vbCrLf & ex.Message, ex)
		End Try
	End Sub


	Private Sub dgLIG_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgLIGObj.CellLeave
	End Sub

	Private Sub dgLIG_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgLIGObj.SelectionChanged
		LoadDatenObj()
	End Sub

	Private Sub LoadDatenObj()
		Try
			' The conditions short-circuit left to right, so the child controls are validated
			' before the connection is opened, and nothing loads if validation fails or
			' OpenConnection returns False.
			If Me.dgLIGObj.SelectedRows.Count > 0 AndAlso Me.ValidateChildren AndAlso Not (m_dataSource Is Nothing) AndAlso m_dataSource.OpenConnection Then
				Dim LiegId As String = Me.dgLIGObj.SelectedRows(0).Cells(Me.colLigID.Name).Value
				Dim ds As New DataSet
				Dim cmd As DbCommand = m_dataSource.Connection.CreateCommand
				Dim strSQL As String
				strSQL = "SELECT *, CASE WHEN CONVERT(nvarchar,t_objekt.eigentuemer) ='AUFGELASSEN' THEN bez + ' (AUFGELASSEN ' + Format(T_OBJEKT.AufgelassenDatum, 'dd-MM-yyyy') + ')' ELSE bez END AS Objektbez 
											FROM t_objekt 
											INNER JOIN t_liegenschaft ON t_objekt.liegid = t_liegenschaft.liegid 
											WHERE t_objekt.liegid = @liegid 
"
				If chkFilter.Checked Then
					If Me.chkFilEig.Checked Then
						' In exclusion mode objects whose owner matches are hidden, objects with
						' no owner are kept, and with m_ShowAufgelasseneObjekte any object that
						' has an AufgelassenDatum is kept as well; otherwise only matching owners
						' are shown.
						strSQL &= "and (t_objekt.Eigentuemer not Like  @eig or t_objekt.eigentuemer is null"
						If m_ShowAufgelasseneObjekte Then
							strSQL &= " or t_objekt.AufgelassenDatum is not null"
						End If
						strSQL &= ")"
					Else
						strSQL &= "and t_objekt.Eigentuemer Like  @eig"
					End If
				End If
				cmd.CommandText = strSQL
				cmd.Parameters.Add(m_dataSource.GetNewParameter("liegid", LiegId))
				If chkFilter.Checked Then
					' The filter text turns "*" wildcards into SQL "%", so "AUF*" becomes "AUF%";
					' @eig is added only when the filter text is part of the SQL.
					cmd.Parameters.Add(m_dataSource.GetNewParameter("eig", Me.cmbEig.Text.Replace("*", "%")))
				End If
				' The adapter is kept in m_objectDataAdapter.
				m_objectDataAdapter = m_dataSource.GetDataAdapter(cmd)
				Try
					m_objectDataAdapter.Fill(ds)
				Catch ex As Exception
					Throw
				End Try
				If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
					' Events are off while the table is bound so that the binding does not run the
					' flag-guarded handlers.
					m_EventsEnabled = False
					Me.dgOBJ.DataSource = ds.Tables(0)
					m_EventsEnabled = True

				Else
					Me.dgOBJ.DataSource = ds.Tables(0)
				End If

				' max. Speed für Security Policy
				Dim secPol As LROOESecurityPolicy = LROOESecurityProvider.GetInheritedSecPolicyProjectDependend(My.Resources.strSecProvidedName, LiegId)

				' And binds tighter than Or, so write access comes either from this property's own
				' policy or from group level 100 or below together with write on the plugin
				' policy.
				If Not (secPol.AllowWrite Or m_SecPolicy.GroupLevel <= 100 And m_SecPolicy.AllowWrite) Then
					Me.cmsAddObj.Enabled = False
					Me.dgOBJ.Columns("colDelete").Visible = False
					Dim sourceTable As EnumerableRowCollection(Of DataRow) = ds.Tables(0).AsEnumerable()
					' Without write access, each object is checked under the key "LIEGID-objid",
					' and objects the user may not read are removed from the already bound table.
					Dim toDeleteRowsEnum As EnumerableRowCollection(Of DataRow) = sourceTable.Where(Function(row) LROOESecurityProvider.GetInheritedSecPolicyProjectDependend(ProvidedName, String.Format("{0}-{1}", row.Item("LIEGID"), row.Item("objid"))).AllowRead = False)
					Dim deletedRows As Integer = toDeleteRowsEnum.Count
					toDeleteRowsEnum.ToList.ForEach(AddressOf ds.Tables(0).Rows.Remove)
				Else
					Me.cmsAddObj.Enabled = True
					Me.dgOBJ.Columns("colDelete").Visible = True
				End If

				' The edit column follows read access on the property policy, whichever write
				' branch was taken.
				Me.colEditEnBer.Visible = secPol.AllowRead


				m_dataSource.CloseConnection()
			End If
		Catch ex As Exception
			' The connection is closed on the error path as well, since an exception can occur
			' after OpenConnection has succeeded.
			If Not (m_dataSource Is Nothing) Then
				m_dataSource.CloseConnection()
			End If
			TORTERIO.LogHandler.ShowError(GetType(OBJMan), "Fehler LoadDatenObj" & vbCrLf & ex.Message, ex)
		End Try
	End Sub

#End Region

End Class
