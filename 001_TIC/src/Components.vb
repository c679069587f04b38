' Reads camera temperatures, status flags and temperature-related table settings, exposes them as
' properties, and sends the editable peltier and humidity values back to the camera. It also turns
' killed-pixel and dead-pixel query results into three-column DataTables, and holds the upper and
' lower limits and unit labels for editable fields. TemperatureParameters keeps raw camera values
' in its fields and converts some only when they are read, so refresh must run before the getters
' or write return camera values; until then every field is zero or False. write sends the fields
' exactly as stored, including the +50 offset on the peltier limit, so a value set after refresh
' is combined with the other values refresh read.
Imports TIC.Parameters

Public Class TemperatureParameters
    Inherits Parameters

    Public Sub New()
    End Sub

    'Declare Temperature table private variables
    Private m_target_temp_first_point As Integer
    Private m_target_temp_second_point As Integer
    Private m_peltier_too_hot_temp As Integer
    Private m_heatsink_too_hot_temp As Integer
    Private m_spotTemp As Integer
    Private m_heatsinkTemp As Integer
    Private m_ulis_30deg_ref_val As Integer
    Private m_humidityWarningThreshold As Integer
    Private m_humidityResetThreshold As Integer
    'Diags variables
    Private m_lensTemp As Integer
    Private m_sensorTemp As Integer
    Private m_ambTemp As Integer
    Private m_calibTemp As Integer

    Private m_peltier_on As Boolean
    Private m_PowerDown As Boolean
    Private m_displayWarning As Boolean
    Private m_displayThermometer As Boolean

    Public ReadOnly Property Calibration_Temp As Object
        Get
            ' The calibration temperature is kept with a +50 offset and shifted only here, so a
            ' raw 75 reads as 25; the result is an Integer returned as Object.
            Calibration_Temp = (m_calibTemp - 50)
        End Get
    End Property

    Public Property Ulis_30deg_ref_val() As Integer
        Get
            Ulis_30deg_ref_val = m_ulis_30deg_ref_val
        End Get
        Set(ByVal value As Integer)
            m_ulis_30deg_ref_val = value
        End Set
    End Property
    Public Property HumidityWarningThreshold() As Integer
        Get
            HumidityWarningThreshold = m_humidityWarningThreshold
        End Get
        Set(ByVal value As Integer)
            m_humidityWarningThreshold = value
        End Set
    End Property
    Public Property HumidityResetThreshold() As Integer
        Get
            HumidityResetThreshold = m_humidityResetThreshold
        End Get
        Set(ByVal value As Integer)
            m_humidityResetThreshold = value
        End Set
    End Property

    Public ReadOnly Property Target_temp_first_point() As Integer
        Get
            Target_temp_first_point = m_target_temp_first_point
        End Get
    End Property
    Public ReadOnly Property Target_temp_second_point() As Integer
        Get
            Target_temp_second_point = m_target_temp_second_point
        End Get
    End Property
    ''' <summary>
    ''' Stored with a +50 offset in both directions, so setting 30 stores 80 and reading gives 30
    ''' again; write sends the stored 80. The peltierTooHot_Upper limit of 205 keeps the stored
    ''' value at most 255.
    ''' </summary>
    Public Property Peltier_too_hot_temp() As Integer
        Get
            Peltier_too_hot_temp = (m_peltier_too_hot_temp - 50)
        End Get
        Set(ByVal value As Integer)

            m_peltier_too_hot_temp = (value + 50)
        End Set
    End Property
    Public Property Heatsink_too_hot_temp() As Integer
        Get
            Heatsink_too_hot_temp = m_heatsink_too_hot_temp
        End Get
        Set(ByVal value As Integer)
            m_heatsink_too_hot_temp = value
        End Set
    End Property
    Public ReadOnly Property SpotTemp() As Integer
        Get
            SpotTemp = m_spotTemp
        End Get
    End Property
    Public ReadOnly Property HeatsinkTemp() As Integer
        Get
            HeatsinkTemp = m_heatsinkTemp
        End Get
    End Property
    Public ReadOnly Property LensTemp() As Integer
        Get
            LensTemp = m_lensTemp
        End Get
    End Property
    Public ReadOnly Property AmbientTemp() As Integer
        Get
            AmbientTemp = m_ambTemp
        End Get
    End Property
    Public ReadOnly Property SensorTemp() As Integer
        Get
            SensorTemp = m_sensorTemp
        End Get
    End Property
    Public Property Peltier_on() As Boolean
        Get
            Peltier_on = Me.m_peltier_on
        End Get
        Set(ByVal value As Boolean)
            Me.m_peltier_on = value
        End Set
    End Property
    Public ReadOnly Property isPowerDown() As Boolean
        Get
            isPowerDown = Me.m_PowerDown
        End Get
    End Property
    Public ReadOnly Property isDisplayWarning() As Boolean
        Get
            isDisplayWarning = Me.m_displayWarning
        End Get
    End Property
    Public ReadOnly Property isDisplayThermometer() As Boolean
        Get
            isDisplayThermometer = Me.m_displayThermometer
        End Get
    End Property


    ''' <summary>
    ''' Replaces every field from one temperature query and four table reads, so it overwrites any
    ''' property values set since the last refresh. The byte positions used below follow each
    ''' reply's layout, and a shorter reply makes the ArrayList indexing throw.
    ''' </summary>
    Public Overrides Sub refresh()

        Dim DiagDataArray As New ArrayList
        Dim DataArray As New ArrayList

        ' The reply packs four signed 16-bit temperatures, high byte first, at positions 0-1, 2-3,
        ' 4-5 and 8-9. Position 6 holds a one-byte offset temperature and position 7 holds status
        ' flags.
        DiagDataArray = TicCmdObj.getAllTemperatures()

        'Read Diag table data
        m_spotTemp = signedWordToInt(CByte(DiagDataArray(0)), CByte(DiagDataArray(1)))
        m_heatsinkTemp = signedWordToInt(CByte(DiagDataArray(2)), CByte(DiagDataArray(3)))
        m_lensTemp = signedWordToInt(CByte(DiagDataArray(4)), CByte(DiagDataArray(5)))
        ' Sensor temperature is a single byte with the same +50 offset as the other offset values,
        ' so a byte of 20 becomes -30.
        m_sensorTemp = tempOffsetToInt(CByte(DiagDataArray(6)))
        m_ambTemp = signedWordToInt(CByte(DiagDataArray(8)), CByte(DiagDataArray(9)))
        ' Bits 0, 1 and 3 of the status byte set the power-down, warning and thermometer flags;
        ' bit 2 is not read here.
        m_PowerDown = (getBitVal(CInt(DiagDataArray(7)), BIT_NUM.BIT_0) <> 0)
        m_displayWarning = (getBitVal(CInt(DiagDataArray(7)), BIT_NUM.BIT_1) <> 0)
        m_displayThermometer = (getBitVal(CInt(DiagDataArray(7)), BIT_NUM.BIT_3) <> 0)
        DiagDataArray.Clear()

        'Read Temperature table data
        DataArray = getTableData(TABLE_ID.TEMPARATURE)
        ' Target points are copied without conversion. The peltier enable comes from bit 2 of byte
        ' 10 of the same table.
        m_target_temp_first_point = CInt(DataArray(2))
        m_target_temp_second_point = CInt(DataArray(3))
        m_peltier_on = (getBitVal(CInt(DataArray(10)), BIT_NUM.BIT_2) <> 0)
        DataArray.Clear()

        'Read Temperature Control table data
        DataArray = getTableData(TABLE_ID.TEMPERATURE_CONTROL)
        m_peltier_too_hot_temp = CInt(DataArray(1))    'stores it with the offset
        m_heatsink_too_hot_temp = CInt(DataArray(2))
        ' Humidity thresholds at positions 8 and 9 are stored as read and sent back unchanged by
        ' write.
        m_humidityWarningThreshold = CInt(DataArray(8))
        m_humidityResetThreshold = CInt(DataArray(9))
        DataArray.Clear()

        'Read main table data
        DataArray = getTableData(TABLE_ID.MAIN_PARAMETERS)
        m_calibTemp = CInt(DataArray(7))
        DataArray.Clear()

        'Read Ulis table data
        DataArray = getTableData(TABLE_ID.ULIS_PARAMETERS)
        ' The ULIS reference is built from two bytes at positions 7 and 8 by getWord, not by the
        ' signed conversion used for temperatures.
        m_ulis_30deg_ref_val = getWord(CInt(DataArray(7)), CInt(DataArray(8)))

    End Sub
    Public Sub write()
        ' Sends the raw field values, so the peltier limit goes out with its +50 offset already
        ' applied.
        TicCmdObj.setPeltierController(m_peltier_on, m_peltier_too_hot_temp, m_heatsink_too_hot_temp, m_ulis_30deg_ref_val)
        TicCmdObj.setHumidityThreshold(m_humidityWarningThreshold, m_humidityResetThreshold)
    End Sub

    'Functions for converting data returned from TIC camera:
    Private Function tempOffsetToInt(ByVal val As Byte) As Integer
        ' Removes the +50 offset from a single-byte temperature; the Byte widens to Integer, so 0
        ' gives -50 and 255 gives 205.
        Return val - 50
    End Function
    ''' <summary>
    ''' Reads a big-endian 16-bit two's-complement value, e.g. HiByte 255 and LoByte 246 give 65526,
    ''' which is at least 32768, so 65526 - 65536 = -10.
    ''' </summary>
    Private Function signedWordToInt(ByVal HiByte As Byte, ByVal LoByte As Byte) As Integer
        If unsignedWordToInt(HiByte, LoByte) >= 32768 Then
            Return (HiByte * 256 + LoByte - 32768 - 32768)
        Else
            Return (HiByte * 256 + LoByte)
        End If
    End Function
    ''' <summary>
    ''' Combines the two bytes with the high byte first, giving 0 to 65535.
    ''' </summary>
    Private Function unsignedWordToInt(ByVal HiByte As Byte, ByVal LoByte As Byte) As Integer
        Return (HiByte * 256 + LoByte)
    End Function

End Class
''' <summary>
''' Builds tables of pixel coordinates from the TicCommands object passed to the constructor; each
''' call queries the camera again.
''' </summary>
Public Class PixelCorrection
    Private cmd As TicCommands
    Private Const KILL_PIXEL_TABLE As String = "Kill Pixel Table"

    Public Sub New(ByVal cmd As TicCommands)
        Me.cmd = cmd
    End Sub
    ''' <summary>
    ''' Returns one row per valid killed-pixel entry, with Index renumbered from 1 over the kept
    ''' rows only.
    ''' </summary>
    Public Function getKilledPixelDataSet() As DataTable
        Dim index As Integer = 0
        Dim offset As Integer = 1
        Dim dataArray As ArrayList
        Dim dt As New DataTable(KILL_PIXEL_TABLE)
        Dim dr As DataRow
        Dim col As DataColumn
        Dim rowCol As DataColumn
        Dim colCol As DataColumn

        dataArray = New ArrayList
        dataArray = cmd.getKilledPixels()

        col = New DataColumn("Index")
        col.ReadOnly = True
        col.DataType = Type.GetType("System.Int32")
        dt.Columns.Add(col)
        rowCol = New DataColumn("Row")
        rowCol.ReadOnly = True
        rowCol.DataType = Type.GetType("System.Int32")
        dt.Columns.Add(rowCol)
        colCol = New DataColumn("Column")
        colCol.ReadOnly = True
        colCol.DataType = Type.GetType("System.Int32")
        dt.Columns.Add(colCol)

        ' The reply is read as 16 (row, column) byte pairs, so it must hold at least 32 entries. A
        ' pair with 255 in either slot is skipped, e.g. [5,7, 255,255, 3,9, …] gives rows (1,5,7)
        ' and (2,3,9).
        For i As Integer = 1 To 16
            dr = dt.NewRow
            dr("Index") = i
            ' The And operator evaluates both comparisons, so both entries of a pair are always
            ' read.
            If ((dataArray(index) <> 255) And _
                (dataArray(index + 1) <> 255)) Then
                dr("Index") = offset
                dr("Row") = dataArray(index)
                dr("Column") = dataArray(index + 1)
                dt.Rows.Add(dr)
                offset = offset + 1
            End If
            index = index + 2
        Next

        Return dt
    End Function

    Private Const DEAD_PIXEL_TABLE As String = "Dead Pixel Table"
    ''' <summary>
    ''' Queries each column from 0 to &amp;H9F (160 columns) once and returns one row per dead
    ''' pixel. The Index numbering runs across all columns rather than restarting for each column.
    ''' </summary>
    Public Function getDeadPixelDataSet() As DataTable
        Dim deadPixelData As ArrayList
        Dim dt As New DataTable(DEAD_PIXEL_TABLE)
        Dim dr As DataRow
        Dim index As Integer = 1
        Dim col As DataColumn

        Dim rowCol As DataColumn
        Dim colCol As DataColumn

        col = New DataColumn("Index")
        col.ReadOnly = True
        col.DataType = Type.GetType("System.Int32")
        dt.Columns.Add(col)
        rowCol = New DataColumn("Row")
        rowCol.ReadOnly = True
        rowCol.DataType = Type.GetType("System.Int32")
        dt.Columns.Add(rowCol)
        colCol = New DataColumn("Column")
        colCol.ReadOnly = True
        colCol.DataType = Type.GetType("System.Int32")
        dt.Columns.Add(colCol)

        For x As Integer = 0 To &H9F
            deadPixelData = cmd.getDeadPixelData(x)
            ' A reply that is only the column number means the column has no dead pixels.
            ' Otherwise the first element is dropped and each remaining value other than 255 is a
            ' row. For example, column 4 with reply [4, 10, 255, 22] adds rows 10 and 22.
            If Not ((deadPixelData.Count = 1) And (deadPixelData(0) = x)) Then
                deadPixelData.RemoveAt(0)
                For Each y As Integer In deadPixelData
                    If y <> 255 Then
                        dr = dt.NewRow
                        dr("Index") = index
                        dr("Row") = y
                        dr("Column") = x
                        dt.Rows.Add(dr)
                        index = index + 1
                    End If
                Next
            End If
        Next

        Return dt
    End Function

    ''' <summary>
    ''' Produces the 32 values 0 to 31, the same count of entries the killed-pixel loop indexes.
    ''' </summary>
    Private Function getTestData() As ArrayList
        Dim tmp As New ArrayList

        For offset As Integer = 0 To 31
            tmp.Add(offset)
        Next

        Return tmp

    End Function

