Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Drawing.Imaging
Imports Utilities.Conversion

''' <summary>
''' One camera frame: a 36-byte header plus one temperature byte and one picture byte for each of
''' the 160 x 120 pixels. The frame comes either from a camera payload or from a bitmap written by
''' save.
''' </summary>
Public Class TicImage
#Region "Constants - used for bitmap issue numbers"

    ''' <summary>
    ''' Major and minor are packed into one byte as high and low nibbles by save and unpacked by
    ''' initialiseFileData, so each must stay within 0-15.
    ''' </summary>
    Public Const CURRENT_ISSUE_MAJOR As Integer = 0
    Public Const CURRENT_ISSUE_MINOR As Integer = 1

#End Region

#Region "Constants"

    Private Const PALETTE_TYPE_LENGTH As Integer = 2

    ''' <summary>
    ''' 19200 = 160 x 120, one byte per pixel for each of temperature and picture data.
    ''' </summary>
    Private Const HEADER_LENGTH As Integer = 36
    Private Const TEMPERATURE_DATA_LENGTH As Integer = 19200
    Private Const PICTURE_DATA_LENGTH As Integer = 19200


#End Region

#Region "Attributes"
    Private m_issuenumMajor As Integer 'major issue number of the bitmap file loaded
    Private m_issuenumMinor As Integer 'minor issue number of the bitmap file loaded


    Private m_name As String 'Name of the file

    Private m_filePath As String = String.Empty

    Private m_temperatureData As New ArrayList
    Private m_pictureData As New ArrayList

    Private m_rawHeader As New ArrayList
    Private m_image As Image

    'image with the heatmarkers drawn on
    Private m_heatmarkerImage As Image

    Private m_header As TicImageHeader

    'Information contained in TIC file header
    Private m_palette As ColourPalette.COLOUR_THEMES

#End Region

#Region "Constants - used to describe the dimensions of the image"

    Private Const IMAGE_WIDTH As Integer = 160
    Private Const IMAGE_HEIGHT As Integer = 120

#End Region

#Region "Public Constructor - when created via the serial port"

    ''' <summary>
    '''  Constructor
    ''' </summary>
    ''' <param name="payload"></param>
    ''' <remarks></remarks>
    Public Sub New(ByRef payload As ArrayList)

        ' Frames from the camera take the current issue; frames loaded from disk take the issue
        ' stored in byte 0 of the file.
        m_issuenumMajor = CURRENT_ISSUE_MAJOR
        m_issuenumMinor = CURRENT_ISSUE_MINOR

        'Extract the camera data from the payload into two ArrayLists (PICTURE_DATA and TEMPERATURE_DATA)
        initialiseCameraData(payload)

        'Create an image based on the picture data
        m_image = createImage(m_pictureData, New Size(IMAGE_WIDTH, IMAGE_HEIGHT))

        ' Built after the payload split, because getData reads header positions up to 35 and needs
        ' all 36 header bytes.
        m_header = New TicImageHeader(m_rawHeader)

        'colour palette can only be selected when the file is saved via the gui. This is then saved
        'in the file header.
        m_palette = ColourPalette.COLOUR_THEMES.GREYSCALE_WHITEHOT

    End Sub
#End Region

#Region "Public Constructor - when created from local file system"

    ''' <summary>
    ''' Constructor (for creating instance based on a bitmap file)
    ''' </summary>
    ''' <param name="filePath"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal filePath As String)


        m_filePath = filePath

        'Extract the required TIC data from the Bitmap into two arrayLists
        initialiseFileData(filePath)

        'extract batch file name
        m_name = ExtractFileName(filePath)

        'Create an image based on the picture data
        m_image = createImage(m_pictureData, New Size(IMAGE_WIDTH, IMAGE_HEIGHT))

        ' Built from file bytes 2-37, which save wrote from the same 36 header bytes.
        m_header = New TicImageHeader(m_rawHeader)

    End Sub

#End Region

#Region "clear() - releases the image object"

    ''' <summary>
    ''' Releases the image object
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub clear()

        m_image.Dispose()
        m_pictureData.Clear()
        m_rawHeader.Clear()
        m_temperatureData.Clear()

    End Sub

#End Region

#Region "Public properties"

#Region "Name property - contains exported file name"

    Public Property Name() As String
        Get
            Return m_name
        End Get
        Set(ByVal value As String)
            m_name = value
        End Set
    End Property
#End Region

#Region "Issue number property"

    ''' <summary>
    ''' returns the major issue number of the loaded bitmap file
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property MajorIssue() As Integer
        Get
            Return m_issuenumMajor
        End Get
    End Property

    ''' <summary>
    ''' returns the minor issue number of the loaded bitmap file
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property MinorIssue() As Integer
        Get
            Return m_issuenumMinor
        End Get
    End Property

#End Region

#Region "FilePath property"

    Public ReadOnly Property FilePath() As String
        Get
            Return m_filePath
        End Get
    End Property

#End Region

#Region "IndexedFormatImage property (read/write) - contains the formatted image"
    Public Property IndexedFormatImage() As Image
        Get
            Return m_image
        End Get
        Set(ByVal value As Image)
            m_image = value
        End Set
    End Property
#End Region

#Region "Heat Marker Image property - contains drawn on heatmarkers"

    Public ReadOnly Property HeatMarkerImage()
        Get
            Return m_heatmarkerImage
        End Get
    End Property

    ''' <summary>
    ''' Heat-marker themes show the 24-bit image that applyPalette builds; every other theme shows
    ''' the indexed image with its palette replaced. m_heatmarkerImage is set only when a
    ''' heat-marker theme goes through applyPalette.
    ''' </summary>
    Public ReadOnly Property ImageforDisplay()
        Get
            If Me.Palette = ColourPalette.COLOUR_THEMES.HEATMARKER_RED Or Me.Palette = ColourPalette.COLOUR_THEMES.HEATMARKER_SOFTRED Then
                Return Me.HeatMarkerImage
            Else
                Return Me.IndexedFormatImage
            End If
        End Get
    End Property

