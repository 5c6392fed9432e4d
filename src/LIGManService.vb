Imports ISH.XMLStructure.Base
Imports ISH.XMLStructure
Imports ISH.PlugInLib
Imports ISH.XMLStructure.XMLDocument
Imports ISH.XMLStructure.XMLProject
Imports GarlaRen.Liegenschaftsmanagement
Imports ISH.ISH2DEngine.ISHDocuments
Imports ISH.ISH2DEngine.ISHGraphObjects
Imports ISH.ISH2DEngine.Common

<PlugInInfo("Liegenschaftsmanagement_Service", False, "Liegenschaftsmanagement_Service", True, "xxxxxxx"), _
  SecurityInfo({"Liegenschaftsmanagement"})> _
Public Class LIGManService
    Implements ISH.PlugInLib.IPlugIn


    Private m_DataProvider As LIGDataProvider

    ' current project's datasource
    Private m_DataSource As ISHDataSource

    ' default constructor
    Public Sub New()
        ' The provider is registered only if a project with a default data source is active when
        ' the host creates this instance. Otherwise m_DataProvider stays Nothing, and
        ' XMLDocChanged does nothing for the life of the instance.
        If Not ISH.XMLStructure.XMLProject.ActiveProject Is Nothing Then
            ' register project's datasource
            m_DataSource = ISH.XMLStructure.XMLProject.ActiveProject.DefaultDataSource
            If Not m_DataSource Is Nothing Then
                RegisterProvider()
            End If
        End If
    End Sub

    ' registers the element provider for this plug-in in the singleton instance of
    ' the plug-in manager
    Private Sub RegisterProvider()
        ' The provider is bound to the data source captured in the constructor, so a project
        ' opened later is not picked up by this instance.
        m_DataProvider = New LIGDataProvider(m_DataSource)
        With ISH.PlugInLib.PlugInManager.Instance
            ' An existing entry with the same name is overwritten instead of added again, so a
            ' second instance does not fail on a duplicate key. The most recently registered
            ' provider wins.
            If .ElementsDataProviders.ContainsKey(m_DataProvider.Name) Then
                .ElementsDataProviders(m_DataProvider.Name) = m_DataProvider
            Else
                .ElementsDataProviders.Add(m_DataProvider.Name, m_DataProvider)
            End If
        End With
    End Sub

    ' refreshes the lists of available elements
    Public Sub XMLDocChanged(ByVal CurrXMLDoc As ISH.XMLStructure.XMLDocument.XMLDoc) Implements ISH.PlugInLib.IPlugIn.XMLDocChanged
        ' Errors are only logged, so a failed publish does not interrupt the host while it
        ' switches documents.
        Try
            If Not m_DataProvider Is Nothing Then
                m_DataProvider.PublishAll(CurrXMLDoc)
            End If
        Catch ex As Exception
            ISH.LogHandler.LogError(GetType(LIGManService), "Error in XMLDocChanged.", ex)
        End Try
    End Sub

    Public Sub CollectedDataChanged(ByVal sender As Object) Implements ISH.PlugInLib.IPlugIn.CollectedDataChanged

    End Sub

    Public Property ContainerForm() As System.Windows.Forms.Form Implements ISH.PlugInLib.IPlugIn.ContainerForm

    Public Property ContainerFormMenu() As System.Windows.Forms.MenuStrip Implements ISH.PlugInLib.IPlugIn.ContainerFormMenu

    Public Property DockingForm() As WeifenLuo.WinFormsUI.Docking.IDockContent Implements ISH.PlugInLib.IPlugIn.DockingForm

    Public Sub GraphDocChanged(ByVal GraphDoc As ISH.ISH2DEngine.ISHDocuments.ISHGDocument) Implements ISH.PlugInLib.IPlugIn.GraphDocChanged

    End Sub

    Public Sub InitializeContainerForm() Implements ISH.PlugInLib.IPlugIn.InitializeContainerForm

    End Sub

    Public Function InitializePlugIn(ByVal GraphDoc As ISH.ISH2DEngine.ISHDocuments.ISHGDocument, ByVal CurrXMLDoc As ISH.XMLStructure.XMLDocument.XMLDoc) As Boolean Implements ISH.PlugInLib.IPlugIn.InitializePlugIn

    End Function

    Public Event PlugInClosed As ISH.PlugInLib.PlugInClosedHandler Implements ISH.PlugInLib.IPlugIn.PlugInClosed

    Public Event PlugInError As ISH.PlugInLib.PlugInErrorHandler Implements ISH.PlugInLib.IPlugIn.PlugInError

    Public Property PlugInManager() As ISH.PlugInLib.PlugInManager Implements ISH.PlugInLib.IPlugIn.PlugInManager

    Public Sub PublishInformation(ByVal Receiver As String, ByVal Sender As String, ByVal Key As String, ByVal Data As Object) Implements ISH.PlugInLib.IPlugIn.PublishInformation

    End Sub

    Public Function QueryInformation(ByVal Key As String, ByVal Queried As String, ByVal sender As String) As Object Implements ISH.PlugInLib.IPlugIn.QueryInformation

    End Function

    Public Sub SelectedGraphElementsChanged(ByVal Elements As ISH.ISHCollections.ISHHashArrayList) Implements ISH.PlugInLib.IPlugIn.SelectedGraphElementsChanged

    End Sub

    Public Function ShutDownPlugIn() As Boolean Implements ISH.PlugInLib.IPlugIn.ShutDownPlugIn
        ' This always agrees to shut down. The provider stays registered with the plug-in manager
        ' afterwards.
        Return True
    End Function

    Public Sub UpgradeElementProperties(ByVal BaseElement As ISH.ISH2DEngine.ISHGraphObjects.ISHGBase, ByVal Values As ISH.XMLStructure.ISHTypeDescriptor) Implements ISH.PlugInLib.IPlugIn.UpgradeElementProperties

    End Sub

    Public Sub UpgradeTypeDescriptorBeforSelect(ByVal SelectedObject As ISH.XMLStructure.ISHTypeDescriptor) Implements ISH.PlugInLib.IPlugIn.UpgradeTypeDescriptorBeforSelect

    End Sub

End Class
