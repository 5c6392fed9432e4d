' Settings record for a plan group: its name, folder and file extensions, each shown in a property
' grid under Einstellungen and serialized as an XML attribute.
Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace ObjektMgmt
<XmlRoot(), XmlInclude(GetType(PlanGroup))>
Public Class PlanGroup
    <DisplayNameAttribute("Gruppenname"), CategoryAttribute("Einstellungen")>
    <XmlAttribute()>
    Public Property GrpName As String

    <DisplayNameAttribute("Ordnername"), CategoryAttribute("Einstellungen")>
    <XmlAttribute()>
    Public Property DirName As String

    <DisplayNameAttribute("Dateierweiterungen"), CategoryAttribute("Einstellungen")>
    <XmlAttribute()>
    Public Property Ext As String

End Class
End Namespace