#End Region


#Region "Header (read-only) property - contains header info"

#Region "Header Property"
    Public ReadOnly Property Header() As TicImageHeader
        Get
            Return m_header
        End Get
    End Property
#End Region

#Region "Temperature property - contains the raw temperature information"
    Public ReadOnly Property Temperature() As ArrayList
        Get
            Return m_temperatureData
        End Get
    End Property
#End Region


#End Region

#Region "Palette (read-write) property - contains currently applied colour theme"

    Public Property Palette() As ColourPalette.COLOUR_THEMES
        Get
            Return m_palette
        End Get
        Set(ByVal value As ColourPalette.COLOUR_THEMES)
            ' For heat-marker themes this rebuilds m_heatmarkerImage from the picture and
            ' temperature lists; for other themes it replaces the palette of m_image.
            m_palette = value

            'apply a lookup table based on the selected palette
            m_image = applyPalette(m_image, value)


        End Set
    End Property


#End Region


#End Region 'End of public property area

#Region "ExtractFileName function"
    Private Function ExtractFileName(ByVal FullPath As String) As String
        Dim FileName As String
        Dim LastSlash As Integer
        FileName = FullPath
        ' Strips the folder and the last four characters, so a three-letter extension is assumed:
        ' "C:\shots\img01.bmp" gives "img01". A path with no folder separator is returned whole,
        ' extension included.
        LastSlash = InStrRev(FullPath, IO.Path.DirectorySeparatorChar)
        If LastSlash > 0 Then
            FileName = Mid$(FullPath, LastSlash + 1)
            FileName = Mid$(FileName, 1, FileName.Length - 4)
        End If
        Return FileName
    End Function
#End Region

