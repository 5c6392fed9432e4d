Imports GarlaRen

''' <summary>Job 57: the input parsers the editors attach to their fields.</summary>
Public Class ParserRulesTests

    <Theory>
    <InlineData("000042", True)>
    <InlineData("P00042", True)>
    <InlineData("00042", False)>
    <InlineData("0000042", False)>
    Public Sub LiegIdParser_AcceptsExactlySixCharacters(value As String, expected As Boolean)
        Assert.Equal(expected, New LiegIdParser("Ungültige Lieg-ID").Parse(value))
    End Sub

    <Fact>
    Public Sub LiegIdParser_RejectsNothing()
        Assert.False(New LiegIdParser("x").Parse(Nothing))
    End Sub

    <Fact>
    Public Sub NullValueParser_RejectsEmptyAndNothing()
        Dim p As New NullValueParser()
        Assert.False(p.Parse(""))
        Assert.False(p.Parse(Nothing))
        Assert.True(p.Parse("Hauptstraße"))
        Assert.Equal("Wert darf nicht leer sein!", p.ErrorText)
    End Sub

    <Fact>
    Public Sub CustomFormatParser_MatchesItsLikePattern()
        Dim p As New CustomFormatParser("Format: ####", "####", False)
        Assert.True(p.Parse("1234"))
        Assert.False(p.Parse("12a4"))
    End Sub

End Class
