Imports System.Collections
Imports System.Math

Namespace TicBuild
    '-------------------------------------------------------
    ' GENERAL CONFIGURATION INFORMATION FOR THE APPLICATION.
    '-------------------------------------------------------
    Public Class Config
        Public Shared model As String
        Public Shared customSplashScreenPath As String
        Public Shared customInitFilePath As String
    End Class
End Namespace

Namespace Test
    ''--------------------------------------------------------------------------------------------------------
    '' PASS TEST CLASS
    ''
    '' Description: This class is used to set the pass/fail buttons to pass unless a test fails.
    ''--------------------------------------------------------------------------------------------------------

    Public Class Pass
        ''' <summary>
        ''' Visibility and enabled state are set as well, so a hidden or disabled button is shown.
        ''' As with any Windows Forms control, call this on the UI thread.
        ''' </summary>
        Public Shared Sub passTest(ByVal button As System.Windows.Forms.Button)

            With button
                .Text = "PASS"
                .BackColor = System.Drawing.Color.LightGreen
                .Visible = True
                .Enabled = True
            End With

        End Sub

    End Class

    ''--------------------------------------------------------------------------------------------------------
    '' FAIL TEST CLASS
    ''
    '' Description: This class is used to set the pass/fail buttons to fail.
    ''--------------------------------------------------------------------------------------------------------
    Public Class Fail
        Public Shared Sub failTest(ByVal button As System.Windows.Forms.Button)

            With button
                .Text = "FAIL"
                .BackColor = Drawing.Color.Red
                .Visible = True
                .Enabled = True
            End With

        End Sub

    End Class

End Namespace

Namespace Time
    '------------------------------------------------------------------
    ' RTC CLASS (Real Time Clock)
    ' Container class meant to hold information about an actual time.
    '------------------------------------------------------------------
    Public Class Rtc
        Private m_seconds, m_minutes, m_hours, m_days, m_years, m_months As Int32

        '' Default Constructor
        Public Sub New()
        End Sub

        '' Constructor
        Public Sub New(ByVal seconds As Int32, ByVal minutes As Int32, _
                        ByVal hours As Int32, ByVal days As Int32, _
                        ByVal years As Int32, ByVal months As Int32)
            ' The argument order is years before months, so positional calls must pass the year
            ' fifth.
            m_seconds = seconds
            m_minutes = minutes
            m_hours = hours
            m_days = days
            m_months = months
            m_years = years
        End Sub

        '--------------------------
        '' SETTERS AND GETTERS
        '--------------------------
        Public Property Seconds() As Int32
            Get
                Return m_seconds
            End Get
            Set(ByVal Value As Int32)
                m_seconds = Value
            End Set
        End Property
        Public Property Minutes() As Int32
            Get
                Return m_minutes
            End Get
            Set(ByVal Value As Int32)
                m_minutes = Value
            End Set
        End Property
        Public Property Hours() As Int32
            Get
                Return m_hours
            End Get
            Set(ByVal Value As Int32)
                m_hours = Value
            End Set
        End Property
        Public Property Days() As Int32
            Get
                Return m_days
            End Get
            Set(ByVal Value As Int32)
                m_days = Value
            End Set
        End Property
        Public Property Months() As Int32
            Get
                Return m_months
            End Get
            Set(ByVal Value As Int32)
                m_months = Value
            End Set
        End Property
        Public Property Years() As Int32
            Get
                Return m_years
            End Get
            Set(ByVal Value As Int32)
                m_years = Value
            End Set
        End Property

        '' Date of the Rtc
        Public ReadOnly Property getDate() As DateTime
            Get
                ' Only year, month and day are used, and the time fields are dropped. An Rtc from
                ' the default constructor holds zeros, so this throws ArgumentOutOfRangeException
                ' until the date fields are set.
                Dim date1 As DateTime = New DateTime(m_years, m_months, m_days)
                Return date1
            End Get
        End Property

    End Class


    ''------------------------------------------------------------------------
    '' PC CLASS (Personal Computer)
    '' All of the methods or fields in this must be static (public shared)
    ''------------------------------------------------------------------------
    Public Class PC
        Public Shared Function readCurrentTime() As Rtc
            ' Now is read once so every field comes from the same instant. Separate reads could
            ' straddle a second or midnight rollover.
            Dim currentTime As DateTime = DateTime.Now
            Dim computerTime As Rtc
            computerTime = New Rtc
            computerTime = New Rtc
            computerTime.Hours = currentTime.Hour
            computerTime.Minutes = currentTime.Minute
            computerTime.Seconds = currentTime.Second
            computerTime.Years = currentTime.Year
            computerTime.Months = currentTime.Month
            computerTime.Days = currentTime.Day
            Return computerTime
        End Function
    End Class