#Region "initialiseCameraData - splits payload data into two arraylists (picture data and temperature data)"

    ''' <summary>
    ''' Called when the image is loaded from memory (ie from the serial port)
    ''' </summary>
    Private Sub initialiseCameraData(ByRef payload As ArrayList)

        'The payload is an array of data containing the picture data and the temperature
        'measurements for each pixel.

        'The payload is structured as follows:
        'Bytes 0-35 are the header (containing the file version plus other information)

        'The remaining bytes alternate between the temperature measurements (even indexes, containing the
        'signal levels at each pixel) and the picture information (odd indexes, containing the white on black
        'data used to produce an image of the current scene)

        Dim index As Integer

        ' Indexes 0-35 are the header. After that, even indexes are temperature and odd indexes
        ' are picture, so index 36 is the first temperature byte. A payload of 36 + 38400 bytes
        ' gives 19200 of each.
        For index = 0 To payload.Count - 1

            'extract the header data
            If index < HEADER_LENGTH Then
                m_rawHeader.Add(payload.Item(index))
                'extract the temperature data
            ElseIf ((index Mod 2) = 0) Then  'ie even indexed values contain temperature info
                m_temperatureData.Add(payload.Item(index))

            Else 'extract the picture data
                m_pictureData.Add(payload.Item(index))
            End If

        Next

    End Sub

#End Region

#Region "initialiseFileData - extracts the header info and the image data into two arraylists (picture data and temperature data)"


    ''' <summary>
    ''' Called when the file is loaded from disk
    ''' </summary>
    ''' <param name="filePath"></param>
    ''' <remarks></remarks>
    Private Sub initialiseFileData(ByVal filePath As String)

        'Extract the required information from the saved TIC file

        'Extract required data from the saved file
        'http://www.codeproject.com/gdi/quantizepalette.asp

        Dim bit As Bitmap
        Dim wd As Integer, hg As Integer
        Dim bmData As BitmapData
        Dim byteCount As Integer
        Dim buffer() As Byte
        Dim scan0 As IntPtr
        Dim byteIndex As Integer

        bit = New Bitmap(filePath)
        wd = bit.Width : hg = bit.Height
        Dim rect As New Rectangle(0, 0, wd, hg)

        bmData = bit.LockBits(New Rectangle(0, 0, wd, hg), ImageLockMode.ReadOnly, bit.PixelFormat)
        scan0 = bmData.Scan0
        ' One byte per pixel is assumed. The saved image is 240 x 161 in 8-bit indexed format, and
        ' 240 is a multiple of 4, so rows carry no padding and width x height covers every pixel
        ' byte.
        byteCount = wd * hg
        buffer = New Byte(byteCount - 1) {}

        Marshal.Copy(scan0, buffer, 0, byteCount)

        bit.UnlockBits(bmData)

        'get the data
        m_issuenumMajor = Utilities.Conversion.DataType.getHiNibble(buffer(0))
        m_issuenumMinor = Utilities.Conversion.DataType.getLoNibble(buffer(0))
        m_palette = CType(buffer(1), ColourPalette.COLOUR_THEMES)

        ' Layout: 2-37 is the header (36 bytes), 38-19237 is temperature (19200), and 19238-38437
        ' is picture (19200). The zero padding up to byte 38639 is ignored.
        For byteIndex = 2 To buffer.Length - 1

            'extract the header info
            If byteIndex < 38 Then
                m_rawHeader.Add(buffer(byteIndex))

            ElseIf ((byteIndex >= 38) And (byteIndex < 19238)) Then
                m_temperatureData.Add(buffer(byteIndex))
            ElseIf ((byteIndex >= 19238) And (byteIndex < 38438)) Then
                m_pictureData.Add(buffer(byteIndex))
            End If
        Next

        ' The pixel bytes have already been copied into the lists, so the file bitmap is no longer
        ' needed.
        bit.Dispose()

    End Sub

#End Region

