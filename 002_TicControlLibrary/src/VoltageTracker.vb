' User control that pairs a slider with an inner voltage spinner over one millivolt range.
' Conversion type, counts and millivolts are held by the spinner and only passed through here, so
' ConversionType must be set before Counts or VoltsValue have any effect. Changes flow both ways:
' scrolling writes the slider position into the spinner, and spinner edits move the slider. Range
' limits set here feed both the slider bounds and the spinner limits that doValidate checks.
Imports Utilities.TicUtility

Public Class VoltageTracker
    Inherits System.Windows.Forms.UserControl

#Region " Private Data "

    Private m_toolTip As String
    Private m_maxMilliVolts, m_minMilliVolts As Integer
    Private tip As New System.Windows.Forms.ToolTip()
    Private m_isError As Boolean = False

    ''' <summary>
    ''' Preset millivolt ranges, loaded by FIDIni (0 to 4000) and SkimIni (3300 to 5500).
    ''' </summary>
    Private Const VFID_UPPER As Integer = 4000
    Private Const VFID_LOWER As Integer = 0

    Private menu As ControlMenu

    Private Const VSKIM_UPPER As Integer = 5500
    Private Const VSKIM_LOWER As Integer = 3300

#End Region

    ''' <summary>
    ''' The maximum is set before the minimum. Both presets use ticks every 1000 with steps of 1000
    ''' and 2000.
    ''' </summary>
    Public Sub FIDIni()
        MilliVoltsMax = VFID_UPPER
        MilliVoltsMin = VFID_LOWER
        TrackBarTickFrequency = 1000
        TrackBarSmallChange = 1000
        TrackBarLargeChange = 2000
    End Sub

    Public Sub SkimIni()
        MilliVoltsMax = VSKIM_UPPER
        MilliVoltsMin = VSKIM_LOWER
        TrackBarTickFrequency = 1000
        TrackBarSmallChange = 1000
        TrackBarLargeChange = 2000
    End Sub

    Public Property ToolTip() As String
        Get
            Return m_toolTip
        End Get
        Set(ByVal Value As String)
            m_toolTip = Value
            'Tooltip is set with *VoltageTracker.ToolTip = "your text here"
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        menu = New ControlMenu(Me, IconHandle.iconFrom(CType(Me.imageList.Images(1), Bitmap)))
        ' One menu instance serves both this control and its spinner, so a right click on either
        ' opens the same menu.
        Me.ContextMenu = menu
        Me.voltageSpinner.ContextMenu = menu
    End Sub

    Public Property ConversionType() As Utilities.Conversion.CountsToVolts
        Get
            Return voltageSpinner.ConversionType
        End Get
        Set(ByVal Value As Utilities.Conversion.CountsToVolts)
            voltageSpinner.ConversionType = Value
        End Set
    End Property

    Public Property Counts() As Integer
        Get
            Return voltageSpinner.Counts
        End Get
        Set(ByVal Value As Integer)
            voltageSpinner.Counts = Value
        End Set
    End Property

    Public Property VoltsValue() As Integer
        Get
            Return voltageSpinner.MilliVolts
        End Get
        Set(ByVal Value As Integer)
            voltageSpinner.MilliVolts = Value
        End Set
    End Property

    Public Property MilliVoltsMax() As Integer
        Get
            Return m_maxMilliVolts
        End Get
        Set(ByVal Value As Integer)
            ' One value sets both the slider bound and the spinner's upper limit, which keeps the
            ' two ranges equal.
            m_maxMilliVolts = Value
            TrackBar.Maximum = m_maxMilliVolts
            voltageSpinner.UpperLimit = m_maxMilliVolts
        End Set
    End Property

    Public Property MilliVoltsMin() As Integer
        Get
            Return m_minMilliVolts
        End Get
        Set(ByVal Value As Integer)
            m_minMilliVolts = Value
            TrackBar.Minimum = m_minMilliVolts
            voltageSpinner.LowerLimit = m_minMilliVolts
        End Set
    End Property

    Public Property TrackBarLargeChange() As Integer
        Get
            Return TrackBar.LargeChange
        End Get
        Set(ByVal Value As Integer)
            TrackBar.LargeChange = Value
        End Set
    End Property

    Public Property TrackBarSmallChange() As Integer
        Get
            Return TrackBar.SmallChange
        End Get
        Set(ByVal Value As Integer)
            TrackBar.SmallChange = Value
        End Set
    End Property

    Public Property TrackBarTickFrequency() As Integer
        Get
            Return TrackBar.TickFrequency
        End Get
        Set(ByVal Value As Integer)
            TrackBar.TickFrequency = Value
        End Set
    End Property

    Private Sub TrackBar_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar.Scroll
        Try
            ' Writing MilliVolts updates the spinner's displayed Value and recomputes its counts
            ' through the conversion type. It does nothing if no conversion type is set.
            voltageSpinner.MilliVolts = TrackBar.Value
        Catch ex As ArgumentException
            'nothing
        End Try
    End Sub

    Private Sub VoltageSpinner_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VoltageSpinner.KeyUp
        Try
            ' A typed figure is pushed into MilliVolts and the slider then follows it. A figure
            ' outside the slider range leaves the slider where it was.
            voltageSpinner.MilliVolts = Convert.ToInt32(voltageSpinner.Value)
            TrackBar.Value = voltageSpinner.MilliVolts
        Catch ex As ArgumentException
            'nothing
        End Try
    End Sub

    Public ReadOnly Property IsOutofRange() As Boolean
        Get
            Return m_isError
        End Get
    End Property

    Private Sub VoltageSpinner_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VoltageSpinner.ValueChanged
        Try
            ' TrackBar.Value throws ArgumentOutOfRangeException, a kind of ArgumentException,
            ' when the figure lies outside the slider range. The slider then keeps its old
            ' position. A typed value reaches MilliVolts here too, as KeyUp may not follow it.
            If Convert.ToInt32(voltageSpinner.Value) <> voltageSpinner.MilliVolts Then voltageSpinner.MilliVolts = Convert.ToInt32(voltageSpinner.Value)
            TrackBar.Value = voltageSpinner.MilliVolts
        Catch ex As ArgumentException
            'nothing
        End Try
    End Sub

    Private Sub VoltageSpinner_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles VoltageSpinner.Validating
        ' The event argument is never cancelled, so focus can leave while the value is out of
        ' range.
        doValidate()
    End Sub

    Public Sub doValidate()
        ' Example: with the SkimIni limits of 3300 to 5500, a spinner value of 6000 sets the
        ' error, while 3300 and 5500 themselves pass.
        If (voltageSpinner.Value > voltageSpinner.UpperLimit) Or (voltageSpinner.Value < voltageSpinner.LowerLimit) Then
            ' The error is set on this user control rather than on the spinner, so the icon sits
            ' beside the whole control.
            ErrorProvider.SetError(Me, "Value out of Range")
            m_isError = True
        Else
            ErrorProvider.SetError(Me, "")
            m_isError = False
        End If
    End Sub

End Class
