Imports System.IO
Imports System.Data.Common
Imports TORTERIO.XMLStructure

''' <summary>
''' The host as the start sets it up (stubs/Host's HostSession) on a fresh test database, once per test run.
''' Error dialogs of the host are only logged while tests run.
''' </summary>
Public NotInheritable Class TestHost
    Private Shared ReadOnly s_lock As New Object
    Private Shared s_session As Host.HostSession

    Public Shared ReadOnly Property Session As Host.HostSession
        Get
            SyncLock s_lock
                If s_session Is Nothing Then
                    ' The users' culture (de-AT), as the start sets it: on this thread, which runs the tests and their
                    ' forms, and on any other thread xunit may run a test on.
                    Globalization.CultureInfo.DefaultThreadCurrentCulture = New Globalization.CultureInfo("de-AT")
                    Globalization.CultureInfo.DefaultThreadCurrentUICulture = Globalization.CultureInfo.DefaultThreadCurrentCulture
                    Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.DefaultThreadCurrentCulture
                    Threading.Thread.CurrentThread.CurrentUICulture = Globalization.CultureInfo.DefaultThreadCurrentCulture
                    TORTERIO.LogHandler.ShowMessages = False
                    ' Mono's file dialogs open on the desktop folder and stop with a message while it is missing.
                    Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
                    TORTERIO.PropertyService.FilePath = Path.Combine(Path.GetTempPath(), "garlaren-test-properties.xml")
                    File.Delete(TORTERIO.PropertyService.FilePath)
                    Dim cs = SqlServerStandIn.DatabaseSetup.ConnectionStringFor(If(Environment.GetEnvironmentVariable("GARLAREN_TEST_DB"), "garlaren_test"))
                    SqlServerStandIn.DatabaseSetup.CreateDatabase(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database"), cs)
                    s_session = New Host.HostSession(cs)
                End If
                Return s_session
            End SyncLock
        End Get
    End Property

    Public Shared ReadOnly Property Db As TORTERIODataSource
        Get
            Return Session.DataSource
        End Get
    End Property

    ''' <summary>Runs a statement with @p0, @p1 … bound to the values.</summary>
    Public Shared Sub Exec(sql As String, ParamArray values() As Object)
        Db.ExcecuteNonQuery(sql, values.Select(Function(v, i) Db.GetNewParameter("@p" & i, v)).ToArray())
    End Sub

    ''' <summary>The first value of a query with @p0, @p1 … bound to the values.</summary>
    Public Shared Function Scalar(sql As String, ParamArray values() As Object) As Object
        Return Db.GetValue(sql, values.Select(Function(v, i) Db.GetNewParameter("@p" & i, v)).ToArray())
    End Function

    ''' <summary>Creates a plug-in as the host does, in a shown window of its own (so its Load runs).</summary>
    Public Shared Function ShowPlugIn(Of T As Control)(window As Form) As T
        Dim plugIn = DirectCast(Session.CreatePlugIn(GetType(T), window, New MenuStrip()), T)
        plugIn.Dock = DockStyle.Fill
        window.Size = New Drawing.Size(1200, 800)
        window.Controls.Add(plugIn)
        window.Show()
        Application.DoEvents()
        Return plugIn
    End Function

    Public Shared Function Query(sql As String, ParamArray values() As Object) As DataTable
        Return Db.RunQuery(sql, values.Select(Function(v, i) Db.GetNewParameter("@p" & i, v)).ToArray())
    End Function
End Class