#Region "createImage - creates the image to be viewed by the user based on live data"

    'Main method for both acquiring data directly or from a bmp
    Private Function createImage(ByRef payload As ArrayList, ByVal imageSize As Size, Optional ByVal heatMarker As Boolean = False) As Image


        Dim picture As Bitmap = New Bitmap(imageSize.Width, imageSize.Height, Imaging.PixelFormat.Format8bppIndexed)

        Dim bpp As Integer
        Dim bmpData As BitmapData

        Dim PixelFormat As Drawing.Imaging.PixelFormat

        'except when creating heatmarker route

        If heatMarker = False Then
            ' One palette index per pixel for the indexed image; three bytes per pixel for the
            ' heat-marker image.
            bpp = 1
            PixelFormat = Imaging.PixelFormat.Format8bppIndexed
        Else
            bpp = 3
            PixelFormat = Imaging.PixelFormat.Format24bppRgb
        End If

        picture.Dispose()
        picture = New Bitmap(imageSize.Width, imageSize.Height, PixelFormat)

        'Only customise pallete when not made heatmarker route
        If Not heatMarker Then
            ' The palette is set before the pixels are written. The heat-marker branch of
            ' applyPalette calls back into createImage with heatMarker True, which skips this call
            ' and so ends the recursion.
            picture = applyPalette(picture, Me.m_palette)
        End If

        bmpData = picture.LockBits(New Rectangle(0, 0, imageSize.Width, imageSize.Height), Drawing.Imaging.ImageLockMode.ReadWrite, PixelFormat)

        Dim scanline As IntPtr = bmpData.Scan0

        bmpData.Stride = bpp * imageSize.Width

        Dim index As Integer = 0
        Dim value As Integer

        For Each value In payload


            ' Bytes are written end to end from Scan0 with no per-row skip. Row widths of 160, 480
            ' (160 x 3) and 240 bytes are all multiples of 4, so this matches the locked layout.
            ' Convert.ToByte throws OverflowException for values outside 0-255, and the payload
            ' must not hold more than width x height x bpp items.
            Marshal.WriteByte(scanline, index, Convert.ToByte(value))

            'increment the index
            index += 1

        Next

        picture.UnlockBits(bmpData)


        Return picture

    End Function

#End Region

