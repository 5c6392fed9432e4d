' Creates or edits one Grundbuch entry through FMLDB, using the data source given to the
' constructor. The constructor stores the source, the NeuBearbeiten mode and the GB number, and
' passes the source to the UcSelectLDB1 selector. On load, edit mode locks the selector and the
' number box and fills the text boxes from the matching row. Saving inserts under the selected KG
' or updates, and clears the fields when the call returns True.
Imports TORTERIO
Imports TORTERIO.XMLStructure
Imports TORTERIO.BLL

Public Class FAddEditGB
    Inherits System.Windows.Forms.Form

    Private m_ds As TORTERIODataSource
    ''' <summary>
    ''' Load and Save both branch on this; a value other than Neu or Bearbeiten prefills nothing and
    ''' saves nothing.
    ''' </summary>
    Private m_status As NeuBearbeiten
    Private m_GBnr As String


    Public Sub New(ByVal ds As TORTERIODataSource, ByVal Status As NeuBearbeiten, ByVal GBNR As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        m_ds = ds
        m_status = Status
        m_GBnr = GBNR

        UcSelectLDB1.DataSource = m_ds

    End Sub

    Private Sub FAddEditKG_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            If m_status = NeuBearbeiten.Bearbeiten Then

                UcSelectLDB1.cmbBDL.Enabled = False
                UcSelectLDB1.cmbBEZ.Enabled = False
                UcSelectLDB1.cmbGEM.Enabled = False
                UcSelectLDB1.cmbKG.Enabled = False

                tbGBnr.ReadOnly = True
                Dim dt As DataTable = FMLDB.SelectGBDatenByGBnr(m_ds, m_GBnr)
                ' With no matching row the boxes stay empty, yet saving stays enabled.
                If dt.Rows.Count > 0 Then
                    Me.tbGBnr.Text = dt.Rows(0)("gbnr").ToString
                    Me.tbGBbez.Text = dt.Rows(0)("gbbez").ToString
                    Me.tbGBAnmerkung.Text = dt.Rows(0)("anmerkung").ToString
                End If

            End If

        Catch ex As Exception
            LogHandler.LogError(GetType(FAddEditGB), "Fehler beim Laden", ex)
            MsgBox("Der Eintrag konnte nicht geladen werden.", MsgBoxStyle.Exclamation)
            ' Disabling save stops an entry that failed to load from being written back.
            cmdSave.Enabled = False
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Try

            ' Anmerkung may stay empty; only number and description are required.
            If tbGBbez.Text.ToString <> String.Empty AndAlso tbGBnr.Text.ToString <> String.Empty Then

                If m_status = NeuBearbeiten.Neu Then
                    If FMLDB.InsertGrundbuch(m_ds, CStr(UcSelectLDB1.cmbKG.SelectedValue), tbGBnr.Text.ToString, tbGBbez.Text.ToString, tbGBAnmerkung.Text.ToString) = True Then
                        Me.tbGBAnmerkung.Text = "" : Me.tbGBbez.Text = "" : Me.tbGBnr.Text = ""
                    End If
                ElseIf m_status = NeuBearbeiten.Bearbeiten Then
                    If FMLDB.UpdateGrundbuch(m_ds, "", tbGBnr.Text.ToString, tbGBbez.Text.ToString, tbGBAnmerkung.Text.ToString) = True Then
                        Me.tbGBAnmerkung.Text = "" : Me.tbGBbez.Text = "" : Me.tbGBnr.Text = ""
                    End If
                End If ' m_status = ...

            Else
                MsgBox("Textboxen müssen ausgefüllt werden.", MsgBoxStyle.Information)
            End If

        Catch ex As Exception
            ' Save errors are only logged, so the user sees no message and the fields keep their
            ' text.
            LogHandler.LogError(GetType(FAddEditKG), "Fehler beim Speichern", ex)
        End Try

    End Sub
End Class
