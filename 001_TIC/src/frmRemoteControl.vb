' Provides a small form for driving a connected device remotely: taking a picture, toggling the
' device's x2 zoom, toggling video streaming, and showing an image file dropped onto the picture
' box. Each device button first checks ConnectionState. It then disables the relevant panels,
' sends a command through Notify.TicCmdObj, and restores the panels when the command finishes or a
' SiLabsException is caught. A dropped file becomes a TicImage and ImageThumbnail and is handed to
' initialisePic, which enables the capture and zoom panels. The form is moved by dragging anywhere
' on its surface, using an offset recorded on mouse down.
#Region " Imports "
Imports System.Drawing
Imports System.Resources
Imports System.Windows.Forms
Imports TIC.SiLabsException
Imports UsbLibs
Imports TicControlLibrary
#End Region

Public Class frmRemoteControl
    Inherits System.Windows.Forms.Form

#Region "Variables Declaration"
    ''' <summary>
    ''' Every caption, tooltip and message text on this form is looked up by key from the
    ''' TIC.LanguageStrings resources in the assembly that holds gui.
    ''' </summary>
    Private LocRM As New ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)
    Dim currentThumb As ImageThumbnail
    Dim thumbContextMenu As ThumbMenu
    ''' <summary>
    ''' Negated client coordinates of the last mouse-down, added to the screen mouse position to
    ''' place the form while it is dragged.
    ''' </summary>
    Private mouse_offset As Point
    Dim remoteTicTimer As New TicTimer
    Dim savedthumbs As New ThumbnailPanel
#End Region

    Public Sub New()
        MyBase.New()

        ToolTip = New ToolTip
        InitializeComponent()

        ' Without AllowDrop the picBox DragEnter and DragDrop handlers below are not raised.
        picBox.AllowDrop = True
    End Sub
    Private Sub frmRemoteControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblRemoteCamera.Text = LocRM.GetString("GUImItmRemoteControl")
        chShowImage.Text = LocRM.GetString("chShowImage")
        lblCaptureImg.Text = LocRM.GetString("lblCaptureImg")
        lblZoomImg.Text = LocRM.GetString("lblZoomImg")
        lblVideo.Text = LocRM.GetString("lblvideo")

        ToolTip.SetToolTip(picClose, LocRM.GetString("ToolTipClicktoClose"))
        ToolTip.SetToolTip(panelCaptureImage, LocRM.GetString("ToolTipTakePicture"))
        ToolTip.SetToolTip(panelZoom, LocRM.GetString("ToolTipZoom"))
        ToolTip.SetToolTip(panelVideo, LocRM.GetString("ToolTipVideo"))
    End Sub
    Sub initialisePic(ByVal Thumb As ImageThumbnail)

        'This sub is used to initialise the image when the user drag-drops a file on the form
        currentThumb = Thumb

        ' A new context menu is built for each thumbnail and replaces the previous one. The
        ' enabling below re-opens the capture and zoom panels, which the capture click disables.
        thumbContextMenu = New ThumbMenu(Thumb, True)
        picBox.Image = Thumb.getImage.ImageforDisplay
        picBox.ContextMenu = thumbContextMenu
        currentThumb.Selected = True
        Me.Cursor = Cursors.Default
        panelCaptureImage.Enabled = True
        panelCaptureImage.Cursor = Cursors.Hand
        panelZoom.Enabled = True
        panelZoom.Cursor = Cursors.Hand
    End Sub
