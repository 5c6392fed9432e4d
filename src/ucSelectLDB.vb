''' <summary>
''' A user control that offers a chain of combo boxes: Staat, then BDL, BEZ, GEM and KG. Each
''' level's SelectedValueChanged handler reloads the next level's list from TORTERIO.BLL.FMLDB
''' queries on the shared data source, then raises the matching event, so one change flows down the
''' chain. Setting DataSource starts the chain by filling the Staat list. DisplayMode controls which
''' lower levels are shown and how tall the control is. Validation marks empty selections only for
''' the levels that the mode includes.
''' </summary>
Public Class ucSelectLDB

    Private m_ds As TORTERIO.XMLStructure.TORTERIODataSource
    ''' <summary>
    ''' Every SelectedValueChanged handler checks this flag before it reloads the next level or
    ''' raises an event.
    ''' </summary>
    Private m_EnableEvents As Boolean = True

    Public Event SelectedStaatChanged As EventHandler
    Public Event SelectedBdlChanged As EventHandler
    Public Event SelectedBezirkChanged As EventHandler
    Public Event SelectedKGChanged As EventHandler
    Public Event SelectedGEMChanged As EventHandler
#Region "Properties..."

    Public Property DataSource() As TORTERIO.XMLStructure.TORTERIODataSource
        Get
            Return m_ds
        End Get
        Set(ByVal value As TORTERIO.XMLStructure.TORTERIODataSource)
            ' A non-null source refills the Staat list. Assigning Nothing stores it and leaves the
            ' current combo contents as they are.
            m_ds = value
            If value IsNot Nothing Then
                FillStaat()
            End If
        End Set
    End Property

    Public Property SelectedSTAATNR() As String
        Get
            ' The value is converted to String, so no selection returns Nothing.
            Return cmbStaat.SelectedValue
        End Get
        Set(ByVal value As String)
            ' If this changes the selection, cmbStaat_SelectedValueChanged runs and refills the
            ' BDL list.
            cmbStaat.SelectedValue = value
        End Set
    End Property

    Public Property SelectedBDLNR() As String
        Get
            Return cmbBDL.SelectedValue
        End Get
        Set(ByVal value As String)
            cmbBDL.SelectedValue = value
        End Set
    End Property

    Public Property SelectedBEZNR() As String
        Get
            Return cmbBEZ.SelectedValue
        End Get
        Set(ByVal value As String)
            cmbBEZ.SelectedValue = value
        End Set
    End Property

    Public Property SelectedGEMNR() As String
        Get
            Return cmbGEM.SelectedValue
        End Get
        Set(ByVal value As String)
            cmbGEM.SelectedValue = value
        End Set
    End Property

    Public Property SelectedKGNR() As String
        Get
            Return cmbKG.SelectedValue
        End Get
        Set(ByVal value As String)
            ' The parents are set first, in BDL, BEZ, GEM order, because each parent change
            ' rebuilds the next combo's list. The KG value can only be selected once cmbKG has
            ' been filled for its GEM.
            If Not value Is Nothing Then
                ' This call uses only the KG number to find the parent keys, and only the first
                ' matching row is used.
                Dim dt As DataTable = TORTERIO.BLL.FMLDB.SelectKGList(m_ds, value)
                If dt.Rows.Count > 0 Then
                    Dim row As DataRow = dt.Rows(0)
                    SelectedBDLNR = row("BDLNR")
                    ' DoEvents processes pending window messages between the steps of the cascade.
                    Application.DoEvents()
                    Me.SelectedBEZNR = row("BEZNR")
                    Application.DoEvents()
                    Me.SelectedGEMNR = row("GEMNR")
                    Application.DoEvents()
                End If
            End If
            ' This assignment also runs when the value is Nothing or no matching row was found.
            cmbKG.SelectedValue = value
        End Set
    End Property

    Public Enum LDBSelectDisplayMode
        STAAT
        STAAT_BDL
        STAAT_BDL_BEZ
        STAAT_BDL_BEZ_GEM
        STAAT_BDL_BEZ_GEM_KG
    End Enum
    ''' <summary>
    ''' The default mode shows the Staat, BDL and BEZ levels.
    ''' </summary>
    Private m_DisplayMode As LDBSelectDisplayMode = LDBSelectDisplayMode.STAAT_BDL_BEZ
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Always)> _
    Public Property DisplayMode() As LDBSelectDisplayMode
        Get
            Return m_DisplayMode
        End Get
        Set(ByVal value As LDBSelectDisplayMode)
            m_DisplayMode = value
            ' Visibility and height are updated right away, including when this is set at design
            ' time.
            ApplyDisplayMode()
        End Set
    End Property

    Public Property ShowSTAAT() As Boolean
        Get
            Return cmbStaat.Visible
        End Get
        Set(ByVal value As Boolean)
            cmbStaat.Visible = value
            lblSTAAT.Visible = value
            ' Hiding Staat also moves the panel up and shrinks the control through
            ' ApplyDisplayMode.
            ApplyDisplayMode()
        End Set
    End Property

#End Region

    Private Sub ucSelectLDB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim bDesign As Boolean = Me.DesignMode

        ApplyDisplayMode()
    End Sub

    Private Sub ApplyDisplayMode()
        ' Visibility comes from substrings of the enum name. For example, STAAT_BDL_BEZ shows BDL
        ' and BEZ and hides GEM and KG.
        cmbBDL.Visible = m_DisplayMode.ToString.Contains("_BDL")
        cmbBEZ.Visible = m_DisplayMode.ToString.Contains("_BEZ")
        cmbGEM.Visible = m_DisplayMode.ToString.Contains("_GEM")
        cmbKG.Visible = m_DisplayMode.ToString.Contains("_KG")
        ' 131 is the height with all five rows, and each hidden row takes off 25. For example,
        ' STAAT_BDL_BEZ with Staat visible gives 131 - 25 - 25 = 81, and with Staat hidden it
        ' gives 56.
        Me.Height = 131
        If Not m_DisplayMode.ToString.Contains("_KG") Then
            Me.Height -= 25
        End If
        If Not m_DisplayMode.ToString.Contains("_GEM") Then
            Me.Height -= 25
        End If
        If Not m_DisplayMode.ToString.Contains("_BEZ") Then
            Me.Height -= 25
        End If
        If Not m_DisplayMode.ToString.Contains("_BDL") Then
            Me.Height -= 25
        End If
        ' When Staat is hidden, the panel with the lower levels moves to the top of the control.
        panLDB.Top = If(cmbStaat.Visible, 24, 0)
        If Not cmbStaat.Visible Then
            Me.Height -= 25
        End If
    End Sub

    Private Sub FillStaat()

        cmbStaat.DisplayMember = "staat"
        cmbStaat.ValueMember = "staatkz"
        cmbStaat.DataSource = TORTERIO.BLL.FMLDB.SelectStaatList(m_ds)

    End Sub
    Private Sub FillBDL()
        cmbBDL.DisplayMember = "BDLNAME"
        cmbBDL.ValueMember = "BDLNR"
        ' The Staat value comes from the staatkz column and is converted to Integer for the query.
        Dim dt As DataTable = TORTERIO.BLL.FMLDB.SelectBDLList(m_ds, CInt(cmbStaat.SelectedValue))
        ' An empty result clears the BDL, BEZ and GEM lists instead of binding an empty table.
        If dt.Rows.Count > 0 Then
            cmbBDL.DataSource = dt
        Else
            cmbBDL.DataSource = Nothing
            cmbBEZ.DataSource = Nothing
            cmbGEM.DataSource = Nothing
        End If
    End Sub

    Private Sub cmbStaat_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbStaat.SelectedValueChanged
        ' Changes that leave no Staat selected neither refill BDL nor raise the event.
        If m_EnableEvents AndAlso cmbStaat.SelectedValue IsNot Nothing Then
            FillBDL()
            RaiseEvent SelectedStaatChanged(sender, e)
        End If

    End Sub

    Private Sub cmbBDL_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBDL.SelectedValueChanged
        If m_EnableEvents Then
            ' In VB a Nothing value compares equal to String.Empty, so a cleared BDL selection
            ' also takes the Else branch.
            If cmbBDL.SelectedValue <> String.Empty Then
                cmbBEZ.DisplayMember = "BEZNAME"
                cmbBEZ.ValueMember = "BEZNR"
                ' Binding a non-empty list usually selects its first row, which fires the BEZ
                ' handler and carries the cascade further down.
                cmbBEZ.DataSource = TORTERIO.BLL.FMLDB.SelectBEZList(m_ds, cmbBDL.SelectedValue)
                RaiseEvent SelectedBdlChanged(sender, e)
            Else
                cmbBEZ.DataSource = Nothing
            End If
        End If

    End Sub

    Private Sub cmbBEZ_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBEZ.SelectedValueChanged
        If m_EnableEvents Then
            ' The GEM list is only loaded when both a BDL and a BEZ are selected, because the
            ' query needs both keys.
            If cmbBDL.SelectedValue <> String.Empty AndAlso cmbBEZ.SelectedValue <> String.Empty Then
                cmbGEM.DisplayMember = "GEMNAME"
                cmbGEM.ValueMember = "GEMNR"
                cmbGEM.DataSource = TORTERIO.BLL.FMLDB.SelectGEMList(m_ds, cmbBDL.SelectedValue, cmbBEZ.SelectedValue)
                RaiseEvent SelectedBezirkChanged(sender, e)
            Else
                cmbGEM.DataSource = Nothing
            End If
        End If
    End Sub

    Private Sub cmbGEM_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGEM.SelectedValueChanged
        If m_EnableEvents Then
            If cmbBDL.SelectedValue <> String.Empty AndAlso cmbBEZ.SelectedValue <> String.Empty AndAlso cmbGEM.SelectedValue <> String.Empty Then
                cmbKG.DisplayMember = "KGBEZ"
                cmbKG.ValueMember = "KGNR"
                ' The KG list is keyed by all three parents, BDL, BEZ and GEM.
                cmbKG.DataSource = TORTERIO.BLL.FMLDB.SelectKGList(m_ds, cmbBDL.SelectedValue, cmbBEZ.SelectedValue, cmbGEM.SelectedValue)
            Else
                cmbKG.DataSource = Nothing
            End If
            ' Unlike the other levels, SelectedGEMChanged is raised even when the KG list was just
            ' cleared.
            RaiseEvent SelectedGEMChanged(sender, e)
        End If
    End Sub

    Private Sub cmbKG_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKG.SelectedValueChanged
        If m_EnableEvents Then
            ' KG is the last level, so its change only raises the event.
            RaiseEvent SelectedKGChanged(sender, e)
        End If
    End Sub

    Private Sub ucSelectLDB_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating
        ' Old error marks are cleared first, so a selection that has since been made loses its
        ' mark.
        errProvider.SetError(cmbStaat, "")
        errProvider.SetError(cmbBDL, "")
        errProvider.SetError(cmbBEZ, "")
        errProvider.SetError(cmbGEM, "")
        errProvider.SetError(cmbKG, "")
        ' Only levels included in the mode are checked, and e.Cancel is not set, so errors are
        ' marked without keeping focus in the control.
        If m_DisplayMode.ToString.Contains("_KG") Then
            If SelectedKGNR = String.Empty Then
                errProvider.SetError(cmbKG, "Bitte wählen Sie eine KG aus.")
            End If
        End If
        If m_DisplayMode.ToString.Contains("_GEM") Then
            If SelectedGEMNR = String.Empty Then
                errProvider.SetError(cmbGEM, "Bitte wählen Sie eine Gemeinde aus.")
            End If
        End If
        If m_DisplayMode.ToString.Contains("_BEZ") Then
            If SelectedBEZNR = String.Empty Then
                errProvider.SetError(cmbBEZ, "Bitte wählen Sie einen Bezirk aus.")
            End If
        End If
        If m_DisplayMode.ToString.Contains("_BDL") Then
            If SelectedBDLNR = String.Empty Then
                errProvider.SetError(cmbBDL, "Bitte wählen Sie ein Bundesland aus.")
            End If
        End If
    End Sub


End Class
