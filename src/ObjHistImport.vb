' Imports the "Erhebung" sheet of an Excel workbook, started through late-bound COM automation,
' into the SQL table T_OBJEKT_HISTORIE. Import reads the sheet row by row and fills an in-memory
' table built by CreateTable, adding one row per ID through CreateRow. BulkInsert then writes that
' table in one pass over Datasource's connection. Datasource must be set, through the constructor
' or the property, before Import is called. Errors are only shown as message boxes, never thrown
' to the caller.
Imports System.IO
Imports TORTERIO.XMLStructure

''' <summary>Objekthistorie-Import</summary>
Public Class ObjHistImport

    Public Property Datasource As TORTERIODataSource

    Public Sub New()
    End Sub

    Public Sub New(datasource As TORTERIODataSource)
        Me.Datasource = datasource
    End Sub

    ''' <summary>
    ''' The excel parameter is the workbook path; the Excel instance is started before the Try so
    ''' that Finally can always quit it.
    ''' </summary>
    Public Sub Import(excel As String)
        'Excel starten und Application-Objekt holen
        Dim oXL As Object = CreateObject("Excel.Application") ' Excel.Application
        Dim oWB As Object 'Excel.Workbook
        Dim oSheet As Object 'Excel.Worksheet
        Try
            If File.Exists(excel) And Datasource IsNot Nothing Then
                oWB = oXL.Workbooks.Open(excel)
                oSheet = Nothing

                'Tabelle für die Historie
                Dim t As DataTable = Me.CreateTable

                'Konstanten
                Dim sheetErhebung As String = "Erhebung"    'Tabellenblatt "Erhebung"
                Dim colLIEGID As String = "AP"              'Spaltenbezeichung LiegenschaftsID
                Dim colObjNr As String = "C"                'Spaltenbezeichung Objektnummer
                Dim colProjektnummer As String = "E"        'Spaltenbezeichung Projektnummer

                Dim intRowStart As Integer = 2              'Startwert
                Dim rowStart As Object = Nothing

                ' The sheet name is matched case-insensitively, so a sheet named "ERHEBUNG" also
                ' counts; if no sheet matches, nothing is inserted and no message appears.
                For Each ws As Object In oXL.Worksheets
                    If ws.Name.ToLower = sheetErhebung.ToLower Then
                        oSheet = ws
                        Exit For
                    End If
                Next

                If oSheet IsNot Nothing Then
                    'Header sind fix (Zeile 1)
                    rowStart = oSheet.Cells(intRowStart, colObjNr)
                    ' Reading stops at the first row whose column C is empty, so a blank row ends
                    ' the import even if data follows it.
                    Do While rowStart.Value IsNot Nothing
                        Dim liegId As String = rowStart.Value.ToString
                        rowStart = oSheet.Cells(intRowStart, colProjektnummer)
                        ' An empty cell gives an empty project number.
                        Dim prnr As String = If(rowStart.Value, String.Empty).ToString

                        ' The IM, BIS and EREIGNIS values stay empty for every imported row.
                        Dim von As String = String.Empty
                        Dim bis As String = String.Empty
                        Dim objId As String = oSheet.Cells(intRowStart, colLIEGID).Value
                        Dim ereignis As String = String.Empty
                        Dim liegId_s() As String = Nothing
                        If objId IsNot Nothing Then
                            ' Semicolons are turned into commas so both separators split the same
                            ' way. For example, "12;34, 56" gives "12", "34" and " 56", and
                            ' CreateRow trims the last one to "56". A trailing separator, as in
                            ' "12;", adds a row with an empty OBJID.
                            objId = objId.ToString.Replace(";", ",")
                            liegId_s = objId.Split(",")
                            For Each obj As String In liegId_s
                                Me.CreateRow(t, liegId, obj, von, bis, ereignis, prnr)
                            Next
                        Else
                            'Eine Zeile erzeugen, wenn keine ObjektID erfasst ist (Aus Note: Basis für die Objektbeziehung, wenn leer, dann kein Anbieter)
                            Me.CreateRow(t, liegId, String.Empty, von, bis, ereignis, prnr)
                        End If

                        intRowStart += 1
                        rowStart = oSheet.Cells(intRowStart, colObjNr)
                    Loop

                    'Bulkinsert
                    Me.BulkInsert("T_OBJEKT_HISTORIE", t)
                End If
            Else
                MsgBox($"Die Datei ""{excel}"" existiert nicht!", vbInformation)
            End If
        Catch ex As Exception
            MsgBox($"Fehler beim Import!{vbCrLf}{ex.ToString}", vbExclamation)
        Finally
            If oXL Is Nothing = False Then oXL.Quit()
        End Try
    End Sub

    Private Function CreateTable() As DataTable
        Dim result As DataTable = New DataTable("Historie")
        result.Columns.Add(New DataColumn("ID", System.Type.GetType("System.Int32")))
        result.Columns.Add(New DataColumn("LIEGID", System.Type.GetType("System.String")))
        result.Columns.Add(New DataColumn("OBJID", System.Type.GetType("System.String")))
        result.Columns.Add(New DataColumn("IM", System.Type.GetType("System.String")))
        result.Columns.Add(New DataColumn("BIS", System.Type.GetType("System.String")))
        result.Columns.Add(New DataColumn("EREIGNIS", System.Type.GetType("System.String")))
        result.Columns.Add(New DataColumn("PROJEKTNUMMER", System.Type.GetType("System.String")))
        Return result
    End Function

    ''' <summary>
    ''' Adds the row to Table as well as returning it, so callers may ignore the return value. Every
    ''' value is trimmed, so no argument may be Nothing.
    ''' </summary>
    Private Function CreateRow(Table As DataTable, liegID As String, objID As String, von As String, bis As String, ereignis As String, prnr As String) As DataRow
        Dim NewRow As DataRow = Table.NewRow

        ' DBNull is used because ID is not filled from the sheet.
        NewRow("ID") = DBNull.Value
        NewRow("LIEGID") = liegID.Trim
        NewRow("OBJID") = objID.Trim
        NewRow("IM") = von.Trim
        NewRow("BIS") = bis.Trim
        NewRow("EREIGNIS") = ereignis.Trim
        NewRow("PROJEKTNUMMER") = prnr.Trim

        Table.Rows.Add(NewRow)
        Return NewRow
    End Function

    ''' <summary>
    ''' No column mappings are set, so columns go by position; CreateTable's column order must match
    ''' the destination table. Import ignores the returned flag.
    ''' </summary>
    Private Function BulkInsert(TableName As String, Table As DataTable) As Boolean
        Dim result As Boolean = False
        Try
            'Bulkinsert
            Dim bulkCopy As New SqlClient.SqlBulkCopy(DirectCast(Datasource.Connection, SqlClient.SqlConnection), SqlClient.SqlBulkCopyOptions.TableLock, Nothing)
            bulkCopy.DestinationTableName = TableName
            bulkCopy.WriteToServer(Table)

            result = True

        Catch ex As Exception
            MsgBox($"Fehler beim Bulkinsert!{vbCrLf}{ex.ToString}", vbExclamation)
        End Try

        Return result
    End Function

End Class
