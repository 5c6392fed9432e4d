' Event data that carries a control's old and new text values, fixed when the object is built and
' exposed read-only.
Namespace ObjektMgmt
Public Class ControlValueChangedEventArgs
    Inherits EventArgs

    Private m_OldValue As String
    Private m_NewValue As String

    Public ReadOnly Property NewValue() As String
        Get
            Return m_NewValue
        End Get

    End Property
    Public ReadOnly Property OldValue() As String
        Get
            Return m_OldValue
        End Get

    End Property

    ''' <summary>
    ''' Leaves both values Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()

    End Sub

    ''' <summary>
    ''' Stores both values as given, Nothing included.
    ''' </summary>
    Public Sub New(ByVal OldValue As String, ByVal NewValue As String)
        m_OldValue = OldValue
        m_NewValue = NewValue
    End Sub

End Class
End Namespace