#Region "applyPalette - applies a lookup table to the image"

    Private Function applyPalette(ByVal sourceImage As Image, ByVal theme As ColourPalette.COLOUR_THEMES) As Image

        Dim index As Integer
        Dim indexInPaletteArray As Integer
        Dim lut() As Integer


        Dim imagePalette As Imaging.ColorPalette = sourceImage.Palette

        Dim lutHeatMarkers()() As Integer
        Dim r As Byte

        Dim temperature

        Dim g As Byte
        Dim redness As Byte

        Dim pixel

        'Select correct lookup table
        Select Case theme

            Case ColourPalette.COLOUR_THEMES.GREYSCALE_BLACKHOT
                lut = ColourPalette.LUT_GREYSCALE_BLACKHOT

            Case ColourPalette.COLOUR_THEMES.GREYSCALE_WHITEHOT
                lut = ColourPalette.LUT_GREYSCALE_WHITEHOT

            Case ColourPalette.COLOUR_THEMES.HEATFINDER_RED_BLACKHOT
                lut = ColourPalette.LUT_HEATFINDER_RED_BLACKHOT

            Case ColourPalette.COLOUR_THEMES.HEATFINDER_RED_WHITEHOT
                lut = ColourPalette.LUT_HEATFINDER_RED_WHITEHOT

            Case ColourPalette.COLOUR_THEMES.HEATFINDER_SOFTRED_BLACKHOT
                lut = ColourPalette.LUT_HEATFINDER_SOFTRED_BLACKHOT

            Case ColourPalette.COLOUR_THEMES.HEATFINDER_SOFTRED_WHITEHOT
                lut = ColourPalette.LUT_HEATFINDER_SOFTRED_WHITEHOT

                'using the lut in a different way
            Case ColourPalette.COLOUR_THEMES.HEATMARKER_RED
                lutHeatMarkers = ColourPalette.LUT_HEAMARKER_RED
                lut = ColourPalette.LUT_GREYSCALE_WHITEHOT

            Case ColourPalette.COLOUR_THEMES.HEATMARKER_SOFTRED

                lutHeatMarkers = ColourPalette.LUT_HEATMARKER_SOFTRED
                lut = ColourPalette.LUT_GREYSCALE_WHITEHOT

            Case ColourPalette.COLOUR_THEMES.GREENSCALE_WHITEHOT
                lut = ColourPalette.LUT_GREENSCALE_WHITEHOT

            Case ColourPalette.COLOUR_THEMES.HALFCOLOUR_WHITEHOT
                lut = ColourPalette.LUT_HALFCOLOUR_WHITEHOT

            Case ColourPalette.COLOUR_THEMES.FULLCOLOUR1_WHITEHOT
                lut = ColourPalette.LUT_FULLCOLOUR1_WHITEHOT

            Case ColourPalette.COLOUR_THEMES.FULLCOLOUR2_WHITEHOT
                lut = ColourPalette.LUT_FULLCOLOUR2_WHITEHOT

            Case ColourPalette.COLOUR_THEMES.FULLCOLOUR3_WHITEHOT
                lut = ColourPalette.LUT_FULLCOLOUR3_WHITEHOT

            Case Else
                For index = 0 To imagePalette.Entries.Length - 1

                    imagePalette.Entries(index) = Color.FromArgb(index, index, index)

                Next

                'No need to define a lookup table as a greyscale pallete will be used.
                sourceImage.Palette = imagePalette
                Return sourceImage

        End Select

        'if a saturated colour mode get relative temperature markers
        If (theme = ColourPalette.COLOUR_THEMES.HEATMARKER_RED) Or (theme = ColourPalette.COLOUR_THEMES.HEATMARKER_SOFTRED) Then

            ' Picture and temperature lists must be the same length and aligned by index. One
            ' colour triplet is added per pixel: 19200 x 3 = 57600 bytes for a 160 x 120 24-bit
            ' image.
            Dim heatMarkerData As New ArrayList

            'iterate through each element of the payload (initially the grayscale & temperature encoded data)
            ' thus change relevant temp marker pixels to red
            For index = 0 To m_pictureData.Count - 1

                'get the brightness
                pixel = m_pictureData(index) >> 2

                'get temperature value of the pixel
                temperature = m_temperatureData(index)

                'Uncorrect the red to allow for the background lookup table

                'use the temperature as a lookup point, and extract and
                'uncorrect the colour information which is stored in the
                'global LUT as colour values spaced 3 bytes apart.
                r = CByte(lutHeatMarkers(temperature)(pixel * 3))
                ' Each temperature row holds three bytes per brightness level, at pixel*3, +1 and
                ' +2. A picture byte of 200 gives level 50, read from offsets 150-152.
                g = CByte(lutHeatMarkers(temperature)((pixel * 3) + 1))
                redness = CByte(lutHeatMarkers(temperature)((pixel * 3) + 2))

                'Return the base colour in the lookup table
                r = r << 2
                ' The shift scales a stored 0-63 value back to 0-252, for example 40 becomes 160.
                ' A Byte shift drops the high bits, so stored values above 63 do not survive it.
                g = g << 2
                redness = redness << 2

                ' A 24-bit RGB bitmap stores each pixel as blue, green, red in memory, so the
                ' third byte added here lands in the red channel.
                heatMarkerData.Add(r)
                heatMarkerData.Add(g)
                heatMarkerData.Add(redness)
            Next

            'Create the heatmarker image from the coloured data
            m_heatmarkerImage = createImage(heatMarkerData, New Size(IMAGE_WIDTH, IMAGE_HEIGHT), True)
        Else


            'A lookup table is available, update the palette so that it becomes the lookup table
            'Each pixel is stored in its proper colour in the palette rather than the color manager

            indexInPaletteArray = 0

            'Iterate through each of the palette entries
            For index = 0 To imagePalette.Entries.Length - 1


                'define the rgb values for each point in the palette
                'based on the associated values in the defined LUT
                imagePalette.Entries(index) = Color.FromArgb(lut(indexInPaletteArray + 2), lut(indexInPaletteArray + 1), lut(indexInPaletteArray))

                ' The lookup table holds blue, green, red triplets: palette entry n reads lut(3n)
                ' as blue and lut(3n+2) as red. A 256-entry palette needs 768 values.
                indexInPaletteArray += 3
            Next

            ' Image.Palette returns a copy, so the edited entries take effect only when assigned
            ' back.
            sourceImage.Palette = imagePalette
        End If

        'Return image
        Return sourceImage

    End Function

#End Region

