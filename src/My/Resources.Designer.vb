'------------------------------------------------------------------------------
' Strongly typed access to My/Resources.resx (manifest resource GarlaRen.Resources).
' Written in the form Visual Studio's resource generator gives; keep it in step with the .resx.
'------------------------------------------------------------------------------

Namespace My.Resources

    ''' <summary>
    ''' The project's strings, SQL texts, default plan groups, images and icons.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        ''' <summary>
        ''' The cached ResourceManager of this module.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("GarlaRen.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>
        ''' Overrides the current thread's CurrentUICulture for all lookups through this module.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property add() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("add", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property alsavex_24() As Global.System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("alsavex_24", resourceCulture)
                Return CType(obj, Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property defaultPlanGroups() As String
            Get
                Return ResourceManager.GetString("defaultPlanGroups", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property dw_green_ico() As Global.System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("dw_green_ico", resourceCulture)
                Return CType(obj, Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property dw_red_ico() As Global.System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("dw_red_ico", resourceCulture)
                Return CType(obj, Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property dw_yellow_ico() As Global.System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("dw_yellow_ico", resourceCulture)
                Return CType(obj, Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property GoToNextHS() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GoToNextHS", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GoToPrevious() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GoToPrevious", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property historie() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("historie", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_del() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("i_del", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property i_edit() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("i_edit", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_save() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_save", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Liegenschaftsmanagement() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Liegenschaftsmanagement", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logoDoris() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("logoDoris", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property msg() As String
            Get
                Return ResourceManager.GetString("msg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgRights2Low() As String
            Get
                Return ResourceManager.GetString("msgRights2Low", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NewReportHS() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewReportHS", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Objektmanagement() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Objektmanagement", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property search4peopleGIF() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("search4peopleGIF", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sqlGBDCopy_B() As String
            Get
                Return ResourceManager.GetString("sqlGBDCopy_B", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlGDBCopy_H() As String
            Get
                Return ResourceManager.GetString("sqlGDBCopy_H", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlGDBCopy_L() As String
            Get
                Return ResourceManager.GetString("sqlGDBCopy_L", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlGDBCopy_S() As String
            Get
                Return ResourceManager.GetString("sqlGDBCopy_S", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlGDBCopy_W() As String
            Get
                Return ResourceManager.GetString("sqlGDBCopy_W", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlGDBCopy_WA() As String
            Get
                Return ResourceManager.GetString("sqlGDBCopy_WA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlLiegAdresse() As String
            Get
                Return ResourceManager.GetString("sqlLiegAdresse", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlLiegEigentum() As String
            Get
                Return ResourceManager.GetString("sqlLiegEigentum", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlLiegFl() As String
            Get
                Return ResourceManager.GetString("sqlLiegFl", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlLiegInfoRep_SS() As String
            Get
                Return ResourceManager.GetString("sqlLiegInfoRep_SS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlLiegLiegID() As String
            Get
                Return ResourceManager.GetString("sqlLiegLiegID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlLiegList_SS() As String
            Get
                Return ResourceManager.GetString("sqlLiegList_SS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlLiegObjTyp() As String
            Get
                Return ResourceManager.GetString("sqlLiegObjTyp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlLiegWEinheit() As String
            Get
                Return ResourceManager.GetString("sqlLiegWEinheit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property sqlLiegZugwGrst() As String
            Get
                Return ResourceManager.GetString("sqlLiegZugwGrst", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDateFormatDB() As String
            Get
                Return ResourceManager.GetString("strDateFormatDB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDateFormatProgramm() As String
            Get
                Return ResourceManager.GetString("strDateFormatProgramm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSecProvidedName() As String
            Get
                Return ResourceManager.GetString("strSecProvidedName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property transparent() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("transparent", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Verwaltung() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Verwaltung", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
