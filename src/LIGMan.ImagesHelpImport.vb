' Part of a plug-in user control for property records. It loads stored documents and corrects the
' orientation of pictures, optionally resizing them, then returns either the bytes or a local file
' URL. It sets the grid's context menu according to write permission and runs two spreadsheet
' imports. Each import opens a workbook through Excel automation, copies a fixed cell block into
' an array, and reads rows from the second row until both of its first two cells are empty,
' inserting property, object and project-tree rows through InsertUpateManager. InsertUpdate adds
' the shared default columns that each project-tree insert in the first import gets before
' PerformInsert.
Imports TORTERIO
Imports TORTERIO.PlugInLib
Imports TORTERIO.XMLStructure
Imports TORTERIO.BLL
Imports TORTERIO.BLL.Common
Imports TORTERIO.BLL.Documents
Imports TORTERIO.BLL.Prescriptions
Imports TORTERIO.BLL.FMDocuments
Imports System.Math

Imports System.IO

Partial Public Class LIGMan
    Inherits TORTERIO.PlugInLib.AbstractPlugInUC


	Public Function ThumbnailCallback() As Boolean
			Return False
        End Function

    ''' <summary>
    ''' Loads the document through DocumentHelper.GetDocumentWeb and, when its stored extension
    ''' marks it as a picture, replaces its data with an orientation-corrected copy, resized to size
    ''' when a size is given; other documents come back unchanged.
    ''' </summary>
    Private Function GetDocumentImageCorrected(ByVal ds As TORTERIODataSource, ByVal docid As Integer, ByVal size As Size?) As Byte()
        Dim destDoc As Document = DocumentHelper.GetDocumentWeb(docid, ds, True)
        ' The name passed to IsPicture is a fresh GUID plus the stored extension, so only the
        ' extension of the document's file takes part in the test.
        If (IsPicture(Guid.NewGuid.ToString & Path.GetExtension(destDoc.DestFile))) Then
            If (size.HasValue) Then
                destDoc.Data = CorrectPictureOrientationAndResize(destDoc.Data, size.Value)
            Else
                destDoc.Data = CorrectPictureOrientation(destDoc.Data)
            End If
        End If
        Return destDoc.Data
    End Function
    Private Function GetPfadBild(ByVal ds As TORTERIODataSource, ByVal docid As Integer) As String
        Dim tmpstr As String = "select * from ixdoc where id =" & docid
        Dim tmpdt As DataTable = m_datasource.RunQuery(tmpstr)

        If tmpdt.Rows.Count > 0 Then
            Dim destdoc As Document = TORTERIO.BLL.Documents.DocumentHelper.LoadDocument(tmpdt.Rows(0)("id"), m_datasource)
            If destdoc.Data IsNot Nothing Then
                Dim ftpfile As String = TORTERIO.Utilites.Info.TempFolder
                ' A new GUID per call gives each call its own temp file, so earlier URLs keep
                ' pointing at their own copies.
                ftpfile = System.IO.Path.Combine(ftpfile, System.Guid.NewGuid.ToString & System.IO.Path.GetExtension(destdoc.DestFile))
                If (TORTERIO.BLL.FMDocuments.IsPicture(ftpfile)) Then
                    destdoc.Data = TORTERIO.BLL.FMDocuments.CorrectPictureOrientation(destdoc.Data)
                End If
                ' The file is saved after the correction, so the returned URL shows the corrected
                ' image.
                destdoc.Save(ftpfile)
                Return "file:///" & ftpfile
            Else
                Return "file:///" & tmpdt.Rows(0)("path") & "\" & tmpdt.Rows(0)("label") & "." & tmpdt.Rows(0)("ext")
            End If
        End If
    End Function

    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        PlugInManager.ShowHelp(Me, "ms-its:hilfesystem.chm::/Liegenschaftsmanagement.chm::/Liegenschaftsmanagement.htm#LiegUeberschrift")
    End Sub

    ''' <summary>
    ''' The add and delete items are only touched when write access is allowed: add is enabled, and
    ''' delete is enabled only while the grid has rows. Without write access, both keep whatever
    ''' state they already had.
    ''' </summary>
    Private Sub dgLIG_CellContextMenuStripNeeded(sender As Object, e As DataGridViewCellContextMenuStripNeededEventArgs) Handles dgLIG.CellContextMenuStripNeeded
        If Me.m_SecPolicy.AllowWrite Then
            mnuAddLieg.Enabled = True
            If (dgLIG.Rows.Count() = 0) Then
                mnuDelLieg.Enabled = False
            Else
                mnuDelLieg.Enabled = True
            End If
        End If

        e.ContextMenuStrip = cmnuLieg

        ' RowIndex is -1 for the column header, and a right-click on a real row also selects that
        ' row so that later menu actions see it.
        If (e.RowIndex >= 0) Then
            dgLIG.Rows(e.RowIndex).Selected = True
        End If
    End Sub

    Private Sub OnEditLDB(ByVal sender As Object, ByVal e As EventArgs)
        Dim tmpf As New FEditLDB(m_datasource)
        tmpf.ShowDialog()
    End Sub

    ''' <summary>
    ''' Handling DataError keeps the grid from showing its default error dialog for values it cannot
    ''' display or parse.
    ''' </summary>
    Private Sub dgLIG_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgLIG.DataError
        e.Cancel = False

    End Sub

    'Lorvato
    Private Sub cmnLiegLorvatoImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnLiegLorvatoImport.Click
        ' Runs the first import after a yes/no prompt. Row 1 of the sheet is a header. Columns 1
        ' and 2 give the customer and property names, column 3 gives the property address, and
        ' columns 4 onward alternate between object name and object address.
        Try
            If MsgBox("Wollen sie die daten importieren ?", vbQuestion + vbYesNo) = vbYes Then

                Dim xlApp
                xlApp = CreateObject("Excel.Application")
                xlApp.Visible = True 'options, otherwise it is invisible
                xlApp.Workbooks.Open("C:\temp\RKV-listeV5.xlsx")
                Dim xlbk
                xlbk = xlApp.Workbooks(1)
                Dim sh1
                sh1 = xlApp.Worksheets(1)
                Dim range1
                range1 = sh1.Range("A1")
                Dim value1 As Array
                value1 = sh1.UsedRange.Value2
                ' This replaces the UsedRange read above. Value2 of a range gives a 1-based array,
                ' here 100 rows by 26 columns, so GetUpperBound(1) below is 26.
                value1 = sh1.Range("A1:Z100").Value2

                Dim myRow As Integer = 2
                Do
                    ' An empty cell reads as Nothing, which VB's = treats as equal to
                    ' String.Empty. The loop stops at the first row with both name cells empty,
                    ' and in any case after row 100.
                    If value1(myRow, 1) = String.Empty AndAlso value1(myRow, 2) = String.Empty Then
                        Exit Do
                    Else
                        ' Insert LiegID
                        Dim tmpLiegID As String = BLL.FMCommon.GetMaxAutoIDFromTable(m_datasource, "T_Liegenschaft", "LiegId") + 1
                        ' The new property ID is the table maximum plus one, padded to six digits:
                        ' a maximum of 41 gives "42", then "0000000042", then "000042".
                        tmpLiegID = Strings.Right("00000000" & tmpLiegID, 6)
                        Dim im As New InsertUpateManager(m_datasource, "T_Liegenschaft")
                        im.AddDataParameter("liegid", tmpLiegID)
                        im.AddDataParameter("Objekttyp", value1(myRow, 1))
                        im.AddDataParameter("Wirtschaftskoerper", value1(myRow, 2))
                        Dim mystrArr() As String
                        If value1(myRow, 3) IsNot Nothing Then
                            ' The address is split on spaces, and only the first two parts are
                            ' used: "Hauptstrasse 5" gives strasse "Hauptstrasse" and hausnr "5",
                            ' while "Alte Gasse 3" gives "Alte" and "Gasse".
                            mystrArr = value1(myRow, 3).ToString.Split(" ")
                            im.AddDataParameter("strasse", mystrArr(0))
                            If (mystrArr.Length > 1) Then
                                im.AddDataParameter("hausnr", mystrArr(1))
                            End If
                        Else
                            im.AddDataParameter("strasse", "keine Adresse")
                        End If

                        ' Postal code, town and owner are the same fixed values for every imported
                        ' row.
                        im.AddDataParameter("plz", 4060)
                        im.AddDataParameter("ort", "Lorvato")
                        im.AddDataParameter("eigentuemer", "**ND**")
                        im.PerformInsert()

                        'Kundendata
                        Dim IDQ As String = "select id from fmsproject where parentid=0"
                        ' The root of the project tree is the node whose parentid is 0; customer
                        ' nodes are created under it.
                        Dim mainParentID As Integer = m_datasource.GetValue(IDQ)
                        Dim tmpKunedNummer As Integer = 0

                        ' Looks for an existing customer node (classid 30) with the column-1 name,
                        ' doubling single quotes for the SQL literal, so O'Neil becomes O''Neil.
                        ' An existing node is reused; otherwise a new one is created.
                        Dim mystr As String = "select * from fmsproject where classid=30 and name='" & Replace(CStr(value1(myRow, 1)), "'", "''") & "'"
                        Dim mydt As DataTable = m_datasource.RunQuery(mystr)
                        If mydt.Rows.Count = 0 Then
                            im = New InsertUpateManager(m_datasource, "fmsproject")
                            im.AddDataParameter("name", value1(myRow, 1))
                            im.AddDataParameter("namesort", value1(myRow, 1))
                            ' name2 is shortened only for names over 30 characters, and then to
                            ' the first 29: a 35-character name keeps 29, and a 30-character name
                            ' is kept whole.
                            If (value1(myRow, 1).ToString.Length > 30) Then
                                im.AddDataParameter("name2", value1(myRow, 1).ToString.Substring(0, 29))
                            Else
                                im.AddDataParameter("name2", value1(myRow, 1))
                            End If
                            im.AddDataParameter("parentid", mainParentID)
                            im.AddDataParameter("classid", "30")
                            im.AddDataParameter("rkv_key", value1(myRow, 1))
                            InsertUpdate(im)
                            im.PerformInsert()
                            ' The new customer's id is read back as the largest id in fmsproject
                            ' after the insert.
                            tmpKunedNummer = BLL.FMCommon.GetMaxAutoIDFromTable(m_datasource, "fmsproject", "id")
                        Else
                            tmpKunedNummer = mydt.Rows(0)("id")

                        End If

                        ' The property node (classid 2) goes under the customer, with the property
                        ' ID as both name2 and rkv_key.
                        im = New InsertUpateManager(m_datasource, "fmsproject")
                        im.AddDataParameter("name", value1(myRow, 2))
                        im.AddDataParameter("namesort", value1(myRow, 2))
                        im.AddDataParameter("name2", tmpLiegID)
                        im.AddDataParameter("parentid", tmpKunedNummer)
                        im.AddDataParameter("classid", "2")
                        im.AddDataParameter("rkv_key", tmpLiegID)
                        InsertUpdate(im)
                        im.PerformInsert()

                        Dim tmpLiegParetID As Integer = 0
                        ' The property node's id, read back the same way, becomes the parent of
                        ' every object node for this row.
                        tmpLiegParetID = BLL.FMCommon.GetMaxAutoIDFromTable(m_datasource, "fmsproject", "id")
                        Dim i As Integer = 1

                        ' z visits the name columns 4, 6, …, 26, and i numbers the objects from 1.
                        ' Each non-empty name adds a classid 3 node and a T_OBJEKT row, so the
                        ' first object of property 000042 gets objid "001" and key "000042-001".
                        For z As Integer = 4 To value1.GetUpperBound(1) Step 2
                            If value1(myRow, z) = String.Empty Then
                                ' When the very first name column is empty, one object is made
                                ' from the property's own name and address (columns 2 and 3). "00"
                                ' & i gives "001" here because i is still 1.
                                If z = 4 Then

                                    im = New InsertUpateManager(m_datasource, "fmsproject")
                                    im.AddDataParameter("name", value1(myRow, z - 2))
                                    im.AddDataParameter("namesort", value1(myRow, z - 2))
                                    im.AddDataParameter("name2", tmpLiegID & "-00" & i)
                                    im.AddDataParameter("parentid", tmpLiegParetID)
                                    im.AddDataParameter("classid", "3")
                                    im.AddDataParameter("rkv_key", tmpLiegID & "-00" & i)
                                    InsertUpdate(im)
                                    im.PerformInsert()


                                    im = New InsertUpateManager(m_datasource, "T_OBJEKT")
                                    im.AddDataParameter("liegid", tmpLiegID)
                                    im.AddDataParameter("objid", "00" & i)
                                    im.AddDataParameter("bez", value1(myRow, z - 2))
                                    If value1(myRow, z - 1) IsNot Nothing Then
                                        mystrArr = value1(myRow, z - 1).ToString.Split(" ")
                                        im.AddDataParameter("strasse", mystrArr(0))
                                        If (mystrArr.Length > 1) Then
                                            im.AddDataParameter("hausnr", mystrArr(1))
                                        End If
                                    Else
                                        im.AddDataParameter("strasse", "keine Adresse")
                                    End If
                                    im.PerformInsert()

                                End If
                                ' The scan of this row ends at the first empty name column,
                                ' whether or not the fallback object was created.
                                Exit For
                            Else
                                im = New InsertUpateManager(m_datasource, "fmsproject")
                                im.AddDataParameter("name", value1(myRow, z))
                                im.AddDataParameter("namesort", value1(myRow, z))
                                im.AddDataParameter("name2", tmpLiegID & "-" & i.ToString("000"))
                                im.AddDataParameter("parentid", tmpLiegParetID)
                                im.AddDataParameter("classid", "3")
                                im.AddDataParameter("rkv_key", tmpLiegID & "-" & i.ToString("000"))
                                InsertUpdate(im)
                                im.PerformInsert()


                                im = New InsertUpateManager(m_datasource, "T_OBJEKT")
                                im.AddDataParameter("liegid", tmpLiegID)
                                im.AddDataParameter("objid", i.ToString("000"))
                                im.AddDataParameter("bez", value1(myRow, z))
                                ' For z = 26 the address column would be 27, which is beyond the
                                ' array, so the bound check skips the address.
                                If z + 1 <= value1.GetUpperBound(1) AndAlso value1(myRow, z + 1) IsNot Nothing Then
                                    mystrArr = value1(myRow, z + 1).ToString.Split(" ")
                                    im.AddDataParameter("strasse", mystrArr(0))
                                    If (mystrArr.Length > 1) Then
                                        im.AddDataParameter("hausnr", mystrArr(1))
                                    End If
                                End If
                                im.PerformInsert()
                            End If
                            i = i + 1

                        Next

                    End If

                    myRow = myRow + 1
                Loop Until myRow > 100


                ' Excel is closed only after all rows are done; an exception jumps straight to the
                ' Catch.
                xlApp.Quit()

                MsgBox("import erfolgreich")
            End If

        Catch ex As Exception
            ' Any failure from Excel or the database ends the import at the current row and is
            ' shown through LogHandler.
            LogHandler.ShowError(GetType(LIGMan), "Fehler" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the fixed columns every project-tree node needs: the RKV flag, enabled "Y", zero floor
    ''' and legend, and zero position and size. Callers add these before PerformInsert so that they
    ''' are part of the same insert.
    ''' </summary>
    Private Sub InsertUpdate(ByRef InsUpd As InsertUpateManager)
        Try

            InsUpd.AddDataParameter("RKV", "RKV")
            InsUpd.AddDataParameter("enabled", "Y")
            InsUpd.AddDataParameter("floorid", "0")
            InsUpd.AddDataParameter("legendid", "0")
            InsUpd.AddDataParameter("x", "0")
            InsUpd.AddDataParameter("y", "0")
            InsUpd.AddDataParameter("dx", "0")
            InsUpd.AddDataParameter("dy", "0")
        Catch ex As Exception
            LogHandler.ShowError(GetType(LIGMan), "Fehler " & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the second import after a prompt. Columns 1 to 8 fill a property row directly, with the
    ''' property ID taken from column 1, and each property gets one T_OBJEKT row with objid "000"
    ''' named "Alle Objekte" that carries the property's address.
    ''' </summary>
    Private Sub cmnLiegimportIMS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmnLiegimportIMS.Click
        Try
            If MsgBox("wollen sie die daten importieren ?", vbQuestion + vbYesNo) = vbYes Then

                Dim xlApp
                xlApp = CreateObject("Excel.Application")
                xlApp.Visible = True 'options, otherwise it is invisible
                xlApp.Workbooks.Open("D:\temp\Objektliste.xlsx")
                Dim xlbk
                xlbk = xlApp.Workbooks(1)
                Dim sh1
                sh1 = xlApp.Worksheets(1)
                Dim range1
                range1 = sh1.Range("A1")
                Dim value1 As Array
                value1 = sh1.UsedRange.Value2

                ' Codes that replace known person names in columns 9 and 10. Each code ends in a
                ' semicolon, so several names in one cell become a semicolon-separated list.
                Dim R_Br As String = "0000001;"
                Dim L_Br As String = "0000002;"
                Dim S_P As String = "0000003;"
                Dim W_D As String = "0000004;"
                Dim H_P As String = "0000005;"


                ' This replaces the UsedRange read, which gives a fixed 200-row by 26-column
                ' block, so the loop below stops after row 200 at the latest.
                value1 = sh1.Range("A1:Z200").Value2

                Dim myRow As Integer = 2
                Do

                    ' Convert.ToString turns an empty cell, which is Nothing, into "" before the
                    ' comparison.
                    If Convert.ToString(value1(myRow, 1)) = String.Empty AndAlso value1(myRow, 2) = String.Empty Then
                        Exit Do
                    Else
                        Dim im As New InsertUpateManager(m_datasource, "T_Liegenschaft")
                        im.AddDataParameter("liegid", value1(myRow, 1))
                        im.AddDataParameter("Wirtschaftskoerper", value1(myRow, 2))
                        im.AddDataParameter("Strasse", value1(myRow, 3))
                        im.AddDataParameter("hausnr", value1(myRow, 4))
                        im.AddDataParameter("plz", value1(myRow, 5))
                        im.AddDataParameter("ort", value1(myRow, 6))
                        im.AddDataParameter("Objekttyp", value1(myRow, 7))
                        im.AddDataParameter("eigentuemer", value1(myRow, 8))
                        im.PerformInsert()

                        im = New InsertUpateManager(m_datasource, "T_OBJEKT")
                        im.AddDataParameter("liegid", value1(myRow, 1))
                        im.AddDataParameter("objid", "000")
                        im.AddDataParameter("bez", "Alle Objekte")
                        im.AddDataParameter("Strasse", value1(myRow, 3))
                        im.AddDataParameter("hausnr", value1(myRow, 4))
                        Dim tmpStr As String = ""
                        If value1(myRow, 9) IsNot Nothing Then
                            ' The cell value is converted to String on assignment. Each known name
                            ' is then replaced in both word orders, surname first and given name
                            ' first.
                            tmpStr = value1(myRow, 9)
                            tmpStr = tmpStr.Replace("Mustermann Max", R_Br)
                            tmpStr = tmpStr.Replace("Max Mustermann", R_Br)
                            tmpStr = tmpStr.Replace("Erika Beispiel", L_Br)
                            tmpStr = tmpStr.Replace("Beispiel Erika", L_Br)
                            tmpStr = tmpStr.Replace("Probe Paul", S_P)
                            tmpStr = tmpStr.Replace("Paul Probe", S_P)
                            tmpStr = tmpStr.Replace("Test Thomas", W_D)
                            tmpStr = tmpStr.Replace("Thomas Test", W_D)
                            tmpStr = tmpStr.Replace("Demo Daniel", H_P)
                            tmpStr = tmpStr.Replace("Daniel Demo", H_P)
                            im.AddDataParameter("BRAND_BEAUF", tmpStr)
                        End If
                        Dim tmpStr2 As String = ""
                        ' Column 10 goes through the same replacements as column 9 and is stored
                        ' in BRAND_VERTRET. Either column is left out of the insert when its cell
                        ' is empty.
                        If value1(myRow, 10) IsNot Nothing Then
                            tmpStr2 = value1(myRow, 10)
                            tmpStr2 = tmpStr2.Replace("Mustermann Max", R_Br)
                            tmpStr2 = tmpStr2.Replace("Max Mustermann", R_Br)
                            tmpStr2 = tmpStr2.Replace("Erika Beispiel", L_Br)
                            tmpStr2 = tmpStr2.Replace("Beispiel Erika", L_Br)
                            tmpStr2 = tmpStr2.Replace("Probe Paul", S_P)
                            tmpStr2 = tmpStr2.Replace("Paul Probe", S_P)
                            tmpStr2 = tmpStr2.Replace("Test Thomas", W_D)
                            tmpStr2 = tmpStr2.Replace("Thomas Test", W_D)
                            tmpStr2 = tmpStr2.Replace("Demo Daniel", H_P)
                            tmpStr2 = tmpStr2.Replace("Daniel Demo", H_P)
                            im.AddDataParameter("BRAND_VERTRET", tmpStr2)
                        End If


                        im.PerformInsert()

                    End If
                    myRow = myRow + 1
                Loop Until myRow > 200

                ' Excel is closed only after the loop finishes; the success message follows.
                xlApp.Quit()

                MsgBox("import erfolgreich")
            End If

        Catch ex As Exception
            LogHandler.ShowError(GetType(LIGMan), "Fehler" & ex.Message, ex)
        End Try
    End Sub

End Class
