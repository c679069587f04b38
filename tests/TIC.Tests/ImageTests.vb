Imports System.Drawing.Imaging
Imports System.IO
Imports System.Threading
Imports TIC.Tests.UiThread
Imports UsbRegistration

''' <summary>
''' The image jobs: pictures downloaded from the stand-in camera into the main window's thumbnail
''' panel, .tic files saved and loaded back, colour schemes, export, delete and reorder.
''' </summary>
<Collection("UI")>
Public Class ImageTests
    Implements IDisposable

    ''' <summary>
    ''' Fixture shared by the "UI" collection. Thumbnails, the progress bar and dialogs are created
    ''' and driven through it.
    ''' </summary>
    Private ReadOnly ui As UiThread
    ''' <summary>
    ''' Each test instance gets its own folder under the temp path, so saved .tic files never clash
    ''' between tests. Dispose deletes the folder with everything in it.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "tic-images-" & Guid.NewGuid.ToString("N"))

    Public Sub New(ByVal ui As UiThread)
        Me.ui = ui
        Directory.CreateDirectory(folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(folder, True)
    End Sub

    ''' <summary>
    ''' Connects as the program does at start, and gives the main window an empty canvas. Its window and the
    ''' status bar's progress pieces are made on the UI thread, as showing the window does, so that a
    ''' download's worker reaches them through Invoke.
    ''' </summary>
    Private Function emptyCanvas() As ThumbnailPanel
        ' The camera is plugged in before connect, so the connection finds it.
        Camera.Plug()
        Dim gui As gui = GuiFactory.getInstance
        ui.onUi(Sub()
                    ui.Notifier.connect(False)
                    For Each made As Control In {gui, gui.getProgressBar, gui.getProgInfoBar, gui.getCancelLink}
                        ' Reading Handle creates each control's window on the thread running this
                        ' lambda; the string is thrown away. After this, calls from a download's
                        ' worker find a UI thread to marshal to.
                        Call made.Handle.ToString()
                    Next
                    ' Each test starts from an empty panel, so control counts and indexes such as
                    ' thumbs(panel)(0) refer only to what that test added.
                    gui.clearCanvas()
                End Sub)
        Return gui.getThumbPanel
    End Function

    Private Sub waitFor(ByVal panel As ThumbnailPanel, ByVal count As Integer)
        Dim waited As Stopwatch = Stopwatch.StartNew()
        ' The count is read through Notifier.Invoke, so it is taken on the UI thread while a
        ' worker may still be adding thumbnails. The loop checks every 20 ms and gives up after 20
        ' seconds.
        While waited.ElapsedMilliseconds < 20000 AndAlso CInt(ui.Notifier.Invoke(New Func(Of Integer)(Function() panel.Controls.Count))) < count
            Thread.Sleep(20)
        End While
        ' After a timeout this fails showing the actual count, instead of the test hanging.
        Assert.Equal(count, panel.Controls.Count)
    End Sub

    Private Shared Function thumbs(ByVal panel As ThumbnailPanel) As ImageThumbnail()
        ' Cast(Of ImageThumbnail) throws if the panel holds any other kind of control, so these
        ' tests assume it holds only thumbnails.
        Return panel.Controls.Cast(Of ImageThumbnail).ToArray
    End Function

    Private Shared Function taken(ByVal thumb As ImageThumbnail) As String
        Dim h As TicImageHeader = thumb.getImage.Header
        ' Joins the header's ID, capture date and time, gain and temperatures into one string, so
        ' two pictures can be compared with a single assert.
        Return String.Join(" ", h.UniqueID, h.DateYears, h.DateMonths, h.DateDays, h.TimeHours, h.TimeMin, h.TimeSecs, h.Gain, h.SpotTemp, h.AmbientTemp)
    End Function

    ''' <summary>The picture's bytes: palette indexes, or blue, green, red for a heat-marker image.</summary>
    Private Shared Function pixels(ByVal picture As Bitmap) As Byte()
        ' Locking in the picture's own pixel format returns its bytes without conversion, so
        ' palette indexes stay indexes.
        Dim data As BitmapData = picture.LockBits(New Rectangle(Point.Empty, picture.Size), ImageLockMode.ReadOnly, picture.PixelFormat)
        ' The buffer is Stride times Height, which includes any row padding. Two pictures of the
        ' same size and format therefore compare byte for byte.
        Dim bytes(data.Stride * picture.Height - 1) As Byte
        Runtime.InteropServices.Marshal.Copy(data.Scan0, bytes, 0, bytes.Length)
        picture.UnlockBits(data)
        Return bytes
    End Function

    ''' <summary>Saves the camera's pictures under the given numbers to files named after them.</summary>
    Private Function saved(ByVal ParamArray numbers As Integer()) As String()
        ' Paths come back in the order given. For example, saved(3, 1, 2) returns picture3.tic,
        ' picture1.tic, picture2.tic.
        Return numbers.Select(Function(n)
                                  Dim file As String = Path.Combine(folder, "picture" & n & ".tic")
                                  Notify.TicCmdObj.getPicture(n).save(file)
                                  Return file
                              End Function).ToArray
    End Function

    <Fact>
    Public Sub DownloadOneThenAllMakeThumbnailsAndFillTheProgressBar()
        Dim panel As ThumbnailPanel = emptyCanvas()
        Dim count As Integer = Notify.TicCmdObj.getnumPics()
        Dim bar As ProgressBar = GuiFactory.getInstance.getProgressBar
        ' As under a debugger on Windows: a window changed from the workers' thread throws.
        Control.CheckForIllegalCrossThreadCalls = True
        Try
            ' Downloads only camera location 2. It must appear as the panel's first thumbnail,
            ' ahead of the full download that follows.
            ui.onUi(Sub() panel.getSingleThumbnail(2, False))
            waitFor(panel, 1)
            ui.onUi(Sub()
                        bar.Value = 0
                        ' The final assertion needs the full download to advance the bar by
                        ' exactly 38436 for each of the count pictures, ending with Value equal to
                        ' Maximum.
                        bar.Maximum = 38436 * count
                        panel.getAllThumbnails()
                    End Sub)
            ' The single thumbnail stays on the panel, so the full download brings the total to
            ' one plus the camera's count.
            waitFor(panel, 1 + count)
        Finally
            ' Switched back off, so later tests in the same process are not held to the
            ' cross-thread check.
            Control.CheckForIllegalCrossThreadCalls = False
        End Try
        Dim names = thumbs(panel).Select(Function(t) t.getImage.Name)
        ' Location 2 comes first from the single download; the full download then starts with
        ' location 1.
        Assert.Equal({"Camera Location 2", "Camera Location 1"}, names.Take(2))
        Assert.Contains("3/2/2012 11:10:20", thumbs(panel)(0).Info)
        Assert.Equal(bar.Maximum, bar.Value)
    End Sub

    <Fact>
    Public Sub CancelledDownloadStopsAndSaysSo()
        Dim panel As ThumbnailPanel = emptyCanvas()
        ' boxes gathers the message boxes this helper answers with Yes. The test waits until two
        ' have appeared: the cancel prompt and the "Cancelled" box.
        Dim boxes As List(Of String) = ui.answer(DialogResult.Yes, TimeSpan.FromSeconds(2))
        ui.onUi(Sub() panel.getAllThumbnails())
        ' BeginInvoke raises the link's click on the UI thread without waiting. The test thread
        ' stays free to watch the boxes while the download runs.
        ui.Notifier.BeginInvoke(New MethodInvoker(Sub() raise(GuiFactory.getInstance.getCancelLink, "OnClick", EventArgs.Empty)))
        Assert.True(SpinWait.SpinUntil(Function() boxes.Count = 2, 20000))
        ' Cancelled part-way, so the panel holds fewer thumbnails than the camera has pictures.
        Assert.InRange(panel.Controls.Count, 0, Notify.TicCmdObj.getnumPics() - 1)
        ' The "Cancelling..." popup's second ran out under the "Cancelled" box; it goes once that box is answered.
        Dim popupOpen As Boolean = True
        Assert.True(SpinWait.SpinUntil(Function()
                                           ' Open forms are listed on the UI thread; reading
                                           ' Application.OpenForms from the test thread would race
                                           ' with the window closing.
                                           ui.onUi(Sub() popupOpen = Application.OpenForms.OfType(Of TicControlLibrary.PopupMessage).Any)
                                           Return Not popupOpen
                                       End Function, 3000))
    End Sub

    <Fact>
    Public Sub SavedTicLoadsBackWithTheSamePixelsHeaderAndScheme()
        Dim panel As ThumbnailPanel = emptyCanvas()
        Dim first As New ImageThumbnail(Notify.TicCmdObj.getPicture(1))
        ' The palette is set before saving, so the scheme has to be stored in the .tic file to
        ' come back on load.
        first.getImage.Palette = ColourPalette.COLOUR_THEMES.HEATMARKER_RED
        Dim file As String = Path.Combine(folder, "one.tic")
        first.getImage.save(file)
        ' The panel was emptied by emptyCanvas, so the loaded picture is thumbnail 0.
        ui.onUi(Sub() GuiFactory.getInstance.loadTICImage(file))
        Dim back As TicImage = thumbs(panel)(0).getImage
        Assert.Equal(ColourPalette.COLOUR_THEMES.HEATMARKER_RED, back.Palette)
        Assert.Equal(taken(first), taken(thumbs(panel)(0)))
        ' Cast(Of Object) lets the temperature array be enumerated whatever its rank. The values
        ' are compared one by one as integers.
        Assert.Equal(first.getImage.Temperature.Cast(Of Object).Select(Function(t) CInt(t)), back.Temperature.Cast(Of Object).Select(Function(t) CInt(t)))
        Assert.Equal(pixels(first.getImage.IndexedFormatImage), pixels(back.IndexedFormatImage))
        Assert.Equal(pixels(first.getImage.HeatMarkerImage), pixels(back.HeatMarkerImage))
        ' The name comes from the file name without its ".tic" extension.
        Assert.Equal("one", back.Name)
    End Sub

    <Fact>
    Public Sub FolderLoadsInCaptureOrder()
        Dim panel As ThumbnailPanel = emptyCanvas()
        For n As Integer = 1 To 3
            ' Pictures 1 to 3 are saved as y, x and w (z minus n). Alphabetical order would be w,
            ' x, y, so the expected y, x, w shows the panel sorts by capture order, not by file
            ' name.
            Notify.TicCmdObj.getPicture(n).save(Path.Combine(folder, ChrW(AscW("z"c) - n) & ".tic"))
        Next
        Dim formatOk As Boolean
        ' createFromFolder reports through its ByRef argument whether the files were in a readable
        ' format.
        ui.onUi(Sub() panel.createFromFolder(folder, formatOk))
        Assert.True(formatOk)
        Assert.Equal({"y", "x", "w"}, thumbs(panel).Select(Function(t) t.getImage.Name))
    End Sub

    <Fact>
    Public Sub ExportWritesAReadableJpg()
        emptyCanvas()
        Dim thumb As New ImageThumbnail(Notify.TicCmdObj.getPicture(1))
        ' One full-colour scheme and one heat-marker scheme, so both kinds of image go through the
        ' JPEG export.
        For Each palette In {ColourPalette.COLOUR_THEMES.FULLCOLOUR1_WHITEHOT, ColourPalette.COLOUR_THEMES.HEATMARKER_SOFTRED}
            thumb.getImage.Palette = palette
            Dim file As String = Path.Combine(folder, "one.jpg")
            ' The export image is drawn with the thumbnail's Info text and must come back as a 200
            ' by 220 JPEG.
            thumb.getImage.getImageforExport(thumb.Info).Save(file, ImageFormat.Jpeg)
            Using back As Image = Image.FromFile(file)
                Assert.Equal(ImageFormat.Jpeg.Guid, back.RawFormat.Guid)
                Assert.Equal(New Size(200, 220), back.Size)
            End Using
            ' The display image alone must save as a 160 by 120 JPEG.
            CType(thumb.getImage.ImageforDisplay, Image).Save(file, ImageFormat.Jpeg)
            Using back As Image = Image.FromFile(file)
                Assert.Equal(ImageFormat.Jpeg.Guid, back.RawFormat.Guid)
                Assert.Equal(New Size(160, 120), back.Size)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub EachColourSchemeGivesItsOwnColoursToAllThumbnails()
        Dim panel As ThumbnailPanel = emptyCanvas()
        Dim file As String = saved(1)(0)
        Dim seen As New List(Of String)
        ui.onUi(Sub()
                    GuiFactory.getInstance.loadTICImage(file)
                    ' The file is loaded twice, giving two thumbnails. The box opens on the first,
                    ' and the colours are read from the second, so "apply to all" has to reach a
                    ' thumbnail other than the box's own.
                    GuiFactory.getInstance.loadTICImage(file)
                    Dim box As New frmColourBox(thumbs(panel)(0))
                    box.Show()
                    CType(box.Controls.Find("optApplyToAllThumb", True)(0), RadioButton).Checked = True
                    For Each theme As ColourPalette.COLOUR_THEMES In [Enum].GetValues(GetType(ColourPalette.COLOUR_THEMES))
                        ' Setting SelectedIndex to the enum value assumes the combo lists the
                        ' schemes in enum order.
                        CType(box.Controls.Find("cmbColourThemes", True)(0), ComboBox).SelectedIndex = theme
                        ' Picture bytes 32, 232 and 202; the last two pixels lie in rows hot enough to be marked.
                        Dim shown As Bitmap = thumbs(panel)(1).getImage.ImageforDisplay
                        seen.Add(String.Join(" ", {shown.GetPixel(0, 0), shown.GetPixel(150, 50), shown.GetPixel(100, 100), shown.GetPixel(60, 110)}.Select(Function(c) Hex(c.ToArgb))))
                    Next
                    box.Close()
                End Sub)
        ' Thirteen distinct strings means thirteen schemes each changed at least one of the four
        ' sampled pixels differently.
        Assert.Equal(13, seen.Distinct.Count)
    End Sub

    <Fact>
    Public Sub ThumbnailMenuReordersSelectsAndDeletes()
        Dim panel As ThumbnailPanel = emptyCanvas()
        ' The files are loaded in the order 3, 1, 2, so only a working reorder produces 1, 2, 3.
        For Each file As String In saved(3, 1, 2)
            ui.onUi(Sub() GuiFactory.getInstance.loadTICImage(file))
        Next
        ' Menu items: 2 select (current, all, deselect current, deselect all), 8 delete (current, all, selected,
        ' unselected), 10 reorder.
        ui.onUi(Sub() thumbs(panel)(0).ContextMenu.MenuItems(10).PerformClick())
        Assert.Equal({"picture1", "picture2", "picture3"}, thumbs(panel).Select(Function(t) t.getImage.Name))
        ui.onUi(Sub()
                    ' Selects picture1, the first thumbnail after the reorder.
                    thumbs(panel)(0).ContextMenu.MenuItems(2).MenuItems(0).PerformClick()
                    ' The Yes answer is set up before the click, because the confirmation box is
                    ' modal and would otherwise block the UI thread.
                    ui.answer(DialogResult.Yes)
                    thumbs(panel)(0).ContextMenu.MenuItems(8).MenuItems(2).PerformClick()
                End Sub)
        Assert.Equal({"picture2", "picture3"}, thumbs(panel).Select(Function(t) t.getImage.Name))
        ' Once picture1 is deleted, the panel lays out the rest again, and the first thumbnail
        ' moves to (15, 0).
        Assert.Equal(New Point(15, 0), thumbs(panel)(0).Location)
        ui.onUi(Sub()
                    ' The first delete of picture3 is refused with No, so it must survive. The
                    ' second is confirmed with Yes and removes it.
                    ui.answer(DialogResult.No)
                    thumbs(panel)(1).ContextMenu.MenuItems(8).MenuItems(0).PerformClick()
                    ui.answer(DialogResult.Yes)
                    thumbs(panel)(1).ContextMenu.MenuItems(8).MenuItems(0).PerformClick()
                End Sub)
        Assert.Equal({"picture2"}, thumbs(panel).Select(Function(t) t.getImage.Name))
    End Sub

    <Fact>
    Public Sub OlderAndNewerFormatsLoadAndAreReported()
        Dim panel As ThumbnailPanel = emptyCanvas()
        Dim file As String = saved(1)(0)
        Dim versions As New List(Of Integer)
        ' Each pass writes one value into the first pixel byte, saves the bitmap, and loads it
        ' again.
        For Each issue As Byte In {&H0, &H1, &H2, &H10}
            ' Reading through a MemoryStream copy keeps the file unlocked, so picture.Save can
            ' overwrite it.
            Using picture As New Bitmap(New MemoryStream(IO.File.ReadAllBytes(file)))
                Dim data As BitmapData = picture.LockBits(New Rectangle(Point.Empty, picture.Size), ImageLockMode.WriteOnly, picture.PixelFormat)
                Runtime.InteropServices.Marshal.WriteByte(data.Scan0, issue)
                picture.UnlockBits(data)
                picture.Save(file, ImageFormat.Bmp)
            End Using
            ui.onUi(Sub() versions.Add(panel.createFromFile(file)))
        Next
        ' createFromFile returns 1, 0, 2 and 2 for the four written bytes, in that order.
        Assert.Equal({1, 0, 2, 2}, versions)
        ' The fourth thumbnail, made from &H10, reports MajorIssue 1.
        Assert.Equal(1, thumbs(panel)(3).getImage.MajorIssue)
    End Sub

    <Fact>
    Public Sub FileThatIsNoTicIsRefused()
        Dim panel As ThumbnailPanel = emptyCanvas()
        Dim file As String = Path.Combine(folder, "notes.tic")
        IO.File.WriteAllText(file, "not a picture")
        ' The failure may come back wrapped from the UI thread, so GetBaseException unwraps it
        ' before checking for ArgumentException. The panel must stay empty.
        Assert.IsType(Of ArgumentException)(Assert.ThrowsAny(Of Exception)(Sub() ui.onUi(Sub() GuiFactory.getInstance.loadTICImage(file))).GetBaseException)
        Assert.Empty(panel.Controls)
    End Sub

End Class
