' Event handlers and helpers of the engineering form that send camera settings through
' Notify.TicCmdObj in four areas: operating modes, DSP parameters, display settings and factory
' calibration. The bulk write handlers first check their range-limited inputs. If any input is out
' of range they show balloon help and return before sending anything. Otherwise they send the
' commands under a wait cursor and then reread the camera's values into the form. Display settings
' go through the form-level settings object: readDisplaySettings loads it and the controls,
' writeDisplaySettings copies the controls back into it and sends it compiled, and saveSettings
' persists the chosen set after a successful write. A SiLabsException with reason NAK_RECEIVED is
' reported as an out-of-range value; any other reason shows the full exception text.
Imports TIC.SerialComms
Imports System.Collections
Imports TIC.Utilities

Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form

#Region " Modes "

    ''' <summary>Writes all mode values from the display to the Tic via the Ticlib and writes the CurrentMode Value to the Camera.</summary>
    Private Sub btnModeWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModeWrite.Click

        ' Refreshed only after validation passes, so that its CurrentMode can choose which mode's
        ' FID and SKIM counts are sent as the live bias levels.
        Dim newModeParams As New ModeParameters

        Try

            ' Or, not OrElse, is used here, so all eight range checks are evaluated. If any one of
            ' them is true the handler returns before any command goes out, and the camera never
            ' receives a partial set of mode values.
            If FidMode0.IsOutofRange Or FidMode1.IsOutofRange Or FidMode2.IsOutofRange Or FidMode3.IsOutofRange Or _
                SkimMode0.IsOutofRange Or SkimMode1.IsOutofRange Or SkimMode2.IsOutofRange Or SkimMode3.IsOutofRange Then
                btnModeWrite.BalloonTitle = "Cannot Proceed Value(s) Out of Range"
                btnModeWrite.BalloonContent = "Change value(s) that are showing error state."
                btnModeWrite.showBalloonHelp()
                Exit Sub
            End If

            newModeParams.refresh()

            Cursor.Current = Cursors.WaitCursor

            ' The integration flags, FID counts and SKIM counts are written for all four modes, in
            ' that order, before the bias levels for the current mode alone. Each radio button
            ' passes True for long integration in the mode with the same index.
            Notify.TicCmdObj.setIntegrationAllModes(rdLong_int_mode_0.Checked, rdLong_int_mode_1.Checked, rdLong_int_mode_2.Checked, rdLong_int_mode_3.Checked)
            Notify.TicCmdObj.setFIDAllModes(FidMode0.Counts, FidMode1.Counts, FidMode2.Counts, FidMode3.Counts)
            Notify.TicCmdObj.setSKIMAllModes(SkimMode0.Counts, SkimMode1.Counts, SkimMode2.Counts, SkimMode3.Counts)

            ' Only modes 0 to 3 have a case. Any other CurrentMode sends no bias levels, although
            ' the per-mode tables above have already been written. For example, CurrentMode 2
            ' sends the FidMode2 and SkimMode2 counts together with the Peltier set point.
            Select Case newModeParams.CurrentMode
                Case 0
                    ' If Counts holds a fractional value, Convert.ToInt32 rounds it to the nearest
                    ' whole number, with halves going to the even neighbour, rather than
                    ' truncating it.
                    Notify.TicCmdObj.setBiasLevels(Convert.ToInt32(FidMode0.Counts), Convert.ToInt32(SkimMode0.Counts), Convert.ToInt32(numPeltier_set_point.Counts))
                Case 1
                    Notify.TicCmdObj.setBiasLevels(Convert.ToInt32(FidMode1.Counts), Convert.ToInt32(SkimMode1.Counts), Convert.ToInt32(numPeltier_set_point.Counts))
                Case 2
                    Notify.TicCmdObj.setBiasLevels(Convert.ToInt32(FidMode2.Counts), Convert.ToInt32(SkimMode2.Counts), Convert.ToInt32(numPeltier_set_point.Counts))
                Case 3
                    Notify.TicCmdObj.setBiasLevels(Convert.ToInt32(FidMode3.Counts), Convert.ToInt32(SkimMode3.Counts), Convert.ToInt32(numPeltier_set_point.Counts))
            End Select

            Cursor.Current = Cursors.Default

            ' Rereading after the write makes the form show what the camera actually holds, not
            ' what was typed.
            readModeSettings()

            TicMessage.PopupMsgBox("Settings successfully applied to the Camera.", 1000)

        Catch ex As SiLabsException
            Cursor.Current = Cursors.Default
            ' The commands are sent one after another. When one fails, the commands before it may
            ' already have been applied, even though this message is shown.
            If ex.getReason = SiLabsException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If
        End Try

    End Sub

    ''' <summary>Writes the CurrentMode Value to the Camera.</summary>
    Private Sub btnModesApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModesApply.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            ' SelectedIndex is passed directly as the mode number, so the combo items must be in
            ' mode order starting at 0.
            Notify.TicCmdObj.setCameraMode(cmbModes.SelectedIndex)

            Cursor.Current = Cursors.Default

            ' The form is reloaded from the camera so that it reflects the mode the camera
            ' accepted.
            readModeSettings()

            TicMessage.PopupMsgBox("Settings successfully applied to the Camera.", 1000)

        Catch ex As SiLabsException
            Cursor.Current = Cursors.Default
            If ex.getReason = SiLabsException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If

        End Try
    End Sub

    ''' <summary>Toggles Auto Sensitivity setting, DSP Polling and DSP Soft Reset.</summary>
    Private Sub btnModesSensitivity_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModesSensitivity.Click
        ' The three checkbox states are passed through unchanged; setSensitivity performs the
        ' write and its own error handling.
        setSensitivity(chSensitivity_mode_auto.Checked, chDspPolling.Checked, chDspReset.Checked)
    End Sub

#End Region

#Region " DSP "

    ''' <summary>Writes all DSP values from the display to the Tic via the Ticlib.</summary>
    Private Sub btnDspWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDspWrite.Click

        ' Each position in this list is a fixed word number expected by setDspParameters, so the
        ' order of the Add calls below must not change.
        Dim list As New ArrayList
        Dim status As Integer = 0

        ' This guard also covers the four colour temperature words, even though they are sent by
        ' their own call rather than in the list.
        If numMode0_Offset_LG.IsOutofRange Or numMode0_Offset_HG.IsOutofRange Or numMode0_Adjust_LG.IsOutofRange Or numMode0_Adjust_HG.IsOutofRange Or numMode0_Upper_Threshold.IsOutofRange Or numMode1_Upper_Threshold.IsOutofRange Or numMode2_Upper_Threshold.IsOutofRange Or _
            numMode2_Return_Threshold.IsOutofRange Or numMode1_Return_Threshold.IsOutofRange Or numMode0_Return_Threshold.IsOutofRange Or numPixCount_Zone1.IsOutofRange Or numPixCount_Zone0.IsOutofRange Or numCentreArea_indication.IsOutofRange Or numSpotArea_indication.IsOutofRange Or numSpatialFilterMode.IsOutofRange Or numTemporalFilterMode.IsOutofRange Or numGammaFilterMode.IsOutofRange Or numTempColWord0.IsOutofRange Or numTempColWord1.IsOutofRange Or numTempColWord2.IsOutofRange Or numTempColWord3.IsOutofRange Then
            btnDspWrite.BalloonTitle = "Cannot Proceed Value(s) Out of Range"
            btnDspWrite.BalloonContent = "Change value(s) that are showing error state."
            btnDspWrite.showBalloonHelp()
            Exit Sub
        End If

        ' Six checkboxes are packed into status as bit flags: 1 for correction tables, 2 for dead
        ' pixel correction, 4 for range optimisation, 8 for the spatial filter, 16 for the
        ' temporal filter and 32 for gamma. For example, correction tables plus the spatial filter
        ' give 1 + 8 = 9. IIf returns Object, so each value is added as a Double and stored back
        ' into the Integer; because the values are whole numbers, the sum stays exact.
        status += IIf(ch_use_correction_tables.Checked, 1.0, 0)
        status += IIf(ch_enable_dead_pixel_correction.Checked, 2.0, 0)
        status += IIf(ch_enable_range_optimisation.Checked, 4.0, 0)
        status += IIf(ch_spatialFilterEnabled.Checked, 8.0, 0)
        status += IIf(ch_temporalFilterEnabled.Checked, 16.0, 0)
        status += IIf(ch_GammaFilterEnabled.Checked, 32.0, 0)

        'dsp settings
        list.Add(Convert.ToInt32(numMode0_Offset_LG.Value))               'word 0
        list.Add(Convert.ToInt32(numMode0_Offset_HG.Value))               'word 1
        list.Add(Convert.ToInt32(numMode0_Adjust_LG.Value))               'word 2
        list.Add(Convert.ToInt32(numMode0_Adjust_HG.Value))               'word 3
        list.Add(Convert.ToInt32(numMode0_Upper_Threshold.Value))         'word 4
        list.Add(Convert.ToInt32(numMode1_Upper_Threshold.Value))         'word 5
        list.Add(Convert.ToInt32(numMode2_Upper_Threshold.Value))         'word 6
        list.Add(Convert.ToInt32(numMode2_Return_Threshold.Value))        'word 7
        list.Add(Convert.ToInt32(numMode1_Return_Threshold.Value))        'word 8
        list.Add(Convert.ToInt32(numMode0_Return_Threshold.Value))        'word 9
        list.Add(Convert.ToInt32(numPixCount_Zone1.Value))                'word 10
        list.Add(Convert.ToInt32(numPixCount_Zone0.Value))                'word 11
        list.Add(Convert.ToInt32(numCentreArea_indication.Value))         'word 12
        list.Add(Convert.ToInt32(numSpotArea_indication.Value))           'word 13
        list.Add(status)                                                  'word 14
        'filters
        list.Add(Convert.ToInt32(numSpatialFilterMode.Value))             'word 15
        list.Add(Convert.ToInt32(numTemporalFilterMode.Value))            'word 16
        list.Add(Convert.ToInt32(numGammaFilterMode.Value))               'word 17

        Try
            Cursor.Current = Cursors.WaitCursor

            ' The same enable flags reach the camera twice: packed into word 14 through
            ' setDspParameters, and then individually through the calls that follow. A NAK on any
            ' later call can leave the earlier ones already applied.
            Notify.TicCmdObj.setDspParameters(list)
            Notify.TicCmdObj.setSpatialFilter(ch_spatialFilterEnabled.Checked, Convert.ToInt32(numSpatialFilterMode.Value))
            Notify.TicCmdObj.setTemporalFilter(ch_temporalFilterEnabled.Checked, Convert.ToInt32(numTemporalFilterMode.Value))
            Notify.TicCmdObj.setGamma(ch_GammaFilterEnabled.Checked, Convert.ToInt32(numGammaFilterMode.Value))
            Notify.TicCmdObj.setDeadPixelStatus(ch_enable_dead_pixel_correction.Checked)
            Notify.TicCmdObj.setRangeOptimisation(ch_enable_range_optimisation.Checked)
            Notify.TicCmdObj.setCorrectionTable(ch_use_correction_tables.Checked)
            Notify.TicCmdObj.setColourTempParameters(Convert.ToInt32(numTempColWord0.Value), Convert.ToInt32(numTempColWord1.Value), Convert.ToInt32(numTempColWord2.Value), Convert.ToInt32(numTempColWord3.Value))

            Cursor.Current = Cursors.Default

            ' Nothing is passed as the store, so the DSP values are reread from the camera rather
            ' than taken from a saved store.
            readDspSettings(Nothing)

            TicMessage.PopupMsgBox("Settings successfully applied to the Camera.", 1000)

        Catch ex As SiLabsException
            If ex.getReason = SiLabsException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If
        End Try

    End Sub

