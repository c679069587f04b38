''' <summary>
''' Holds four dynamic rate values taken from the camera's parameter table 0 through the inherited
''' getTableData. The fields stay at zero until refresh runs, and each call to refresh overwrites
''' all four with the current table contents.
''' </summary>
Public Class CalibrationParameters

    Inherits TIC.Parameters

    Private m_dynamic_rate_one As Integer
    Private m_dynamic_rate_two As Integer
    Private m_dynamic_rate_three As Integer
    Private m_dynamic_rate_four As Integer


    Public Property Dynamic_rate_one() As Integer
        Get
            Return m_dynamic_rate_one
        End Get
        Set(ByVal Value As Integer)
            m_dynamic_rate_one = Value
        End Set
    End Property

    Public Property Dynamic_rate_two() As Integer
        Get
            Return m_dynamic_rate_two
        End Get
        Set(ByVal Value As Integer)
            m_dynamic_rate_two = Value
        End Set
    End Property

    Public Property Dynamic_rate_three() As Integer
        Get
            Return m_dynamic_rate_three
        End Get
        Set(ByVal Value As Integer)
            m_dynamic_rate_three = Value
        End Set
    End Property

    Public Property Dynamic_rate_four() As Integer
        Get
            Return m_dynamic_rate_four
        End Get
        Set(ByVal Value As Integer)
            m_dynamic_rate_four = Value
        End Set
    End Property


    Public Overrides Sub refresh()


        Dim table0 As ArrayList = New ArrayList
        ' Table 0 must hold at least 16 entries; with fewer, Item(15) throws
        ' ArgumentOutOfRangeException after the earlier rates have already been overwritten.
        table0 = MyBase.getTableData(0)

        'Dynamic rates (SPI rates) binary coded decimal
        m_dynamic_rate_one = CType(table0.Item(12), Integer)
        ' Each entry is stored undecoded, so callers reading these properties get the binary coded
        ' decimal form; for example, a stored 0x25 reads as the integer 37, not 25.
        m_dynamic_rate_two = CType(table0.Item(13), Integer)
        m_dynamic_rate_three = CType(table0.Item(14), Integer)
        m_dynamic_rate_four = CType(table0.Item(15), Integer)

    End Sub


End Class
