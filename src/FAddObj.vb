' Form that adds one row to t_objekt under the m_LiegID passed to the constructor. On load it
' suggests the next object ID from the highest objid already stored for that m_LiegID. The create
' button then validates the ID and name, and Speichern checks for a duplicate before inserting the
' row. The button starts disabled, and edits to the ID or name enable it.
Imports TORTERIO.XMLStructure

Public Class FAddObj

    Private m_ds As TORTERIODataSource
    Private m_LiegID As String = ""
    Private m_Wirtschaftskoerper As String = ""

    Public Sub New(ds As TORTERIODataSource, LiegId As String, Wirtschaftskoerper As String)
        InitializeComponent()
        m_ds = ds
        m_LiegID = LiegId
        m_Wirtschaftskoerper = Wirtschaftskoerper
    End Sub

    ''' <summary>
    ''' Doubles single quotes so values can sit inside quoted SQL literals; Nothing becomes an empty
    ''' string.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        Return If(value, "").Replace("'", "''")
    End Function

    Private Sub FAddObj_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            lbObjAdd.Text = "Objekt zur Liegenschaft (" & m_Wirtschaftskoerper & " (" & m_LiegID & ")) hinzufügen"
            tbBezeichnung.Text = m_Wirtschaftskoerper

            ' Runs after the name assignment above, so that assignment's TextChanged does not
            ' leave the button enabled; the ID assignment below can enable it again.
            cmdAnlegen.Enabled = False

            'Objid auto. anlegen
            Dim cmpStr As String = "select max(objid) as maxcnt from t_objekt " &
                        "where liegid='" & SqlText(m_LiegID) & "'"
            Dim dtObjId As DataTable = m_ds.RunQuery(cmpStr)
            Dim ObjIdNr As String = ""
            If IsDBNull(dtObjId.Rows(0)("maxcnt")) Then
                ObjIdNr = "001"
            ElseIf IsNumeric(dtObjId.Rows(0)("maxcnt")) Then
                ' Example: a max of 7 gives "0008", cut to "008" below; a max of 12 gives "00013",
                ' cut to "013". A max of 999 yields "000", which the save check rejects.
                ObjIdNr = "000" & (dtObjId.Rows(0)("maxcnt") + 1)
            Else
                ' A non-numeric max leaves the ID empty for the user to fill in.
                ObjIdNr = ""
            End If
            tbObjID.Text = Microsoft.VisualBasic.Right(ObjIdNr.ToString(), 3)

        Catch ex As Exception
            MsgBox("Fehler beim Laden. " & ex.Message, MsgBoxStyle.Critical)

        End Try
    End Sub

    Private Sub cmdAbbruch_Click(sender As Object, e As EventArgs) Handles cmdAbbruch.Click
        Me.Close()
    End Sub

    Private Sub cmdAnlegen_Click(sender As Object, e As EventArgs) Handles cmdAnlegen.Click
        ' Saving runs only with a non-empty name and an ID of exactly three digits above zero.
        If tbObjID.Text <> String.Empty AndAlso tbBezeichnung.Text.ToString <> String.Empty AndAlso tbObjID.Text.ToString.Length = 3 AndAlso System.Text.RegularExpressions.Regex.IsMatch(tbObjID.Text, "^[0-9]{3}\z") AndAlso tbObjID.Text <> "000" Then
            ' On failure Speichern has already shown its own message, so the form stays open for
            ' correction.
            If Me.Speichern Then
                MsgBox("Objekt erfolgreich angelegt.", MsgBoxStyle.Information)
                Me.Close()
            End If
        Else
            MsgBox("Objekt-ID muß numerisch (Länge 3) und größer 0 sein. " & vbCrLf & "Objekt-ID und Bezeichnung müssen ausgefüllt sein.", MsgBoxStyle.Exclamation)
        End If

    End Sub

    Private Function Speichern() As Boolean
        Try

            'obj-id überprüfen , es darf kein duplikat entstehen
            Dim cmpStrCheck As String = "select objid from t_objekt " &
                                "where liegid='" & SqlText(m_LiegID) & "' and objid='" & SqlText(tbObjID.Text.ToString) & "'"
            Dim dt As DataTable = m_ds.RunQuery(cmpStrCheck)

            ' No matching row means the ID is free within this m_LiegID.
            If dt.Rows.Count = 0 Then
                Dim cmpStr As String = "insert into t_objekt(liegid,objid,bez,nutz,strasse,hausnr) values"
                cmpStr &= "('" & SqlText(m_LiegID) & "','" & SqlText(tbObjID.Text.ToString) & "','" & SqlText(tbBezeichnung.Text.ToString) & "','" & SqlText(tbNutz.Text.ToString) & "','" & SqlText(tbStrasse.Text.ToString) & "','" & SqlText(tbHausnr.Text.ToString) & "')"
                m_ds.ExcecuteNonQuery(cmpStr)
                Return True
            Else
                MsgBox("Objekt-ID bereits vorhanden." & vbCrLf & "Bitte geben Sie eine Andere Objekt-ID ein.", MsgBoxStyle.Exclamation)
                Return False
            End If

        Catch ex As Exception
            MsgBox("Fehler beim Speichern." & ex.Message, MsgBoxStyle.Critical)
            ' Query or insert errors are reported and return False, keeping the form open.
            Return False

        End Try

    End Function

    Private Sub tbObjID_TextChanged(sender As Object, e As EventArgs) Handles tbObjID.TextChanged
        ' The button is never disabled again here, so emptied fields are caught by the click
        ' validation instead.
        cmdAnlegen.Enabled = True

    End Sub

    Private Sub tbBezeichnung_TextChanged(sender As Object, e As EventArgs) Handles tbBezeichnung.TextChanged
        cmdAnlegen.Enabled = True

    End Sub
End Class
