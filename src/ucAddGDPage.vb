' A user control that adds a new BlattNr row for the area ids passed to its constructor, in one of
' six tables chosen by the cmbArt combo box. On OK it first checks whether a row with the same ids
' and BlattNr exists in that table, and inserts one only if none does. Both a successful insert
' and Cancel set Result and raise AddPageEnd, so the host reads Result and BlattNr once the event
' fires.
Imports System.Windows.Forms

Public Class ucAddGDPage

    Private m_dslrooe As TORTERIO.XMLStructure.TORTERIODataSource
    Private m_EnBereichId As Integer
    Private m_UEnBereichId As String
    ''' <summary>
    ''' Result starts as Cancel, so a host that reads it before either button fires sees Cancel.
    ''' </summary>
    Private m_result As System.Windows.Forms.DialogResult = Windows.Forms.DialogResult.Cancel

    ''' <summary>
    ''' Raised only after a successful insert or a Cancel click, never for an empty BlattNr, a
    ''' duplicate or an error; handlers tell the two cases apart by Result.
    ''' </summary>
    Public Event AddPageEnd(ByVal sender As System.Object, ByVal e As System.EventArgs)

    Public ReadOnly Property BlattNr() As String
        Get
            Return txtBlattNr.Text
        End Get
    End Property

    Public ReadOnly Property Result() As DialogResult
        Get
            Return m_result
        End Get
    End Property

    Public Sub New(ByVal EnBereich As Integer, ByVal UEnBereichId As String, ByVal dslrooe As TORTERIO.XMLStructure.TORTERIODataSource)
        InitializeComponent()
        m_dslrooe = dslrooe
        m_UEnBereichId = UEnBereichId
        m_EnBereichId = EnBereich
    End Sub

    Private Sub ucAddGDPage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Preselects the first entry so GetTableNameFromCombo maps a real entry instead of empty
        ' text.
        cmbArt.SelectedIndex = 0
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            ' An empty BlattNr is rejected before any connection is opened.
            If txtBlattNr.Text <> String.Empty Then
                m_dslrooe.OpenConnection()
                Using cmd As System.Data.Common.DbCommand = m_dslrooe.Connection.CreateCommand
                    ' The table name is concatenated because SQL parameters can carry only values;
                    ' it comes from the fixed names in GetTableNameFromCombo.
                    cmd.CommandText = "SELECT BlattNr FROM  " & GetTableNameFromCombo() &
                                "  WHERE EnBereichId=@enid AND UEnBereichID=@uenid AND BlattNr=@blatt"
                    cmd.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnBereichId))
                    cmd.Parameters.Add(m_dslrooe.GetNewParameter("uenid", m_UEnBereichId))
                    cmd.Parameters.Add(m_dslrooe.GetNewParameter("blatt", txtBlattNr.Text))
                    Dim erg As Object = cmd.ExecuteScalar
                    ' ExecuteScalar gives Nothing when no row matches, so an insert happens only
                    ' for a new BlattNr; otherwise the duplicate message is shown.
                    If erg Is Nothing Then
                        ' The command object is reused, so the SELECT parameters are removed
                        ' before the same names are added again for the INSERT.
                        cmd.Parameters.Clear()
                        cmd.CommandText = "INSERT INTO " & GetTableNameFromCombo() & " (EnBereichId,UEnBereichId,BlattNr) VALUES (@enid,@uenid,@blatt)"
                        cmd.Parameters.Add(m_dslrooe.GetNewParameter("enid", m_EnBereichId))
                        cmd.Parameters.Add(m_dslrooe.GetNewParameter("uenid", m_UEnBereichId))
                        cmd.Parameters.Add(m_dslrooe.GetNewParameter("blatt", txtBlattNr.Text))
                        cmd.ExecuteNonQuery()
                        cmd.Dispose()
                        m_dslrooe.CloseConnection()
                        m_result = Windows.Forms.DialogResult.OK
                        RaiseEvent AddPageEnd(Me, New System.EventArgs)
                    Else
                        MsgBox("BlattNr ist bereits vorhanden!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "BlattNr...")
                    End If
                End Using
                m_dslrooe.CloseConnection()
            Else
                MsgBox("Bitte füllen Sie zuerst die BlattNr aus!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "BlattNr...")
            End If
        Catch ex As Exception
            ' Closing here as well keeps a failed query or insert from leaving the connection
            ' open.
            m_dslrooe.CloseConnection()
            MsgBox("Fehler beim anlegen des Datenblatts!" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Anlegen...")
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        m_result = Windows.Forms.DialogResult.Cancel
        RaiseEvent AddPageEnd(Me, New System.EventArgs)
    End Sub

    Private Function GetTableNameFromCombo() As String
        ' Lower-casing the text makes the match independent of letter case, so "Heizung" maps to
        ' T_GD_H; any other text yields an empty string.
        Select Case cmbArt.Text.ToLower
            Case "baukörper"
                Return "T_GD_B"
            Case "heizung"
                Return "T_GD_H"
            Case "lüftung"
                Return "T_GD_L"
            Case "strom"
                Return "T_GD_S"
            Case "wasser"
                Return "T_GD_WA"
            Case "warmwasser"
                Return "T_GD_W"
            Case Else
                Return String.Empty
        End Select
    End Function

End Class
