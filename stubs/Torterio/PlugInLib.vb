' Stand-in for the vendor host framework's plug-in library (TORTERIO.PlugInLib): the plug-in manager,
' the plug-in contract and UserControl base, the plug-in attributes and the plug-in header control.
Imports System.ComponentModel
Imports TORTERIO.TORTERIO2DEngine.TORTERIODocuments
Imports TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects
Imports TORTERIO.TORTERIOCollections
Imports TORTERIO.XMLStructure
Imports TORTERIO.XMLStructure.XMLDocument

Namespace TORTERIO.PlugInLib

    Public Delegate Sub PlugInClosedHandler(sender As Object, e As EventArgs)
    Public Delegate Sub PlugInErrorHandler(sender As Object, ex As Exception)

    <AttributeUsage(AttributeTargets.Class)>
    Public Class PlugInInfoAttribute
        Inherits Attribute
        Public ReadOnly Property Name As String
        Public ReadOnly Property Caption As String
        Public ReadOnly Property IsVisual As Boolean
        Public Sub New(name As String, isService As Boolean, caption As String, hidden As Boolean, key As String, Optional visual As Boolean = False)
            Me.Name = name : Me.Caption = caption : Me.IsVisual = visual
        End Sub
    End Class

    <AttributeUsage(AttributeTargets.Class)>
    Public Class SecurityInfoAttribute
        Inherits Attribute
        Public ReadOnly Property Modules As String()
        Public Sub New(ParamArray modules() As String)
            Me.Modules = modules
        End Sub
        Public Sub New(inherit As Boolean, moduleName As String)
            Me.Modules = {moduleName}
        End Sub
    End Class

    Public Interface IPlugIn
        Sub XMLDocChanged(CurrXMLDoc As XMLDoc)
        Sub CollectedDataChanged(sender As Object)
        Property ContainerForm As Form
        Property ContainerFormMenu As MenuStrip
        Property DockingForm As WeifenLuo.WinFormsUI.Docking.IDockContent
        Sub GraphDocChanged(GraphDoc As TORTERIOGDocument)
        Sub InitializeContainerForm()
        Function InitializePlugIn(GraphDoc As TORTERIOGDocument, CurrXMLDoc As XMLDoc) As Boolean
        Event PlugInClosed As PlugInClosedHandler
        Event PlugInError As PlugInErrorHandler
        Property PlugInManager As PlugInManager
        Sub PublishInformation(Receiver As String, Sender As String, Key As String, Data As Object)
        Function QueryInformation(Key As String, Queried As String, sender As String) As Object
        Sub SelectedGraphElementsChanged(Elements As TORTERIOHashArrayList)
        Function ShutDownPlugIn() As Boolean
        Sub UpgradeElementProperties(BaseElement As TORTERIOGBase, Values As TORTERIOTypeDescriptor)
        Sub UpgradeTypeDescriptorBeforSelect(SelectedObject As TORTERIOTypeDescriptor)
    End Interface

    ''' <summary>UserControl base of a visual plug-in; the host sets PlugInManager and the container before showing it.</summary>
    Public Class AbstractPlugInUC
        Inherits UserControl
        Implements IPlugIn

        Public Property ContainerForm As Form Implements IPlugIn.ContainerForm
        Public Property ContainerFormMenu As MenuStrip Implements IPlugIn.ContainerFormMenu
        Public Property DockingForm As WeifenLuo.WinFormsUI.Docking.IDockContent Implements IPlugIn.DockingForm
        Public Property PlugInManager As PlugInManager Implements IPlugIn.PlugInManager
        Public Event PlugInClosed As PlugInClosedHandler Implements IPlugIn.PlugInClosed
        Public Event PlugInError As PlugInErrorHandler Implements IPlugIn.PlugInError

        Public Sub New()
            PlugInManager = PlugInManager.Instance
            ContainerForm = New Form()
            ContainerFormMenu = New MenuStrip()
        End Sub

        Public Overridable Sub XMLDocChanged(CurrXMLDoc As XMLDoc) Implements IPlugIn.XMLDocChanged
        End Sub
        Public Overridable Sub CollectedDataChanged(sender As Object) Implements IPlugIn.CollectedDataChanged
        End Sub
        Public Overridable Sub GraphDocChanged(GraphDoc As TORTERIOGDocument) Implements IPlugIn.GraphDocChanged
        End Sub
        Public Overridable Sub InitializeContainerForm() Implements IPlugIn.InitializeContainerForm
        End Sub
        Public Overridable Function InitializePlugIn(GraphDoc As TORTERIOGDocument, CurrXMLDoc As XMLDoc) As Boolean Implements IPlugIn.InitializePlugIn
            Return True
        End Function
        Public Overridable Sub PublishInformation(Receiver As String, Sender As String, Key As String, Data As Object) Implements IPlugIn.PublishInformation
        End Sub
        Public Overridable Function QueryInformation(Key As String, Queried As String, sender As String) As Object Implements IPlugIn.QueryInformation
            Return Nothing
        End Function
        Public Overridable Sub SelectedGraphElementsChanged(Elements As TORTERIOHashArrayList) Implements IPlugIn.SelectedGraphElementsChanged
        End Sub
        Public Overridable Function ShutDownPlugIn() As Boolean Implements IPlugIn.ShutDownPlugIn
            Return True
        End Function
        Public Overridable Sub UpgradeElementProperties(BaseElement As TORTERIOGBase, Values As TORTERIOTypeDescriptor) Implements IPlugIn.UpgradeElementProperties
        End Sub
        Public Overridable Sub UpgradeTypeDescriptorBeforSelect(SelectedObject As TORTERIOTypeDescriptor) Implements IPlugIn.UpgradeTypeDescriptorBeforSelect
        End Sub
    End Class

    ''' <summary>Switches between plug-ins on request of another plug-in (late-bound by the callers).</summary>
    Public Class PluginSwitcher
        Public Event SwitchRequested(pluginName As String)
        Public Sub JumpToObjektFromLiegenschaftsbearbeitung(liegId As String)
            SessionService.Set("Objektmanagement", "Objektmanagement_SelectSpecificLiegID", liegId)
            RaiseEvent SwitchRequested("Objektmanagement")
        End Sub
    End Class

    ''' <summary>The host's plug-in manager: paths, published data, drawing access, help and security.</summary>
    Public Class PlugInManager
        Public Shared Property Instance As PlugInManager
        Public Shared Property ReportsPath As String = ""
        Public Shared Property AppDataPath As String = ""
        Public Shared Property HelpPath As String = ""
        ''' <summary>Folder of the host's FMS tree: a folder "key_name" for each node (a property: "LIEGID_name").</summary>
        Public Shared Property FmsTreePath As String = ""
        Public Shared Property OnlineHelpURL As String = ""
        Public Shared ReadOnly Property PluginSwitch As New PluginSwitcher()
        ''' <summary>Last help topic asked for (the host shows it).</summary>
        Public Shared Property LastHelpTopic As String

        Public Property SecurityProvider As Secure.Interface.ISecurityProvider = New TORTERIO.BLL.LROOE.LROOESecurityProvider()
        Public ReadOnly Property ElementsDataProviders As New Dictionary(Of String, IElementsDataProvider)
        Public ReadOnly Property PlugIns As New List(Of IPlugIn)
        ''' <summary>Published information: receiver -> key -> data.</summary>
        Public ReadOnly Property Published As New Dictionary(Of String, Dictionary(Of String, Object))
        Public Property OpenedDrawing As String

        Public Sub New()
            Instance = Me
        End Sub

        Public Sub PublishInformation(receiver As String, sender As String, key As String, data As Object)
            If Not Published.ContainsKey(receiver) Then Published(receiver) = New Dictionary(Of String, Object)
            If key IsNot Nothing Then Published(receiver)(sender & "|" & key) = data
            For Each p In PlugIns.ToArray()
                p.PublishInformation(receiver, sender, key, data)
            Next
        End Sub

        Public Function QueryInformation(key As Object, queried As String, sender As String) As Object
            ' The FMS tree is the host's own plug-in: it answers with the folder of the key's node.
            If queried = "FMS Baum" Then
                If Not IO.Directory.Exists(FmsTreePath) Then Return Nothing
                Return IO.Directory.GetDirectories(FmsTreePath, CStr(key) & "_*").OrderBy(Function(d) d).FirstOrDefault()
            End If
            For Each p In PlugIns
                Dim r = p.QueryInformation(CStr(key), queried, sender)
                If r IsNot Nothing Then Return r
            Next
            Return Nothing
        End Function

        Public Shared Sub ShowHelp(parent As Control, topic As String)
            LastHelpTopic = topic
            Help.ShowHelp(parent, IO.Path.Combine(HelpPath, "hilfesystem.chm"), topic)
        End Sub

        Public Sub OpenDrawing(path As String)
            OpenedDrawing = path
            Dim doc = XMLDoc.CurrentXMLDoc
            If doc IsNot Nothing Then doc.FileName = path
        End Sub

        Public Sub ZoomOnElement(element As TORTERIOGBase, factor As Integer)
            If XMLDoc.CurrentXMLDoc IsNot Nothing AndAlso XMLDoc.CurrentXMLDoc.GraphDoc IsNot Nothing Then
                XMLDoc.CurrentXMLDoc.GraphDoc.ZoomTo(element, factor)
            End If
        End Sub
    End Class

    ''' <summary>Header of a plug-in window: title and the Reports, Help and reserve buttons.</summary>
    Public Class ucHeader
        Inherits UserControl
        Private ReadOnly lblTitle As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}
        Private ReadOnly cmdReports As New Button With {.Text = "Berichte", .Dock = DockStyle.Right, .Name = "cmdReports"}
        Private ReadOnly cmdHelp As New Button With {.Text = "?", .Dock = DockStyle.Right, .Width = 30, .Name = "cmdHelp"}
        Public ReadOnly Property CMDReserve As New Button With {.Dock = DockStyle.Right, .Name = "cmdReserve", .Visible = False}
        Public Event HelpClicked As EventHandler
        Public Event ReserveClicked As EventHandler
        Public Event ReportClicked As EventHandler

        Public Sub New()
            Height = 30
            Controls.Add(lblTitle)
            Controls.Add(CMDReserve)
            Controls.Add(cmdReports)
            Controls.Add(cmdHelp)
            AddHandler cmdHelp.Click, Sub(s, e) RaiseEvent HelpClicked(Me, e)
            AddHandler CMDReserve.Click, Sub(s, e) RaiseEvent ReserveClicked(Me, e)
            AddHandler cmdReports.Click, Sub(s, e) RaiseEvent ReportClicked(Me, e)
            ' The title fills the header: its right clicks and context menu are the header's.
            AddHandler lblTitle.MouseUp, Sub(s, e) OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnContextMenuStripChanged(e As EventArgs)
            MyBase.OnContextMenuStripChanged(e)
            lblTitle.ContextMenuStrip = ContextMenuStrip
        End Sub

        Public Property Title As String
            Get
                Return lblTitle.Text
            End Get
            Set(value As String)
                lblTitle.Text = value
            End Set
        End Property
        Public Property ShowReports As Boolean
            Get
                Return cmdReports.Visible
            End Get
            Set(value As Boolean)
                cmdReports.Visible = value
            End Set
        End Property
        Public Property ShowReserve As Boolean
            Get
                Return CMDReserve.Visible
            End Get
            Set(value As Boolean)
                CMDReserve.Visible = value
            End Set
        End Property
    End Class

End Namespace

Namespace WebPlugInLib

    ''' <summary>UserControl base of a plug-in whose dialogs the host's web client asks for.</summary>
    Public Class AbstractWebPlugInUC
        Inherits UserControl
        Protected m_ds As TORTERIO.XMLStructure.TORTERIODataSource
        Protected m_SecPolicy As TORTERIO.BLL.LROOE.LROOESecurityPolicy
        Public Property PlugInManager As TORTERIO.PlugInLib.PlugInManager = TORTERIO.PlugInLib.PlugInManager.Instance
        Public ReadOnly Property ModuleName As String

        Public Sub New()
            Me.New("")
        End Sub

        Public Sub New(moduleName As String)
            Me.ModuleName = moduleName
            If TORTERIO.XMLStructure.XMLProject.ActiveProject IsNot Nothing Then m_ds = TORTERIO.XMLStructure.XMLProject.ActiveProject.DefaultDataSource
        End Sub

        Public Overridable Sub OnShowModuleDialog(sender As Object, e As RkvDesktopBridge.ModuleDialogEventArgs)
        End Sub
        Public Overridable Sub Reports_Click(sender As Object, e As RkvDesktopBridge.ShowReportEventArgs)
        End Sub
    End Class

End Namespace

Namespace WebPlugInLib.RkvDesktopBridge

    Public Class ModuleDialogEventArgs
        Inherits EventArgs
        Public Property DialogName As String
        Public Property Data As New Dictionary(Of String, Object)
        Public Property ShouldReload As Boolean
        Public Sub New(dialogName As String)
            Me.DialogName = dialogName
        End Sub
    End Class

    Public Class ShowReportEventArgs
        Inherits EventArgs
        Public Property SelectedIDs As New List(Of String)
    End Class

End Namespace
