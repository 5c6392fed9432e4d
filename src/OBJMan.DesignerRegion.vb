Imports TORTERIO.ADGV.Misc
Imports TORTERIOObjectLibrary
Imports CommonUIControls
Imports TORTERIO.ADGV
Imports [GLOBALS] = Secure.Interface.ModulesBaseGlobal

Partial Public Class OBJMan
    Inherits TORTERIO.PlugInLib.AbstractPlugInUC

#Region "Designer"

#End Region

End Class