End Namespace

Namespace Network
    Public Class MacAddress

        Private Const VELLATIX_MAC_ADDRESS As Integer = &H1828

        ''' <summary>
        ''' Appends six bytes without clearing the list, so pass an empty one. Only the low 24 bits
        ''' of serialNum are used. Example: &amp;H123456 gives 00-18-28-12-34-56.
        ''' </summary>
        Public Shared Sub generateMACfromSerialNum(ByVal serialNum As Integer, ByRef macArray As ArrayList)
            macArray.Add(0)
            ' 24 and 40 are the two bytes of VELLATIX_MAC_ADDRESS (&H18, &H28), so change them
            ' together.
            macArray.Add(24)
            macArray.Add(40)
            macArray.Add((serialNum >> 16) And &HFF)
            macArray.Add((serialNum >> 8) And &HFF)
            macArray.Add(serialNum And &HFF)
        End Sub

    End Class
End Namespace

Namespace Conversion
    '----------------------------------------------
    ' GENERAL DATA TYPE CONVERSION UTILTIY FUNCTIONS
    '----------------------------------------------
    Public Class DataType

        '' Returns the state of the bit, true or false where bitNum 0 is the LSB. True = 1 False = 0
        Public Shared Function getBitFromByte(ByVal data As Byte, ByVal bitNum As Integer) As Boolean
            ' bitNum 0 to 7 address the byte, and any higher bit returns False.
            Return ((data And System.Math.Pow(2, bitNum)) = System.Math.Pow(2, bitNum))
        End Function

        '' Methods to extract hi/lo nibbles and bytes from a word, byte, etc.
        Public Shared Function getHiByte(ByVal num As Integer) As Integer
            If num < 256 Then Return 0

            '' Right now we only need to go upt to an int, so if c++ does any sort of bit
            '' shifting that is beyound the range of an int what value will get returned?
            '' Why not just calculate it?
            Return Math.Floor(num / 256)
        End Function
        Public Shared Function getLoByte(ByVal num As Int32) As Int32
            ' Negative input is returned unchanged. Example: 4660 gives 4660 - 256 * 18 = 52.
            If num < 256 Then Return num
            Return ((num) - (256 * getHiByte(num)))
        End Function
        Public Shared Function getHiNibble(ByVal num As Int32) As Int32
            If num < 16 Then Return 0
            ' Example: 171 (&HAB) gives 10. Input of 256 or more gives a value above 15.
            Return Math.Floor(num / 16)
        End Function
        Public Shared Function getLoNibble(ByVal num As Int32) As Int32
            If num < 16 Then Return num
            ' Example: 171 gives 171 - 160 = 11.
            Return ((num) - (16 * getHiNibble(num)))
        End Function

        '' Public method to re-contruct the original byte given the hi/lo nibbles.
        Public Shared Function getByte(ByVal HiNibble As Byte, ByVal LoNibble As Byte) As Int32
            ' The Integer literal widens the arithmetic, so there is no Byte overflow. Nibbles
            ' above 15 are not masked.
            Return (HiNibble * 16) + LoNibble
        End Function

        '' Converting a signed/unsigned word into integers
        '' Note: I pass byte instead of 2 bytes because implicity convert to integer so the
        '' similates call by value
        Public Shared Function unsignedWordToInt(ByVal HiByte As Byte, ByVal LoByte As Byte) As Int32
            ' The Integer literal 256 keeps the sum in Int32, so the result is 0 to 65535 with no
            ' Byte overflow.
            Return HiByte * 256 + LoByte
        End Function
        Public Shared Function signedWordToInt(ByVal HiByte As Byte, ByVal LoByte As Byte) As Int32
            If unsignedWordToInt(HiByte, LoByte) >= 32768 Then
                ' Subtracting 65536 gives the two's complement value. Example: &HFF, &HFE is 65534
                ' and returns -2.
                Return HiByte * 256 + LoByte - 32768 - 32768
            Else
                Return HiByte * 256 + LoByte
            End If
        End Function

        '' Converts a BCD encoded byte into its integer value
        Public Shared Function BytetoBCD(ByVal value As Byte) As Int32
            ' Converts from BCD. Example: &H45 gives 45. Nibbles above 9 are not rejected, so &H1A
            ' gives 20.
            Return 10 * (value >> 4) + (value And 15)
        End Function

        '' Combines the red, green and blue components into a 24 bit color value
        Public Shared Function rgbto24Bit(ByVal r As Byte, ByVal b As Byte, ByVal g As Byte) As Int32
            ' Arguments come in the order r, b, g. The second lands in the low byte and the third
            ' in the middle byte. Example: r=1, b=2, g=3 gives 65536 + 768 + 2 = 66306.
            Return r * 65536.0 + g * 256.0 + b * 1.0
        End Function

        '' Converts a big endian list of up to 4 bytes into a long
        Public Shared Function BigEndianWordtoLong(ByVal dataList As ArrayList) As Long
            Dim i As Integer
            For i = 1 To 4 - dataList.Count
                ' Insert changes the caller's list in place, so it keeps the leading zeros
                ' afterwards. A list of four or more gets no padding and only its first four items
                ' are read. An empty list gives 0.
                dataList.Insert(0, 0)
            Next
            ' Example: {1, 2} is padded to {0, 0, 1, 2} and returns 258.
            Return dataList(0) * 16777216.0 + dataList(1) * 65536.0 + dataList(2) * 256.0 + dataList(3) * 1.0
        End Function
    End Class
