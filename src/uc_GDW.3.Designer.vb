Partial Class uc_GDW
    Inherits uc_GDBBase

End Class