End Class
''' <summary>
''' Range limits and unit labels for editable fields. Values before the Advanced Dialog region are
''' Strings, and those inside the regions are Integers, so callers must parse or compare them in the
''' matching type.
''' </summary>
Public Class Range
    Public Const PIXEL_COUNT_ZONE_0_UPPER As String = "255"
    Public Const PIXEL_COUNT_ZONE_0_LOWER As String = "0"

    Public Const TARGET_TEMP_FIRST_POINT_UPPER As String = "255"
    Public Const TARGET_TEMP_FIRST_POINT_LOWER As String = "0"
    Public Const TARGET_TEMP_SECOND_POINT_UPPER As String = "255"
    Public Const TARGET_TEMP_SECOND_POINT_LOWER As String = "0"
    Public Const TARGET_TEMP_UNITS As String = "(ºC)"

    Public Const NUM_FIELDS_CENTRE_UPPER As String = "255"
    Public Const NUM_FIELDS_CENTRE_LOWER As String = "0"
    Public Const NUM_FIELDS_SPOT_UPPER As String = "255"
    Public Const NUM_FIELDS_SPOT_LOWER As String = "0"

    ''' <summary>
    ''' The upper limit of 2550 in 10 ms steps equals 255 steps.
    ''' </summary>
    Public Const DAC_SETTLE_TIME_UPPER As String = "2550"
    Public Const DAC_SETTLE_TIME_LOWER As String = "0"
    Public Const DAC_SETTLE_TIME_UNITS As String = "[10 ms Steps]"

    Public Const DYNAMIC_UPDATE_RATE_1_UPPER As String = "500"
    Public Const DYNAMIC_UPDATE_RATE_1_LOWER As String = "0"
    Public Const DYNAMIC_UPDATE_RATE_1_UNITS As String = "(s)"
    Public Const DYNAMIC_UPDATE_RATE_2_UPPER As String = "500"
    Public Const DYNAMIC_UPDATE_RATE_2_LOWER As String = "0"
    Public Const DYNAMIC_UPDATE_RATE_2_UNITS As String = "(s)"
    Public Const DYNAMIC_UPDATE_RATE_3_UPPER As String = "500"
    Public Const DYNAMIC_UPDATE_RATE_3_LOWER As String = "0"
    Public Const DYNAMIC_UPDATE_RATE_3_UNITS As String = "(s)"
    Public Const DYNAMIC_UPDATE_RATE_4_UPPER As String = "500"
    Public Const DYNAMIC_UPDATE_RATE_4_LOWER As String = "0"
    Public Const DYNAMIC_UPDATE_RATE_4_UNITS As String = "(s)"

    Public Const VFID_UPPER As String = "4000"
    Public Const VFID_LOWER As String = "0"
    Public Const VFID_UNITS As String = "(mV)"

    ''' <summary>
    ''' Unlike most limits here, the lower bound for this voltage is not zero, so values from 0 to
    ''' 3299 fall outside the range.
    ''' </summary>
    Public Const VSKIM_UPPER As String = "5500"
    Public Const VSKIM_LOWER As String = "3300"
    Public Const VSKIM_UNITS As String = "(mV)"

    Public Const PELTIER_SET_POINT_UPPER As String = "3330"
    Public Const PELTIER_SET_POINT_LOWER As String = "0"
    Public Const PELTIER_SET_POINT_UNITS As String = "(mV)"

    ''' <summary>
    ''' The ULIS reference is limited to a narrow band of 1535-2077 mV, whereas the value read by
    ''' refresh spans 0-65535.
    ''' </summary>
    Public Const ULIS_REF_UPPER As String = "2077"
    Public Const ULIS_REF_LOWER As String = "1535"
    Public Const ULIS_REF_UNITS As String = "(mV)"


