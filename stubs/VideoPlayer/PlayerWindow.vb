' Stand-in for the video player (by default QuickTime Player) that TIC's VideoPlayer.launch starts
' while the camera streams video. The real player shows the camera's stream; this window only
' shows that it was started, and when.

''' <summary>
''' Window titled "Video player stand-in" with its start time.
''' </summary>
Public Class PlayerWindow
    Inherits Form

    Private WithEvents closeButton As New Button

    Public Sub New()
        Text = "Video player stand-in"
        ClientSize = New Size(320, 110)
        StartPosition = FormStartPosition.CenterScreen

        Dim info As New Label
        info.SetBounds(12, 12, 296, 50)
        info.Text = "Video player stand-in started at " & DateTime.Now.ToLongTimeString() & "." & vbCrLf & _
            "No video stream is shown."
        Controls.Add(info)

        closeButton.SetBounds(232, 72, 76, 26)
        closeButton.Text = "Close"
        Controls.Add(closeButton)
        CancelButton = closeButton
    End Sub

    Private Sub closeButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles closeButton.Click
        Close()
    End Sub

    Public Shared Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New PlayerWindow)
    End Sub
End Class
