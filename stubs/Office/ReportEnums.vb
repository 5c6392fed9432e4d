' Stand-in for the vendor's report window options (report window style and output mode) handed to
' the report window. The plug-ins name them unqualified, and the only vendor namespace all those
' files import is TORTERIO.BLL.LROOE, so they live there.
Namespace TORTERIO.BLL.LROOE

    Public Enum ReportWindowStyle
        Browser
        Modal
        SingleWindow
    End Enum

    Public Enum EnumReportAusgabe
        PRINTANDEXPORT
        REPVIEW
        Anzeige
    End Enum

End Namespace