#Region "Advanced Dialog"
    ''' <summary>
    ''' Limits of 65535 match a 16-bit unsigned field, and limits of 255 match a single byte.
    ''' </summary>
    Public Const PIXEL_COUNT_ZONE_1_UPPER As Integer = 65535
    Public Const PIXEL_COUNT_ZONE_1_LOWER As Integer = 0

    ''' <summary>
    ''' Filter modes start at 1, so 0 falls outside the range.
    ''' </summary>
    Public Const SPATIAL_FILTER_MODE_UPPER As Integer = 4
    Public Const SPATIAL_FILTER_MODE_LOWER As Integer = 1
    Public Const GAMMA_FILTER_MODE_UPPER As Integer = 3
    Public Const GAMMA_FILTER_MODE_LOWER As Integer = 1
    Public Const TEMPORAL_FILTER_MODE_UPPER As Integer = 8
    Public Const TEMPORAL_FILTER_MODE_LOWER As Integer = 1

    Public Const MODE0_OFFSET_LG_UPPER As Integer = 65535
    Public Const MODE0_OFFSET_LG_LOWER As Integer = 0
    Public Const MODE0_OFFSET_HG_UPPER As Integer = 65535
    Public Const MODE0_OFFSET_HG_LOWER As Integer = 0
    Public Const MODE0_ADJUST_LG_UPPER As Integer = 65535
    Public Const MODE0_ADJUST_LG_LOWER As Integer = 0
    Public Const MODE0_ADJUST_HG_UPPER As Integer = 65535
    Public Const MODE0_ADJUST_HG_LOWER As Integer = 0
    Public Const MODE0_ADJUST_UPPERTHRESHOLD_UPPER As Integer = 65535
    Public Const MODE0_ADJUST_UPPERTHRESHOLD_LOWER As Integer = 0
    Public Const MODE1_ADJUST_UPPERTHRESHOLD_UPPER As Integer = 65535
    Public Const MODE1_ADJUST_UPPERTHRESHOLD_LOWER As Integer = 0
    Public Const MODE2_ADJUST_UPPERTHRESHOLD_UPPER As Integer = 65535
    Public Const MODE2_ADJUST_UPPERTHRESHOLD_LOWER As Integer = 0

