' Stand-in for the vendor host's services: logging, the property and session services, localization,
' help, theming, the security provider, input parsers and small utility types.
Imports System.IO
Imports System.Xml.Linq

Namespace TORTERIO

    ''' <summary>Logs errors; ShowError also tells the user in a message box.</summary>
    Public Class LogHandler
        ''' <summary>When False, ShowError only logs (no message box).</summary>
        Public Shared Property ShowMessages As Boolean = True
        Public Shared ReadOnly Property Entries As New List(Of String)

        Public Shared Sub LogError(source As Type, message As String, ex As Exception)
            Log("ERROR", source, message & If(ex Is Nothing, "", ": " & ex.ToString()))
        End Sub

        Public Shared Sub LogDebug(source As Type, message As String)
            Log("DEBUG", source, message)
        End Sub

        Public Shared Sub ShowError(source As Type, message As String, ex As Exception)
            LogError(source, message, ex)
            If ShowMessages Then MessageBox.Show(message & If(ex Is Nothing, "", vbCrLf & ex.Message), "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        Private Shared Sub Log(level As String, source As Type, text As String)
            Dim line = String.Format("{0:s} {1} {2}: {3}", Date.Now, level, If(source Is Nothing, "", source.Name), text)
            SyncLock Entries
                Entries.Add(line)
            End SyncLock
            Trace.WriteLine(line)
        End Sub
    End Class

    ''' <summary>Host settings, kept in an XML file of this machine's user.</summary>
    Public Class PropertyService
        Private Shared s_values As Dictionary(Of String, String)
        Public Shared Property FilePath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "GarlaRen", "properties.xml")

        Private Shared ReadOnly Property Values As Dictionary(Of String, String)
            Get
                If s_values Is Nothing Then
                    s_values = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                    If File.Exists(FilePath) Then
                        For Each el In XElement.Load(FilePath).Elements("property")
                            s_values(el.@key) = el.Value
                        Next
                    End If
                End If
                Return s_values
            End Get
        End Property

        ''' <summary>Forgets the values read so far (the file is read again on the next access).</summary>
        Public Shared Sub Reload()
            s_values = Nothing
        End Sub

        Public Shared Function [Get](key As String) As String
            Return [Get](key, String.Empty)
        End Function

        Public Shared Function [Get](key As String, defaultValue As String) As String
            Dim v As String = Nothing
            Return If(Values.TryGetValue(key, v), v, defaultValue)
        End Function

        Public Shared Function [Get](Of T)(key As String, defaultValue As T) As T
            Dim v As String = Nothing
            If Not Values.TryGetValue(key, v) Then Return defaultValue
            Return CType(Convert.ChangeType(v, GetType(T), Globalization.CultureInfo.InvariantCulture), T)
        End Function

        Public Shared Sub [Set](Of T)(key As String, value As T)
            Values(key) = Convert.ToString(value, Globalization.CultureInfo.InvariantCulture)
        End Sub

        Public Shared Sub Save()
            Directory.CreateDirectory(Path.GetDirectoryName(FilePath))
            Dim root As New XElement("properties", From kv In Values Select New XElement("property", New XAttribute("key", kv.Key), kv.Value))
            root.Save(FilePath)
        End Sub
    End Class

    Public Class SessionValueChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property [Module] As String
        Public ReadOnly Property Key As String
        Public ReadOnly Property NewValue As Object
        Public Sub New([module] As String, key As String, newValue As Object)
            Me.Module = [module] : Me.Key = key : Me.NewValue = newValue
        End Sub
    End Class

    ''' <summary>Values shared between plug-ins for the running session.</summary>
    Public Class SessionService
        Private Shared ReadOnly s_values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Public Shared Event SessionValueChanged(sender As Object, e As SessionValueChangedEventArgs)

        Public Shared Sub [Set]([module] As String, key As String, value As Object)
            s_values([module] & "|" & key) = value
            RaiseEvent SessionValueChanged(Nothing, New SessionValueChangedEventArgs([module], key, value))
        End Sub

        Public Shared Function [Get]([module] As String, key As String) As Object
            Dim v As Object = Nothing
            s_values.TryGetValue([module] & "|" & key, v)
            Return v
        End Function
    End Class

    ''' <summary>A value published for an element (name, value, caption, category, description, type name).</summary>
    Public Class PropertyValue
        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As Object
        Public ReadOnly Property Caption As String
        Public ReadOnly Property Category As String
        Public ReadOnly Property Description As String
        Public ReadOnly Property TypeName As String
        Public Sub New(name As String, value As Object, caption As String, category As String, description As String, typeName As String)
            Me.Name = name : Me.Value = value : Me.Caption = caption : Me.Category = category : Me.Description = description : Me.TypeName = typeName
        End Sub
    End Class

End Namespace

Namespace TORTERIO.Utilites
    Public Class Info
        Public Shared ReadOnly Property TempFolder As String
            Get
                Return Path.GetTempPath()
            End Get
        End Property
    End Class
End Namespace

Namespace TORTERIO.Localization
    ''' <summary>Localized texts and display settings of the host; a key without a value returns Nothing.</summary>
    Public Class ResourceManager
        Public ReadOnly Property Texts As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Function GetResource(key As String) As String
            Dim v As String = Nothing
            Return If(Texts.TryGetValue(key, v), v, Nothing)
        End Function

        ''' <summary>Collects the controls of each row of a layout table, keyed by row (so rows can be hidden together).</summary>
        Public Sub GroupControlsByTableRows(table As TableLayoutPanel, labels As TableLayoutPanel, rows As Dictionary(Of Integer, List(Of Control)))
            For Each t In {table, labels}
                If t Is Nothing Then Continue For
                For Each c As Control In t.Controls
                    Dim r = t.GetRow(c)
                    If r < 0 Then Continue For ' not in a row (e.g. Mono's error-icon windows)
                    If Not rows.ContainsKey(r) Then rows(r) = New List(Of Control)
                    If Not rows(r).Contains(c) Then rows(r).Add(c)
                Next
            Next
        End Sub
    End Class
