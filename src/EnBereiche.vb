' Shows the sub-areas of one energy area in a combo box and fills read-only detail fields for the
' chosen entry. The constructor stores the area id, object id and data source. The load event
' fills the list, and each change of selection runs a second query for that row's details. Both
' queries open and close the shared connection themselves. Two links open modal forms that host
' other controls for this area, and the close button shuts the hosting form.
Imports TORTERIO.XMLStructure

Public Class EnBereiche
    ''' <summary>
    ''' The area id is put into both queries here and handed to both child views.
    ''' </summary>
    Dim m_EnBereichId As Integer
    ''' <summary>
    ''' Used only to pass on to the building data view.
    ''' </summary>
    Dim m_ObjektId As String
    Dim m_dslrooe As TORTERIODataSource

    Public Sub New(ByVal EnBereichId As Integer, objektId As String, dslrooe As TORTERIODataSource)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        m_EnBereichId = EnBereichId
        m_dslrooe = dslrooe
        m_ObjektId = objektId
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    Private Sub EnBereiche_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillUEnBereich()
    End Sub
    Private Sub FillUEnBereich()
        Try
            m_dslrooe.OpenConnection()
            Me.cmbUEnBer.ValueMember = "UEnBereichID"
            Me.cmbUEnBer.DisplayMember = "UBEZ"
            ' Each entry shows its trimmed name with its trimmed id in brackets, for example
            ' "Nord" and "12" gives "Nord (12)". The id stays the value, and the list is sorted by
            ' name.
            Me.cmbUEnBer.DataSource = m_dslrooe.RunQuery("SELECT RTrim(UEnBereich_Benennung) + ' (' + RTrim(UEnBereichID) + ')' as UBEZ, UEnBereich_Benennung,UEnBereichID FROM T_UEnergiebereich WHERE ENBereichId=" & m_EnBereichId & " Order by UEnBereich_Benennung")
            m_dslrooe.CloseConnection()
        Catch ex As Exception
            ' Any error is reported in a message; the list stays empty and the connection is
            ' still closed.
            m_dslrooe.CloseConnection()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmbUEnBer_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbUEnBer.SelectedValueChanged
        Try
            ' A value of "-1" or nothing skips the lookup, and the current field contents stay.
            If cmbUEnBer.SelectedValue <> "-1" Then
                If Not cmbUEnBer.SelectedValue Is Nothing Then
                    m_dslrooe.OpenConnection()
                    ' Single quotes in the selected id are doubled so the value can stand inside
                    ' the quoted SQL literal.
                    Dim dtOE As Data.DataTable = m_dslrooe.RunQuery("SELECT * FROM T_UEnergiebereich WHERE ENBereichId=" & m_EnBereichId & " AND UEnbereichId='" & CStr(cmbUEnBer.SelectedValue).Replace("'", "''") & "'")
                    ' Only the first matching row is shown. If no row matches, the fields keep
                    ' their old text.
                    If dtOE.Rows.Count > 0 Then
                        Dim uEBereich As Data.DataRow = dtOE.Rows(0)
                        Me.txtBennenung.Text = uEBereich.Item("UEnBereich_Benennung").ToString.Trim
                        Me.txtBennenungKurz.Text = uEBereich.Item("UEnBereich_Benennung_Kurz").ToString.Trim
                        Me.txtFlaeche.Text = uEBereich.Item("UEnBereich_beh_Flaeche").ToString.Trim
                        Me.txtRH.Text = uEBereich.Item("UEnBereich_durchsch_RH").ToString.Trim
                        Me.txtAnschrift.Text = uEBereich.Item("Anschr_Name").ToString.Trim
                        Me.txtStrasse.Text = uEBereich.Item("Anschr_Strasse").ToString.Trim
                        ' Postcode and town share one field, separated by a space.
                        Me.txtPLZOrt.Text = uEBereich.Item("Anschr_PLZ").ToString.Trim & " " & uEBereich.Item("anschr_ort").ToString.Trim
                    End If
                    dtOE.Dispose()
                    m_dslrooe.CloseConnection()
                End If
            End If
        Catch ex As Exception
            m_dslrooe.CloseConnection()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        ' Closes the whole parent form, not only this control.
        Me.ParentForm.Close()
    End Sub

    Private Sub lnklblOpen_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnklblOpen.LinkClicked
        Dim frm As New Form
        ' Passes the currently selected sub-area, which may be nothing.
        Dim uc As New GDBView(m_ObjektId, m_EnBereichId, cmbUEnBer.SelectedValue, m_dslrooe)
        frm.MinimumSize = New System.Drawing.Size(uc.MinimumSize.Width + 10, uc.MinimumSize.Height + 35)
        ' This size is smaller than the minimum set above, so the form opens at that minimum, for
        ' example an 800×600 control gives 810×635.
        frm.Size = uc.MinimumSize
        frm.Icon = Me.ParentForm.Icon
        frm.StartPosition = FormStartPosition.CenterParent
        frm.Text = "Gebäudedatenblätter"
        frm.Controls.Add(uc)
        uc.Dock = DockStyle.Fill
        ' The dialog blocks until closed. After that, the control and form are disposed, since
        ' closing a modal dialog does not dispose it.
        frm.ShowDialog(Me.ParentForm)
        uc.Dispose()
        frm.Dispose()
    End Sub

    Private Sub lnklblUE_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnklblUE.LinkClicked
        Dim frm As New Form With {
            .Icon = Me.ParentForm.Icon,
            .StartPosition = FormStartPosition.CenterParent
        }
        Dim U_Ebreich As New uc_Uebersicht(m_dslrooe, m_EnBereichId)

        frm.Controls.Add(U_Ebreich)
        ' Width is fixed to the control plus 40 and height can grow only to 1080. AutoScroll lets
        ' the rest be scrolled.
        frm.Size = New System.Drawing.Size(U_Ebreich.Width + 40, 500)
        frm.MaximumSize = New System.Drawing.Size(U_Ebreich.Width + 40, 1080)

        frm.AutoScroll = True
        frm.BackColor = Color.White
        U_Ebreich.Anchor = AnchorStyles.Top
        U_Ebreich.Left = 15
        U_Ebreich.Top = 10
        frm.Text = "Uebersicht"
        frm.ShowDialog(Me)
        frm.Dispose()
    End Sub
End Class
