Imports Utilities.TicUtility

''' <summary>
''' Spinner that keeps a millivolt value and its count equivalent in step through
''' ConversionType.
''' </summary>
Public Class VoltageSpinner
    Inherits System.Windows.Forms.NumericUpDown

    ''' <summary>
    ''' Adding itself to the container lets the owner dispose it along with its other
    ''' components.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        Me.New()
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        CausesValidation = True
        ' With the full Integer span, Value accepts any millivolt figure. UpperLimit and
        ' LowerLimit are checked elsewhere.
        Me.Maximum = Integer.MaxValue
        Me.Minimum = Integer.MinValue


    End Sub

    Private max As Integer
    Private min As Integer
    Private m_counts As Integer
    Private m_volts As Integer
    Private m_conversionType As Utilities.Conversion.CountsToVolts

    REM will check for errors
    Public Property UpperLimit() As Integer
        Get
            Return max
        End Get
        Set(ByVal Value As Integer)
            max = Value
        End Set
    End Property

    Public Property LowerLimit() As Integer
        Get
            Return min
        End Get
        Set(ByVal Value As Integer)
            min = Value
        End Set
    End Property

    REM Count and volts represent the same voltage value. The value in volts takes precedence. The count value is
    REM calculated from the volts value. This is to stop rounding errors.
    REM conversion takes place in the vspinner and ONLY in the vspinner.
    Public Property ConversionType() As Utilities.Conversion.CountsToVolts
        Get
            Return m_conversionType
        End Get
        Set(ByVal Value As Utilities.Conversion.CountsToVolts)
            m_conversionType = Value
        End Set
    End Property

    Public Property Counts() As Integer
        Get
            Return m_counts
        End Get
        Set(ByVal Value As Integer)
            If Not m_conversionType Is Nothing Then
                m_counts = Value
                ' The MilliVolts setter then recomputes m_counts from the millivolts, so the
                ' count read back can differ from the one set if the conversion rounds.
                MilliVolts = m_conversionType.calcMilliVolts(m_counts)
            End If
        End Set
    End Property

    Public Property MilliVolts() As Integer
        Get
            Return m_volts
        End Get
        Set(ByVal Value As Integer)
            Dim previous As Integer = m_volts
            Try
                If Not m_conversionType Is Nothing Then
                    ' m_volts is stored before Value so that ValueChanged handlers reading
                    ' MilliVolts see the new figure.
                    m_volts = Value
                    ' If this throws, m_volts goes back to its previous figure, so it agrees
                    ' with Value and m_counts again.
                    Me.Value = m_volts
                    m_counts = m_conversionType.calcCounts(MilliVolts)
                End If
            Catch ex As ArgumentException
                m_volts = previous
                showBalloonError()
            End Try
        End Set
    End Property

    REM sets up and displays balloon error
    Sub showBalloonError()
        Dim bal As New Balloon.NET.BalloonHelp
        With bal
            .ShowCloseButton = True
            .CloseOnDeactivate = False
            .Caption = "Error Voltage Received out of Range"
            .Content = "Value Set to Default"
            .CloseOnMouseClick = False

            ' The error balloon uses the first image in the list.
            .Icon = IconHandle.iconFrom(CType(Me.imageList.Images(0), Bitmap))
            .ShowBalloon(Me)
        End With
    End Sub

    ''' <summary>
    ''' Each click steps exactly 1 mV through MilliVolts, so the counts follow. The base
    ''' Increment is not used.
    ''' </summary>
    Public Overrides Sub UpButton()
        If Me.MilliVolts < Me.Maximum Then
            Me.MilliVolts = Me.MilliVolts + 1
        End If
    End Sub

    Public Overrides Sub DownButton()
        If Me.MilliVolts > Me.Minimum Then
            Me.MilliVolts = Me.MilliVolts - 1
        End If
    End Sub

    REM Allow numbers, backspace and 0 for Editing only
    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Setting Handled drops the key, so a minus sign or decimal point cannot be typed.
        ' Only non-negative whole numbers can be entered by keyboard.
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Or e.KeyChar = "0"c)
    End Sub

End Class
