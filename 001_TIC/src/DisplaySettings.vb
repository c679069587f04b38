' Holds the display configuration and its authorisation flags, and converts them to and from a
' seven-element ArrayList. The list holds the palette, a zero placeholder, brightness, temperature
' units and three bytes of packed flags. compile builds the list and parse reads it back at the
' same indexes, ignoring index 1. The properties read and write the same fields, and DateFormatUS
' is an inverted view of the GB date flag.
Option Explicit On 
Option Strict On

Imports System.Resources

Public Class DisplaySettings

#Region "enum"

    ''' <summary>
    ''' WHITE is 0 and BLACK is 1. Only BLACK sets a bit in the packed flags (bit 7 of settings1),
    ''' so any other value reads back as WHITE.
    ''' </summary>
    Public Enum COLOUR As Integer
        [WHITE]
        [BLACK]
    End Enum

    ''' <summary>
    ''' Stored unchanged at list index 3, so FAHRENHEIT travels as 0 and CENTIGRADE as 1.
    ''' </summary>
    Public Enum TEMP_UNITS
        FAHRENHEIT
        CENTIGRADE
    End Enum

#End Region

#Region "const"
    Private Const BIT_0 As Double = 1
    Private Const BIT_1 As Double = 2
    Private Const BIT_2 As Double = 4
    Private Const BIT_3 As Double = 8
    Private Const BIT_4 As Double = 16
    Private Const BIT_5 As Double = 32
    Private Const BIT_6 As Double = 64
    Private Const BIT_7 As Double = 128
#End Region

#Region "parameter declaration"
    ''' <summary>
    ''' Used only by getTextColourString to localize the text colour names.
    ''' </summary>
    Private LocRM As New ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)
    Private m_textColour As COLOUR
    Private m_tempUnits As TEMP_UNITS
    Private m_chosenPalette As ColourPalette.COLOUR_THEMES
    ''' <summary>
    ''' There is no range check anywhere in this class, so compile passes whatever value was set
    ''' straight to list index 2.
    ''' </summary>
    Private m_brightness As Integer
    Private m_zoomX2 As Boolean
    Private m_zoomX4 As Boolean
    Private m_spotSensor As Boolean
    Private m_ambientSensor As Boolean
    Private m_tempBar As Boolean
    Private m_dateTime As Boolean
    Private m_customSplash As Boolean
    Private m_dateFormatGB As Boolean
    Private m_ModeSymbolVisible As Boolean

    ''' <summary>
    ''' These eight flags fill every bit of the authorisation byte at list index 6, from bit 0 (zoom
    ''' x2) up to bit 7 (image scroll).
    ''' </summary>
    Private m_zoomX2Authorisation As Boolean
    Private m_zoomX4Authorisation As Boolean
    Private m_spotSensorAuthorisation As Boolean
    Private m_ambientSensorAuthorisation As Boolean
    Private m_dateTimeAuthorisation As Boolean
    Private m_modeAuthorisation As Boolean
    Private m_IRColourSchemeAuthorisation As Boolean
    Private m_IRimageScrollAuthorisation As Boolean
#End Region

#Region "public function"

    ''' <summary>
    ''' The order of the Add calls fixes each index that parse depends on. For example, zoom x2 and
    ''' temperature bar on with BLACK text give settings1 = 1 Or &amp;H10 Or &amp;H80 = &amp;H91
    ''' (145).
    ''' </summary>
    Public Function compile() As ArrayList

        Dim displayArray As New ArrayList
        displayArray.Add(m_chosenPalette) '1st parameter
        ' Index 1 is always 0 here and is never read by parse.
        displayArray.Add(0) 'ptr

        displayArray.Add(m_brightness) '3rd parameter

        displayArray.Add(m_tempUnits) '4th parameter

        'set display settings 1
        Dim settings1 As Byte = 0
        ' IIf evaluates both branches and returns an Object, so CInt unboxes it before the Or.
        ' Every mask is at most &H80, so the running value stays within 0 to 255 and CByte cannot
        ' overflow.
        settings1 = CByte(CInt(settings1) Or CInt(IIf(m_zoomX2 = True, 1, 0)))
        settings1 = CByte(CInt(settings1) Or CInt(IIf(m_zoomX4 = True, 2, 0)))
        settings1 = CByte(CInt(settings1) Or CInt(IIf(m_spotSensor = True, 4, 0)))
        settings1 = CByte(CInt(settings1) Or CInt(IIf(m_ambientSensor = True, 8, 0)))
        settings1 = CByte(CInt(settings1) Or CInt(IIf(m_tempBar = True, &H10, 0)))
        settings1 = CByte(CInt(settings1) Or CInt(IIf(m_dateTime = True, &H20, 0)))
        settings1 = CByte(CInt(settings1) Or CInt(IIf(m_customSplash = True, &H40, 0)))
        ' Bit 7 is set only for BLACK text; WHITE leaves it clear.
        settings1 = CByte(CInt(settings1) Or CInt(IIf(m_textColour = COLOUR.BLACK, &H80, 0)))
        displayArray.Add(settings1)

        'set display settings 2
        Dim settings2 As Byte = 0
        ' Only bits 0 and 1 of the second settings byte are used, and the other six are always 0.
        settings2 = CByte(CInt(settings2) Or CInt(IIf(m_dateFormatGB = True, 1, 0)))
        settings2 = CByte(CInt(settings2) Or CInt(IIf(m_ModeSymbolVisible = True, 2, 0)))
        displayArray.Add(settings2)

        'set display settings auth
        Dim settingsAuth As Byte = 0
        ' Each authorisation flag owns one bit, so all eight are packed without overlap.
        settingsAuth = CByte(CInt(settingsAuth) Or CInt(IIf(m_zoomX2Authorisation = True, 1, 0)))
        settingsAuth = CByte(CInt(settingsAuth) Or CInt(IIf(m_zoomX4Authorisation = True, 2, 0)))
        settingsAuth = CByte(CInt(settingsAuth) Or CInt(IIf(m_spotSensorAuthorisation = True, 4, 0)))
        settingsAuth = CByte(CInt(settingsAuth) Or CInt(IIf(m_ambientSensorAuthorisation = True, 8, 0)))
        settingsAuth = CByte(CInt(settingsAuth) Or CInt(IIf(m_dateTimeAuthorisation = True, &H10, 0)))
        settingsAuth = CByte(CInt(settingsAuth) Or CInt(IIf(m_modeAuthorisation = True, &H20, 0)))
        settingsAuth = CByte(CInt(settingsAuth) Or CInt(IIf(m_IRColourSchemeAuthorisation = True, &H40, 0)))
        settingsAuth = CByte(CInt(settingsAuth) Or CInt(IIf(m_IRimageScrollAuthorisation = True, &H80, 0)))
        displayArray.Add(settingsAuth)
        Return displayArray

    End Function

    ''' <summary>
    ''' Expects at least seven items, each convertible by CInt, laid out as compile produces them. A
    ''' shorter list raises ArgumentOutOfRangeException. CType to an enum does not check range, so a
    ''' palette value of 20 is stored as is.
    ''' </summary>
    Public Sub parse(ByVal dataList As ArrayList)

        m_chosenPalette = CType(dataList.Item(0), ColourPalette.COLOUR_THEMES)
        m_brightness = CInt(dataList.Item(2))
        m_tempUnits = CType(dataList.Item(3), TEMP_UNITS)

        'settings1
        m_zoomX2 = CBool(IIf((CInt(dataList.Item(4)) And 1) = 1, True, False))
        ' Each flag tests one bit of index 4. With 145 (&H91), bit 0 is set but 145 And 2 is 0, so
        ' zoom x2 is on and zoom x4 is off.
        m_zoomX4 = CBool(IIf((CInt(dataList.Item(4)) And 2) = 2, True, False))
        m_spotSensor = CBool(IIf((CInt(dataList.Item(4)) And 4) = 4, True, False))
        m_ambientSensor = CBool(IIf((CInt(dataList.Item(4)) And 8) = 8, True, False))
        m_tempBar = CBool(IIf((CInt(dataList.Item(4)) And &H10) = &H10, True, False))
        m_dateTime = CBool(IIf((CInt(dataList.Item(4)) And &H20) = &H20, True, False))
        m_customSplash = CBool(IIf((CInt(dataList.Item(4)) And &H40) = &H40, True, False))
        ' Bit 7 set selects BLACK, and clear selects WHITE.
        m_textColour = CType(IIf((CInt(dataList.Item(4)) And &H80) = &H80, COLOUR.BLACK, COLOUR.WHITE), COLOUR)

        'settings2
        m_dateFormatGB = CBool(IIf((CInt(dataList.Item(5)) And 1) = 1, True, False))
        ' Only bits 0 and 1 of index 5 are read, and any higher bits are ignored.
        m_ModeSymbolVisible = CBool(IIf((CInt(dataList.Item(5)) And 2) = 2, True, False))

        'settingsAuth
        m_zoomX2Authorisation = CBool(IIf((CInt(dataList.Item(6)) And 1) = 1, True, False))
        ' Index 6 is decoded bit by bit in the same order compile packs it.
        m_zoomX4Authorisation = CBool(IIf((CInt(dataList.Item(6)) And 2) = 2, True, False))
        m_spotSensorAuthorisation = CBool(IIf((CInt(dataList.Item(6)) And 4) = 4, True, False))
        m_ambientSensorAuthorisation = CBool(IIf((CInt(dataList.Item(6)) And 8) = 8, True, False))
        m_dateTimeAuthorisation = CBool(IIf((CInt(dataList.Item(6)) And &H10) = &H10, True, False))
        m_modeAuthorisation = CBool(IIf((CInt(dataList.Item(6)) And &H20) = &H20, True, False))
        m_IRColourSchemeAuthorisation = CBool(IIf((CInt(dataList.Item(6)) And &H40) = &H40, True, False))
        m_IRimageScrollAuthorisation = CBool(IIf((CInt(dataList.Item(6)) And &H80) = &H80, True, False))

    End Sub

    ''' <summary>
    ''' Returns Nothing for a value that is neither WHITE nor BLACK.
    ''' </summary>
    Public Function getTextColourString(ByVal col As COLOUR) As String

        Select Case col
            Case COLOUR.WHITE
                Return LocRM.GetString("TextColourWhite")
            Case COLOUR.BLACK
                Return LocRM.GetString("TextColourBlack")
        End Select

    End Function

    ''' <summary>
    ''' Creates a throwaway ColourPalette only to use its lookup. The result depends solely on the
    ''' chosen palette field.
    ''' </summary>
    Public Function getColourThemeString() As String

        Dim MyTemp As New ColourPalette
        Return MyTemp.getColourThemeString(m_chosenPalette)

    End Function

#End Region

#Region "properties"

    Public Property ColourTheme() As ColourPalette.COLOUR_THEMES
        Get
            Return Me.m_chosenPalette
        End Get
        Set(ByVal value As ColourPalette.COLOUR_THEMES)
            Me.m_chosenPalette = value
        End Set
    End Property

    Public Property Brightness() As Integer
        Get
            Return Me.m_brightness
        End Get
        Set(ByVal value As Integer)
            Me.m_brightness = value
        End Set
    End Property

    Public Property TempUnits() As TEMP_UNITS
        Get
            Return Me.m_tempUnits
        End Get
        Set(ByVal value As TEMP_UNITS)
            Me.m_tempUnits = value
        End Set
    End Property

    Public Property ZoomX2() As Boolean
        Get
            Return Me.m_zoomX2
        End Get
        Set(ByVal value As Boolean)
            Me.m_zoomX2 = value
        End Set
    End Property

    Public Property ZoomX4() As Boolean
        Get
            Return Me.m_zoomX4
        End Get
        Set(ByVal value As Boolean)
            Me.m_zoomX4 = value
        End Set
    End Property

    Public Property SpotSensor() As Boolean
        Get
            Return Me.m_spotSensor
        End Get
        Set(ByVal value As Boolean)
            Me.m_spotSensor = value
        End Set
    End Property

    Public Property AmbientSensor() As Boolean
        Get
            Return Me.m_ambientSensor
        End Get
        Set(ByVal value As Boolean)
            Me.m_ambientSensor = value
        End Set
    End Property

    Public Property TempBar() As Boolean
        Get
            Return Me.m_tempBar
        End Get
        Set(ByVal value As Boolean)
            Me.m_tempBar = value
        End Set
    End Property

    Public Property DateTime() As Boolean
        Get
            Return Me.m_dateTime
        End Get
        Set(ByVal value As Boolean)
            Me.m_dateTime = value
        End Set
    End Property

    Public Property CustomSplash() As Boolean
        Get
            Return Me.m_customSplash
        End Get
        Set(ByVal value As Boolean)
            Me.m_customSplash = value
        End Set
    End Property

    Public Property DateFormatGB() As Boolean
        Get
            Return Me.m_dateFormatGB
        End Get
        Set(ByVal value As Boolean)
            Me.m_dateFormatGB = value
        End Set
    End Property

    ''' <summary>
    ''' Has no field of its own. Setting it True clears the GB flag, so DateFormatGB and
    ''' DateFormatUS always read as opposites.
    ''' </summary>
    Public Property DateFormatUS() As Boolean
        Get
            Return Not Me.m_dateFormatGB
        End Get
        Set(ByVal value As Boolean)
            Me.m_dateFormatGB = Not value
        End Set
    End Property

    Public Property ModeSymbolVisible() As Boolean
        Get
            Return Me.m_ModeSymbolVisible
        End Get
        Set(ByVal value As Boolean)
            Me.m_ModeSymbolVisible = value
        End Set
    End Property

    Public Property TextColour() As COLOUR
        Get
            Return Me.m_textColour
        End Get
        Set(ByVal value As COLOUR)
            Me.m_textColour = value
        End Set
    End Property

    Public Property ZoomX2Authorisation() As Boolean
        Get
            Return Me.m_zoomX2Authorisation
        End Get
        Set(ByVal value As Boolean)
            Me.m_zoomX2Authorisation = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by m_modeAuthorisation, which travels as bit 5 (&amp;H20) of the authorisation byte.
    ''' </summary>
    Public Property ModeSymbolAuthorisation() As Boolean
        Get
            Return Me.m_modeAuthorisation
        End Get
        Set(ByVal value As Boolean)
            Me.m_modeAuthorisation = value
        End Set
    End Property

    Public Property IRColourSchemeAuthorisation() As Boolean
        Get
            Return Me.m_IRColourSchemeAuthorisation
        End Get
        Set(ByVal value As Boolean)
            Me.m_IRColourSchemeAuthorisation = value
        End Set
    End Property

    Public Property IRImageScrollAuthorisation() As Boolean
        Get
            Return Me.m_IRimageScrollAuthorisation
        End Get
        Set(ByVal value As Boolean)
            Me.m_IRimageScrollAuthorisation = value
        End Set
    End Property

    Public Property ZoomX4Authorisation() As Boolean
        Get
            Return Me.m_zoomX4Authorisation
        End Get
        Set(ByVal value As Boolean)
            Me.m_zoomX4Authorisation = value
        End Set
    End Property

    Public Property SpotSensorAuthorisation() As Boolean
        Get
            Return Me.m_spotSensorAuthorisation
        End Get
        Set(ByVal value As Boolean)
            Me.m_spotSensorAuthorisation = value
        End Set
    End Property

    Public Property AmbientSensorAuthorisation() As Boolean
        Get
            Return Me.m_ambientSensorAuthorisation
        End Get
        Set(ByVal value As Boolean)
            Me.m_ambientSensorAuthorisation = value
        End Set
    End Property

    Public Property DateTimeAuthorisation() As Boolean
        Get
            Return Me.m_dateTimeAuthorisation
        End Get
        Set(ByVal value As Boolean)
            Me.m_dateTimeAuthorisation = value
        End Set
    End Property

#End Region

End Class
