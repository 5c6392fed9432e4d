Partial Class uc_GDWA
    Inherits uc_GDBBase

End Class