End Namespace

Namespace Conversion
    '----------------------------------------------
    ' TEMPERATURE CONVERSION UTILITY CLASS
    '----------------------------------------------
    Public Class Temperature

        '' Converting the offset (which is padded by 50 before being sent)
        Public Shared Function tempOffsetToInt(ByVal val As Byte) As Int32
            ' Byte minus Integer is computed as Integer, so values below 50 come out negative. The
            ' range is -50 to 205.
            Return (val - 50)
        End Function

        '' Convert celsius into fahrenheit
        Public Shared Function celsiusToFahrenheit(ByVal celsius As Int32)
            Dim fahrenheit As Int32
            ' Example: 37 gives 98.6, which rounds to 99. No return type is declared, so the
            ' result is returned as Object.
            fahrenheit = (Math.Round((celsius) * 9 / 5 + 32))
            Return fahrenheit
        End Function

    End Class
End Namespace

Namespace Conversion
    '-----------------------------------------------------------
    ' COUNTS CONVERSION UTILITY CLASSES
    '-----------------------------------------------------------
    Public Class Skimming : Implements CountsToVolts
        ' Constants used in calculation
        Const CONSTANT_A As Integer = 16383
        Const CONSTANT_B As Double = 2.2
        Const OFFSET_CONSTANT As Double = 3.3
        Const MILLIVOLTS_FACTOR As Integer = 1000

        '' Calculate counts given input in volts
        '' input: double numVolts Value in volts of voltage
        '' output: return Value in counts
        Public Function calcCounts(ByVal numVolts As Double) As Int32 Implements CountsToVolts.calcCounts
            ' The input is divided by 1000, so it is read as millivolts. Example: 3300 mV gives 0
            ' counts and 5500 mV gives 16383. Below 3300 mV the result is negative.
            Return Math.Round(Math.Round(CONSTANT_A / CONSTANT_B * (numVolts / MILLIVOLTS_FACTOR - OFFSET_CONSTANT)))
        End Function

        '' Calculate voltage given mounts in counts
        '' input: counts Value in counts to be converted
        '' output: return Value in mV voltage
        Public Function calcMilliVolts(ByVal numCounts As Int32) As Int32 Implements CountsToVolts.calcMilliVolts
            ' Inverse of calcCounts: 0 counts gives 3300 mV and 16383 gives 5500 mV.
            Return Math.Round(Math.Round((CONSTANT_B / CONSTANT_A * numCounts + OFFSET_CONSTANT) * MILLIVOLTS_FACTOR))
        End Function
    End Class


    Public Class Fid : Implements CountsToVolts
        ' Constants used in calculation
        Const CONSTANT_A As Integer = 16383
        Const CONSTANT_B As Integer = 4
        Const OFFSET_CONSTANT As Integer = 0
        Const MILLIVOLTS_FACTOR As Integer = 1000

        '' Calculate counts given input in volts
        '' input: double numVolts Value in volts of voltage
        '' output: return Value in counts
        Public Function calcCounts(ByVal numVolts As Double) As Int32 Implements CountsToVolts.calcCounts
            ' Both constants are Integer, but "/" still divides in floating point, giving 4095.75
            ' counts per volt. Example: 2000 mV gives 8191.5, which Math.Round takes to the even
            ' 8192. 4000 mV gives 16383.
            Return Math.Round(Math.Round(CONSTANT_A / CONSTANT_B * (numVolts / MILLIVOLTS_FACTOR - OFFSET_CONSTANT)))
        End Function

        '' Calculate voltage given mounts in counts
        '' input: counts Value in counts to be converted
        '' output: return Value in mV voltage
        Public Function calcMilliVolts(ByVal numCounts As Int32) As Int32 Implements CountsToVolts.calcMilliVolts
            Return Math.Round(Math.Round((CONSTANT_B / CONSTANT_A * numCounts + OFFSET_CONSTANT) * MILLIVOLTS_FACTOR))
        End Function
    End Class

    Public Class UlisRefPoint : Implements CountsToVolts
        ' Constants used in calculation
        Const CONSTANT_A As Integer = 1024
        Const CONSTANT_B As Double = 3.22
        Const OFFSET_CONSTANT As Integer = 0
        Const MILLIVOLTS_FACTOR As Integer = 1000

        '' Calculate counts given input in volts
        '' input: double numVolts Value in volts of voltage
        '' output: return Value in counts
        Public Function calcCounts(ByVal numVolts As Double) As Int32 Implements CountsToVolts.calcCounts
            ' Input is in millivolts. 3220 mV gives 1024 counts and 1610 mV gives 512.
            Return Math.Round(Math.Round(CONSTANT_A / CONSTANT_B * (numVolts / MILLIVOLTS_FACTOR - OFFSET_CONSTANT)))
        End Function

        '' Calculate voltage given mounts in counts
        '' input: counts Value in counts to be converted
        '' output: return Value in mV voltage
        Public Function calcMilliVolts(ByVal numCounts As Int32) As Int32 Implements CountsToVolts.calcMilliVolts
            Return Math.Round(Math.Round((CONSTANT_B / CONSTANT_A * numCounts + OFFSET_CONSTANT) * MILLIVOLTS_FACTOR))
        End Function
    End Class

    Public Class Peltier : Implements CountsToVolts
        ' Constants used in calculation
        Const CONSTANT_A As Integer = 16383
        Const CONSTANT_B As Double = 3.3
        Const OFFSET_CONSTANT As Integer = 0
        Const MILLIVOLTS_FACTOR As Integer = 1000

        '' Calculate counts given input in volts
        '' input: double numVolts Value in volts of voltage
        '' output: return Value in counts
        Public Function calcCounts(ByVal numVolts As Double) As Int32 Implements CountsToVolts.calcCounts
            ' Input is in millivolts. 3300 mV gives 16383 counts.
            Return Math.Round(Math.Round(CONSTANT_A / CONSTANT_B * (numVolts / MILLIVOLTS_FACTOR - OFFSET_CONSTANT)))
        End Function

        '' Calculate voltage given mounts in counts
        '' input: counts Value in counts to be converted
        '' output: return Value in mV voltage
        Public Function calcMilliVolts(ByVal numCounts As Int32) As Int32 Implements CountsToVolts.calcMilliVolts
            Return Math.Round(Math.Round((CONSTANT_B / CONSTANT_A * numCounts + OFFSET_CONSTANT) * MILLIVOLTS_FACTOR))
        End Function
    End Class


    '----------------------------------------------
    ' COUNTS CONVERSION INTERFACE
    ' Interface for all counts conversion classes.
    '----------------------------------------------
    Public Interface CountsToVolts
        Function calcMilliVolts(ByVal numCounts As Int32) As Int32
        ''' <summary>
        ''' Every implementation here divides numVolts by 1000, so it is treated as millivolts.
        ''' </summary>
        Function calcCounts(ByVal numVolts As Double) As Int32
    End Interface
End Namespace
