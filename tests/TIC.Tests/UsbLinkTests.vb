Imports System.Threading
Imports UsbRegistration
Imports Utilities.Time

''' <summary>
''' The main window and its tray notifier on a UI thread of their own, as in the program, so that
''' plugging and unplugging reach Notify.WndProc; closed when the tests are done.
''' </summary>
Public Class UiThread
    Implements IDisposable

    Public ReadOnly Notifier As Notify
    Private ReadOnly ui As Thread
    Private closing As Boolean

    Public Sub New()
        Dim made As Notify = Nothing
        Dim ready As New ManualResetEvent(False)
        ui = New Thread(Sub()
                            made = GuiFactory.getInstance.getNotifier
                            SynchronizationContext.SetSynchronizationContext(New UiContext(made))
                            ready.Set()
                            While Not closing
                                Application.DoEvents()
                                Thread.Sleep(5)
                            End While
                        End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        ready.WaitOne()
        Notifier = made
    End Sub

    ''' <summary>
    ''' The balloons that connect shows hide themselves after 5 seconds; their timers must be done
    ''' before the tray icon goes.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.Sleep(5500)
        Notifier.Invoke(New MethodInvoker(Sub()
                                              Notifier.Dispose()
                                              GuiFactory.getInstance.Dispose()
                                          End Sub))
        closing = True
        ui.Join(5000)
    End Sub

    ''' <summary>
    ''' From a timer on the UI thread (Mono ticks a timer on the thread that starts it), answers the
    ''' next modal boxes in turn with their default button, a file dialog with the file given. Gives
    ''' the boxes' captions. Boxes still open after 20 seconds are closed, so that a box not answered
    ''' fails the test rather than blocking the run.
    ''' </summary>
    Public Function answer(ByVal ParamArray files As String()) As List(Of String)
        Dim captions As New List(Of String), waited As Stopwatch = Stopwatch.StartNew()
        Dim timer As Windows.Forms.Timer = Nothing
        Dim before As New List(Of Form)
        Notifier.Invoke(New MethodInvoker(Sub()
                                              timer = New Windows.Forms.Timer With {.Interval = 50}
                                              before.AddRange(Application.OpenForms.Cast(Of Form))
                                          End Sub))
        AddHandler timer.Tick, Sub()
                                   If waited.ElapsedMilliseconds > 20000 Then
                                       timer.Stop()
                                       For Each open As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList
                                           open.Close()
                                       Next
                                   End If
                                   Dim box As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso f.Modal AndAlso f.AcceptButton IsNot Nothing AndAlso f.Tag IsNot captions AndAlso Not before.Contains(f))
                                   If box Is Nothing Then Return
                                   box.Tag = captions
                                   captions.Add(box.Text)
                                   If captions.Count = files.Length Then timer.Stop()
                                   Dim combo As ComboBox = allOf(Of ComboBox)(box).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                   If combo IsNot Nothing Then combo.Text = files(captions.Count - 1)
                                   CType(box.AcceptButton, Button).PerformClick()
                               End Sub
        Notifier.Invoke(New MethodInvoker(Sub() timer.Start()))
        Return captions
    End Function

    Private Shared Function allOf(Of T As Control)(ByVal c As Control) As IEnumerable(Of T)
        Return c.Controls.Cast(Of Control).SelectMany(Function(k) allOf(Of T)(k).Concat(If(TypeOf k Is T, {CType(k, T)}, {})))
    End Function

    ''' <summary>
    ''' Posts to the UI thread through the notifier, so BackgroundWorker ends there; Mono's own
    ''' WinForms context posts to whichever thread used WinForms first.
    ''' </summary>
    Private Class UiContext
        Inherits SynchronizationContext

        Private ReadOnly target As Control

        Public Sub New(ByVal target As Control)
            Me.target = target
        End Sub

        Public Overrides Sub Post(ByVal d As SendOrPostCallback, ByVal state As Object)
            target.BeginInvoke(d, state)
        End Sub

        Public Overrides Sub Send(ByVal d As SendOrPostCallback, ByVal state As Object)
            target.Invoke(d, state)
        End Sub

        Public Overrides Function CreateCopy() As SynchronizationContext
            Return Me
        End Function

    End Class

End Class

''' <summary>GuiFactory's gui is one per process, so tests that use it join this collection.</summary>
<CollectionDefinition("UI")>
Public Class UiCollection
    Implements ICollectionFixture(Of UiThread)
End Class

''' <summary>
''' The USB link (UsbSiLabs, UsbIOWrapper) under TicCommands as Notify.connect builds it, with the
''' stand-in camera at the other end.
''' </summary>
<Collection("UI")>
Public Class UsbLinkTests

    Private ReadOnly notifier As Notify

    Public Sub New(ByVal ui As UiThread)
        notifier = ui.Notifier
    End Sub

    ''' <summary>Plugs the camera in and connects as the program does at start.</summary>
    Private Function connect() As TicCommands
        Camera.Plug()
        notifier.Invoke(New MethodInvoker(Sub() notifier.connect(False)))
        Return Notify.TicCmdObj
    End Function

    Private Shared Sub waitFor(ByVal state As ConnectionState.State)
        Dim waited As Stopwatch = Stopwatch.StartNew()
        While ConnectionState.CurrentState <> state AndAlso waited.ElapsedMilliseconds < 5000
            Thread.Sleep(10)
        End While
        Assert.Equal(state, ConnectionState.CurrentState)
    End Sub

    Private Shared Function reason(ByVal command As Action) As SiLabsException.Reason
        Return Assert.Throws(Of SiLabsException)(command).getReason
    End Function

    <Fact>
    Public Sub ConnectLeavesTheCameraConnected()
        Assert.NotNull(connect())
        Assert.Equal(ConnectionState.State.connected, ConnectionState.CurrentState)
        Assert.True(Eeprom.isUSBState)
    End Sub

    <Fact>
    Public Sub BuildStatusAndTemperaturesAreParsed()
        Dim cmd As TicCommands = connect()
        cmd.setCameraMode(2)
        Dim build As TicBuildStatus = cmd.getBuildStatus()
        Assert.Equal(2, build.DSPCodeMajorVersion)
        Assert.Equal(&H1A2B, build.DSPChecksum)
        Assert.Equal(2, build.currentMode)
        Dim temperatures As ArrayList = cmd.getAllTemperatures()
        Assert.Equal(10, temperatures.Count)
        Assert.Equal(24, Utilities.Conversion.DataType.signedWordToInt(CByte(temperatures(0)), CByte(temperatures(1))))
        Assert.Equal(30, Utilities.Conversion.Temperature.tempOffsetToInt(CByte(temperatures(6))))
    End Sub

    <Fact>
    Public Sub PictureDownloadGivesTheCamerasPictureAndFillsTheProgressBar()
        Dim cmd As TicCommands = connect()
        Dim bar As ProgressBar = GuiFactory.getInstance.getProgressBar()
        notifier.Invoke(New MethodInvoker(Sub()
                                              bar.Value = 0
                                              bar.Maximum = 38436
                                          End Sub))
        Dim image As TicImage = cmd.getPicture(2)
        ' Picture 2 of the stand-in: taken 2 March 2012 at 11:10:20, temperature row \ 2 + 2.
        Assert.Equal(2L, image.Header.UniqueID)
        Assert.Equal(2012, image.Header.DateYears)
        Assert.Equal(New Integer() {11, 10, 20}, New Integer() {image.Header.TimeHours, image.Header.TimeMin, image.Header.TimeSecs})
        Assert.Equal(19200, image.Temperature.Count)
        Assert.Equal(2, CInt(image.Temperature(0)))
        Assert.Equal(61, CInt(image.Temperature(19199)))
        Assert.Equal(38436, bar.Value)
    End Sub

    <Fact>
    Public Sub ClockAndDisplaySettingsReadBackWhatWasSet()
        Dim cmd As TicCommands = connect()
        Assert.True(cmd.setRTC(New Rtc(30, 45, 13, 24, 2031, 12)))
        Dim clock As Rtc = cmd.getRTC()
        Assert.Equal(New Integer() {2031, 12, 24, 13, 45}, New Integer() {clock.Years, clock.Months, clock.Days, clock.Hours, clock.Minutes})
        Assert.InRange(clock.Seconds, 30, 32)

        Dim display As DisplaySettings = cmd.getDisplaySettings(True)
        display.Brightness = 77
        display.ZoomX4 = Not display.ZoomX4
        cmd.setDisplaySettings(True, display.compile)
        Dim back As DisplaySettings = cmd.getDisplaySettings(True)
        Assert.Equal(77, back.Brightness)
        Assert.Equal(display.ZoomX4, back.ZoomX4)
        Assert.NotEqual(77, cmd.getDisplaySettings(False).Brightness)
    End Sub

    <Fact>
    Public Sub BadChecksumNakAndMissingReplyRaiseTheirReasons()
        Dim cmd As TicCommands = connect()
        Camera.FailNextReply(Camera.Fault.BadChecksum)
        Assert.Equal(SiLabsException.Reason.INCORRECT_CHECKSUM_RECEIVED, reason(Sub() cmd.getAllTemperatures()))
        Assert.Equal(SiLabsException.Reason.NAK_RECEIVED, reason(Sub() cmd.setCameraMode(9)))
        Camera.FailNextReply(Camera.Fault.NoReply)
        Assert.Equal(SiLabsException.Reason.READ_TIME_OUT, reason(Sub() cmd.getAllTemperatures()))
        Assert.Equal(10, cmd.getAllTemperatures().Count)
    End Sub

    <Fact>
    Public Sub UnpluggedCameraIsDisconnectedUntilPluggedAgain()
        connect()
        Camera.Unplug()
        waitFor(ConnectionState.State.disconnected)
        notifier.Invoke(New MethodInvoker(Sub() notifier.connect(False)))
        Assert.Equal(ConnectionState.State.disconnected, ConnectionState.CurrentState)
        Camera.Plug()
        waitFor(ConnectionState.State.connected)
        Assert.Equal(10, Notify.TicCmdObj.getAllTemperatures().Count)
    End Sub

End Class
