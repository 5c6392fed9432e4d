' Connects a LIGDataProvider to the host's plug-in system. When an active project with a default
' data source exists at construction, a provider is built over that data source and registered in
' the shared PlugInManager's ElementsDataProviders under the provider's name. After that, each
' XMLDocChanged call passes the current document to the provider's PublishAll, and any failure is
' logged instead of being raised. ShutDownPlugIn always reports success.
Imports TORTERIO.XMLStructure.Base
Imports TORTERIO.XMLStructure
Imports TORTERIO.PlugInLib
Imports TORTERIO.XMLStructure.XMLDocument
Imports TORTERIO.XMLStructure.XMLProject
Imports GarlaRen.Liegenschaftsmanagement
Imports TORTERIO.TORTERIO2DEngine.TORTERIODocuments
Imports TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects
Imports TORTERIO.TORTERIO2DEngine.Common

<PlugInInfo("Liegenschaftsmanagement_Service", False, "Liegenschaftsmanagement_Service", True, "xxxxxxx"), _
  SecurityInfo({"Liegenschaftsmanagement"})> _
Public Class LIGManService
    Implements TORTERIO.PlugInLib.IPlugIn


    ''' <summary>
    ''' This stays Nothing when no active project or no default data source existed at construction,
    ''' and XMLDocChanged then skips publishing.
    ''' </summary>
    Private m_DataProvider As LIGDataProvider

    ' current project's datasource
    Private m_DataSource As TORTERIODataSource

    ' default constructor
    Public Sub New()
        ' The project and its data source are read only here, so a project opened after this
        ' instance is constructed is not picked up by it.
        If Not TORTERIO.XMLStructure.XMLProject.ActiveProject Is Nothing Then
            ' register project's datasource
            m_DataSource = TORTERIO.XMLStructure.XMLProject.ActiveProject.DefaultDataSource
            If Not m_DataSource Is Nothing Then
                RegisterProvider()
            End If
        End If
    End Sub

    ' registers the element provider for this plug-in in the singleton instance of
    ' the plug-in manager
    Private Sub RegisterProvider()
        ' A new provider is created on each call, wrapping the data source that the constructor
        ' already checked is not Nothing.
        m_DataProvider = New LIGDataProvider(m_DataSource)
        With TORTERIO.PlugInLib.PlugInManager.Instance
            ' The provider name is the key, so a second registration under the same name
            ' overwrites the entry instead of adding a second one. The manager therefore holds the
            ' provider of the most recently constructed instance.
            If .ElementsDataProviders.ContainsKey(m_DataProvider.Name) Then
                .ElementsDataProviders(m_DataProvider.Name) = m_DataProvider
            Else
                .ElementsDataProviders.Add(m_DataProvider.Name, m_DataProvider)
            End If
        End With
    End Sub

    ' refreshes the lists of available elements
    Public Sub XMLDocChanged(ByVal CurrXMLDoc As TORTERIO.XMLStructure.XMLDocument.XMLDoc) Implements TORTERIO.PlugInLib.IPlugIn.XMLDocChanged
        ' Every exception from PublishAll is logged under this type and swallowed, so it never
        ' reaches the host that raised the document change.
        Try
            If Not m_DataProvider Is Nothing Then
                m_DataProvider.PublishAll(CurrXMLDoc)
            End If
        Catch ex As Exception
            TORTERIO.LogHandler.LogError(GetType(LIGManService), "Error in XMLDocChanged.", ex)
        End Try
    End Sub

    Public Sub CollectedDataChanged(ByVal sender As Object) Implements TORTERIO.PlugInLib.IPlugIn.CollectedDataChanged

    End Sub

    ''' <summary>
    ''' Auto-implemented. The shown code stores what the host assigns and never reads it.
    ''' </summary>
    Public Property ContainerForm() As System.Windows.Forms.Form Implements TORTERIO.PlugInLib.IPlugIn.ContainerForm

    Public Property ContainerFormMenu() As System.Windows.Forms.MenuStrip Implements TORTERIO.PlugInLib.IPlugIn.ContainerFormMenu

    Public Property DockingForm() As WeifenLuo.WinFormsUI.Docking.IDockContent Implements TORTERIO.PlugInLib.IPlugIn.DockingForm

    Public Sub GraphDocChanged(ByVal GraphDoc As TORTERIO.TORTERIO2DEngine.TORTERIODocuments.TORTERIOGDocument) Implements TORTERIO.PlugInLib.IPlugIn.GraphDocChanged

    End Sub

    Public Sub InitializeContainerForm() Implements TORTERIO.PlugInLib.IPlugIn.InitializeContainerForm

    End Sub

    Public Function InitializePlugIn(ByVal GraphDoc As TORTERIO.TORTERIO2DEngine.TORTERIODocuments.TORTERIOGDocument, ByVal CurrXMLDoc As TORTERIO.XMLStructure.XMLDocument.XMLDoc) As Boolean Implements TORTERIO.PlugInLib.IPlugIn.InitializePlugIn

    End Function

    Public Event PlugInClosed As TORTERIO.PlugInLib.PlugInClosedHandler Implements TORTERIO.PlugInLib.IPlugIn.PlugInClosed

    Public Event PlugInError As TORTERIO.PlugInLib.PlugInErrorHandler Implements TORTERIO.PlugInLib.IPlugIn.PlugInError

    Public Property PlugInManager() As TORTERIO.PlugInLib.PlugInManager Implements TORTERIO.PlugInLib.IPlugIn.PlugInManager

    Public Sub PublishInformation(ByVal Receiver As String, ByVal Sender As String, ByVal Key As String, ByVal Data As Object) Implements TORTERIO.PlugInLib.IPlugIn.PublishInformation

    End Sub

    Public Function QueryInformation(ByVal Key As String, ByVal Queried As String, ByVal sender As String) As Object Implements TORTERIO.PlugInLib.IPlugIn.QueryInformation

    End Function

    Public Sub SelectedGraphElementsChanged(ByVal Elements As TORTERIO.TORTERIOCollections.TORTERIOHashArrayList) Implements TORTERIO.PlugInLib.IPlugIn.SelectedGraphElementsChanged

    End Sub

    ''' <summary>
    ''' The registered provider is not removed here, so it stays in the manager's dictionary after
    ''' shutdown.
    ''' </summary>
    Public Function ShutDownPlugIn() As Boolean Implements TORTERIO.PlugInLib.IPlugIn.ShutDownPlugIn
        Return True
    End Function

    Public Sub UpgradeElementProperties(ByVal BaseElement As TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects.TORTERIOGBase, ByVal Values As TORTERIO.XMLStructure.TORTERIOTypeDescriptor) Implements TORTERIO.PlugInLib.IPlugIn.UpgradeElementProperties

    End Sub

    Public Sub UpgradeTypeDescriptorBeforSelect(ByVal SelectedObject As TORTERIO.XMLStructure.TORTERIOTypeDescriptor) Implements TORTERIO.PlugInLib.IPlugIn.UpgradeTypeDescriptorBeforSelect

    End Sub

End Class
