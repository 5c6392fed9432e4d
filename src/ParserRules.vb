' Three IParser validators, each exposing an error text, an AllowNull flag and a Parse that
' returns False instead of throwing. LiegIdParser accepts text of exactly six characters.
' NullValueParser rejects Nothing and empty text. CustomFormatParser matches the text against a
' Like pattern given to its constructor.
Imports TORTERIO.Parsers

Public Class LiegIdParser
    Implements IParser

    Dim m_ErrorText As String

    Public Sub New(ByVal ErrText As String)
        m_ErrorText = ErrText
    End Sub

    ''' <summary>
    ''' m_AllowNull is never assigned in this class, so AllowNull always reads False.
    ''' </summary>
    Private m_AllowNull As Boolean

    Public ReadOnly Property AllowNull() As Boolean Implements IParser.AllowNull
        Get
            Return m_AllowNull
        End Get
    End Property

    Public ReadOnly Property ErrorText() As String Implements IParser.ErrorText
        Get
            Return Me.m_ErrorText
        End Get
    End Property

    Public Function Parse(ByVal val As Object) As Boolean Implements IParser.Parse
        Try
            ' Each "?" in a Like pattern matches any single character, so only text exactly six
            ' characters long passes. A Nothing value throws in ToString and ends in the Catch as
            ' False.
            If val.ToString Like "??????" Then Return True
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class


Public Class NullValueParser
    Implements IParser

    Dim m_ErrorText As String

    Private m_AllowNull As Boolean

    Public ReadOnly Property AllowNull() As Boolean Implements IParser.AllowNull
        Get
            Return m_AllowNull
        End Get
    End Property

    Public ReadOnly Property ErrorText() As String Implements IParser.ErrorText
        Get
            ' The error text is fixed here, unlike the other parsers, which take theirs from the
            ' constructor.
            Return "Wert darf nicht leer sein!"
        End Get
    End Property

    Public Function Parse(ByVal val As Object) As Boolean Implements IParser.Parse
        Try
            If val Is Nothing OrElse val.ToString = String.Empty Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class

Public Class CustomFormatParser
    Implements IParser

    Dim m_ErrorText As String
    Dim m_Format As String

    Public Sub New(ByVal ErrText As String, ByVal Format As String, ByVal AllowNull As Boolean)
        m_ErrorText = ErrText
        m_Format = Format
        m_AllowNull = AllowNull
    End Sub

    Private m_AllowNull As Boolean

    Public ReadOnly Property AllowNull() As Boolean Implements IParser.AllowNull
        Get
            Return m_AllowNull
        End Get
    End Property

    Public ReadOnly Property ErrorText() As String Implements IParser.ErrorText
        Get
            Return Me.m_ErrorText
        End Get
    End Property

    Public Function Parse(ByVal val As Object) As Boolean Implements IParser.Parse
        Try
            ' With AllowNull, Nothing passes at once, while empty text still goes on to the Like
            ' check. An empty string therefore passes only if m_Format itself matches empty text,
            ' such as "*".
            If val Is Nothing OrElse val.ToString = String.Empty Then
                If Not Me.AllowNull Then Return False
                If val Is Nothing Then Return True
            End If

            ' The pattern follows VB Like rules, so for example "####" accepts "1234" but rejects
            ' "12a4".
            If val.ToString Like m_Format Then Return True
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
