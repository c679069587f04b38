' Launches the user's chosen video player, which is stored under the "Video Player"/"Streamer"
' setting. An empty setting falls back to the QuickTime path, and the value "NO PLAYER" turns
' launching off. The player is started minimized only if no process with its file name is already
' running. Launch failures show a critical message box instead of propagating.
Option Strict On
Option Explicit On

Imports System.IO

Public Class VideoPlayer

    ''' <summary>
    ''' Returns how many running processes have this name (file name without extension); 0 means the
    ''' player is not running.
    ''' </summary>
    Private Function playersRunning(ByVal playerName As String) As Integer
        Dim count As Integer = 0
        Dim p As Process
        For Each p In Process.GetProcessesByName(playerName)
            count += 1
        Next
        Return count
    End Function

    ' Starts preferred video player
    Public Sub launch()

        Dim playerFile As FileInfo
        Dim playerFullPath As String
        Dim playerName As String

        playerFullPath = GetSetting(Application.ProductName, "Video Player", "Streamer", playerFullPath)
        If playerFullPath = "" Then playerFullPath = "C:\Program Files\QuickTime\QuickTimePlayer.exe"

        If playerFullPath <> "NO PLAYER" Then
            playerFile = New FileInfo(playerFullPath)
            ' Process names have no ".exe", so the stripped name is what GetProcessesByName
            ' matches against.
            playerName = Path.GetFileNameWithoutExtension(playerFullPath)
        End If

        Try
            If playerFullPath <> "NO PLAYER" And playersRunning(playerName) = 0 Then
                Cursor.Current = Cursors.WaitCursor
                TicMessage.PopupMsgBox("Attempting to launch " & playerName, 1000)
                ' Shell throws if the executable cannot be started; that is handled in the Catch
                ' below.
                Shell(playerFullPath, AppWinStyle.MinimizedFocus)
                Cursor.Current = Cursors.Default
            End If

        Catch ex As Exception
            ' The normal cursor reset is skipped when Shell throws, so the cursor is restored
            ' here.
            Cursor.Current = Cursors.Default
            MsgBox(playerName & " could not be launched from " & playerFullPath, MsgBoxStyle.Critical, "Application Not found")
        End Try

    End Sub
End Class
