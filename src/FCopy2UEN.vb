' Copies one data sheet, identified by energy area, sub-area and sheet number, into other
' sub-areas of the same energy area. On load the grid lists the area's sub-areas with a tick box,
' a count and proposed target sheet numbers. BuildBlattNrs fills those numbers from the database,
' and runs again whenever a count changes. The OK button's Tag carries a "Disabled" flag that
' CheckSelected honours, so OK is enabled only when numbering succeeded and at least one row is
' ticked. OK copies the source sheet once per proposed number inside a single transaction.
Imports TORTERIO.XMLStructure.Interfaces
Imports TORTERIO.Interfaces
Imports TORTERIO.Plugin
Imports TORTERIOCCBase
Imports TORTERIO.Forms
Imports TORTERIO.XMLStructure

Public Class FCopy2UEN
    ''' <summary>
    ''' Energy area of the source sheet, and also of every target sub-area.
    ''' </summary>
    Private m_EnBerID As Integer
    ''' <summary>
    ''' Source sub-area and sheet number that every copy is taken from.
    ''' </summary>
    Private m_UEnBerID As String
    Private m_BlattNr As String
    Private m_GDBType As String
    ''' <summary>
    ''' Table name derived from m_GDBType and spliced into the count query in BuildBlattNrs.
    ''' </summary>
    Private m_GDBTable As String
    ''' <summary>
    ''' Each database step opens and closes this shared connection itself.
    ''' </summary>
    Private m_DataSource As TORTERIODataSource
    Private Const BlattPFX As String = "Blatt Nr. "

    Public Sub New(ByVal DataSource As TORTERIODataSource, ByVal EnBerID As Integer, ByVal UEnBerID As String, ByVal BlattNr As String, ByVal GDBType As String)
        MyBase.New()
        InitializeComponent()
        m_EnBerID = EnBerID
        m_UEnBerID = UEnBerID
        m_BlattNr = BlattNr
        m_GDBType = GDBType
        ' Resolved once here, so a changed m_GDBType would leave the table name stale.
        m_GDBTable = GDBBLL.GDBTableEnum.FromGDBType(m_GDBType)
        m_DataSource = DataSource
        ' Keeps the grid to its designer columns (such as colSel and colAnz) instead of one column
        ' per DataTable field.
        dgEdit.AutoGenerateColumns = False
    End Sub

