' A user control for editing a list of plan groups, persisting them as XML through
' PropertyService. The constructor keeps the caller's ArrayList instance itself, so adding and
' removing groups here changes that same list. Each tree node's Tag holds its PlanGroup object,
' which links the tree, the property grid and the list. OK saves the list and then raises
' ConfigFinalized.
Imports System.IO
Imports System.Xml.Serialization
Imports TORTERIO

Namespace ObjektMgmt
Public Class ucConfig

    Public Event ConfigFinalized(ByVal sender As System.Object, ByVal e As System.EventArgs)

    Private m_Plangroups As ArrayList
    Public Property Plangroups() As ArrayList
        Get
            Return m_Plangroups
        End Get
        Set(ByVal value As ArrayList)
            m_Plangroups = value
        End Set
    End Property

    Public Sub New(ByVal Plangroups As ArrayList)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_Plangroups = Plangroups


    End Sub

    Private Sub ucConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A Nothing list is replaced by an empty one so the add and remove handlers can use it.
        ' Each node is keyed and labelled by GrpName.
        If m_Plangroups Is Nothing Then m_Plangroups = New ArrayList
        For Each Grp As PlanGroup In m_Plangroups
            trvPGroups.Nodes.Add(Grp.GrpName, Grp.GrpName).Tag = Grp
        Next

    End Sub

    Private Sub cmdOpenFolderSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOpenFolderSelect.Click
        Dim dlgOpenFolder As New FolderBrowserDialog
        dlgOpenFolder.ShowNewFolderButton = False
        If dlgOpenFolder.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtDataFolder.Text = dlgOpenFolder.SelectedPath
        End If
    End Sub

    Private Sub cmdAddPGrp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddPGrp.Click
        ' Only empty text is rejected, so a duplicate name becomes a second node and a second
        ' group.
        If txtPGrp.Text <> String.Empty Then
            Dim Grp As New PlanGroup
            Grp.GrpName = txtPGrp.Text
            trvPGroups.Nodes.Add(txtPGrp.Text, txtPGrp.Text).Tag = Grp
            m_Plangroups.Add(Grp)
        End If
    End Sub
    Private Sub trvPGroups_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles trvPGroups.NodeMouseClick

        ' The grid edits the PlanGroup object that is in the list, so its changes are saved
        ' without any copying.
        prgPlan.SelectedObject = e.Node.Tag

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim writer As New System.IO.StringWriter
        Dim serializer As XmlSerializer
        serializer = New XmlSerializer(GetType(PlanGroup()))
        ' ToArray with the element type gives the typed array the serializer was built for. Any
        ' element that is not a PlanGroup makes the cast fail.
        Dim groups As PlanGroup() = CType(m_Plangroups.ToArray(GetType(PlanGroup)), PlanGroup())
        serializer.Serialize(writer, groups)
        ' This writes the same key as cmdOK, so the stored groups are replaced rather than added
        ' to.
        PropertyService.Set(Of String)("RKVView.Liegenschaftsmanagement.DrawingGroups", writer.ToString)
        PropertyService.Save()
        ' Shows the XML that was just saved.
        MsgBox(writer.ToString)

    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim writer As New System.IO.StringWriter
        Dim serializer As XmlSerializer
        serializer = New XmlSerializer(GetType(PlanGroup()))
        Dim groups As PlanGroup() = CType(m_Plangroups.ToArray(GetType(PlanGroup)), PlanGroup())
        serializer.Serialize(writer, groups)
        PropertyService.Set(Of String)("RKVView.Liegenschaftsmanagement.DrawingGroups", writer.ToString)
        PropertyService.Save()
        ' Listeners are notified only after the save has completed.
        RaiseEvent ConfigFinalized(Me, New EventArgs)

    End Sub

    Private Sub cmdRemPGrp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRemPGrp.Click
        If Not trvPGroups.SelectedNode Is Nothing Then
            ' The entry is found through the node's Tag, so the list removes the same object the
            ' node showed.
            m_Plangroups.Remove(trvPGroups.SelectedNode.Tag)
            trvPGroups.Nodes.Remove(trvPGroups.SelectedNode)
            MsgBox("Plangruppe gelöscht!", MsgBoxStyle.Information, "Plangruppen...")
        Else
            MsgBox("Bitte zuerst eine Plangruppe auswählen!", MsgBoxStyle.Information, "Plangruppen...")

        End If

    End Sub


End Class
End Namespace
