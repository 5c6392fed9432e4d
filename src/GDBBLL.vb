' Maps between paired GDB type codes and table codes, and runs SQL built from text templates
' through a DbCommand supplied by the caller. Both query methods double single quotes in string
' values, fill named placeholders through FillPlaceholders, set the command text and execute it.
' BlattNrExsists tests whether a row exists for an area, a sub-area and a sheet number.
' CopyBlattNr runs a copy script from the project resources that is chosen by type. Nothing here
' opens, commits or disposes the command or its connection.
Imports TORTERIO_Localization.Localization
Imports System.Collections.Generic
Imports System.Linq
Imports System.Text.RegularExpressions

Public Class GDBBLL
#Region "Consts"
    Public Structure GDBTypeEnum
        Private Reserved As Integer
        Public Shared Baukoerper As String = "T_GDB_B"
        Public Shared Heizung As String = "T_GDB_H"
        Public Shared Lueftung As String = "T_GDB_L"
        Public Shared Strom As String = "T_GDB_S"
        Public Shared Warmwasser As String = "T_GDB_W"
        Public Shared Wasser As String = "T_GDB_WA"

        ''' <summary>
        ''' Maps a table code to its type code, for example "T_GD_WA" to "T_GDB_WA". Any other input
        ''' gives an empty string.
        ''' </summary>
        Public Shared Function FromGDBTable(ByVal Table As String) As String
            Select Case Table
                Case GDBTableEnum.Baukoerper
                    Return Baukoerper
                Case GDBTableEnum.Heizung
                    Return Heizung
                Case GDBTableEnum.Lueftung
                    Return Lueftung
                Case GDBTableEnum.Strom
                    Return Strom
                Case GDBTableEnum.Warmwasser
                    Return Warmwasser
                Case GDBTableEnum.Wasser
                    Return Wasser
                Case Else
                    Return String.Empty
            End Select
        End Function
    End Structure

    ''' <summary>
    ''' Table codes paired one-to-one with the type codes in GDBTypeEnum.
    ''' </summary>
    Public Structure GDBTableEnum
        Private Reserved As Integer
        Public Shared Baukoerper As String = "T_GD_B"
        Public Shared Heizung As String = "T_GD_H"
        Public Shared Lueftung As String = "T_GD_L"
        Public Shared Strom As String = "T_GD_S"
        Public Shared Warmwasser As String = "T_GD_W"
        Public Shared Wasser As String = "T_GD_WA"

        ''' <summary>
        ''' Inverse of GDBTypeEnum.FromGDBTable. An unknown type gives an empty string.
        ''' </summary>
        Public Shared Function FromGDBType(ByVal GDBType As String) As String
            Select Case GDBType
                Case GDBTypeEnum.Baukoerper
                    Return Baukoerper
                Case GDBTypeEnum.Heizung
                    Return Heizung
                Case GDBTypeEnum.Lueftung
                    Return Lueftung
                Case GDBTypeEnum.Strom
                    Return Strom
                Case GDBTypeEnum.Warmwasser
                    Return Warmwasser
                Case GDBTypeEnum.Wasser
                    Return Wasser
                Case Else
                    Return String.Empty
            End Select
        End Function
    End Structure
#End Region
#Region "Queries"

