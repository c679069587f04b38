' Turns the 36-byte raw header that TicImage cuts from a camera payload or a saved bitmap into
' typed, read-only values. The constructor hands the list to getData, which reads fixed byte
' offsets: BCD-style date and time bytes, 4-byte big-endian words for the ID and gain, and
' two-byte signed words for the spot and ambient temperatures. Before decoding, getData chooses
' whether day and month must be exchanged. It asks the culture when the connection is down and the
' camera's display settings when it is up. The payload must hold at least 36 entries, since index
' 35 is read.
Imports Utilities.Conversion.DataType
Imports System.Globalization

Public Class TicImageHeader

#Region "attributes - operate on raw header (1 byte per entry) "

    Private m_uniqueID As Long          '4 bytes, base10 (can appear as hexadecimal)
    Private m_dateYears As Integer      '2 bytes, hex (base 10 encoded)
    Private m_dateMonths As Integer     '1 byte
    Private m_dateDays As Integer       '1 byte

    Private m_timeHours As Integer      'hex
    Private m_timeMin As Integer
    Private m_timeSecs As Integer

    Private m_gain As Long

    Private m_spotTemp As Integer
    Private m_ambientTemp As Integer

#End Region

#Region "constructor - data gets formatted by the constructor"

    Public Sub New(ByVal payload As ArrayList)

        'Given the raw header data, create a formatted header object
        getData(payload)

    End Sub

#End Region

#Region "public properties (readonly)"

    Public ReadOnly Property UniqueID() As Long
        Get
            Return m_uniqueID
        End Get
    End Property
    Public ReadOnly Property DateYears() As Integer
        Get
            Return m_dateYears
        End Get
    End Property

    Public ReadOnly Property DateMonths() As Integer
        Get
            Return m_dateMonths
        End Get
    End Property

    Public ReadOnly Property DateDays() As Integer
        Get
            Return m_dateDays
        End Get
    End Property


    Public ReadOnly Property TimeHours() As Integer
        Get
            Return m_timeHours
        End Get
    End Property
    Public ReadOnly Property TimeMin() As Integer
        Get
            Return m_timeMin
        End Get
    End Property
    Public ReadOnly Property TimeSecs() As Integer
        Get
            Return m_timeSecs
        End Get
    End Property
    Public ReadOnly Property Gain() As Long
        Get
            Return m_gain
        End Get
    End Property
    Public ReadOnly Property SpotTemp() As Integer
        Get
            Return m_spotTemp
        End Get
    End Property
    Public ReadOnly Property AmbientTemp() As Integer
        Get
            Return m_ambientTemp
        End Get
    End Property

#End Region

#Region "private method - set (sets class properties using passed in arraylist)"

    ''' <summary>
    ''' Fills every field in one pass, so the properties are meaningful only after the constructor
    ''' has run.
    ''' </summary>
    Private Sub getData(ByVal payload As ArrayList)


        Dim dateDaysTemp As Integer
        ' This default object is only a placeholder; it is replaced by the camera's settings when
        ' connected and otherwise goes unused.
        Dim settings As New DisplaySettings

        Dim currentCulture As String

        Dim dateFormat As Boolean

        ' While disconnected, the date order comes from the culture name; only en-US and en-CA
        ' count as US order.
        If ConnectionState.CurrentState = ConnectionState.State.disconnected Then

            'In lieu of using the currentculture information from the sytem settings (which does not
            'appear corrrect).
            currentCulture = Convert.ToString(CultureInfo.CurrentCulture)

            If currentCulture = "en-US" Or currentCulture = "en-CA" Then
                dateFormat = True
            Else
                dateFormat = False
            End If
        Else
            ' Asks the camera for its display settings, so this branch needs a live connection and
            ' may fail if the camera does not answer.
            settings = Notify.TicCmdObj.getDisplaySettings(True)
            If (settings.DateFormatUS = True) Then
                dateFormat = True
            Else
                dateFormat = False
            End If
        End If


        ' Adds 2000 to the decoded year byte; byte 20 lies between the date and time fields and is
        ' skipped.
        m_dateYears = BytetoBCD(CByte(payload(17))) + 2000
        m_dateMonths = BytetoBCD(CByte(payload(18)))
        m_dateDays = BytetoBCD(CByte(payload(19)))
        m_timeHours = BytetoBCD(CByte(payload(21)))
        m_timeMin = BytetoBCD(CByte(payload(22)))
        m_timeSecs = BytetoBCD(CByte(payload(23)))
        ' Bytes 12–15 and 24–27 are copied into small lists so the word converter receives exactly
        ' four entries.
        m_uniqueID = BigEndianWordtoLong(getSubRange(payload, 12, 4))
        m_gain = BigEndianWordtoLong(getSubRange(payload, 24, 4))
        m_spotTemp = signedWordToInt(CByte(payload(30)), CByte(payload(31)))
        m_ambientTemp = signedWordToInt(CByte(payload(34)), CByte(payload(35)))

        'As some cultures use DD/MM/YYYY format dates are inverted.
        If dateFormat = True Then
            ' With US order the two values trade places: if byte 18 decodes to 3 and byte 19 to 7,
            ' DateMonths becomes 7 and DateDays becomes 3.
            dateDaysTemp = m_dateDays
            m_dateDays = m_dateMonths
            m_dateMonths = dateDaysTemp
        End If

    End Sub

#End Region

#Region "private method - getSubRange"

    ''' <summary>
    ''' Copies length items from startIndex onward; a range past the end of the list makes ArrayList
    ''' throw.
    ''' </summary>
    Private Function getSubRange(ByVal dataList As ArrayList, ByVal startIndex As Integer, ByVal length As Integer) As ArrayList
        Dim newList As New ArrayList
        Dim index As Integer

        For index = startIndex To startIndex + length - 1
            newList.Add(dataList(index))
        Next

        Return newList

    End Function

#End Region

End Class
