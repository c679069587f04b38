' Holds the chosen interface language and stores it through VB's SaveSetting/GetSetting under
' application "TIC", section "Startup", key "Lang" as a two-letter code. Calling load reads that
' code back and switches the current thread's UI culture, so later resource lookups resolve in
' that language.
Option Strict On
Option Explicit On 
Imports Microsoft.VisualBasic
Imports System.Resources

Public Class Language
    Public Enum supportedLanguages
        ENGLISH
        FRENCH
        GERMAN
    End Enum
    Private currentLanguage As supportedLanguages
    ''' <summary>
    ''' These codes are exactly the ones getFromRegistry parses back, so a code changed here must be
    ''' changed there too.
    ''' </summary>
    Public Overrides Function ToString() As String
        Select Case currentLanguage
            Case supportedLanguages.ENGLISH
                Return "UK"
            Case supportedLanguages.FRENCH
                Return "FR"
            Case supportedLanguages.GERMAN
                Return "DE"
        End Select
    End Function

    Public Sub save()
        SaveSetting("TIC", "Startup", "Lang", ToString())
    End Sub
    Public Sub load()
        ' ENGLISH has no case, so it leaves the thread's UI culture and currentLanguage as they
        ' were.
        Select Case Me.getFromRegistry
            Case supportedLanguages.FRENCH
                currentLanguage = supportedLanguages.FRENCH
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("fr-FR")
            Case supportedLanguages.GERMAN
                currentLanguage = supportedLanguages.GERMAN
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("de-DE")
        End Select
    End Sub
    Private Function getFromRegistry() As Language.supportedLanguages
        Dim languageCode As String
        Try
            languageCode = GetSetting("TIC", "Startup", "Lang", "")
        Catch ex As ArgumentException
            currentLanguage = supportedLanguages.ENGLISH
        End Try
        ' A code matching no case, including the "" default, falls out of the Select and returns
        ' the enum's default value, ENGLISH.
        Select Case languageCode
            Case "UK"
                Return supportedLanguages.ENGLISH
            Case "FR"
                Return supportedLanguages.FRENCH
            Case "DE"
                Return supportedLanguages.GERMAN
        End Select
    End Function
    Property chosenLanguage() As Language.supportedLanguages
        Get
            Return currentLanguage
        End Get
        Set(ByVal value As Language.supportedLanguages)
            currentLanguage = value
        End Set
    End Property

End Class
