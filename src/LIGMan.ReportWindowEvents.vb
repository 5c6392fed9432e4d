' Partial class code for LIGMan that reacts to UI events, minimizing or restoring every form held
' in m_ReportWindows and showing date controls on a ucReports control only when one particular
' report is selected.
Imports TORTERIOClaims.TORTERIO.Common
Imports TORTERIO.Localization.My.Resources
Imports TORTERIODMSInterface.TORTERIO.DMS
Imports TORTERIO.PlugInLib
Imports TORTERIO.XMLStructure.Reporting
Imports TORTERIO.BLL.OOEGKK
Imports TORTERIO.BLL.SVSBeratung
Imports TORTERIO.BLL.LROOE
Imports TORTERIO.BLL.Reporting
Imports TORTERIO.CommonControls
Imports TORTERIO.XMLStructure
Imports Secure.Common
Imports TORTERIO.BLL.RKVMappings
Imports TORTERIORKV.TORTERIO.RKV
Imports LIGBLLNS = TORTERIO.BLL.LIG
Imports LIGMODELNS = TORTERIO.Model.LIG

Partial Public Class LIGMan
    Inherits AbstractPlugInUC

    ''' <summary>
    ''' Event-Handler für das Minimieren der Report-Fenster
    ''' </summary>
    Private Sub MinimizeWindows(sender As Object, e As EventArgs)
        ' Only forms stored as values in m_ReportWindows are changed; other open windows keep
        ' their state.
        For Each r As Form In m_ReportWindows.Values()
            r.WindowState = FormWindowState.Minimized
        Next
    End Sub
    ''' <summary>
    ''' Event-Handler für das Wiederherstellen der Report-Fenster
    ''' </summary>
    Private Sub RestoreWindows(sender As Object, e As EventArgs)
        For Each r As Form In m_ReportWindows.Values()
            r.WindowState = FormWindowState.Normal
        Next
    End Sub

    Private Sub ReportNameChangedEvent(ByVal sender As Object, ByVal e As EventArgs)
        ' DirectCast throws if the event is wired to anything other than a ucReports.
        Dim ctl As ucReports = DirectCast(sender, ucReports)
        ' Lower-casing the selected name makes the match case-insensitive against the lowercase
        ' literal.
        If ctl.SelectedReport.ToString().ToLower() = "cad_planänderungen" Then
            ' The range spans the last 24 hours, e.g. selected at 10:00 it runs from yesterday
            ' 10:00 to now.
            ctl.ShowDateControls(Now.AddDays(-1), Now)
        Else
            ctl.HideDateControls()
        End If
    End Sub

End Class
