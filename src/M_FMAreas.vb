' Fills a summary ListView for one LiegId with counts and area figures fetched through
' FMLiegenschaftsLayer, writing each figure into an existing ListViewItem found by a fixed key.
' The data source connection is opened once, every query runs inside one Try, and the connection
' is closed afterwards. Empty or missing results fall back to "0", "0 m²" or a placeholder text.
' The private helpers copy table rows into one item and sum products of two numbers parsed from an
' attribute text, which relies on ReplaceNonNumericChars.
Imports TORTERIO
Imports TORTERIO.BLL

Module M_FMAreas

    Public Sub FillFMAreaList(ByVal Context As String, ByVal LiegId As String, ByVal ds As XMLStructure.TORTERIODataSource, ByVal lv As ListView)
    End Sub

    ''' <summary>
    ''' Does nothing when ds is Nothing. Items are looked up by key, and ListView returns Nothing
    ''' for an unknown key, so the list must already hold every key used here. Otherwise the
    ''' resulting exception is logged by the Catch and all later figures keep their old text. The
    ''' blocks share dt and dummy, and each block reassigns them before reading them.
    ''' </summary>
    Public Sub FillFMAreaList(ByVal LiegId As String, ByVal lv As ListView, ByVal ds As XMLStructure.TORTERIODataSource)
        If ds IsNot Nothing Then
            ds.OpenConnection()
            Try
                ds.Connection.CreateCommand()
                Dim dt As DataTable

                Dim dummy As Object = Nothing

                ' Fl. Fenster
                dt = FMLiegenschaftsLayer.GetData_FensterSum(ds, LiegId)
                ' Window and door sums both start at 0, so an empty result still shows "0,00 m²"
                ' rather than keeping stale text.
                Dim Dummy_Summe As Double = 0
                If dt.Rows.Count > 0 Then
                    Dummy_Summe = dt.Rows(0)("summe")
                    ' The first row carries both the count ("cnt"), shown as the item text, and
                    ' the sum ("summe"), shown in the second column.
                    lv.Items("lviFenster").Text = dt.Rows(0)("cnt")
                Else
                    lv.Items("lviFenster").Text = "0"
                End If
                ' SubItems(0) is the item's own text, so a count below 2 means the area column
                ' does not exist yet. Adding it only then keeps repeated calls from appending
                ' extra columns.
                If lv.Items("lviFenster").SubItems.Count < 2 Then lv.Items("lviFenster").SubItems.Add("")
                ' The raw sum is divided by 10000 before display. For example, a summe of 25000
                ' becomes 2.5 and is shown with two decimals as "2.50 m²", using the current
                ' culture's separator.
                lv.Items("lviFenster").SubItems(1).Text = Format(Dummy_Summe / 10000, "N2") & " m²"

                'Türen
                dt = FMLiegenschaftsLayer.GetData_TuerenSum(ds, LiegId)
                Dummy_Summe = 0
                If dt.Rows.Count > 0 Then
                    Dummy_Summe = dt.Rows(0)("summe")
                    lv.Items("lviTueren").Text = dt.Rows(0)("cnt")
                Else
                    lv.Items("lviTueren").Text = "0"
                End If
                If lv.Items("lviTueren").SubItems.Count < 2 Then lv.Items("lviTueren").SubItems.Add("")
                lv.Items("lviTueren").SubItems(1).Text = Format(Dummy_Summe / 10000, "N2") & " m²"

                '"Liegenschaftsfläche
                dt = FMLiegenschaftsLayer.GetData(88, LiegId, ds)
                ' The numeric first argument selects which stored figure GetData returns. The
                ' value is read from column 1 of the first row, and a Nothing or empty table shows
                ' "0 m²".
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    lv.Items("lviLiegArea").Text = Format(dt.Rows(0).Item(1), "N2") & " m²"
                Else
                    lv.Items("lviLiegArea").Text = "0 m²"
                End If

                'Bebaute Fläche
                dt = FMLiegenschaftsLayer.GetData(89, LiegId, ds)
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    lv.Items("lviBebauArea").Text = Format(dt.Rows(0).Item(1), "N2") & " m²"
                Else
                    lv.Items("lviBebauArea").Text = "0 m²"
                End If


                '" Unbebaute Fläche
                dt = FMLiegenschaftsLayer.GetData(90, LiegId, ds)
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    lv.Items("lviUnterArea").Text = Format(dt.Rows(0).Item(1), "N2") & " m²"
                Else
                    lv.Items("lviUnterArea").Text = "0 m²"
                End If

                ' BGF
                dt = FMLiegenschaftsLayer.GetData(61, LiegId, ds)
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    lv.Items("lviBGF").Text = Format(dt.Rows(0).Item(1), "N2") & " m²"
                Else
                    lv.Items("lviBGF").Text = "0 m²"
                End If

                ' NGF
                dt = FMLiegenschaftsLayer.GetData(49, LiegId, ds)
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    lv.Items("lviNGF").Text = Format(dt.Rows(0).Item(1), "N2") & " m²"
                Else
                    lv.Items("lviNGF").Text = "0 m²"
                End If

                ' Dachfläche
                dt = FMLiegenschaftsLayer.GetData(41, LiegId, ds)
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    lv.Items("lviDachF").Text = Format(dt.Rows(0).Item(1), "N2") & " m²"
                Else
                    lv.Items("lviDachF").Text = "0 m²"
                End If

                ' Grundstücksfläche
                dt = FMLiegenschaftsLayer.GetData(206, LiegId, ds)
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    lv.Items("lviGrundF").Text = Format(dt.Rows(0).Item(1), "N2") & " m²"
                Else
                    lv.Items("lviGrundF").Text = "0 m²"
                End If


                'Befestigte Fläche
                dt = FMLiegenschaftsLayer.GetData_BefestigteFlaeche(ds, LiegId)
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    ' The "summe_new" value wins when it is not DBNull, "summe_old" is the
                    ' fallback, and "0 m²" is shown when both are DBNull.
                    If Not IsDBNull(dt.Rows(0).Item("summe_new")) Then
                        lv.Items("lviBefestArea").Text = Format(dt.Rows(0).Item("summe_new"), "N2") & " m²"
                    ElseIf Not IsDBNull(dt.Rows(0).Item("summe_old")) Then
                        lv.Items("lviBefestArea").Text = Format(dt.Rows(0).Item("summe_old"), "N2") & " m²"
                    Else
                        lv.Items("lviBefestArea").Text = "0 m²"
                    End If
                Else
                    lv.Items("lviBefestArea").Text = "0 m²"
                End If


                'Grünfläche
                dt = FMLiegenschaftsLayer.GetData_GruenFlaeche(ds, LiegId)
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    If Not IsDBNull(dt.Rows(0).Item("summe_new")) Then
                        lv.Items("lviGruenArea").Text = Format(dt.Rows(0).Item("summe_new"), "N2") & " m²"
                    ElseIf Not IsDBNull(dt.Rows(0).Item("summe_old")) Then
                        lv.Items("lviGruenArea").Text = Format(dt.Rows(0).Item("summe_old"), "N2") & " m²"
                    Else
                        lv.Items("lviGruenArea").Text = "0 m²"
                    End If
                Else
                    lv.Items("lviGruenArea").Text = "0 m²"
                End If


                'Parkplatzfläche
                dummy = FMLiegenschaftsLayer.GetData_ParkplatzFlaeche(ds, LiegId)
                ' The parking area comes back as a single value rather than a table. It is
                ' formatted only if it is numeric, so any other value shows "0 m²".
                If dummy IsNot Nothing AndAlso IsNumeric(dummy) Then
                    lv.Items("lviParkArea").Text = Format(dummy, "N2") & " m²"
                Else
                    lv.Items("lviParkArea").Text = "0 m²"
                End If

                'MItarbeiter intern
                dummy = FMLiegenschaftsLayer.GetData_MitarbeiterIntern(ds, LiegId)
                ' Any non-Nothing result is shown as it is, without number formatting; only
                ' Nothing produces the placeholder text.
                If dummy IsNot Nothing Then
                    lv.Items("lviMitInt").Text = dummy
                Else
                    lv.Items("lviMitInt").Text = "Noch keine Angaben!"
                End If

                'MItarbeiter extern
                dummy = FMLiegenschaftsLayer.GetData_MitarbeiterExtern(ds, LiegId)
                If dummy IsNot Nothing Then
                    lv.Items("lviMitExt").Text = dummy
                Else
                    lv.Items("lviMitExt").Text = "Noch keine Angaben!"
                End If


            Catch ex As Exception
                ' The error is logged and swallowed, so the caller does not see the exception and
                ' the items filled so far keep their new values.
                LogHandler.ShowError(GetType(M_FMAreas), "Fehler beim Auslesen der Daten " & ControlChars.CrLf & ex.Message, ex)
            End Try
            ' This sits after the Try block, and the Catch does not rethrow, so the connection is
            ' closed on both success and failure.
            ds.CloseConnection()
        End If
    End Sub

    ''' <summary>
    ''' Copies each row into the one item: column 0 becomes the item text with Col1F, column 1 uses
    ''' Col2F, column 2 uses Col3F, and later columns use no format. Every value column gets " m²"
    ''' appended. With several rows, each row overwrites the same item, so the last row's values
    ''' remain.
    ''' </summary>
    Private Sub FillLV(ByVal dt As DataTable, ByVal lvi As ListViewItem, Optional ByVal Col1F As String = "", Optional ByVal Col2F As String = "", Optional ByVal Col3F As String = "")
        If dt IsNot Nothing Then
            For Each dr As DataRow In dt.Rows
                lvi.Text = Format(dr.Item(0), Col1F)

                For i = 1 To dt.Columns.Count - 1
                    Dim F As String = ""
                    Select Case i
                        Case 0
                            F = Col1F
                        Case 1
                            F = Col2F
                        Case 2
                            F = Col3F
                    End Select
                    ' Adds the subitem when that column does not exist yet, and otherwise
                    ' overwrites its text, so calling this again does not grow the item.
                    If lvi.SubItems.Count <= i Then
                        lvi.SubItems.Add(Format(dr.Item(i), F) & " m²")
                    Else
                        lvi.SubItems(i).Text = Format(dr.Item(i), F) & " m²"
                    End If
                Next
            Next
        End If
    End Sub


    ''' <summary>
    ''' Walks the string one character at a time and replaces every character outside "0"–"9" with
    ''' ReplacementChar. With a one-character replacement the length is unchanged, so "120cm"
    ''' becomes "120;;".
    ''' </summary>
    Private Function ReplaceNonNumericChars(ByVal strInp As String, ByVal ReplacementChar As String) As String
        Dim strRes As String = strInp
        For I = 1 To strRes.Length
            If Asc(Mid(strRes, I, 1)) < Asc("0") OrElse Asc(Mid(strRes, I, 1)) > Asc("9") Then
                strRes = strRes.Substring(0, (I - CInt(IIf(I > 0, 1, 0)))) & ReplacementChar & strRes.Substring(I)
            End If
        Next

        Return strRes
    End Function

    ''' <summary>
    ''' For each row, reads two values from the "Attributes" text, the text after Att1 and after
    ''' Att2 up to the next end marker. It turns each value into a number, multiplies the two, and
    ''' adds the products. A row adds nothing unless both values could be read as numbers.
    ''' </summary>
    Private Function SumByAttributes(ByVal dt As DataTable, ByVal Att1 As String, ByVal Att2 As String) As Double
        Dim retval As Double = 0

        For Each dataRow As DataRow In dt.Rows

            Dim attributes As String = dataRow.Item("Attributes")
            Dim attcount As Integer = Att1.Length
            Dim attstart As Integer = attributes.IndexOf(Att1)
            ' "\n" here is the two characters backslash and n, because VB strings have no escape
            ' sequences. For Attributes "Breite=120\nHoehe=80\n" and Att1 "Breite=", attstart is
            ' 0, attcount is 7 and attend is 10.
            Dim attend As Integer = attributes.IndexOf("\n", attstart)
            ' Continuing that example, Substring(7, 3) yields "120".
            Dim attributeValue1 As String = attributes.Substring(attstart + attcount, attend - (attstart + attcount))
            attcount = Att2.Length
            attstart = attributes.IndexOf(Att2)
            attend = attributes.IndexOf("\n", attstart)
            Dim attributeValue2 As String = attributes.Substring(attstart + attcount, attend - (attstart + attcount))
            Dim isF1ok As Boolean = False
            Dim isF2ok As Boolean = False
            If IsNumeric(attributeValue1) Then
                isF1ok = True
            Else
                ' For a value that is not numeric, non-digits become ";" and runs of ";" are
                ' collapsed. The first piece that IsNumeric accepts is taken. For example, "120cm"
                ' becomes "120;;", then "120;", which splits into "120" and "", so 120 is used.
                Dim dummyc As String = ReplaceNonNumericChars(attributeValue1, ";")
                While dummyc.IndexOf(";;") > 0
                    dummyc = dummyc.Replace(";;", ";")
                End While
                Dim ael() As String = dummyc.Split(";")
                If ael.Length > 0 Then
                    For Each dts As String In ael
                        dummyc = dts
                        If IsNumeric(dummyc) Then
                            ' Val keeps only the digits of that piece, so the value becomes a
                            ' plain integer string before the multiplication.
                            attributeValue1 = Val(dummyc)
                            isF1ok = True
                            Exit For
                        End If
                    Next
                End If
            End If

            If IsNumeric(attributeValue2) Then
                isF2ok = True
            Else
                Dim dummyc As String = ReplaceNonNumericChars(attributeValue2, ";")
                While dummyc.IndexOf(";;") > 0
                    dummyc = dummyc.Replace(";;", ";")
                End While
                Dim ael() As String = dummyc.Split(";")
                If ael.Length > 0 Then
                    For Each dts As String In ael
                        dummyc = dts
                        If IsNumeric(dummyc) Then
                            attributeValue2 = Val(dummyc)
                            isF2ok = True
                            Exit For
                        End If
                    Next
                End If
            End If

            If isF1ok Then
                If isF2ok Then
                    ' The product of both values is added only when both parsed. For example, 120
                    ' and 80 add 9600 to the total.
                    retval = retval + (Val(attributeValue1) * Val(attributeValue2))
                End If
            End If
        Next
        Return retval
    End Function

End Module
