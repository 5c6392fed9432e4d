Imports TORTERIO
Imports WeifenLuo.WinFormsUI.Docking
Imports TORTERIOLIG.Constants
Imports System.IO
Imports System.Xml


Module M_Shared

    Private Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean

    ''' <summary>
    ''' Releases an icon handle made by Bitmap.GetHicon. user32's DestroyIcon exists on Windows
    ''' only; elsewhere (Mono) the call would throw, so there the handle is left alone.
    ''' </summary>
    Public Sub ReleaseIconHandle(ByVal hIcon As IntPtr)
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hIcon)
    End Sub

    ''' <summary>
    ''' Datenbank-String zu String formatiert
    ''' </summary>
    ''' <param name="Number">Database-String</param>
    ''' <param name="NFormat">Format des Strings</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function NumberFromDB(ByVal Number As String, ByVal NFormat As String) As String
        If Number.Trim <> String.Empty Then
            Try
                ' Val reads the leading number with a period as the decimal sign on every culture,
                ' while Format applies the current culture. For example, "1234.5" with "N2" gives
                ' "1,234.50" under en-US.
                Return (Format(Val(Number), NFormat))
            Catch ex As Exception
                Return 0
            End Try
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Währungsstring ohne Symbol zu Zahl
    ''' </summary>
    ''' <param name="number">Zahl als String</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function NumberToDB(ByVal number As String) As Object
        ' CDbl uses the current culture. Empty text and text that fails to convert are both stored
        ' as DBNull.
        Try
            If number <> String.Empty Then
                Return CDbl(number)
            Else
                Return DBNull.Value
            End If
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function

    ''' <summary>
    ''' Datenbank-Datum zu String formatiert
    ''' </summary>
    ''' <param name="ndate">Database-DateString</param>
    ''' <param name="NFormat">Format des DateStrings</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DateFromDB(ByVal ndate As String, ByVal NFormat As String) As String
        ' Line breaks are removed first because they would shift the separator positions used
        ' below.
        ndate = ndate.Replace(vbNewLine, "")
        If ndate <> String.Empty Then
            Try
                ' Separators go after the 4th, 6th, 8th and 10th character, so yyyyMMddHHmm
                ' becomes "yyyy.MM.dd HH:mm" before CDate. Shorter or unparseable input gives "".
                Return (CDate(ndate.Insert(4, ".").Insert(7, ".").Insert(10, " ").Insert(13, ":")).ToString(NFormat))
            Catch ex As Exception
                Return ""
            End Try
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Converting a valid dateformat local independend
    ''' </summary>
    ''' <param name="ndate"></param>
    ''' <param name="nformat"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DateToDB(ByVal ndate As String, ByVal nformat As String) As String
        Try
            'Format für die Datenbank erzeugen
            If ndate = String.Empty Then Return String.Empty
            ' The DateTimeFormatInfo object is local by default.
            Dim dtfi As New System.Globalization.DateTimeFormatInfo
            ' Parsing uses the program's short date pattern rather than the user's culture, so the
            ' same text reads the same on every machine.
            dtfi.ShortDatePattern = My.Resources.strDateFormatProgramm
            Return Format(DateTime.Parse(ndate, dtfi), nformat) ' YYYY-MM-DD
        Catch ex As Exception
            ' Unparseable input comes back unchanged and does not follow nformat.
            Return ndate
        End Try
    End Function

    ''' <summary>
    ''' Datenbank-Double-Wert zu String formatiert
    ''' </summary>
    ''' <param name="Number">Database-String</param>
    ''' <param name="NumFormat"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CurrencyFromDB(ByVal Number As Object, ByVal NumFormat As System.Globalization.NumberFormatInfo) As String
        Try
            If IsDBNull(Number) Then Return 0
            Dim NewDouble As Double = Number
            ' Tausendertrennzeichen entfernen, falls Komma als Dezimaltrennzeichen verwendet wird
            Dim nfi As System.Globalization.NumberFormatInfo = NumFormat.Clone()
            nfi.CurrencySymbol = ""
            ' When the decimal sign equals the group sign, "c" output would be ambiguous. A comma
            ' decimal is forced, then periods are dropped and the comma becomes a period, so
            ' 1234.5 goes "1.234,50" then "1234.50".
            If nfi.NumberDecimalSeparator = nfi.CurrencyGroupSeparator Then
                nfi.CurrencyDecimalSeparator = ","
                Return NewDouble.ToString("c", nfi).Replace(".", "").Replace(",", ".")
            End If
            Return NewDouble.ToString("c", nfi)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Sub OpenDorisLink(ByVal Link As String)
        ' Opens the link with the shell's default handler. Empty text does nothing.
        If Link <> String.Empty Then System.Diagnostics.Process.Start(Link)
    End Sub

    ''' <summary>
    ''' Lists each data set in a report definition file with its name and command text. It returns
    ''' Nothing when the file is missing or cannot be read. A report without DataSets gives an empty
    ''' list.
    ''' </summary>
    Public Function GetReportInformation(ByVal ReportPath As String) As ReportDataInformation
        If File.Exists(ReportPath) Then
            Dim doc As New XmlDocument
            Dim retVal As New ReportDataInformation()
            Try
                doc.LoadXml(File.ReadAllText(ReportPath))
                Dim rptElement As XmlElement = doc.Item("Report")
                Dim dataSources As XmlElement = rptElement.Item("DataSources")
                Dim dataSets As XmlElement = rptElement.Item("DataSets")
                If dataSets IsNot Nothing Then
                    ' Every child node needs a Name attribute and Query/CommandText. Otherwise the
                    ' whole read fails and returns Nothing.
                    For Each ds As XmlNode In dataSets.ChildNodes
                        Dim rds As New ReportDataSet
                        rds.DataSetName = ds.Attributes("Name").Value
                        rds.Query = ds("Query")("CommandText").InnerText
                        retVal.DataSources.Add(rds)
                    Next
                End If
                Return retVal
            Catch ex As Exception
                Return Nothing
            End Try
        Else
            Return Nothing
        End If
    End Function


End Module
