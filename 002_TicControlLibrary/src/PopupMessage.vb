''' <summary>
''' Borderless, topmost popup that closes itself PopupTime milliseconds after it loads.
''' </summary>
Public Class PopupMessage : Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Message and PopupTime are read only here, so set them before showing the form. PopupTime
    ''' must be at least 1, since Timer.Interval rejects smaller values.
    ''' </summary>
    Private Sub PopupMessage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.StartPosition = FormStartPosition.CenterParent
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None

        lblMessage.Text = m_message
        Timer.Interval = m_time
        Timer.Enabled = True
        Timer.Start()
    End Sub
    Private m_message As String
    Public Property Message() As String
        Set(ByVal value As String)
            m_message = value
        End Set
        Get
            Return m_message
        End Get
    End Property
    Private m_time As Integer
    Public Property PopupTime() As Integer
        Set(ByVal value As Integer)
            m_time = value
        End Set
        Get
            Return m_time
        End Get
    End Property
    ''' <summary>
    ''' The first tick while the popup is enabled ends it, and the timer is stopped first. While a box
    ''' is open over the popup it is disabled and can't close, so the timer runs on until that box closes.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        If Not Me.Enabled Then Return
        Timer.Stop()
        Me.Close()
    End Sub
End Class
