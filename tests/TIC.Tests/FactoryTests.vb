Imports System.IO
Imports System.Reflection
Imports TIC.Tests.UiThread
Imports UsbRegistration

''' <summary>
''' The Factory menu over the stand-in camera: the Engineering form's tabs and menus, USB Settings,
''' and the plug events that reach Notify.WndProc.
''' </summary>
<Collection("UI")>
Public Class FactoryTests

    ''' <summary>
    ''' Forms are made and changed only through onUi on the thread shared by the "UI" collection;
    ''' asserts run on the calling thread.
    ''' </summary>
    Private ReadOnly ui As UiThread
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "tic-factory-" & Guid.NewGuid.ToString("N"))

    ''' <summary>Connects as the program does at start.</summary>
    Public Sub New(ByVal ui As UiThread)
        Me.ui = ui
        Directory.CreateDirectory(folder)
        ' Plug comes before connect, so connect has a camera to reach.
        Camera.Plug()
        ui.onUi(Sub() ui.Notifier.connect(False))
    End Sub

    ''' <summary>Shows Engineering as Factory > Engineering does, but without blocking, on one tab.</summary>
    Private Function engineering(ByVal tab As String) As frmEngineering
        Dim form As frmEngineering = Nothing
        ui.onUi(Sub()
                    form = New frmEngineering
                    ' Show is used rather than ShowDialog so that onUi returns with the form still
                    ' open for the later steps.
                    form.Show()
                    found(Of TabControl)(form, "engineeringTab").SelectedTab = found(Of TabPage)(form, tab)
                End Sub)
        Return form
    End Function

    Private Sub click(ByVal form As Control, ByVal button As String)
        ui.onUi(Sub() found(Of Button)(form, button).PerformClick())
    End Sub

    Private Sub close(ByVal form As Form)
        ' SaveSettingsPending is shared state, so it is cleared here to keep one test's unsaved
        ' changes from reaching the next.
        SaveSettingsPending.State = False
        ui.onUi(Sub() form.Dispose())
    End Sub

    <Fact>
    Public Sub DspTabAppliesWhatTheCameraThenHolds()
        Dim form As frmEngineering = engineering("tabDSP")
        Dim before As New DSPParameters
        before.refresh()
        ui.onUi(Sub()
                    ' Mod 4 + 1 gives a mode from 1 to 4 that never equals the current one (4
                    ' becomes 1, 2 becomes 3), and the threshold moves by 7, so both reads below
                    ' show the write.
                    found(Of NumericUpDown)(form, "numSpatialFilterMode").Value = before.Spatial_filter_mode_setting Mod 4 + 1
                    found(Of NumericUpDown)(form, "numMode1_Upper_Threshold").Value = before.Mode1_upper_threshold + 7
                End Sub)
        click(form, "btnDspWrite")
        Dim after As New DSPParameters
        after.refresh()
        Assert.Equal(before.Spatial_filter_mode_setting Mod 4 + 1, after.Spatial_filter_mode_setting)
        Assert.Equal(before.Mode1_upper_threshold + 7, after.Mode1_upper_threshold)
        close(form)
    End Sub

    <Fact>
    Public Sub DisplayTabCopiesTheFactoryViewToTheCustomerStore()
        Dim form As frmEngineering = engineering("tabDisplaySettings")
        Dim factory As Integer = Notify.TicCmdObj.getDisplaySettings(False).Brightness
        ' (factory + 3) Mod 8 stays within 0 to 7 and always differs from the factory value; for
        ' example, 6 gives 1.
        ui.onUi(Sub() found(Of ComboBox)(form, "cmbBrightness").SelectedIndex = (factory + 3) Mod 8)
        click(form, "btnCopyDisplaySettings")
        Assert.Equal((factory + 3) Mod 8, Notify.TicCmdObj.getDisplaySettings(True).Brightness)
        ' The copy writes the customer store (True) and leaves the factory store (False)
        ' unchanged.
        Assert.Equal(factory, Notify.TicCmdObj.getDisplaySettings(False).Brightness)
        close(form)
    End Sub

    <Fact>
    Public Sub NetworkTabAppliesTheIpAddressAndKeepsTheMac()
        Dim form As frmEngineering = engineering("tabNetwork")
        Dim before As New DSPParameters
        before.refresh()
        ' One is added to the last IP byte, with 255 wrapping to 0. The apply must leave the MAC's
        ' last byte as it was.
        ui.onUi(Sub() found(Of NumericUpDown)(form, "numIPaddress_byte3_LSB").Value = (before.IP_address_byte3_LSB + 1) Mod 256)
        click(form, "btnNetworkApply")
        Dim after As New DSPParameters
        after.refresh()
        Assert.Equal((before.IP_address_byte3_LSB + 1) Mod 256, after.IP_address_byte3_LSB)
        Assert.Equal(before.Mac_address_byte5_LSB, after.Mac_address_byte5_LSB)
        close(form)
    End Sub

    ''' <summary>Tables 0, 1, 2 and 6 as TemperatureParameters reads them (TABLE_ID).</summary>
    <Fact>
    Public Sub TemperatureTabAppliesWhatTheCameraThenHolds()
        Dim form As frmEngineering = engineering("tabTemp")
        ui.onUi(Sub()
                    found(Of NumericUpDown)(form, "numPeltier_too_hot_temp").Value = 45
                    found(Of NumericUpDown)(form, "numHumidityWarningThreshold").Value = 61
                End Sub)
        click(form, "btnApplyTempSettings")
        Dim held As New TemperatureParameters
        held.refresh()
        ' The two edited fields are read back together with the calibration temperature, which is
        ' expected to stay at 20.
        Assert.Equal(New Integer() {45, 61, 20}, New Integer() {held.Peltier_too_hot_temp, held.HumidityWarningThreshold, CInt(held.Calibration_Temp)})
        close(form)
    End Sub

    <Fact>
    Public Sub DateTimeTabSendsTheClockAndShowsTheCameraClock()
        Dim form As frmEngineering = engineering("tabTimeDate")
        ' Five hours from now always differs from the PC's own hour, so the hour read back can
        ' only come from the typed value. Mod 24 wraps, so 22 gives 3.
        Dim hour As Integer = (DateTime.Now.Hour + 5) Mod 24
        Threading.Thread.Sleep(300)
        ui.onUi(Sub()
                    ' chUpdate is cleared first so the form does not overwrite numHours before the
                    ' typed hour is sent.
                    found(Of CheckBox)(form, "chUpdate").Checked = False
                    found(Of NumericUpDown)(form, "numHours").Value = hour
                End Sub)
        click(form, "btnSendDateTime")
        Assert.Equal(hour, Notify.TicCmdObj.getRTC().Hours)
        ui.onUi(Sub()
                    ' The field is moved to hour + 1. Reading from the camera with updates on must
                    ' then put it back to the hour the camera holds.
                    found(Of NumericUpDown)(form, "numHours").Value = (hour + 1) Mod 24
                    found(Of RadioButton)(form, "optCamera").Checked = True
                    found(Of CheckBox)(form, "chUpdate").Checked = True
                End Sub)
        ' The wait, followed by pumping the UI thread, lets the update run before the field is
        ' read.
        Threading.Thread.Sleep(300)
        ui.onUi(Sub() Application.DoEvents())
        Assert.Equal(hour, CInt(found(Of NumericUpDown)(form, "numHours").Value))
        close(form)
    End Sub

    <Fact>
    Public Sub ModesTabAppliesIntegrationAndBiasOfEveryMode()
        ' Auto sensitivity is off for the edit and is switched back on at the end.
        Notify.TicCmdObj.setAutoSensitivity(False, True, True)
        Dim form As frmEngineering = engineering("tabMode")
        Dim before As New ModeParameters
        before.refresh()
        ui.onUi(Sub()
                    ' The radio opposite mode 1's current integration is picked, so the value read
                    ' back must differ.
                    found(Of RadioButton)(form, If(before.Long_integration_mode_1, "rdShort_int_mode_1", "rdLong_int_mode_1")).Checked = True
                    ' 1200 mV typed into FID of mode 3, then left as a click elsewhere does.
                    Dim fid3 As TicControlLibrary.VoltageTracker = found(Of TicControlLibrary.VoltageTracker)(form, "FidMode3")
                    found(Of Control)(fid3, "VoltageSpinner").Text = "1200"
                    fid3.doValidate()
                End Sub)
        click(form, "btnModeWrite")
        Dim after As New ModeParameters
        after.refresh()
        Assert.NotEqual(before.Long_integration_mode_1, after.Long_integration_mode_1)
        ' 1200 × 8192 / 2000 is 4915.2, matching the 2000 mV to 8192 counts ratio in the
        ' VoltageSpinner test, kept as the whole 4915.
        Assert.Equal(4915, after.Vfid_mode3)
        Notify.TicCmdObj.setAutoSensitivity(True, True, True)
        close(form)
    End Sub

    <Fact>
    Public Sub SystemTabSerialNumberSetsTheMacFromIt()
        Dim form As frmEngineering = engineering("tabSystem")
        ' Mod 65535 + 1 keeps the serial within 1 to 65535 and different from the shown one; for
        ' example, 65535 becomes 1.
        Dim serial As Integer = CInt(found(Of NumericUpDown)(form, "numSerialNum").Value) Mod 65535 + 1
        ui.onUi(Sub() found(Of NumericUpDown)(form, "numSerialNum").Value = serial)
        click(form, "btnSerialNumApply")
        Dim report As ArrayList = Notify.TicCmdObj.getStatusReport()
        ' Status report items 12 and 13 hold the serial's high and low bytes.
        Assert.Equal(serial, CInt(report(12)) * 256 + CInt(report(13)))
        Dim dsp As New DSPParameters
        dsp.refresh()
        ' The MAC's first four bytes are fixed and its last two are the serial's high and low
        ' bytes; for example, serial 300 gives 1 and 44.
        Assert.Equal({0, 24, 40, 0, serial >> 8, serial And 255}, {dsp.Mac_address_byte0_MSB, dsp.Mac_address_byte1, dsp.Mac_address_byte2, dsp.Mac_address_byte3, dsp.Mac_address_byte4, dsp.Mac_address_byte5_LSB})
        close(form)
    End Sub

    <Fact>
    Public Sub FactoryCalibrationAsksForTheColdThenTheHotSceneOfTheMode()
        Notify.TicCmdObj.setAutoSensitivity(False, True, True)
        Notify.TicCmdObj.setCameraMode(2)
        Dim form As frmEngineering = engineering("tabCalibration")
        ui.onUi(Sub() found(Of NumericUpDown)(form, "numCalibColdTemp").Value = 55)
        ' Four empty answers are queued, one per message box, and the list returns their captions
        ' in order: two plain boxes around the cold and hot prompts that name mode 2.
        Dim boxes As List(Of String) = ui.answer("", "", "", "")
        click(form, "btnFactoryCal")
        Assert.Equal({"Factory Calibration", "Factory Calibration - Mode 2", "Factory Calibration - Mode 2", "Factory Calibration"}, boxes)
        Dim temps As New TemperatureParameters
        temps.refresh()
        ' The cold temperature typed on the form is stored as the first calibration point.
        Assert.Equal(55, temps.Target_temp_first_point)
        Notify.TicCmdObj.setAutoSensitivity(True, True, True)
        close(form)
    End Sub

    <Fact>
    Public Sub SettingsSavedAsXmlOpenAgainOverTheCamerasValues()
        Dim form As frmEngineering = engineering("tabDSP")
        Dim file As String = Path.Combine(folder, "settings.xml")
        Dim saved As New DSPParameters
        saved.refresh()
        ' The save dialog gets the file and the box that follows gets an empty answer, for File's
        ' third item. The same two answers serve the open below.
        ui.answer(file, "")
        ui.onUi(Sub() form.Menu.MenuItems(0).MenuItems(2).PerformClick())
        ' The camera's spatial filter is changed after the save, so opening the file must put the
        ' saved value back over the camera's.
        Notify.TicCmdObj.setSpatialFilter(True, saved.Spatial_filter_mode_setting Mod 4 + 1)
        ui.answer(file, "")
        ui.onUi(Sub() form.Menu.MenuItems(0).MenuItems(0).PerformClick())
        Assert.Equal(saved.Spatial_filter_mode_setting, CInt(found(Of NumericUpDown)(form, "numSpatialFilterMode").Value))
        Assert.Equal(saved.Mode2_return_threshold, CInt(found(Of NumericUpDown)(form, "numMode2_Return_Threshold").Value))
        close(form)
    End Sub

    <Fact>
    Public Sub PixelKilledInKillPixelModeIsListedUntilRestored()
        Dim form As frmEngineering = engineering("tabPixel")
        Dim grid As DataGrid = found(Of DataGrid)(form, "killPixDataGrid")
        ' Returns the kill-pixel table's index of the pixel at row 12, column 34, or -1 if that
        ' pixel is not listed.
        Dim listed As Func(Of Integer) = Function() CType(grid.DataSource, DataSet).Tables(0).Rows.Cast(Of DataRow).ToList.FindIndex(Function(r) CInt(r("Row")) = 12 AndAlso CInt(r("Column")) = 34)
        ' Correction mode is entered first and is left with cmdExitCorrection at the end.
        click(form, "cmdEnterCorrection")
        ui.onUi(Sub()
                    found(Of NumericUpDown)(form, "numRows").Value = 12
                    found(Of NumericUpDown)(form, "numCols").Value = 34
                End Sub)
        click(form, "btnKillPixel")
        Dim row As Integer = listed()
        Assert.True(row >= 0)
        ui.onUi(Sub()
                    ' The mouse over the pixel's row picks the pixel that Restore acts on.
                    Dim cell As Rectangle = grid.GetCellBounds(row, 1)
                    ' OnMouseMove is protected, so it is invoked by reflection at a point just
                    ' inside the pixel's cell.
                    GetType(Control).GetMethod("OnMouseMove", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {New MouseEventArgs(MouseButtons.None, 0, cell.X + 2, cell.Y + 2, 0)})
                    grid.ContextMenu.MenuItems.Cast(Of MenuItem).First(Function(m) m.Text = "Restore").PerformClick()
                End Sub)
        Assert.Equal(-1, listed())
        click(form, "cmdExitCorrection")
        close(form)
    End Sub

    <Fact>
    Public Sub ClosingWithUnsavedSettingsAsksAndClosesOnTheDefaultAnswer()
        Dim form As frmEngineering = engineering("tabCalibration")
        ' btnUpdateDynCalRate leaves settings unsaved and raises the shared pending flag.
        click(form, "btnUpdateDynCalRate")
        Assert.True(SaveSettingsPending.State)
        ' A Yes whose save the camera fails keeps the window open.
        ui.answer(DialogResult.Yes, Nothing)
        Camera.FailNextReply(Camera.Fault.BadChecksum)
        ui.onUi(Sub() form.Close())
        Assert.True(form.Visible)
        ' The second close meets exactly one box, answered with its default, and must end with the
        ' window closed and the flag cleared.
        Dim boxes As List(Of String) = ui.answer("")
        ui.onUi(Sub() form.Close())
        Assert.Single(boxes)
        Assert.False(SaveSettingsPending.State)
        Assert.False(form.Visible)
        close(form)
    End Sub

    <Fact>
    Public Sub UsbSettingsDisconnectsAndIgnoresPlugEventsUntilClosed()
        Dim usb As CameraControl.frmEEPROM = Nothing
        ui.onUi(Sub()
                    usb = New CameraControl.frmEEPROM
                    usb.Show()
                End Sub)
        ' Showing frmEEPROM disconnects the camera, and it stays disconnected through a full
        ' unplug and plug.
        Assert.Equal(ConnectionState.State.disconnected, ConnectionState.CurrentState)
        Camera.Unplug()
        Camera.Plug()
        ' The UI thread is pumped so the plug messages are handled before the state is checked.
        ui.onUi(Sub() Application.DoEvents())
        Assert.Equal(ConnectionState.State.disconnected, ConnectionState.CurrentState)
        ui.onUi(Sub() usb.Close())
        ' Closing the form reconnects the camera and leaves Eeprom.isUSBState True.
        Assert.Equal(ConnectionState.State.connected, ConnectionState.CurrentState)
        Assert.True(Eeprom.isUSBState)
    End Sub

    <Fact>
    Public Sub UnplugAndPlugTurnTheStatusTrayAndCameraFeaturesOffAndOn()
        Dim gui As gui = GuiFactory.getInstance
        ' True when any visible open form has the given title, as the connection notice does.
        Dim shown As Func(Of String, Boolean) = Function(text) Application.OpenForms.Cast(Of Form).Any(Function(f) f.Visible AndAlso f.Text = text)
        ' Unplug comes first and plug last, so the loop ends with the camera connected for the
        ' tests that follow.
        For Each plugged As Boolean In {False, True}
            If plugged Then Camera.Plug() Else Camera.Unplug()
            ui.onUi(Sub() Application.DoEvents())
            Dim state As String = If(plugged, "Camera connected", "Camera disconnected")
            Assert.Equal(state, CType(found(Of Control)(gui, "statusBar"), StatusBar).Panels(0).Text)
            Assert.True(shown(state))
            Assert.Equal(plugged, found(Of Control)(gui, "grpCameraImg").Enabled)
            ' The camera image group and the second menu's second item are enabled only while the
            ' camera is plugged.
            Assert.Equal(plugged, gui.Menu.MenuItems(1).MenuItems(1).Enabled)
        Next
    End Sub

End Class
