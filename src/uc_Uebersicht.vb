' A user control that, when built, reads every sub-energy-area row of one energy area from the
' data source and shows the first five in numbered text boxes. It then fills summary boxes with
' the average room height, total area and row count over all rows. Data flows straight from the
' query result into the controls, and the menu prints the control as a form. Option Strict Off
' lets the summary lines assign numbers to Text without conversion.
Option Strict Off

Imports TORTERIO.XMLStructure


Public Class uc_Uebersicht

    'DieUebersicht bezieht sich auf den Raum/EnBereich,von dem aus er aufgerufen wurde
    'es sind maximal 5 Eintraege zugelassen

    Private m_EnBereichID As Integer
    Private m_dssql As TORTERIODataSource


    Public Sub New(ByVal dssql As TORTERIODataSource, ByVal EnBereichId As Integer)

        InitializeComponent()

        ' Rows are sorted by name, so the five listed are the first five alphabetically.
        Dim Sql = "SELECT * from T_Uenergiebereich WHERE EnBereichID =" & CStr(EnBereichId) & " order by UEnBereich_Benennung"

        Try

            dssql.OpenConnection()

            Dim dtZones As System.Data.DataTable = dssql.RunQuery(Sql)


            Dim summeRaumhoehe As Double
            Dim summeFlaeche As Double

            ' Rows fill the text boxes by position, suffixes 1 to 5; the designer creates only
            ' five of each, so rows beyond the fifth count in the summary but are not listed.
            For n = 0 To dtZones.Rows.Count - 1

                Dim dr As System.Data.DataRow = dtZones.Rows(n)
                If n < 5 Then
                    ' DirectCast throws if a numbered box is missing, and the Catch block then
                    ' reports it.
                    Dim Benennung As TextBox = DirectCast(Me.Controls("txtUbs_Benennung" + CStr(n + 1)), TextBox)
                    Dim Abkuerzung As TextBox = DirectCast(Me.Controls("txtUbs_Abkuerzung" + CStr(n + 1)), TextBox)
                    Dim Flaeche As TextBox = DirectCast(Me.Controls("txtUbs_Flaeche" + CStr(n + 1)), TextBox)
                    Dim Raumhoehe As TextBox = DirectCast(Me.Controls("txtUbs_Raumhoehe" + CStr(n + 1)), TextBox)

                    Benennung.Text = dr.Item("UenBereich_Benennung").ToString
                    Abkuerzung.Text = dr.Item("UenBereich_Benennung_kurz").ToString
                    Flaeche.Text = dr.Item("UenBereich_beh_Flaeche").ToString
                    Raumhoehe.Text = dr.Item("UenBereich_durchsch_RH").ToString
                End If
                ' Val gives 0 for empty or non-numeric values, so such rows add nothing to the
                ' sums but still count in the average's divisor.
                summeRaumhoehe = summeRaumhoehe + Val(dr.Item("uenBereich_durchsch_RH"))
                summeFlaeche = summeFlaeche + Val(dr.Item("uenBereich_beh_Flaeche"))

            Next

            ' With no rows the summary boxes keep their designer text, and division by zero is
            ' avoided.
            If dtZones.Rows.Count > 0 Then
                ' Example: heights 2.5 and 3.0 give 5.5 / 2 = 2.75, shown with two decimals in the
                ' current culture.
                txtUbs_durchRH.Text = Format(summeRaumhoehe / dtZones.Rows.Count, "N2")
                txtUbs_SummeFlaeche.Text = summeFlaeche
                txtUbs_AnzahlEinzelGeb.Text = dtZones.Rows.Count

            End If

            dssql.CloseConnection()

        Catch ex As Exception

            ' The connection is closed before the message appears, and boxes filled before the
            ' error keep their values.
            If Not dssql Is Nothing Then dssql.CloseConnection()
            MessageBox.Show(ex.Message)

        End Try


    End Sub

    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click

        Dim printForm = New FormPrinting.FormPrinting(Me)
        printForm.TextBoxBoxed = False
        printForm.LabelInBold = False
        printForm.PageNumbering = False
        printForm.PageNumberingFormat = "Seite: {0}"
        printForm.Print()

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs)

    End Sub

End Class
