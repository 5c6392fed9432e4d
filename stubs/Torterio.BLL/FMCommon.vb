' Stand-in for the vendor's FMCommon module (TORTERIO.BLL.FMCommon): grid column helpers, distinct-value
' and lookup lists, ids, person idents, the areas of a property and small conversions.
Imports TORTERIO.XMLStructure

Namespace TORTERIO.BLL

    Public Module FMCommon

        ''' <summary>Drawing layers (GEWERK_ID of T_ITEMS_AREA) of net and gross floor areas and parking spaces.</summary>
        Friend Const GewerkNGF As Integer = 49
        Friend Const GewerkBGF As Integer = 61
        Friend Const GewerkParkplatz As Integer = 93

#Region "Grid columns"

        Private Function Prepare(Of T As DataGridViewColumn)(dg As DataGridView, col As T, name As String, headerText As String, dataPropertyName As String, width As Integer, autoSizeMode As DataGridViewAutoSizeColumnsMode, [readOnly] As Boolean, visible As Boolean) As T
            col.Name = name
            col.HeaderText = headerText
            col.DataPropertyName = dataPropertyName
            col.Width = Math.Max(width, col.MinimumWidth)
            col.ReadOnly = [readOnly]
            col.Visible = visible
            dg.Columns.Add(col)
            ' Set once the rows have the column's cells (Mono sizes the column while adding it). The
            ' grid-wide and the column enum share their values (None, AllCells, Fill ...).
            col.AutoSizeMode = CType(CInt(autoSizeMode), DataGridViewAutoSizeColumnMode)
            Return col
        End Function

        ''' <summary>Adds a text column; minimumWidth is the least width the user can drag it to.</summary>
        Public Function AddTextboxColumnToDG(dg As DataGridView, name As String, headerText As String, dataPropertyName As String, minimumWidth As Integer, width As Integer, autoSizeMode As DataGridViewAutoSizeColumnsMode, [readOnly] As Boolean, Optional visible As Boolean = True, Optional format As String = "", Optional alignment As DataGridViewContentAlignment = DataGridViewContentAlignment.MiddleLeft, Optional cellStyle As DataGridViewCellStyle = Nothing) As DataGridViewTextBoxColumn
            Dim col As New DataGridViewTextBoxColumn With {.MinimumWidth = Math.Max(2, minimumWidth)}
            If cellStyle IsNot Nothing Then col.DefaultCellStyle = cellStyle
            If Not String.IsNullOrEmpty(format) Then col.DefaultCellStyle.Format = format
            col.DefaultCellStyle.Alignment = alignment
            Return Prepare(dg, col, name, headerText, dataPropertyName, width, autoSizeMode, [readOnly], visible)
        End Function

        Public Function AddCheckboxColumnToDG(dg As DataGridView, name As String, headerText As String, dataPropertyName As String, width As Integer, autoSizeMode As DataGridViewAutoSizeColumnsMode, [readOnly] As Boolean, Optional visible As Boolean = True, Optional threeState As Boolean = False) As DataGridViewCheckBoxColumn
            Dim col As New DataGridViewCheckBoxColumn With {.ThreeState = threeState}
            Return Prepare(dg, col, name, headerText, dataPropertyName, width, autoSizeMode, [readOnly], visible)
        End Function

        ''' <summary>Adds a date column shown as dd.MM.yyyy.</summary>
        Public Function AddDatumColumnToDG(dg As DataGridView, name As String, headerText As String, dataPropertyName As String, width As Integer, autoSizeMode As DataGridViewAutoSizeColumnsMode, [readOnly] As Boolean, Optional visible As Boolean = True, Optional format As String = "dd.MM.yyyy") As DataGridViewTextBoxColumn
            Dim col As New DataGridViewTextBoxColumn With {.ValueType = GetType(Date)}
            col.DefaultCellStyle.Format = format
            Return Prepare(dg, col, name, headerText, dataPropertyName, width, autoSizeMode, [readOnly], visible)
        End Function

        ''' <summary>Adds a combo column whose choices are the rows of dataSource.</summary>
        Public Function AddCmbBoxColumnToDG(dg As DataGridView, name As String, headerText As String, dataPropertyName As String, width As Integer, dataSource As DataTable, displayMember As String, valueMember As String, autoSizeMode As DataGridViewAutoSizeColumnsMode, Optional [readOnly] As Boolean = False, Optional visible As Boolean = True, Optional format As String = "", Optional alignment As DataGridViewContentAlignment = DataGridViewContentAlignment.NotSet) As DataGridViewComboBoxColumn
            Dim col As New DataGridViewComboBoxColumn With {.DataSource = dataSource, .DisplayMember = displayMember, .ValueMember = valueMember, .DisplayStyle = DataGridViewComboBoxDisplayStyle.DropDownButton}
            If Not String.IsNullOrEmpty(format) Then col.DefaultCellStyle.Format = format
            col.DefaultCellStyle.Alignment = alignment
            Return Prepare(dg, col, name, headerText, dataPropertyName, width, autoSizeMode, [readOnly], visible)
        End Function

        ''' <summary>Adds an unbound column showing image in every row (a clickable icon).</summary>
        Public Function AddImageColumnToDG(dg As DataGridView, name As String, image As Image, width As Integer, Optional toolTipText As String = Nothing) As DataGridViewImageColumn
            Dim col As New DataGridViewImageColumn With {.Image = image, .ImageLayout = DataGridViewImageCellLayout.Zoom, .ToolTipText = toolTipText}
            col.DefaultCellStyle.NullValue = image
            Return Prepare(dg, col, name, "", "", width, DataGridViewAutoSizeColumnsMode.None, True, True)
        End Function

        ''' <summary>Adds the delete icon column "colDelete".</summary>
        Public Function AddDeleteColumnToDG(dg As DataGridView) As DataGridViewImageColumn
            Return AddImageColumnToDG(dg, "colDelete", DeleteIcon(), 30, "Löschen")
        End Function

        ''' <summary>A red cross, 16 x 16.</summary>
        Private Function DeleteIcon() As Image
            Dim bmp As New Bitmap(16, 16)
            Using g = Graphics.FromImage(bmp), p As New Pen(Color.Firebrick, 2.5F)
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                g.DrawLine(p, 3, 3, 12, 12)
                g.DrawLine(p, 12, 3, 3, 12)
            End Using
            Return bmp
        End Function

        ''' <summary>Puts an empty choice at the top: valueColumn empty, displayColumn showing text.</summary>
        Public Sub InsertLeerzeileToDatatable(dt As DataTable, valueColumn As String, displayColumn As String, text As String)
            If dt Is Nothing Then Exit Sub
            Dim row = dt.NewRow()
            Dim vc = dt.Columns(valueColumn)
            If vc IsNot Nothing Then
                If vc.DataType Is GetType(String) Then
                    row(vc) = ""
                ElseIf {GetType(Integer), GetType(Long), GetType(Short), GetType(Decimal), GetType(Double), GetType(Single)}.Contains(vc.DataType) Then
                    row(vc) = 0
                End If
            End If
            If dt.Columns.Contains(displayColumn) Then row(displayColumn) = text
            dt.Rows.InsertAt(row, 0)
        End Sub

