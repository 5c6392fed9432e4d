Imports ISH.ADGV.Misc
Imports ISHObjectLibrary
Imports CommonUIControls
Imports ISH.ADGV
Imports [GLOBALS] = Secure.Interface.ModulesBaseGlobal

Partial Public Class OBJMan
    Inherits ISH.PlugInLib.AbstractPlugInUC

#Region "Designer"

#End Region

End Class
