' Carries a control's previous and new string values as event data. Both are set only through the
' two-argument constructor and are exposed read-only.
Namespace LiegtMgmt
Public Class ControlValueChangedEventArgs
    Inherits EventArgs


    Private m_OldValue As String
    Private m_NewValue As String
    Public ReadOnly Property NewValue() As String
        Get
            NewValue = m_NewValue
        End Get
    End Property
    Public ReadOnly Property OldValue() As String
        Get
            OldValue = m_OldValue
        End Get
    End Property
    ''' <summary>
    ''' The parameterless constructor leaves both values as Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(OldValue As String, NewValue As String)
        Me.New()
        m_OldValue = OldValue
        m_NewValue = NewValue
    End Sub

End Class
End Namespace
