''' <summary>
''' Numeric up-down whose own bounds are widened to the full Integer range, so it never clamps
''' input. The allowed range is kept instead in UpperLimit and LowerLimit and checked on validation.
''' That check shows an error icon and sets IsOutofRange without blocking focus.
''' </summary>
Public Class TicSpinner
    Inherits System.Windows.Forms.NumericUpDown

    Private tip As New System.Windows.Forms.ToolTip()
    Private balHelp As Balloon.NET.Hooks.WindowsHook
    Private bal As Balloon.NET.BalloonHelp
    Private m_toolTip As Boolean = True
    Private m_units As String
    Private range As System.Windows.Forms.MenuItem
    Private menu As System.Windows.Forms.ContextMenu
    Private max As Integer
    Private min As Integer
    Private m_isError As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        CausesValidation = True
        Me.ContextMenu = New ControlMenu(Me, IconHandle.iconFrom(CType(Me.imageList.Images(1), Bitmap)))
        ' With these bounds Value can hold any Integer. The limits default to 0, so until they are
        ' set every non-zero value is flagged.
        Me.Maximum = Integer.MaxValue
        Me.Minimum = Integer.MinValue
    End Sub

    Public Property Units() As Object
        Get
            Return m_units
        End Get
        Set(ByVal Value As Object)
            m_units = CStr(Value)
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True), System.ComponentModel.Description("True to Show ToolTip")> _
    Public Property ToolTip() As Boolean
        Get
            Return m_toolTip
        End Get
        Set(ByVal Value As Boolean)
            m_toolTip = Value
            tip.Active = m_toolTip
        End Set
    End Property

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

    Public ReadOnly Property IsOutofRange() As Boolean
        Get
            Return m_isError
        End Get
    End Property

    Private Sub PopupMsgBox(ByVal text As String)
        Dim popup As New PopupMessage
        With popup
            .PopupTime = 1000
            .Message = text
            ' ShowDialog blocks the caller until the popup closes.
            .ShowDialog()
        End With
    End Sub

    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        ' The event is never cancelled, so focus leaves even when the value is out of range.
        MyBase.OnValidating(e)
        doValidate()
    End Sub

    Public Sub doValidate()
        ' Example: with limits 0 to 100, a Value of 150 sets the error text and makes IsOutofRange
        ' True, while 100 passes because both bounds are inclusive.
        If (Me.Value > max) Or (Me.Value < min) Then
            ErrorProvider.SetError(Me, "Value out of Range")
            m_isError = True
        Else
            ' An empty message removes the error icon.
            ErrorProvider.SetError(Me, "")
            m_isError = False
        End If
    End Sub

End Class