#End Region


#Region "Diags"
    Public Const CentreArea_indication_Upper As Integer = 255
    Public Const CentreArea_indication_Lower As Integer = 0
    Public Const SpotArea_indication_Upper As Integer = 255
    Public Const SpotArea_indication_Lower As Integer = 0
    Public Const Mode0_Upper_Threshold_Upper As Integer = 65535
    Public Const Mode0_Upper_Threshold_Lower As Integer = 0
    Public Const Mode1_Upper_Threshold_Upper As Integer = 65535
    Public Const Mode1_Upper_Threshold_Lower As Integer = 0
    Public Const Mode2_Upper_Threshold_Upper As Integer = 65535
    Public Const Mode2_Upper_Threshold_Lower As Integer = 0
    Public Const Mode0_Return_Threshold_Upper As Integer = 65535
    Public Const Mode0_Return_Threshold_Lower As Integer = 0
    Public Const Mode1_Return_Threshold_Upper As Integer = 65535
    Public Const Mode1_Return_Threshold_Lower As Integer = 0
    Public Const Mode2_Return_Threshold_Upper As Integer = 65535
    Public Const Mode2_Return_Threshold_Lower As Integer = 0
    ''' <summary>
    ''' The current mode ranges from 0 to 3, four values.
    ''' </summary>
    Public Const CurrentMode_Upper As Integer = 3
    Public Const CurrentMode_Lower As Integer = 0
#End Region

#Region "Engineering Display"
    Public Const MACaddress_Byte_Upper As Integer = 255
    Public Const MACaddress_Byte_Lower As Integer = 0
    Public Const IPaddress_Byte_Upper As Integer = 255
    Public Const IPaddress_Byte_Lower As Integer = 0
    Public Const Serial_Number_Upper As Integer = 65535
    ''' <summary>
    ''' The serial number lower bound is 1, so 0 falls outside the range.
    ''' </summary>
    Public Const Serial_Number_Lower As Integer = 1
    Public Const calibrationColdTemp_Upper As Integer = 255
    Public Const calibrationColdTemp_Lower As Integer = 0
    Public Const calibrationHotTemp_Upper As Integer = 255
    Public Const calibrationHotTemp_Lower As Integer = 0

    Public Const dspResetTime_Upper As Integer = 1000
    Public Const dspResetTime_Lower As Integer = 0
    ''' <summary>
    ''' The upper limit of 205 plus the +50 storage offset in Peltier_too_hot_temp gives 255. The
    ''' heatsink limit has no offset, so it goes up to 255 directly.
    ''' </summary>
    Public Const peltierTooHot_Upper As Integer = 205
    Public Const peltierTooHot_Lower As Integer = 0
    Public Const heatsinkTooHot_Upper As Integer = 255
    Public Const heatsinkTooHot_Lower As Integer = 0
    ''' <summary>
    ''' Both humidity thresholds share the range 0 to 100 and are sent together by write.
    ''' </summary>
    Public Const humidityWarningEnableThreshold_Upper As Integer = 100
    Public Const humidityWarningEnableThreshold_Lower As Integer = 0
    Public Const humidityWarningResetThreshold_Upper As Integer = 100
    Public Const humidityWarningResetThreshold_Lower As Integer = 0

    Public Const ColourTemperatureParameter_Upper As Integer = 65535
    Public Const ColourTemperatureParameter_Lower As Integer = 0
#End Region
End Class