#Region "save - saves the image (saves the modified image information i.e not the raw image in an array)"

    Public Sub save(ByVal filePath As String)

        'Save the image using a modified width/height (includes border)
        Dim data As ArrayList
        Dim item As Integer
        Dim index As Integer
        Dim newImage As Image

        'Markup the file with issue number
        data = New ArrayList
        ' One byte carrying both issue nibbles, read back by getHiNibble and getLoNibble in
        ' initialiseFileData.
        data.Add(DataType.getByte(CURRENT_ISSUE_MAJOR, CURRENT_ISSUE_MINOR))
        ' The palette enum value is written as one pixel byte, so it must fit 0-255 and is read
        ' back with CType from byte 1.
        data.Add(m_palette)

        For Each item In m_rawHeader
            data.Add(item)
        Next
        For Each item In m_temperatureData
            data.Add(item)
        Next
        For Each item In m_pictureData
            data.Add(item)
        Next

        'Each saved file starts with the issue number (1 byte) and the palette number (1 byte), followed by the
        'header, temperature and picture data, and is padded with zeros to fill the image.
        'The modified image (outputted via the GUI) requires this version number so that the file can be loaded
        'after it has been file processed. In future versions this will require revision to accomodate the header
        'length.

        For index = 0 To 201
            ' 2 + 36 + 19200 + 19200 = 38438 bytes. Adding 202 zeros gives 38640 = 240 x 161, the
            ' image size used below.
            data.Add(0)
        Next

        ' Goes through createImage with the current palette, so the saved file also displays in
        ' that colour theme. With a heat-marker theme this call also rebuilds m_heatmarkerImage.
        newImage = createImage(data, New Size(TicImage.IMAGE_WIDTH + 80, TicImage.IMAGE_HEIGHT + 41))

        'Save the image to disk
        newImage.Save(filePath, Imaging.ImageFormat.Bmp)

    End Sub

#End Region

#Region "getBMP - opens a Bitmap file and extracts the pixel information to a list property (used to access older file versions)"

    'This method initialises a Picture Arraylist based on the saved bitmap passed as
    'an argument.

    Private Sub getBMP(ByVal filePath As String)

        'Extract required data from the saved file
        'http://www.codeproject.com/gdi/quantizepalette.asp

        Dim bit As Bitmap
        Dim wd As Integer, hg As Integer
        Dim bmData As BitmapData
        Dim byteCount As Integer
        Dim buffer() As Byte
        Dim scan0 As IntPtr

        Dim byteIndex As Integer

        bit = New Bitmap(filePath)
        wd = bit.Width : hg = bit.Height
        Dim rect As New Rectangle(0, 0, wd, hg)

        bmData = bit.LockBits(New Rectangle(0, 0, wd, hg), ImageLockMode.ReadOnly, bit.PixelFormat)
        scan0 = bmData.Scan0
        byteCount = wd * hg
        buffer = New Byte(byteCount - 1) {}

        Marshal.Copy(scan0, buffer, 0, byteCount)

        bit.UnlockBits(bmData)

        For byteIndex = 0 To buffer.Length - 1

            m_pictureData.Add(buffer(byteIndex))
        Next

    End Sub

#End Region

#Region "getImageforExport - formats the image so that it can be exported with a label"

    ''' <summary>
    ''' The 200 x 220 canvas puts the 160 x 120 image at (20, 15), ending at y = 135. The label box
    ''' starts below it at y = 140 and is 70 high. The caller owns the returned bitmap.
    ''' </summary>
    Public Function getImageforExport(ByVal text As String) As Image

        'Save the image using a modified width/height (includes border)
        Dim newImage As Image = New Bitmap(200, 220)

        'Draw a black outline around the image
        Dim BlackPen As New Pen(Color.Black, 3)

        'Get a graphics object from the image so we can draw on the it
        Dim GrafX As Graphics = Graphics.FromImage(newImage)

        'Load graphic with a block fill
        GrafX.FillRectangle(Brushes.AliceBlue, 0, 0, 200, 220)

        'Draw a box around the image
        GrafX.DrawRectangle(BlackPen, 0, 0, 200, 220)

        'Add image on top of the blank area with border
        GrafX.DrawImage(Me.ImageforDisplay, 20, 15)

        'Draw information beneath the image
        Dim sf As StringFormat = CType(System.Drawing.StringFormat.GenericTypographic.Clone, StringFormat)
        sf.Alignment = System.Drawing.StringAlignment.Near
        sf.LineAlignment = System.Drawing.StringAlignment.Near

        Dim labelFont As New Font("Arial", 8, GraphicsUnit.Point)
        GrafX.DrawString(text, labelFont, Brushes.Black, New RectangleF(10, 140, 180, 70), sf)

        'End Drawing session.
        GrafX.Dispose()
        labelFont.Dispose()
        sf.Dispose()
        BlackPen.Dispose()

        Return newImage

    End Function

#End Region

End Class
