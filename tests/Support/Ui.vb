Imports System.Reflection

''' <summary>What a user does with the mouse, as the controls receive it.</summary>
Public Module Ui

    ''' <summary>A left click on the content of a grid cell (link, image or check box).</summary>
    Public Sub ClickCell(grid As DataGridView, column As String, row As Integer)
        Dim cell = grid.Rows(row).Cells(column)
        grid.CurrentCell = cell
        Application.DoEvents()
        Dim r = grid.GetCellDisplayRectangle(cell.ColumnIndex, row, False)
        Dim c = cell.ContentBounds
        Dim args As New MouseEventArgs(MouseButtons.Left, 1, r.X + c.X + Math.Max(1, c.Width \ 2), r.Y + c.Y + Math.Max(1, c.Height \ 2), 0)
        For Each name In {"OnMouseDown", "OnMouseUp", "OnMouseClick", "OnClick"}
            GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {If(name = "OnClick", EventArgs.Empty, args)})
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>A click on the (first) link of a link label.</summary>
    Public Sub ClickLink(link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ''' <summary>Works a dialog from its own message loop, after the answering tick; the work closes the dialog.</summary>
    Public Function Later(work As Action(Of Form)) As Func(Of Form, DialogResult)
        Return Function(f)
                   f.BeginInvoke(New Action(Sub() work(f)))
                   Return DialogResult.None
               End Function
    End Function

    ''' <summary>The index of the row whose cell in the column shows the value.</summary>
    Public Function RowOf(grid As DataGridView, column As String, value As String) As Integer
        Return grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(column).Value) = value).Index
    End Function

End Module