End Namespace

Namespace TORTERIO.BLL.Localization
    Public Class TORTERIOResourceManager
        Public Shared ReadOnly Property SR As New TORTERIO.Localization.ResourceManager()
    End Class
End Namespace

Namespace TORTERIO.BLL

    ''' <summary>The host's help provider; its help namespace is the host's help file.</summary>
    Public Class TORTERIOHelpProvider
        Inherits HelpProvider
        Public Sub InitializeHelpNamespaceFromType(t As Type)
            HelpNamespace = Path.Combine(TORTERIO.PlugInLib.PlugInManager.HelpPath, "hilfesystem.chm")
        End Sub
    End Class

End Namespace

Namespace TORTERIO.TORTERIO_Theming

    Public Class Theme
        Public Property InfoColor As Color = Color.LightYellow
        Public Property AccentColor As Color = Color.SteelBlue
        Public Property TextColor As Color = Color.Black
    End Class

    Public Class Theming
        Public Shared Property CurrentTheme As Theme = New Themes.DefaultTheme()
    End Class

End Namespace

Namespace TORTERIO.TORTERIO_Theming.Themes
    Public Class DefaultTheme
        Inherits Theme
    End Class
End Namespace

Namespace Secure.Interface

    Public Interface ISecurityProvider
        ReadOnly Property CurrentUser As TORTERIO.BLL.LROOE.SecUser
        Function GetInheritedSecPolicy(moduleName As String) As TORTERIO.BLL.LROOE.LROOESecurityPolicy
        Function GetInheritedSecPolicyProjectDependend(moduleName As String, projectKey As String) As TORTERIO.BLL.LROOE.LROOESecurityPolicy
    End Interface

End Namespace

Namespace TORTERIO.BLL.LROOE

    Public Class SecUser
        Public Property ID As Integer
        Public Property Name As String
        Public Property PNR As String
    End Class

    Public Class LROOESecurityPolicy
        Public Property AllowRead As Boolean
        Public Property AllowWrite As Boolean
        Public Property GroupLevel As Integer
        Public Sub New(allowRead As Boolean, allowWrite As Boolean, groupLevel As Integer)
            Me.AllowRead = allowRead : Me.AllowWrite = allowWrite : Me.GroupLevel = groupLevel
        End Sub
    End Class

    ''' <summary>
    ''' The sign-in/rights service of the host: the signed-in user and the policy for each module
    ''' (and project). A module without a policy of its own gets DefaultPolicy.
    ''' </summary>
    Public Class LROOESecurityProvider
        Implements Secure.Interface.ISecurityProvider

        Public Shared Property User As New SecUser With {.ID = 1, .Name = Environment.UserName, .PNR = "1"}
        Public Shared Property DefaultPolicy As New LROOESecurityPolicy(True, True, 100)
        Public Shared ReadOnly Property Policies As New Dictionary(Of String, LROOESecurityPolicy)(StringComparer.OrdinalIgnoreCase)

        Public Shared ReadOnly Property CurrentUser As SecUser
            Get
                Return User
            End Get
        End Property

        Public Shared Function GetInheritedSecPolicy(moduleName As String) As LROOESecurityPolicy
            Dim p As LROOESecurityPolicy = Nothing
            Return If(Policies.TryGetValue(moduleName, p), p, DefaultPolicy)
        End Function

        Public Shared Function GetInheritedSecPolicyProjectDependend(moduleName As String, projectKey As Object) As LROOESecurityPolicy
            Dim p As LROOESecurityPolicy = Nothing
            If Policies.TryGetValue(moduleName & "|" & CStr(projectKey), p) Then Return p
            Return GetInheritedSecPolicy(moduleName)
        End Function

        Private ReadOnly Property CurrentUserInstance As SecUser Implements Secure.Interface.ISecurityProvider.CurrentUser
            Get
                Return User
            End Get
        End Property
        Private Function GetPolicy(moduleName As String) As LROOESecurityPolicy Implements Secure.Interface.ISecurityProvider.GetInheritedSecPolicy
            Return GetInheritedSecPolicy(moduleName)
        End Function
        Private Function GetProjectPolicy(moduleName As String, projectKey As String) As LROOESecurityPolicy Implements Secure.Interface.ISecurityProvider.GetInheritedSecPolicyProjectDependend
            Return GetInheritedSecPolicyProjectDependend(moduleName, projectKey)
        End Function
    End Class

End Namespace

Namespace TORTERIO.Parsers

    Public Interface IParser
        ReadOnly Property AllowNull As Boolean
        ReadOnly Property ErrorText As String
        Function Parse(val As Object) As Boolean
    End Interface

    ''' <summary>Accepts a number in the current culture (or empty text when AllowNull).</summary>
    Public Class DoubleParser
        Implements IParser
        Public ReadOnly Property ErrorText As String Implements IParser.ErrorText
        Public ReadOnly Property AllowNull As Boolean Implements IParser.AllowNull
        Public Sub New(errorText As String, allowNull As Boolean)
            Me.ErrorText = errorText : Me.AllowNull = allowNull
        End Sub
        Public Overridable Function Parse(val As Object) As Boolean Implements IParser.Parse
            Dim s = If(val Is Nothing OrElse val Is DBNull.Value, "", val.ToString().Trim())
            If s = "" Then Return AllowNull
            Dim d As Double
            Return Double.TryParse(s, Globalization.NumberStyles.Float Or Globalization.NumberStyles.AllowThousands, Globalization.CultureInfo.CurrentCulture, d)
        End Function
    End Class

    ''' <summary>Accepts a whole number (or empty text when AllowNull).</summary>
    Public Class IntParser
        Implements IParser
        Public ReadOnly Property ErrorText As String Implements IParser.ErrorText
        Public ReadOnly Property AllowNull As Boolean Implements IParser.AllowNull
        Public Sub New(errorText As String, allowNull As Boolean)
            Me.ErrorText = errorText : Me.AllowNull = allowNull
        End Sub
        Public Function Parse(val As Object) As Boolean Implements IParser.Parse
            Dim s = If(val Is Nothing OrElse val Is DBNull.Value, "", val.ToString().Trim())
            If s = "" Then Return AllowNull
            Dim i As Integer
            Return Integer.TryParse(s, i)
        End Function
    End Class

End Namespace
