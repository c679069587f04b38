''' <summary>
''' Holds per-mode sensor settings for modes 0 to 3, along with the current mode and a Peltier set
''' point, all filled by refresh. refresh takes the current mode from the build status returned by
''' Notify.TicCmdObj.getBuildStatus. It then reads tables 0, 4, 5 and 6 through getTableData,
''' splitting flag bits with getBitVal and joining entry pairs into words with getWord. The entries
''' it reads from tables 0, 4 and 6 are ones that DSPParameters does not read. This class has no
''' write method, so setting a property changes only this object.
''' </summary>
Public Class ModeParameters
    Inherits Parameters

    ''' <summary>
    ''' Copied from the build status on each refresh, not from a parameter table.
    ''' </summary>
    Private m_currentMode As Integer

    Private m_peltier_set_point As Integer

    ''' <summary>
    ''' Each per-mode value is a separate field rather than an array element, so each mode's table
    ''' position is fixed in refresh.
    ''' </summary>
    Private m_vfid_mode0 As Integer
    Private m_vfid_mode1 As Integer
    Private m_vfid_mode2 As Integer
    Private m_vfid_mode3 As Integer

    Private m_vskimming_mode0 As Integer
    Private m_vskimming_mode1 As Integer
    Private m_vskimming_mode2 As Integer
    Private m_vskimming_mode3 As Integer

    'Rev 61 Dev remedial
    Private m_dynamic_cal_timeout_mode0 As Integer
    ''' <summary>
    ''' The four timeout words occupy table 5 entries 9 to 16, in mode order.
    ''' </summary>
    Private m_dynamic_cal_timeout_mode1 As Integer
    Private m_dynamic_cal_timeout_mode2 As Integer
    Private m_dynamic_cal_timeout_mode3 As Integer


    ''' <summary>
    ''' The four long-integration flags are bits 0 to 3 of one table 0 entry. The
    ''' automatic-sensitivity flag is bit 3 of a different entry.
    ''' </summary>
    Private m_long_integration_mode_0 As Boolean
    Private m_long_integration_mode_1 As Boolean
    Private m_long_integration_mode_2 As Boolean
    Private m_long_integration_mode_3 As Boolean

    Private m_sensitivity_mode_auto As Boolean

    ''' <summary>
    ''' Fields stay at 0 or False until refresh is called.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Property CurrentMode() As Integer
        Get
            Return m_currentMode
        End Get
        Set(ByVal value As Integer)
            m_currentMode = value
        End Set
    End Property
    Public Property Peltier_set_point() As Integer
        Get
            Return m_peltier_set_point
        End Get
        Set(ByVal value As Integer)
            m_peltier_set_point = value
        End Set
    End Property

    Public Property Vfid_mode0() As Integer
        Get
            Return m_vfid_mode0
        End Get
        Set(ByVal value As Integer)
            m_vfid_mode0 = value
        End Set
    End Property

    Public Property Vfid_mode1() As Integer
        Get
            Return m_vfid_mode1
        End Get
        Set(ByVal value As Integer)
            m_vfid_mode1 = value
        End Set
    End Property

    Public Property Vfid_mode2() As Integer
        Get
            Return m_vfid_mode2
        End Get
        Set(ByVal value As Integer)
            m_vfid_mode2 = value
        End Set
    End Property

    Public Property Vfid_mode3() As Integer
        Get
            Return m_vfid_mode3
        End Get
        Set(ByVal value As Integer)
            m_vfid_mode3 = value
        End Set
    End Property

    Public Property Vskimming_mode0() As Integer
        Get
            Return m_vskimming_mode0
        End Get
        Set(ByVal value As Integer)
            m_vskimming_mode0 = value
        End Set
    End Property

    Public Property Vskimming_mode1() As Integer
        Get
            Return m_vskimming_mode1
        End Get
        Set(ByVal value As Integer)
            m_vskimming_mode1 = value
        End Set
    End Property

    Public Property Vskimming_mode2() As Integer
        Get
            Return m_vskimming_mode2
        End Get
        Set(ByVal value As Integer)
            m_vskimming_mode2 = value
        End Set
    End Property

    Public Property Vskimming_mode3() As Integer
        Get
            Return m_vskimming_mode3
        End Get
        Set(ByVal value As Integer)
            m_vskimming_mode3 = value
        End Set
    End Property

    'Rev 61 Dev remedial
    Public Property Dynamic_cal_timeout_mode0() As Integer
        Get
            Return m_dynamic_cal_timeout_mode0
        End Get
        Set(ByVal value As Integer)
            m_dynamic_cal_timeout_mode0 = value
        End Set
    End Property
    Public Property Dynamic_cal_timeout_mode1() As Integer
        Get
            Return m_dynamic_cal_timeout_mode1
        End Get
        Set(ByVal value As Integer)
            m_dynamic_cal_timeout_mode1 = value
        End Set
    End Property
    Public Property Dynamic_cal_timeout_mode2() As Integer
        Get
            Return m_dynamic_cal_timeout_mode2
        End Get
        Set(ByVal value As Integer)
            m_dynamic_cal_timeout_mode2 = value
        End Set
    End Property
    Public Property Dynamic_cal_timeout_mode3() As Integer
        Get
            Return m_dynamic_cal_timeout_mode3
        End Get
        Set(ByVal value As Integer)
            m_dynamic_cal_timeout_mode3 = value
        End Set
    End Property

    Public Property Long_integration_mode_0() As Boolean
        Get
            Return m_long_integration_mode_0
        End Get
        Set(ByVal value As Boolean)
            m_long_integration_mode_0 = value
        End Set
    End Property

    Public Property Long_integration_mode_1() As Boolean
        Get
            Return m_long_integration_mode_1
        End Get
        Set(ByVal value As Boolean)
            m_long_integration_mode_1 = value
        End Set
    End Property

    Public Property Long_integration_mode_2() As Boolean
        Get
            Return m_long_integration_mode_2
        End Get
        Set(ByVal value As Boolean)
            m_long_integration_mode_2 = value
        End Set
    End Property

    Public Property Long_integration_mode_3() As Boolean
        Get
            Return m_long_integration_mode_3
        End Get
        Set(ByVal value As Boolean)
            m_long_integration_mode_3 = value
        End Set
    End Property

    Public Property Sensitivity_mode_auto() As Boolean
        Get
            Return m_sensitivity_mode_auto
        End Get
        Set(ByVal value As Boolean)
            m_sensitivity_mode_auto = value
        End Set
    End Property

    ''' <summary>
    ''' The build status is read before any table, so if that call fails no field changes. An index
    ''' beyond a table's length raises from the ArrayList after earlier fields have already been
    ''' updated.
    ''' </summary>
    Public Overrides Sub refresh()
        Dim values As New ArrayList
        m_currentMode = Notify.TicCmdObj.getBuildStatus().currentMode
        values.Clear()
        values = getTableData(0)

        ' Entry 7 carries one long-integration flag per mode, with mode 0 in BIT_0 through mode 3
        ' in BIT_3.
        m_long_integration_mode_0 = CBool(getBitVal(CInt(values(7)), Parameters.BIT_NUM.BIT_0))
        m_long_integration_mode_1 = CBool(getBitVal(CInt(values(7)), Parameters.BIT_NUM.BIT_1))
        m_long_integration_mode_2 = CBool(getBitVal(CInt(values(7)), Parameters.BIT_NUM.BIT_2))
        m_long_integration_mode_3 = CBool(getBitVal(CInt(values(7)), Parameters.BIT_NUM.BIT_3))
        ' Only bit 3 of entry 10 is used, and this class reads no other bit of that entry.
        m_sensitivity_mode_auto = CBool(getBitVal(CInt(values(10)), Parameters.BIT_NUM.BIT_3))
        values.Clear()
        ' Table 4 entries 9 to 16 hold the Vfid and Vskimming words for modes 0 and 1, interleaved
        ' per mode. Entries 1 to 8 belong to DSPParameters.
        values = getTableData(4)
        m_vfid_mode0 = getWord(CInt(values(9)), CInt(values(10)))
        m_vskimming_mode0 = getWord(CInt(values(11)), CInt(values(12)))
        m_vfid_mode1 = getWord(CInt(values(13)), CInt(values(14)))
        m_vskimming_mode1 = getWord(CInt(values(15)), CInt(values(16)))

        values.Clear()
        values = getTableData(5)

        ' Table 5 continues the same interleaved Vfid then Vskimming pattern for modes 2 and 3 in
        ' entries 1 to 8.
        m_vfid_mode2 = getWord(CInt(values(1)), CInt(values(2)))
        m_vskimming_mode2 = getWord(CInt(values(3)), CInt(values(4)))
        m_vfid_mode3 = getWord(CInt(values(5)), CInt(values(6)))
        m_vskimming_mode3 = getWord(CInt(values(7)), CInt(values(8)))

        ' Rev 61 Dev remedial
        m_dynamic_cal_timeout_mode0 = getWord(CInt(values(9)), CInt(values(10)))
        ' The remaining timeout words follow in mode order, in pairs 11-12 through 15-16, which
        ' fills the rest of table 5.
        m_dynamic_cal_timeout_mode1 = getWord(CInt(values(11)), CInt(values(12)))
        m_dynamic_cal_timeout_mode2 = getWord(CInt(values(13)), CInt(values(14)))
        m_dynamic_cal_timeout_mode3 = getWord(CInt(values(15)), CInt(values(16)))

        values.Clear()
        values = getTableData(6)

        ' Table 6 entries 5 and 6 form the Peltier set point. DSPParameters reads the entries on
        ' either side of them as colour-temperature words.
        m_peltier_set_point = getWord(CInt(values(5)), CInt(values(6)))
    End Sub

End Class
