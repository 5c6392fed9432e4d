Imports System.Reflection

''' <summary>
''' Answers the modal dialogs (message boxes and forms) that the code under test opens, in the order they
''' appear, as a user would; collects their texts.
''' </summary>
Public NotInheritable Class Dialogs
    ''' <summary>The answering runs, innermost last: only the innermost one answers.</summary>
    Private Shared ReadOnly s_active As New List(Of Dialogs)
    ''' <summary>Texts of the dialogs answered (a message box's message, else the form's title).</summary>
    Public ReadOnly Property Texts As New List(Of String)
    Private ReadOnly m_handlers As Queue(Of Func(Of Form, DialogResult))
    Private ReadOnly m_seen As New HashSet(Of Form)

    Private Sub New(handlers As IEnumerable(Of Func(Of Form, DialogResult)))
        m_handlers = New Queue(Of Func(Of Form, DialogResult))(handlers)
        For Each f As Form In Application.OpenForms
            m_seen.Add(f)
        Next
    End Sub

    ''' <summary>Runs the action; each modal dialog it opens gets the next result (Cancel when none is left).</summary>
    Public Shared Function Answer(action As Action, ParamArray results() As DialogResult) As Dialogs
        Return Handle(action, results.Select(Function(r) New Func(Of Form, DialogResult)(Function(f) r)).ToArray())
    End Function

    ''' <summary>Runs the action; each modal dialog it opens goes to the next handler, which works the form and returns the result to close it with (None: the handler closed it itself).</summary>
    Public Shared Function Handle(action As Action, ParamArray handlers() As Func(Of Form, DialogResult)) As Dialogs
        Dim d As New Dialogs(handlers)
        s_active.Add(d)
        Try
            Using t As New Timer With {.Interval = 50}
                AddHandler t.Tick, AddressOf d.Tick
                t.Start()
                action()
                t.Stop()
            End Using
        Finally
            s_active.Remove(d)
        End Try
        Return d
    End Function

    ''' <summary>Whether the form's Load has run: Mono counts a modal form as shown while its Load still runs, and a DoEvents there would hand the form over half set up.</summary>
    Private Shared Function Loaded(f As Form) As Boolean
        Dim field = GetType(Form).GetField("is_loaded", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return field Is Nothing OrElse CBool(field.GetValue(f))
    End Function

    Private Sub Tick(sender As Object, e As EventArgs)
        If s_active.LastOrDefault() IsNot Me Then Return
        For Each f In Application.OpenForms.Cast(Of Form)().ToArray()
            If m_seen.Contains(f) OrElse Not f.Modal OrElse Not f.Visible OrElse Not Loaded(f) Then Continue For
            m_seen.Add(f)
            Dim msg = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Texts.Add(If(msg IsNot Nothing, CStr(msg.GetValue(f)), f.Text))
            Dim result As DialogResult
            ' Mono does not tick a timer again while its tick runs: a dialog the handler opens in turn is
            ' answered by a second timer meanwhile.
            Using nested As New Timer With {.Interval = 50}
                AddHandler nested.Tick, AddressOf Tick
                nested.Start()
                result = If(m_handlers.Count > 0, m_handlers.Dequeue()(f), DialogResult.Cancel)
                nested.Stop()
            End Using
            If result <> DialogResult.None Then f.DialogResult = result
        Next
    End Sub
End Class
