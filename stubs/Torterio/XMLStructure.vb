' Stand-in for the vendor host's project/document model (TORTERIO.XMLStructure) and its 2D drawing engine
' (TORTERIO.TORTERIO2DEngine): the active project with its data sources, the current document and the
' graph elements of its drawing with their selection. The renderer itself is not rebuilt.
Imports TORTERIO.TORTERIO2DEngine.TORTERIODocuments
Imports TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects
Imports TORTERIO.TORTERIOCollections
Imports TORTERIO.XMLStructure

Namespace TORTERIO.XMLStructure

    Public Class ActiveProjectChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Project As XMLProject
        Public Sub New(project As XMLProject)
            Me.Project = project
        End Sub
    End Class

    ''' <summary>A project of the host with its named data sources.</summary>
    Public Class XMLProject
        Private Shared s_active As XMLProject
        Public Shared Event ActiveProjectChanged(sender As Object, e As ActiveProjectChangedEventArgs)

        Public Shared Property ActiveProject As XMLProject
            Get
                Return s_active
            End Get
            Set(value As XMLProject)
                s_active = value
                RaiseEvent ActiveProjectChanged(Nothing, New ActiveProjectChangedEventArgs(value))
            End Set
        End Property

        Public ReadOnly Property DataSources As New Dictionary(Of String, TORTERIODataSource)(StringComparer.OrdinalIgnoreCase)
        Public Property DefaultDataSource As TORTERIODataSource

        Public Function GetDataSource(name As String) As TORTERIODataSource
            Dim ds As TORTERIODataSource = Nothing
            DataSources.TryGetValue(name, ds)
            Return ds
        End Function
    End Class

    Public Interface IElementsDataProvider
        ReadOnly Property Name As String
        ReadOnly Property ProvidedName As String
        ReadOnly Property ProvidedName2 As String
        ReadOnly Property ProvidedName3 As String
        Function PublishAll(Doc As XMLDocument.XMLDoc) As Integer
        Function PublishData(Doc As XMLDocument.XMLDoc) As Integer
        Function PublishData(data As IList) As Integer
        Function QueryData(Doc As XMLDocument.XMLDoc) As Object
        ReadOnly Property SupportsPublishDataByData As Boolean
        ReadOnly Property SupportsPublishDataByDoc As Boolean
        ReadOnly Property SupportsPulishAll As Boolean
        ReadOnly Property SupportsQuery As Boolean
    End Interface

    ''' <summary>Property set of a selected element, as the host's property grid shows it.</summary>
    Public Class TORTERIOTypeDescriptor
        Public ReadOnly Property Values As New Dictionary(Of String, Object)
    End Class

    ''' <summary>Theme data attached to a graph element (theme name and its field values).</summary>
    Public Class TORTERIOGraphNode
        Public Property Theme As String
        Public ReadOnly Property ThemeFieldValColl As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    End Class

End Namespace

Namespace TORTERIO.XMLStructure.XMLDocument

    ''' <summary>The document open in the host, with its drawing.</summary>
    Public Class XMLDoc
        Public Shared Property CurrentXMLDoc As XMLDoc
        Public Property FileName As String
        Public Property GraphDoc As New TORTERIOGDocument()
    End Class

End Namespace

Namespace TORTERIO.TORTERIOCollections

    Public Class TORTERIOHashArrayList
        Inherits ArrayList
    End Class

End Namespace

Namespace TORTERIO.TORTERIOGeometrics

    Public Class TORTERIOPoint
        Public Property X As Double
        Public Property Y As Double
        Public Sub New(x As Object, y As Object)
            Me.X = CDbl(x) : Me.Y = CDbl(y)
        End Sub
    End Class

End Namespace

Namespace TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects

    ''' <summary>An element of the drawing.</summary>
    Public Class TORTERIOGBase
        Public Property RKVId As String = ""
        Public Property GewerkID As Integer
        Public Property Name As String = ""
        Public Property Document As TORTERIOGDocument
        Public Property Node As TORTERIOGraphNode

        Public Function AttachedObjects() As TORTERIOGraphNode
            Return Node
        End Function

        Public Sub SelectMe(addToSelection As Boolean)
            If Document IsNot Nothing Then Document.Select(Me, addToSelection)
        End Sub
    End Class

End Namespace

Namespace TORTERIO.TORTERIO2DEngine.TORTERIODocuments

    ''' <summary>The drawing of a document: its elements, the selection and the zoomed element.</summary>
    Public Class TORTERIOGDocument
        Public ReadOnly Property GraphObjects As New ArrayList()
        Public ReadOnly Property SelectedObjects As New TORTERIOHashArrayList()
        Public Property ZoomedElement As TORTERIOGBase
        Public Property ZoomFactor As Integer
        Public Event SelectionChanged(sender As Object, e As EventArgs)

        Public Function Add(element As TORTERIOGBase) As TORTERIOGBase
            element.Document = Me
            GraphObjects.Add(element)
            Return element
        End Function

        Public Sub [Select](element As TORTERIOGBase, addToSelection As Boolean)
            If Not addToSelection Then SelectedObjects.Clear()
            If Not SelectedObjects.Contains(element) Then SelectedObjects.Add(element)
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub ZoomTo(element As TORTERIOGBase, factor As Integer)
            ZoomedElement = element
            ZoomFactor = factor
        End Sub
    End Class

End Namespace
