' Stand-in for the vendor's host program: it does the host's part for the GarlaRen plug-ins and no more.
' It creates the plug-in manager, the active project with the data source the plug-ins name, the current
' document with its drawing, and the plug-in classes GarlaRen.dll declares with PlugInInfo.
Imports System.IO
Imports System.Reflection
Imports TORTERIO.PlugInLib
Imports TORTERIO.XMLStructure
Imports TORTERIO.XMLStructure.XMLDocument

Namespace Host

    Public Class HostSession
        Public ReadOnly Property Manager As PlugInManager
        Public ReadOnly Property Project As XMLProject
        Public ReadOnly Property DataSource As TORTERIODataSource
        Public ReadOnly Property Document As XMLDoc
        ''' <summary>The plug-in classes of GarlaRen.dll (by PlugInInfo), in declaration order.</summary>
        Public ReadOnly Property PlugInTypes As New List(Of Type)

        ''' <summary>Sets up the host for a database (connection string of the SQL Server stand-in).</summary>
        Public Sub New(connectionString As String)
            Dim baseDir = AppDomain.CurrentDomain.BaseDirectory
            Manager = New PlugInManager()
            PlugInManager.ReportsPath = Path.Combine(baseDir, "Reports")
            PlugInManager.AppDataPath = baseDir
            PlugInManager.HelpPath = Path.Combine(baseDir, "Help")
            PlugInManager.FmsTreePath = Path.Combine(baseDir, "FMS")

            Dim plugInAssembly = GetType(GarlaRen.LIGMan).Assembly
            PlugInTypes.AddRange(plugInAssembly.GetTypes().Where(Function(t) t.GetCustomAttributes(GetType(PlugInInfoAttribute), False).Length > 0))

            DataSource = New TORTERIODataSource(DataSourceName(plugInAssembly), connectionString)
            Project = New XMLProject()
            Project.DataSources(DataSource.Name) = DataSource
            Project.DefaultDataSource = DataSource
            Document = New XMLDoc()
            XMLDoc.CurrentXMLDoc = Document
            XMLProject.ActiveProject = Project
        End Sub

        ''' <summary>The data source name the plug-ins read from their settings (My.Settings.DataSource).</summary>
        Private Shared Function DataSourceName(plugInAssembly As Assembly) As String
            Dim settings = plugInAssembly.GetType("GarlaRen.My.MySettings").GetProperty("Default", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
            Return CStr(settings.GetType().GetProperty("DataSource").GetValue(settings))
        End Function

        ''' <summary>Creates a plug-in as the host does and calls its entry points in the host's order.</summary>
        Public Function CreatePlugIn(t As Type, container As Form, menu As MenuStrip) As Object
            Dim plugIn = Activator.CreateInstance(t)
            Dim p = TryCast(plugIn, IPlugIn)
            If p IsNot Nothing Then
                p.PlugInManager = Manager
                p.ContainerForm = container
                p.ContainerFormMenu = menu
                p.InitializeContainerForm()
                p.InitializePlugIn(Document.GraphDoc, Document)
                p.XMLDocChanged(Document)
                Manager.PlugIns.Add(p)
            End If
            Return plugIn
        End Function

        ''' <summary>Tells every plug-in that the drawing's selection changed.</summary>
        Public Sub SelectionChanged()
            For Each p In Manager.PlugIns.ToArray()
                p.SelectedGraphElementsChanged(Document.GraphDoc.SelectedObjects)
            Next
        End Sub

        ''' <summary>Tells every plug-in that the document changed (after elements were added).</summary>
        Public Sub DocumentChanged()
            For Each p In Manager.PlugIns.ToArray()
                p.XMLDocChanged(Document)
            Next
        End Sub
    End Class

End Namespace
