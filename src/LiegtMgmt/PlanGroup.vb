' Holds a plan group's name, folder name and file extensions as plain string settings. They are
' serialized as XML attributes and shown in a property grid under one settings category.
' XmlSerializer needs the public parameterless constructor to rebuild instances.
Namespace LiegtMgmt

<System.xml.Serialization.XmlRoot(), _
System.Xml.Serialization.XmlInclude(GetType(PlanGroup))> _
Public Class PlanGroup

    Private m_Ext As String
    Private m_DirName As String
    Private m_GrpName As String

    Public Sub New()
    End Sub

    <System.ComponentModel.DisplayName("Gruppenname") _
    , System.ComponentModel.Category("Einstellungen") _
    , System.Xml.Serialization.XmlAttribute()> _
    Public Property GrpName() As String
        Get
            GrpName = m_GrpName
        End Get
        Set(ByVal value As String)
            m_GrpName = value
        End Set
    End Property

    <System.ComponentModel.DisplayName("Ordnername") _
    , System.ComponentModel.Category("Einstellungen") _
    , System.Xml.Serialization.XmlAttribute()> _
    Public Property DirName() As String

        Get
            DirName = m_DirName
        End Get
        Set(ByVal value As String)
            m_DirName = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as one unsplit string, and no format for listing several extensions is enforced here.
    ''' </summary>
    <System.ComponentModel.DisplayName("Dateierweiterungen") _
    , System.ComponentModel.Category("Einstellungen") _
    , System.Xml.Serialization.XmlAttribute()> _
    Public Property Ext() As String

        Get
            Ext = m_Ext
        End Get
        Set(ByVal value As String)
            m_Ext = value
        End Set
    End Property

    ''' <summary>
    ''' Joins the three labelled values with spaces. An unset field adds nothing, because VB string
    ''' concatenation treats Nothing as an empty string.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return "Ext: " + m_Ext + " " + _
               "DirName: " + m_DirName + " " + _
               "GrpName: " + m_GrpName
    End Function

End Class

End Namespace
