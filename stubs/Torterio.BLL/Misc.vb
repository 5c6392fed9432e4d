' Stand-ins for smaller vendor BLL pieces: the contract price history (FMProzessDokumente), the plan
' image renderer (FMWebPlan: the host draws plans; here a blank image of the asked size), follow-up
' dates (PM.Parameters.Termin, FMTerminLayer, PM.Runtime.ClientInterface.PMClient; kept in T_PM_TERMIN)
' and the report universe helper (UniversHelper).
Imports System.Drawing.Imaging
Imports System.IO
Imports TORTERIO.BLL.PM.Parameters
Imports TORTERIO.TORTERIOGeometrics
Imports TORTERIO.XMLStructure

Namespace TORTERIO.BLL

    Public Module FMProzessDokumente

        ''' <summary>The latest price (rent) of a contract's price history; 0 when it has none.</summary>
        Public Function GetLetztePreishistorieVertragsID(ds As TORTERIODataSource, vertragsId As Object) As Double
            Dim dt = Query(ds, "SELECT PREIS FROM T_VERTRAG_PREISHISTORIE WHERE VERTRAGSID = @v ORDER BY GUELTIG_AB DESC, AUTOID DESC", "@v", Text(vertragsId))
            Return If(dt.Rows.Count = 0, 0, Num(dt.Rows(0)("PREIS")))
        End Function

    End Module

    ''' <summary>Plan images are the host's renderer; this stand-in returns a blank PNG of the asked size.</summary>
    Public Module FMWebPlan

        ''' <summary>A plan section around center: imageHeight x imageWidth pixels.</summary>
        Public Function GetPlanImageFromPoint(ds As TORTERIODataSource, planId As Guid, layers As Object, center As TORTERIOPoint, radius As Integer, scale As Double, imageHeight As Integer, imageWidth As Double, markPoint As Boolean) As Byte()
            Return BlankImage(imageWidth, imageHeight)
        End Function

        ''' <summary>An overview of the plan (zoomFactor times the section): imageHeight x imageWidth pixels.</summary>
        Public Function GetPlanOverview(ds As TORTERIODataSource, planId As Guid, layers As Object, zoomFactor As Integer, center As TORTERIOPoint, radius As Integer, scale As Double, imageHeight As Integer, imageWidth As Double) As Byte()
            Return BlankImage(imageWidth, imageHeight)
        End Function

        Private Function BlankImage(width As Double, height As Double) As Byte()
            Using bmp As New Bitmap(Math.Max(1, CInt(width)), Math.Max(1, CInt(height))), g = Graphics.FromImage(bmp), ms As New MemoryStream()
                g.Clear(Color.White)
                bmp.Save(ms, ImageFormat.Png)
                Return ms.ToArray()
            End Using
        End Function

    End Module

    Public Module FMTerminLayer

        ''' <summary>Stores the follow-up date of the element (module, key, reference), replacing an earlier
        ''' one; an empty date removes it.</summary>
        Public Sub HandleTerminEvent(ds As TORTERIODataSource, termin As Termin, userId As Integer)
            Dim datum = Text(termin.Datum).Trim()
            TORTERIO.PM.Runtime.ClientInterface.PMClient.AbortEvent(ds, termin.Modul, termin.Schluessel, termin.Referenz)
            If datum = "" Then Exit Sub
            Exec(ds, "INSERT INTO T_PM_TERMIN (MODUL, SCHLUESSEL, REFERENZ, REFID, EMPFAENGER, BESCHREIBUNG, DATUM, CRUID, CRDAT) VALUES (@m, @k, @r, @id, @e, @b, @d, @u, @now)",
                 "@m", termin.Modul, "@k", termin.Schluessel, "@r", termin.Referenz, "@id", termin.ID, "@e", termin.Empfaenger, "@b", termin.Beschreibung,
                 "@d", datum, "@u", userId.ToString(), "@now", Date.Now)
        End Sub

    End Module

    ''' <summary>Helpers for the report universes (DataSets of FMLiegenschaftsLayer/FMObjektLayer).</summary>
    Public Class UniversHelper

        ''' <summary>The internal columns that have no place on a worksheet tab: ids and change stamps.</summary>
        Public Shared ReadOnly InternalColumns As String() = {"ID", "AUTOID", "CRUID", "CRDAT", "CHUID", "CHDAT"}

        ''' <summary>Removes from the tables (all, or the one named tableName) the columns given, or the
        ''' internal columns when none are given, before the tables are written to worksheet tabs.</summary>
        Public Shared Sub RemoveTabColumnsFromTable(ds As DataSet, tableName As String, columnNames As IEnumerable(Of String))
            If ds Is Nothing Then Exit Sub
            Dim names = If(columnNames, InternalColumns)
            For Each t As DataTable In ds.Tables
                If Not String.IsNullOrEmpty(tableName) AndAlso Not String.Equals(t.TableName, tableName, StringComparison.OrdinalIgnoreCase) Then Continue For
                For Each n In names
                    If t.Columns.Contains(n) AndAlso t.Columns.CanRemove(t.Columns(n)) Then t.Columns.Remove(n)
                Next
            Next
        End Sub

    End Class

End Namespace

Namespace TORTERIO.BLL.PM.Parameters

    ''' <summary>A follow-up date of an element: recipients, text, module, key, element id and reference, date (yyyyMMddHHmmss or DBNull).</summary>
    Public Class Termin
        Public Sub New(empfaenger As String, beschreibung As String, modul As String, schluessel As String, id As Integer, referenz As String, datum As Object)
            Me.Empfaenger = empfaenger : Me.Beschreibung = beschreibung : Me.Modul = modul : Me.Schluessel = schluessel
            Me.ID = id : Me.Referenz = referenz : Me.Datum = datum
        End Sub
        Public Property Empfaenger As String
        Public Property Beschreibung As String
        Public Property Modul As String
        Public Property Schluessel As String
        Public Property ID As Integer
        Public Property Referenz As String
        Public Property Datum As Object
    End Class

End Namespace

Namespace TORTERIO.PM.Runtime.ClientInterface

    Public Class PMClient

        ''' <summary>Removes the follow-up date of the element (module, key, reference).</summary>
        Public Shared Sub AbortEvent(ds As TORTERIODataSource, modul As String, schluessel As String, referenz As String)
            TORTERIO.BLL.Exec(ds, "DELETE FROM T_PM_TERMIN WHERE MODUL = @m AND SCHLUESSEL = @k AND REFERENZ = @r", "@m", modul, "@k", schluessel, "@r", referenz)
        End Sub

    End Class

End Namespace
