' Shows one TicImage as a clickable tile: a picture, a selection checkbox and a caption with the
' image name, capture date and time, spot temperature and ambient temperature. Temperatures are
' shown in Celsius when disconnected, and otherwise in the unit from the connected device's
' display settings. The checkbox backs Selected, which the context menu checks when it pops up. A
' left click on the picture opens a zoom window. setImage swaps the image and refreshes both the
' zoom window and the remote-control window, if one exists.
Imports System.Resources
Imports Balloon.NET.Hooks
Imports Balloon.NET

Public Class ImageThumbnail
    Inherits Panel
    ''' <summary>
    ''' The image on display; after clear it is Nothing, so getImage returns Nothing until setImage
    ''' is called again.
    ''' </summary>
    Private ticImg As TicImage
    Private thumb As PictureBox
    Private tickBox As CheckBox
    Private thumbMenu As ThumbMenu
    ''' <summary>
    ''' A snapshot of the caption built in the constructor; setImage does not rebuild it.
    ''' </summary>
    Private m_info As String
    ''' <summary>
    ''' One zoom window per tile, reused on every left click.
    ''' </summary>
    Private imgZoom As New ImageZoom
    Private meOnly As Boolean
    Private balHelp As WindowsHook
    Private bal As Balloon.NET.BalloonHelp
    Private LocRM As New ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    Public Sub New(ByVal ticImg As TicImage, Optional ByVal meOnly As Boolean = False)
        Dim c As New DisplaySettings
        Dim thisFont As New Font("Tahoma", CType(8, Single), FontStyle.Regular)
        Dim dateDD As String
        Dim dateMM As String
        Dim timeHH As String
        Dim timeMM As String
        Dim timeSS As String
        Dim labelTime As New Label()
        Dim isFahrenheit As Boolean
        Dim labelText As String
        Dim labelAmbientText As String

        ' Display settings are queried only while connected; otherwise the caption falls back to
        ' Celsius.
        If ConnectionState.CurrentState = ConnectionState.State.disconnected Then
            isFahrenheit = False
        Else
            c = Notify.TicCmdObj.getDisplaySettings(True)
            If c.TempUnits = DisplaySettings.TEMP_UNITS.FAHRENHEIT Then
                isFahrenheit = True
            Else
                isFahrenheit = False
            End If
        End If

        Me.ticImg = ticImg
        Me.meOnly = meOnly
        thumb = New PictureBox
        ' The 160x120 picture at x=20 leaves 20 px on each side of the 200 px panel, and the
        ' caption at y=140 sits just below the picture's bottom edge at 15+120=135.
        Size = New Size(200, 220)
        thumb.Size = New Size(160, 120)
        thumb.BorderStyle = BorderStyle.FixedSingle
        Me.BorderStyle = BorderStyle.FixedSingle
        Me.BackColor = Color.AliceBlue

        thumb.Image = ticImg.ImageforDisplay
        thumb.Location = New Point(20, 15)
        thumb.Cursor = Cursors.Hand

        Me.Controls.Add(thumb)

        ' Each time field is zero-padded to two digits, so 7 gives "07" and 12 gives "12"; date
        ' parts are not padded, so day 3 of month 4 shows as "3/4/".
        If getImage.Header.TimeHours < 10 Then
            timeHH = "0"
        Else
            timeHH = ""
        End If
        If getImage.Header.TimeMin < 10 Then
            timeMM = "0"
        Else
            timeMM = ""
        End If
        If getImage.Header.TimeSecs < 10 Then
            timeSS = "0"
        Else
            timeSS = ""
        End If
        timeHH += getImage.Header.TimeHours.ToString
        timeMM += getImage.Header.TimeMin.ToString
        timeSS += getImage.Header.TimeSecs.ToString

        ' getImage reads the field assigned above, so this caption must be built after that
        ' assignment.
        labelTime.Text = " " & "Name: " & getImage().Name & vbCrLf
        labelTime.Text = _
            labelTime.Text + _
            " " + _
            LocRM.GetString("IMAGE_DATE_TXT") + _
            " " + _
            getImage.Header.DateDays.ToString + _
            "/" + _
            getImage.Header.DateMonths.ToString + _
            "/" + _
            getImage.Header.DateYears.ToString + _
            " " + _
            timeHH + _
            ":" + _
            timeMM + _
            ":" + _
            timeSS + _
            vbCrLf


        If isFahrenheit = False Then
            labelText = getImage.Header.SpotTemp.ToString & " ºC"
        Else
            labelText = (Utilities.Conversion.Temperature.celsiusToFahrenheit(getImage.Header.SpotTemp) & " ºF")
        End If

        labelTime.Text = _
            labelTime.Text + _
            " " + _
            LocRM.GetString("IMAGE_SPOT_TEMPERATURE") + _
            " " + _
            labelText + _
            vbCrLf

        ' The range check uses the stored value before conversion: -20 shows "---", 151 shows
        ' "+++", and 150 itself is displayed; the spot temperature has no such limit.
        If getImage.Header.AmbientTemp < -15 Then
            labelAmbientText = "---"
        ElseIf getImage.Header.AmbientTemp > 150 Then
            labelAmbientText = "+++"
        Else
            If isFahrenheit = False Then
                labelAmbientText = getImage.Header.AmbientTemp.ToString & " ºC"
            Else
                labelAmbientText = (Utilities.Conversion.Temperature.celsiusToFahrenheit(getImage.Header.AmbientTemp)).ToString & " ºF"
            End If
        End If

        labelTime.Text += " " + LocRM.GetString("IMAGE_AMBIENT_TEMPERATURE") + " " + labelAmbientText + vbCrLf

        labelTime.Font = thisFont
        labelTime.Size = New Size(180, 70)
        labelTime.Location = New Point(10, 140)
        m_info = labelTime.Text

        ' No location is set, so the checkbox sits at the panel's top-left corner.
        tickBox = New CheckBox()
        tickBox.Checked = False
        tickBox.Cursor = Cursors.Hand
        Me.Controls.Add(tickBox)

        Me.Controls.Add(labelTime)
        ' The menu gets this tile and meOnly, and setContextMenu stores it both in the field and
        ' as the panel's ContextMenu.
        thumbMenu = New ThumbMenu(Me, meOnly)
        setContextMenu(thumbMenu)

        AddHandler MouseEnter, AddressOf panelEnter
        AddHandler MouseLeave, AddressOf panelExit
        AddHandler thumb.MouseEnter, AddressOf thumbEnter
        AddHandler thumb.MouseLeave, AddressOf thumbExit
        ' Only a mouse-up on the picture opens the zoom; clicks on the caption or panel do not.
        AddHandler thumb.MouseUp, AddressOf HandleMouseUp

        AddHandler thumb.DragEnter, AddressOf thumbDragEnter

        AddHandler thumbMenu.Popup, AddressOf MyPopupEventHandler

        AllowDrop = True
    End Sub

    Public ReadOnly Property Info() As String
        Get
            Return m_info
        End Get
    End Property

    Private Sub MyPopupEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' When the tile is unchecked, a tray notice shows for 5000 ms, but the menu still opens.
        Dim isSelected = Selected

        If (Not isSelected) Then
            GuiFactory.getInstance.getNotifier.showMessage(LocRM.GetString("TRAYNOTIFY_CURRENT_IMAGE_NOT_SELECTED"), LocRM.GetString("TRAY_NOTIFY_HELPER_MSG1"), 5000)
        End If
    End Sub

    Private Sub thumbDragEnter(ByVal sender As Object, ByVal e As DragEventArgs)
        ' Only file-drop data gets an effect; any other dragged data is refused.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    Public Property Selected() As Boolean
        Get
            Return tickBox.Checked
        End Get
        Set(ByVal highLight As Boolean)
            tickBox.Checked = highLight
        End Set
    End Property
    ''' <summary>
    ''' Releases the image's resources, drops the reference and forces a full garbage collection.
    ''' </summary>
    Public Sub clear()
        ticImg.clear()
        ticImg = Nothing
        GC.Collect()
    End Sub
    Public Sub setContextMenu(ByVal thumbMenu As ThumbMenu)
        Me.thumbMenu = thumbMenu
        MyBase.ContextMenu = thumbMenu
    End Sub
    ''' <summary>
    ''' Only the picture, the zoom window and the remote-control view are refreshed; the caption and
    ''' Info still describe the image given to the constructor.
    ''' </summary>
    Public Sub setImage(ByVal ticImg As TicImage)
        Me.ticImg = ticImg
        thumb.Image = ticImg.ImageforDisplay

        imgZoom.initialisePic(Me)

        ' Update also Rc actor
        Dim rcGui As frmRemoteControl = GuiFactory.getInstance().getRemoteControl()
        If rcGui IsNot Nothing Then
            rcGui.initialisePic(Me)
        End If
    End Sub

    Public Function getImage() As TicImage
        Return ticImg
    End Function

    ''' <summary>
    ''' Moving from the panel into the picture raises the panel's leave and then the picture's
    ''' enter, so the tile stays grey while hovering anywhere over it.
    ''' </summary>
    Private Sub panelEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.BackColor = Color.LightGray
    End Sub

    Private Sub panelExit(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.BackColor = Color.AliceBlue
    End Sub

    Private Sub thumbEnter(ByVal sender As Object, ByVal e As EventArgs)
        Me.BackColor = Color.LightGray
    End Sub

    Private Sub thumbExit(ByVal sender As Object, ByVal e As EventArgs)
        Me.BackColor = Color.AliceBlue
    End Sub

    ''' <summary>
    ''' The zoom is re-initialised before each Show, so it always reflects the image current at
    ''' click time, including one set later by setImage.
    ''' </summary>
    Private Sub HandleMouseUp(ByVal Control As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If (e.Button = Windows.Forms.MouseButtons.Left) Then

            imgZoom.initialisePic(Me)

            imgZoom.Show()
        End If
    End Sub

End Class
