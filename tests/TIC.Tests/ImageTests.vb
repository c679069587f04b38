Imports System.IO
Imports System.Threading
Imports System.Drawing.Imaging
Imports UsbRegistration

''' <summary>
''' The image jobs: pictures downloaded from the stand-in camera into the main window's thumbnail
''' panel, .tic files saved and loaded back, colour schemes, export, delete and reorder.
''' </summary>
<Collection("UI")>
Public Class ImageTests
    Implements IDisposable

    Private ReadOnly notifier As Notify
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "tic-images-" & Guid.NewGuid.ToString("N"))

    Public Sub New(ByVal ui As UiThread)
        notifier = ui.Notifier
        Directory.CreateDirectory(folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(folder, True)
    End Sub

    Private Sub onUi(ByVal work As MethodInvoker)
        notifier.Invoke(work)
    End Sub

    ''' <summary>
    ''' Connects as the program does at start, and gives the main window an empty canvas. Its window and the
    ''' status bar's progress pieces are made on the UI thread, as showing the window does, so that a
    ''' download's worker reaches them through Invoke.
    ''' </summary>
    Private Function emptyCanvas() As ThumbnailPanel
        Camera.Plug()
        Dim gui As gui = GuiFactory.getInstance
        onUi(Sub()
                 notifier.connect(False)
                 For Each made As Control In {gui, gui.getProgressBar, gui.getProgInfoBar, gui.getCancelLink}
                     Call made.Handle.ToString()
                 Next
                 gui.clearCanvas()
             End Sub)
        Return gui.getThumbPanel
    End Function

    Private Sub waitFor(ByVal panel As ThumbnailPanel, ByVal count As Integer)
        Dim waited As Stopwatch = Stopwatch.StartNew()
        While waited.ElapsedMilliseconds < 20000 AndAlso CInt(notifier.Invoke(New Func(Of Integer)(Function() panel.Controls.Count))) < count
            Thread.Sleep(20)
        End While
        Assert.Equal(count, panel.Controls.Count)
    End Sub

    Private Shared Function thumbs(ByVal panel As ThumbnailPanel) As ImageThumbnail()
        Return panel.Controls.Cast(Of ImageThumbnail).ToArray
    End Function

    Private Shared Function taken(ByVal thumb As ImageThumbnail) As String
        Dim h As TicImageHeader = thumb.getImage.Header
        Return String.Join(" ", h.UniqueID, h.DateYears, h.DateMonths, h.DateDays, h.TimeHours, h.TimeMin, h.TimeSecs, h.Gain, h.SpotTemp, h.AmbientTemp)
    End Function

    ''' <summary>The picture's bytes: palette indexes, or blue, green, red for a heat-marker image.</summary>
    Private Shared Function pixels(ByVal picture As Bitmap) As Byte()
        Dim data As BitmapData = picture.LockBits(New Rectangle(Point.Empty, picture.Size), ImageLockMode.ReadOnly, picture.PixelFormat)
        Dim bytes(data.Stride * picture.Height - 1) As Byte
        Runtime.InteropServices.Marshal.Copy(data.Scan0, bytes, 0, bytes.Length)
        picture.UnlockBits(data)
        Return bytes
    End Function

    ''' <summary>Answers the next modal box (the question a menu item asks) with result, from a UI timer.</summary>
    Private Shared Sub answer(ByVal result As DialogResult)
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToArray
                                       timer.Stop()
                                       box.DialogResult = result
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Saves the camera's pictures under the given numbers to files named after them.</summary>
    Private Function saved(ByVal ParamArray numbers As Integer()) As String()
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
        onUi(Sub() panel.getSingleThumbnail(2, False))
        waitFor(panel, 1)
        onUi(Sub()
                 bar.Value = 0
                 bar.Maximum = 38436 * count
                 panel.getAllThumbnails()
             End Sub)
        waitFor(panel, 1 + count)
        Dim names = thumbs(panel).Select(Function(t) t.getImage.Name)
        Assert.Equal({"Camera Location 2", "Camera Location 1"}, names.Take(2))
        Assert.Contains("3/2/2012 11:10:20", thumbs(panel)(0).Info)
        Assert.Equal(bar.Maximum, bar.Value)
    End Sub

    <Fact>
    Public Sub SavedTicLoadsBackWithTheSamePixelsHeaderAndScheme()
        Dim panel As ThumbnailPanel = emptyCanvas()
        Dim first As New ImageThumbnail(Notify.TicCmdObj.getPicture(1))
        first.getImage.Palette = ColourPalette.COLOUR_THEMES.HEATMARKER_RED
        Dim file As String = Path.Combine(folder, "one.tic")
        first.getImage.save(file)
        onUi(Sub() GuiFactory.getInstance.loadTICImage(file))
        Dim back As TicImage = thumbs(panel)(0).getImage
        Assert.Equal(ColourPalette.COLOUR_THEMES.HEATMARKER_RED, back.Palette)
        Assert.Equal(taken(first), taken(thumbs(panel)(0)))
        Assert.Equal(first.getImage.Temperature.Cast(Of Object).Select(Function(t) CInt(t)), back.Temperature.Cast(Of Object).Select(Function(t) CInt(t)))
        Assert.Equal(pixels(first.getImage.IndexedFormatImage), pixels(back.IndexedFormatImage))
        Assert.Equal(pixels(first.getImage.HeatMarkerImage), pixels(back.HeatMarkerImage))
        Assert.Equal("one", back.Name)
    End Sub

    <Fact>
    Public Sub FolderLoadsInCaptureOrder()
        Dim panel As ThumbnailPanel = emptyCanvas()
        For n As Integer = 1 To 3
            Notify.TicCmdObj.getPicture(n).save(Path.Combine(folder, ChrW(AscW("z"c) - n) & ".tic"))
        Next
        Dim formatOk As Boolean
        onUi(Sub() panel.createFromFolder(folder, formatOk))
        Assert.True(formatOk)
        Assert.Equal({"y", "x", "w"}, thumbs(panel).Select(Function(t) t.getImage.Name))
    End Sub

    <Fact>
    Public Sub ExportWritesReadableBmpJpgAndGif()
        emptyCanvas()
        Dim thumb As New ImageThumbnail(Notify.TicCmdObj.getPicture(1))
        For Each format As ImageFormat In {ImageFormat.Bmp, ImageFormat.Jpeg, ImageFormat.Gif}
            For Each palette In {ColourPalette.COLOUR_THEMES.FULLCOLOUR1_WHITEHOT, ColourPalette.COLOUR_THEMES.HEATMARKER_SOFTRED}
                thumb.getImage.Palette = palette
                Dim file As String = Path.Combine(folder, "one." & format.ToString)
                thumb.getImage.getImageforExport(thumb.Info).Save(file, format)
                Using back As Image = Image.FromFile(file)
                    Assert.Equal(format.Guid, back.RawFormat.Guid)
                    Assert.Equal(New Size(200, 220), back.Size)
                End Using
                CType(thumb.getImage.ImageforDisplay, Image).Save(file, format)
                Using back As Image = Image.FromFile(file)
                    Assert.Equal(format.Guid, back.RawFormat.Guid)
                    Assert.Equal(New Size(160, 120), back.Size)
                End Using
            Next
        Next
    End Sub

    <Fact>
    Public Sub EachColourSchemeGivesItsOwnColoursToAllThumbnails()
        Dim panel As ThumbnailPanel = emptyCanvas()
        Dim file As String = saved(1)(0)
        Dim seen As New List(Of String)
        onUi(Sub()
                 GuiFactory.getInstance.loadTICImage(file)
                 GuiFactory.getInstance.loadTICImage(file)
                 Dim box As New frmColourBox(thumbs(panel)(0))
                 box.Show()
                 CType(box.Controls.Find("optApplyToAllThumb", True)(0), RadioButton).Checked = True
                 For Each theme As ColourPalette.COLOUR_THEMES In [Enum].GetValues(GetType(ColourPalette.COLOUR_THEMES))
                     CType(box.Controls.Find("cmbColourThemes", True)(0), ComboBox).SelectedIndex = theme
                     ' Picture bytes 32, 232 and 202; the last two pixels lie in rows hot enough to be marked.
                     Dim shown As Bitmap = thumbs(panel)(1).getImage.ImageforDisplay
                     seen.Add(String.Join(" ", {shown.GetPixel(0, 0), shown.GetPixel(150, 50), shown.GetPixel(100, 100), shown.GetPixel(60, 110)}.Select(Function(c) Hex(c.ToArgb))))
                 Next
                 box.Close()
             End Sub)
        Assert.Equal(13, seen.Distinct.Count)
        Assert.StartsWith("FF202020 FFE8E8E8 FFE8E8E8", seen(ColourPalette.COLOUR_THEMES.GREYSCALE_WHITEHOT))
        Assert.StartsWith("FFDFDFDF FF171717", seen(ColourPalette.COLOUR_THEMES.GREYSCALE_BLACKHOT))
        Assert.EndsWith("FFE8E8E8 FFFC2828 FFFC1414", seen(ColourPalette.COLOUR_THEMES.HEATMARKER_RED))
    End Sub

    <Fact>
    Public Sub ThumbnailMenuReordersSelectsAndDeletes()
        Dim panel As ThumbnailPanel = emptyCanvas()
        For Each file As String In saved(3, 1, 2)
            onUi(Sub() GuiFactory.getInstance.loadTICImage(file))
        Next
        ' Menu items: 2 select (current, all, deselect current, deselect all), 8 delete (current, all, selected,
        ' unselected), 10 reorder.
        onUi(Sub() thumbs(panel)(0).ContextMenu.MenuItems(10).PerformClick())
        Assert.Equal({"picture1", "picture2", "picture3"}, thumbs(panel).Select(Function(t) t.getImage.Name))
        onUi(Sub()
                 thumbs(panel)(0).ContextMenu.MenuItems(2).MenuItems(0).PerformClick()
                 answer(DialogResult.Yes)
                 thumbs(panel)(0).ContextMenu.MenuItems(8).MenuItems(2).PerformClick()
             End Sub)
        Assert.Equal({"picture2", "picture3"}, thumbs(panel).Select(Function(t) t.getImage.Name))
        Assert.Equal(New Point(15, 0), thumbs(panel)(0).Location)
        onUi(Sub()
                 answer(DialogResult.No)
                 thumbs(panel)(1).ContextMenu.MenuItems(8).MenuItems(0).PerformClick()
                 answer(DialogResult.Yes)
                 thumbs(panel)(1).ContextMenu.MenuItems(8).MenuItems(0).PerformClick()
             End Sub)
        Assert.Equal({"picture2"}, thumbs(panel).Select(Function(t) t.getImage.Name))
    End Sub

    <Fact>
    Public Sub OlderAndNewerFormatsLoadAndAreReported()
        Dim panel As ThumbnailPanel = emptyCanvas()
        Dim file As String = saved(1)(0)
        Dim versions As New List(Of Integer)
        For Each issue As Byte In {&H0, &H1, &H2, &H10}
            Using picture As New Bitmap(New MemoryStream(IO.File.ReadAllBytes(file)))
                Dim data As BitmapData = picture.LockBits(New Rectangle(Point.Empty, picture.Size), ImageLockMode.WriteOnly, picture.PixelFormat)
                Runtime.InteropServices.Marshal.WriteByte(data.Scan0, issue)
                picture.UnlockBits(data)
                picture.Save(file, ImageFormat.Bmp)
            End Using
            onUi(Sub() versions.Add(panel.createFromFile(file)))
        Next
        Assert.Equal({1, 0, 2, 2}, versions)
        Assert.Equal(1, thumbs(panel)(3).getImage.MajorIssue)
    End Sub

    <Fact>
    Public Sub FileThatIsNoTicIsRefused()
        Dim panel As ThumbnailPanel = emptyCanvas()
        Dim file As String = Path.Combine(folder, "notes.tic")
        IO.File.WriteAllText(file, "not a picture")
        Assert.IsType(Of ArgumentException)(Assert.ThrowsAny(Of Exception)(Sub() onUi(Sub() GuiFactory.getInstance.loadTICImage(file))).GetBaseException)
        Assert.Empty(panel.Controls)
    End Sub

End Class