#Region "Form-Events"
    Private Sub FCopy2UEN_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Call FillGrid()
    End Sub

    Private Sub FillGrid()
        Try
            Dim DV As DataTable = m_DataSource.RunQuery("SELECT UEnBereichID,UEnBereich_Benennung FROM T_UEnergiebereich WHERE EnBereichID=" & m_EnBerID)
            ' These columns do not come from the query; they hold per-row user choices and
            ' computed sheet numbers.
            DV.Columns.Add("Selected", GetType(Boolean))
            DV.Columns.Add("BlattNR", GetType(String))
            DV.Columns.Add("Anzahl", GetType(Integer))
            For Each dRow As DataRow In DV.Rows
                dRow("Selected") = False
                ' Placeholder only; BuildBlattNrs overwrites it with the computed list.
                dRow("BlattNR") = m_BlattNr
                dRow("Anzahl") = 1
            Next
            dgEdit.DataSource = DV
            ' Must follow the binding, because BuildBlattNrs ends in CheckSelected, which iterates
            ' dgEdit.DataSource.
            Call BuildBlattNrs(DV)
        Catch ex As Exception
            MsgBox("Fehler beim Laden der Unterenergiebereiche!" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Fehler...")
        End Try
    End Sub

    ''' <summary>
    ''' Writes each row's BlattNr as a semicolon list of Anzahl free sheet numbers. On any error it
    ''' sets the "Disabled" Tag so OK stays off until a later rebuild succeeds.
    ''' </summary>
    Private Sub BuildBlattNrs(ByVal dt As DataTable)
        Dim cmd As System.Data.Common.DbCommand = Nothing
        Try
            cmd = m_DataSource.Connection.CreateCommand()
            Dim UEBNR As String
            m_DataSource.OpenConnection()
            For Each Row As DataRow In dt.Rows
                UEBNR = Row("UEnBereichID")
                cmd.CommandText = "SELECT Count(UEnBereichID) FROM " & m_GDBTable & " WHERE EnBereichId=" & m_EnBerID & " AND UEnBereichID='" & Replace(m_UEnBerID, "'", "''") & "'"
                ' The "0" prefix turns an empty result into 0; a count of "5" becomes "05", so cc
                ' is 6.
                Dim cc As Integer = CInt("0" & cmd.ExecuteScalar().ToString()) + 1
                Dim bNr As Integer = 1
                Dim bNrStr As String = String.Empty
                ' Runs Anzahl times; i only counts passes and does not supply the numbers.
                For i As Integer = cc To (cc + Row("Anzahl") - 1)
                    ' Searches upward from 1 for numbers the database reports as free. If 1 and 3
                    ' are taken and Anzahl is 2, this yields "2;4".
                    Do While GDBBLL.BlattNrExsists(cmd, m_EnBerID, Row("UEnBereichID"), bNr, m_GDBType)
                        bNr += 1
                    Loop
                    bNrStr &= bNr & ";"
                    bNr += 1

                Next
                Row("BlattNr") = bNrStr.TrimEnd(";"c)
            Next
            cmdOK.Enabled = True
            ' An empty Tag clears the flag that an earlier failure set.
            cmdOK.Tag = ""
        Catch ex As Exception
            cmdOK.Enabled = False
            cmdOK.Tag = "Disabled"
        End Try
        ' Runs on both the success and the error path, so the connection is not left open.
        If m_DataSource IsNot Nothing Then m_DataSource.CloseConnection()
        If cmd IsNot Nothing Then cmd.Dispose()
        Call CheckSelected()
    End Sub

    Private Sub CheckSelected()
        Try
            cmdOK.Enabled = False
            For Each dRow As DataRow In dgEdit.DataSource.Rows
                If dRow("Selected") = True Then
                    ' Appending "" makes a Nothing Tag compare equal to "".
                    If cmdOK.Tag & "" = "" Then cmdOK.Enabled = True
                    Exit Sub
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dgEdit_CellValueChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEdit.CellValueChanged
        Try
            If e.ColumnIndex < 0 OrElse e.RowIndex < 0 Then Exit Sub
            If dgEdit.Columns(e.ColumnIndex).Name = colAnz.Name Then
                Dim cnt As Integer
                If Integer.TryParse(dgEdit.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, cnt) Then
                    If cnt < 1 Then
                        cmdOK.Enabled = False
                        cmdOK.Tag = "Disabled"
                        MsgBox("Die Anzahl darf nicht kleiner eins sein!", MsgBoxStyle.Exclamation, "Eingabefehler...")
                        Exit Sub
                    End If
                    ' Rebuilds every row, not only the edited one, and clears the Tag again if it
                    ' succeeds.
                    BuildBlattNrs(dgEdit.DataSource)
                Else
                    cmdOK.Enabled = False
                    cmdOK.Tag = "Disabled"
                    MsgBox("Die Eingabe war nicht korrekt! Bitte geben Sie nur Zahlen ein!", MsgBoxStyle.Exclamation, "Eingabefehler...")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dgEdit_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgEdit.CellContentClick
        If e.ColumnIndex < 0 OrElse e.RowIndex < 0 Then Exit Sub
        If dgEdit.Columns(e.ColumnIndex).Name = colSel.Name Then
            Dim nVal As Boolean = CBool(dgEdit.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
            ' Flips the value here and then re-checks selection straight away.
            dgEdit.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not nVal
            Call CheckSelected()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dgEdit_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgEdit.DataError
        Try
            If e.ColumnIndex < 0 OrElse e.RowIndex < 0 Then Exit Sub
            If dgEdit.Columns(e.ColumnIndex).Name = colAnz.Name Then
                cmdOK.Enabled = False
                MsgBox("Die Eingabe war nicht korrekt! Bitte geben Sie nur Zahlen ein!", MsgBoxStyle.Exclamation, "Eingabefehler...")
            End If
        Catch ex As Exception
        End Try
        ' Suppresses the grid's default handling of the failed conversion.
        e.Cancel = True
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Dim cmdCopy As System.Data.Common.DbCommand = Nothing
        Dim trans As System.Data.Common.DbTransaction = Nothing
        Dim copied As Boolean = False
        Try
            m_DataSource.OpenConnection()
            cmdCopy = m_DataSource.Connection.CreateCommand
            ' A single transaction covers every copy, so one failure rolls back all copies from
            ' this click.
            trans = m_DataSource.Connection.BeginTransaction()
            cmdCopy.Transaction = trans
            For Each dRow As DataRow In dgEdit.DataSource.Rows
                If dRow("Selected") = True Then
                    Dim BlattNrs() As String = dRow("BlattNr").ToString.Split(New String() {";"}, StringSplitOptions.RemoveEmptyEntries)
                    For Each BlattNr As String In BlattNrs
                        ' Source is the constructor's area, sub-area and sheet; the target is the
                        ' row's sub-area under one of its computed numbers.
                        Call GDBBLL.CopyBlattNr(cmdCopy, m_EnBerID, m_UEnBerID, m_BlattNr, m_EnBerID, dRow("UEnBereichID"), BlattNr, m_GDBType)

                    Next
                End If
            Next
            trans.Commit()
            copied = True
        Catch ex As Exception
            If trans IsNot Nothing Then trans.Rollback()
            MsgBox("Fehler beim kopieren der Datenblätter!", MsgBoxStyle.Critical, "Fehler...")
        End Try
        If trans IsNot Nothing Then trans.Dispose()
        If cmdCopy IsNot Nothing Then cmdCopy.Dispose()
        If m_DataSource IsNot Nothing Then m_DataSource.CloseConnection()
        ' OK is reported only after a commit; on failure the dialog still closes, but returns
        ' Cancel.
        Me.DialogResult = If(copied, DialogResult.OK, DialogResult.Cancel)
        Me.Close()
    End Sub

#End Region

End Class
