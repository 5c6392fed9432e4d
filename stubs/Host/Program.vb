' Stand-in for the vendor's host program: its start and main window.
Imports System.IO
Imports TORTERIO.PlugInLib
Imports TORTERIO.TORTERIO2DEngine.TORTERIOGraphObjects
Imports TORTERIO.XMLStructure

Namespace Host

    Public Module Program
        <STAThread>
        Public Sub Main()
            ' The users' culture: German texts, dates dd.MM.yyyy and the decimal comma.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-AT")
            Threading.Thread.CurrentThread.CurrentUICulture = Threading.Thread.CurrentThread.CurrentCulture
            Application.EnableVisualStyles()
            Trace.Listeners.Add(New ConsoleTraceListener())
            Dim connectionString = SqlServerStandIn.DatabaseSetup.ConnectionString
            SqlServerStandIn.DatabaseSetup.EnsureDatabase(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database"), connectionString)
            Dim session As New HostSession(connectionString)
            Application.Run(New MainForm(session))
        End Sub
    End Module

    ''' <summary>The host's main window: one tab a plug-in, and a small panel standing in for the drawing.</summary>
    Public Class MainForm
        Inherits Form
        Private ReadOnly m_session As HostSession
        Private ReadOnly m_tabs As New TabControl With {.Dock = DockStyle.Fill}
        Private ReadOnly m_menu As New MenuStrip()
        Private ReadOnly m_elements As New ListBox With {.Dock = DockStyle.Fill, .SelectionMode = SelectionMode.MultiExtended}

        Public Sub New(session As HostSession)
            m_session = session
            Text = "Host – GarlaRen"
            Size = New Size(1280, 860)
            Controls.Add(m_tabs)
            Controls.Add(BuildDrawingPanel())
            Controls.Add(m_menu)
            MainMenuStrip = m_menu
            ' The plug-ins with a window of their own first, then the web plug-in.
            For Each t In session.PlugInTypes.OrderBy(Function(pt) GetType(WebPlugInLib.AbstractWebPlugInUC).IsAssignableFrom(pt))
                Dim info = DirectCast(t.GetCustomAttributes(GetType(PlugInInfoAttribute), False)(0), PlugInInfoAttribute)
                Dim plugIn = session.CreatePlugIn(t, Me, m_menu)
                Dim page As New TabPage(info.Caption) With {.Name = t.Name}
                If TypeOf plugIn Is WebPlugInLib.AbstractWebPlugInUC Then
                    page.Controls.Add(BuildWebClientPanel(DirectCast(plugIn, WebPlugInLib.AbstractWebPlugInUC)))
                ElseIf TypeOf plugIn Is Control Then
                    DirectCast(plugIn, Control).Dock = DockStyle.Fill
                    page.Controls.Add(DirectCast(plugIn, Control))
                Else
                    Continue For
                End If
                m_tabs.TabPages.Add(page)
            Next
            AddHandler PlugInManager.PluginSwitch.SwitchRequested, Sub(name) m_tabs.SelectedTab = m_tabs.TabPages.Cast(Of TabPage).FirstOrDefault(Function(p) p.Text = name)
        End Sub

        ''' <summary>The drawing: its elements (RKV id, trade, theme fields KG/GNR), adding one and selecting.</summary>
        Private Function BuildDrawingPanel() As Control
            Dim panel As New GroupBox With {.Text = "Zeichnung", .Dock = DockStyle.Right, .Width = 260}
            Dim txtRkv As New TextBox With {.Dock = DockStyle.Top}
            Dim txtGewerk As New TextBox With {.Dock = DockStyle.Top, .Text = "0"}
            Dim txtKgGnr As New TextBox With {.Dock = DockStyle.Top}
            Dim cmdAdd As New Button With {.Text = "Element hinzufügen", .Dock = DockStyle.Top}
            Dim cmdSelect As New Button With {.Text = "Auswählen", .Dock = DockStyle.Bottom}
            panel.Controls.Add(m_elements)
            panel.Controls.Add(cmdSelect)
            For Each c As Control In {cmdAdd, txtKgGnr, New Label With {.Text = "KG-GNR (Grundstück)", .Dock = DockStyle.Top}, txtGewerk, New Label With {.Text = "Gewerk", .Dock = DockStyle.Top}, txtRkv, New Label With {.Text = "RKV-Id / Name", .Dock = DockStyle.Top}}
                panel.Controls.Add(c)
            Next
            AddHandler cmdAdd.Click, Sub()
                                         Dim el As New TORTERIOGBase With {.RKVId = txtRkv.Text.Trim(), .Name = txtRkv.Text.Trim(), .GewerkID = CInt(Val(txtGewerk.Text))}
                                         Dim parts = txtKgGnr.Text.Split("-"c)
                                         If parts.Length = 2 Then
                                             el.Node = New TORTERIOGraphNode With {.Theme = "KG/GNR"}
                                             el.Node.ThemeFieldValColl("KG") = parts(0).Trim()
                                             el.Node.ThemeFieldValColl("GNR") = parts(1).Trim()
                                         End If
                                         m_session.Document.GraphDoc.Add(el)
                                         m_elements.Items.Add(el.RKVId & " (" & el.GewerkID & ")")
                                         m_session.DocumentChanged()
                                     End Sub
            AddHandler cmdSelect.Click, Sub()
                                            Dim doc = m_session.Document.GraphDoc
                                            doc.SelectedObjects.Clear()
                                            For Each i As Integer In m_elements.SelectedIndices
                                                doc.SelectedObjects.Add(doc.GraphObjects(i))
                                            Next
                                            m_session.SelectionChanged()
                                        End Sub
            Return panel
        End Function

        ''' <summary>What the host's web client asks of a web plug-in: its module dialogs and a report.</summary>
        Private Function BuildWebClientPanel(plugIn As WebPlugInLib.AbstractWebPlugInUC) As Control
            Dim panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown}
            Dim cmbDialog As New ComboBox With {.Width = 400, .DropDownStyle = ComboBoxStyle.DropDownList}
            cmbDialog.Items.AddRange({"LiegenschaftsmanagementGrundstuecksdaten", "LiegenschaftsmanagementBezugsgroessen", "LiegenschaftsmanagementGrundBuchAuszug", "LiegenschaftsmanagementZugewieseneGrundstuecke"})
            cmbDialog.SelectedIndex = 0
            Dim txtLiegId As New TextBox With {.Width = 400}
            Dim cmdOpen As New Button With {.Text = "Dialog öffnen", .AutoSize = True}
            Dim cmdReport As New Button With {.Text = "Berichte (Lieg-IDs durch Komma getrennt)", .AutoSize = True}
            Dim lblResult As New Label With {.AutoSize = True}
            panel.Controls.AddRange({New Label With {.Text = "Dialog", .AutoSize = True}, cmbDialog, New Label With {.Text = "Lieg-ID(s)", .AutoSize = True}, txtLiegId, cmdOpen, cmdReport, lblResult})
            AddHandler cmdOpen.Click, Sub()
                                          Dim e As New WebPlugInLib.RkvDesktopBridge.ModuleDialogEventArgs(CStr(cmbDialog.SelectedItem))
                                          e.Data("liegId") = txtLiegId.Text.Trim()
                                          plugIn.OnShowModuleDialog(Me, e)
                                          lblResult.Text = If(e.ShouldReload, "Neu laden angefordert", "")
                                      End Sub
            AddHandler cmdReport.Click, Sub()
                                            Dim e As New WebPlugInLib.RkvDesktopBridge.ShowReportEventArgs()
                                            e.SelectedIDs.AddRange(txtLiegId.Text.Split({","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) s.Trim()))
                                            plugIn.Reports_Click(Me, e)
                                        End Sub
            panel.Controls.Add(plugIn)
            Return panel
        End Function
    End Class

End Namespace
