Imports System.IO
Imports System.Resources
Imports System.Threading
Imports TIC.Tests.UiThread
Imports UsbRegistration
Imports Utilities.Time

''' <summary>
''' The Camera menu's forms over the stand-in camera: Set Date/Time, Display Settings, the Status
''' Report with its CSV and PrinterClass, and the splash editor.
''' </summary>
<Collection("UI")>
Public Class CameraMenuTests

    ''' <summary>
    ''' Every form here is made and changed only through ui.onUi on the thread shared by the "UI"
    ''' collection, while the asserts run on the calling thread.
    ''' </summary>
    Private ReadOnly ui As UiThread
    ''' <summary>
    ''' Each test instance gets a fresh temporary folder, so the CSV, image and bitmap files of one
    ''' test never meet another's.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "tic-camera-" & Guid.NewGuid.ToString("N"))
    ''' <summary>
    ''' The checks read the same resource strings the program shows, so captions and messages match
    ''' in whatever language those resources give.
    ''' </summary>
    Private Shared ReadOnly strings As New ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    ''' <summary>Connects as the program does at start, with the camera's customer display defaults.</summary>
    Public Sub New(ByVal ui As UiThread)
        Me.ui = ui
        Directory.CreateDirectory(folder)
        ' The camera is plugged before connect runs, so connect has a camera to reach. The
        ' customer display defaults are restored afterwards, so each test starts from them
        ' whatever an earlier test changed.
        Camera.Plug()
        ui.onUi(Sub() ui.Notifier.connect(False))
        Notify.TicCmdObj.restoreDisplayDefaults(True)
    End Sub

    <Fact>
    Public Sub ClockSentIsTheClockRead()
        ' The clock is first set to a fixed time far in the past, so the read below comes out near
        ' now only if the form's write reached the camera.
        Notify.TicCmdObj.setRTC(New Rtc(0, 0, 0, 1, 2001, 1))
        ui.onUi(Sub()
                    Using form As New frmSetDateTime
                        form.Show()
                        found(Of Button)(form, "writeCamera").PerformClick()
                    End Using
                End Sub)
        Dim clock As Rtc = Notify.TicCmdObj.getRTC()
        Dim read As New DateTime(clock.Years, clock.Months, clock.Days, clock.Hours, clock.Minutes, clock.Seconds)
        ' The read may be up to one second after now or up to five seconds before it, which allows
        ' for rounding and the round trip.
        Assert.InRange((DateTime.Now - read).TotalSeconds, -1, 5)
    End Sub

    <Fact>
    Public Sub DisplaySettingsSavedAreReadBack()
        ui.onUi(Sub()
                    Using form As New frmCustomerSettings
                        form.Show()
                        ' Brightness 3, black text and centigrade all differ from the restored
                        ' defaults that the other tests show (5, White, Fahrenheit), so the read
                        ' back proves the save.
                        found(Of RadioButton)(form, "optCelUnits").Checked = True
                        found(Of ComboBox)(form, "cmbBrightness").SelectedIndex = 3
                        found(Of ComboBox)(form, "cmbTextColour").SelectedItem = "Black"
                        found(Of CheckBox)(form, "chTempBarVisible").Checked = False
                        found(Of CheckBox)(form, "chNetwork").Checked = True
                        found(Of ComboBox)(form, "cmbIPaddress_byte3_LSB").SelectedIndex = 101
                        found(Of Button)(form, "btnSaveSettings").PerformClick()
                    End Using
                End Sub)
        ' The save is checked in two places: the customer display store, and for the IP byte, DSP
        ' parameters freshly read from the camera.
        Dim saved As DisplaySettings = Notify.TicCmdObj.getDisplaySettings(True)
        Assert.Equal(New Object() {3, DisplaySettings.TEMP_UNITS.CENTIGRADE, DisplaySettings.COLOUR.BLACK, False},
                     New Object() {saved.Brightness, saved.TempUnits, saved.TextColour, saved.TempBar})
        Dim network As New DSPParameters
        network.refresh()
        Assert.Equal(101, network.IP_address_byte3_LSB)
        ' A second form loads its values from the camera, so this checks that loading shows what
        ' was saved rather than values left in old controls.
        ui.onUi(Sub()
                    Using form As New frmCustomerSettings
                        form.Show()
                        Assert.Equal("Black", found(Of ComboBox)(form, "cmbTextColour").Text)
                        Assert.Equal("3", found(Of ComboBox)(form, "cmbBrightness").Text)
                        Assert.True(found(Of RadioButton)(form, "optCelUnits").Checked)
                    End Using
                End Sub)
    End Sub

    <Fact>
    Public Sub RestoreDefaultsShowsTheDefaultsAndTheIniFilesAddress()
        ' Brightness is lowered to 2 in the customer store so that the restore shows a change: the
        ' form first shows 2, then the default 5.
        Dim lowered As DisplaySettings = Notify.TicCmdObj.getDisplaySettings(True)
        lowered.Brightness = 2
        Notify.TicCmdObj.setDisplaySettings(True, lowered.compile)
        ' Showing the main window runs its Load, which sets the working folder the ini file is read from.
        ui.onUi(Sub()
                    GuiFactory.getInstance.Show()
                    Using form As New frmCustomerSettings
                        form.Show()
                        Assert.Equal(2, found(Of ComboBox)(form, "cmbBrightness").SelectedIndex)
                        found(Of Button)(form, "btnRestoreDefaults").PerformClick()
                        Assert.Equal(5, found(Of ComboBox)(form, "cmbBrightness").SelectedIndex)
                        ' After the restore, the four IP combo boxes, most significant byte first,
                        ' must show the address bytes read from the ini file.
                        Assert.Equal({192, 0, 2, 10}, {"cmbIPaddress_byte0_MSB", "cmbIPaddress_byte1", "cmbIPaddress_byte2", "cmbIPaddress_byte3_LSB"}.Select(Function(n) found(Of ComboBox)(form, n).SelectedIndex))
                    End Using
                End Sub)
    End Sub

    <Fact>
    Public Sub StatusReportRowsAndItsCsvHoldTheCamerasValues()
        Dim file As String = Path.Combine(folder, "report.csv")
        Dim rows As New Dictionary(Of String, String)
        ui.onUi(Sub()
                    Using report As New frmStatusReport
                        report.Show()
                        Dim grid As DataGrid = found(Of DataGrid)(report, "grdStatusInfo")
                        ' Rows 0 to 22 give 23 grid rows, each keyed by its first column's label
                        ' with its second column as the value.
                        For row As Integer = 0 To 22
                            rows(CStr(grid.Item(row, 0))) = CStr(grid.Item(row, 1))
                        Next
                        ' The file name is queued before File's first item writes the CSV, so the
                        ' save dialog takes it instead of waiting for a user.
                        ui.answer(file)
                        report.Menu.MenuItems(0).MenuItems(0).PerformClick()
                    End Using
                End Sub)
        ' The stand-in's DSP version, highest humidity and internal temperature (41 °C, in the default Fahrenheit).
        Dim expected As New Dictionary(Of String, String) From {
            {"DSP code version", "2.05"}, {"Highest humidity", "55%"}, {"Highest internal temperature", "106°F"},
            {"Images stored", Notify.TicCmdObj.getnumPics().ToString}}
        Dim csv As String() = IO.File.ReadAllLines(file)
        For Each pair In expected
            Assert.Equal(pair.Value, rows(pair.Key))
            ' The CSV must hold each pair as one line of label, comma, value, matching the grid.
            Assert.Contains(pair.Key & "," & pair.Value, csv)
        Next
        ' White text is the customer default restored in the constructor.
        Assert.Contains("Text Colour,White", csv)
    End Sub

    <Fact>
    Public Sub RemoteControlCapturesZoomsStreamsAndShowsADroppedImage()
        Dim gui As gui = GuiFactory.getInstance
        Dim count As Integer = Notify.TicCmdObj.getnumPics()
        ui.onUi(Sub() gui.Show())
        ' The menu click is posted with BeginInvoke rather than onUi, so this thread goes on even
        ' if the click blocks while the remote control form is open.
        ui.Notifier.BeginInvoke(New MethodInvoker(Sub() gui.Menu.MenuItems(0).MenuItems(4).PerformClick()))
        Dim remote As frmRemoteControl = Nothing
        Dim picture As PictureBox = Nothing
        ' Mono posts a download's completion through one control, made on the first thread that made
        ' a control: this one if a test outside the "UI" collection ran first. So this thread pumps too.
        Dim shown = Function(check As Func(Of Boolean)) SpinWait.SpinUntil(Function()
                                                                               ' This thread pumps its own messages and runs the
                                                                               ' check on the UI thread; SpinUntil returns False
                                                                               ' after 20 seconds if the check never holds.
                                                                               Application.DoEvents()
                                                                               Return CBool(ui.Notifier.Invoke(check))
                                                                           End Function, 20000)
        Assert.True(shown(Function()
                              remote = gui.getRemoteControl
                              Return remote IsNot Nothing AndAlso remote.Visible
                          End Function))
        picture = found(Of PictureBox)(remote, "picBox")
        ' Panels are clicked by raising their protected OnClick. A capture counts only if the
        ' picture box gets an image and exactly one more picture is stored.
        ui.onUi(Sub() raise(found(Of Panel)(remote, "panelCaptureImage"), "OnClick", EventArgs.Empty))
        Assert.True(shown(Function() picture.Image IsNot Nothing))
        Assert.Equal(count + 1, Notify.TicCmdObj.getnumPics())

        Dim streaming = Function()
                            Dim dsp As New DSPParameters
                            dsp.refresh()
                            Return dsp.MPEG4StreamingVideo
                        End Function
        ' The starting states are read first, so the expectations hold whatever zoom and streaming
        ' were before the test.
        Dim zoomed As Boolean = Notify.TicCmdObj.getDisplaySettings(True).ZoomX2, streamed As Boolean = streaming()
        Dim states As New List(Of Boolean)
        For Each button As String In {"panelZoom", "panelZoom", "panelVideo", "panelVideo"}
            ui.onUi(Sub() raise(found(Of Panel)(remote, button), "OnClick", EventArgs.Empty))
            states.Add(If(button = "panelZoom", Notify.TicCmdObj.getDisplaySettings(True).ZoomX2, streaming()))
        Next
        ' Each panel is clicked twice: the first click flips its setting and the second puts it
        ' back. For example, zoom starting off gives True, then False.
        Assert.Equal({Not zoomed, zoomed, Not streamed, streamed}, states)

        Dim file As String = Path.Combine(folder, "dropped.tic")
        ' Picture 1 is saved to a file, so the drop loads a stored image rather than the one just
        ' captured.
        Notify.TicCmdObj.getPicture(1).save(file)
        Dim captured As Image = picture.Image
        ui.onUi(Sub()
                    ' A FileDrop data object carrying one path is raised through the protected
                    ' OnDragDrop, with Copy as both the allowed and the chosen effect.
                    raise(picture, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {file}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                    remote.Close()
                End Sub)
        Dim dropped As Bitmap = New TicImage(file).ImageforDisplay
        Assert.NotSame(captured, picture.Image)
        ' The shown image must be a new object and must match the file's display image at the
        ' sample pixel (80, 60).
        Assert.Equal(dropped.GetPixel(80, 60), CType(picture.Image, Bitmap).GetPixel(80, 60))
    End Sub

    <Fact>
    Public Sub RemoteControlVideoWhileUnpluggedSaysTheCameraIsNotConnected()
        ' With the camera unplugged, the video click must bring up the not-connected message,
        ' compared by its resource text.
        whileUnplugged(Sub()
                           ui.onUi(Sub()
                                       Using remote As New frmRemoteControl
                                           remote.Show()
                                           raise(found(Of Panel)(remote, "panelVideo"), "OnClick", EventArgs.Empty)
                                       End Using
                                   End Sub)
                           Assert.Contains(strings.GetString("MsgBoxDeviceNotConnected"), ui.Popups)
                       End Sub)
    End Sub

    <Fact>
    Public Sub PrintDrawsEveryRowOfTheTabOverAsManyPagesAsTheyNeed()
        ' PreviewPrintController renders each page to an image instead of a printer, so the pages
        ' can be inspected below.
        Dim controller As New Printing.PreviewPrintController
        Dim rows As Integer
        ui.onUi(Sub()
                    Using report As New frmStatusReport
                        report.Show()
                        Dim grid As DataGrid = found(Of DataGrid)(report, "grdStatusInfo")
                        ' The row count comes from the grid's binding list, so it covers every row
                        ' of the tab and not just the visible ones.
                        rows = report.BindingContext(grid.DataSource, grid.DataMember).Count
                        ' The print document is a non-public property, so it is fetched by
                        ' reflection in order to swap its controller and paper.
                        Dim document As Printing.PrintDocument = CType(report.GetType.GetProperty("prntStatusReportDocument", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(report), Printing.PrintDocument)
                        document.PrintController = controller
                        ' Short paper (8.27 by 5.5 inches) with a 0.2 inch bottom margin.
                        document.DefaultPageSettings.PaperSize = New Printing.PaperSize("Short", 827, 550)
                        document.DefaultPageSettings.Margins = New Printing.Margins(100, 100, 100, 20)
                        ' Nothing is queued as the answer to the dialog that the Print item opens.
                        ' The item is found by its resource text.
                        ui.answer(Nothing)
                        report.Menu.MenuItems(0).MenuItems.Cast(Of MenuItem).First(Function(m) m.Text = strings.GetString("mnuFilePrint")).PerformClick()
                    End Using
                End Sub)
        ' Cell borders that cross the whole table (x 100 to the right margin, 727): the heading's top and bottom, then one a row.
        Dim printed As New List(Of Integer), lowest As New List(Of Integer)
        For Each page As Printing.PreviewPageInfo In controller.GetPreviewPageInfo()
            Dim picture As Bitmap = CType(page.Image, Bitmap)
            ' A pixel row counts as a cell border only if four sample points, from just inside the
            ' left margin to just inside the right one, are all dark.
            Dim across As Func(Of Integer, Boolean) = Function(y) {101, 300, 600, 722}.All(Function(x) picture.GetPixel(x, y).R < 128)
            ' Only the first pixel row of each dark band is kept, so a border drawn more than one
            ' pixel thick counts once.
            Dim lines As List(Of Integer) = Enumerable.Range(1, picture.Height - 1).Where(Function(y) across(y) AndAlso Not across(y - 1)).ToList
            ' Each page draws the heading's top and bottom plus one border per row, so subtracting
            ' 2 gives its rows. For example, 12 borders mean 10 rows.
            printed.Add(lines.Count - 2)
            lowest.Add(lines.Last)
        Next
        Assert.Equal(rows, printed.Sum)
        ' The short paper must force more than one page; otherwise the page-break path would go
        ' unchecked.
        Assert.True(printed.Count > 1)
        ' Full pages end at most a row above the bottom margin.
        Assert.InRange(lowest(0), 530 - 30, 530)
    End Sub

    ''' <summary>A 24-bit splash, and a 32-bit one that goes as 24-bit.</summary>
    <Fact>
    Public Sub SplashUploadSendsThe38424ByteStreamTheCameraKeeps()
        ' The main window's progress bar ends at the number of bytes the splash upload sent.
        Dim bar As ProgressBar = GuiFactory.getInstance.getProgressBar
        Dim deep As String = Path.Combine(folder, "deep.bmp")
        ' Re-saving a copy of the 24-bit splash through a new Bitmap writes a 32-bit bitmap, which
        ' the form must still send as 24-bit.
        Using picture As New Bitmap(Path.GetFullPath("Production/Splash/CustomSplash.bmp")), copy As New Bitmap(picture)
            copy.Save(deep, Imaging.ImageFormat.Bmp)
        End Using
        For Each file As String In {Path.GetFullPath("Production/Splash/CustomSplash.bmp"), deep}
            ' The splash is erased before each upload, so splashSaved turning True proves that
            ' this upload stored it.
            Notify.TicCmdObj.eraseDSPSplash(True)
            Assert.False(Notify.TicCmdObj.splashSaved(True))
            ui.onUi(Sub()
                        Dim form As New frmCameraSplash
                        form.Show()
                        ui.answer(file)
                        ' File's first item opens the bitmap named by the queued answer, and the
                        ' second menu's first item uploads it.
                        form.Menu.MenuItems(0).MenuItems(0).PerformClick()
                        form.Menu.MenuItems(1).MenuItems(0).PerformClick()
                        form.Close()
                    End Sub)
            ' The same 38424 bytes for both files shows the 32-bit source was sent at the 24-bit
            ' size.
            Assert.Equal(38424, bar.Value)
            Assert.True(Notify.TicCmdObj.splashSaved(True))
        Next
    End Sub

    <Fact>
    Public Sub SplashOfTheWrongSizeIsRefused()
        Dim file As String = Path.Combine(folder, "small.bmp")
        ' A 100 by 80 bitmap is not the size the form accepts, so opening it must raise the format
        ' error.
        Using small As New Bitmap(100, 80)
            small.Save(file, Imaging.ImageFormat.Bmp)
        End Using
        ui.onUi(Sub()
                    Using form As New frmCameraSplash
                        form.Show()
                        ' The file dialog gets the file and the error box gets Nothing. The
                        ' returned list collects each box's caption, so index 1 is the error box's
                        ' caption.
                        Dim captions As List(Of String) = ui.answer(file, Nothing)
                        form.Menu.MenuItems(0).MenuItems(0).PerformClick()
                        Assert.Equal(strings.GetString("ImageFormatErrorTitle"), captions(1))
                        ' After the refusal no image is shown and the upload item stays disabled.
                        Assert.Null(found(Of PictureBox)(form, "splashBox").Image)
                        Assert.False(form.Menu.MenuItems(1).MenuItems(0).Enabled)
                        ' Refused after a right one, it leaves the right one to be sent.
                        ui.answer(Path.GetFullPath("Production/Splash/CustomSplash.bmp"), file, Nothing)
                        ' Two opens take three answers: the good file, then the small file, then
                        ' the small file's error box.
                        form.Menu.MenuItems(0).MenuItems(0).PerformClick()
                        form.Menu.MenuItems(0).MenuItems(0).PerformClick()
                        form.Menu.MenuItems(1).MenuItems(0).PerformClick()
                    End Using
                End Sub)
        ' A full 38424-byte upload shows it was the earlier good bitmap that was sent.
        Assert.Equal(38424, GuiFactory.getInstance.getProgressBar.Value)
    End Sub

End Class
