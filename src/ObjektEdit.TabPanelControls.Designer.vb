Partial Class ObjektEdit
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents lnkEnBerVer As System.Windows.Forms.LinkLabel
    Friend WithEvents panTabControl As System.Windows.Forms.Panel
    Friend WithEvents cmdVerantwortliche As System.Windows.Forms.Button

End Class