#End Region

#Region " Display "

    ''' <summary>Reads Display Settings from the Tic via the Ticlib and writes settings to the Display.</summary>
    Private Sub readDisplaySettings(ByVal store As ParameterStore, ByVal customer As Boolean)

        ' In the customer view the copy button is hidden and the authorisation group is disabled,
        ' so authorisation ticks cannot be changed there. The factory view exposes both and labels
        ' the copy button for saving into the customer set.
        If customer Then
            btnCopyDisplaySettings.Visible = False
            grpAuthorisation.Enabled = False
        Else
            grpAuthorisation.Enabled = True
            btnCopyDisplaySettings.Visible = True
            btnCopyDisplaySettings.Text = "Permanently Save as Customer Settings"
        End If

        Try
            Cursor.Current = Cursors.WaitCursor

            ' With no store, the chosen set is read from the camera; otherwise it comes from the
            ' store without a camera read. Either way the result replaces the form-level settings
            ' that writeDisplaySettings later fills and sends.
            If store Is Nothing Then
                settings = Notify.TicCmdObj.getDisplaySettings(customer)
            Else
                settings = store.DisplaySettings
            End If

            chDateTimeVisible.Checked = settings.DateTime
            chAmbTempVisible.Checked = settings.AmbientSensor
            chSpotTempVisible.Checked = settings.SpotSensor
            chTempBarVisible.Checked = settings.TempBar
            chSplash.Checked = settings.CustomSplash
            chUSDate.Checked = settings.DateFormatUS
            ' Each option button is set from its own equality test, so a TempUnits value that
            ' matches neither unit leaves both buttons unchecked.
            optCelUnits.Checked = IIf(settings.TempUnits = DisplaySettings.TEMP_UNITS.CENTIGRADE, True, False)
            optFahrUnits.Checked = IIf(settings.TempUnits = DisplaySettings.TEMP_UNITS.FAHRENHEIT, True, False)
            ' ColourTheme here, and Brightness below, are used directly as combo indices, so their
            ' values must lie within the combo's item count.
            cmbColourThemes.SelectedIndex = settings.ColourTheme
            ' BLACK maps to index 0 and every other colour maps to index 1. writeDisplaySettings
            ' maps back with index 1 giving WHITE and anything else giving BLACK.
            cmbTextColour.SelectedIndex = IIf(settings.TextColour = DisplaySettings.COLOUR.BLACK, 0, 1)
            cmbBrightness.SelectedIndex = settings.Brightness
            chZoomx2.Checked = settings.ZoomX2
            chAuthAmbient.Checked = settings.AmbientSensorAuthorisation
            chAuthDate.Checked = settings.DateTimeAuthorisation
            chAuthSpot.Checked = settings.SpotSensorAuthorisation
            chAuthZoomx2.Checked = settings.ZoomX2Authorisation
            chModeSymbolAuthorisation.Checked = settings.ModeSymbolAuthorisation
            chIRColourSchemeAuthorisation.Checked = settings.IRColourSchemeAuthorisation
            chIRImageScrollAuthorisation.Checked = settings.IRImageScrollAuthorisation

            ' Each visibility checkbox is enabled only when its matching authorisation is set in
            ' the loaded settings. The factory view can still tick authorisations without
            ' re-enabling these boxes until the next read.
            chDateTimeVisible.Enabled = settings.DateTimeAuthorisation
            chAmbTempVisible.Enabled = settings.AmbientSensorAuthorisation
            chSpotTempVisible.Enabled = settings.SpotSensorAuthorisation
            chZoomx2.Enabled = settings.ZoomX2Authorisation

            Cursor.Current = Cursors.Default
        Catch ex As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

    End Sub

    Private Sub btnDisplayTempWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDisplayTempWrite.Click
        ' Index 0 selects the factory set (customer False); any other index selects the customer
        ' set.
        TempStoreDisplaySettings(IIf(cmbDisplaySettings.SelectedIndex = 0, False, True))
    End Sub

    Private Sub btnDisplayPermWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDisplayPermWrite.Click
        PermStoreDisplaySettings(IIf(cmbDisplaySettings.SelectedIndex = 0, False, True))
    End Sub

    Private Sub btnCopyDisplaySettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopyDisplaySettings.Click
        ' The mapping here is the reverse of the one used by the other two buttons. With the
        ' factory view at index 0, the form values are written and saved permanently into the
        ' customer set.
        PermStoreDisplaySettings(IIf(cmbDisplaySettings.SelectedIndex = 0, True, False))
    End Sub

    Private Sub PermStoreDisplaySettings(ByVal customer As Boolean)
        ' The form is repainted first so that the pressed button and any pending edits are drawn
        ' before the blocking serial calls begin.
        Me.Refresh()
        ' The values are written first and then saved only if the write succeeded, so the
        ' save persists what was just sent.
        If writeDisplaySettings(customer) Then
            saveSettings(customer)
        End If
        ' The factory-set balloon is shown whether or not the write succeeded.
        If Not customer Then
            btnDisplayPermWrite.BalloonTitle = "Factory Settings"
            btnDisplayPermWrite.BalloonContent = "These settings will not be visually shown on the Camera." & vbCrLf & "For this task switch to Customer Settings."
            btnDisplayPermWrite.showBalloonHelp()
        End If
        ' The tabs are reloaded after the write so that the form matches the camera.
        refreshTabs(engineeringTab, Nothing)
    End Sub

    Private Sub TempStoreDisplaySettings(ByVal customer As Boolean)
        Me.Refresh()
        ' The Boolean result is ignored and no saveSettings call follows, unlike
        ' PermStoreDisplaySettings.
        writeDisplaySettings(customer)
        If Not customer Then
            btnDisplayTempWrite.BalloonTitle = "Factory Settings"
            btnDisplayTempWrite.BalloonContent = "These settings will not be visually shown on the Camera." & vbCrLf & "For this task switch to Customer Settings."
            btnDisplayTempWrite.showBalloonHelp()
        End If
        refreshTabs(engineeringTab, Nothing)
    End Sub

    ''' <summary>Writes display settings from the display to the Tic via the Ticlib.</summary>
    ''' <returns>True when the camera took them.</returns>
    Private Function writeDisplaySettings(ByVal customer As Boolean) As Boolean
        ' The function result stays at its default of False unless setDisplaySettings returns
        ' without throwing. PermStoreDisplaySettings relies on this so that it saves only after an
        ' acknowledged write.
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Every mapped control is copied into the shared settings before compile. Any field
            ' not set below keeps whatever the last read loaded.
            settings.AmbientSensor = chAmbTempVisible.Checked
            settings.Brightness = cmbBrightness.SelectedIndex
            settings.ColourTheme = cmbColourThemes.SelectedIndex
            settings.CustomSplash = chSplash.Checked
            settings.DateFormatUS = chUSDate.Checked
            settings.DateTime = chDateTimeVisible.Checked
            settings.SpotSensor = chSpotTempVisible.Checked
            settings.TempBar = chTempBarVisible.Checked
            settings.TempUnits = IIf(optCelUnits.Checked = True, DisplaySettings.TEMP_UNITS.CENTIGRADE, DisplaySettings.TEMP_UNITS.FAHRENHEIT)
            settings.TextColour = IIf(cmbTextColour.SelectedIndex = 1, DisplaySettings.COLOUR.WHITE, DisplaySettings.COLOUR.BLACK)
            settings.ZoomX2 = chZoomx2.Checked
            ' ZoomX4 and its authorisation are always sent as off, whatever was loaded.
            settings.ZoomX4 = False
            settings.IRColourSchemeAuthorisation = chIRColourSchemeAuthorisation.Checked
            settings.IRImageScrollAuthorisation = chIRImageScrollAuthorisation.Checked
            settings.ModeSymbolAuthorisation = chModeSymbolAuthorisation.Checked
            settings.AmbientSensorAuthorisation = chAuthAmbient.Checked
            settings.DateTimeAuthorisation = chAuthDate.Checked
            settings.SpotSensorAuthorisation = chAuthSpot.Checked
            settings.ZoomX2Authorisation = chAuthZoomx2.Checked
            settings.ZoomX4Authorisation = False

            ' compile turns settings into the payload, and customer chooses whether the customer
            ' set or the factory set receives it.
            Notify.TicCmdObj.setDisplaySettings(customer, settings.compile())
            writeDisplaySettings = True

            Cursor.Current = Cursors.Default

            TicMessage.PopupMsgBox("Acknowledged by Camera.", 1000)

        Catch ex As SiLabsException
            If ex.getReason = SiLabsException.Reason.NAK_RECEIVED Then
                MsgBox("Value out of range.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Else
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End If
        End Try
    End Function

    ''' <summary>Saves Display Settings to EEPROM via the Ticlib.</summary>
    Public Sub saveSettings(ByVal customer As Boolean)
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Persists the chosen display set. PermStoreDisplaySettings calls this only after
            ' writeDisplaySettings has returned True.
            Notify.TicCmdObj.saveDisplaySettings(customer)

            Cursor.Current = Cursors.Default

        Catch ex As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    ''' <summary>Restores Factory Display Defaults.</summary>
    Private Sub btnDisplayRestoreDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDisplayRestoreDefault.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Both sets are restored, the factory set first and then the customer set.
            Notify.TicCmdObj.restoreDisplayDefaults(False)
            Notify.TicCmdObj.restoreDisplayDefaults(True) 'defaults to customer defaults

            settings = Notify.TicCmdObj.getDisplaySettings(False)

            ' This reloads the settings object and the form from the camera for the selected
            ' store, replacing what was read just above. When the factory view is selected,
            ' the write that follows sends these form values to the factory store.
            readDisplaySettings(Nothing, IIf(cmbDisplaySettings.SelectedIndex = 1, True, False))

            'if factory defaults are checked force contents into factory store
            If cmbDisplaySettings.SelectedIndex <> 1 Then
                writeDisplaySettings(False)
            End If

            Cursor.Current = Cursors.Default

        Catch ex As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

#End Region

#Region " Calibration "

    ''' <summary>Forces a dynamic calibration on the Tic via the Ticlib.</summary>
    Private Sub btnDynamicCal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDynamicCal.Click
        ' No range check is needed here: the command carries no form values, only the request to
        ' calibrate.
        Try
            Cursor.Current = Cursors.WaitCursor

            Notify.TicCmdObj.forceDynamicCal()

            Cursor.Current = Cursors.Default

            TicMessage.PopupMsgBox("Acknowledged by Camera.", 1000)
        Catch ex As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    ''' <summary>
    ''' Initiate Factory Calibration Procedure for Current Mode.
    ''' </summary>
    Private Sub btnFactoryCal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFactoryCal.Click
        ' fac is assigned only in the first Try. A failure there exits the handler, so the later
        ' steps reach fac only after it was constructed.
        Dim fac As FactoryCalibrationTest
        Dim calibStatus As TicCommands.CAL_STATUS
        Dim modeParams As New ModeParameters()
        'display error if values entered are out of range
        If numCalibColdTemp.IsOutofRange Or numCalibHotTemp.IsOutofRange Then
            btnFactoryCal.BalloonTitle = "Cannot Proceed Value(s) Out of Range"
            btnFactoryCal.BalloonContent = "Change value(s) that are showing error state."
            btnFactoryCal.showBalloonHelp()
            Exit Sub
        End If
        'refresh details of modes
        modeParams.refresh()
        ' The mode 0 warning appears before the confirmation box, so the user sees it before
        ' choosing OK or Cancel.
        If (modeParams.CurrentMode = 0) Then
            TicMessage.PopupMsgBox("WARNING: Mode 0 Calibration Rates ALWAYS Saved Permanently.", 2000)
        End If
        'display a warning message box for the user if they want to perform the calibration
        If MsgBoxResult.Ok = MsgBox("Start Factory Calibration for Mode " & modeParams.CurrentMode & " ?", MsgBoxStyle.OkCancel, "Factory Calibration") Then
            ' A histogram the user switched on is removed before calibration starts.
            If userEnabledHistogram Then
                removeHistorgram()
            End If
            Me.Refresh()
            Cursor.Current = Cursors.WaitCursor
            Try
                ' The calibration temperatures are sent before calibration mode is entered. If
                ' either step throws, the handler exits without calling exitCalibration.
                Notify.TicCmdObj.setCalibTemps(Convert.ToInt32(numCalibColdTemp.Value), (Convert.ToInt32(numCalibHotTemp.Value)))
                'enter calibration mode
                fac = New FactoryCalibrationTest(FactoryCalibrationTest.Test_Type.engineering)
            Catch ex As SiLabsException
                Cursor.Current = Cursors.Default
                Log.write("Failed to enter Calibration Mode")
                MsgBox("Failed to enter Calibration Mode" & vbCrLf & "Calibration Cancelled.", MsgBoxStyle.Exclamation, "Error")
                Exit Sub
            End Try
            Try
                'process the calibration for the current mode.
                calibStatus = fac.processSceneSeq(modeParams.CurrentMode)
                If calibStatus <> TicCommands.CAL_STATUS.DSP_OK Then
                    Dim msg As String = "Calibration Failed "
                    msg += IIf(calibStatus = TicCommands.CAL_STATUS.DSP_BUSY, "due to DSP Busy Timeout", "because there were too many dead pixels.")
                    MsgBox(msg, MsgBoxStyle.Exclamation, "Error")
                    ' Calibration mode is left explicitly on each failure path of this stage,
                    ' before the handler returns.
                    fac.exitCalibration()
                    Exit Sub
                End If
            Catch ex As SiLabsException
                Cursor.Current = Cursors.Default
                Log.write("Failed to Process Scene")
                MsgBox("Failed to Process Scene" & vbCrLf & "Calibration Cancelled.", MsgBoxStyle.Exclamation, "Error")
                fac.exitCalibration()
                Exit Sub
            End Try
            'Exit calibration mode
            Try
                'have a look if we can read a status from the Tic
                If fac.exitCalibrationQuery(calibStatus) Then
                    If ((calibStatus = TicCommands.CAL_STATUS.DSP_BUSY) Or (calibStatus = TicCommands.CAL_STATUS.DSP_ERROR)) Then
                        Dim msg As String = "Calibration Failed "
                        msg += IIf(calibStatus = TicCommands.CAL_STATUS.DSP_BUSY, "due to DSP Busy Timeout", "because there were too many dead pixels.")
                        MsgBox(msg, MsgBoxStyle.Exclamation, "Error")
                    End If

                End If
            Catch ex As SiLabsException
                fac.exitCalibration()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Save the entered Cold and Hot Calibration Temperatures to the EEPROM via the Ticlib
    ''' </summary>
    Private Sub btnTempSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTempSave.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The same temperature call used before calibration is made here on its own, with no
            ' calibration afterwards.
            Notify.TicCmdObj.setCalibTemps(Convert.ToInt32(numCalibColdTemp.Value), (Convert.ToInt32(numCalibHotTemp.Value)))

            Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox("Data Saved.", 1000)

        Catch ex As SiLabsException
            Cursor.Current = Cursors.Default

            ' The exception detail is not shown here; the user sees only a fixed failure message.
            MsgBox("Failed to save Temperature data.", MsgBoxStyle.Exclamation, "Error")
        End Try
    End Sub

#End Region

End Class
