' A user control that edits a list of PlanGroup objects through a tree view and a property grid,
' then stores them as XML. The constructor keeps the caller's list by reference, so every add and
' remove here also changes that list. Each tree node's Tag holds the same object that is in the
' list, so the property grid edits list entries in place. OK serializes the list, saves it under a
' fixed PropertyService key and then raises ConfigFinalized.
Imports System.Xml.Serialization
Imports System.IO
Imports TORTERIO.XML

Namespace LiegtMgmt
Public Class ucConfig

    Public Event ConfigFinalized(sender As Object, e As System.EventArgs)

    Dim m_Plangroups As ArrayList
    Public Property Plangroups() As ArrayList
        Get
            Return m_Plangroups
        End Get
        Set(ByVal value As ArrayList)
            m_Plangroups = value
        End Set
    End Property

    Sub New(ByVal Plangroups As ArrayList)
        InitializeComponent()
        Me.m_Plangroups = Plangroups
    End Sub

    Private Sub ucConfig_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' Substitutes an empty list so the loop below and later Add calls have a list to work on.
        If m_Plangroups Is Nothing Then m_Plangroups = New ArrayList
        For Each grp As PlanGroup In m_Plangroups

            ' The group name is both the node key and its text.
            Dim ndGrp As TreeNode = Me.trvPGroups.Nodes.Add(grp.GrpName, grp.GrpName)
            ndGrp.Tag = grp

        Next
    End Sub

    Private Sub cmdOpenFolderSelect_Click(sender As Object, e As System.EventArgs) Handles cmdOpenFolderSelect.Click

        Dim DSelect As New FolderBrowserDialog

        DSelect.ShowNewFolderButton = False
        If DSelect.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtDataFolder.Text = DSelect.SelectedPath
        End If
    End Sub

    Private Sub cmdAddPGrp_Click(sender As Object, e As System.EventArgs) Handles cmdAddPGrp.Click
        If Me.txtPGrp.Text <> String.Empty Then
            Dim grp As New PlanGroup
            grp.GrpName = Me.txtPGrp.Text
            Dim ndGrp As TreeNode = Me.trvPGroups.Nodes.Add(Me.txtPGrp.Text, Me.txtPGrp.Text)
            ndGrp.Tag = grp
            ' The same instance sits in the tree Tag and the list, which lets removal find it by
            ' reference.
            m_Plangroups.Add(grp)
        End If

    End Sub

    Private Sub trvPGroups_NodeMouseClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles trvPGroups.NodeMouseClick
        prgPlan.SelectedObject = e.Node.Tag
    End Sub

    ''' <summary>
    ''' Saves exactly as cmdOK does, but shows the XML in a message box and does not raise
    ''' ConfigFinalized.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click
        Dim sRet As New StringWriter
        Dim objXMLSer As New XmlSerializer(GetType(PlanGroup()))

        ' ToArray(Type) throws InvalidCastException if any list element is not a PlanGroup.
        Dim aryPGRP As PlanGroup() = m_Plangroups.ToArray(GetType(PlanGroup))

        objXMLSer.Serialize(sRet, aryPGRP)

        TORTERIO.PropertyService.Set(Of String)("RKVView.Liegenschaftsmanagement.DrawingGroups", sRet.ToString)
        TORTERIO.PropertyService.Save()
        MsgBox(sRet.ToString)

    End Sub

    Private Sub cmdOK_Click(sender As Object, e As System.EventArgs) Handles cmdOK.Click
        Dim sRet As New StringWriter
        Dim objXMLSer As New XmlSerializer(GetType(PlanGroup()))

        Dim aryPGRP As PlanGroup() = m_Plangroups.ToArray(GetType(PlanGroup))

        objXMLSer.Serialize(sRet, aryPGRP)

        TORTERIO.PropertyService.Set(Of String)("RKVView.Liegenschaftsmanagement.DrawingGroups", sRet.ToString)
        TORTERIO.PropertyService.Save()

        ' Raised only after the XML has been stored and saved, so handlers can read the new value.
        RaiseEvent ConfigFinalized(Me, New EventArgs)
    End Sub

    Private Sub cmdRemPGrp_Click(sender As System.Object, e As System.EventArgs) Handles cmdRemPGrp.Click
        If trvPGroups.SelectedNode IsNot Nothing Then
            ' Removes from the list by reference, using the instance stored in the node's Tag.
            m_Plangroups.Remove(trvPGroups.SelectedNode.Tag)
            trvPGroups.Nodes.Remove(trvPGroups.SelectedNode)
            MsgBox("Plangruppe gelöscht!", MsgBoxStyle.Information, "Plangruppen...")
        Else
            MsgBox("Bitte zuerst eine Plangruppe auswählen!", MsgBoxStyle.Information, "Plangruppen...")
        End If

    End Sub
End Class
End Namespace
