''' <summary>
''' Cell of the project's CalendarColumn: shows a Date in the program's date format (dd.MM.yyyy)
''' and edits it with a date picker. Values that are no Date (date text from the database) are
''' shown as they are; the picker opens on them when they read as a date, otherwise on today.
''' It derives from DataGridViewCell, not DataGridViewTextBoxCell, because Mono's text-box cell
''' puts its own text box in place of the cell's editing control; so the cell paints itself.
''' </summary>
Public Class CalendarCell
    Inherits DataGridViewCell

    Public Sub New()
        MyBase.New()
        Me.Style.Format = My.Resources.strDateFormatProgramm
    End Sub

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        Dim picker As CalendarEditingControl = CType(DataGridView.EditingControl, CalendarEditingControl)
        Dim d As Date
        If Not ReadDate(Me.GetValue(rowIndex), d) Then d = CDate(Me.DefaultNewRowValue)
        ' The grid is joined only after the start value is in, so opening the picker does not yet
        ' count as a change.
        picker.EditingControlDataGridView = Nothing
        picker.Value = d
        picker.EditingControlDataGridView = Me.DataGridView
        picker.EditingControlValueChanged = False
    End Sub

    ''' <summary>
    ''' A Date, or text in the program's date format (dd.MM.yyyy) or the current culture's.
    ''' </summary>
    Friend Shared Function ReadDate(ByVal value As Object, ByRef result As Date) As Boolean
        If TypeOf value Is Date Then
            result = CDate(value)
            Return True
        End If
        If value Is Nothing OrElse IsDBNull(value) Then Return False
        Return Date.TryParseExact(value.ToString.Trim, My.Resources.strDateFormatProgramm, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, result) _
            OrElse Date.TryParse(value.ToString, result)
    End Function

    Public Overrides ReadOnly Property EditType() As Type
        Get
            Return GetType(CalendarEditingControl)
        End Get
    End Property

    Public Overrides Property ValueType() As Type
        Get
            Return GetType(Date)
        End Get
        Set(ByVal value As Type)
            MyBase.ValueType = value
        End Set
    End Property

    Public Overrides ReadOnly Property FormattedValueType() As Type
        Get
            Return GetType(String)
        End Get
    End Property

    Public Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            Return Date.Today
        End Get
    End Property

    ''' <summary>
    ''' Background (or selection colour), the formatted text and the border; the text is left out
    ''' while the picker is open over the cell.
    ''' </summary>
    Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle, ByVal rowIndex As Integer,
                                  ByVal cellState As DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String,
                                  ByVal cellStyle As DataGridViewCellStyle, ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
        Dim selected As Boolean = (cellState And DataGridViewElementStates.Selected) = DataGridViewElementStates.Selected
        If (paintParts And DataGridViewPaintParts.Background) = DataGridViewPaintParts.Background Then
            Using b As New SolidBrush(If(selected AndAlso (paintParts And DataGridViewPaintParts.SelectionBackground) = DataGridViewPaintParts.SelectionBackground, cellStyle.SelectionBackColor, cellStyle.BackColor))
                graphics.FillRectangle(b, cellBounds)
            End Using
        End If
        If (paintParts And DataGridViewPaintParts.ContentForeground) = DataGridViewPaintParts.ContentForeground AndAlso Not Me.IsInEditMode AndAlso formattedValue IsNot Nothing Then
            Dim textBounds As New Rectangle(cellBounds.X + 2, cellBounds.Y, Math.Max(0, cellBounds.Width - 4), Math.Max(0, cellBounds.Height - 1))
            TextRenderer.DrawText(graphics, formattedValue.ToString, cellStyle.Font, textBounds, If(selected, cellStyle.SelectionForeColor, cellStyle.ForeColor),
                                  TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        End If
        If (paintParts And DataGridViewPaintParts.Border) = DataGridViewPaintParts.Border Then
            PaintBorder(graphics, clipBounds, cellBounds, cellStyle, advancedBorderStyle)
        End If
    End Sub

End Class

''' <summary>
''' The date picker a CalendarCell edits with. It tells the grid about every change, so the cell
''' is marked dirty and the new date is committed like typed text.
''' </summary>
Public Class CalendarEditingControl
    Inherits DateTimePicker
    Implements IDataGridViewEditingControl

    Private m_Grid As DataGridView
    Private m_ValueChanged As Boolean = False
    Private m_RowIndex As Integer

    Public Sub New()
        Me.Format = DateTimePickerFormat.Custom
        Me.CustomFormat = My.Resources.strDateFormatProgramm
    End Sub

    ''' <summary>
    ''' The date as text in the program's format; text set from the grid that reads as no date
    ''' leaves the value as it is.
    ''' </summary>
    Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            Return Me.Value.ToString(My.Resources.strDateFormatProgramm)
        End Get
        Set(ByVal value As Object)
            Dim d As Date
            If CalendarCell.ReadDate(value, d) Then Me.Value = d
        End Set
    End Property

    Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        Return EditingControlFormattedValue
    End Function

    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        Me.Font = dataGridViewCellStyle.Font
        Me.CalendarForeColor = dataGridViewCellStyle.ForeColor
        Me.CalendarMonthBackground = dataGridViewCellStyle.BackColor
    End Sub

    Public Property EditingControlRowIndex() As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return m_RowIndex
        End Get
        Set(ByVal value As Integer)
            m_RowIndex = value
        End Set
    End Property

    ''' <summary>
    ''' The picker keeps the keys that move within a date; all others go to the grid when it
    ''' wants them.
    ''' </summary>
    Public Function EditingControlWantsInputKey(ByVal key As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
        Select Case key And Keys.KeyCode
            Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp
                Return True
            Case Else
                Return Not dataGridViewWantsInputKey
        End Select
    End Function

    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
    End Sub

    Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            Return False
        End Get
    End Property

    Public Property EditingControlDataGridView() As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return m_Grid
        End Get
        Set(ByVal value As DataGridView)
            m_Grid = value
        End Set
    End Property

    Public Property EditingControlValueChanged() As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return m_ValueChanged
        End Get
        Set(ByVal value As Boolean)
            m_ValueChanged = value
        End Set
    End Property

    Public ReadOnly Property EditingPanelCursor() As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return MyBase.Cursor
        End Get
    End Property

    Protected Overrides Sub OnValueChanged(ByVal eventargs As EventArgs)
        m_ValueChanged = True
        If m_Grid IsNot Nothing Then m_Grid.NotifyCurrentCellDirty(True)
        MyBase.OnValueChanged(eventargs)
    End Sub

End Class
