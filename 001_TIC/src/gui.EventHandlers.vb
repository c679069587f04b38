' Handles the main window's menu, toolbar, status bar and drag-and-drop events; several of them
' wrap a call on Notify.TicCmdObj in a wait cursor and report a SiLabsException in a message box.
' Flash formatting spans three methods: btnFormatFlash_Click starts formatTimer and timerEvent and
' sends the format command, timerEvent_Tick advances the progress bar until 120000 ms have passed
' and then checks the DSP, and formatFinished stops the timer and restores the controls. The
' production setup handlers minimise this window while a modal dialog is open and restore it
' afterwards. iniProgressBar places the progress controls on the status bar, and getter functions
' hand them to other code.
Imports System.ComponentModel
Imports System.Threading
Imports Microsoft.Win32
Imports System.Resources
Imports Utilities
Imports Balloon.NET
Imports TicControlLibrary

Partial Public Class gui
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Values start at 0, so SILABS takes the value 1.
    ''' </summary>
    Private Enum connectType
        FTDI = 0
        SILABS
    End Enum

#Region "Event Handlers"


    Private Sub btnLiveCam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLiveCam.Click
        ' Returns at once when no camera is connected, so no command is sent and the cursor is
        ' left unchanged.
        If Not isConnected() = True Then Exit Sub

        Try
            ' The wait cursor is set back to the default on both the success path and the
            ' SiLabsException path, before any message appears.
            Cursor.Current = Cursors.WaitCursor
            Notify.TicCmdObj.showVideoOnCam()
            Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox(LocRM.GetString("Performed"), 1000)
        Catch ex As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString(), MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    Private Sub mItmEnableLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmEnableLog.Click
        ' Flips the menu check mark and Log.Enabled together, so the two stay in step.
        If (mItmEnableLog.Checked = True) Then
            mItmEnableLog.Checked = False
            Log.Enabled = False
        Else
            mItmEnableLog.Checked = True
            Log.Enabled = True
        End If
    End Sub

    Private Sub mItmLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mItmViewLog.Click
        showLog()
    End Sub

    Private Sub chLogEnabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Performs the same toggle as mItmEnableLog_Click, keyed on the menu item's state rather
        ' than on the sender.
        If (mItmEnableLog.Checked = True) Then
            mItmEnableLog.Checked = False
            Log.Enabled = False
        Else
            mItmEnableLog.Checked = True
            Log.Enabled = True
        End If
    End Sub

    Private Sub mItmInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmInfo.Click
        Dim result As New ArrayList
        ' Repaints the form before the device query, which runs under a wait cursor.
        Refresh()
        Try
            Cursor.Current = Cursors.WaitCursor
            result = Notify.TicCmdObj.getImageInfo
            ' getImageInfo returns the stored picture count at index 0 and the image capacity
            ' at index 1.
            Dim num As Integer = result(0)
            Dim numFree As Integer = result(1)
            Cursor.Current = Cursors.Default
            MsgBox(LocRM.GetString("MsgBoxImageCapacity") & ": " & numFree.ToString & vbCr & LocRM.GetString("StatusReportnumPicsStored") & ": " & num.ToString, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, LocRM.GetString("GUImItmInfo"))
        Catch e1 As SiLabsException
            Cursor.Current = Cursors.Default
            Dim failReason As SiLabsException.Reason = e1.getReason
            ' A DSP timeout gets the localised image error message; any other reason shows the
            ' full exception text.
            If failReason = SiLabsException.Reason.DSP_NOT_READY_TIME_OUT Then
                MsgBox(LocRM.GetString("getImageError"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(e1.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If
        End Try
    End Sub

    Private Sub showLog()
        Refresh()
        ' The log window is created once and reused on later calls, with its caption set only at
        ' creation.
        If frmViewLog Is Nothing Then
            ' Create a new frmViewLog instance, 
            frmViewLog = New frmViewLog
            frmViewLog.Text = LocRM.GetString("frmViewLog")

        End If

        ' Setting TopMost around Show brings the window to the front without leaving it pinned
        ' above other windows.
        frmViewLog.TopMost = True
        frmViewLog.Show()
        frmViewLog.TopMost = False
    End Sub

    Private Sub iniProgressBar()
        ' Places the info label, progress bar and cancel link into status bar positions 2, 3 and
        ' 4, each with 2 as the last argument.
        sbcProgInfo = New StatusBarChild(progInfo, statusBar, 2, 2)
        sbcProgressBar = New StatusBarChild(progressBar, statusBar, 3, 2)
        sbcProgCancel = New StatusBarChild(cancel, statusBar, 4, 2)

        progInfo.ForeColor = Color.Black


        ' The bar moves in steps of 1 and stays hidden until a format starts; its Maximum is set
        ' in btnFormatFlash_Click.
        progressBar.Size = New Size(176, 16)
        progressBar.Step = 1
        progressBar.Visible = False
        progressBar.Minimum = 0

        ' The link shows the same "CancelDownload" string that onCancel uses as its confirmation
        ' question.
        cancel.Text = LocRM.GetString("CancelDownload")
        cancel.Visible = False
        cancel.Size = New Size(125, 16)
    End Sub

    Public Function getProgressBar() As System.Windows.Forms.ProgressBar
        Return progressBar
    End Function

    Public Function getProgInfoBar() As System.Windows.Forms.Label
        Return progInfo
    End Function

    Public Function getCancelLink() As System.Windows.Forms.LinkLabel
        Return cancel
    End Function

    Private Sub mItmErrorLookUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmErrorLookUp.Click
        Refresh()
        Cursor.Current = Cursors.WaitCursor
        Try
            ' Any exception while creating or showing the form leads to a message naming the PDF
            ' under WorkingDir; the cursor is reset to the default only on this failure path.
            Dim showErrorDefs As New frmErrorDefinitions
            showErrorDefs.Show()
        Catch ex As Exception
            ' Can't find it, so display a message to the user. 
            Cursor.Current = Cursors.Default
            MsgBox("Could not open " + WorkingDir + "\" + "Software_Error_Definitions.pdf" + vbCrLf + "Check Adobe Acrobat Reader is installed.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")

        End Try

    End Sub

    Private Sub gui_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' The tray icon is hidden before it is disposed, so it does not stay in the notification
        ' area after the window closes.
        trayNotifier.Visible = False
        trayNotifier.Dispose()

    End Sub


    Public Function getToolbarImageList() As ImageList
        Return imgToolbarList
    End Function

    Public Sub setCursor(ByVal newCursor As Cursor)
        Me.Cursor = newCursor

    End Sub

    Private Sub onCancel(ByVal sender As Object, ByVal e As System.EventArgs) Handles cancel.Click
        Dim reply As MsgBoxResult
        ' DefaultButton2 makes No the default answer, so pressing Enter does not cancel; on Yes,
        ' singleImageDownload is passed to savedthumbs.cancel and a popup reports the pending
        ' cancel.
        reply = MsgBox(LocRM.GetString("CancelDownload"), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, LocRM.GetString("ApplicationName"))
        If reply = MsgBoxResult.Yes Then
            savedthumbs.cancel(singleImageDownload)
            TicMessage.PopupMsgBox(LocRM.GetString("CancelPending"), 1000)
        End If
    End Sub

    Public Function getRemoteControl() As frmRemoteControl
        Return frmRemoteControl
    End Function

    Private Sub panelDisplay_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles panelDisplay.DragEnter

        ' Only file-list drops get the Copy effect.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub
    Private Sub panelDisplay_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles panelDisplay.DragDrop
        Dim filename As String
        Dim i As Integer = 0

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Cursor = Cursors.WaitCursor
            ' Files are loaded one at a time by index, and the loop's only exit is an exception:
            ' dropping 3 files loads indexes 0 to 2, and reading index 3 throws and ends the loop.
            ' An exception from loadTICImage ends it in the same way and skips any files after it.
            Do
                Try
                    filename = e.Data.GetData(DataFormats.FileDrop)(i)
                    loadTICImage(filename)
                    i += 1
                Catch ex As Exception

                    Exit Do
                End Try
            Loop
            Cursor = Cursors.Default
        End If
    End Sub

    Public Sub showBalloonMessage(ByVal title As String, ByVal message As String, ByVal control As Control)
        ' Create a new instance of a BalloonHelp class.
        Dim bh As New BalloonHelp

        ' Set properties of the BalloonHelp object.
        bh.ShowCloseButton = False
        ' The balloon stays up when the form loses focus and closes itself after 4000 ms; its icon
        ' comes from the second image in imageList.
        bh.CloseOnDeactivate = False
        bh.Caption = title
        bh.Content = message
        bh.EnableTimeout = True
        bh.Timeout = 4000
        bh.Icon = IconHandle.iconFrom(CType(imageList.Images(1), Bitmap))

        ' Show the BalloonHelp attached to a control.
        bh.ShowBalloon(control)
    End Sub

    Private Sub btnFormatFlash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFormatFlash.Click
        Dim reply As MsgBoxResult
        ' DefaultButton2 makes No the default answer to the format question.
        reply = MsgBox(LocRM.GetString("MsgBoxFormat"), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, LocRM.GetString("GUIbtnFormatFlash"))
        If reply = MsgBoxResult.Yes Then

            'show progress bar on status bar with about 2min plus count
            formatTimer = New TicControlLibrary.TicTimer()
            ' formatTimer measures the time since the format began, and timerEvent drives
            ' timerEvent_Tick, which fills the bar and decides when the format is over.
            formatTimer.start()
            timerEvent.Start()
            Try
                Cursor = Cursors.WaitCursor
                ' Camera features stay disabled for the whole format and are enabled again by
                ' formatFinished.
                EnableCameraFeatures(False, True)

                progressBar.Visible = True
                progressBar.Value = 0
                ' arbitary max value for progress bar
                progressBar.Maximum = 120000 + 500
                progInfo.Text = LocRM.GetString("FormatFlash")
                Notify.TicCmdObj.formatFlash()
            Catch f As SiLabsException
                ' If sending the command fails, the timer is stopped and the controls restored at
                ' once, without the completion popup.
                formatFinished(True)
                Cursor = Cursors.Default
                MsgBox(f.ToString(), MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))

            End Try

        End If
    End Sub

    Private Sub formatFinished(ByVal formatError As Boolean)
        ' Stopping timerEvent first prevents later ticks from checking the DSP again after the
        ' format has ended.
        timerEvent.Stop()
        If Not formatError Then

            ' The success path writes the same 120500 maximum again and is the only path that
            ' shows the completion popup.
            progressBar.Maximum = 120000 + 500
            progInfo.Text = ""
            TicMessage.PopupMsgBox(LocRM.GetString("Flash Format Complete"), 3000)
        Else
            progInfo.Text = ""
        End If
        progressBar.Visible = False
        ' Restores the features disabled in btnFormatFlash_Click on both the success and the error
        ' paths.
        EnableCameraFeatures(True, True)

        Cursor = Cursors.Default
    End Sub

#End Region

    ''' <summary>
    ''' After 120000 ms, a return from isDSPReady counts as success and a SiLabsException counts as
    ''' failure; both paths call formatFinished, which stops the timer, so the check normally runs
    ''' on one tick only.
    ''' </summary>
    Private Sub timerEvent_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerEvent.Tick

        ' update progress bar
        If formatTimer.getElaspedTimeinMilliSec <= 120000 Then
            progressBar.Value += 500
        ElseIf formatTimer.getElaspedTimeinMilliSec > 120000 Then
            ' make sure the dsp has actually performed the format
            ' if not then post the error up
            Try
                Notify.TicCmdObj.isDSPReady()
                formatFinished(False)
            Catch ex As SiLabsException
                formatFinished(True)
            End Try
        End If
    End Sub

    Private Sub mnuItemNewSubassembly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemNewSubassembly.Click
        Dim myWindow As New frmProductionSetupSubAssembly
        ' Each production setup handler shows a popup, minimises this window, blocks on the modal
        ' dialog, and restores the window only after the dialog closes.
        TicMessage.PopupMsgBox("Minimising Main Window", 1000)
        Me.WindowState = FormWindowState.Minimized
        myWindow.ShowDialog()
        TicMessage.PopupMsgBox("Restoring Main Window", 1000)
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub mnuItemSealedCamera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemSealedCamera.Click

        Dim myWindow As New frmProductionSetupSealedCamera
        TicMessage.PopupMsgBox("Minimising Main Window", 1000)
        Me.WindowState = FormWindowState.Minimized
        myWindow.ShowDialog()
        TicMessage.PopupMsgBox("Restoring Main Window", 1000)
        Me.WindowState = FormWindowState.Normal


    End Sub

    Private Sub mnuItemFinalTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemFinalTest.Click
        Dim myWindow As New frmProductionSetupStandardFinal

        TicMessage.PopupMsgBox("Minimising Main Window", 1000)
        Me.WindowState = FormWindowState.Minimized
        myWindow.ShowDialog()
        TicMessage.PopupMsgBox("Restoring Main Window", 1000)
        Me.WindowState = FormWindowState.Normal
    End Sub


    Private Sub mItmUsbSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmUsbSettings.Click
        Dim myWindow As New frmEEPROM
        myWindow.ShowDialog()
    End Sub

    Private Sub btnThumbClearSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClrSelectedThumb.Click

        ' open a msgbox 
        Dim reply As MsgBoxResult
        ' The button's own caption is used as the confirmation question.
        reply = MsgBox(btnClrSelectedThumb.Text, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, LocRM.GetString("ApplicationName"))
        If reply = MsgBoxResult.Yes Then
            ' The selected thumbnails are deleted only after the user answers Yes.
            getThumbPanel.deleteSelection(True)
        End If
    End Sub

    Private Sub gui_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Saves the window size to the registry on every close.
        FormToRegistry.SaveFormSize(Me)
    End Sub

    Private Sub mnuItemChangeVideoPlayer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemChangeVideoPlayer.Click
        Dim myWindow As New frmProductionVideoPlayer

        myWindow.ShowDialog()
    End Sub

    Private Sub mnuItemFinalTestLite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemFinalTestLite.Click
        Dim myWindow As New frmProductionSetupLiteFinal
        TicMessage.PopupMsgBox("Minimising Main Window", 1000)
        Me.WindowState = FormWindowState.Minimized
        myWindow.ShowDialog()
        TicMessage.PopupMsgBox("Restoring Main Window", 1000)
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub mnuFixSenorHeatsinkTemperature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFixSenorHeatsinkTemperature.Click
        ' Uses the same minimise, modal dialog and restore order as the production setup handlers,
        ' but without the popups.
        Dim myWindow As New frmBugFixSensorHeatsinkTemperature

        Me.WindowState = FormWindowState.Minimized
        myWindow.ShowDialog()
        Me.WindowState = FormWindowState.Normal
    End Sub
End Class
