Imports Utilities.Conversion

''' <summary>
''' Utilities' conversions, on values worked out by hand.
''' </summary>
Public Class UtilitiesTests

    ''' <summary>
    ''' Checks Utilities' conversions against hand-worked values: byte and nibble splitting, signed
    ''' and unsigned word joining, BCD clock bytes, temperatures, the counts-to-millivolts
    ''' converters over 14-bit counts, and a MAC address built from a serial number.
    ''' </summary>
    <Fact>
    Public Sub DataTypeSplitsAndJoinsWords()
        ' 4660 is &H1234, so its high byte is &H12 = 18 and its low byte is &H34 = 52, and 18 *
        ' 256 + 52 joins back to 4660.
        Assert.Equal(18, DataType.getHiByte(4660))
        Assert.Equal(52, DataType.getLoByte(4660))
        Assert.Equal(10, DataType.getHiNibble(&HAB))
        Assert.Equal(11, DataType.getLoNibble(&HAB))
        Assert.Equal(4660, DataType.unsignedWordToInt(18, 52))
        ' &HFFFE read as two's complement is -2, and &H7FFF is the largest positive word, 32767.
        Assert.Equal(-2, DataType.signedWordToInt(&HFF, &HFE))
        Assert.Equal(32767, DataType.signedWordToInt(&H7F, &HFF))
        Assert.Equal(258L, DataType.BigEndianWordtoLong(New ArrayList From {1, 2}))
        Assert.True(DataType.getBitFromByte(&H80, 7))
        Assert.False(DataType.getBitFromByte(&H7F, 7))
    End Sub

    <Fact>
    Public Sub RtcBcdAndTemperatures()
        ' The camera's clock sends BCD bytes: &H59 is 59 seconds, &H23 the 23rd hour.
        Assert.Equal(59, DataType.BytetoBCD(&H59))
        Assert.Equal(23, DataType.BytetoBCD(&H23))
        Dim rtc As New Utilities.Time.Rtc(5, 4, 3, 29, 2024, 2)
        Assert.Equal(New DateTime(2024, 2, 29), rtc.getDate)
        Assert.Equal(-50, Temperature.tempOffsetToInt(0))
        ' 37 °C is 98.6 °F, and CInt rounds that to 99.
        Assert.Equal(99, CInt(Temperature.celsiusToFahrenheit(37)))
    End Sub

    <Fact>
    Public Sub CountsToVoltsConvertersAreInverse()
        Dim skim As CountsToVolts = New Skimming
        ' 16383 is 2^14 - 1, the top 14-bit count, so Skimming spans 3300 to 5500 mV over the full
        ' count range.
        Assert.Equal(0, skim.calcCounts(3300))
        Assert.Equal(16383, skim.calcCounts(5500))
        Assert.Equal(5500, skim.calcMilliVolts(16383))
        Dim fid As CountsToVolts = New Fid
        Assert.Equal(8192, fid.calcCounts(2000))
        Assert.Equal(4000, fid.calcMilliVolts(16383))
        Assert.Equal(512, New UlisRefPoint().calcCounts(1610))
        Assert.Equal(16383, New Peltier().calcCounts(3300))
    End Sub

    <Fact>
    Public Sub MacAddressComesFromTheSerialNumber()
        Dim mac As New ArrayList
        ' Serial &H123456 supplies the last three bytes in order, after the prefix 0, 24, 40.
        Utilities.Network.MacAddress.generateMACfromSerialNum(&H123456, mac)
        Assert.Equal(New Object() {0, 24, 40, &H12, &H34, &H56}, mac.ToArray)
    End Sub

End Class
