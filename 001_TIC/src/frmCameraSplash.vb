' Provides a form for choosing a 160 by 120 bitmap and writing it to the camera as the custom or
' the default splash screen, then showing either splash or returning the camera to live video.
' Loading puts the picture in the image field. sendSplash re-encodes that picture as a BMP and
' normalises its pixel format. It then splits the pixels into palette indices or channel lists and
' packs each one into two RGB565 bytes in rgbData for the camera command object. Each camera
' action first checks ConnectionState, and display settings are read fresh from the camera before
' they are changed.
Option Explicit On 

Imports System.Runtime.InteropServices
Imports TicThreading
Imports TicControlLibrary

Public Class frmCameraSplash

    ''' <summary>
    ''' Supplies every caption and message on this form from the TIC.LanguageStrings resources.
    ''' </summary>
    Private LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)
    ''' <summary>
    ''' Picture last accepted by mItmOpen; sendSplash reads it, and it is disposed when a later load
    ''' replaces it.
    ''' </summary>
    Private image As Image
	''' <summary>
	''' Display settings most recently read from the camera by readSplashSetting or
	''' saveCustomSplashSetting.
	''' </summary>
	Private settings As New DisplaySettings()
	''' <summary>
	''' Packed output of convert16bppRgb565, with two bytes per pixel, high byte first, in source
	''' pixel order.
	''' </summary>
	Private rgbData As ArrayList
	''' <summary>
	''' Palette index of each pixel of an 8-bit indexed image, one byte per pixel.
	''' </summary>
	Private pixelData As ArrayList
	''' <summary>
	''' Palette colours of an 8-bit indexed image, looked up by the indices in pixelData.
	''' </summary>
	Private colPalette As ArrayList

	''' <summary>
	''' Red, green and blue bytes of a 24-bit image; entry i in each list belongs to the same pixel.
	''' </summary>
	Private rArray, gArray, bArray As ArrayList

	''' <summary>
	''' The splash must be exactly this size; mItmOpen rejects any other.
	''' </summary>
	Private Const IMAGE_WIDTH As Integer = 160
	Private Const IMAGE_HEIGHT As Integer = 120

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.mItmDefaultSplash.Visible = False
        ' Sets the Enable Splash check mark from the camera as soon as the form is built; a camera
        ' error is shown in a message box rather than thrown.
        readSplashSetting()
    End Sub

	''' <summary>
	''' Gets/sets the SpashImage to be used internally 
	''' </summary>
	Public Property SplashImage() As Image
		Get
			Return image
		End Get
		Set(ByVal Value As Image)
			image = Value
		End Set
	End Property

    ''' <summary>
    ''' Lets the user pick a bitmap, keeps it only if it is exactly 160 by 120, and shows it in
    ''' splashBox.
    ''' </summary>
    Private Sub mItmOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmOpen.Click
        'Create a new instance of the open file dialog
        Dim openFileDialog As New System.Windows.Forms.OpenFileDialog()

        'Set its properties
        openFileDialog.DefaultExt = "bmp"
        ' The filter lists BMP files, but Image.FromFile below decodes any format GDI+ supports.
        openFileDialog.Filter = LocRM.GetString("ImageFileFormat") & " (*.BMP)|*.BMP"
        openFileDialog.Title = LocRM.GetString("SelectSplashImage")

        Dim result As DialogResult
        result = openFileDialog.ShowDialog()

        'If the image was selected
        If result = DialogResult.OK Then
            Try
                Dim loaded As Image = Image.FromFile(openFileDialog.FileName.ToString())
                ' A wrong-size image is disposed at once so its file is not left locked, and the
                ' current image stays in place.
                If (loaded.Size.Width <> IMAGE_WIDTH) Or (loaded.Size.Height <> IMAGE_HEIGHT) Then
                    loaded.Dispose()
                    MsgBox(LocRM.GetString("MsgBoxSplashNotCorrectSize"), MsgBoxStyle.OKOnly + MsgBoxStyle.Information, LocRM.GetString("ImageFormatErrorTitle"))
                    Exit Sub
                End If
                ' The old image is disposed only after splashBox points at the new one, so the
                ' picture box never draws a disposed image.
                Dim previous As Image = Me.image
                Me.image = loaded
                splashBox.Image = image
                If Not previous Is Nothing Then
                    previous.Dispose()
                End If

                ' enable the send to camera menu items
                mItmCustomSend.Enabled = True
                mItmDefaultSend.Enabled = True
            Catch exc As Exception
                ' Any failure, such as a file that is not a valid image, leaves the previous image
                ' and the menu state unchanged.
                MsgBox(LocRM.GetString("MsgBoxLoadImageFromFileError"), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes the loaded image to the default splash slot. The Finally hides the progress bar and
    ''' clears the info text that sendSplash set, even when the send fails; only SiLabsException is
    ''' caught here.
    ''' </summary>
    Private Sub mItmDefaultSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmDefaultSend.Click
		If ConnectionState.CurrentState = ConnectionState.State.connected Then
			Try
				sendSplash(False)
				System.Windows.Forms.Cursor.Current = Cursors.Default
				TicMessage.PopupMsgBox(LocRM.GetString("SavedToCamera"), 1000)

			Catch siE As SiLabsException
				System.Windows.Forms.Cursor.Current = Cursors.Default
				MsgBox(siE.ToString, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
			Finally
				' end progress bar display
				GuiFactory.getInstance().getProgressBar().Visible = False

				' restore the prog info bar
				GuiFactory.getInstance().getProgInfoBar().Text = ""
				GuiFactory.getInstance().Refresh()
			End Try
		Else
			TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
		End If
    End Sub

    ''' <summary>
    ''' Same flow as mItmDefaultSend_Click, but writes to the custom splash slot.
    ''' </summary>
    Private Sub mItmCustomSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmCustomSend.Click
		If ConnectionState.CurrentState = ConnectionState.State.connected Then
			Try
				sendSplash(True)
				System.Windows.Forms.Cursor.Current = Cursors.Default
				TicMessage.PopupMsgBox(LocRM.GetString("SavedToCamera"), 1000)
			Catch siE As SiLabsException
				System.Windows.Forms.Cursor.Current = Cursors.Default
				MsgBox(siE.ToString, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
			Finally
				' end progress bar display
				GuiFactory.getInstance().getProgressBar().Visible = False

				' restore the prog info bar
				GuiFactory.getInstance().getProgInfoBar().Text = ""
				GuiFactory.getInstance().Refresh()
			End Try
		Else
			TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
		End If

    End Sub

	''' <summary>
	''' Switches the camera to the default splash through showSplash.
	''' </summary>
	Private Sub mItmDefaultView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmDefaultView.Click
		If ConnectionState.CurrentState = ConnectionState.State.connected Then
			showSplash(False)
		Else
			TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
		End If
	End Sub

	Private Sub mItmCustomView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmCustomView.Click
		If ConnectionState.CurrentState = ConnectionState.State.connected Then
			showSplash(True)
		Else
			TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
		End If
	End Sub

    ''' <summary>
    ''' Builds the splash data from image and sends it to the slot chosen by custom (True for
    ''' custom, False for default). Callers must hide the progress bar and clear the info text
    ''' afterwards, as both send handlers do in their Finally blocks.
    ''' </summary>
    Public Sub sendSplash(ByVal custom As Boolean)
        ' Get the image data for the splash screen
        rgbData = New ArrayList
        pixelData = New ArrayList
        colPalette = New ArrayList
        rArray = New ArrayList
        gArray = New ArrayList
        bArray = New ArrayList

        Dim b As Bitmap

        Dim stream As System.IO.MemoryStream

        ' get the image data from the picture box (as stream)
		stream = convertImageToStream(image)
		b = New Bitmap(stream)

		Try
		' Any format that getImageData cannot read is redrawn onto a 24-bit RGB bitmap of the same
		' size; for example, 32-bit ARGB becomes 24-bit. The original is disposed once it has been
		' copied.
		If b.PixelFormat <> Drawing.Imaging.PixelFormat.Format8bppIndexed AndAlso b.PixelFormat <> Drawing.Imaging.PixelFormat.Format24bppRgb Then
			Dim source As Bitmap = b
			b = New Bitmap(source.Width, source.Height, Drawing.Imaging.PixelFormat.Format24bppRgb)
			Using g As Graphics = Graphics.FromImage(b)
				g.DrawImage(source, 0, 0, source.Width, source.Height)
			End Using
			source.Dispose()
		End If

		' clear any existing saved splash
		If Notify.TicCmdObj.splashSaved(custom) Then
			Notify.TicCmdObj.eraseDSPSplash(custom)
		End If

        ' set the prog info bar to display a message
        GuiFactory.getInstance().getProgInfoBar().Text = LocRM.GetString("SendingSplash")
        GuiFactory.getInstance().Refresh()

		' start progress bar display
		GuiFactory.getInstance().getProgressBar().Visible = True

		System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

		' Only 8-bit indexed and 24-bit RGB images are read; any other format was converted to
		' 24-bit RGB above.
		If b.PixelFormat = Drawing.Imaging.PixelFormat.Format8bppIndexed Then
			getImageData(b, pixelData, colPalette)
		ElseIf b.PixelFormat = Drawing.Imaging.PixelFormat.Format24bppRgb Then
			getImageData(b, rArray, gArray, bArray)
		End If

        ' The final pixel format decides which lists are packed into rgbData.
        convert16bppRgb565(b.PixelFormat)

        Notify.TicCmdObj.setSplashScreen(custom, rgbData)
		Finally
			' The bitmap is disposed before the stream because a Bitmap created from a stream
			' needs that stream open for its whole lifetime.
			b.Dispose()
			stream.Dispose()
		End Try

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

	''' <summary>
	''' Sets CustomSplash to choose which splash is shown, writes the compiled settings back, then
	''' asks the camera to display it; unlike saveCustomSplashSetting, it does not call
	''' saveDisplaySettings.
	''' </summary>
	Private Sub showSplash(ByVal custom As Boolean)
		Try
			System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

			' Settings come from the camera rather than the settings field, so the other values
			' written back are current.
			Dim tempSettings As DisplaySettings = CType(Notify.TicCmdObj.getDisplaySettings(True), DisplaySettings)
			tempSettings.CustomSplash = custom
			Notify.TicCmdObj.setDisplaySettings(True, tempSettings.compile())
			Notify.TicCmdObj.showSplashOnCam(custom)
			System.Windows.Forms.Cursor.Current = Cursors.Default
			TicMessage.PopupMsgBox(LocRM.GetString("Applied"), 1000)
		Catch siE As SiLabsException
			System.Windows.Forms.Cursor.Current = Cursors.Default
			MsgBox(siE.ToString, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
		End Try
	End Sub

	''' <summary>
	''' Packs each pixel as RGB565 in two bytes: red in the top five bits, green in the middle six,
	''' blue in the low five, high byte added first. For 8-bit images the colour comes from the
	''' palette through each index; otherwise it comes from the three channel lists.
	''' </summary>
	Private Function convert16bppRgb565(ByVal format As Imaging.PixelFormat)
		Dim colour As Color

		Dim r, g, b, v1, v2, r1, g1, pixelIndex As Byte

		If format = Drawing.Imaging.PixelFormat.Format8bppIndexed Then
			Dim pixelColourHigh, pixelColourLow As Byte
			For Each pixelIndex In pixelData
				colour = CType(colPalette(CInt(pixelIndex)), System.Drawing.Color)

				' Keeping only the top bits gives red 0 to 31, green 0 to 63 and blue 0 to 31.
				r = Convert.ToByte(CInt(colour.R) >> 3)
				g = Convert.ToByte(CInt(colour.G) >> 2)
				b = Convert.ToByte(CInt(colour.B) >> 3)

				' The high byte is rrrrrggg, with red shifted up three and the top three green
				' bits below it.
				r1 = r << 3
				g1 = g >> 3

				' Byte shifts drop bits moved past bit 7, so v1 keeps only the low three green
				' bits, giving a low byte of gggbbbbb. For example, (255, 128, 64) gives r 31, g
				' 32 and b 8, so the high byte is 248 Or 4 = 252 and the low byte is 0 Or 8 = 8,
				' which is 0xFC08.
				v1 = g << 5
				v2 = b

				pixelColourHigh = r1 Or g1
				pixelColourLow = v1 Or v2

				rgbData.Add(pixelColourHigh)
				rgbData.Add(pixelColourLow)
			Next
		Else
			Dim pixelColourHigh, pixelColourLow As Byte
			Dim i As Integer

			' Same packing for 24-bit input; index i in the three lists is one pixel.
			For i = 0 To rArray.Count - 1
				r = CByte(rArray.Item(i) >> 3)
				g = CByte(gArray.Item(i) >> 2)
				b = CByte(bArray.Item(i) >> 3)

				r1 = r << 3
				g1 = g >> 3

				v1 = g << 5
				v2 = b

				pixelColourHigh = r1 Or g1
				pixelColourLow = v1 Or v2

				rgbData.Add(pixelColourHigh)
				rgbData.Add(pixelColourLow)
			Next
		End If
	End Function

	''' <summary>
	''' Copies the palette and the raw index bytes of an 8-bit bitmap. The copy takes width times
	''' height contiguous bytes from Scan0, which matches the rows when the stride equals the width,
	''' as it does for the enforced 160-pixel width.
	''' </summary>
	Private Sub getImageData(ByVal bmp As Bitmap, ByRef pixelData As ArrayList, ByRef colourPal As ArrayList)
        ' Lock the image bitmap data 
        Dim bmpData As Drawing.Imaging.BitmapData
        Dim row As Integer

        Dim col As Color
        ' Palette entries go into colPalette in index order, so pixel value n selects entry n.
        For Each col In bmp.Palette.Entries
            colPalette.Add(col)
        Next

        Dim w As Integer = bmp.Width
        Dim h As Integer = bmp.Height

        Dim rect As New Drawing.Rectangle(0, 0, w, h)
        ' Locked read-only in the bitmap's own format, so the bytes are raw palette indices.
        bmpData = bmp.LockBits(rect, Imaging.ImageLockMode.ReadOnly, bmp.PixelFormat)

        ' Get the address of the first line and make array
        Dim ptr As IntPtr = bmpData.Scan0

        Dim bytes As Integer = w * h
        Dim rgbValues(bytes - 1) As Byte

        ' copy the data to the array
        Marshal.Copy(ptr, rgbValues, 0, bytes)

        ' Unlock the bits.
        bmp.UnlockBits(bmpData)

        ' Read the image data into the data buffer array
        For row = 0 To rgbValues.Length - 1
            ' Each byte becomes one pixelData entry, in row order.
            pixelData.Add(rgbValues(row))
        Next
	End Sub

	''' <summary>
	''' Splits a 24-bit bitmap into channel lists by copying width times height times 3 bytes from
	''' Scan0. A 160-pixel row is 480 bytes, a multiple of four, so the rows follow each other
	''' without padding.
	''' </summary>
	Private Sub getImageData(ByVal bmp As Bitmap, ByVal r As ArrayList, ByVal g As ArrayList, ByVal b As ArrayList)
		Dim x, size As Integer

		Dim w As Integer = bmp.Width
		Dim h As Integer = bmp.Height

		Dim rect As New Drawing.Rectangle(0, 0, w, h)
		Dim bmpData As Drawing.Imaging.BitmapData = bmp.LockBits(rect, Imaging.ImageLockMode.ReadOnly, bmp.PixelFormat)

		' Get the address of the first line and make array
		Dim ptr As IntPtr = bmpData.Scan0

		' Copy the RGB data
		size = bmp.Width * bmp.Height * 3
		Dim pixels(size - 1) As Byte

		' copy the data to the array
		Marshal.Copy(ptr, pixels, 0, size)

		' Unlock the bits.
		bmp.UnlockBits(bmpData)

		' GDI+ stores 24-bit pixels as blue, green, red, so each three-byte group is split in that
		' order.
		For x = 0 To pixels.Length - 1 Step 3
			bArray.Add(pixels(x))
			gArray.Add(pixels(x + 1))
			rArray.Add(pixels(x + 2))
		Next

	End Sub

    ''' <summary>
    ''' Encodes the image as a BMP into a new memory stream, which the caller owns and disposes.
    ''' </summary>
    Private Function convertImageToStream(ByVal image As Image) As System.IO.MemoryStream
        Dim stream As System.IO.MemoryStream

        stream = New System.IO.MemoryStream()
        image.Save(stream, System.Drawing.Imaging.ImageFormat.Bmp)
        Return stream
    End Function

    ''' <summary>
    ''' Returns the camera to live video.
    ''' </summary>
    Private Sub mItmVideoDisplayCustom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmVideoDisplayCustom.Click
        If ConnectionState.CurrentState = ConnectionState.State.connected Then
            normalDisplay()
        Else
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
        End If
    End Sub

    ''' <summary>
    ''' Writes the opposite of the current check state to the camera, then re-reads it, so the check
    ''' mark shows what the camera holds even if the save failed.
    ''' </summary>
    Private Sub mItmEnableSplash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmEnableSplash.Click
        If ConnectionState.CurrentState = ConnectionState.State.connected Then
            saveCustomSplashSetting(Not mItmEnableSplash.Checked)
            readSplashSetting()
        Else
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
        End If
    End Sub

    Private Sub readSplashSetting()
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            settings = CType(Notify.TicCmdObj.getDisplaySettings(True), DisplaySettings)
            mItmEnableSplash.Checked = settings.CustomSplash
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch siE As SiLabsException
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MsgBox(siE.ToString, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    ''' <summary>
    ''' Reads the camera settings, changes only CustomSplash, writes them back and calls
    ''' saveDisplaySettings; a SiLabsException at any step is reported and the remaining steps are
    ''' skipped.
    ''' </summary>
    Private Sub saveCustomSplashSetting(ByVal enable As Boolean)
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            settings = CType(Notify.TicCmdObj.getDisplaySettings(True), DisplaySettings)
            settings.CustomSplash = enable
            Notify.TicCmdObj.setDisplaySettings(True, settings.compile())
            Notify.TicCmdObj.saveDisplaySettings(True)
            System.Windows.Forms.Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox(LocRM.GetString("SavedToCamera"), 1000)

        Catch siE As SiLabsException
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MsgBox(siE.ToString, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
	End Sub

    ''' <summary>
    ''' Repaints the form before the camera call runs under the wait cursor.
    ''' </summary>
    Private Sub normalDisplay()
        Try
            Me.Refresh()
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Notify.TicCmdObj.showVideoOnCam()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Catch siE As SiLabsException
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MsgBox(siE.ToString, MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    ''' <summary>
    ''' Closing the form puts a connected camera back on live video, so a splash shown from here
    ''' does not stay on screen.
    ''' </summary>
    Private Sub frmCameraSplash_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If ConnectionState.CurrentState = ConnectionState.State.connected Then
            normalDisplay()
        End If
    End Sub


    ''' <summary>
    ''' The custom send and view items reuse the default items' resource keys, so both menus show
    ''' the same captions.
    ''' </summary>
    Private Sub frmCameraSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load the String Resources
        mnuFile.Text = LocRM.GetString("mnuFile")
        mItmOpen.Text = LocRM.GetString("mItmOpen")
        mCustomSplash.Text = LocRM.GetString("StatusReportCustomSplash")
        mItmCustomSend.Text = LocRM.GetString("mItmDefaultSend")
        mItmCustomView.Text = LocRM.GetString("mItmDefaultView")
        mItmVideoDisplayCustom.Text = LocRM.GetString("mItmVideoDisplay")
        mItmVideoDisplayDefault.Text = LocRM.GetString("mItmVideoDisplay")
        mItmEnableSplash.Text = LocRM.GetString("mItmEnableSplash")
        mItmDefaultSplash.Text = LocRM.GetString("mItmDefaultSplash")
        mItmDefaultSend.Text = LocRM.GetString("mItmDefaultSend")
        mItmDefaultView.Text = LocRM.GetString("mItmDefaultView")

    End Sub

    ''' <summary>
    ''' Returns the camera to live video.
    ''' </summary>
    Private Sub mItmVideoDisplayDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmVideoDisplayDefault.Click
        If ConnectionState.CurrentState = ConnectionState.State.connected Then
            normalDisplay()
        Else
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
        End If
    End Sub
End Class
