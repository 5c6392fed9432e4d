''' <summary>
''' Class body is empty, adding no members or behaviour of its own.
''' </summary>
Public Class ucOldFilter

End Class
