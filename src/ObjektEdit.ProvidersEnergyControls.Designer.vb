Partial Class ObjektEdit
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents colBTSpan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTipMain As System.Windows.Forms.ToolTip
    Friend WithEvents errPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents warnPro As System.Windows.Forms.ErrorProvider
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents cmbEnBer As System.Windows.Forms.ComboBox
    Friend WithEvents lnkEn As System.Windows.Forms.LinkLabel
End Class
