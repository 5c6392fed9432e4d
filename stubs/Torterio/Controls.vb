' Stand-ins for the vendor's WinForms controls: themed grid, list, tree and property grid, the link column,
' the themed cell styles, the grid filter box, the advanced grid (column filter and sort), grid helpers,
' and FormPrinting (prints a control's image).
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports TORTERIO.TORTERIO_Theming

Namespace TORTERIO

    ''' <summary>
    ''' The themed grid. It gives the grid the row behaviour of the .NET DataGridView the vendor grid derives
    ''' from, which Mono's DataGridView lacks: the dirty state of the current cell and row, DefaultValuesNeeded
    ''' when the user enters the new row, the user staying in the new row while he fills its cells, and, only
    ''' when the current row changes, RowLeave, then RowValidating (which can keep the user in the row) and
    ''' RowValidated.
    ''' </summary>
    Public Class TORTERIO_DataGridView
        Inherits DataGridView
        <DefaultValue(GetType(Theme), Nothing)> Public Property Theme As Theme
        Private m_cellDirty As Boolean
        Private m_rowDirty As Boolean
        Private m_newRowCellCommitted As Boolean
        Private m_leavingRow As Boolean
        Private m_rebound As Boolean
        Private m_addingColumn As Integer = -1
        ''' <summary>Set while BoundRowCollection removes a bound row through the currency manager.</summary>
        Friend RemovingRow As Boolean

        Public Shadows ReadOnly Property IsCurrentCellDirty As Boolean
            Get
                Return m_cellDirty
            End Get
        End Property

        Public Shadows ReadOnly Property IsCurrentRowDirty As Boolean
            Get
                Return m_cellDirty OrElse m_rowDirty
            End Get
        End Property

        Public Overrides Sub NotifyCurrentCellDirty(dirty As Boolean)
            m_cellDirty = dirty
            MyBase.NotifyCurrentCellDirty(dirty)
        End Sub

        Protected Overrides Sub OnEditingControlShowing(e As DataGridViewEditingControlShowingEventArgs)
            RemoveHandler e.Control.TextChanged, AddressOf EditingControlTextChanged
            AddHandler e.Control.TextChanged, AddressOf EditingControlTextChanged
            MyBase.OnEditingControlShowing(e)
        End Sub

        Private Sub EditingControlTextChanged(sender As Object, e As EventArgs)
            If IsCurrentCellInEditMode AndAlso DirectCast(sender, Control).Text <> Convert.ToString(CurrentCell.FormattedValue) Then NotifyCurrentCellDirty(True)
        End Sub

        ''' <summary>ReadOnly as in .NET: making the grid read-only drops its columns' own ReadOnly, and a column's
        ''' ReadOnly set while the grid is read-only has no effect; once the grid is writable, so are its columns.</summary>
        Protected Overrides Sub OnReadOnlyChanged(e As EventArgs)
            For Each c As DataGridViewColumn In Columns
                c.ReadOnly = False
            Next
            MyBase.OnReadOnlyChanged(e)
        End Sub

        Protected Overrides Sub OnUserAddedRow(e As DataGridViewRowEventArgs)
            ' Mono moves into the new row when the current row above it is removed; no item is added for that.
            If RemovingRow Then Return
            ' Mono swaps the new row for one bound to a new item while its current cell is still the old row's;
            ' moving on, it takes the bound row for the one left, cancels it and adds another. A bound grid lets
            ' go of the cell first.
            m_addingColumn = CurrentCellAddress.X
            If DataSource IsNot Nothing Then MyBase.SetCurrentCellAddressCore(-1, -1, False, False, False)
            Try
                MyBase.OnUserAddedRow(e)
            Finally
                m_addingColumn = -1
            End Try
            ' Mono also puts the current cell in the new row while it makes the grid's window: no user is there yet.
            If CurrentRow IsNot Nothing AndAlso Created Then OnDefaultValuesNeeded(New DataGridViewRowEventArgs(CurrentRow))
        End Sub

        ''' <summary>CellValidating gets the text the user typed as its FormattedValue, as in .NET (Mono hands on the parsed value).</summary>
        Protected Overrides Sub OnCellValidating(e As DataGridViewCellValidatingEventArgs)
            Dim typed = If(IsCurrentCellInEditMode, CurrentCell.EditedFormattedValue, e.FormattedValue)
            Dim args = DirectCast(Activator.CreateInstance(GetType(DataGridViewCellValidatingEventArgs), Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic, Nothing, {e.ColumnIndex, e.RowIndex, typed}, Nothing), DataGridViewCellValidatingEventArgs)
            MyBase.OnCellValidating(args)
            e.Cancel = args.Cancel
        End Sub

        Protected Overrides Sub OnCellEndEdit(e As DataGridViewCellEventArgs)
            m_rowDirty = m_rowDirty OrElse m_cellDirty
            m_cellDirty = False
            ' Mono moves on to a fresh new row once a cell of the new row is committed.
            m_newRowCellCommitted = (e.RowIndex = NewRowIndex)
            MyBase.OnCellEndEdit(e)
        End Sub

        Protected Overrides Sub OnDataBindingComplete(e As DataGridViewBindingCompleteEventArgs)
            m_rebound = True
            m_rowDirty = False
            MyBase.OnDataBindingComplete(e)
        End Sub

        ''' <summary>Mono raises RowLeave on every move of the current cell; the grid raises it once, when the row changes.</summary>
        Protected Overrides Sub OnRowLeave(e As DataGridViewCellEventArgs)
        End Sub

        Protected Overrides Function SetCurrentCellAddressCore(columnIndex As Integer, rowIndex As Integer, setAnchorCellAddress As Boolean, validateCurrentCell As Boolean, throughMouseClick As Boolean) As Boolean
            If m_newRowCellCommitted Then
                m_newRowCellCommitted = False
                Return False
            End If
            ' Meanwhile Mono moves to the bound row: it stays in the user's column, and no row is left.
            If m_addingColumn >= 0 AndAlso rowIndex >= 0 Then Return MoveTo(m_addingColumn, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
            If m_leavingRow OrElse CurrentCell Is Nothing OrElse rowIndex = CurrentCell.RowIndex Then
                Return MoveTo(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
            End If
            If IsCurrentCellInEditMode AndAlso Not EndEdit() Then Return False
            m_newRowCellCommitted = False
            Dim e As New DataGridViewCellCancelEventArgs(CurrentCell.ColumnIndex, CurrentCell.RowIndex)
            m_leavingRow = True
            m_rebound = False
            Try
                ' A handler may bind the grid anew; the position asked for is then gone.
                MyBase.OnRowLeave(New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
                If m_rebound OrElse Not ValidateRow(e) Then Return False
                Return MoveTo(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
            Finally
                m_leavingRow = False
            End Try
        End Function

        ''' <summary>RowValidating, then (unless it was cancelled or a handler bound the grid anew) RowValidated; the row
        ''' is then no longer dirty.</summary>
        Private Function ValidateRow(e As DataGridViewCellCancelEventArgs) As Boolean
            OnRowValidating(e)
            If e.Cancel OrElse m_rebound Then Return False
            OnRowValidated(New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
            m_rowDirty = False
            Return True
        End Function

        Private Function MoveTo(columnIndex As Integer, rowIndex As Integer, setAnchorCellAddress As Boolean, validateCurrentCell As Boolean, throughMouseClick As Boolean) As Boolean
            ' Mono may bind the rows anew while it adds the new row; the position asked for can be gone then.
            Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick) AndAlso rowIndex < Rows.Count
        End Function

        ''' <summary>When the grid loses the focus (e.g. to a button), its current row is validated and a changed row is
        ''' committed to the bound list, as in .NET (Mono commits only when the current row changes).</summary>
        Protected Overrides Sub OnValidating(e As CancelEventArgs)
            MyBase.OnValidating(e)
            If e.Cancel OrElse CurrentCell Is Nothing OrElse Not IsCurrentRowDirty Then Return
            If IsCurrentCellInEditMode AndAlso Not EndEdit() Then e.Cancel = True : Return
            Dim args As New DataGridViewCellCancelEventArgs(CurrentCell.ColumnIndex, CurrentCell.RowIndex)
            m_rebound = False
            If Not ValidateRow(args) Then e.Cancel = args.Cancel : Return
            If DataSource IsNot Nothing Then DirectCast(BindingContext(DataSource, DataMember), CurrencyManager).EndCurrentEdit()
        End Sub

        Protected Overrides Function CreateRowsInstance() As DataGridViewRowCollection
            Return New BoundRowCollection(Me)
        End Function

        ''' <summary>Check box columns get the cells of the stand-in grids (CheckBoxCell).</summary>
        Protected Overrides Sub OnColumnAdded(e As DataGridViewColumnEventArgs)
            If e.Column.CellTemplate IsNot Nothing AndAlso e.Column.CellTemplate.GetType() Is GetType(DataGridViewCheckBoxCell) Then e.Column.CellTemplate = New CheckBoxCell()
            MyBase.OnColumnAdded(e)
        End Sub
    End Class

    ''' <summary>The check box cell of the stand-in grids, as .NET's: an empty (DBNull) value shows as False, a value
    ''' that is no Boolean (e.g. the integer of a computed column) shows as True when it is the TrueValue, and a
    ''' cell of the new row the user is in shows the row's bound item (Mono's shows the default). The box is drawn
    ''' from the formatted value (Mono's draws only Boolean values).</summary>
    Friend Class CheckBoxCell
        Inherits DataGridViewCheckBoxCell

        Protected Overrides Function GetFormattedValue(value As Object, rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, valueTypeConverter As TypeConverter, formattedValueTypeConverter As TypeConverter, context As DataGridViewDataErrorContexts) As Object
            If IsDBNull(value) Then value = Nothing
            If value IsNot Nothing AndAlso Not ThreeState AndAlso Not TypeOf value Is Boolean Then value = Convert.ToString(value) = Convert.ToString(TrueValue)
            Return MyBase.GetFormattedValue(value, rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context)
        End Function

        Protected Overrides Sub Paint(graphics As Graphics, clipBounds As Rectangle, cellBounds As Rectangle, rowIndex As Integer, elementState As DataGridViewElementStates, value As Object, formattedValue As Object, errorText As String, cellStyle As DataGridViewCellStyle, advancedBorderStyle As DataGridViewAdvancedBorderStyle, paintParts As DataGridViewPaintParts)
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, elementState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts And Not DataGridViewPaintParts.ContentForeground)
            If (paintParts And DataGridViewPaintParts.ContentForeground) = 0 OrElse ThreeState Then Return
            Dim checked = If(EditingCellValueChanged, EditingCellFormattedValue, formattedValue)
            CheckBoxRenderer.DrawCheckBox(graphics, New Point(cellBounds.X + (cellBounds.Width - 13) \ 2, cellBounds.Y + (cellBounds.Height - 13) \ 2),
                                          If(TypeOf checked Is Boolean AndAlso CBool(checked), VisualStyles.CheckBoxState.CheckedNormal, VisualStyles.CheckBoxState.UncheckedNormal))
        End Sub

        Public Overrides ReadOnly Property DefaultNewRowValue As Object
            Get
                Dim item = If(RowIndex >= 0 AndAlso RowIndex = DataGridView.CurrentCellAddress.Y, OwningRow.DataBoundItem, Nothing)
                Dim field = If(item Is Nothing, Nothing, TypeDescriptor.GetProperties(item)(OwningColumn.DataPropertyName))
                Return If(field Is Nothing, MyBase.DefaultNewRowValue, field.GetValue(item))
            End Get
        End Property
    End Class

    ''' <summary>The rows of the stand-in grids. As in .NET, removing a row of a bound grid removes its item from
    ''' the bound list through the grid's currency manager, and the list's change takes the row off the grid
    ''' (Mono's grid drops the row alone and keeps the item).</summary>
    Friend Class BoundRowCollection
        Inherits DataGridViewRowCollection

        Public Sub New(grid As DataGridView)
            MyBase.New(grid)
        End Sub

        Public Overrides Sub Remove(row As DataGridViewRow)
            If DataGridView.DataSource Is Nothing OrElse row.IsNewRow Then
                MyBase.Remove(row)
            Else
                Dim grid = TryCast(DataGridView, TORTERIO_DataGridView)
                If grid IsNot Nothing Then grid.RemovingRow = True
                Try
                    DirectCast(DataGridView.BindingContext(DataGridView.DataSource, DataGridView.DataMember), CurrencyManager).RemoveAt(row.Index)
                Finally
                    If grid IsNot Nothing Then grid.RemovingRow = False
                End Try
            End If
        End Sub
    End Class

    ''' <summary>The link column. Mono's link-column setters change the cell template, then walk the rows of the
    ''' column's grid, which a column in no grid lacks: the designer code of some forms sets up columns it never adds.
    ''' Its cells show the column's Text when UseColumnTextForLinkValue is set.</summary>
    Public Class TORTERIO_LinkColumn
        Inherits DataGridViewLinkColumn

        Public Sub New()
            CellTemplate = New LinkCell()
        End Sub

        ''' <summary>Keeps UseColumnTextForLinkValue on the copies made for new rows (Mono's link cell drops it).</summary>
        Private Class LinkCell
            Inherits DataGridViewLinkCell
            Public Overrides Function Clone() As Object
                Dim c = DirectCast(MyBase.Clone(), DataGridViewLinkCell)
                c.UseColumnTextForLinkValue = UseColumnTextForLinkValue
                Return c
            End Function
        End Class

        Private Sub Apply(setter As Action)
            Try
                setter()
            Catch ex As NullReferenceException When DataGridView Is Nothing
            End Try
        End Sub

        Public Shadows Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                Apply(Sub() MyBase.Text = value)
            End Set
        End Property

        Public Shadows Property UseColumnTextForLinkValue As Boolean
            Get
                Return MyBase.UseColumnTextForLinkValue
            End Get
            Set(value As Boolean)
                Apply(Sub() MyBase.UseColumnTextForLinkValue = value)
            End Set
        End Property

        Public Shadows Property LinkBehavior As LinkBehavior
            Get
                Return MyBase.LinkBehavior
            End Get
            Set(value As LinkBehavior)
                Apply(Sub() MyBase.LinkBehavior = value)
            End Set
        End Property

        Public Shadows Property ActiveLinkColor As Color
            Get
                Return MyBase.ActiveLinkColor
            End Get
            Set(value As Color)
                Apply(Sub() MyBase.ActiveLinkColor = value)
            End Set
        End Property

        Public Shadows Property VisitedLinkColor As Color
            Get
                Return MyBase.VisitedLinkColor
            End Get
            Set(value As Color)
                Apply(Sub() MyBase.VisitedLinkColor = value)
            End Set
        End Property
    End Class

    ''' <summary>The themed list view; when the designer sets OwnerDraw it draws headers and items itself (here in the default look).</summary>
    Public Class TORTERIO_ListView
        Inherits ListView
        <DefaultValue(GetType(Theme), Nothing)> Public Property Theme As Theme

        Protected Overrides Sub OnDrawColumnHeader(e As DrawListViewColumnHeaderEventArgs)
            e.DrawDefault = True
            MyBase.OnDrawColumnHeader(e)
        End Sub

        Protected Overrides Sub OnDrawItem(e As DrawListViewItemEventArgs)
            e.DrawDefault = True
            MyBase.OnDrawItem(e)
        End Sub

        Protected Overrides Sub OnDrawSubItem(e As DrawListViewSubItemEventArgs)
            e.DrawDefault = True
            MyBase.OnDrawSubItem(e)
        End Sub
    End Class

    Public Class TORTERIO_TreeView
        Inherits TreeView
    End Class

    Public Class TORTERIO_PropertyGrid
        Inherits PropertyGrid
    End Class

    Public Class TORTERIO_DefaultCellStyleDG
        Inherits DataGridViewCellStyle
        Public Property Theme As Theme
    End Class

    ''' <summary>The themed style of every second row. Like the vendor's, its back colour is the theme's (here one
    ''' plain light grey), not the colour the designer code sets.</summary>
    Public Class TORTERIO_AlternatingRowsDefaultCellStyleDG
        Inherits DataGridViewCellStyle
        Public Property Theme As Theme

        Public Sub New()
            MyBase.BackColor = Color.FromArgb(245, 246, 246)
        End Sub

        Public Shadows Property BackColor As Color
            Get
                Return MyBase.BackColor
            End Get
            Set(value As Color)
            End Set
        End Property
    End Class

    Public Class TORTERIO_ColumnHeadersDefaultCellStyleDG
        Inherits DataGridViewCellStyle
        Public Property Theme As Theme
    End Class

    Public Class TORTERIO_RowHeadersDefaultCellStyleDG
        Inherits DataGridViewCellStyle
        Public Property Theme As Theme
    End Class

    ''' <summary>A text box that filters the rows of the grid it is bound to (all words must occur in a row);
    ''' while it is empty and not focused it shows a prompt (SetFiltertext). FilterLabel shows how many rows the
    ''' grid shows, whenever they change.</summary>
    Public Class DataGridFilterBox
        Inherits UserControl
        Private WithEvents txtFilter As New TextBox With {.Dock = DockStyle.Fill}
        Private WithEvents lblPrompt As New Label With {.Dock = DockStyle.Fill, .ForeColor = SystemColors.GrayText, .BackColor = SystemColors.Window}
        Private WithEvents tmr As New Timer()
        Private WithEvents m_grid As DataGridView
        Private WithEvents m_list As CurrencyManager
        Private m_noneText As String
        Public Property ExcludeColumns As String() = {}
        Public Property FilterLabel As Label
        Public Property FilterPrefix As String
        Public Property FilterPrefixOr As Boolean
        Public Property ManualFilter As String
        Public Property ManualFilterOr As Boolean

        Public Sub New()
            Controls.Add(txtFilter)
            Controls.Add(lblPrompt)
            lblPrompt.BringToFront()
            FilterDelay = 500
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then tmr.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Public Property Datagrid As DataGridView
            Get
                Return m_grid
            End Get
            Set(value As DataGridView)
                m_grid = value
            End Set
        End Property

        Public Property FilterDelay As Integer
            Get
                Return tmr.Interval
            End Get
            Set(value As Integer)
                tmr.Interval = Math.Max(1, value)
            End Set
        End Property

        ''' <summary>The prompt shown in the empty box (e.g. "Suchtext hier eingeben..."); it does not filter.</summary>
        Public Property SetFiltertext As String
            Get
                Return lblPrompt.Text
            End Get
            Set(value As String)
                lblPrompt.Text = value
            End Set
        End Property

        Private Sub lblPrompt_Click(sender As Object, e As EventArgs) Handles lblPrompt.Click
            txtFilter.Focus()
        End Sub

        Private Sub txtFilter_Enter(sender As Object, e As EventArgs) Handles txtFilter.Enter
            lblPrompt.Visible = False
        End Sub

        Private Sub txtFilter_Leave(sender As Object, e As EventArgs) Handles txtFilter.Leave
            lblPrompt.Visible = txtFilter.Text = ""
        End Sub

        Private Sub txtFilter_TextChanged(sender As Object, e As EventArgs) Handles txtFilter.TextChanged
            tmr.Stop() : tmr.Start()
        End Sub

        Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
            tmr.Stop()
            ApplyFilter()
        End Sub

        ''' <summary>Shows only the rows that contain every word of the filter text in one of their visible columns.</summary>
        Public Sub ApplyFilter()
            If Datagrid Is Nothing OrElse Datagrid.IsDisposed Then Return
            Dim words = txtFilter.Text.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim cm = TryCast(Datagrid.BindingContext?(Datagrid.DataSource, Datagrid.DataMember), CurrencyManager)
            cm?.SuspendBinding()
            For Each row As DataGridViewRow In Datagrid.Rows
                If row.IsNewRow Then Continue For
                Dim text = String.Join(" ", From c As DataGridViewCell In row.Cells
                                            Where c.OwningColumn.Visible AndAlso Not ExcludeColumns.Contains(c.OwningColumn.Name)
                                            Select Convert.ToString(c.FormattedValue)).ToLowerInvariant()
                row.Visible = words.All(Function(w) text.Contains(w.ToLowerInvariant()))
            Next
            cm?.ResumeBinding()
            ShowCount()
        End Sub

        ''' <summary>The grid was bound anew: its list is watched from now on (after the grid, which takes its rows from it).</summary>
        Private Sub m_grid_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles m_grid.DataBindingComplete
            m_list = TryCast(m_grid.BindingContext(m_grid.DataSource, m_grid.DataMember), CurrencyManager)
            ShowCount()
        End Sub

        Private Sub m_list_ListChanged(sender As Object, e As ListChangedEventArgs) Handles m_list.ListChanged
            ShowCount()
        End Sub

        ''' <summary>Writes the count of the rows the grid shows into FilterLabel; with none, the label's own text
        ''' from the designer (e.g. "keine Daten gefunden!").</summary>
        Private Sub ShowCount()
            If FilterLabel Is Nothing OrElse Datagrid Is Nothing Then Return
            If m_noneText Is Nothing Then m_noneText = FilterLabel.Text
            Dim shown = Datagrid.Rows.Cast(Of DataGridViewRow)().Count(Function(r) r.Visible AndAlso Not r.IsNewRow)
            FilterLabel.Text = If(shown = 0, m_noneText, shown & " Einträge")
        End Sub
    End Class

End Namespace

Namespace TORTERIO.ADGV

    Public Enum ADGVColumnHeaderCellBehavior
        [Default]
        LeftAlignText
        WindowsExplorer
        Filter
        Sort
        All
    End Enum

    Public Enum ADGVFilterMenuDateTimeGrouping
        [Default]
        GroupingEnabledByDefault
        Minutes
        Year_Month
        YearMonthDay
        DefaultHierarchy
    End Enum

    ''' <summary>A grid with a filter string and a sort string over its bound DataView.</summary>
    Public Class AdvancedDataGridView
        Inherits DataGridView
        Private m_filter As String = ""
        Private m_sort As String = ""
        Public Property DefaultCellBehavior As ADGVColumnHeaderCellBehavior
        Public Property DefaultDateTimeGrouping As ADGVFilterMenuDateTimeGrouping
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property SortDescription As Dictionary(Of String, String)
        Public Event FilterStringChanged As EventHandler
        Public Event SortStringChanged As EventHandler

        Protected Overrides Function CreateRowsInstance() As DataGridViewRowCollection
            Return New BoundRowCollection(Me)
        End Function

        Public Property FilterString As String
            Get
                Return m_filter
            End Get
            Set(value As String)
                m_filter = If(value, "")
                Dim dv = BoundView()
                If dv IsNot Nothing Then dv.RowFilter = m_filter
                RaiseEvent FilterStringChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property SortString As String
            Get
                Return m_sort
            End Get
            Set(value As String)
                m_sort = If(value, "")
                Dim dv = BoundView()
                If dv IsNot Nothing Then dv.Sort = m_sort
                RaiseEvent SortStringChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>A right click asks for the cell's context menu, as the .NET grid does when it is bound (Mono's never asks).</summary>
        Protected Overrides Sub OnCellMouseDown(e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseDown(e)
            If e.Button <> MouseButtons.Right OrElse DataSource Is Nothing Then Return
            Dim args As New DataGridViewCellContextMenuStripNeededEventArgs(e.ColumnIndex, e.RowIndex) With {.ContextMenuStrip = ContextMenuStrip}
            OnCellContextMenuStripNeeded(args)
            If args.ContextMenuStrip IsNot Nothing AndAlso args.ContextMenuStrip IsNot ContextMenuStrip Then args.ContextMenuStrip.Show(Me, PointToClient(Cursor.Position))
        End Sub

        Private Function BoundView() As DataView
            If TypeOf DataSource Is DataTable Then Return DirectCast(DataSource, DataTable).DefaultView
            If TypeOf DataSource Is DataView Then Return DirectCast(DataSource, DataView)
            If TypeOf DataSource Is BindingSource Then Return TryCast(DirectCast(DataSource, BindingSource).List, DataView)
            Return Nothing
        End Function

        ''' <summary>Check box columns get the cells of the stand-in grids (CheckBoxCell).</summary>
        Protected Overrides Sub OnColumnAdded(e As DataGridViewColumnEventArgs)
            If e.Column.CellTemplate IsNot Nothing AndAlso e.Column.CellTemplate.GetType() Is GetType(DataGridViewCheckBoxCell) Then e.Column.CellTemplate = New CheckBoxCell()
            MyBase.OnColumnAdded(e)
        End Sub

        ''' <summary>Binds the table and applies the current filter and sort to it.</summary>
        Public Sub Fill(table As DataTable)
            DataSource = table
            If table IsNot Nothing Then
                table.DefaultView.RowFilter = m_filter
                table.DefaultView.Sort = m_sort
            End If
        End Sub
    End Class

End Namespace

Namespace TORTERIO.RKVView.CommonUIControls.Tools

    ''' <summary>Binds tables to grids, keeping the registered grids' filter and sort.</summary>
    Public Class DataGridViewServiceProvider
        Private Shared ReadOnly s_registered As New List(Of DataGridView)

        Public Shared Sub Register(grid As DataGridView)
            If Not s_registered.Contains(grid) Then s_registered.Add(grid)
        End Sub

        Public Shared Sub Fill(grid As DataGridView, table As DataTable)
            If TypeOf grid Is TORTERIO.ADGV.AdvancedDataGridView Then
                DirectCast(grid, TORTERIO.ADGV.AdvancedDataGridView).Fill(table)
            Else
                grid.DataSource = table
            End If
        End Sub
    End Class

End Namespace

Namespace TORTERIO.Tools

    Public Module DataGridViewTools
        ''' <summary>Switches double buffering of a grid on or off (less flicker when scrolling).</summary>
        Public Sub DoubleBuffered(grid As DataGridView, value As Boolean)
            GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(grid, value, Nothing)
        End Sub
    End Module

End Namespace

Namespace FormPrinting

    ''' <summary>
    ''' Prints the image of a control on a print document, one control a page, with an optional page number.
    ''' Without an installed printer the page (also one to preview) is written as a PNG file into OutputFolder.
    ''' </summary>
    Public Class FormPrinting
        Public Shared Property OutputFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "GarlaRen-Druck")
        Private Shared s_pageNumber As Integer
        Private ReadOnly m_control As Control
        Public Property TextBoxBoxed As Boolean
        Public Property LabelInBold As Boolean
        Public Property PageNumbering As Boolean
        Public Property PageNumberingFormat As String = "Seite: {0}"
        Public Property PrintPreview As Boolean
        Public Property LastOutputFile As String

        Public Sub New(ctl As Control)
            m_control = ctl
        End Sub

        Public Sub Print()
            Print(New PrintDocument())
        End Sub

        Public Sub Print(doc As PrintDocument)
            s_pageNumber += 1
            Dim size = m_control.PreferredSize
            If m_control.Width > 0 Then size = New Size(Math.Max(m_control.Width, size.Width), Math.Max(m_control.Height, size.Height))
            Using bmp As New Bitmap(Math.Max(1, size.Width), Math.Max(1, size.Height) + 30)
                Using g = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                End Using
                Draw(m_control, bmp, New Rectangle(0, 0, size.Width, size.Height))
                If PageNumbering Then
                    Using g = Graphics.FromImage(bmp)
                        g.DrawString(String.Format(PageNumberingFormat, s_pageNumber), SystemFonts.DefaultFont, Brushes.Black, 0, size.Height + 5)
                    End Using
                End If
                Dim handler As PrintPageEventHandler = Sub(s, e) e.Graphics.DrawImage(bmp, e.MarginBounds.Location)
                AddHandler doc.PrintPage, handler
                Try
                    ' A preview needs a printer too (Mono's asks for one on every paint).
                    If PrinterSettings.InstalledPrinters.Count = 0 Then
                        IO.Directory.CreateDirectory(OutputFolder)
                        LastOutputFile = IO.Path.Combine(OutputFolder, String.Format("Seite{0:000}.png", s_pageNumber))
                        bmp.Save(LastOutputFile, Imaging.ImageFormat.Png)
                    ElseIf PrintPreview Then
                        Using dlg As New PrintPreviewDialog With {.Document = doc}
                            dlg.ShowDialog()
                        End Using
                    Else
                        doc.Print()
                    End If
                Finally
                    RemoveHandler doc.PrintPage, handler
                End Try
            End Using
        End Sub

        ''' <summary>Draws the control and over it its visible children (Mono's DrawToBitmap draws the control alone).</summary>
        Private Shared Sub Draw(ctl As Control, bmp As Bitmap, bounds As Rectangle)
            ctl.DrawToBitmap(bmp, bounds)
            For i = ctl.Controls.Count - 1 To 0 Step -1
                Dim c = ctl.Controls(i)
                If c.Visible Then Draw(c, bmp, New Rectangle(bounds.X + c.Left, bounds.Y + c.Top, c.Width, c.Height))
            Next
        End Sub
    End Class

End Namespace
