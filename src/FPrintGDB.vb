' Prints energy data sheets for the LiegId values passed in by the caller. The constructor runs
' the queries once. It loads the objects of those LiegIds that have an EnBereichId, then the sheet
' rows of six sheet types for those EnBereichIds, caching each result in a DataTable. The check
' boxes only choose which cached tables are counted and printed, and each toggle recomputes the
' count label and the print button state. Printing walks the object rows and sends pages for each
' object to the shared prnDoc: a title page, an optional overview, then every matching sheet of
' each checked type.
Imports FormPrinting.FormPrinting
Imports TORTERIO.XMLStructure

Public Class FPrintGDB
    Private m_dssql As TORTERIODataSource
    Private m_LiegIds As System.Collections.Specialized.StringCollection
    ''' <summary>
    ''' Object rows (LiegId, ObjID, EnBereichId) that drive the print loop, one per object whose
    ''' EnBereichId is not NULL.
    ''' </summary>
    Private m_dtObj As DataTable
    ''' <summary>
    ''' Sheet tables, each holding rows for every EnBereichId in m_dtObj. They stay Nothing when
    ''' m_dtObj is empty, and CalcDbCount relies on its Catch to handle that.
    ''' </summary>
    Private m_dtGDB As DataTable
    Private m_dtGDH As DataTable
    Private m_dtGDL As DataTable
    Private m_dtGDS As DataTable
    Private m_dtGDW As DataTable
    Private m_dtGDWA As DataTable

    ''' <summary>
    ''' InitializeComponent must run first because EnumGDBs ends in CalcDbCount, which reads the
    ''' check boxes and writes lblCount and cmdPrint.
    ''' </summary>
    Public Sub New(ByVal dssql As TORTERIODataSource, ByVal LiegIds As Specialized.StringCollection)
        InitializeComponent()
        Me.m_dssql = dssql
        Me.m_LiegIds = LiegIds
        EnumGDBs()
    End Sub
    Private Sub EnumGDBs()
        ' The values are copied into an array so Join can build the IN list. They are inserted
        ' unquoted, so each must already be in the form the LIEGID column compares against.
        Dim LiegIDArr(m_LiegIds.Count - 1) As String
        m_LiegIds.CopyTo(LiegIDArr, 0)
        'Sql-Abfragen der in Frage kommenden Datenblätter
        m_dtObj = Me.m_dssql.RunQuery("SELECT LiegId,ObjID,EnBereichId FROM T_OBJEKT WHERE LIEGID IN (" & Join(LiegIDArr, ",") & ") AND NOT EnBereichId is NULL")
        If m_dtObj.Rows.Count > 0 Then
            ' Collects every EnBereichId. For example, objects with areas 5, 7 and 5 give the list
            ' "5,7,5", and the duplicate does no harm inside IN. Values are joined unquoted,
            ' matching the CInt conversions used when printing.
            Dim strArr(m_dtObj.Rows.Count - 1) As String
            For i As Integer = 0 To m_dtObj.Rows.Count - 1
                strArr(i) = CType(m_dtObj.Rows(i)("EnBereichId"), String)
            Next
            Dim strEnb As String = Join(strArr, ",")
            ' Each query fetches all sheets for all listed areas at once. The print loop later
            ' narrows them per object with a DataView, so no further queries run while counting or
            ' toggling.
            m_dtGDB = Me.m_dssql.RunQuery("SELECT EnBereichId, UEnBereichId, BLattNr FROM T_GD_B WHERE EnBereichId in (" & strEnb & ")")
            m_dtGDH = Me.m_dssql.RunQuery("SELECT EnBereichId, UEnBereichId, BLattNr FROM T_GD_H WHERE EnBereichId in (" & strEnb & ")")
            m_dtGDL = Me.m_dssql.RunQuery("SELECT EnBereichId, UEnBereichId, BLattNr FROM T_GD_L WHERE EnBereichId in (" & strEnb & ")")
            m_dtGDS = Me.m_dssql.RunQuery("SELECT EnBereichId, UEnBereichId, BLattNr FROM T_GD_S WHERE EnBereichId in (" & strEnb & ")")
            m_dtGDW = Me.m_dssql.RunQuery("SELECT EnBereichId, UEnBereichId, BLattNr FROM T_GD_W WHERE EnBereichId in (" & strEnb & ")")
            m_dtGDWA = Me.m_dssql.RunQuery("SELECT EnBereichId, UEnBereichId, BLattNr FROM T_GD_WA WHERE EnBereichId in (" & strEnb & ")")
        End If
        CalcDbCount()
    End Sub
    Private Sub CalcDbCount()
        Try
            Dim liIntCount As Integer = 0
            ' Sums the rows of the checked types. For example, chkGDB with 2 rows plus chkGDH with
            ' 3 rows gives 5. If no objects were found, the tables are Nothing, reading Rows
            ' throws, and the Catch reports none and disables printing.
            If chkGDB.Checked = True Then liIntCount = liIntCount + m_dtGDB.Rows.Count
            If chkGDH.Checked = True Then liIntCount = liIntCount + m_dtGDH.Rows.Count
            If chkGDL.Checked = True Then liIntCount = liIntCount + m_dtGDL.Rows.Count
            If chkGDS.Checked = True Then liIntCount = liIntCount + m_dtGDS.Rows.Count
            ' chkGDW counts m_dtGDWA and chkGDWA counts m_dtGDW. cmdPrint_Click uses the same
            ' pairing, so the shown count matches what gets printed.
            If chkGDW.Checked = True Then liIntCount = liIntCount + m_dtGDWA.Rows.Count
            If chkGDWA.Checked = True Then liIntCount = liIntCount + m_dtGDW.Rows.Count

            lblCount.Text = "Es wurde(n) " & IIf(liIntCount = 0, "keine", liIntCount) & " Energiebereiche gefunden"
            ' The overview needs no sheet rows, so its check box alone enables printing. This does
            ' not apply when the Catch path ran.
            cmdPrint.Enabled = (liIntCount > 0) Or (chkGDBUE.Checked)
        Catch ex As Exception
            lblCount.Text = "Es wurden keine Energiebereiche gefunden"
            cmdPrint.Enabled = False
        End Try
    End Sub
    ''' <summary>
    ''' Each check box handler only refreshes the count and the print button from the cached tables;
    ''' no query is repeated.
    ''' </summary>
    Private Sub chkGDB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGDB.CheckedChanged
        CalcDbCount()
    End Sub
    Private Sub chkGDH_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGDH.CheckedChanged
        CalcDbCount()

    End Sub
    Private Sub chkGDL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGDL.CheckedChanged
        CalcDbCount()
    End Sub
    Private Sub chkGDS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGDS.CheckedChanged
        CalcDbCount()
    End Sub
    Private Sub chkGDW_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGDW.CheckedChanged
        CalcDbCount()
    End Sub
    Private Sub chkGDWA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGDWA.CheckedChanged
        CalcDbCount()
    End Sub
    Private Sub chkGDBUE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGDBUE.CheckedChanged
        CalcDbCount()
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        ' Nothing prints unless the user confirms the print dialog. All pages then go to the same
        ' prnDoc.
        If prnPrintDlg.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' One pass per object row, in a fixed order: title page, optional overview, then sheet
            ' types B, H, L, S, W, WA. Objects that share an EnBereichId each get the same sheets
            ' printed again.
            For Each dr As DataRow In m_dtObj.Rows
                Dim lblTitle As New System.Windows.Forms.Label
                Dim fp As FormPrinting.FormPrinting
                lblTitle.Font = New Font("Arial", 6, FontStyle.Bold Or FontStyle.Italic, System.Drawing.GraphicsUnit.Millimeter)
                lblTitle.Text = "Energiedatenblätter des Objekts: " & dr("liegid") & "-" & dr("objid")
                lblTitle.Location = New Point(-10, 100)
                ' Clearing the panel leaves the title label as its only control, so the title page
                ' prints just that label.
                Me.panGDB.Controls.Clear()
                Me.panGDB.Controls.Add(lblTitle)
                fp = New FormPrinting.FormPrinting(panGDB)
                SetFP(fp, "")
                fp.Print(prnDoc)

                If chkGDBUE.Checked Then
                    ' Uebersicht 
                    Dim gdbue1 As New uc_Uebersicht(Me.m_dssql, CInt(dr("EnBereichId")))
                    fp = New FormPrinting.FormPrinting(gdbue1)
                    SetFP(fp, "")
                    ' Set after SetFP because SetFP turns boxed text boxes on; the overview is
                    ' printed without them.
                    fp.TextBoxBoxed = False
                    fp.Print(prnDoc)
                End If

                If chkGDB.Checked = True Then
                    ' The row filter compares EnBereichId as a number and picks only this object's
                    ' sheets from the cached table. The empty sort string keeps table order.
                    Dim dv As DataView = New DataView(m_dtGDB, "EnBereichId=" & dr("EnBereichId"), "", DataViewRowState.CurrentRows)
                    For Each drv As DataRowView In dv
                        Dim gdb As New Uc_GDB(Me.m_dssql, CInt(drv("EnBereichId")), CStr(drv("UEnBereichID")), CStr(drv("BlattNR")), False)
                        ' Each sheet control is put in the panel and shown before FormPrinting is
                        ' built from it. Afterwards it is removed and disposed, so only one sheet
                        ' control exists at a time.
                        Me.panGDB.Controls.Add(gdb)
                        gdb.Show()
                        fp = New FormPrinting.FormPrinting(gdb)
                        SetFP(fp, "Gebäudedaten Baukörper ")
                        fp.Print(prnDoc)
                        Me.panGDB.Controls.Clear()
                        gdb.Dispose()
                    Next
                End If

                If chkGDH.Checked = True Then
                    Dim dv As DataView = New DataView(m_dtGDH, "EnBereichId=" & dr("EnBereichId"), "", DataViewRowState.CurrentRows)
                    For Each drv As DataRowView In dv
                        Dim gdh As New Uc_GDH(Me.m_dssql, CInt(drv("EnBereichId")), CStr(drv("UEnBereichID")), CStr(drv("BlattNR")), False)
                        Me.panGDB.Controls.Add(gdh)
                        gdh.Show()
                        fp = New FormPrinting.FormPrinting(gdh)
                        SetFP(fp, "Gebäudedaten Heizung ")
                        fp.Print(prnDoc)
                        Me.panGDB.Controls.Clear()
                        gdh.Dispose()
                    Next
                End If

                If chkGDL.Checked = True Then
                    Dim dv As DataView = New DataView(m_dtGDL, "EnBereichId=" & dr("EnBereichId"), "", DataViewRowState.CurrentRows)
                    For Each drv As DataRowView In dv
                        Dim gdl As New Uc_GDL(Me.m_dssql, CInt(drv("EnBereichId")), CStr(drv("UEnBereichID")), CStr(drv("BlattNR")), False)
                        Me.panGDB.Controls.Add(gdl)
                        gdl.Show()
                        fp = New FormPrinting.FormPrinting(gdl)
                        SetFP(fp, "Gebäudedaten Lüftung ")
                        fp.Print(prnDoc)
                        Me.panGDB.Controls.Clear()
                        gdl.Dispose()
                    Next
                End If

                If chkGDS.Checked = True Then
                    Dim dv As DataView = New DataView(m_dtGDS, "EnBereichId=" & dr("EnBereichId"), "", DataViewRowState.CurrentRows)
                    For Each drv As DataRowView In dv
                        Dim gds As New uc_GDS(Me.m_dssql, CInt(drv("EnBereichId")), CStr(drv("UEnBereichID")), CStr(drv("BlattNR")), False)
                        Me.panGDB.Controls.Add(gds)
                        gds.Show()
                        fp = New FormPrinting.FormPrinting(gds)
                        SetFP(fp, "Gebäudedaten Strom ")
                        fp.Print(prnDoc)
                        Me.panGDB.Controls.Clear()
                        gds.Dispose()
                    Next
                End If

                If chkGDW.Checked = True Then
                    Dim dv As DataView = New DataView(m_dtGDWA, "EnBereichId=" & dr("EnBereichId"), "", DataViewRowState.CurrentRows)
                    For Each drv As DataRowView In dv
                        Dim gdh As New uc_GDWA(Me.m_dssql, CInt(drv("EnBereichId")), CStr(drv("UEnBereichID")), CStr(drv("BlattNR")), False)
                        Me.panGDB.Controls.Add(gdh)
                        ' Only this sheet type is docked to fill the panel before printing.
                        gdh.Dock = DockStyle.Fill
                        gdh.Show()
                        fp = New FormPrinting.FormPrinting(gdh)
                        SetFP(fp, "Gebäudedaten wasser ")
                        fp.Print(prnDoc)
                        Me.panGDB.Controls.Clear()
                        gdh.Dispose()
                    Next
                End If

                If chkGDWA.Checked = True Then
                    Dim dv As DataView = New DataView(m_dtGDW, "EnBereichId=" & dr("EnBereichId"), "", DataViewRowState.CurrentRows)
                    For Each drv As DataRowView In dv
                        Dim gdw As New uc_GDW(Me.m_dssql, CInt(drv("EnBereichId")), CStr(drv("UEnBereichID")), CStr(drv("BlattNR")), False)
                        Me.panGDB.Controls.Add(gdw)
                        gdw.Show()
                        fp = New FormPrinting.FormPrinting(gdw)
                        SetFP(fp, "Gebäudedaten Warmwasser ")
                        fp.Print(prnDoc)
                        Me.panGDB.Controls.Clear()
                        gdw.Dispose()
                    Next
                End If

            Next
        End If

    End Sub
    ''' <summary>
    ''' Shared print settings; callers may change them afterwards. PrintPreview follows the check
    ''' box as it stands at each call, so every page set uses the current choice.
    ''' </summary>
    Private Sub SetFP(ByVal fp As FormPrinting.FormPrinting, ByVal PageStr As String)
        fp.TextBoxBoxed = True
        fp.LabelInBold = False
        fp.PageNumbering = True
        fp.PrintPreview = Me.chkPrintPreview.Checked
        ' For example, "Gebäudedaten Strom " gives "Gebäudedaten Strom  Seite: {0}", with {0} as
        ' the composite-format slot for the page number. The title page and overview pass an empty
        ' prefix, giving " Seite: {0}".
        fp.PageNumberingFormat = PageStr & " Seite: {0}"
    End Sub
    Private Sub cmdPrintSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrintSettings.Click
        ' Only shows the page setup dialog; its result is not checked here.
        prnPageSetup.ShowDialog()
    End Sub
End Class
