' Shows the building-data sheets (BlattNr) that belong to one EnBereichId and UEnBereichId pair,
' across six tables T_GD_B, T_GD_H, T_GD_L, T_GD_S, T_GD_W and T_GD_WA. Load runs CheckGDBs first,
' which shows a link label for each table that has rows and fills the move menu. It then runs
' FillEnBerNodes, which lists the sibling sub-areas for the prev/next buttons, and finally reads
' the security policy that gates the editing menus. Clicking a label calls OpenGDB, which records
' the active table and control name and adds one tab per BlattNr, each hosting a uc_GDBBase
' created by reflection. The context menu then adds, deletes, renames, prints, copies or moves
' sheets of that active table. m_GDBChanged collects sheets with unsaved edits so that closing can
' warn first.
Imports System.Data.Common
Imports TORTERIO.XMLStructure
Imports LROOESecure

''' <summary>
''' Lists all the Gebäudedaten-Blätter for each GDB-Type
''' Also adds new pages and deletes them...
''' Creates new pages and Phase entries.
''' Holds the pages in normal tabs...
''' </summary>
''' <remarks></remarks>


Public Class GDBView

    ''' <summary>
    ''' The single data source for every query here; each method opens the connection, runs its
    ''' commands and closes it again, also on failure.
    ''' </summary>
    Private m_dslrooe As TORTERIODataSource
    Private m_objektId As String
    ''' <summary>
    ''' Fixed for the control's lifetime, while m_UEnBereichId below is replaced by prev/next
    ''' navigation and is used as the TreeNode key of the current sub-area.
    ''' </summary>
    Private m_EnBereichId As Integer
    Private m_UEnBereichId As String

    ''' <summary>
    ''' Table of the sheet type currently open, set by OpenGDB; the menu actions build their SQL
    ''' from it, and an empty value makes the menu's Paint disable add, delete and rename.
    ''' </summary>
    Private m_ActiveGDTable As String = String.Empty
    ''' <summary>
    ''' Control type name paired with m_ActiveGDTable; used to build pages for newly added sheets
    ''' and to pick the print title.
    ''' </summary>
    Private m_ActiveUC As String = String.Empty

    ''' <summary>
    ''' Used only as a container: its child nodes are keyed by UEnBereichId with the Benennung as
    ''' text, in query order, and CheckNavigation works on their indexes.
    ''' </summary>
    Private m_EnBers As New TreeNode

    ''' <summary>
    ''' Reset on every context menu click and set to True only when the clicked item matches none of
    ''' the handled names.
    ''' </summary>
    Private m_CancelClose As Boolean
    ''' <summary>
    ''' Sheet controls with edits not yet finalized, keyed by the control reference; a set, so
    ''' repeated change events from one sheet count it only once.
    ''' </summary>
    Private m_GDBChanged As New HashSet(Of Object)

    ''' <summary>
    ''' Nothing until Load has fetched it, which is why CheckGDBs tests it before use.
    ''' </summary>
    Private m_SecPol As LROOESecurityPolicy
    ''' <summary>
    ''' Constructor. 
    ''' </summary>
    ''' <param name="objektId"></param>
    ''' <param name="EnBereichId"></param>
    ''' <param name="UEnBereichId"></param>
    ''' <param name="dslrooe"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal objektId As String, ByVal EnBereichId As Integer, ByVal UEnBereichId As String, ByVal dslrooe As TORTERIODataSource)

        ' This call is required by the Windows Form Designer.
        Call InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_dslrooe = dslrooe
        ' Only stores the keys; no database access happens before Load.
        m_EnBereichId = EnBereichId
        m_UEnBereichId = UEnBereichId
        m_objektId = objektId

    End Sub

    ''' <summary>
    ''' Doing a secure close of the GDB-view. If there are unsaved changes, then ask it before anything.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        ' The warning appears only when some sheet has pending changes and the user may write;
        ' otherwise the form closes without asking.
        If m_GDBChanged.Count > 0 AndAlso m_SecPol.AllowWrite Then
            Select Case MsgBox("Es wurden Daten in den Datenblättern geändert und noch nicht gespeichert!" & vbNewLine & _
                               "Wenn Sie jetzt Schliessen dann gehen die Daten verloren!", vbOKCancel, "Schliessen...")
                ' Cancel does nothing, so the hosting form stays open.
                Case MsgBoxResult.Cancel

                Case MsgBoxResult.Ok
                    ' Closes the hosting form, not just this control, so the control must sit
                    ' inside a form.
                    Me.ParentForm.Close()
            End Select
        Else
            Me.ParentForm.Close()
        End If

    End Sub


    ''' <summary>
    ''' Property Setter for the gdb changed flag of one sheet
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Private WriteOnly Property GDBChangedProp(ByVal sheet As Object) As Boolean
        Set(ByVal value As Boolean)
            ' Each open sheet has its own flag. A sheet's value change sets it, and that sheet's
            ' GDFinalized clears it.
            If value Then m_GDBChanged.Add(sheet) Else m_GDBChanged.Remove(sheet)
        End Set
    End Property
    ''' <summary>
    ''' Generic Loader for the GDB view.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GDBView_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' CheckGDBs can run before the policy is loaded; the permission is then applied below.
        Call Me.CheckGDBs()
        ' Builds the sub-area list and then the prev/next buttons from m_UEnBereichId.
        Call Me.FillEnBerNodes()

        ' The move dropdown's items are created at run time, so their clicks are caught on the
        ' parent item's DropDownItemClicked.
        AddHandler mnuUEnChange.DropDownItemClicked, AddressOf UEnBereichClicked

        ' The policy is looked up per objektId.
        m_SecPol = LROOESecurityProvider.GetInheritedSecPolicyProjectDependend( _
                                                    My.Resources.strSecProvidedName, _
                                                    m_objektId)

        ' Each editing item needs both conditions, for example GroupLevel 150 with AllowWrite
        ' enables it, while GroupLevel 250 disables it even with write permission.
        Me.mnuAddPage.Enabled = m_SecPol.GroupLevel <= 200 And m_SecPol.AllowWrite
        Me.mnuDeletePage.Enabled = m_SecPol.GroupLevel <= 200 And m_SecPol.AllowWrite
        Me.mnuRenamePage.Enabled = m_SecPol.GroupLevel <= 200 And m_SecPol.AllowWrite
        Me.mnuUEnChange.Enabled = m_SecPol.GroupLevel <= 200 And m_SecPol.AllowWrite
        Me.mnuCopy2UEnBereich.Enabled = m_SecPol.GroupLevel <= 200 And m_SecPol.AllowWrite

        Me.lnklblAddPage.Enabled = m_SecPol.GroupLevel <= 200 And m_SecPol.AllowWrite

    End Sub
    ''' <summary>
    ''' Fills the treenodes with existing enbereich- and unterenbereich - names
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FillEnBerNodes()
        Try
            Dim dt As DataTable
            m_dslrooe.OpenConnection()

            ' No ORDER BY, so the database's return order decides which sub-area counts as
            ' previous or next.
            dt = m_dslrooe.RunQuery("SELECT UEnBereichId, UEnBereich_Benennung FROM T_UEnergiebereich WHERE EnBereichId=" & m_EnBereichId)
            For Each Row As DataRow In dt.Rows
                ' Nodes.Add(key, text) makes UEnBereichId the key, which CheckNavigation looks up
                ' and the navigation buttons read back from Name.
                m_EnBers.Nodes.Add(CStr(Row("UEnBereichId")), CStr(Row("UEnBereich_Benennung")))
            Next
            m_dslrooe.CloseConnection()
        Catch ex As Exception
            ' On failure the node list may be partial, but navigation is still computed from what
            ' was added.
            m_dslrooe.CloseConnection()
        End Try

        ' Runs outside the Try, after the connection has been closed.
        Call Me.CheckNavigation()
    End Sub

    ''' <summary>
    ''' Checks all GDB tables for using the same EnBer-Id and marks the exising pages with
    ''' a check and enables only those buttons.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Private Sub CheckGDBs()
        Try
            m_dslrooe.OpenConnection()
            ' One command is reused for all six tables, since each query takes the same two
            ' parameters.
            Dim dCom As DbCommand = m_dslrooe.Connection.CreateCommand
            dCom.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnBereichId))
            dCom.Parameters.Add(m_dslrooe.GetNewParameter("uenid", m_UEnBereichId))
            ' All labels are hidden first so labels from a previously shown sub-area do not stay
            ' visible.
            Me.lnklblBaukoerper.Visible = False
            Me.lnklblHeizung.Visible = False
            Me.lnklblLueftung.Visible = False
            Me.lnklblStrom.Visible = False
            Me.lnklblWA.Visible = False
            Me.lnklblW.Visible = False

            dCom.CommandText = "SELECT EnBereichId from T_GD_B where EnBereichId=@enid AND UEnBereichId=@uenid"
            ' ExecuteScalar returns Nothing when no row matches, so any matching row makes that
            ' sheet type's label visible; the same test follows for the other five tables.
            If Not dCom.ExecuteScalar Is Nothing Then
                Me.lnklblBaukoerper.Visible = True
            End If
            dCom.CommandText = "SELECT EnBereichId from T_GD_H where EnBereichId=@enid AND UEnBereichId=@uenid"
            If Not dCom.ExecuteScalar Is Nothing Then
                Me.lnklblHeizung.Visible = True
            End If
            dCom.CommandText = "SELECT EnBereichId from T_GD_L where EnBereichId=@enid AND UEnBereichId=@uenid"
            If Not dCom.ExecuteScalar Is Nothing Then
                Me.lnklblLueftung.Visible = True
            End If
            dCom.CommandText = "SELECT EnBereichId from T_GD_S where EnBereichId=@enid AND UEnBereichId=@uenid"
            If Not dCom.ExecuteScalar Is Nothing Then
                Me.lnklblStrom.Visible = True
            End If
            dCom.CommandText = "SELECT EnBereichId from T_GD_W where EnBereichId=@enid AND UEnBereichId=@uenid"
            If Not dCom.ExecuteScalar Is Nothing Then
                Me.lnklblW.Visible = True
            End If
            dCom.CommandText = "SELECT EnBereichId from T_GD_WA where EnBereichId=@enid AND UEnBereichId=@uenid"
            If Not dCom.ExecuteScalar Is Nothing Then
                Me.lnklblWA.Visible = True
            End If

            dCom.Dispose()
            ' Rebuilt on every check because the list leaves out the current sub-area, which
            ' changes with navigation.
            CreateDropDowns(Me.mnuUEnChange)
            ' The move menu is offered only when another sub-area exists to move to, and, once Load
            ' has read the policy, only with the permission Load requires for it.
            mnuUEnChange.Enabled = (Me.mnuUEnChange.DropDownItems.Count > 0) AndAlso (m_SecPol Is Nothing OrElse (m_SecPol.GroupLevel <= 200 And m_SecPol.AllowWrite))

            ' On success the connection is closed here; the Catch closes it on failure.
            m_dslrooe.CloseConnection()
        Catch ex As Exception
            m_dslrooe.CloseConnection()
        End Try
    End Sub
    ''' <summary>
    ''' Checks if EnBereich- and UEnBereich has forward or rewind entries
    ''' and sets the navigation buttons (Prev,Next) respectively
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CheckNavigation()
        Try
            'Get Current Node of uen
            Dim t As TreeNode
            ' The string indexer returns Nothing for an unknown key; t.Index then throws, is
            ' swallowed, and both buttons stay disabled from the next two lines.
            t = m_EnBers.Nodes(m_UEnBereichId)
            cmdPrevEn.Enabled = False
            cmdNextEn.Enabled = False
            ' For example, with three sub-areas and the current one at index 1, both buttons are
            ' enabled; at index 0 only Next is enabled, and at index 2 only Prev.
            If t.Index > 0 Then
                'Set a prev value in the tag
                'And enable the button
                cmdPrevEn.Enabled = True
                ' The tag holds the neighbouring node, whose Name the click handler takes as the
                ' new UEnBereichId.
                cmdPrevEn.Tag = m_EnBers.Nodes(t.Index - 1)
                Me.ToolTip1.SetToolTip(Me.cmdPrevEn, "Voriger Energiebereich: " & m_EnBers.Nodes(t.Index - 1).Text & " (" & m_EnBers.Nodes(t.Index - 1).Name & ")")
            End If
            If t.Index < m_EnBers.Nodes.Count - 1 Then
                'Set a next value in the tag
                'And enable the button
                cmdNextEn.Enabled = True
                cmdNextEn.Tag = m_EnBers.Nodes(t.Index + 1)
                Me.ToolTip1.SetToolTip(Me.cmdNextEn, "Nächster Energiebereich: " & m_EnBers.Nodes(t.Index + 1).Text & " (" & m_EnBers.Nodes(t.Index + 1).Name & ")")
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Moves to the past EnBereich by opening the old GDB for this EnBer
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdPrevEn_Click(sender As Object, e As EventArgs) Handles cmdPrevEn.Click
        Try
            ' Remembers which sheet type was open so the same type is reopened for the new
            ' sub-area.
            Dim old As String = m_ActiveGDTable
            m_UEnBereichId = CType(cmdPrevEn.Tag, TreeNode).Name
            ' Order matters: the buttons are recomputed for the new position, old pages removed,
            ' labels and move list refreshed, then the saved type reopened; if the new sub-area
            ' has no sheets of that type, no pages are added.
            CheckNavigation()
            Call ClearTabPages()
            CheckGDBs()
            Call OpenOldGDB(old)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Moves to the next EnBereich by opening the old GDB for this EnBer
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdNextEn_Click(sender As Object, e As EventArgs) Handles cmdNextEn.Click
        Try
            Dim old As String = m_ActiveGDTable
            m_UEnBereichId = CType(cmdNextEn.Tag, TreeNode).Name
            CheckNavigation()
            Call ClearTabPages()
            CheckGDBs()
            Call OpenOldGDB(old)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Maps a table name, ignoring case, to the matching link handler; an empty or unknown name,
    ''' such as when no table was open, does nothing.
    ''' </summary>
    Private Sub OpenOldGDB(ByVal oldTableName As String)

        Select Case oldTableName.ToLower
            Case "t_gd_b"
                ' Nothing is passed as event args because the link handlers do not read them.
                lnklblBaukoerper_LinkClicked(Me, Nothing)
            Case "t_gd_h"
                lnklblHeizung_LinkClicked(Me, Nothing)
            Case "t_gd_l"
                lnklblLueftung_LinkClicked(Me, Nothing)
            Case "t_gd_s"
                lnklblStrom_LinkClicked(Me, Nothing)
            Case "t_gd_w"
                lnklblW_LinkClicked(Me, Nothing)
            Case "t_gd_wa"
                lnklblWA_LinkClicked(Me, Nothing)
            Case Else
                Return
        End Select

    End Sub

    ''' <summary>
    ''' Opens the GDB of Stromversorg. in the tab control
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lnklblStrom_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblStrom.LinkClicked
        ' Clearing all visited flags and setting this one marks only the currently open sheet type
        ' as visited.
        Call ResetLinkStates()
        Me.lnklblStrom.LinkVisited = True
        ' The control name must match a type that AddPage can create under the GarlaRen prefix.
        Call Me.OpenGDB("T_GD_S", "uc_GDS")
    End Sub
    ''' <summary>
    ''' Opens the GDB of Heizung in the tab control
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lnklblHeizung_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblHeizung.LinkClicked
        Call ResetLinkStates()
        Me.lnklblHeizung.LinkVisited = True
        Call Me.OpenGDB("T_GD_H", "uc_GDH")
    End Sub
    ''' <summary>
    ''' Opens the GDB of Baukörper in the tab control
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lnklblBaukoerper_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblBaukoerper.LinkClicked
        Call ResetLinkStates()
        Me.lnklblBaukoerper.LinkVisited = True
        Call Me.OpenGDB("T_GD_B", "uc_GDB")
    End Sub
    ''' <summary>
    ''' Opens the GDB of Lüftung in the tab control
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lnklblLueftung_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblLueftung.LinkClicked
        Call ResetLinkStates()
        Me.lnklblLueftung.LinkVisited = True
        Call Me.OpenGDB("T_GD_L", "uc_GDL")
    End Sub
    ''' <summary>
    ''' Opens the GDB of Warmwasser in the tab control
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lnklblW_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblW.LinkClicked
        Call ResetLinkStates()
        Me.lnklblW.LinkVisited = True
        Call Me.OpenGDB("T_GD_W", "uc_GDW")
    End Sub
    ''' <summary>
    ''' Opens the GDB of Wasser in the tab control
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lnklblWA_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblWA.LinkClicked
        Call ResetLinkStates()
        Me.lnklblWA.LinkVisited = True
        Call Me.OpenGDB("T_GD_WA", "uc_GDWA")
    End Sub
    ''' <summary>
    ''' Resets the LinkStates for the specific types in the top line
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ResetLinkStates()
        ' Also called after the last sheet is deleted, so that no label shows as visited.
        Me.lnklblBaukoerper.LinkVisited = False
        Me.lnklblHeizung.LinkVisited = False
        Me.lnklblLueftung.LinkVisited = False
        Me.lnklblStrom.LinkVisited = False
        Me.lnklblWA.LinkVisited = False
        Me.lnklblW.LinkVisited = False
    End Sub
    ''' <summary>
    ''' Loads the correct GDB usercontrol to the tab.page
    ''' </summary>
    ''' <param name="TableName"></param>
    ''' <param name="uc"></param>
    ''' <remarks></remarks>
    Private Sub OpenGDB(ByVal TableName As String, ByVal uc As String)
        Try
            ' Set before any query, so the menu acts on this table even if loading its sheets
            ' fails.
            m_ActiveGDTable = TableName
            m_ActiveUC = uc

            ' Clearing re-adds the start page, which is then removed so that only sheet tabs
            ' remain.
            Call ClearTabPages()
            tabMain.TabPages.Remove(Me.tpDesign)
            m_dslrooe.OpenConnection()
            Dim DbCom As DbCommand = m_dslrooe.Connection.CreateCommand
            ' Table name comes from the caller's literal; the ids are bound as parameters and the
            ' tabs appear in the database's BlattNr order.
            DbCom.CommandText = "SELECT BlattNr FROM " & TableName & " WHERE EnBereichId=@enid AND UEnBereichId=@uenid order by blattnr"
            DbCom.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnBereichId))
            DbCom.Parameters.Add(m_dslrooe.GetNewParameter("uenid", m_UEnBereichId))
            Dim DT As New DataTable
            Dim DA As DbDataAdapter = m_dslrooe.GetDataAdapter(DbCom)
            ' The adapter gets the prepared command as its SelectCommand before Fill.
            DA.SelectCommand = DbCom
            DA.Fill(DT)
            For Each DR As DataRow In DT.Rows
                ' Each BlattNr becomes one tab, added in row order.
                AddPage(uc, DR(0).ToString)
            Next
            m_dslrooe.CloseConnection()
        Catch ex As Exception
            m_dslrooe.CloseConnection()
        End Try
    End Sub
    ''' <summary>
    ''' Add a page to the tab control with the correct usercontrol in it.
    ''' The uc is loaded during runtime via reflection and cannot be designed.
    ''' </summary>
    ''' <param name="uc">The usercontrol for the new page</param>
    ''' <param name="blattnr">The blattnr to open</param>
    ''' <remarks></remarks>
    Private Sub AddPage(ByVal uc As String, ByVal blattnr As String)
        Try
            ' The BlattNr is used as the tab key so the next line can fetch the page by it; the
            ' Tag copy is what delete, rename and move later read as the sheet number.
            tabMain.TabPages.Add(blattnr, "BlattNr. " & blattnr.ToString.Trim)
            Dim TP As TabPage = tabMain.TabPages(blattnr)
            TP.Tag = blattnr
            ' A docked, auto-scrolling white panel holds the sheet so long sheets can scroll, with
            ' a 15-pixel margin below the last control.
            Dim Pan As New Panel
            Pan.BackColor = Color.White
            Pan.Dock = DockStyle.Fill
            Pan.AutoScroll = True
            Pan.AutoScrollMargin = New Size(0, 15)
            TP.Controls.Add(Pan)

            ' The type is looked up as "GarlaRen." plus the uc name, ignoring case, and must have
            ' a constructor taking (data source, EnBereichId, UEnBereichId, BlattNr, AllowWrite)
            ' in that order. Any failure is swallowed, leaving the tab with an empty panel.
            Dim NewGDB As uc_GDBBase = CType(System.Type.GetType("GarlaRen." & uc, True, True).InvokeMember(Nothing, _
                                        Reflection.BindingFlags.CreateInstance, _
                                        Nothing, Nothing, New Object() {m_dslrooe, _
                                                                        m_EnBereichId, _
                                                                        m_UEnBereichId, _
                                                                        blattnr, _
                                                                        m_SecPol.AllowWrite}), uc_GDBBase)
            ' The sheet sits at TabPage.Controls(0).Controls(0), a path that renaming and printing
            ' rely on.
            Pan.Controls.Add(NewGDB)
            ' Change and finalize events feed m_GDBChanged through the two handlers below.
            AddHandler NewGDB.ControlValueChangedEvent, AddressOf GDBChanged
            AddHandler NewGDB.GDFinalized, AddressOf GDBSaved

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The sender is the sheet control, which serves as its key in m_GDBChanged.
    ''' </summary>
    Private Sub GDBChanged(ByVal sender As Object, ByVal e As EventArgs)
        GDBChangedProp(sender) = True
    End Sub

    ''' <summary>
    ''' Finalizing a sheet removes it from the pending set, so if it was the only changed sheet,
    ''' closing no longer warns.
    ''' </summary>
    Private Sub GDBSaved(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        GDBChangedProp(sender) = False
    End Sub

    ''' <summary>
    ''' Clears all tabpages from the tabcontrol except the Start Design Page
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ClearTabPages()
        Try
            ' Leaves the start page tpDesign as the only tab; m_ActiveGDTable is not touched.
            tabMain.TabPages.Clear()
            tabMain.TabPages.Add(tpDesign)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The context menu for the tab pages to add or remove pages
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmnuTabGDB_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosingEventArgs) Handles cmnuTabGDB.Closing

    End Sub


    Private Sub cmnuTabGDB_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles cmnuTabGDB.ItemClicked
        m_CancelClose = False
        ' The menu strip is hidden before any dialog opens so it does not stay on screen over it.
        If TypeOf (sender) Is ToolStrip Then
            CType(sender, ToolStrip).Hide()
        End If
        ' Dispatches on the item's Name, compared with the designer items' names.
        Select Case e.ClickedItem.Name
            Case mnuAddPage.Name 'Add
                Try
                    'Get new blattnr
                    m_dslrooe.OpenConnection()
                    Dim DBCom As DbCommand = m_dslrooe.Connection.CreateCommand
                    Dim IN_ As New FInput("Neue BlattNr...", "Bitte neue BlattNr. eingeben:")
                    Dim dres As DialogResult
                    Dim valid As Boolean = False
                    ' Repeats until the user cancels or enters a BlattNr that does not exist yet
                    ' for this pair, for example entering 3 when sheet 3 exists shows the warning
                    ' and reopens the dialog.
                    Do
                        dres = IN_.ShowDialog(Me.ParentForm)
                        If IN_.NewValue <> String.Empty Then
                            DBCom.CommandText = "SELECT BlattNr FROM " & m_ActiveGDTable & " WHERE EnBereichId=@enid" _
                                                & " AND UEnBereichId=@uenid AND BlattNr=@blattnr"
                            DBCom.Parameters.Clear()
                            DBCom.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnBereichId))
                            DBCom.Parameters.Add(m_dslrooe.GetNewParameter("uenid", m_UEnBereichId))
                            DBCom.Parameters.Add(m_dslrooe.GetNewParameter("blattnr", IN_.NewValue))
                            If dres = DialogResult.OK Then
                                If DBCom.ExecuteScalar Is Nothing Then
                                    valid = True
                                Else
                                    MsgBox("BlattNr. bereist vorhanden - Bitte eine neue eingeben.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "BlattNr.")
                                End If
                            End If
                        Else
                            MsgBox("BlattNr darf nicht leer sein!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
                        End If
                    Loop Until (dres = DialogResult.Cancel) Or valid

                    ' Because the loop ends only on Cancel or a valid number, OK here means the
                    ' number was checked as unused.
                    If dres = DialogResult.OK Then
                        ' Only the three key columns are written.
                        DBCom.CommandText = "INSERT INTO " & m_ActiveGDTable & " (EnBereichId,UEnBereichId,BlattNr) VALUES (@enid,@uenid,@blattnr)"
                        DBCom.Parameters.Clear()
                        DBCom.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnBereichId))
                        DBCom.Parameters.Add(m_dslrooe.GetNewParameter("uenid", m_UEnBereichId))
                        DBCom.Parameters.Add(m_dslrooe.GetNewParameter("blattnr", IN_.NewValue))
                        DBCom.ExecuteNonQuery()
                        DBCom.Dispose()

                        ' The new tab is appended at the end; sorted order returns the next time
                        ' OpenGDB runs.
                        AddPage(m_ActiveUC, IN_.NewValue)
                    End If
                    ' The input dialog is disposed whichever way it was closed.
                    IN_.Dispose()
                    m_dslrooe.CloseConnection()
                Catch ex As Exception
                    m_dslrooe.CloseConnection()
                    MsgBox("Fehler beim Anlegen des Datenblatts!" & vbNewLine & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Fehler...")
                End Try
            Case mnuDeletePage.Name '"Delete"
                Dim dres As MsgBoxResult
                dres = MsgBox("Wollen Sie dieses Datenblatt wirklich löschen?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Datenblatt löschen...")
                If dres = MsgBoxResult.Yes Then
                    Try
                        m_dslrooe.OpenConnection()
                        Dim DBCom As DbCommand = m_dslrooe.Connection.CreateCommand
                        DBCom.CommandText = "DELETE FROM " & m_ActiveGDTable & " WHERE EnBereichId=@enid AND UEnBereichId=@uenid AND BlattNr=@blattnr"
                        DBCom.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnBereichId))
                        DBCom.Parameters.Add(m_dslrooe.GetNewParameter("uenid", m_UEnBereichId))
                        ' The selected tab's Tag holds its BlattNr, set by AddPage or by a rename.
                        DBCom.Parameters.Add(m_dslrooe.GetNewParameter("blattnr", tabMain.SelectedTab.Tag))
                        DBCom.ExecuteNonQuery()
                        DBCom.Dispose()

                        Dim Tp As TabPage = tabMain.SelectedTab
                        tabMain.TabPages.Remove(Tp)
                        Tp.Dispose()
                        ' When the last sheet is gone, the start page returns and the active table
                        ' is cleared, so the menu's Paint disables add, delete and rename.
                        If tabMain.TabPages.Count = 0 Then
                            tabMain.TabPages.Add(tpDesign)
                            ResetLinkStates()
                            m_ActiveGDTable = String.Empty
                        End If
                        m_dslrooe.CloseConnection()
                    Catch ex As Exception
                        m_dslrooe.CloseConnection()
                        MsgBox("Fehler beim Löschen des Datenblatts!" & vbNewLine & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Fehler...")
                    End Try
                End If
            Case mnuRenamePage.Name 'Rename Page
                Try
                    Dim DBCom As DbCommand
                    'Get new blattnr
                    Dim IN_ As New FInput("Blatt Umbenennen...", "Bitte neue BlattNr. eingeben:")
                    If IN_.ShowDialog(Me.ParentForm) = Windows.Forms.DialogResult.OK Then
                        Dim newbl As String = IN_.NewValue
                        If newbl <> String.Empty Then
                            m_dslrooe.OpenConnection()
                            DBCom = m_dslrooe.Connection.CreateCommand
                            ' The new number must not already exist within the same EnBereichId
                            ' and UEnBereichId.
                            DBCom.CommandText = "SELECT BlattNr FROM " & m_ActiveGDTable & " WHERE BlattNr=@newblatt AND EnBereichId=@enid and UEnbereichId=@uenid"
                            DBCom.Parameters.Add(m_dslrooe.GetNewParameter("newblatt", newbl))
                            DBCom.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnBereichId))
                            DBCom.Parameters.Add(m_dslrooe.GetNewParameter("uenid", m_UEnBereichId))
                            If DBCom.ExecuteScalar Is Nothing Then
                                ' The row is matched by the old number from the tab's Tag and
                                ' given the new one.
                                DBCom.CommandText = "UPDATE " & m_ActiveGDTable & " SET BlattNr=@newblatt WHERE EnBereichId=@enid and UEnbereichId=@uenid AND BlattNr=@blatt"
                                DBCom.Parameters.Clear()
                                DBCom.Parameters.Add(m_dslrooe.GetNewParameter("newblatt", newbl))
                                DBCom.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnBereichId))
                                DBCom.Parameters.Add(m_dslrooe.GetNewParameter("uenid", m_UEnBereichId))
                                DBCom.Parameters.Add(m_dslrooe.GetNewParameter("blatt", tabMain.SelectedTab.Tag))
                                DBCom.ExecuteNonQuery()
                                tabMain.SelectedTab.Text = "BlattNr " & newbl
                                ' The tag is updated so later deletes, renames and moves use the
                                ' new number.
                                tabMain.SelectedTab.Tag = newbl

                                ' Reaches the sheet through the panel that AddPage placed on the
                                ' page, then reloads it under the new number.
                                Dim uc As uc_GDBBase = CType(tabMain.SelectedTab.Controls(0).Controls(0), uc_GDBBase)
                                uc.BlattNr = newbl
                                uc.LoadEnData()
                            Else
                                MsgBox("BlattNr ist bereits vorhanden!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
                            End If
                            ' The connection is opened only inside the non-empty branch, so it is
                            ' closed there as well.
                            m_dslrooe.CloseConnection()


                        Else
                            MsgBox("BlattNr darf nicht leer sein!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
                        End If
                    End If
                Catch ex As Exception
                    m_dslrooe.CloseConnection()
                    MsgBox("Fehler beim Umbennenen des Datenblatts!" & vbNewLine & ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Fehler...")
                End Try
            Case mnuPrintCurrent.Name 'Print Current
                Try
                    ' The sheet control found through the tab's panel is what gets printed.
                    Dim uc As UserControl = DirectCast(tabMain.SelectedTab.Controls(0).Controls(0), UserControl)
                    Dim FP As New FormPrinting.FormPrinting(uc)
                    FP.TextBoxBoxed = True
                    FP.LabelInBold = False
                    FP.PageNumbering = True
                    Dim Title As String = ""

                    ' An unknown control name leaves the title empty, so the footer shows only the
                    ' page part.
                    Select Case m_ActiveUC
                        Case "uc_GDB"
                            Title = "Gebäudedaten Baukörper "
                        Case "uc_GDH"
                            Title = "Gebäudedaten Heizung "
                        Case "uc_GDL"
                            Title = "Gebäudedaten Lüftung"
                        Case "uc_GDS"
                            Title = "Gebäudedaten Strom"
                        Case "uc_GDWA"
                            Title = "Gebäudedaten Wasser"
                        Case "uc_GDW"
                            Title = "Gebäudedaten Warmwasser"
                    End Select
                    ' {0} is the placeholder in the page numbering format.
                    FP.PageNumberingFormat = Title & " Seite: {0}"
                    Try
                        ' Late-bound call on the sender; any failure is ignored so that printing
                        ' still goes ahead.
                        sender.Hide()
                    Catch ex As Exception

                    End Try
                    FP.Print()
                Catch ex As Exception

                End Try

            Case mnuCopy2UEnBereich.Name 'Copy to UEnbereich
                Dim btp As TabPage = tabMain.SelectedTab
                ' Converts the active table name into the type value that the copy dialog expects.
                Dim gdbtype As String = GDBBLL.GDBTypeEnum.FromGDBTable(Me.m_ActiveGDTable)
                ' btp.Name is the tab's key, the BlattNr under which AddPage created it.
                Dim fc As New FCopy2UEN(m_dslrooe, m_EnBereichId, m_UEnBereichId, btp.Name, gdbtype)
                fc.ShowDialog(Me.ParentForm)
                If fc.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' After a successful copy, all sheets of the active type are reloaded from the
                    ' database.
                    Call OpenGDB(m_ActiveGDTable, m_ActiveUC)
                End If
            Case Else
                ' Reached, for example, by clicking an item that only opens a submenu.
                m_CancelClose = True
        End Select

        ' Hides the menu once an action has run.
        cmnuTabGDB.Hide()
    End Sub

    Private Sub cmnuTabGDB_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles cmnuTabGDB.Paint
        ' Evaluated on every repaint of the menu, so the items always match whether a sheet type
        ' is open.
        If m_ActiveGDTable = String.Empty Then
            mnuAddPage.Enabled = False
            mnuDeletePage.Enabled = False
            mnuRenamePage.Enabled = False
            ' With no sheet type open, the move list is emptied; CheckGDBs rebuilds it.
            mnuUEnChange.DropDownItems.Clear()
        Else
            ' As in Load, each item needs both a group level of 200 or lower and write permission.
            mnuAddPage.Enabled = m_SecPol.GroupLevel <= 200 And m_SecPol.AllowWrite
            mnuDeletePage.Enabled = m_SecPol.GroupLevel <= 200 And m_SecPol.AllowWrite
            mnuRenamePage.Enabled = m_SecPol.GroupLevel <= 200 And m_SecPol.AllowWrite
        End If
    End Sub

    ''' <summary>
    ''' Fills a toolstripmenu item with a dropdown of possible new unterenbereiche for this energiebereich
    ''' </summary>
    ''' <param name="item"></param>
    ''' <remarks></remarks>
    Private Sub CreateDropDowns(ByVal item As ToolStripMenuItem)
        Try
            Dim DT As DataTable
            m_dslrooe.OpenConnection()
            ' Cleared first so repeated calls do not duplicate entries.
            item.DropDownItems.Clear()
            DT = m_dslrooe.RunQuery("SELECT UEnBereichId, UEnBereich_Benennung FROM T_UEnergiebereich WHERE EnBereichId=" & m_EnBereichId)
            If DT Is Nothing OrElse DT.Rows.Count = 0 Then
                item.DropDownItems.Clear()
            Else
                For Each Row As DataRow In DT.Rows
                    ' Leaves out the current sub-area, for example with sub-areas A, B and C while
                    ' on B, only A and C are listed; each item's Tag holds its UEnBereichId.
                    If Row("UEnBereichId") <> m_UEnBereichId Then
                        item.DropDownItems.Add(Row("UEnBereich_Benennung").ToString).Tag = Row("UEnBereichId")
                    End If
                Next
            End If
            m_dslrooe.CloseConnection()
        Catch ex As Exception
            m_dslrooe.CloseConnection()
        End Try
    End Sub

    Private Sub UEnBereichClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)
        Try
            Dim dres As MsgBoxResult
            dres = MsgBox("Wollen sie den Unterenergiebereich des ausgewählten Blatts wirklich tauschen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Unterenergiebereich...")
            If dres = MsgBoxResult.Yes Then
                Dim DBCom As DbCommand
                m_dslrooe.OpenConnection()
                DBCom = m_dslrooe.Connection.CreateCommand
                ' Checks that the target sub-area has no sheet with the same BlattNr yet, since
                ' the move keeps the number.
                DBCom.CommandText = "SELECT UEnBereichId FROM " & m_ActiveGDTable & " WHERE EnBereichId=@enid AND " & _
                                                " UEnBereichId=@newuenid AND BlattNR=@blatt"
                DBCom.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnBereichId))
                DBCom.Parameters.Add(m_dslrooe.GetNewParameter("newuenid", e.ClickedItem.Tag))
                DBCom.Parameters.Add(m_dslrooe.GetNewParameter("blatt", tabMain.SelectedTab.Tag))
                If DBCom.ExecuteScalar Is Nothing Then
                    'Try changing it
                    DBCom.CommandText = "UPDATE " & m_ActiveGDTable & " SET UEnBereichId=@newuenid" & _
                                                " WHERE EnBereichId=@enid AND " & _
                                                " UEnBereichId=@uenid AND BlattNR=@blatt"
                    DBCom.Parameters.Clear()
                    DBCom.Parameters.Add(m_dslrooe.GetNewParameter("newuenid", e.ClickedItem.Tag))
                    DBCom.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnBereichId))
                    DBCom.Parameters.Add(m_dslrooe.GetNewParameter("uenid", m_UEnBereichId))
                    DBCom.Parameters.Add(m_dslrooe.GetNewParameter("blatt", tabMain.SelectedTab.Tag))
                    DBCom.ExecuteNonQuery()
                    ' The sheet no longer belongs to the shown sub-area, so its tab is removed.
                    tabMain.TabPages.Remove(tabMain.SelectedTab)
                    ' Refreshes the labels, since this sheet type may now have no rows left here.
                    CheckGDBs()
                Else
                    MsgBox("Achtung, in diesem Unterenergiebereich gibt es bereits ein Blatt mit der selben BlattNr.!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Tauschen...")
                End If
                DBCom.Dispose()
                m_dslrooe.CloseConnection()
            End If
        Catch ex As Exception
            m_dslrooe.CloseConnection()
        End Try
    End Sub
    ''' <summary>
    ''' adds a usercontrol for 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lnklblAddPage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblAddPage.LinkClicked
        ' Replaces every tab, including the start page, with one tab that hosts the add-page
        ' control.
        tabMain.TabPages.Clear()
        tabMain.TabPages.Add("Neues Datenblatt...")
        Dim TP As TabPage = tabMain.TabPages(0)

        Dim uc As New ucAddGDPage(m_EnBereichId, m_UEnBereichId, m_dslrooe)
        uc.BackColor = Color.White
        ' With no anchoring, the control keeps its centred place as the page resizes.
        uc.Anchor = AnchorStyles.None
        TP.Controls.Add(uc)
        TP.BackColor = Color.White
        ' Centres the control, for example a 600-pixel page and a 400-pixel control give x = 100.
        uc.Location = New Point(CInt(TP.Width / 2 - uc.Width / 2), CInt(TP.Height / 2 - uc.Height / 2))

        ' AddPageEnd runs when the add control reports that it has finished.
        AddHandler uc.AddPageEnd, AddressOf AddPageEnd

    End Sub

    Private Sub AddPageEnd(ByVal sender As Object, ByVal e As EventArgs)
        Dim uc As ucAddGDPage = DirectCast(sender, ucAddGDPage)
        ' Only a confirmed add refreshes the labels, so a newly created sheet type becomes
        ' visible.
        If uc.Result = Windows.Forms.DialogResult.OK Then
            CheckGDBs()
        End If
        ' On either result the add control is disposed and the start page comes back.
        uc.Dispose()
        ClearTabPages()
    End Sub
End Class
