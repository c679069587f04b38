' Lists the available colour themes and turns each one into its localized display name, read from
' the program's language resource table. It also exposes the selected theme through a ColourTheme
' property backed by m_colTheme.
Option Explicit On 

Imports System.Resources

Partial Public Class ColourPalette

    ''' <summary>
    ''' Members take the numbers 0 to 12 in the order declared here. DisplaySettings stores the
    ''' theme as a number and casts it back, so reordering or inserting members changes what a
    ''' stored value means.
    ''' </summary>
    Public Enum COLOUR_THEMES
        GREYSCALE_WHITEHOT
        GREYSCALE_BLACKHOT
        HEATFINDER_RED_WHITEHOT
        HEATFINDER_RED_BLACKHOT
        HEATFINDER_SOFTRED_WHITEHOT
        HEATFINDER_SOFTRED_BLACKHOT
        HEATMARKER_RED
        HEATMARKER_SOFTRED
        HALFCOLOUR_WHITEHOT
        FULLCOLOUR1_WHITEHOT
        FULLCOLOUR2_WHITEHOT
        FULLCOLOUR3_WHITEHOT
        GREENSCALE_WHITEHOT
    End Enum

    ''' <summary>
    ''' Looks up strings in the "TIC.LanguageStrings" resources of the assembly that contains gui.
    ''' GetString returns text for the current UI culture, or Nothing if the key is absent.
    ''' </summary>
    Private LocRM As New ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    Public Function getColourThemeString(ByVal colTheme As COLOUR_THEMES) As String

        ' Every declared member has a case. A number cast into the enum with no member, such as
        ' 13, matches none, so the function returns Nothing.
        Select Case colTheme

            Case COLOUR_THEMES.GREYSCALE_BLACKHOT
                Return LocRM.GetString("COLOUR_THEME.GREYSCALE_BLACKHOT")
            Case COLOUR_THEMES.GREYSCALE_WHITEHOT
                Return LocRM.GetString("COLOUR_THEME.GREYSCALE_WHITEHOT")
            Case COLOUR_THEMES.HEATFINDER_RED_BLACKHOT
                Return LocRM.GetString("COLOUR_THEME.HEATFINDER_RED_BLACKHOT")
            Case COLOUR_THEMES.HEATFINDER_RED_WHITEHOT
                Return LocRM.GetString("COLOUR_THEME.HEATFINDER_RED_WHITEHOT")
            Case COLOUR_THEMES.HEATFINDER_SOFTRED_BLACKHOT
                Return LocRM.GetString("COLOUR_THEME.HEATFINDER_SOFTRED_BLACKHOT")
            Case COLOUR_THEMES.HEATFINDER_SOFTRED_WHITEHOT
                Return LocRM.GetString("COLOUR_THEME.HEATFINDER_SOFTRED_WHITEHOT")
            Case COLOUR_THEMES.HEATMARKER_RED
                Return LocRM.GetString("COLOUR_THEME.HEATMARKER_RED")
            Case COLOUR_THEMES.HEATMARKER_SOFTRED
                Return LocRM.GetString("COLOUR_THEME.HEATMARKER_SOFTRED")
            Case COLOUR_THEMES.GREENSCALE_WHITEHOT
                Return LocRM.GetString("COLOUR_THEME.GREENSCALE_WHITEHOT")
            Case COLOUR_THEMES.HALFCOLOUR_WHITEHOT
                Return LocRM.GetString("COLOUR_THEME.HALFCOLOUR_WHITEHOT")
            Case COLOUR_THEMES.FULLCOLOUR1_WHITEHOT
                Return LocRM.GetString("COLOUR_THEME.FULLCOLOUR1_WHITEHOT")
            Case COLOUR_THEMES.FULLCOLOUR2_WHITEHOT
                Return LocRM.GetString("COLOUR_THEME.FULLCOLOUR2_WHITEHOT")
            Case COLOUR_THEMES.FULLCOLOUR3_WHITEHOT
                Return LocRM.GetString("COLOUR_THEME.FULLCOLOUR3_WHITEHOT")

        End Select


    End Function

    Property ColourTheme() As COLOUR_THEMES
        Set(ByVal value As COLOUR_THEMES)
            Me.m_colTheme = value
        End Set
        Get
            Return Me.m_colTheme
        End Get
    End Property


End Class
