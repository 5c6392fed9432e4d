Partial Class uc_GDWA
    Inherits GarlaRen.uc_GDBBase

End Class
