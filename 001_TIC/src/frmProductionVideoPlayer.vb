' Lets the user choose the video player that VideoPlayer.launch later reads from the same "Video
' Player"/"Streamer" setting. Yes browses for an .exe and saves its full path, No saves the "NO
' PLAYER" marker, and Report leaves the setting unchanged. Each of these paths goes through
' playerSelected, which reads the setting back, pops up the result and closes the form.
Imports System.IO

Partial Public Class frmProductionVideoPlayer
    Inherits System.Windows.Forms.Form
    Private result As DialogResult
    Private player As String
    Private playerName As String
    Private fileInfo As FileInfo
    Private openDiag As New OpenFileDialog

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click

        With openDiag
            .CheckFileExists = True
            .CheckPathExists = True
            .DefaultExt = ".exe"
            .InitialDirectory = "C:\"
            .RestoreDirectory = True
            .Title = "Browse Video Player"
            .Filter = "Video Player (*.exe)|*.exe"
            .FilterIndex = 1
        End With
        ' If the dialog is cancelled, nothing is saved and the form stays open.
        result = openDiag.ShowDialog
        If result = Windows.Forms.DialogResult.OK Then
            SaveSetting(Application.ProductName, "Video Player", "Streamer", openDiag.FileName.ToString)
            playerSelected()
        End If
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        player = "NO PLAYER"
        SaveSetting(Application.ProductName, "Video Player", "Streamer", player)
        playerSelected()
    End Sub

    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click
        playerSelected()
    End Sub

    Private Sub playerSelected()
        player = "NO PLAYER"
        ' With "NO PLAYER" as the default, a setting that was never saved is reported as no
        ' selection.
        player = GetSetting(Application.ProductName, "Video Player", "Streamer", player)
        If player = "NO PLAYER" Then
            TicMessage.PopupErrorMsgBox("No Player Selected", 1000)
        Else
            fileInfo = New FileInfo(player)
            ' Takes the text between the last "\" and ".exe", so "C:\Apps\vlc.exe" gives start 8
            ' and length 11-7-1=3, which is "vlc".
            playerName = player.Substring(player.LastIndexOf("\") + 1, player.LastIndexOf(".exe", StringComparison.OrdinalIgnoreCase) - player.LastIndexOf("\") - 1)
            TicMessage.PopupMsgBox("Selected " & playerName, 1000)
        End If
        Me.Close()
    End Sub
End Class
