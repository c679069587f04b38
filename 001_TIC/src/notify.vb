' Hidden form that owns the camera's USB connection and the tray icon, and reacts to device plug
' and unplug messages. The constructor registers the window for HID notifications, and WndProc
' then calls connect on arrival and disconnect on removal while the listener flag is on. connect
' builds the connection, the I/O wrapper and the shared command object in that order, probes the
' camera, and maps each failure to a connection state. setstatusConnectInfo turns that state into
' a balloon, status bar text, feature enabling and an icon.
Imports System.Runtime.InteropServices
Imports System.ComponentModel

Imports System.Drawing
Imports System.Windows.Forms
Imports UsbRegistration


Public Class Notify
    Inherits System.Windows.Forms.Form

    Private usbConn As UsbConnection
    Private usbIO As UsbIOWrapper
    Private Shared cmd As TicCommands
    Private m_enableUSBEventListener As Boolean = True
    Private LocRM As New Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)
    ''' <summary>
    ''' USB event listener
    ''' </summary>

    Private Const DBT_DEVICEARRIVAL As Int32 = 32768
    ''' <summary>
    ''' These are the standard Windows WM_DEVICECHANGE wParam codes for arrival (0x8000) and removal
    ''' complete (0x8004); 5 is the device-interface type found in the broadcast header.
    ''' </summary>
    Private Const DBT_DEVICEREMOVECOMPLETE As Int32 = 32772
    Private Const DBT_DEVTYP_DEVICEINTERFACE As Int32 = 5

    Public Sub New()

        MyBase.New()

        'The Me.InitializeComponent call is required for Windows Forms designer support.
        Me.InitializeComponent()

        'register for Notifications caused by devices being plugged in/removed
        'in this case, any HID style device
        Dim ptr As IntPtr = New IntPtr(Me.Handle.ToInt32)
        ' Reading Handle creates the window, so device messages reach WndProc even though the form
        ' stays hidden.
        SilabsReg.RegisterHidNotification(ptr)
    End Sub

    Private Sub Notify_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hide is queued: a form made visible shows after its Load returns.
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Hide))
        notifyIcon.ContextMenu = contextMenu


    End Sub


    ''' <summary>
    ''' Declared without a type, so the property is Object; a value that cannot convert to Boolean
    ''' throws InvalidCastException when it is stored.
    ''' </summary>
    Public Property EnableUSBListener()
        Get
            Return m_enableUSBEventListener
        End Get
        Set(ByVal Value)
            m_enableUSBEventListener = Value
        End Set
    End Property

    ''' <summary>
    ''' Shared, so one command object serves every caller; it is Nothing until connect runs, and
    ''' each connect replaces it.
    ''' </summary>
    Public Shared ReadOnly Property TicCmdObj() As TicCommands
        Get
            Return cmd
        End Get
    End Property

    Public ReadOnly Property USBWrapperObj() As UsbIOWrapper
        Get
            Return usbIO
        End Get
    End Property

    Public ReadOnly Property USBConnectionObj() As UsbConnection
        Get
            Return usbConn
        End Get
    End Property
    Public Sub connect(ByVal ondeviceNotify As Boolean)


        Try
            Me.Cursor = Cursors.WaitCursor
            usbConn = New UsbSiLabs
            usbIO = New UsbIOWrapper(usbConn)
            cmd = New TicCommands(usbIO)

            usbIO.setBaud(115200)
            ' The temperature query acts as the probe: a SiLabsException from it chooses the
            ' connection state below.
            cmd.getAllTemperaturesTest()

            GuiFactory.getInstance().EnableCameraFeatures(True, True)

        Catch ex As SiLabsException
            ' Only SiLabsException is caught; any other exception still runs Finally and then
            ' passes to the caller. Any reason other than not-found or time-out is reported as a
            ' driver problem.
            Select Case ex.getReason
                Case SiLabsException.Reason.SI_DEVICE_NOT_FOUND
                    ConnectionState.CurrentState = ConnectionState.State.disconnected
                    GuiFactory.getInstance().EnableCameraFeatures(False, True)

                Case SiLabsException.Reason.READ_TIME_OUT
                    'do nothing - we are only interested on connection
                    'status here.
                    ConnectionState.CurrentState = ConnectionState.State.connected_no_response
                Case Else
                    ConnectionState.CurrentState = ConnectionState.State.problem
            End Select

        Finally
            ' Runs on success and failure alike, so the status display matches whatever state is
            ' current after the attempt.
            setstatusConnectInfo(ondeviceNotify)
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    Public Sub disconnect()

        Dim nBall As New TicControlLibrary.NotifyBalloon
        'if connected, disconnect
        If (ConnectionState.CurrentState = ConnectionState.State.connected) Then

            Try

                Me.Cursor = Cursors.WaitCursor
                If (usbIO IsNot Nothing) Then
                    usbIO.dispose()
                End If

                setstatusConnectInfo(True)
                Me.Refresh()
                Me.Cursor = Cursors.Default

            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub

    Private Sub setstatusConnectInfo(ByVal ondeviceNotify As Boolean)
        Dim bmp As Bitmap

        ' Every state sets the status bar text and an icon (image 1 when connected, 2 for a
        ' problem, otherwise 0). The disconnected balloon appears only when ondeviceNotify is
        ' True, and the virtual_com state leaves camera features unchanged.
        Select Case ConnectionState.CurrentState
            Case ConnectionState.State.connected
                showMessage("vellatix " & LocRM.GetString("ApplicationName"), LocRM.GetString("CAMERA_CONNECTED"))
                GuiFactory.getInstance().statusBarConnectInfo.Text = LocRM.GetString("CAMERA_CONNECTED")
                GuiFactory.getInstance.EnableCameraFeatures(True, True)
                bmp = New Bitmap(imageList.Images.Item(1))
            Case ConnectionState.State.connected_no_response
                GuiFactory.getInstance.EnableCameraFeatures(False, False)
                showMessage("vellatix " & LocRM.GetString("ApplicationName"), LocRM.GetString("NO_CAMERA_RESPONSE"))
                GuiFactory.getInstance().statusBarConnectInfo.Text = LocRM.GetString("NO_CAMERA_RESPONSE")
                bmp = New Bitmap(imageList.Images.Item(0))
            Case ConnectionState.State.disconnected
                GuiFactory.getInstance.EnableCameraFeatures(False, False)
                If (ondeviceNotify) Then
                    showMessage("vellatix " & LocRM.GetString("ApplicationName"), LocRM.GetString("CAMERA_DISCONNECTED"))
                End If
                GuiFactory.getInstance().statusBarConnectInfo.Text = LocRM.GetString("CAMERA_DISCONNECTED")
                bmp = New Bitmap(imageList.Images.Item(0))
            Case ConnectionState.State.problem
                GuiFactory.getInstance().EnableCameraFeatures(False, False)
                showMessage("vellatix " & LocRM.GetString("ApplicationName") & " - " & LocRM.GetString("USB_DRIVER_PROBLEM"), LocRM.GetString("DRIVER_PROBLEM_HELPER"))
                GuiFactory.getInstance().statusBarConnectInfo.Text = LocRM.GetString("USB_DRIVER_PROBLEM")
                bmp = New Bitmap(imageList.Images.Item(2))
            Case ConnectionState.State.virtual_com
                showMessage("vellatix " & LocRM.GetString("ApplicationName"), LocRM.GetString("CameraVirtualCOM"))
                GuiFactory.getInstance().statusBarConnectInfo.Text = LocRM.GetString("CameraVirtualCOM")
                bmp = New Bitmap(imageList.Images.Item(0))
        End Select


        GuiFactory.getInstance().statusBarConnectInfo.Icon = TicControlLibrary.IconHandle.iconFrom(bmp)
        bmp.Dispose()

    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)

        Dim nResult As Integer
        Dim uResult As Boolean = False

        'at this point we will receive the arguments from
        'the plug/unplug event from the wndProc
        MyBase.WndProc(m)

        ' With the listener flag False, plug and unplug messages are ignored, while other messages
        ' still reach the base handler.
        If (m.Msg = UsbRegistration.SilabsReg.WM_DEVICECHANGE And m_enableUSBEventListener) Then

            Select Case m.WParam.ToInt32

                Case DBT_DEVICEARRIVAL
                    ' Offset 4 of the broadcast header holds its device-type field; only
                    ' device-interface events trigger a reaction, and connect then shows its
                    ' balloon.
                    nResult = Marshal.ReadInt32(m.LParam, 4)

                    If (nResult = DBT_DEVTYP_DEVICEINTERFACE) Then

                        Me.connect(True)

                    End If

                Case DBT_DEVICEREMOVECOMPLETE
                    nResult = Marshal.ReadInt32(m.LParam, 4)

                    If (nResult = DBT_DEVTYP_DEVICEINTERFACE) Then

                        Me.disconnect()
                    End If

            End Select

        End If

    End Sub


    Private Sub mItmAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmAbout.Click
        Dim form As frmAbout = New frmAbout(False)
        form.ShowDialog()

    End Sub

    ''' <summary>
    ''' Each call builds its own NotifyBalloon; time defaults to 5000 and is passed to it unchanged.
    ''' </summary>
    Public Sub showMessage(ByVal title As String, ByVal content As String, Optional ByVal time As Integer = 5000)

        Dim nBall As New TicControlLibrary.NotifyBalloon
        nBall.showNotifyBalloon(notifyIcon, title, content, time, TicControlLibrary.NotifyBalloon.BalloonMessageTypes.Info)

    End Sub

End Class