#End Region
#Region "Functions"

    Public Shared Function BlattNrExsists(ByVal Cmd As Data.Common.DbCommand,
                                            ByVal EnBereichId As Int32, ByVal UEnBereichId As String, ByVal BlattNr As String, ByVal GDBType As String) As Boolean
        ' Example: EnBereichId 5, UEnBereichId "A'1", BlattNr "3" and type "T_GDB_H" give "SELECT
        ' EnBereichId FROM T_GD_H WHERE EnBereichId=5 AND UEnBereichID='A''1' AND BlattNR='3'".
        ' The template already holds the quotes around the string placeholders.
        Dim Sql As String = "SELECT EnBereichId FROM @GDBTable WHERE EnBereichId=@EnBereichID AND UEnBereichID='@UEnBereichID' AND BlattNR='@BlattNR'"
        Dim Values As New Dictionary(Of String, String)
        Values.Add("@GDBTable", GDBTableEnum.FromGDBType(GDBType))
        Values.Add("@EnBereichID", CStr(EnBereichId))
        Values.Add("@UEnBereichID", Replace(UEnBereichId, "'", "''"))
        Values.Add("@BlattNR", Replace(BlattNr, "'", "''"))
        Sql = FillPlaceholders(Sql, Values)
        Cmd.CommandText = Sql

        ' ExecuteScalar returns Nothing when no row comes back, so any matching row yields True.
        Return (Cmd.ExecuteScalar IsNot Nothing)
    End Function

    Public Shared Sub CopyBlattNr(ByVal Cmd As Data.Common.DbCommand,
                              ByVal SrcEnBerID As Int32, ByVal SrcUEnBerId As String, ByVal SrcBlattNr As String,
                              ByVal DestEnBerId As Int32, ByVal DestUEnBerId As String, ByVal DestBlattNr As String,
                              ByVal GDBType As String)

        Dim Sql As String = String.Empty

        ' There is no Case Else, so an unknown type leaves Sql empty and reaches the throw below.
        Select Case GDBType
            Case GDBTypeEnum.Baukoerper
                Sql = My.Resources.sqlGBDCopy_B
            Case GDBTypeEnum.Heizung
                Sql = My.Resources.sqlGDBCopy_H
            Case GDBTypeEnum.Lueftung
                Sql = My.Resources.sqlGDBCopy_L
            Case GDBTypeEnum.Strom
                Sql = My.Resources.sqlGDBCopy_S
            Case GDBTypeEnum.Warmwasser
                Sql = My.Resources.sqlGDBCopy_W
            Case GDBTypeEnum.Wasser
                Sql = My.Resources.sqlGDBCopy_WA
        End Select

        If Sql = String.Empty Then
            Throw New InvalidOperationException("Der angegebene GDB Type Exsistiert nicht!")
        End If

        ' Destination values fill the bare placeholders and source values fill the Src-prefixed
        ' ones. Here the quotes are added around the string values themselves, unlike in
        ' BlattNrExsists.
        Dim Values As New Dictionary(Of String, String)
        Values.Add("@EnBereichID", CStr(DestEnBerId))
        Values.Add("@UEnBereichID", "'" & Replace(DestUEnBerId, "'", "''") & "'")
        Values.Add("@BlattNR", "'" & Replace(DestBlattNr, "'", "''") & "'")
        Values.Add("@SrcEnBereichID", CStr(SrcEnBerID))
        Values.Add("@SrcUEnBereichID", "'" & Replace(SrcUEnBerId, "'", "''") & "'")
        Values.Add("@SrcBlattNR", "'" & Replace(SrcBlattNr, "'", "''") & "'")
        Sql = FillPlaceholders(Sql, Values)

        Cmd.CommandText = Sql

        Cmd.ExecuteNonQuery()
    End Sub

    Private Shared Function FillPlaceholders(ByVal Sql As String, ByVal Values As Dictionary(Of String, String)) As String
        ' The keys are sorted longest first so that when one key is a prefix of another, the
        ' longer key wins in the alternation. Regex.Escape makes each key match literally. An
        ' empty dictionary gives an empty pattern, which matches everywhere and makes the lookup
        ' below fail.
        Dim Pattern As String = String.Join("|", Values.Keys.OrderByDescending(Function(k) k.Length).Select(Function(k) Regex.Escape(k)).ToArray())
        ' Every key is replaced in a single pass, so text that was inserted is never scanned
        ' again. Matching is case-sensitive and must equal a key exactly.
        Return Regex.Replace(Sql, Pattern, Function(m As Match) Values(m.Value))
    End Function

#End Region
End Class