#Region "User Control"
    Private Sub panelCaptureImage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles panelCaptureImage.Click
        Dim photoArray As New ArrayList
        ' Nothing is sent unless the device is connected; otherwise only an error popup is shown.
        If ConnectionState.CurrentState = ConnectionState.State.connected Then
            Try
                ' Both panels are disabled before any command so a second click cannot start
                ' another capture or zoom change mid-way; the hidden-image, memory-full and error
                ' branches below re-enable them.
                panelCaptureImage.Enabled = False
                panelCaptureImage.Cursor = Cursors.No
                panelZoom.Enabled = False
                panelZoom.Cursor = Cursors.No
                picBox.Image = Nothing
                ' getImageInfo returns a list whose first element is the count of images taken and
                ' whose second is the capacity, e.g. 4 taken of 5 allows a capture, while 5 of 5
                ' shows the NoMoreMemory message instead.
                photoArray = Notify.TicCmdObj.getImageInfo()
                Dim imagesTaken As Int32 = CInt(photoArray(0))
                Dim imageMemory As Int32 = CInt(photoArray(1))
                If imagesTaken < imageMemory Then
                    Me.Cursor = Cursors.WaitCursor
                    'take picture
                    Notify.TicCmdObj.captureImage()
                    'check whether the user wants to display the image if not disable all controls
                    If chShowImage.Checked Then
                        ' The progress bar is reset to 0 with a maximum of 38436 before the newest
                        ' picture, numbered by getnumPics, is fetched as a single thumbnail.
                        GuiFactory.getInstance.getProgressBar.Value = 0
                        GuiFactory.getInstance.getProgressBar.Maximum = 38436
                        savedthumbs.getSingleThumbnail(Notify.TicCmdObj.getnumPics, True)
                    Else
                        TicMessage.PopupMsgBox(LocRM.GetString("Performed"), 1000)
                        Me.Cursor = Cursors.Default
                        panelCaptureImage.Enabled = True
                        panelCaptureImage.Cursor = Cursors.Hand
                        panelZoom.Enabled = True
                        panelZoom.Cursor = Cursors.Hand
                    End If
                Else
                    MsgBox(LocRM.GetString("NoMoreMemory"), MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                    panelCaptureImage.Enabled = True
                    panelCaptureImage.Cursor = Cursors.Hand
                    panelZoom.Enabled = True
                    panelZoom.Cursor = Cursors.Hand
                    Exit Sub
                End If
            Catch ex As SiLabsException
                ' A NAK reply gets its own localized message; any other SiLabsException shows its
                ' full text.
                If (ex.getReason() = SiLabsException.Reason.NAK_RECEIVED) Then
                    MsgBox(LocRM.GetString("msgCaptureNak"), MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                Else
                    MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                End If
                Me.Cursor = Cursors.Default
                panelCaptureImage.Enabled = True
                panelCaptureImage.Cursor = Cursors.Hand
                panelZoom.Enabled = True
                panelZoom.Cursor = Cursors.Hand
            End Try
        Else
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
        End If
    End Sub
    Private Sub panelZoom_Click(ByVal sender As Object, ByVal e As EventArgs) Handles panelZoom.Click
        If ConnectionState.CurrentState = ConnectionState.State.connected Then
            Try
                Dim zoomSettings As DisplaySettings
                ' The inner Try handles device errors, while the outer Finally re-enables both
                ' panels on every exit, including the early Exit Sub taken when zoom is not
                ' authorised.
                Try
                    zoomSettings = Notify.TicCmdObj.getDisplaySettings(True)
                    If Not zoomSettings.ZoomX2Authorisation Then
                        TicMessage.PopupErrorMsgBox(LocRM.GetString("zoomDisabled"), 3000)
                        Exit Sub
                    End If

                    panelCaptureImage.Enabled = False
                    panelCaptureImage.Cursor = Cursors.No
                    panelZoom.Enabled = False
                    panelZoom.Cursor = Cursors.No
                    Cursor.Current = Cursors.WaitCursor
                    ' Zoom is toggled by reading the current settings, flipping ZoomX2 and writing
                    ' the compiled settings back, so the new state is always the opposite of the
                    ' one just read.
                    zoomSettings.ZoomX2 = Not zoomSettings.ZoomX2
                    Notify.TicCmdObj.setDisplaySettings(True, zoomSettings.compile())
                    Cursor.Current = Cursors.Default
                    TicMessage.PopupMsgBox(LocRM.GetString("Performed"), 1000)
                Catch ex As SiLabsException
                    Cursor.Current = Cursors.Default
                    MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                End Try
            Finally
                panelCaptureImage.Enabled = True
                panelCaptureImage.Cursor = Cursors.Hand
                panelZoom.Enabled = True
                panelZoom.Cursor = Cursors.Hand
            End Try
        Else
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
        End If
    End Sub
    Private Sub picClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picClose.Click
        Me.Close()
    End Sub
#End Region
#Region "Event handlers for dragging form"
    Private Sub frmRemoteControl_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub frmRemoteControl_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            doMouseMove(mouse_offset.X, mouse_offset.Y)
        End If
    End Sub
    Private Sub frmRemoteControl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        ' Storing the negated click point makes MouseMove keep the clicked point under the cursor:
        ' a click at (30, 10) with the mouse later at screen (500, 300) moves the form to (470,
        ' 290).
        mouse_offset = New Point(-e.X, -e.Y)
        Cursor.Current = Cursors.NoMove2D
    End Sub
#End Region
#Region "Drag-drop picBox"
    Private Sub picBox_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles picBox.DragEnter
        ' Only file-list drops get the Copy effect; for any other data the effect stays None and
        ' no drop is accepted.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub
    Private Sub picBox_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles picBox.DragDrop
        Dim CSVname As String
        Dim ndx As Integer = 0
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Me.Cursor = Cursors.WaitCursor
            Try
                ' Only the first dropped file is used and any further files are ignored; errors
                ' while building the TicImage or ImageThumbnail are shown by message box.
                CSVname = CStr(e.Data.GetData(DataFormats.FileDrop)(ndx))
                Dim tmp As New TicImage(CSVname)
                Dim ThumbnailDisplay As New ImageThumbnail(tmp, False)
                'Display it
                Me.initialisePic(ThumbnailDisplay)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try
            ' This line is reached after a failed load as well, because the Catch above handles
            ' every exception.
            Me.Cursor = Cursors.Default
        End If
    End Sub
#End Region
    Private Sub doMouseMove(ByVal x As Integer, ByVal y As Integer)
        'This sub is for dragging the form to another location on the screen
        Dim tmp_point As New Point

        tmp_point = MousePosition
        tmp_point.Offset(x, y)
        Me.Location = tmp_point
    End Sub
    Private Sub panelStreamVideo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles panelVideo.Click
        Dim stm As New DSPParameters
        If ConnectionState.CurrentState = ConnectionState.State.connected Then
            Try
                ' The toggle below relies on the refreshed streaming flag.
                stm.refresh()
                ' Only the video panel is disabled during the streaming command, so the capture
                ' and zoom panels stay usable meanwhile.
                panelVideo.Enabled = False
                panelVideo.Cursor = Cursors.No
                Cursor.Current = Cursors.WaitCursor
                Notify.TicCmdObj.setStreamingStatus(Not stm.MPEG4StreamingVideo)
                Cursor.Current = Cursors.Default
                TicMessage.PopupMsgBox(LocRM.GetString("Performed"), 1000)
            Catch ex As SiLabsException
                Cursor.Current = Cursors.Default
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Finally
                ' The video panel is restored whether the command succeeded or raised a
                ' SiLabsException.
                panelVideo.Enabled = True
                panelVideo.Cursor = Cursors.Hand
            End Try
        Else
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
        End If
    End Sub
End Class
