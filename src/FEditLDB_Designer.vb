Partial Class FEditLDB
    Inherits System.Windows.Forms.Form

End Class
