' Code-behind for the engineering dialog. Each handler reads controls, sends commands to the
' camera through Notify.TicCmdObj and shows a short popup on success or a message box on
' SiLabsException. The firstLoad flag links the handlers: the first visibility change clears it,
' and until then VisibleChanged and the row/column spinners send nothing to the camera.
' SaveSettingsPending links the save path to the close path, because Closing asks to save only
' while it is set and saveCurrentSettings clears it. On the pixel tab, the spinners hold the
' reviewed pixel, and the grid hover, the context menu, the arrow panels and timerCursor all move
' that pixel through reviewPixel.
Imports System.IO
Imports System.Text
Imports TIC.SystemResources
Imports TIC.TicSettings
Imports Utilities
Imports Utilities.ExportToCSV
Imports Utilities.General
Imports Utilities.Conversion
Imports System.Math

Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form


#Region " Engineering Overview (Generic) "

    ''' <summary>
    ''' Each calibration group is enabled to match state, and lblCalib is shown only while they are
    ''' disabled.
    ''' </summary>
    Private Sub enableCalibration(ByVal state As Boolean)
        'Tab:Calibration
        grpFactCal.Enabled = state
        grpCalVolts.Enabled = state
        grpChangeMode.Enabled = state
        Me.lblCalib.Visible = Not state
    End Sub

    ''' <summary>
    ''' The mode and bias/integration groups follow state, and lblModesNotice takes the opposite
    ''' visibility so the notice appears only while the groups are locked.
    ''' </summary>
    Private Sub enableModes(ByVal state As Boolean)
        'Tab:Modes
        Me.lblModesNotice.Visible = Not state
        grpModes.Enabled = state
        grpBias0.Enabled = state
        grpBias1.Enabled = state
        grpBias2.Enabled = state
        grpBias3.Enabled = state
        grpInt0.Enabled = state
        grpInt1.Enabled = state
        grpInt2.Enabled = state
        grpInt3.Enabled = state
    End Sub

    ''' <summary>
    ''' The form is shown with ShowDialog, so a close that is not cancelled hides it without
    ''' disposing it (cancelling and hiding it here instead leaves Mono's modal loop holding the
    ''' input). The histogram, RTC and kill-pixel modes are exited before the save prompt, so they
    ''' are left even when the user then cancels.
    ''' </summary>
    Private Sub frmEngineering_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing


        ' These modes are left before the save question, so cancelling that question still leaves
        ' them exited.
        If userEnabledHistogram Then removeHistorgram()

        exitRTCRequired()
        exitKillPixelRequired()


        If SaveSettingsPending.State Then
            ' The style value 307 is vbYesNoCancel (3) + vbExclamation (48) + vbDefaultButton2
            ' (256), so No is the default button.
            Dim msgBoxRes As Integer = MsgBox(LocRM.GetString("SaveChanges"), 307, LocRM.GetString("ApplicationName"))

            If msgBoxRes = vbYes Then
                Try
                    Me.Refresh()
                    saveCurrentSettings()
                    ' saveCurrentSettings reports its own errors and clears the flag only after
                    ' both writes succeed, so a flag that is still set means the save failed and
                    ' the form must stay open.
                    If SaveSettingsPending.State Then
                        e.Cancel = True
                        Exit Sub
                    End If
                Catch sle As SiLabsException
                    Cursor.Current = Cursors.Default
                    MsgBox(sle.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
                    e.Cancel = True
                    Exit Sub
                End Try
            ElseIf msgBoxRes = vbNo Then
                ' Choosing No drops the pending changes so the prompt does not come back on the
                ' next close.
                SaveSettingsPending.State = False
            Else
                ' Cancel, or closing the message box, keeps the dialog open.
                e.Cancel = True
                Exit Sub
            End If

        End If

        'If we got this far we are being closed
    End Sub

    Private Sub frmEngineering_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' The first visibility change only clears firstLoad, whether the form is becoming visible
        ' or hidden, so tabs are refreshed only when the dialog is shown again later.
        If Me.Visible = True And firstLoad = False Then
            refreshTabs(engineeringTab, Nothing)
        End If
        If firstLoad = True Then
            firstLoad = False
        End If
    End Sub

#End Region

#Region " Calibrate "

    Private Sub btnCalAutoSense_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCalAutoSense.Click
        Try
            ' The DSP polling and auto-reset flags come from the camera's build status here, not
            ' from setSensitivity's defaults of True.
            Dim buildStatus As TicBuildStatus = Notify.TicCmdObj.getBuildStatus()
            setSensitivity(chFactAutoMode.Checked, buildStatus.DspPollingActive, buildStatus.DspAutoReset)
        Catch sle As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(sle.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub
    ''' <summary>
    ''' The camera command is sent first, so if it fails the tabs are not refreshed and the
    ''' sensitivity mode status is left unchanged.
    ''' </summary>
    Private Sub setSensitivity(ByVal enable As Boolean, Optional ByVal dspPolling As Boolean = True, Optional ByVal dspReset As Boolean = True)
        Try
            Cursor.Current = Cursors.WaitCursor
            Notify.TicCmdObj.setAutoSensitivity(enable, dspPolling, dspReset)
            Cursor.Current = Cursors.Default

            refreshTabs(engineeringTab, Nothing)
            ' The mode status is recorded only after the refresh, and a failure here skips the
            ' success popup.
            Notify.TicCmdObj.setSensitivityModeStatus(enable)

            PopupMsgBox("Settings successfully applied to the Camera.", 1000)

        Catch sle As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(sle.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

#End Region

#Region " Pixel Correction "

    ''' <summary>
    ''' Hovering selects the grid row under the pointer and stores columns 1 and 2 of that row in
    ''' pixelLocation. The Go To and Restore menu items act on that point.
    ''' </summary>
    Private Sub killPixDataGrid_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles killPixDataGrid.MouseMove

        Dim dGrid As DataGrid = CType(sender, DataGrid)
        Dim hti As DataGrid.HitTestInfo = dGrid.HitTest(e.X, e.Y)

        Try
            ' HitTest returns a negative row when the pointer is not over a data row, and the
            ' upper bound keeps the read inside killPixelTable.
            If hti.Row >= 0 And hti.Row < killPixelTable.Rows.Count Then

                ' Only one row stays highlighted, because the row selected on the previous move is
                ' unselected first.
                If (previousRow >= 0) Then killPixDataGrid.UnSelect(previousRow)

                killPixDataGrid.Select(hti.Row)

                Dim x As Integer = CType(killPixDataGrid.Item(hti.Row, 1), Integer)
                Dim y As Integer = CType(killPixDataGrid.Item(hti.Row, 2), Integer)
                pixelLocation = New Point(x, y)

                previousRow = hti.Row
            End If


        Catch exc As Exception
        End Try
    End Sub

    Private Sub btnKillPixel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKillPixel.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Notify.TicCmdObj.killPixel(numRows.Value, numCols.Value)
            ' The correction list is read back after the kill so the grid shows the new entry.
            readPixelCorrectionSettings()
            Cursor.Current = Cursors.Default
            PopupMsgBox("Pixel Killed", 1000)
        Catch sle As SiLabsException
            MsgBox(sle.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    Private Sub btnReview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReview.Click
        ' The values passed here equal the spinners' current values, so reviewPixel sends that
        ' pixel and the spinner assignments change nothing.
        reviewPixel(numRows.Value, numCols.Value)
    End Sub

    Private Sub pnlNorth_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlNorth.MouseUp
        ' Releasing the panel stops the repeat started on MouseDown. A single step is made on
        ' MouseDown, so a short click still moves the cursor once.
        If (timerCursor.Enabled = True) Then
            timerCursor.Stop()
            timerCursor.Enabled = False
        Else
            moveCursor(CURSOR_POSITION.NORTH)
        End If
    End Sub

    ''' <summary>
    ''' Holding the panel first steps once, then the timer repeats the step in curCursorDirection
    ''' until MouseUp stops it.
    ''' </summary>
    Private Sub pnlNorth_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlNorth.MouseDown
        curCursorDirection = CURSOR_POSITION.NORTH
        moveCursor(CURSOR_POSITION.NORTH)
        timerCursor.Enabled = True
        timerCursor.Start()
    End Sub

    ''' <summary>
    ''' Works the same way as the north panel, but steps one row down.
    ''' </summary>
    Private Sub pnlSouth_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSouth.MouseUp
        If (timerCursor.Enabled = True) Then
            timerCursor.Stop()
            timerCursor.Enabled = False
        Else
            moveCursor(CURSOR_POSITION.SOUTH)
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as the north panel, but steps one row down.
    ''' </summary>
    Private Sub pnlSouth_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlSouth.MouseDown
        curCursorDirection = CURSOR_POSITION.SOUTH
        moveCursor(CURSOR_POSITION.SOUTH)
        timerCursor.Enabled = True
        timerCursor.Start()
    End Sub

    ''' <summary>
    ''' Works the same way as the north panel, but steps one column right.
    ''' </summary>
    Private Sub pnlEast_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlEast.MouseUp
        If (timerCursor.Enabled = True) Then
            timerCursor.Stop()
            timerCursor.Enabled = False
        Else
            moveCursor(CURSOR_POSITION.EAST)
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as the north panel, but steps one column right.
    ''' </summary>
    Private Sub pnlEast_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlEast.MouseDown
        curCursorDirection = CURSOR_POSITION.EAST
        moveCursor(CURSOR_POSITION.EAST)
        timerCursor.Enabled = True
        timerCursor.Start()
    End Sub

    ''' <summary>
    ''' Works the same way as the north panel, but steps one column left.
    ''' </summary>
    Private Sub pnlWest_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlWest.MouseUp
        If (timerCursor.Enabled = True) Then
            timerCursor.Stop()
            timerCursor.Enabled = False
        Else
            moveCursor(CURSOR_POSITION.WEST)
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as the north panel, but steps one column left.
    ''' </summary>
    Private Sub pnlWest_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlWest.MouseDown
        curCursorDirection = CURSOR_POSITION.WEST
        moveCursor(CURSOR_POSITION.WEST)
        timerCursor.Enabled = True
        timerCursor.Start()
    End Sub

    Private Sub timerCursor_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerCursor.Tick
        ' The direction comes from the most recent MouseDown.
        moveCursor(curCursorDirection)
    End Sub

    ''' <summary>
    ''' North and south change the row and east and west change the column, each by one. For
    ''' example, with numRows at 10 NORTH asks for row 9.
    ''' </summary>
    Private Sub moveCursor(ByVal pos As CURSOR_POSITION)

        Try
            Select Case pos
                Case CURSOR_POSITION.NORTH
                    reviewPixel(numRows.Value - 1, numCols.Value)
                Case CURSOR_POSITION.SOUTH
                    reviewPixel(numRows.Value + 1, numCols.Value)
                Case CURSOR_POSITION.EAST
                    reviewPixel(numRows.Value, numCols.Value + 1)
                Case CURSOR_POSITION.WEST
                    reviewPixel(numRows.Value, numCols.Value - 1)
                Case Else
            End Select
        Catch exc As System.ArgumentException
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is sent unless the pixel tab is selected.
    ''' </summary>
    Private Sub reviewPixel(ByVal row As Integer, ByVal col As Integer)
        If engineeringTab.SelectedTab Is tabPixel Then
            Try
                Cursor.Current = Cursors.WaitCursor
                ' The command carries the spinners' current values, not row and col. The new
                ' values are assigned afterwards, and because firstLoad is False by then, each
                ' value that really changes fires ValueChanged and calls this method again with
                ' the new pixel.
                Notify.TicCmdObj.reviewPixel(numRows.Value, numCols.Value)
                Cursor.Current = Cursors.Default
                ' If a new value is out of range the setter throws ArgumentException, which this
                ' Try does not catch, so the caller handles it.
                numRows.Value = row
                numCols.Value = col
            Catch sle As SiLabsException
                MsgBox(sle.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try
        End If
    End Sub

    Private Sub mnuGoTo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGoTo.Click
        Me.Refresh()
        ' X, taken from grid column 1, is passed as the row and Y, from column 2, as the column.
        reviewPixel(pixelLocation.X, pixelLocation.Y)
    End Sub

    Private Sub mnuRestore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRestore.Click
        Me.Refresh()
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The pixel from the last hovered grid row is restored, and the list is then read back
            ' so the grid drops it.
            Notify.TicCmdObj.restorePixel(pixelLocation.X, pixelLocation.Y)
            readPixelCorrectionSettings()
            Cursor.Current = Cursors.Default
            PopupMsgBox("Restored", 1000)
        Catch sle As SiLabsException
            MsgBox(sle.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    Private Sub numCols_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numCols.ValueChanged
        ' Changes made by the designer or while loading are ignored until the first visibility
        ' change clears firstLoad.
        If firstLoad = False Then
            reviewPixel(numRows.Value, numCols.Value)
        End If
    End Sub

    Private Sub numRows_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numRows.ValueChanged
        If firstLoad = False Then
            reviewPixel(numRows.Value, numCols.Value)
        End If
    End Sub

#End Region

#Region " Network Settings "

    ''' <summary>
    ''' With no store, a new DSPParameters is filled from the camera by refresh(). With a store, its
    ''' cached values are shown as they are and nothing is read from the camera.
    ''' </summary>
    Private Sub readNetworkSettings(ByVal store As ParameterStore)
        'Tab:Network
        Dim ds As DSPParameters
        If store Is Nothing Then
            ds = New DSPParameters
        Else
            ds = store.DSPParameters
        End If


        Try

            Cursor.Current = Cursors.WaitCursor

            If store Is Nothing Then
                ds.refresh()
            End If

            'Display mac address of the camera
            numMACaddress_byte0_MSB.Value = ds.Mac_address_byte0_MSB
            numMACaddress_byte1.Value = ds.Mac_address_byte1
            numMACaddress_byte2.Value = ds.Mac_address_byte2
            numMACaddress_byte3.Value = ds.Mac_address_byte3
            numMACaddress_byte4.Value = ds.Mac_address_byte4
            numMACaddress_byte5_LSB.Value = ds.Mac_address_byte5_LSB

            'display IP address of the camera
            numIPaddress_byte0_MSB.Value = ds.IP_address_byte0_MSB
            numIPaddress_byte1.Value = ds.IP_address_byte1
            numIPaddress_byte2.Value = ds.IP_address_byte2
            numIPaddress_byte3_LSB.Value = ds.IP_address_byte3_LSB

            'Display MPEG4 options
            chMPEG4StreamingVideo.Checked = ds.MPEG4StreamingVideo

            Cursor.Current = Cursors.Default

        Catch sle As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(sle.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub

#End Region

#Region " System Settings "

    ''' <summary>
    ''' The store argument is not used here, and every value is read from the camera each time.
    ''' </summary>
    Private Sub readSystemSettings(ByVal store As ParameterStore)
        'Tab:System
        Dim al As New ArrayList
        Dim bs As New TicBuildStatus

        Try
            Cursor.Current = Cursors.WaitCursor


            ' Only entries 12 and 13 of the status report are used, combined into the serial
            ' number.
            al = Notify.TicCmdObj.getStatusReport()

            numSerialNum.Value = unsignedWordToInt(al(12), al(13))      'serial number of the camera.

            'display the camera current status of the camera
            'fills textbox txtBuildStatus
            bs = Notify.TicCmdObj.getBuildStatus()

            txtBuildStatus.Clear()
            ' After Clear, each SelectedText assignment appends at the caret, so the lines appear
            ' in this order, separated by vbCrLf.
            txtBuildStatus.SelectedText = "Current Camera Mode :" & vbTab
            txtBuildStatus.SelectedText = bs.currentMode.ToString() & vbCrLf

            txtBuildStatus.SelectedText = "Micro Code Version:" & vbTab
            ' Major and minor are joined with a dot, so for example 3 and 7 show as "3.7".
            txtBuildStatus.SelectedText = bs.microCodeMajorVersion.ToString() & "." & bs.microCodeMinorVersion & vbCrLf

            txtBuildStatus.SelectedText = "Micro Checksum:" & vbTab & vbTab
            ' The checksum is shown as uppercase hex with no padding, so for example 171 becomes
            ' "ab" and then "AB".
            txtBuildStatus.SelectedText = bs.microChecksum.ToString("x").ToUpper & vbCrLf

            txtBuildStatus.SelectedText = "DSP Code Version:" & vbTab
            txtBuildStatus.SelectedText = bs.DSPCodeMajorVersion.ToString() & "." & bs.DSPCodeMinorVersion & vbCrLf

            txtBuildStatus.SelectedText = "DSP Checksum:" & vbTab & vbTab
            txtBuildStatus.SelectedText = bs.DSPChecksum.ToString("x").ToUpper & vbCrLf

            txtBuildStatus.SelectedText = "FPGA Code Version:" & vbTab
            ' This is the last line, so it has no trailing vbCrLf.
            txtBuildStatus.SelectedText = bs.FPGACodeVersion.ToString

            txtErrorStatus.Clear()
            ' The error list is cleared first and then filled by the build status object.
            bs.populateRichTextBox(txtErrorStatus)


            Cursor.Current = Cursors.Default

        Catch sle As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(sle.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub

#End Region

#Region " Reset "

    ''' <summary>
    ''' Each checked box sends its own command in the order listed. If one command throws, the
    ''' earlier resets have already been made and the rest are skipped.
    ''' </summary>
    Private Sub btnResetRecords_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetRecords.Click
        Dim reset As Object = False
        Try
            Cursor.Current = Cursors.WaitCursor
            If chResetCounter.Checked = True Then
                reset = True
                Notify.TicCmdObj.resetRuntimeCounter()
            End If
            If chResetAmbient.Checked = True Then
                reset = True
                Notify.TicCmdObj.resetHighestAmbientTemp()
            End If
            If chResetHeatsink.Checked = True Then
                reset = True
                Notify.TicCmdObj.resetHighestHeatsinkTemp()
            End If
            If chResetHumidity.Checked = True Then
                reset = True
                Notify.TicCmdObj.resetHighestHumidity()
            End If
            If chResetInternal.Checked = True Then
                reset = True
                Notify.TicCmdObj.resetHighestInternalTemp()
            End If
            If chResetLensTemp.Checked = True Then
                reset = True
                Notify.TicCmdObj.resetHighestLensTemp()
            End If
            If chResetSensorTemp.Checked = True Then
                reset = True
                Notify.TicCmdObj.resetHighestSensorTemp()
            End If
            If chResetColdStarts.Checked = True Then
                reset = True
                Notify.TicCmdObj.resetNoColdStarts()
            End If
            Cursor.Current = Cursors.Default
            ' If no box is checked, no command is sent and an error popup is shown for 3000 ms
            ' instead of the success message.
            If reset = True Then
                PopupMsgBox("Requested records have been reset.", 1000)
            Else
                PopupErrorMsgBox("No Record Selected.", 3000)
            End If
        Catch sle As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(sle.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    Private Sub btnResetAllRecords_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetAllRecords.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' This single command resets every record at once, whatever the checkboxes say.
            Notify.TicCmdObj.iniStatusReportDefault(False)
            Cursor.Current = Cursors.Default
            PopupMsgBox("All records have been reset.", 1000)
        Catch sle As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(sle.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    ''' <summary>
    ''' Both settings writes must succeed before the pending flag is cleared. The close handler
    ''' relies on that flag to tell whether the save worked.
    ''' </summary>
    Private Sub saveCurrentSettings()
        Try
            Cursor.Current = Cursors.WaitCursor
            Notify.TicCmdObj.saveCurrentSettings()
            Notify.TicCmdObj.saveDisplaySettings(True)
            Cursor.Current = Cursors.Default
            PopupMsgBox("Saved", 1000)
            SaveSettingsPending.State = False
        Catch sle As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(sle.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    Private Sub btnResetMicro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetMicro.Click
        ' DefaultButton2 makes No the default, so pressing Enter does not reset the target.
        Dim msgBoxRes As MsgBoxResult = MsgBox("Reset the Micro?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Are you sure?")

        If msgBoxRes = MsgBoxResult.Yes Then
            Try
                Cursor.Current = Cursors.WaitCursor
                Notify.TicCmdObj.resetTarget()
                Cursor.Current = Cursors.Default
                PopupMsgBox("Micro Reset.", 1000)
            Catch sle As SiLabsException
                Cursor.Current = Cursors.Default
                MsgBox(sle.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try
        End If
    End Sub

    Private Sub btnEraseDSP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEraseDSP.Click
        ' As with the micro reset, No is the default answer before the erase command is sent.
        Dim msgBoxRes As MsgBoxResult = MsgBox("Erase the DSP’s program memory?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Are you sure?")

        If msgBoxRes = MsgBoxResult.Yes Then
            Try
                Cursor.Current = Cursors.WaitCursor
                Notify.TicCmdObj.eraseDspProgramMemory()
                Cursor.Current = Cursors.Default
                PopupMsgBox("Erase Request Sent.", 1000)
            Catch sle As SiLabsException
                Cursor.Current = Cursors.Default
                MsgBox(sle.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try
        End If
    End Sub

    Private Sub btnBootloader_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBootloader.Click
        Dim msgBoxRes As MsgBoxResult = MsgBox("Enter Bootloader Mode?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Are you sure?")

        If msgBoxRes = MsgBoxResult.Yes Then
            Try
                ' Shell throws FileNotFoundException when the program is not at this fixed path,
                ' and then the camera is not switched to bootloader mode.
                Shell("C:\Program Files\P1618QP\P1618QP.exe", vbMinimizedFocus)
                'The boot loader utility is started first, then the camera is switched into bootloader mode.
                Notify.TicCmdObj.setBootloaderMode()
            Catch exp As FileNotFoundException
                MsgBox("PIC18F/PIC16F Quick Programmer could not be executed from C:\Program Files\P1618QP\P1618QP.exe", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "File not Found")
            Catch sle As SiLabsException
                Cursor.Current = Cursors.Default
                MsgBox(sle.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try
        End If
    End Sub



#End Region
#Region " Temperature Settings "
    Private Sub btnApplyTempSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApplyTempSettings.Click

        Try

            'poping the balloon
            If numUlis_30deg_ref_val.IsOutofRange Or numPeltier_too_hot_temp.IsOutofRange Or numHeatsink_too_hot_temp.IsOutofRange Or numHumidityWarningThreshold.IsOutofRange Or numHumidityResetThreshold.IsOutofRange Then
                btnApplyTempSettings.BalloonTitle = "Cannot Proceed Value(s) Out of Range"
                btnApplyTempSettings.BalloonContent = "Change value(s) that are showing error state."
                btnApplyTempSettings.showBalloonHelp()
                Exit Sub
            End If


            Cursor.Current = Cursors.WaitCursor
            ' The Peltier command takes the 30-degree reference as Counts, not as its displayed
            ' Value.
            Notify.TicCmdObj.setPeltierController(chPeltier_on.Checked, numPeltier_too_hot_temp.Value, numHeatsink_too_hot_temp.Value, numUlis_30deg_ref_val.Counts)
            ' This is a separate command, so if it fails the Peltier settings sent just before
            ' remain applied.
            Notify.TicCmdObj.setHumidityThreshold(numHumidityWarningThreshold.Value, numHumidityResetThreshold.Value)
            Cursor.Current = Cursors.Default
            'redisplay..................
            readTemperatureSettings(Nothing)
            PopupMsgBox("Settings successfully applied to the Camera.", 1000)

        Catch sle As SiLabsException
            ' A NAK is reported as an out-of-range value. Every other reason shows the full
            ' exception text.
            If sle.getReason = SiLabsException.Reason.NAK_RECEIVED Then 'most of the time this is due to wrong range
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(sle.ToString(), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If

        End Try

    End Sub

#End Region


End Class
