Imports System.IO
Imports TIC.Tests.UiThread
Imports TicControlLibrary
Imports UsbRegistration

''' <summary>
''' The Camera Setup menu's production forms over the stand-in camera, with "No Player Required" as
''' the video player unless a test chooses one; the player chosen before is kept.
''' </summary>
<Collection("UI")>
Public Class ProductionTests
    Implements IDisposable

    ''' <summary>
    ''' Fixture shared by the "UI" collection; every production form in this class runs through it.
    ''' </summary>
    Private ReadOnly ui As UiThread
    ''' <summary>Under Mono, Application.ProductName is that of the calling assembly: TIC's for its settings.</summary>
    Private Shared ReadOnly product As String = GetType(gui).Assembly.GetCustomAttributes(GetType(Reflection.AssemblyProductAttribute), False).Cast(Of Reflection.AssemblyProductAttribute).Single.Product
    ''' <summary>
    ''' Field initialisers run before the constructor body, so this reads the player setting before
    ''' the constructor overwrites it with "NO PLAYER".
    ''' </summary>
    Private ReadOnly playerBefore As String = GetSetting(product, "Video Player", "Streamer", "")

    ''' <summary>Connects as the program does at start and shows the main window (its Load sets the working folder).</summary>
    Public Sub New(ByVal ui As UiThread)
        Me.ui = ui
        ' "NO PLAYER" is saved for each test, so forms that would start a video player do not.
        ' ChosenVideoPlayerIsTheOneLaunched changes it through the form.
        SaveSetting(product, "Video Player", "Streamer", "NO PLAYER")
        Camera.Plug()
        ui.onUi(Sub()
                    ui.Notifier.connect(False)
                    GuiFactory.getInstance.Show()
                End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Restores the earlier player, or deletes the whole "Video Player" section when none was
        ' saved.
        If playerBefore = "" Then DeleteSetting(product, "Video Player") Else SaveSetting(product, "Video Player", "Streamer", playerBefore)
    End Sub

    ''' <summary>Shows the form, runs the work on it and closes it, on the UI thread.</summary>
    Private Sub run(ByVal form As Form, ByVal work As Action(Of Form))
        ui.onUi(Sub()
                    ' The form is disposed once work returns. Tests that read a verdict such as
                    ' ticBuildVerdict or Pass afterwards read it from the disposed form object.
                    Using form
                        form.Show()
                        work(form)
                    End Using
                End Sub)
    End Sub

    Private Sub click(ByVal form As Form, ByVal ParamArray buttons As String())
        For Each name As String In buttons
            ' Buttons are looked up by name and clicked one after another, in the order they are
            ' passed.
            found(Of Button)(form, name).PerformClick()
        Next
    End Sub

    Private Shared Function commandLine(ByVal process As Process) As String
        Try
            ' Reads the Linux process table; the arguments in cmdline are separated by NUL
            ' characters. Contains still matches a full path inside them.
            Return File.ReadAllText("/proc/" & process.Id & "/cmdline")
        Catch ex As Exception
            ' Returns "" for a process that ended, or whose cmdline cannot be read, so the search
            ' goes on to the next process.
            Return ""       ' ended meanwhile
        End Try
    End Function

    Private Shared Function statusReport() As ArrayList
        Return Notify.TicCmdObj.getStatusReport()
    End Function

    <Fact>
    Public Sub BuildTypeSendsItsCsvToBothDisplaySettings()
        ' From the standard build's CSV: spot sensor shown, colour theme, IR colour scheme authorised.
        Dim form As New frmProductionTicBuildType
        run(form, Sub(f) click(f, "btnArgus4Standard"))
        Assert.True(CBool(form.ticBuildVerdict))
        Assert.Equal("P7030", Utilities.TicBuild.Config.model)
        ' Both the customer and the non-customer display settings must carry the CSV's three
        ' values. CInt turns ColourTheme into a number to compare with 2.
        For Each customer As Boolean In {False, True}
            Dim shown As DisplaySettings = Notify.TicCmdObj.getDisplaySettings(customer)
            Assert.Equal(New Object() {True, 2, True}, New Object() {shown.SpotSensor, CInt(shown.ColourTheme), shown.IRColourSchemeAuthorisation})
        Next
    End Sub

    <Fact>
    Public Sub StartingValuesSaveTheSerialNumberItsMacAndTheIniFilesAddress()
        Notify.TicCmdObj.setSerialNumber(7)
        run(New frmProductionStartingValuesTest, Sub(f)
                                                     ' The spinner starts at 0 even though the camera's
                                                     ' serial number was set to 7 just before.
                                                     Assert.Equal(0D, found(Of TicSpinner)(f, "numSerialNum").Value)
                                                     found(Of TicSpinner)(f, "numSerialNum").Value = 4321
                                                     found(Of TicSpinner)(f, "numSerialNum").doValidate()
                                                     click(f, "btnSave")
                                                 End Sub)
        Dim report As ArrayList = statusReport()
        ' Status-report bytes 12 and 13 together hold the serial number, read back as 4321.
        Assert.Equal(4321, Utilities.Conversion.DataType.unsignedWordToInt(CByte(report(12)), CByte(report(13))))
        Dim dsp As New DSPParameters
        dsp.refresh()
        Assert.Equal({0, &H18, &H28, 0, &H10, &HE1}, {dsp.Mac_address_byte0_MSB, dsp.Mac_address_byte1, dsp.Mac_address_byte2, dsp.Mac_address_byte3, dsp.Mac_address_byte4, dsp.Mac_address_byte5_LSB})
        Assert.Equal({192, 0, 2, 10}, {dsp.IP_address_byte0_MSB, dsp.IP_address_byte1, dsp.IP_address_byte2, dsp.IP_address_byte3_LSB})
        Dim mode As New ModeParameters
        mode.refresh()
        Assert.Equal(15080, CInt(mode.Vskimming_mode0))
        Dim viewed As New frmProductionViewReportTest
        run(viewed, Sub(f)
                        ' The report view formats the MAC bytes checked above as hex pairs joined
                        ' by colons: 0, &H18, &H28, 0, &H10, &HE1 gives 00:18:28:00:10:E1.
                        Assert.Equal({"4321", "00:18:28:00:10:E1"}, {found(Of TextBox)(f, "txtSerialNum").Text, found(Of TextBox)(f, "txtMACaddress").Text})
                        click(f, "btnPass")
                    End Sub)
        Assert.True(CBool(viewed.viewReportVerdict))
    End Sub

    <Fact>
    Public Sub SelfTestPassesOnTheCamerasReadings()
        Dim test As New frmProductionSelfTest
        run(test, Sub(f) Assert.True(CBool(test.Pass)))
        ' ui.Popups collects the text of the popups shown. The self test must have reset the
        ' humidity record.
        Assert.Contains("Highest Humidity Record Reset.", ui.Popups)
    End Sub

    <Fact>
    Public Sub SelfTestFailsWhenTheSensorIsOutsideItsWindow()
        ' With SENSOR at 34, only the sensor result fails. The Finally block puts it back to 30
        ' for later tests.
        Camera.SENSOR = 34
        Try
            Dim test As New frmProductionSelfTest
            run(test, Sub(f)
                          Assert.Equal({"FAIL", "PASS"}, {found(Of Button)(f, "btnSensorResult").Text, found(Of Button)(f, "btnHeatsinkResult").Text})
                          Assert.False(CBool(test.Pass))
                      End Sub)
        Finally
            Camera.SENSOR = 30
        End Try
    End Sub

    <Fact>
    Public Sub SerialNumberCheckNeedsOneTo65535()
        ' Tests both ends: serial 0 must fail and 65535 must pass. The verdict is checked as
        ' serial <> 0.
        For Each serial As Integer In {0, 65535}
            Notify.TicCmdObj.setSerialNumber(serial)
            Dim check As New frmProductionSerialNumTest
            run(check, Sub(f) click(f, "btnOK"))
            Assert.Equal(serial <> 0, check.TestVerdict)
        Next
    End Sub

    <Fact>
    Public Sub SealedCameraSetsUpCalibratesAndRunsNormally()
        run(New frmProductionSetupSealedCamera, Sub(f)
                                                    ' Sensor setup must come before the mode 0 test.
                                                    ' Mode 1 setup becomes available only after both
                                                    ' pass.
                                                    click(f, "btnMode0SensorSetup", "btnMode0Test")
                                                    Assert.Equal({"PASS", "PASS"}, {found(Of Button)(f, "btnMode0SensorSetupResult").Text, found(Of Button)(f, "btnMode0Result").Text})
                                                    Assert.True(found(Of Button)(f, "btnMode1SensorSetup").Enabled)
                                                    click(f, "btnNormalRunning")
                                                    Assert.Equal("PASS", found(Of Button)(f, "btnNormalRunningResult").Text)
                                                End Sub)
        Assert.Contains("Dynamic Calibration Switched On", ui.Popups)
    End Sub

    <Fact>
    Public Sub HistogramSetupOfModeThreeShowsThatModesBiases()
        Dim mode As New ModeParameters
        mode.refresh()
        Notify.TicCmdObj.setCameraMode(3)
        ' The biases are written while the camera is in mode 3 and keep that mode's Peltier set
        ' point. The camera then returns to mode 0, so the form has to read mode 3's values rather
        ' than the current mode's.
        Notify.TicCmdObj.setBiasLevels(8192, 8192, mode.Peltier_set_point)
        Notify.TicCmdObj.setCameraMode(0)
        Dim histogram As New frmProductionSetHistogramTest With {.selectCalibrationMode = 3}
        run(histogram, Sub(f)
                           Assert.Equal({2000, 4400}, {found(Of VoltageTracker)(f, "FidMode").VoltsValue, found(Of VoltageTracker)(f, "SkimMode").VoltsValue})
                           click(f, "btnClose")
                       End Sub)
        ' Leaves the camera in mode 0 for later tests, whatever the form switched to.
        Notify.TicCmdObj.setCameraMode(0)
    End Sub

    <Fact>
    Public Sub ModeZeroCalibrationFailsOnADeadPixelGroup()
        ' Two neighbouring pixels are killed to form the dead group. The Finally block restores
        ' them, so later tests see a full sensor.
        Notify.TicCmdObj.killPixel(10, 10)
        Notify.TicCmdObj.killPixel(10, 11)
        Try
            run(New frmProductionSetupSealedCamera, Sub(f) Assert.False(CType(f, frmProductionSetupSealedCamera).setSensorBiase(0)))
        Finally
            Notify.TicCmdObj.restorePixel(10, 10)
            Notify.TicCmdObj.restorePixel(10, 11)
        End Try
    End Sub

    <Fact>
    Public Sub HeatsinkFixWritesAndVerifiesItsLimits()
        Dim limits As New TemperatureParameters
        limits.refresh()
        ' Writes 45 and 70 while keeping the other Peltier values. After Save, the limits must
        ' read back as 60 and 80.
        Notify.TicCmdObj.setPeltierController(limits.Peltier_on, 45, 70, limits.Ulis_30deg_ref_val)
        run(New frmBugFixSensorHeatsinkTemperature, Sub(f) click(f, "btnSave"))
        limits.refresh()
        Assert.Equal({60, 80}, {limits.Peltier_too_hot_temp, limits.Heatsink_too_hot_temp})
        Assert.Contains("Verify PASSED", ui.Popups)
    End Sub

    <Fact>
    Public Sub ChosenVideoPlayerIsTheOneLaunched()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "tic-player-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Dim chosen As String = Path.Combine(folder, "VideoPlayer.exe")
        ' The player is copied into a new folder, so a process whose command line contains this
        ' path can only be the one launched here.
        File.Copy("VideoPlayer.exe", chosen)
        ' The path is set up as the answer the form receives when it asks for a player.
        ui.answer(chosen)
        run(New frmProductionVideoPlayer, Sub(f) click(f, "btnYes"))
        ui.onUi(Sub() Call New VideoPlayer().launch())
        Dim player As Process = Nothing, waited As Stopwatch = Stopwatch.StartNew()
        ' Searches every 100 ms for up to ten seconds. The process found is killed so it does not
        ' outlive the test.
        While player Is Nothing AndAlso waited.ElapsedMilliseconds < 10000
            player = Process.GetProcesses().FirstOrDefault(Function(p) commandLine(p).Contains(chosen))
            Threading.Thread.Sleep(100)
        End While
        Assert.NotNull(player)
        player.Kill()
    End Sub

    <Fact>
    Public Sub SubassemblyEnablesItsStepsOnlyForTheCamerasUsbIds()
        run(New frmProductionSetupSubAssembly, Sub(f)
                                                   Assert.Equal("PASS", found(Of Button)(f, "btnUSBsetupResult").Text)
                                                   Assert.True(found(Of Button)(f, "btnSetStartingValues").Enabled)
                                               End Sub)
        ' The same form is run again with the camera unplugged. The USB result must then be hidden
        ' and the next step disabled.
        whileUnplugged(Sub() run(New frmProductionSetupSubAssembly, Sub(f)
                                                                        Assert.False(found(Of Button)(f, "btnUSBsetupResult").Visible)
                                                                        Assert.False(found(Of Button)(f, "btnSetStartingValues").Enabled)
                                                                    End Sub))
    End Sub

    <Fact>
    Public Sub DownloadShowsThePictureAtLocationTwoBeforeTheVerdict()
        ' Captures until the camera holds at least two pictures, because the form downloads
        ' location two.
        While Notify.TicCmdObj.getnumPics() < 2
            Notify.TicCmdObj.captureImage()
        End While
        Dim download As New frmProductionDownloadImageTest
        run(download, Sub(f)
                          ' Pass stays disabled until a picture has been downloaded.
                          Assert.False(found(Of Button)(f, "btnPass").Enabled)
                          click(f, "btnDownload")
                          Assert.NotNull(found(Of PictureBox)(f, "picBox").Image)
                          click(f, "btnPass")
                      End Sub)
        Assert.True(CBool(download.Pass))
    End Sub

    <Fact>
    Public Sub LiteShowsTheHumidityAndPassesItsSelfTest()
        Dim humidity As New frmMeasureHumidity
        run(humidity, Sub(f)
                          ' The humidity label must show item 1 of the status report as text.
                          Assert.Equal(statusReport()(1).ToString, found(Of Label)(f, "lblHumidityTemp").Text)
                          click(f, "btnPass")
                      End Sub)
        Assert.True(humidity.TestResult)
        Dim test As New frmProductionLiteSelfTest
        run(test, Sub(f) Assert.True(CBool(test.Pass)))
        ' After the lite self test, items 0 and 1 of a fresh status report are equal.
        Assert.Equal(statusReport()(1), statusReport()(0))
    End Sub

End Class
