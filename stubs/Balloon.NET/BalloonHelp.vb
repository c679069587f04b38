' Stand-in for Balloon.NET's BalloonHelp: a small borderless window beside a control that shows a
' caption, a content text and an icon, and closes as its Close* and Timeout properties say. Only
' the members that the project calls are here.

''' <summary>
''' Balloon window shown beside a control by ShowBalloon.
''' </summary>
Public Class BalloonHelp
    Inherits Form

    Private WithEvents closeTimer As New Timer
    Private WithEvents closeButton As New Label
    Private ReadOnly captionLabel As New Label
    Private ReadOnly contentLabel As New Label
    Private ReadOnly iconBox As New PictureBox

    Public Property Caption As String
    Public Property Content As String
    Public Shadows Property Icon As Icon
    Public Property ShowCloseButton As Boolean = True
    Public Property CloseOnDeactivate As Boolean = True
    Public Property CloseOnMouseClick As Boolean
    Public Property CloseOnKeyPress As Boolean
    Public Property EnableTimeout As Boolean
    Public Property Timeout As Integer = 5000

    Public Sub New()
        FormBorderStyle = FormBorderStyle.None
        ShowInTaskbar = False
        StartPosition = FormStartPosition.Manual
        BackColor = SystemColors.Info
        KeyPreview = True
        Padding = New Padding(4)
        iconBox.SetBounds(4, 4, 16, 16)
        iconBox.SizeMode = PictureBoxSizeMode.StretchImage
        captionLabel.SetBounds(24, 4, 240, 16)
        captionLabel.Font = New Font(Font, FontStyle.Bold)
        contentLabel.SetBounds(4, 24, 260, 16)
        contentLabel.AutoSize = True
        contentLabel.MaximumSize = New Size(260, 0)
        closeButton.SetBounds(266, 2, 14, 14)
        closeButton.Text = "x"
        Controls.AddRange(New Control() {iconBox, captionLabel, contentLabel, closeButton})
        For Each c As Control In Controls
            AddHandler c.MouseDown, AddressOf balloonMouseDown
        Next
    End Sub

    ''' <summary>
    ''' Shows the balloon just below the control, without taking the focus from its form.
    ''' </summary>
    Public Sub ShowBalloon(ByVal control As Control)
        captionLabel.Text = Caption
        contentLabel.Text = Content
        If Icon IsNot Nothing Then iconBox.Image = Icon.ToBitmap()
        closeButton.Visible = ShowCloseButton
        ClientSize = New Size(284, Math.Max(44, contentLabel.Bottom + 6))
        Location = control.PointToScreen(New Point(control.Width \ 2, control.Height))
        If EnableTimeout Then
            closeTimer.Interval = Math.Max(1, Timeout)
            closeTimer.Start()
        End If
        Show(control.FindForm())
    End Sub

    Private Sub closeTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles closeTimer.Tick
        closeTimer.Stop()
        Close()
    End Sub

    Private Sub closeButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles closeButton.Click
        Close()
    End Sub

    Private Sub balloonMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown
        If CloseOnMouseClick Then Close()
    End Sub

    Private Sub balloonKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If CloseOnKeyPress Then Close()
    End Sub

    Private Sub balloonDeactivate(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Deactivate
        If CloseOnDeactivate Then Close()
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        closeTimer.Dispose()
        MyBase.OnFormClosed(e)
    End Sub

End Class