#End Region

#Region "Data"

        ''' <summary>The distinct non-null values of column (an SQL expression) of table as column "Distinctwert",
        ''' sorted; whereClause (with or without the word WHERE) narrows the rows.</summary>
        Public Function GetDistinctWerteAusEinerSpalte(ds As TORTERIODataSource, column As String, table As String, whereClause As String) As DataTable
            Dim cond = If(whereClause, "").Trim()
            If cond.StartsWith("where ", StringComparison.OrdinalIgnoreCase) Then cond = cond.Substring(6)
            Dim sql = "SELECT DISTINCT " & column & " AS Distinctwert FROM " & table & " WHERE " & column & " IS NOT NULL"
            If cond <> "" Then sql &= " AND (" & cond & ")"
            Return Query(ds, sql & " ORDER BY 1")
        End Function

        ''' <summary>The entries (column display_name) of a configurable choice list, e.g. ("Objektmanagement", "Eingabe", "Material").</summary>
        Public Function GetLookup(ds As TORTERIODataSource, modul As String, bereich As String, name As String) As DataTable
            Return Query(ds, "SELECT DISPLAY_NAME AS display_name, SORTIERUNG FROM T_FMS_LOOKUP WHERE MODUL = @modul AND BEREICH = @bereich AND NAME = @name ORDER BY SORTIERUNG, DISPLAY_NAME",
                         "@modul", modul, "@bereich", bereich, "@name", name)
        End Function

        ''' <summary>The highest value of column in table as a number (0 when the table is empty).</summary>
        Public Function GetMaxAutoIDFromTable(ds As TORTERIODataSource, table As String, column As String) As Integer
            Return CInt(Num(Scalar(ds, "SELECT max(" & column & ") FROM " & table)))
        End Function

        ''' <summary>The ident (short name) of a person; for a ';'-separated list the idents joined by ", ".</summary>
        Public Function GetIdentFromPNR(ds As TORTERIODataSource, pnr As String) As String
            If If(pnr, "").Contains(";") Then Return FMPerson.PNRs2Names(ds, pnr, ";")
            Return Text(Scalar(ds, "SELECT RTRIM(IDENT) FROM T_FMS_PERSON WHERE PNR = @pnr", "@pnr", If(pnr, "").Trim())).Trim()
        End Function

        ''' <summary>Whether a table, view, function or procedure of that name ("dbo.name" or "name") exists.</summary>
        Public Function ExistsDbObject(ds As TORTERIODataSource, name As String) As Boolean
            Dim parts = name.Replace("[", "").Replace("]", "").Split("."c)
            Dim n = parts.Last()
            Dim cnt = Scalar(ds, "SELECT (SELECT count(*) FROM INFORMATION_SCHEMA.ROUTINES WHERE UPPER(ROUTINE_NAME) = UPPER(@n)) + (SELECT count(*) FROM INFORMATION_SCHEMA.TABLES WHERE UPPER(TABLE_NAME) = UPPER(@n))", "@n", n)
            Return Num(cnt) > 0
        End Function

        ''' <summary>A date as the 14-digit text yyyyMMddHHmmss; DBNull for an empty date.</summary>
        Public Function ToX14DateNulled(d As Date) As Object
            If d = Date.MinValue Then Return DBNull.Value
            Return d.ToString("yyyyMMddHHmmss")
        End Function

        ''' <summary>The current area items of a drawing layer of the property (RKV_ID liegid or liegid-...),
        ''' with their attribute texts; they are added to details.</summary>
        Friend Function AreaItems(ds As TORTERIODataSource, liegId As Object, gewerk As Integer, details As DataTable) As DataTable
            Dim id = Text(liegId).Trim()
            Dim dt = Query(ds, "SELECT RKV_ID, GEWERK_ID, ATTRIBUTES FROM T_ITEMS_AREA WHERE GEWERK_ID = @g AND END_DATE IS NULL AND (RKV_ID = @id OR RKV_ID LIKE @pattern) ORDER BY RKV_ID",
                           "@g", gewerk, "@id", id, "@pattern", id & "-%")
            dt.Columns.Add("FLAECHE", GetType(Double))
            dt.Columns.Add("NUTZUNG", GetType(String))
            For Each r As DataRow In dt.Rows
                r("FLAECHE") = Num(AttValue(r("ATTRIBUTES"), "FLAECHE:"))
                r("NUTZUNG") = AttValue(r("ATTRIBUTES"), "NUTZUNG:")
            Next
            If details IsNot Nothing Then details.Merge(dt, False, MissingSchemaAction.Add)
            Return dt
        End Function

        ''' <summary>Net floor area (m²) of the property: the rooms' attribute FLAECHE; without rooms whose
        ''' NUTZUNG starts with "NOF" when ohneNOF. The rooms read are added to details.</summary>
        Public Function GetNettoFlaeche(ds As TORTERIODataSource, liegId As Object, details As DataTable, ohneNOF As Boolean) As Double
            Return AreaItems(ds, liegId, GewerkNGF, details).Rows.Cast(Of DataRow)().
                Where(Function(r) Not (ohneNOF AndAlso CStr(r("NUTZUNG")).StartsWith("NOF", StringComparison.OrdinalIgnoreCase))).
                Sum(Function(r) CDbl(r("FLAECHE")))
        End Function

        Public Function GetNettoFlaecheOhneNOF(ds As TORTERIODataSource, liegId As Object, details As DataTable) As Double
            Return GetNettoFlaeche(ds, liegId, details, True)
        End Function

        ''' <summary>Gross floor area (m²) of the property from its BGF items.</summary>
        Public Function GetBruttoFlaeche(ds As TORTERIODataSource, liegId As Object, details As DataTable) As Double
            Return AreaItems(ds, liegId, GewerkBGF, details).Rows.Cast(Of DataRow)().Sum(Function(r) CDbl(r("FLAECHE")))
        End Function

        ''' <summary>The number of parking spaces (items of the parking layer) of the property.</summary>
        Public Function GetAnzahlParkplatz(ds As TORTERIODataSource, liegId As Object) As Integer
            Return AreaItems(ds, liegId, GewerkParkplatz, Nothing).Rows.Count
        End Function

#End Region

    End Module

End Namespace
