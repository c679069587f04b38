Imports TIC.Tests.UiThread
Imports UsbRegistration

''' <summary>
''' The start as main.vb runs it: the splash, GuiFactory's window loaded (gui_Load ends with
''' Notify's connect(True) over the stand-in camera), with the camera plugged in and unplugged.
''' </summary>
<Collection("UI")>
Public Class StartupTests

    Private ReadOnly ui As UiThread

    Public Sub New(ByVal ui As UiThread)
        Me.ui = ui
    End Sub

    ''' <summary>
    ''' Shows the window as Application.Run does. Load runs once per window, so a later start in the
    ''' same run repeats gui_Load's last step, connect(True).
    ''' </summary>
    Private Function start() As gui
        Dim gui As gui = GuiFactory.getInstance
        ui.onUi(Sub()
                    If gui.Visible Then ui.Notifier.connect(True) Else gui.Show()
                End Sub)
        Return gui
    End Function

    Private Shared Function status(ByVal gui As gui) As String
        Return CType(found(Of Control)(gui, "statusBar"), StatusBar).Panels(0).Text
    End Function

    <Fact>
    Public Sub StartWithTheCameraPluggedInShowsItConnectedAfterTheSplash()
        Camera.Plug()
        Dim splash As frmAbout = Nothing
        Dim shown As Stopwatch = Stopwatch.StartNew()
        ui.onUi(Sub()
                    splash = New frmAbout(True)
                    splash.Show()
                    GuiFactory.getInstance.setSplash(splash)
                End Sub)
        Assert.True(splash.IsDisposed)
        Assert.InRange(shown.ElapsedMilliseconds, 3000, 10000)

        Dim gui As gui = start()
        Assert.Equal("Camera connected", status(gui))
        Assert.Equal(ConnectionState.State.connected, ConnectionState.CurrentState)
        Assert.True(Notify.TicCmdObj.isConnected())
        Assert.True(found(Of Control)(gui, "grpCameraImg").Enabled)
        Assert.True(gui.Menu.MenuItems(0).MenuItems(0).Enabled)
    End Sub

    <Fact>
    Public Sub StartWithTheCameraUnpluggedTurnsCameraFeaturesOffAndFileFeaturesOn()
        Camera.Unplug()
        Dim gui As gui = start()
        Assert.Equal("Camera disconnected", status(gui))
        Assert.False(found(Of Control)(gui, "grpCameraImg").Enabled)
        Assert.False(gui.Menu.MenuItems(0).MenuItems(0).Enabled)
        Assert.True(found(Of Control)(gui, "grpFileImg").Enabled)
        Camera.Plug()
    End Sub

End Class
