' Button, menu and timer handlers for the engineering form that turn operator input into commands
' on the shared TicCmdObj camera object and report the outcome through popups or message boxes.
' Most camera handlers follow the same pattern. They reject the action with a balloon tip if any
' numeric control reports an out-of-range value, show a wait cursor around the camera calls, and
' catch SiLabsException, where a NAK_RECEIVED reason is shown as an out-of-range message. Several
' handlers share the form-level rtc clock record: the calendar events write its date, the spinners
' supply its time, and the timer refreshes it from either the PC or the camera.
#Region "Namespaces"

Imports System.IO
Imports System.Drawing.Imaging
Imports Microsoft.Win32
Imports System.ComponentModel
#End Region

Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form

#Region "Methods"

#Region "Private"

    ''' <summary>
    ''' Changes the camera serial number, then re-sends the network identity. The MAC address is
    ''' regenerated from the new serial number, while the IP address and streaming flag are read
    ''' back from the camera and passed through unchanged.
    ''' </summary>
    Private Sub btnSerialNumApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSerialNumApply.Click
        ' A fresh DSPParameters instance is used so that refresh() reads the camera's current
        ' network settings rather than values cached elsewhere on the form.
        Dim DSPParam As DSPParameters
        Dim ipArray As New ArrayList, macArray As New ArrayList
        '   '*************************************************************************************************************
        '   *   Name:	    btnSerialNumApply_Click
        '   *	Descrption: Set and save serial number from camera.
        '   *	Parameters:	(ByVal sender As System.Object, _
        '   *	            ByVal e As System.EventArgs)
        '   *	Returns: VOID	
        '   '************************************************************************************************************

        If numSerialNum.IsOutofRange Then
            ' Display Popup informaing user
            btnSerialNumApply.BalloonTitle = "Cannot Proceed Value(s) Out of Range"
            ' Validation runs before any camera call, so an out-of-range serial number never
            ' reaches the camera.
            btnSerialNumApply.BalloonContent = "Change value(s) that are showing error state."
            btnSerialNumApply.showBalloonHelp()
            Exit Sub
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            ' The serial number is written first, so the MAC generated below and the saved
            ' settings both correspond to the new value.
            TicCmdObj.setSerialNumber(numSerialNum.Value)

            ' Retrieves current networking parameters and updates IP address according to serial number
            DSPParam = New DSPParameters()
            ' The refresh must run before the byte properties are read. Otherwise ipArray and
            ' streamStatus would carry whatever the new object holds before it is populated.
            DSPParam.refresh()
            ' IP bytes are added most significant first, which is the same order
            ' btnNetworkApply_Click uses when it builds its list from the spinners.
            ipArray.Add(DSPParam.IP_address_byte0_MSB)
            ipArray.Add(DSPParam.IP_address_byte1)
            ipArray.Add(DSPParam.IP_address_byte2)
            ipArray.Add(DSPParam.IP_address_byte3_LSB)
            ' The current streaming state is captured here because setMAC_IP_Address takes it as a
            ' parameter. Passing the value just read keeps the camera's streaming setting as it
            ' was.
            Dim streamStatus As Boolean = DSPParam.MPEG4StreamingVideo

            ' Fills macArray in place from the serial number. The list is declared empty at the
            ' top of the method and receives its bytes only here.
            Utilities.Network.MacAddress.generateMACfromSerialNum(numSerialNum.Value, macArray)
            TicCmdObj.setMAC_IP_Address(macArray, ipArray, streamStatus)
            ' The settings are saved after both the serial number and the address changes have
            ' been sent, so one save stores them together.
            TicCmdObj.saveCurrentSettings()
            ' Requests a fresh status report so that other parts of the application pick up the
            ' new serial number and addresses.
            TicCmdObj.forceStatusReportUpdate()

            Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox("Saved", 1000)
        Catch exceptError As SiLabsException
            ' A NAK from the camera is reported as an out-of-range value. Any other
            ' SiLabsException is shown in full.
            If exceptError.getReason = SiLabsException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(exceptError.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Enable/ Disable Overlayed Video with window controls - Confirm Action
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnStreamingVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStreamingVideo.Click
        '    '************************************************************************************************************
        '    *	Name:	    btnStreamingVideo_Click
        '    *	Descrption:	Set and save the streaming video status of the camera.
        '    *	Parameters:	(ByVal sender As System.Object, _
        '    *	            ByVal e As System.EventArgs)
        '    *	Returns: VOID	
        '    '************************************************************************************************************

        Try

            ' set the Streaming Video status
            Cursor.Current = Cursors.WaitCursor
            ' The checkbox state is sent directly as the new streaming flag, then saved so it
            ' persists.
            TicCmdObj.setStreamingStatus(chMPEG4StreamingVideo.Checked)
            TicCmdObj.saveCurrentSettings()
            Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox("Saved", 1000)
        Catch exceptError As SiLabsException

            If exceptError.getReason = SiLabsException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(exceptError.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Writes a MAC and IP address typed in by the operator. The camera's current streaming flag is
    ''' preserved by reading it back before the write.
    ''' </summary>
    Private Sub btnNetworkApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNetworkApply.Click
        Dim macArray As New ArrayList, ipArray As New ArrayList, DSPParam As DSPParameters

        ' All ten byte spinners are checked together, so a single bad byte blocks the whole write.
        If numMACaddress_byte0_MSB.IsOutofRange Or numMACaddress_byte1.IsOutofRange Or _
            numMACaddress_byte2.IsOutofRange Or numMACaddress_byte3.IsOutofRange Or _
            numMACaddress_byte4.IsOutofRange Or numMACaddress_byte5_LSB.IsOutofRange Or _
            numIPaddress_byte0_MSB.IsOutofRange Or numIPaddress_byte1.IsOutofRange Or _
            numIPaddress_byte2.IsOutofRange Or numIPaddress_byte3_LSB.IsOutofRange Then

            ' Display Popup informaing user
            btnNetworkApply.BalloonTitle = "Cannot Proceed Value(s) Out of Range"
            btnNetworkApply.BalloonContent = "Change value(s) that are showing error state."
            btnNetworkApply.showBalloonHelp()
            Exit Sub
        End If

        ' MAC bytes are collected in order from byte0_MSB to byte5_LSB, giving a six-element list
        ' with the most significant byte first.
        macArray.Add(numMACaddress_byte0_MSB.Value)
        macArray.Add(numMACaddress_byte1.Value)
        macArray.Add(numMACaddress_byte2.Value)
        macArray.Add(numMACaddress_byte3.Value)
        macArray.Add(numMACaddress_byte4.Value)
        macArray.Add(numMACaddress_byte5_LSB.Value)

        ' IP bytes follow the same most-significant-first order, giving four elements.
        ipArray.Add(numIPaddress_byte0_MSB.Value)
        ipArray.Add(numIPaddress_byte1.Value)
        ipArray.Add(numIPaddress_byte2.Value)
        ipArray.Add(numIPaddress_byte3_LSB.Value)

        Try
            Cursor.Current = Cursors.WaitCursor
            DSPParam = New DSPParameters()
            ' The camera is queried only to obtain MPEG4StreamingVideo, which must be supplied to
            ' setMAC_IP_Address alongside the addresses.
            DSPParam.refresh()
            TicCmdObj.setMAC_IP_Address(macArray, ipArray, DSPParam.MPEG4StreamingVideo)
            TicCmdObj.saveCurrentSettings()
            Cursor.Current = Cursors.Default
            ' The longer 4000 ms popup carries the notice that the new addresses apply only after
            ' the camera is next powered up.
            TicMessage.PopupMsgBox("Saved" & vbCrLf & "These changes will take effect at next camera power up.", 4000)
        Catch exceptError As SiLabsException

            If exceptError.getReason = SiLabsException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(exceptError.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Turns on the camera's histogram overlay. The form records the state in userEnabledHistogram.
    ''' </summary>
    Private Sub btnDisplayHistogram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplayHistogram.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The first argument selects display (True) versus removal (False), as
            ' removeHistorgram calls the same method with False.
            TicCmdObj.histogram(True, True)   'Display the Histogram
            Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox("Histogram Displayed", 1000)
            ' The flag is set only after the camera call succeeds, so a failed command leaves the
            ' recorded state unchanged.
            userEnabledHistogram = True
        Catch exceptError As SiLabsException
            ' The cursor is reset in the handler because the exception skips the reset inside the
            ' Try block.
            Cursor.Current = Cursors.Default
            If exceptError.getReason = SiLabsException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(exceptError.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If
        End Try

    End Sub

    Private Sub btnRemoveHistogram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveHistogram.Click

        ' Delegates to removeHistorgram so that the removal logic can also be invoked from
        ' elsewhere in the form.
        removeHistorgram()

    End Sub

    ''' <summary>
    ''' Removes the histogram overlay and clears userEnabledHistogram, but only when the camera
    ''' command succeeds.
    ''' </summary>
    Private Sub removeHistorgram()

        Try
            Cursor.Current = Cursors.WaitCursor
            TicCmdObj.histogram(False, True)
            Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox("Histogram Removed", 1000)
            userEnabledHistogram = False
        Catch exceptError As SiLabsException
            Cursor.Current = Cursors.Default
            If exceptError.getReason = SiLabsException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(exceptError.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Puts the camera into kill pixel mode and unlocks the pixel grids and edit controls that are
    ''' only usable in that mode.
    ''' </summary>
    Private Sub cmdEnterCorrection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnterCorrection.Click

        Try
            Cursor.Current = Cursors.WaitCursor
            ' The camera command goes first. If it throws, none of the controls below are enabled,
            ' so the UI never shows edit mode while the camera is not in it.
            Notify.TicCmdObj.enterKillPixelMode()
            deadPixDataGrid.Enabled = True
            killPixDataGrid.Enabled = True
            grpEdit.Enabled = True
            ' Enter and exit buttons are toggled opposite to each other, so only one of them is
            ' clickable at a time.
            cmdExitCorrection.Enabled = True
            cmdEnterCorrection.Enabled = False
            Cursor.Current = Cursors.Default

            TicMessage.PopupMsgBox("Entered Kill Pixel Mode", 1000)
        Catch ex As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub

    ''' <summary>
    ''' Leaving the mode is routed through exitKillPixelMode so the same teardown can be shared.
    ''' </summary>
    Private Sub cmdExitCorrection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExitCorrection.Click

        exitKillPixelMode()

    End Sub

    ''' <summary>
    ''' Mirror image of cmdEnterCorrection_Click. It leaves kill pixel mode on the camera, then
    ''' locks the grids and edit group and swaps the enter/exit buttons back.
    ''' </summary>
    Private Sub exitKillPixelMode()

        Try
            Cursor.Current = Cursors.WaitCursor
            Notify.TicCmdObj.exitKillPixelMode()
            deadPixDataGrid.Enabled = False
            killPixDataGrid.Enabled = False
            grpEdit.Enabled = False
            cmdExitCorrection.Enabled = False
            cmdEnterCorrection.Enabled = True
            Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox("Exited Kill Pixel Mode", 1000)
        Catch excp As SiLabsException
            Cursor.Current = Cursors.Default
            ' On failure the controls are left in their edit-mode state, matching a camera that is
            ' presumably still in kill pixel mode, and a 3000 ms error popup is shown.
            TicMessage.PopupErrorMsgBox("Could not exit kill pixel mode", 3000)
        End Try

    End Sub

    ''' <summary>
    ''' Delegates to the form's saveCurrentSettings method.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        saveCurrentSettings()

    End Sub


    Private Sub btnRestoreFactoryDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreFactoryDefaults.Click

        Try
            ' DefaultButton2 makes "No" the default answer, so pressing Enter does not restore
            ' defaults by accident.
            If MsgBoxResult.Yes = MsgBox("Restore Micro Defaults from Program Memory?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton2, "Are you sure?") Then
                Cursor.Current = Cursors.WaitCursor

                'Call TiCCmdObj API api_restore_factory_defaults
                TicCmdObj.restoreHardCodedDefaults()

                'Update Camera Defaults
                Dim Updates As New UpdateCameraDefaults
                ' After the camera has reloaded its hard-coded defaults,
                ' UpdateCameraDefaults.defaults() is run so the application side is brought in
                ' line with the restored camera state.
                Updates.defaults()

                Cursor.Current = Cursors.Default
                TicMessage.PopupMsgBox("Factory Defaults Restored", 1000)

            End If
        Catch exceptError As SiLabsException

            Cursor.Current = Cursors.Default
            MsgBox(exceptError.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))

        End Try

    End Sub

    ''' <summary>
    ''' Sends four dynamic calibration rates to the camera. Each rate must be even, because it is
    ''' transmitted as half the displayed value.
    ''' </summary>
    Private Sub btnUpdateDynCalRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateDynCalRate.Click
        '************************************************************************************************
        '*	Name:		btnUpdateDynCalRate_Click
        '*	Descrption:	update dynamic calibration rate values
        '*	Parameters:	(ByVal sender As System.Object, _
        '               ByVal e As System.EventArgs)
        '*	Returns:	VOID
        '************************************************************************************************
        Try
            ' Range errors are checked before the evenness test, so an out-of-range value is
            ' always reported as a range problem even if it is also odd.
            If numDynCalRate1.IsOutofRange Or numDynCalRate2.IsOutofRange Or _
            numDynCalRate3.IsOutofRange Or numDynCalRate4.IsOutofRange Then

                btnUpdateDynCalRate.BalloonTitle = "Cannot Proceed Value(s) Out of Range"
                btnUpdateDynCalRate.BalloonContent = "Change value(s) that are showing error state."
                btnUpdateDynCalRate.showBalloonHelp()
                Exit Sub
            ElseIf (((numDynCalRate1.Value Mod 2) <> 0) Or ((numDynCalRate2.Value Mod 2) <> 0) Or _
                        ((numDynCalRate3.Value Mod 2) <> 0) Or ((numDynCalRate4.Value Mod 2) <> 0)) Then

                ' The step size of 2 appears here, in the Mod 2 tests above and in the divisions
                ' below, so all of these places must change together.
                btnUpdateDynCalRate.BalloonTitle = "Cannot Proceed Rate(s) must be in steps of " & 2.ToString & " only"
                btnUpdateDynCalRate.BalloonContent = "Change appropraite rate(s)."
                btnUpdateDynCalRate.showBalloonHelp()
                Exit Sub
            Else

                Cursor.Current = Cursors.WaitCursor
                ' Each displayed rate is halved before sending. For example, spinner values 10, 4,
                ' 2 and 20 are sent as 5, 2, 1 and 10. The evenness check above guarantees that
                ' each division is exact.
                TicCmdObj.setDynamicCalRate(numDynCalRate1.Value / 2, numDynCalRate2.Value / 2, _
                                            numDynCalRate3.Value / 2, numDynCalRate4.Value / 2)
                Cursor.Current = Cursors.Default
                TicMessage.PopupMsgBox("Updated.", 1000)
                ' No save is issued here, so the balloon warns that the rates are volatile until
                ' the settings are saved permanently.
                btnUpdateDynCalRate.BalloonTitle = "Dynamic Calibration Rates will not be retained after power down."
                btnUpdateDynCalRate.BalloonContent = "Select Save Settings Permanently to retain settings after power down"
                btnUpdateDynCalRate.showBalloonHelp()

            End If
        Catch exceptError As SiLabsException
            MsgBox(exceptError.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub

    ''' <summary>
    ''' Writes the Vfid and skimming bias levels and the Peltier set point together, then the
    ''' integration time, and finally re-reads calibration settings into the form.
    ''' </summary>
    Private Sub btnCalibVoltsWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalibVoltsWrite.Click
        '************************************************************************************************
        '*	Name:		btnCalibVoltsWrite_Click
        '*	Descrption:	Set bias levels, peltier set point and integration time
        '*	Parameters:	(ByVal sender As System.Object, _
        '               ByVal e As System.EventArgs)
        '*	Returns:	VOID
        '************************************************************************************************

        Try

            ' Only the three numeric controls are validated. The integration time comes from
            ' option buttons and has no out-of-range state.
            If numVfid.IsOutofRange Or numVSkimming.IsOutofRange Or numPeltier_set_point.IsOutofRange Then
                btnCalibVoltsWrite.BalloonTitle = "Cannot Proceed Value(s) Out of Range"
                btnCalibVoltsWrite.BalloonContent = "Change value(s) that are showing error state."
                btnCalibVoltsWrite.showBalloonHelp()
                Exit Sub
            End If

            ' The three values are sent as Counts rather than Value, so the camera receives the
            ' controls' count representation, not the displayed units.
            Cursor.Current = Cursors.WaitCursor
            'Set and save Vfid, vskim, peltier set point All the values in counts
            TicCmdObj.setBiasLevels(numVfid.Counts, numVSkimming.Counts, numPeltier_set_point.Counts)

            'setting the integration time for the camera through radio button input
            TicCmdObj.setIntegrationTime(optCalIntLong.Checked)

            ' Integration time is long when optCalIntLong is checked and short otherwise.
            Cursor.Current = Cursors.Default

            ' Re-reads calibration settings after the write so that the controls show what the
            ' camera now holds. It is called with Nothing, as btnChangeMode_Click also does.
            readCalibrationSettings(Nothing)
            TicMessage.PopupMsgBox("Settings successfully applied to the Camera.", 1000)

        Catch exceptError As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(exceptError.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub

    ''' <summary>
    ''' Responds only to a right-click while kill pixel mode is not active, that is, while the enter
    ''' button is still enabled.
    ''' </summary>
    Private Sub killPixDataGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles killPixDataGrid.MouseDown

        If e.Button = Global.System.Windows.Forms.MouseButtons.Right And cmdEnterCorrection.Enabled = True Then

        End If

    End Sub

    ''' <summary>
    ''' Reloads every tab from the camera. Passing Nothing to refreshTabs is the camera-sourced
    ''' case, in contrast to mItemOpenFile_Click, which passes a loaded ParameterStore.
    ''' </summary>
    Private Sub mItemRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItemRefresh.Click
        ' Overwrite control settings with current settings from camera.
        refreshTabs(engineeringTab, Nothing)

        'Inform the user on action taken
        TicMessage.PopupMsgBox("Settings read from the Camera.", 1000)

    End Sub

    ''' <summary>
    ''' Loads a saved XML settings file into a ParameterStore and uses it to populate the
    ''' engineering tabs. The camera itself is not written here.
    ''' </summary>
    Private Sub mItemOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItemOpenFile.Click
        Dim OpenFileDialog As New OpenFileDialog
        Dim result As DialogResult
        Dim camera As New ParameterStore
        Dim settings As New XmlSettings

        ' Instantiate the dialog box
        OpenFileDialog.RestoreDirectory = True
        ' RestoreDirectory makes the dialog put the process current directory back afterwards, so
        ' browsing does not change relative paths used elsewhere.
        OpenFileDialog.DefaultExt = "xml"
        OpenFileDialog.Title = "Open Settings File"
        OpenFileDialog.Filter = "XML files (*.xml)|*.xml"


        ' Show the dialog box
        result = OpenFileDialog.ShowDialog()

        ' Process input if the user clicked OK.
        If result = Windows.Forms.DialogResult.OK Then
            ' Repaints the form so the area behind the closed dialog is redrawn before the load
            ' runs.
            Me.Refresh()

            ' Process input into camera parameters object
            Try
                ' load fills the camera object in place, and the same object is then handed to
                ' refreshTabs.
                settings.load(OpenFileDialog.FileName.ToString, camera)

                ' Set current engineeering settings
                refreshTabs(engineeringTab, camera)

                ' Dispaly success message
                Dim lRes As MsgBoxResult = MsgBox("Settings Loaded.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Settings")

            Catch ex As Exception

                ' Any exception, not only SiLabsException, ends with the same generic "Could not
                ' open" message. In that case the tabs are not refreshed.
                Dim lRes As MsgBoxResult = MsgBox("Could not open selected file", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Error")

            End Try

        End If


    End Sub
    ''' <summary>
    ''' Snapshots the camera's current display, calibration, DSP, mode and temperature parameters
    ''' into a ParameterStore and writes it out as XML.
    ''' </summary>
    Private Sub mItemSaveFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItemSaveFile.Click
        Dim SaveFileDialog As New SaveFileDialog
        Dim result As DialogResult
        ' settings and camera are created only after the user confirms the dialog, so cancelling
        ' performs no camera reads.
        Dim settings As XmlSettings
        Dim camera As ParameterStore

        Try
            ' Instantiate the dialog box
            SaveFileDialog.RestoreDirectory = True
            ' AddExtension appends the .xml extension from the filter when the user types a name
            ' without one.
            SaveFileDialog.AddExtension = True
            SaveFileDialog.Title = "Save Settings"
            SaveFileDialog.Filter = "XML files (*.xml)|*.xml"


            ' Show the dialog box
            result = SaveFileDialog.ShowDialog()

            ' Process input if the user clicked OK.
            If result = Windows.Forms.DialogResult.OK Then
                Me.Refresh()

                ' Store settings
                Cursor.Current = Cursors.WaitCursor
                ' Each parameter group of the new store is refreshed from the camera before
                ' saving. A group that was not refreshed would be written with whatever the new
                ' ParameterStore holds on construction.
                camera = New ParameterStore

                'Call this function to update the global object in apps space
                camera.DisplaySettings = TicCmdObj.getDisplaySettings(False)
                camera.CalibrationParameters.refresh()
                camera.DSPParameters.refresh()
                camera.ModeParameters.refresh()
                camera.TemperatureParameters.refresh()

                settings = New XmlSettings()
                ' The wait cursor is cleared before writing the file, so it covers only the camera
                ' reads.
                Cursor.Current = Cursors.Default
                settings.save(SaveFileDialog.FileName.ToString, camera)

                Dim lRes As MsgBoxResult = MsgBox("Settings Saved.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Settings")
            End If

        Catch exceptError As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(exceptError.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    ''' <summary>
    ''' Forces the camera lens state. True is passed when the open-lens option is checked and False
    ''' otherwise.
    ''' </summary>
    Private Sub btnApplyLensState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyLensState.Click
        ' Send the data to the camera
        Try
            Cursor.Current = Cursors.WaitCursor

            'Change lens state through TicCmdObj
            TicCmdObj.forceLensState(optOpenLens.Checked)

            Cursor.Current = Cursors.Default

            TicMessage.PopupMsgBox("Settings successfully applied to the Camera.", 1000)

        Catch exceptError As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(exceptError.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    ''' <summary>
    ''' Locks the time spinners and disables the whole date/time group when no camera is connected.
    ''' When connected, the group's enabled state is left as it is.
    ''' </summary>
    Private Sub readTimeDate()
        'Reset the date/time if required
        enableClock(False)

        'If not connected to a camera disable the s/w calander/time
        If ConnectionState.CurrentState = ConnectionState.State.disconnected Then
            grpDateTime.Enabled = False
            Exit Sub
        End If

    End Sub

    ' Get the camera timing information

    Private Sub readRTCDateTime()

        ' Reads the camera's real-time clock into the shared rtc field and copies its time and
        ' date into the spinners and calendar.
        Try

            ' rtc is replaced here, so any date picked on the calendar but not yet sent is
            ' overwritten by the camera's clock.
            rtc = Notify.TicCmdObj.getRTC()

            numSeconds.Value = rtc.Seconds
            numHours.Value = rtc.Hours
            numMinutes.Value = rtc.Minutes
            ' SetDate can raise DateChanged, which writes the same year, month and day back into
            ' rtc.
            monthCalendar.SetDate(rtc.getDate)

        Catch exceptError As SiLabsException
            MsgBox(exceptError.ToString, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            ' On a read failure the PC clock option is clicked, so later timer ticks take their
            ' time from the computer instead of retrying the camera.
            optComputer.PerformClick()
        End Try

    End Sub


    ''' <summary>
    ''' Sends rtc to the camera after copying the time spinners into it. The year, month and day
    ''' already in rtc come from the calendar handlers or the last clock read.
    ''' </summary>
    Private Sub writeDateTime()
        'To write the date and time form to the ticbase on change in value

        Try
            Cursor.Current = Cursors.WaitCursor
            rtc.Seconds = numSeconds.Value
            rtc.Hours = numHours.Value
            rtc.Minutes = numMinutes.Value

            ' setRTC reports rejection through its Boolean result rather than an exception, so
            ' both outcomes get a popup here. Communication errors still arrive as
            ' SiLabsException.
            If TicCmdObj.setRTC(rtc) Then
                TicMessage.PopupMsgBox(LocRM.GetString("SavedToCamera"), 1000)
            Else
                TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDateErr"), 4000)
            End If

            Cursor.Current = Cursors.Default
        Catch exceptError As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(exceptError.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub

    ''' <summary>
    ''' Stores the selected date in the clock data on selection event fire of the Monthcalender
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub monthCalendar_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles monthCalendar.DateSelected
        ' Only the date parts are updated. Hours, minutes and seconds stay as they were until
        ' writeDateTime copies them from the spinners.
        rtc.Years = e.Start.Year
        rtc.Months = e.Start.Month
        rtc.Days = e.Start.Day
    End Sub

    ''' <summary>
    ''' Stores the changed date in the clock data on change event fire of the Monthcalender
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub monthCalendar_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles monthCalendar.DateChanged
        ' Same update as DateSelected. Handling DateChanged as well keeps rtc in step when the
        ' date changes by keyboard or by SetDate, not just by a click.
        rtc.Years = e.Start.Year
        rtc.Months = e.Start.Month
        rtc.Days = e.Start.Day
    End Sub

    ''' <summary>
    ''' Runs while live update is on. Each tick refreshes rtc from the PC clock or the camera,
    ''' depending on optComputer, then redraws the clock controls from rtc.
    ''' </summary>
    Private Sub timerRTC_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerRTC.Tick
        If optComputer.Checked Then
            rtc = Utilities.Time.PC.readCurrentTime()
        Else
            Try

                ' readRTCDateTime handles SiLabsException itself, so this Catch sees only other
                ' exceptions. It switches to PC time and leaves before the controls are updated.
                readRTCDateTime()

            Catch excp As Exception
                optComputer.PerformClick()
                MsgBox(LocRM.GetString("MsgBoxTimeNotSet"), MsgBoxStyle.Exclamation, LocRM.GetString("ApplicationName"))
                Exit Sub
            End Try
        End If

        ' In the camera branch this repeats the control update readRTCDateTime has already done.
        ' In the PC branch it is the only place the controls are updated.
        updateClockControl()

    End Sub

    ''' <summary>
    ''' Copies rtc onto the time spinners and calendar. It is public, so code outside this form can
    ''' also push rtc to the display.
    ''' </summary>
    Public Sub updateClockControl()
        numSeconds.Value = rtc.Seconds
        numHours.Value = rtc.Hours
        numMinutes.Value = rtc.Minutes
        monthCalendar.SetDate(rtc.getDate)
    End Sub

    ''' <summary>
    ''' controls the display on hte engineering tab for the calibration date and times
    ''' </summary>
    Private Sub chUpdate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chUpdate.CheckedChanged


        ' While live update is on, the time spinners are locked because each tick would overwrite
        ' any manual edit. Turning it off unlocks them and stops the timer, so the shown time
        ' stays fixed for editing.
        If chUpdate.Checked Then
            enableClock(False)
            timerRTC.Enabled = True
            timerRTC.Start()
        Else
            enableClock(True)
            timerRTC.Stop()
            timerRTC.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Only the hour, minute and second spinners are affected. The calendar stays usable in both
    ''' states.
    ''' </summary>
    Private Sub enableClock(ByVal enable As Boolean)
        numSeconds.Enabled = enable
        numHours.Enabled = enable
        numMinutes.Enabled = enable
    End Sub

    ''' <summary>
    ''' Sets the form's own Cursor property back to the default when the form starts closing. This
    ''' is separate from the Cursor.Current changes the other handlers make.
    ''' </summary>
    Private Sub resetCursorOnClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Set form's disp.cursor back to default status
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Sends the date and time currently held in rtc and shown in the spinners to the camera.
    ''' </summary>
    Private Sub btnSendDateTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendDateTime.Click
        ' this methdo will write the time/dats back to the imager

        writeDateTime()

    End Sub

    ''' <summary>
    ''' Switches the camera mode to the combo box's selected index, then re-reads calibration
    ''' settings, since the mode change can alter them.
    ''' </summary>
    Private Sub btnChangeMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeMode.Click
        ' Send the data to the camera
        Try
            Cursor.Current = Cursors.WaitCursor

            'Change camera mode through TicCmdObj
            TicCmdObj.setCameraMode(cmbModeChange.SelectedIndex)

            Cursor.Current = Cursors.Default
            readCalibrationSettings(Nothing)
            TicMessage.PopupMsgBox("Settings successfully applied to the Camera.", 1000)

        Catch exceptError As SiLabsException
            Cursor.Current = Cursors.Default
            If exceptError.getReason = SiLabsException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(exceptError.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If
        End Try
    End Sub

    Private Sub cmbDisplaySettings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDisplaySettings.SelectedIndexChanged
        ' Index 1 selects file-based display settings. Every other index, including -1 when
        ' nothing is selected, reads them as not file-based.
        Dim fileBased As Boolean = CBool(IIf(cmbDisplaySettings.SelectedIndex = 1, True, False))

        readDisplaySettings(Nothing, fileBased)
    End Sub

#Region " Log "

    ''' <summary>
    ''' The menu item's check mark is flipped by hand, and Log.Enabled is always set to the new
    ''' check state so the two stay in step.
    ''' </summary>
    Private Sub mItmEnableLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmEnableLog.Click
        If mItmEnableLog.Checked Then
            mItmEnableLog.Checked = False
            Log.Enabled = False
        Else
            mItmEnableLog.Checked = True
            Log.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the application log window, creating it on first use and reusing the same instance
    ''' after that.
    ''' </summary>
    Private Sub mItmLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmLog.Click
        'Update current view
        Refresh()

        'Disp the application log
        If frmViewLog Is Nothing Then
            frmViewLog = New frmViewLog()
        End If

        ' Setting TopMost to True and then False brings the log window in front of other windows
        ' without keeping it pinned above them.
        frmViewLog.TopMost = True
        frmViewLog.Show()
        frmViewLog.TopMost = False
    End Sub
#End Region

#End Region

#End Region

End Class
