Imports System.ComponentModel
Imports System.Runtime.InteropServices

''' <summary>
''' Puts balloon text on an existing NotifyIcon through its ShowBalloonTip. It can also
''' hide the balloon once a given number of milliseconds has passed.
''' </summary>
Public Class NotifyBalloon

    <DllImport("shell32", CharSet:=CharSet.Ansi, SetLastError:=True)>
    Private Shared Function Shell_NotifyIconA(ByVal dwMessage As Integer, ByRef pnid As NOTIFYICONDATA) As Integer
    End Function

    Public Const WM_USER As Long = &H400

    '// Values for dwMessage
    Private Const NIM_ADD As Integer = &H0
    Private Const NIM_MODIFY As Integer = &H1
    Private Const NIM_DELETE As Integer = &H2
    Private Const NIM_SETVERSION As Integer = &H4

    '// Values for uFlags
    Private Const NIF_MESSAGE As Integer = &H1
    Private Const NIF_ICON As Integer = &H2
    Private Const NIF_TIP As Integer = &H4
    Private Const NIF_STATE As Integer = &H8
    Private Const NIF_INFO As Integer = &H10

    '// Values for uVersion
    Private Const NOTIFYICON_VERSION As Integer = &H5

    Public Enum BalloonMessageTypes
        None = &H0
        Info = &H1
        [Error] = &H3
    End Enum

    Private Const NIIF_ERROR As Integer = &H3
    Private Const NIIF_INFO As Integer = &H1
    Private Const NIIF_NONE As Integer = &H0

    '// Values for dwmessage
    Private Const NIM_SETFOCUS As Integer = &H3

    '// Flag values for lParam
    Private Const NIN_BALLOONSHOW As Long = WM_USER + &H2
    Private Const NIN_BALLOONHIDE As Long = WM_USER + &H3
    Private Const NIN_BALLOONTIMEOUT As Long = WM_USER + &H4
    Private Const NIN_BALLOONUSERCLICK As Long = WM_USER + &H5

    '// The callback message that NotifyIcon gives the shell for its icon
    Private Const WM_TRAYMOUSEMESSAGE As Integer = WM_USER + 1024

    ''' <summary>
    ''' Field order and the fixed string sizes of 128, 256 and 64 must match the shell's
    ''' structure layout. cbSize is taken from this layout.
    ''' </summary>
    Private Structure NOTIFYICONDATA
        Public cbSize As Integer
        Public hwnd As IntPtr
        Public uID As Integer
        Public uFlags As Integer
        Public uCallbackMessage As IntPtr
        Public hIcon As IntPtr

        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=128)>
        Public szTip As String

        Public dwState As Integer
        Public dwStateMask As Integer

        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=256)>
        Public szInfo As String

        Public uTimeout As Integer

        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=64)>
        Public szInfoTitle As String

        Public dwInfoFlags As Integer
    End Structure

    ''' <summary>
    ''' BalloonMessageTypes values equal ToolTipIcon's, so the enum goes straight across. The
    ''' timeout of 5 is raised to the framework's minimum; the hide timer takes it down sooner.
    ''' </summary>
    <Description("Displays a notification balloon associated with the specified NotifyIcon control.")>
    Private Shared Sub DisplayBalloon(ByRef NotifyIcon As System.Windows.Forms.NotifyIcon, ByVal BalloonTitle As String, ByVal BaloonText As String, Optional ByVal MessageType As BalloonMessageTypes = BalloonMessageTypes.None)
        NotifyIcon.ShowBalloonTip(5, BalloonTitle, BaloonText, CType(MessageType, ToolTipIcon))
    End Sub

    ''' <summary>
    ''' Hiding the icon takes its balloon down with it; the icon is then shown again.
    ''' </summary>
    <Description("Hides any notification balloon associated with the specified NotifyIcon control.")>
    Private Shared Sub HideBalloon(ByRef NotifyIcon As System.Windows.Forms.NotifyIcon)
        If NotifyIcon.Visible Then NotifyIcon.Visible = False : NotifyIcon.Visible = True
    End Sub

    Private WithEvents timerEvent As New System.Windows.Forms.Timer

    ''' <summary>
    ''' Attaches to the icon's hidden window so that balloon notifications sent to it are raised
    ''' as events.
    ''' </summary>
    <Description("Returns a class that will raise events related to the specified NotifyIcon balloon events.")>
    Public Shared Function HookBalloonEvents(ByVal NotifyIcon As System.Windows.Forms.NotifyIcon) As NotifyIconBubble
        Dim retval As New NotifyIconBubble
        Dim NotifyIconType As Type = GetType(System.Windows.Forms.NotifyIcon)

        Dim NotifyIconType_Window As System.Reflection.FieldInfo
        Dim MyNotifyIconWindow As System.Windows.Forms.NativeWindow
        Dim MyNotifyIconID As IntPtr

        NotifyIconType_Window = NotifyIconType.GetField("window", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)
        MyNotifyIconWindow = CType(NotifyIconType_Window.GetValue(NotifyIcon), System.Windows.Forms.NativeWindow)
        MyNotifyIconID = MyNotifyIconWindow.Handle

        retval.AssignHandle(MyNotifyIconID)

        Return retval
    End Function

    <Description("Defines a class that will raise events related to the specified NotifyIcon balloon events.")>
    Public Class NotifyIconBubble : Inherits NativeWindow
        Public Event BallonClicked()
        Public Event BallonTimedOut()
        Public Event BallonShown()
        Public Event BallonHidden()
        Friend Sub New()
        End Sub

        ''' <summary>
        ''' The shell reports balloon state in the LParam of the icon's callback message as
        ''' WM_USER plus 2 to 5. Every message is then passed to the base class so the window
        ''' keeps its normal handling.
        ''' </summary>
        Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
            If m.Msg = WM_TRAYMOUSEMESSAGE Then
                Select Case m.LParam.ToInt64
                    Case NIN_BALLOONHIDE
                        RaiseEvent BallonHidden()
                    Case NIN_BALLOONSHOW
                        RaiseEvent BallonShown()
                    Case NIN_BALLOONTIMEOUT
                        RaiseEvent BallonTimedOut()
                    Case NIN_BALLOONUSERCLICK
                        RaiseEvent BallonClicked()
                End Select
            End If
            MyBase.WndProc(m)
        End Sub

    End Class

    Private timer As TicTimer
    ''' <summary>
    ''' Each instance has its own TicTimer, which gives the elapsed time since the last
    ''' showNotifyBalloon call.
    ''' </summary>
    Public Sub New()
        timer = New TicTimer
    End Sub

    Private timeout As Integer
    Private notifyIcon As Windows.Forms.NotifyIcon
    ''' <summary>
    ''' Only one balloon is tracked per instance. A new call replaces the icon and timeout and
    ''' restarts the elapsed time.
    ''' </summary>
    Public Sub showNotifyBalloon(ByVal notifyIcon As System.Windows.Forms.NotifyIcon, ByVal title As String, ByVal content As String, Optional ByVal timeout As Integer = 0, Optional ByVal MessageType As BalloonMessageTypes = BalloonMessageTypes.None)
        Me.notifyIcon = notifyIcon
        Me.timeout = timeout
        Me.timerEvent.Enabled = False
        ' The tick polls every 500 ms, so hiding can lag the timeout by up to about half a
        ' second. For example, a timeout of 1200 is met at the third tick, around 1500 ms.
        Me.timerEvent.Interval = 500
        timer.start()
        If timeout > 0 And Not timerEvent.Enabled Then
            timerEvent.Start()
        End If
        DisplayBalloon(notifyIcon, title, content, MessageType)
    End Sub

    ''' <summary>
    ''' Once the elapsed time reaches the timeout, the balloon is hidden and polling stops until
    ''' the next show.
    ''' </summary>
    Private Sub timerEvent_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timerEvent.Tick
        If timer.getElaspedTimeinMilliSec() >= timeout Then
            HideBalloon(notifyIcon)
            timerEvent.Stop()
            timerEvent.Enabled = False
        End If
    End Sub

End Class
