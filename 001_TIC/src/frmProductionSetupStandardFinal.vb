' Runs a production final-test screen where each button starts one check and marks its own verdict
' button pass or fail. Most handlers follow the same order: hide the verdict button, lock every
' test button through enableControls, run a modal dialog or device command, show the verdict, then
' unlock. The focus check is the most involved: it sets spatial filter mode 1 through
' setSpatialFilterMode2, zooms in, runs the focus dialog, zooms out and restores mode 2. Both
' clear-image buttons share clearImages, which erases stored images one at a time until the device
' reports none.
Imports TicControlLibrary
Public Class frmProductionSetupStandardFinal
    Dim formatTimer As TicControlLibrary.TicTimer
    Dim LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    Private Sub btnFinalTestStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalTestStart.Click
        Dim frmProductionSerialNumTest As New frmProductionSerialNumTest
        enableControls(False)
        Try
            btnStartVerdict.Visible = False
            frmProductionSerialNumTest.ShowDialog()
            ' Only a SiLabsException is caught here. It fails the verdict and shows the exception
            ' text, and the dialog is then disposed and the controls re-enabled after the Try.
            If frmProductionSerialNumTest.TestVerdict = True Then
                Utilities.Test.Pass.passTest(btnStartVerdict)
            Else
                Utilities.Test.Fail.failTest(btnStartVerdict)
            End If
        Catch ex As SiLabsException
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Error")
            Utilities.Test.Fail.failTest(btnStartVerdict)
        End Try
        frmProductionSerialNumTest.Dispose()
        enableControls(True)
    End Sub

    Private Sub btnFinalTestSelfTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalTestSelfTest.Click
        Dim frmProductionSelfTest As New frmProductionSelfTest
        btnSelfTestVerdict.Visible = False
        enableControls(False)
        frmProductionSelfTest.ShowDialog()
        ' Pass is read after ShowDialog returns, so it holds whatever the self-test dialog set
        ' before it closed.
        If frmProductionSelfTest.Pass Then
            Utilities.Test.Pass.passTest(btnSelfTestVerdict)
        Else
            Utilities.Test.Fail.failTest(btnSelfTestVerdict)
        End If
        enableControls(True)
    End Sub
    Private Sub btnFinalTestFocus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalTestFocus.Click

        Dim frmFocusTest As New frmProductionMeasureFocusTest
        Dim result As Boolean
        Dim player As New VideoPlayer()
        btnFocusVerdict.Visible = False
        'Set Spatial Filter Mode to 1
        Try
            ' False requests mode 1, or returns at once if the device is already in mode 1. Any
            ' exception here skips the zoom and the dialog and fails the verdict.
            setSpatialFilterMode2(False)
            result = True
        Catch ex As Exception
            result = False
        End Try

        If result = True Then

            player.launch()
            ' zoom reports a SiLabsException as False rather than throwing, so a failed zoom-in
            ' skips the dialog and fails the verdict.
            If zoom(True) = True Then
                enableControls(False)

                'Launch Focus VerificationTest
                frmFocusTest.ShowDialog()
                If frmFocusTest.TestResult = True Then
                    result = True

                Else
                    result = False

                End If
                enableControls(True)
            Else : result = False

                'Zoom In Failed Do not run test
            End If
            ' Zoom-out runs even when zoom-in failed, and its return value does not affect the
            ' verdict.
            zoom(False)

            ' Mode 2 is restored whether or not the focus test passed, so the camera is not left in
            ' mode 1. Failing to restore it fails the verdict.
            'Reset Spatial Filter Mode to 2
            Try
                setSpatialFilterMode2(True)
            Catch ex As Exception
                result = False
            End Try

        End If
        ' The verdict passes only if mode 1 was set, zoom-in succeeded, the dialog's TestResult
        ' was True and restoring mode 2 did not throw.
        If result = True Then
            Utilities.Test.Pass.passTest(btnFocusVerdict)
        Else
            Utilities.Test.Fail.failTest(btnFocusVerdict)
        End If
        frmFocusTest.Dispose()
    End Sub

    ''' <summary>
    ''' Resends the full DSP parameter list with the device's current values, changing only the
    ''' spatial filter enable and mode. It then applies the spatial filter and saves the settings.
    ''' True selects mode 2 with the filter enabled, and False selects mode 1 with it disabled.
    ''' </summary>
    Public Sub setSpatialFilterMode2(ByVal spatialFilterMode2 As Boolean)
        Dim dspParams As New ArrayList
        Dim l_DSPParameters As New DSPParameters
        Dim DspMode As Integer = 0
        ' refresh runs before any field is read, so the list is built from current values rather
        ' than defaults.
        l_DSPParameters.refresh()

        ' A request for mode 1 when the setting is already 1 sends nothing, shows no popup and
        ' saves nothing. A request for mode 2 is always sent, even if mode 2 is already set.
        If l_DSPParameters.Spatial_filter_mode_setting = 1 And spatialFilterMode2 = False Then
            Exit Sub
        End If
        ' The order of these Add calls is the positional layout passed to setDspParameters, so
        ' reordering them changes which value lands in which slot.
        dspParams.Add(l_DSPParameters.Mode0_offset_low_gain)
        dspParams.Add(l_DSPParameters.Mode0_offset_high_gain)
        dspParams.Add(l_DSPParameters.Mode0_adjust_low_gain)
        dspParams.Add(l_DSPParameters.Mode0_adjust_high_gain)
        dspParams.Add(l_DSPParameters.Mode0_upper_threshold)
        dspParams.Add(l_DSPParameters.Mode1_upper_threshold)
        dspParams.Add(l_DSPParameters.Mode2_upper_threshold)
        dspParams.Add(l_DSPParameters.Mode2_return_threshold)
        dspParams.Add(l_DSPParameters.Mode1_return_threshold)
        dspParams.Add(l_DSPParameters.Mode0_return_threshold)
        dspParams.Add(l_DSPParameters.Saturated_pixel_count_zone_1_all)
        dspParams.Add(l_DSPParameters.Saturated_pixel_count_zone_0_spot)
        dspParams.Add(l_DSPParameters.CentreArea_indication)
        dspParams.Add(l_DSPParameters.SpotArea_indication)

        ' DspMode packs flags as bits: correction tables 1, dead pixel 2, range optimisation 4,
        ' spatial 8, temporal 16 and gamma 32. For example, with correction tables, dead pixel
        ' correction and temporal filtering on and mode 2 requested, the value is 1+2+8+16 = 27.
        DspMode = DspMode + Iif(l_DSPParameters.Use_correction_tables = True, 1, 0)
        DspMode = DspMode + Iif(l_DSPParameters.Enable_dead_pixel_correction = True, 2, 0)
        DspMode = DspMode + Iif(l_DSPParameters.Enable_range_optimisation = True, 4, 0)
        ' SpatialFilterEnabled is overwritten before bit 8 is added, so that bit follows the
        ' requested mode, not the device's earlier state.
        If spatialFilterMode2 = False Then
            l_DSPParameters.SpatialFilterEnabled = False
        Else
            l_DSPParameters.SpatialFilterEnabled = True
        End If
        DspMode = DspMode + Iif(l_DSPParameters.SpatialFilterEnabled = True, 8, 0)
        DspMode = DspMode + Iif(l_DSPParameters.TemporalFilterEnabled = True, 16, 0)
        DspMode = DspMode + Iif(l_DSPParameters.GammaFilterEnabled = True, 32, 0)
        dspParams.Add(DspMode)


        'Spatial Filter Mode
        If spatialFilterMode2 = False Then
            l_DSPParameters.Spatial_filter_mode_setting = 1
        Else : l_DSPParameters.Spatial_filter_mode_setting = 2
        End If
        ' The mode setting follows DspMode, then the temporal and gamma settings are appended,
        ' which gives 18 entries in all.
        dspParams.Add(l_DSPParameters.Spatial_filter_mode_setting)
        dspParams.Add(l_DSPParameters.Temporal_filter_mode_setting)
        dspParams.Add(l_DSPParameters.Gamma_filter_mode_setting)

        If spatialFilterMode2 = False Then
            TicMessage.PopupMsgBox("Setting Spatial Filter Mode = 1", 1000)
        Else
            TicMessage.PopupMsgBox("Setting Spatial Filter Mode = 2", 1000)
        End If

        Notify.TicCmdObj.setDspParameters(dspParams)
        ' The spatial filter is also set by its own command after the list is sent, and
        ' saveCurrentSettings then persists both changes.
        Notify.TicCmdObj.setSpatialFilter(l_DSPParameters.SpatialFilterEnabled, l_DSPParameters.Spatial_filter_mode_setting)

        Notify.TicCmdObj.saveCurrentSettings()

    End Sub
    ''' <summary>
    ''' Reads the current display settings, changes only ZoomX2 and writes the compiled settings
    ''' back. It returns True on success and False on a SiLabsException after showing an error
    ''' popup. Other exception types are not caught here and reach the caller.
    ''' </summary>
    Public Function zoom(ByVal zoomIn As Boolean) As Boolean
        Try
            Dim displaySettings As DisplaySettings
            displaySettings = Notify.TicCmdObj.getDisplaySettings(True)
            displaySettings.ZoomX2 = zoomIn
            Notify.TicCmdObj.setDisplaySettings(True, displaySettings.compile())
            Cursor.Current = Cursors.Default
            If zoomIn = True Then
                TicMessage.PopupMsgBox("Zooming In...", 1000)
            Else : TicMessage.PopupMsgBox("Zooming Out...", 1000)
            End If
            Return True
        Catch ex As SiLabsException
            If zoomIn = True Then
                TicMessage.PopupErrorMsgBox("Failed to Zoom In", 4000)
            Else : TicMessage.PopupErrorMsgBox("Failed to Zoom Out", 4000)
            End If
            Return False

        End Try
    End Function

    Private Sub btnFinalTestDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalTestDownload.Click
        Dim frmProductionDownloadImageTest As New frmProductionDownloadImageTest
        btnDownloadVerdict.Visible = False
        enableControls(False)

        frmProductionDownloadImageTest.ShowDialog()
        If frmProductionDownloadImageTest.Pass Then
            Utilities.Test.Pass.passTest(btnDownloadVerdict)
        Else
            Utilities.Test.Fail.failTest(btnDownloadVerdict)
        End If
        enableControls(True)
    End Sub

    Private Sub enableControls(ByVal enable As Boolean)
        ' Every test button and Exit are switched together, so no second test can start and the
        ' form cannot close while a check runs. The verdict buttons are not touched.
        btnFinalTestStart.Enabled = enable
        btnFinalTestDownload.Enabled = enable
        btnFinalTestClearImg1.Enabled = enable
        btnFinalTestClearImg2.Enabled = enable
        btnFinalTestSelfTest.Enabled = enable
        btnFinalTestDownload.Enabled = enable
        btnFinalTestFocus.Enabled = enable
        btnFinalTestStatusReport.Enabled = enable
        btnExit.Enabled = enable
    End Sub

    Private Sub TicButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnViewStatusReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalTestStatusReport.Click
        Dim frmStatusReport = New frmStatusReport
        btnStatusRportVerdict.Visible = False
        enableControls(False)
        frmStatusReport.ShowDialog()
        Dim result As DialogResult
        ' The status report verdict comes only from the operator's Yes/No answer after the report
        ' dialog closes, and any answer other than Yes fails it.
        result = MsgBox("Has the Status Report been manually recorded ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Verified Status Report")
        If result = DialogResult.Yes Then
            Utilities.Test.Pass.passTest(btnStatusRportVerdict)
        Else
            Utilities.Test.Fail.failTest(btnStatusRportVerdict)
        End If
        enableControls(True)

    End Sub

    Private Sub btnFinalTestClearImg2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalTestClearImg2.Click
        clearImages(btnClearVerdict2)
    End Sub

    Private Sub btnFinalTestClearImg1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalTestClearImg1.Click
        clearImages(btnClearVerdict1)

    End Sub

    ''' <summary>
    ''' Hides the given verdict button, erases images and then marks that same button. Both
    ''' clear-image buttons use this method and differ only in which verdict button they pass.
    ''' </summary>
    Private Sub clearImages(ByVal verdictButton As System.Windows.Forms.Button)
        Try
            verdictButton.Visible = False
            enableControls(False)
            TicMessage.PopupMsgBox("This may take a while....", 1000)
            Cursor.Current = Cursors.WaitCursor
            ' The count is read again after every erase, and the loop stops once getnumPics
            ' returns 0 or less. If the first read is 0, no erase is sent and the verdict still
            ' passes.
            Dim numImages As Integer = TicCmdObj.getnumPics()
            While numImages > 0
                ' Image 1 is erased each time, so the images are removed one by one from the first
                ' position rather than by an index that counts down.
                TicCmdObj.eraseDSPImage(1)
                numImages = TicCmdObj.getnumPics()
            End While
            Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox("Images Cleared", 1000)
            Utilities.Test.Pass.passTest(verdictButton)
        Catch ex As SiLabsException
            ' A SiLabsException during any erase fails the verdict and resets the wait cursor. The
            ' Finally block re-enables the controls on every path.
            Utilities.Test.Fail.failTest(verdictButton)
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Error")
        Finally
            enableControls(True)
        End Try
    End Sub
End Class
