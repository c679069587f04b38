''' <summary>
''' Holds the DSP settings as plain Integer and Boolean properties that refresh fills from numbered
''' parameter tables and write sends back. refresh reads tables 0, 1, 2, 3, 4 and 6 through
''' getTableData. It takes some entries as they are, splits a flag entry with getBitVal and joins
''' pairs of adjacent entries into words with getWord. write packs the six enable flags into one
''' byte and passes an ordered list of eighteen values to Notify.TicCmdObj.setDspParameters. The
''' properties only store and return their fields, so edits leave this object only when write is
''' called, and a later refresh overwrites any edits that were not sent.
''' </summary>
Public Class DSPParameters
    Inherits Parameters

    ''' <summary>
    ''' The centre and spot area indications come straight from table 0 entries 5 and 6. In write
    ''' they follow the two saturation counts.
    ''' </summary>
    Private m_centreArea_indication As Integer
    Private m_spotArea_indication As Integer

    'offset
    Private m_saturated_pixel_count_zone_0_spot As Integer
    Private m_saturated_pixel_count_zone_1_all As Integer

    ''' <summary>
    ''' refresh reads these four gain words from table 3 entries 3 to 10 in the order offset low,
    ''' offset high, adjust low, adjust high. That differs from the declaration order here, and
    ''' write follows the table order.
    ''' </summary>
    Private m_mode0_offset_low_gain As Integer
    Private m_mode0_adjust_low_gain As Integer
    Private m_mode0_offset_high_gain As Integer
    Private m_mode0_adjust_high_gain As Integer

    ''' <summary>
    ''' Each mode's upper threshold comes from table 3, but its return threshold comes from table 4,
    ''' where the modes run in reverse (mode 2 first).
    ''' </summary>
    Private m_mode0_upper_threshold As Integer
    Private m_mode0_return_threshold As Integer

    Private m_mode1_upper_threshold As Integer
    Private m_mode1_return_threshold As Integer

    Private m_mode2_upper_threshold As Integer
    Private m_mode2_return_threshold As Integer

    'filters
    Private m_temporal_filter_mode_setting As Integer

    ''' <summary>
    ''' Gamma and spatial mode settings come from table 1 entries 6 and 7, while the temporal mode
    ''' setting above comes from table 0 entry 9. These are separate from the Boolean enable flags
    ''' declared further down.
    ''' </summary>
    Private m_gamma_filter_mode_setting As Integer

    Private m_spatial_filter_mode_setting As Integer

    ''' <summary>
    ''' The six MAC bytes span two tables: bytes 0 to 3 are table 1 entries 13 to 16, and bytes 4
    ''' and 5 are table 2 entries 1 and 2. Each byte is stored as one whole entry with no range
    ''' check.
    ''' </summary>
    Private m_mac_address_byte0_MSB As Integer
    Private m_mac_address_byte1 As Integer
    Private m_mac_address_byte2 As Integer
    Private m_mac_address_byte3 As Integer
    Private m_mac_address_byte4 As Integer
    Private m_mac_address_byte5_LSB As Integer

    ''' <summary>
    ''' The four IP bytes are table 2 entries 3 to 6, stored most significant first, directly after
    ''' the last two MAC bytes.
    ''' </summary>
    Private m_ip_address_byte0_MSB As Integer
    Private m_ip_address_byte1 As Integer
    Private m_ip_address_byte2 As Integer
    Private m_ip_address_byte3_LSB As Integer

    ''' <summary>
    ''' The colour-temperature words are built from table 6 entry pairs 1-2, 3-4, 9-10 and 11-12.
    ''' Entries 5 and 6 of that table are read by ModeParameters instead.
    ''' </summary>
    Private m_TempColWord0 As Integer
    Private m_TempColWord1 As Integer
    Private m_TempColWord2 As Integer
    Private m_TempColWord3 As Integer

    ''' <summary>
    ''' All fields keep their default of 0 or False until refresh runs.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Property CentreArea_indication() As Integer
        Get
            Return m_centreArea_indication

        End Get
        Set(ByVal value As Integer)
            m_centreArea_indication = value
        End Set
    End Property

    Public Property SpotArea_indication() As Integer
        Get
            Return m_spotArea_indication
        End Get
        Set(ByVal value As Integer)
            m_spotArea_indication = value
        End Set
    End Property

    Public Property Saturated_pixel_count_zone_0_spot() As Integer
        Get
            Return m_saturated_pixel_count_zone_0_spot
        End Get
        Set(ByVal value As Integer)
            m_saturated_pixel_count_zone_0_spot = value
        End Set
    End Property

    Public Property Saturated_pixel_count_zone_1_all() As Integer
        Get
            Return m_saturated_pixel_count_zone_1_all
        End Get
        Set(ByVal value As Integer)
            m_saturated_pixel_count_zone_1_all = value
        End Set
    End Property

    Public Property Mode0_offset_low_gain() As Integer
        Get
            Return m_mode0_offset_low_gain
        End Get
        Set(ByVal value As Integer)
            m_mode0_offset_low_gain = value
        End Set
    End Property

    Public Property Mode0_adjust_low_gain() As Integer
        Get
            Return m_mode0_adjust_low_gain
        End Get
        Set(ByVal value As Integer)
            m_mode0_adjust_low_gain = value
        End Set
    End Property

    Public Property Mode0_offset_high_gain() As Integer
        Get
            Return m_mode0_offset_high_gain
        End Get
        Set(ByVal value As Integer)
            m_mode0_offset_high_gain = value
        End Set
    End Property

    Public Property Mode0_adjust_high_gain() As Integer
        Get
            Return m_mode0_adjust_high_gain
        End Get
        Set(ByVal value As Integer)
            m_mode0_adjust_high_gain = value
        End Set
    End Property

    Public Property Mode0_upper_threshold() As Integer
        Get
            Return m_mode0_upper_threshold
        End Get
        Set(ByVal value As Integer)
            m_mode0_upper_threshold = value
        End Set
    End Property

    Public Property Mode0_return_threshold() As Integer
        Get
            Return m_mode0_return_threshold
        End Get
        Set(ByVal value As Integer)
            m_mode0_return_threshold = value
        End Set
    End Property

    Public Property Mode1_upper_threshold() As Integer
        Get
            Return m_mode1_upper_threshold
        End Get
        Set(ByVal value As Integer)
            m_mode1_upper_threshold = value
        End Set
    End Property

    Public Property Mode1_return_threshold() As Integer
        Get
            Return m_mode1_return_threshold
        End Get
        Set(ByVal value As Integer)
            m_mode1_return_threshold = value
        End Set
    End Property

    Public Property Mode2_upper_threshold() As Integer
        Get
            Return m_mode2_upper_threshold
        End Get
        Set(ByVal value As Integer)
            m_mode2_upper_threshold = value
        End Set
    End Property

    Public Property Mode2_return_threshold() As Integer
        Get
            Return m_mode2_return_threshold
        End Get
        Set(ByVal value As Integer)
            m_mode2_return_threshold = value
        End Set
    End Property

    Public Property Temporal_filter_mode_setting() As Integer
        Get
            Return m_temporal_filter_mode_setting
        End Get
        Set(ByVal value As Integer)
            m_temporal_filter_mode_setting = value
        End Set
    End Property

    Public Property Gamma_filter_mode_setting() As Integer
        Get
            Return m_gamma_filter_mode_setting
        End Get
        Set(ByVal value As Integer)
            m_gamma_filter_mode_setting = value
        End Set
    End Property

    Public Property Spatial_filter_mode_setting() As Integer
        Get
            Return m_spatial_filter_mode_setting
        End Get
        Set(ByVal value As Integer)
            m_spatial_filter_mode_setting = value
        End Set
    End Property

    Public Property Mac_address_byte0_MSB() As Integer
        Get
            Return m_mac_address_byte0_MSB
        End Get
        Set(ByVal value As Integer)
            m_mac_address_byte0_MSB = value
        End Set
    End Property

    Public Property Mac_address_byte1() As Integer
        Get
            Return m_mac_address_byte1
        End Get
        Set(ByVal value As Integer)
            m_mac_address_byte1 = value
        End Set
    End Property

    Public Property Mac_address_byte2() As Integer
        Get
            Return m_mac_address_byte2
        End Get
        Set(ByVal value As Integer)
            m_mac_address_byte2 = value
        End Set
    End Property

    Public Property Mac_address_byte3() As Integer
        Get
            Return m_mac_address_byte3
        End Get
        Set(ByVal value As Integer)
            m_mac_address_byte3 = value
        End Set
    End Property

    Public Property Mac_address_byte4() As Integer
        Get
            Return m_mac_address_byte4
        End Get
        Set(ByVal value As Integer)
            m_mac_address_byte4 = value
        End Set
    End Property

    Public Property Mac_address_byte5_LSB() As Integer
        Get
            Return m_mac_address_byte5_LSB
        End Get
        Set(ByVal value As Integer)
            m_mac_address_byte5_LSB = value
        End Set
    End Property

    Public Property IP_address_byte0_MSB() As Integer
        Get
            Return m_ip_address_byte0_MSB
        End Get
        Set(ByVal value As Integer)
            m_ip_address_byte0_MSB = value
        End Set
    End Property

    Public Property IP_address_byte1() As Integer
        Get
            Return m_ip_address_byte1
        End Get
        Set(ByVal value As Integer)
            m_ip_address_byte1 = value
        End Set
    End Property

    Public Property IP_address_byte2() As Integer
        Get
            Return m_ip_address_byte2
        End Get
        Set(ByVal value As Integer)
            m_ip_address_byte2 = value
        End Set
    End Property

    Public Property IP_address_byte3_LSB() As Integer
        Get
            Return m_ip_address_byte3_LSB
        End Get
        Set(ByVal value As Integer)
            m_ip_address_byte3_LSB = value
        End Set
    End Property

    Public Property ColourTempParameterWord0() As Integer
        Get
            Return m_TempColWord0
        End Get
        Set(ByVal value As Integer)
            m_TempColWord0 = value
        End Set
    End Property
    Public Property ColourTempParameterWord1() As Integer
        Get
            Return m_TempColWord1
        End Get
        Set(ByVal value As Integer)
            m_TempColWord1 = value
        End Set
    End Property
    Public Property ColourTempParameterWord2() As Integer
        Get
            Return m_TempColWord2
        End Get
        Set(ByVal value As Integer)
            m_TempColWord2 = value
        End Set
    End Property
    Public Property ColourTempParameterWord3() As Integer
        Get
            Return m_TempColWord3
        End Get
        Set(ByVal value As Integer)
            m_TempColWord3 = value
        End Set
    End Property

    ''' <summary>
    ''' Six of these flags share one table byte. write encodes them as 1, 2, 4, 8, 16 and 32 in this
    ''' declaration order, which is the same order refresh reads with BIT_0 to BIT_5. The MPEG-4
    ''' flag is a whole table entry of its own.
    ''' </summary>
    Private m_use_correction_tables As Boolean
    Private m_enable_dead_pixel_correction As Boolean
    Private m_enable_range_optimisation As Boolean
    Private m_spatialFilterEnabled As Boolean
    Private m_temporalFilterEnabled As Boolean
    Private m_gammaFilterEnabled As Boolean
    Private m_mpeg4_streaming_video As Boolean

    Public Property Use_correction_tables() As Boolean
        Get
            Return m_use_correction_tables
        End Get
        Set(ByVal val As Boolean)
            m_use_correction_tables = val
        End Set
    End Property

    Public Property Enable_dead_pixel_correction() As Boolean
        Get
            Return m_enable_dead_pixel_correction

        End Get
        Set(ByVal value As Boolean)
            m_enable_dead_pixel_correction = value
        End Set
    End Property

    Public Property Enable_range_optimisation() As Boolean
        Get
            Return m_enable_range_optimisation
        End Get
        Set(ByVal value As Boolean)
            m_enable_range_optimisation = value
        End Set
    End Property

    Public Property SpatialFilterEnabled() As Boolean
        Get
            Return m_spatialFilterEnabled
        End Get
        Set(ByVal value As Boolean)
            m_spatialFilterEnabled = value
        End Set
    End Property
    Public Property TemporalFilterEnabled() As Boolean
        Get
            Return m_temporalFilterEnabled
        End Get
        Set(ByVal value As Boolean)
            m_temporalFilterEnabled = value
        End Set
    End Property
    Public Property GammaFilterEnabled() As Boolean
        Get
            Return m_gammaFilterEnabled
        End Get
        Set(ByVal value As Boolean)
            m_gammaFilterEnabled = value
        End Set
    End Property

    Public Property MPEG4StreamingVideo() As Boolean
        Get
            Return m_mpeg4_streaming_video
        End Get
        Set(ByVal value As Boolean)
            m_mpeg4_streaming_video = value
        End Set
    End Property

    ''' <summary>
    ''' Reloads every field from the parameter tables, fetching each table once and reading fixed
    ''' positions. If a returned table is shorter than the highest index used, the ArrayList raises
    ''' an exception. Fields read before that point stay updated and the rest keep their old values.
    ''' </summary>
    Public Overrides Sub refresh()
        Dim values As New ArrayList

        ' Table 0 supplies the spot saturation count, the two area indications and the temporal
        ' mode setting, plus the packed enable flags in entry 11. Entry 0 is not read.
        values = getTableData(0)
        m_saturated_pixel_count_zone_0_spot = CInt(values(1))
        m_centreArea_indication = CInt(values(5))
        m_spotArea_indication = CInt(values(6))
        m_temporal_filter_mode_setting = CInt(values(9))
        ' Entry 11 holds the byte that write packs. For example, a stored 13 is 1 + 4 + 8, so
        ' correction tables, range optimisation and the spatial filter become True and the other
        ' three flags become False.
        m_use_correction_tables = CBool(getBitVal(CInt(values(11)), Parameters.BIT_NUM.BIT_0))
        m_enable_dead_pixel_correction = CBool(getBitVal(CInt(values(11)), Parameters.BIT_NUM.BIT_1))
        m_enable_range_optimisation = CBool(getBitVal(CInt(values(11)), Parameters.BIT_NUM.BIT_2))
        m_spatialFilterEnabled = CBool(getBitVal(CInt(values(11)), Parameters.BIT_NUM.BIT_3))
        m_temporalFilterEnabled = CBool(getBitVal(CInt(values(11)), Parameters.BIT_NUM.BIT_4))
        m_gammaFilterEnabled = CBool(getBitVal(CInt(values(11)), Parameters.BIT_NUM.BIT_5))
        ' Clear empties the previous table's list before values is pointed at the list for the
        ' next table.
        values.Clear()

        values = getTableData(1)
        m_gamma_filter_mode_setting = CInt(values(6))
        m_spatial_filter_mode_setting = CInt(values(7))

        ' CBool turns any nonzero entry into True, so this entry can hold values other than 0 and
        ' 1.
        m_mpeg4_streaming_video = CBool(values(12))

        m_mac_address_byte0_MSB = CInt(values(13))
        m_mac_address_byte1 = CInt(values(14))
        m_mac_address_byte2 = CInt(values(15))
        m_mac_address_byte3 = CInt(values(16))

        values.Clear()
        ' Table 2 carries the last two MAC bytes followed by the four IP bytes, in entries 1 to 6.
        values = getTableData(2)

        m_mac_address_byte4 = CInt(values(1))
        m_mac_address_byte5_LSB = CInt(values(2))
        m_ip_address_byte0_MSB = CInt(values(3))
        m_ip_address_byte1 = CInt(values(4))
        m_ip_address_byte2 = CInt(values(5))
        m_ip_address_byte3_LSB = CInt(values(6))

        values.Clear()
        values = getTableData(3)

        ' Each setting from here on is one word that getWord joins from two adjacent entries,
        ' starting at entry 3. The lower-numbered entry is always the first argument, and this
        ' pairing must match what getWord expects.
        m_mode0_offset_low_gain = getWord(CInt(values(3)), CInt(values(4)))
        m_mode0_offset_high_gain = getWord(CInt(values(5)), CInt(values(6)))
        m_mode0_adjust_low_gain = getWord(CInt(values(7)), CInt(values(8)))
        m_mode0_adjust_high_gain = getWord(CInt(values(9)), CInt(values(10)))
        m_mode0_upper_threshold = getWord(CInt(values(11)), CInt(values(12)))
        m_mode1_upper_threshold = getWord(CInt(values(13)), CInt(values(14)))
        m_mode2_upper_threshold = getWord(CInt(values(15)), CInt(values(16)))

        values.Clear()
        values = getTableData(4)

        ' Table 4 stores the return thresholds for modes 2, 1 and 0 in entries 1 to 6, then the
        ' all-zone saturation count in entries 7 and 8. Entries 9 to 16 of this table are read by
        ' ModeParameters.
        m_mode2_return_threshold = getWord(CInt(values(1)), CInt(values(2)))
        m_mode1_return_threshold = getWord(CInt(values(3)), CInt(values(4)))
        m_mode0_return_threshold = getWord(CInt(values(5)), CInt(values(6)))

        m_saturated_pixel_count_zone_1_all = getWord(CInt(values(7)), CInt(values(8)))

        values.Clear()
        values = getTableData(6)

        ' Table 5 is not read by this class. The colour-temperature words skip entries 5 to 8 of
        ' table 6.
        m_TempColWord0 = getWord(CInt(values(1)), CInt(values(2)))
        m_TempColWord1 = getWord(CInt(values(3)), CInt(values(4)))
        m_TempColWord2 = getWord(CInt(values(9)), CInt(values(10)))
        m_TempColWord3 = getWord(CInt(values(11)), CInt(values(12)))

    End Sub


    ''' <summary>
    ''' Builds one ordered list of tuning values and hands it to Notify.TicCmdObj.setDspParameters.
    ''' The list carries no names, so an entry's position is the only thing that identifies it.
    ''' Adding, removing or reordering an Add call therefore shifts every value after it.
    ''' </summary>
    Public Sub write()
        Dim values As New ArrayList
        Dim tableByte As Integer
        tableByte = 0

        ' The flags add distinct powers of two, so no sum carries into another flag's bit. All six
        ' set gives 63 and none set gives 0.
        tableByte = tableByte + IIf(m_use_correction_tables, 1, 0)
        tableByte = tableByte + IIf(m_enable_dead_pixel_correction, 2, 0)
        tableByte = tableByte + IIf(m_enable_range_optimisation, 4, 0)
        tableByte = tableByte + IIf(m_spatialFilterEnabled, 8, 0)
        tableByte = tableByte + IIf(m_temporalFilterEnabled, 16, 0)
        tableByte = tableByte + IIf(m_gammaFilterEnabled, 32, 0)

        ' The first ten entries follow the table 3 and table 4 order that refresh uses: four gain
        ' words, the upper thresholds for modes 0 to 2, then the return thresholds for modes 2
        ' down to 0.
        values.Add(m_mode0_offset_low_gain)
        values.Add(m_mode0_offset_high_gain)
        values.Add(m_mode0_adjust_low_gain)
        values.Add(m_mode0_adjust_high_gain)
        values.Add(m_mode0_upper_threshold)
        values.Add(m_mode1_upper_threshold)
        values.Add(m_mode2_upper_threshold)
        values.Add(m_mode2_return_threshold)
        values.Add(m_mode1_return_threshold)
        values.Add(m_mode0_return_threshold)
        ' Next come the two saturation counts (all-zone first), the centre and spot area
        ' indications, the packed flag byte, and then the spatial, temporal and gamma mode
        ' settings, for eighteen entries in all.
        values.Add(m_saturated_pixel_count_zone_1_all)
        values.Add(m_saturated_pixel_count_zone_0_spot)
        values.Add(m_centreArea_indication)
        values.Add(m_spotArea_indication)
        values.Add(tableByte)
        values.Add(m_spatial_filter_mode_setting)
        values.Add(m_temporal_filter_mode_setting)
        values.Add(m_gamma_filter_mode_setting)

        ' Words go out as whole Integers here, not split back into the entry pairs that refresh
        ' reads them from.
        Notify.TicCmdObj.setDspParameters(values)

    End Sub

End Class
