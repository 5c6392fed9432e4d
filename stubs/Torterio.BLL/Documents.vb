' Stand-in for the vendor's document services (TORTERIO.BLL.Documents and TORTERIO.BLL.FMDocuments):
' documents of the ixDoc register with their content from t_doc_bin or the file, document counts
' per category and keyword (T_DOC_EXT), and picture helpers (EXIF orientation, resizing).
Imports System.Drawing.Imaging
Imports System.IO
Imports TORTERIO.BLL.Documents
Imports TORTERIO.XMLStructure

Namespace TORTERIO.BLL.Documents

    Public Enum DocumentAssignType
        Liegenschaft
        Objekt
    End Enum

    ''' <summary>A document: its content (Nothing when neither stored nor readable) and file name.</summary>
    Public Class Document
        Public Property ID As Integer
        Public Property Data As Byte()
        ''' <summary>The file name "label.ext" the document is kept under.</summary>
        Public Property DestFile As String = ""
        ''' <summary>The folder of the document's file in the register.</summary>
        Public Property SourcePath As String = ""

        ''' <summary>Writes the content to path.</summary>
        Public Sub Save(path As String)
            File.WriteAllBytes(path, If(Data, New Byte() {}))
        End Sub
    End Class

    Public Class DocumentHelper

        ''' <summary>The register entry with its stored content (t_doc_bin); Data is Nothing when none is stored.</summary>
        Public Shared Function LoadDocument(id As Integer, ds As TORTERIODataSource) As Document
            Dim doc As New Document With {.ID = id}
            Dim dt = Query(ds, "SELECT ID, NAME, LABEL, PATH, EXT FROM ixDoc WHERE ID = @id", "@id", id)
            If dt.Rows.Count > 0 Then
                Dim r = dt.Rows(0)
                Dim name = Text(r("LABEL")).Trim()
                If name = "" Then name = Text(r("NAME")).Trim()
                Dim ext = Text(r("EXT")).Trim().TrimStart("."c)
                doc.DestFile = If(ext = "" OrElse name.EndsWith("." & ext, StringComparison.OrdinalIgnoreCase), name, name & "." & ext)
                doc.SourcePath = Text(r("PATH")).Trim()
            End If
            ' The content column is the table's binary column, whatever it is called.
            Dim bin = Query(ds, "SELECT * FROM t_doc_bin WHERE DOCID = @id", "@id", id)
            If bin.Rows.Count > 0 Then
                Dim col = bin.Columns.Cast(Of DataColumn)().FirstOrDefault(Function(c) c.DataType Is GetType(Byte()))
                If col IsNot Nothing AndAlso TypeOf bin.Rows(0)(col) Is Byte() Then doc.Data = DirectCast(bin.Rows(0)(col), Byte())
            End If
            Return doc
        End Function

        ''' <summary>Like LoadDocument; when nothing is stored and readFile, the content of the file
        ''' "path\label.ext" of the register.</summary>
        Public Shared Function GetDocumentWeb(id As Integer, ds As TORTERIODataSource, readFile As Boolean) As Document
            Dim doc = LoadDocument(id, ds)
            If doc.Data Is Nothing AndAlso readFile AndAlso doc.DestFile <> "" Then
                Dim p = Path.Combine(doc.SourcePath.Replace("\"c, Path.DirectorySeparatorChar), doc.DestFile)
                If File.Exists(p) Then doc.Data = File.ReadAllBytes(p)
            End If
            Return doc
        End Function

    End Class

End Namespace

Namespace TORTERIO.BLL

    Public Module FMDocuments

        Private ReadOnly PictureExtensions As String() = {".jpg", ".jpeg", ".png", ".bmp", ".gif", ".tif", ".tiff"}

        ''' <summary>Whether the file name has a picture extension.</summary>
        Public Function IsPicture(fileName As String) As Boolean
            Return PictureExtensions.Contains(Path.GetExtension(If(fileName, "")).ToLowerInvariant())
        End Function

        ''' <summary>The number of documents of a category and keyword assigned to the element key (for a
        ''' property its LIEGID; primaryKey when given); with inklusiveUnterelemente also those of its
        ''' objects ("key-...").</summary>
        Public Function GetDocumentCount(ds As TORTERIODataSource, rkvId As String, categoryId As Integer, wid As Integer, assignType As DocumentAssignType, primaryKey As String, inklusiveUnterelemente As Boolean) As Integer
            Dim key = If(Text(primaryKey).Trim() <> "", primaryKey.Trim(), Text(rkvId).Trim())
            Dim sql = "SELECT count(*) FROM T_DOC_EXT WHERE CATEGORYID = @c AND WID = @w AND (RKV_ID = @k" & If(inklusiveUnterelemente, " OR RKV_ID LIKE @pattern)", ")")
            Return CInt(Num(Scalar(ds, sql, "@c", categoryId, "@w", wid, "@k", key, "@pattern", key & "-%")))
        End Function

        ''' <summary>The picture turned upright as its EXIF orientation says (unchanged when it needs no turn).</summary>
        Public Function CorrectPictureOrientation(data As Byte()) As Byte()
            Return Transform(data, Size.Empty)
        End Function

        ''' <summary>The picture turned upright and scaled to size; a 0 width or height keeps the aspect ratio.</summary>
        Public Function CorrectPictureOrientationAndResize(data As Byte(), size As Size) As Byte()
            Return Transform(data, size)
        End Function

        Private Function Transform(data As Byte(), size As Size) As Byte()
            If data Is Nothing OrElse data.Length = 0 Then Return data
            Try
                Using ms As New MemoryStream(data), img = Image.FromStream(ms)
                    Dim format = If({ImageFormat.Jpeg, ImageFormat.Png, ImageFormat.Gif, ImageFormat.Bmp}.Any(Function(f) f.Guid = img.RawFormat.Guid), img.RawFormat, ImageFormat.Png)
                    Dim flip = Orientation(img)
                    If flip = RotateFlipType.RotateNoneFlipNone AndAlso size.IsEmpty Then Return data
                    img.RotateFlip(flip)
                    Dim w = size.Width, h = size.Height
                    If w <= 0 AndAlso h <= 0 Then w = img.Width : h = img.Height
                    If w <= 0 Then w = Math.Max(1, CInt(img.Width * h / img.Height))
                    If h <= 0 Then h = Math.Max(1, CInt(img.Height * w / img.Width))
                    Using bmp As New Bitmap(w, h), g = Graphics.FromImage(bmp), outStream As New MemoryStream()
                        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                        g.DrawImage(img, 0, 0, w, h)
                        bmp.Save(outStream, format)
                        Return outStream.ToArray()
                    End Using
                End Using
            Catch ex As ArgumentException
                Return data  ' not a picture GDI+ can read
            End Try
        End Function

        ''' <summary>The turn that makes the picture upright, from EXIF tag 0x0112.</summary>
        Private Function Orientation(img As Image) As RotateFlipType
            If Not img.PropertyIdList.Contains(&H112) Then Return RotateFlipType.RotateNoneFlipNone
            Select Case img.GetPropertyItem(&H112).Value(0)
                Case 2 : Return RotateFlipType.RotateNoneFlipX
                Case 3 : Return RotateFlipType.Rotate180FlipNone
                Case 4 : Return RotateFlipType.Rotate180FlipX
                Case 5 : Return RotateFlipType.Rotate90FlipX
                Case 6 : Return RotateFlipType.Rotate90FlipNone
                Case 7 : Return RotateFlipType.Rotate270FlipX
                Case 8 : Return RotateFlipType.Rotate270FlipNone
                Case Else : Return RotateFlipType.RotateNoneFlipNone
            End Select
        End Function

    End Module

End Namespace
