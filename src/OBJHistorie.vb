' Shows a filtered history list in a grid and lets the user add, edit and delete its entries.
' Setting DataSource loads the table from FMObjektHistorieLayer using SelectLiegId and
' SelectObjId, so set both of those first. Rows the security provider does not allow reading are
' removed before the grid is filled. Each add, edit or delete goes through FEditObjHistorie or
' FMObjektHistorieLayer, and FillHistorie then reloads the whole table.
Imports System.Windows.Forms
Imports TORTERIO.Windows.Forms
Imports TORTERIO.PlugInLib
Imports TORTERIO.RKVView.CommonUIControls
Imports TORTERIO.XMLStructure
Imports TORTERIO.BLL
Imports Secure.Interface

Public Class OBJHistorie

    Private m_datasource As TORTERIO.XMLStructure.TORTERIODataSource
    Private m_dtObjHistorie As System.Data.DataTable
    Private m_PlugInManager As PlugInManager
    ''' <summary>
    ''' The setter reloads the grid at once, so filter properties assigned after it only take effect
    ''' on the next reload.
    ''' </summary>
    Public Property DataSource() As TORTERIO.XMLStructure.TORTERIODataSource
        Get
            Return m_datasource
        End Get
        Set(ByVal Value As TORTERIO.XMLStructure.TORTERIODataSource)
            m_datasource = Value
            LoadObjHistorie()
        End Set
    End Property
    ''' <summary>
    ''' A non-empty value is passed as a query filter and also hides the matching input in the edit
    ''' dialog.
    ''' </summary>
    Public Property SelectLiegId As String = String.Empty
    Public Property SelectObjId As String = String.Empty
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Only stores the source and does not load anything, so the grid stays empty until DataSource
    ''' is set or a reload happens.
    ''' </summary>
    Public Sub New(ByVal ds As TORTERIO.XMLStructure.TORTERIODataSource)
        InitializeComponent()
        m_datasource = ds
    End Sub

    Private Sub LoadObjHistorie()
        Try
            ' Keeps only the columns defined on the grid, so extra table fields do not add
            ' columns.
            dgObjHistorie.AutoGenerateColumns = False
            Call FillHistorie()
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub
    Private Sub FillHistorie()
        If Not m_datasource Is Nothing Then
			m_dtObjHistorie = FMObjektHistorieLayer.SelectObjHistorie(m_datasource, -1, SelectLiegId, SelectObjId)
			Dim service As ISecurityProvider = TORTERIO.PlugInLib.PlugInManager.Instance.SecurityProvider
			' The per-row read check runs only above group level 100. At level 100 or lower, every
			' returned row is kept.
			If service.GetInheritedSecPolicy("Objektmanagement").GroupLevel > 100 Then
				For Each row As DataRow In m_dtObjHistorie.Rows
					If Not service.GetInheritedSecPolicyProjectDependend("Objektmanagement", row("LIEGID").ToString()).AllowRead Then
						' Marks the row as deleted and does not remove it yet, so the loop can
						' keep going over Rows.
						row.[Delete]()
					End If
				Next
			End If
			' Commits the deletions so the marked rows disappear from the table before it is bound
			' to the grid.
			m_dtObjHistorie.AcceptChanges()
			TORTERIO.RKVView.CommonUIControls.Tools.DataGridViewServiceProvider.Fill(dgObjHistorie, m_dtObjHistorie)
		End If
    End Sub

    Private Sub dgObjHistorie_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgObjHistorie.CellContentClick
        Try
            ' Header clicks report index -1 and are ignored.
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                Dim dgvrow As DataGridViewRow = dgObjHistorie.Rows(e.RowIndex)
                Select Case dgObjHistorie.Columns(e.ColumnIndex).Name
                    Case colEdit.Name
                        Dim bShowLiegInfo As Boolean = True
                        If Not SelectLiegId = String.Empty Then
                            bShowLiegInfo = False
                        End If
                        ' The stored ID tells the dialog to edit an existing entry. The final True
                        ' always shows the object inputs.
                        Dim fed As New FEditObjHistorie(CStr(dgvrow.Cells(colLigID.Name).Value), _
                                                        CStr(dgvrow.Cells(colOBJID.Name).Value), _
                                                        CStr(dgvrow.Cells(colIm.Name).Value), _
                                                        CStr(dgvrow.Cells(colBis.Name).Value), _
                                                        CStr(dgvrow.Cells(colEreignis.Name).Value), _
                                                        CStr(dgvrow.Cells(colPRJNr.Name).Value), _
                                                        m_datasource, _
                                                        CInt(dgvrow.Cells(colID.Name).Value), bShowLiegInfo, True)
                        fed.ShowDialog()
                        fed.Dispose()
                        ' Reloads whatever the dialog result was, unlike the add handler.
                        Call FillHistorie()
                    Case colDelete.Name
                        If MsgBox("Wollen Sie den Eintrag wirklich löschen?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                            ' Removes the entry by its ID and then rebuilds the grid from the
                            ' database.
                            FMObjektHistorieLayer.DeleteObjHistorie(m_datasource, CInt(dgvrow.Cells(colID.Name).Value))
                            Call FillHistorie()
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            Dim bShowLiegInfo As Boolean = True
            Dim bShowObjInfo As Boolean = True
            If Not SelectLiegId = String.Empty Then
                bShowLiegInfo = False
            End If
            If Not SelectObjId = String.Empty Then
                bShowObjInfo = False
            End If

            ' ID -1 opens the dialog for a new entry, with both year fields defaulting to the
            ' current year.
            Dim fed As New FEditObjHistorie(SelectLiegId, SelectObjId, CStr(Now.Year), CStr(Now.Year), "", "", m_datasource, -1, bShowLiegInfo, bShowObjInfo)
            If fed.ShowDialog() = DialogResult.OK Then
                Call FillHistorie()
            End If
            fed.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Hides the two columns and returns their values from the first grid row. If the grid is
    ''' empty, the ByRef arguments keep their incoming values. Any exception is swallowed.
    ''' </summary>
    Public Sub GetLiegInfo(ByRef wirtschaftskoerper As String, ByRef objTyp As String)
        Try
            colWirtschaftskoerper.Visible = False
            colObjekttyp.Visible = False
            If dgObjHistorie.Rows.Count > 0 Then
                wirtschaftskoerper = CStr(dgObjHistorie(colWirtschaftskoerper.Name, 0).Value)
                objTyp = CStr(dgObjHistorie(colObjekttyp.Name, 0).Value)
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
