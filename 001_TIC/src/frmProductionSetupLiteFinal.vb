' Drives a production final-test panel for a camera: each button runs one check and shows a pass
' or fail verdict beside it, built from dialog results or direct commands on the shared
' Notify.TicCmdObj. Loading the form starts streaming and the video player, and closes the form if
' streaming cannot start. Pressing mode 0 sensor setup starts a fresh sequence by disabling the
' other steps and hiding every verdict. A passed mode 0 test then re-enables all steps through
' enableControls. Each mode test only runs when the camera reports that same mode. Exit saves the
' current camera settings before closing.
Imports System.Text
Imports Utilities
Imports Utilities.Test
Imports System.Resources

Public Class frmProductionSetupLiteFinal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form-level helper used for streaming control. It is replaced with a new instance on load and
    ''' on exit, so no state is carried over between those calls.
    ''' </summary>
    Private sealedCameraTest As New frmProductionSetupSealedCamera
    ''' <summary>
    ''' Supplies the localized caption for error boxes in the focus test, read from the assembly
    ''' that holds the gui type.
    ''' </summary>
    Private LocRM As New ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
    End Sub
    ''' <summary>
    ''' A disconnected camera blocks the exit, leaving the form open. Otherwise streaming is stopped
    ''' and the current settings are saved before the form closes.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        If ConnectionState.CurrentState = ConnectionState.State.disconnected Then
            TicMessage.PopupErrorMsgBox("Camera Disconnected", 3000)
            Return
        End If
        sealedCameraTest = New frmProductionSetupSealedCamera
        sealedCameraTest.streaming(False)
        Notify.TicCmdObj.saveCurrentSettings()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Streaming must start before the player launches and the build model string is set. If
    ''' streaming(True) returns False, the form closes during its own load.
    ''' </summary>
    Private Sub frmLiteCameraFinalSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim player As New VideoPlayer
        sealedCameraTest = New frmProductionSetupSealedCamera
        If sealedCameraTest.streaming(True) Then
            player.launch()
            TicBuild.Config.model = "P7030_LT"

        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Resets the panel to the start of a test sequence: later steps are disabled and all verdicts
    ''' hidden. btnMode0Test stays enabled here; sensorSetup then enables or disables it from the
    ''' histogram result. Only a passing mode 0 test turns the rest back on.
    ''' </summary>
    Private Sub btnMode0SensorSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode0SensorSetup.Click
        btnMode0Test.Enabled = False
        btnMode1Test.Enabled = False
        btnMode2Test.Enabled = False
        btnLiteFinalTestFocus.Enabled = False
        btnHumidity.Enabled = False
        btnFinalTestSelfTest.Enabled = False
        btnNormalRunning.Enabled = False
        btnFinalTestStatusReport.Enabled = False
        btnMode0Result.Visible = False
        btnMode1Result.Visible = False
        btnMode2Result.Visible = False
        btnMode1SensorSetup.Enabled = False
        btnMode2SensorSetup.Enabled = False
        btnMode0SensorSetupResult.Visible = False
        btnMode1SensorSetupResult.Visible = False
        btnMode2SensorSetupResult.Visible = False
        btnFocusVerdict.Visible = False
        btnHumidityVerdict.Visible = False
        btnSelfTestVerdict.Visible = False
        btnStatusRportVerdict.Visible = False
        btnNormalRunningResult.Visible = False

        sensorSetup(0, btnMode0SensorSetupResult, btnMode0Result)
    End Sub
    ''' <summary>
    ''' Unlike mode 0, this step leaves the other controls as they are and only runs the shared
    ''' histogram setup for mode 1.
    ''' </summary>
    Private Sub btnMode1SensorSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode1SensorSetup.Click
        sensorSetup(1, btnMode1SensorSetupResult, btnMode1Result)
    End Sub
    Private Sub btnMode2SensorSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode2SensorSetup.Click
        sensorSetup(2, btnMode2SensorSetupResult, btnMode2Result)
    End Sub

    ''' <summary>
    ''' Runs the focus check in mode 0. It stores two sets of three display flags, forces spot
    ''' sensor and zoom x2 on in both camera and global settings, and turns the spatial filter off.
    ''' It then zooms, shows the focus dialog and undoes each change. Any failed step fails the
    ''' verdict, but the restore still runs whenever both reads finished.
    ''' </summary>
    Private Sub btnLiteFinalTestFocus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLiteFinalTestFocus.Click
        Dim success As Boolean
        Dim focus As New frmProductionMeasureFocusTest
        Dim stdfinal As New frmProductionSetupStandardFinal
        Dim player As New VideoPlayer
        ' Filled from getDisplaySettings(True) and written back to the True target at the end.
        Dim currentTestSettings(2) As Boolean          'after zoom & mask to measure focus
        ' Filled from getDisplaySettings(False) and written back to the False target at the end.
        Dim currentDefaultSettings(2) As Boolean       'before zoom & mask to measure focus
        Dim displaySettings As New DisplaySettings
        Dim cmdStr As ArrayList
        Dim settingsStored As Boolean = False

        btnFocusVerdict.Visible = False
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            'set the system to mode 0
            Notify.TicCmdObj.setCameraMode(0)
            'get the current default settings and store them
            displaySettings = Notify.TicCmdObj.getDisplaySettings(False)       'get camera settings
            currentDefaultSettings(0) = displaySettings.SpotSensorAuthorisation
            currentDefaultSettings(1) = displaySettings.SpotSensor
            currentDefaultSettings(2) = displaySettings.ZoomX2Authorisation
            'display the changes
            displaySettings = Notify.TicCmdObj.getDisplaySettings(True)        'get default settings
            currentTestSettings(0) = displaySettings.SpotSensorAuthorisation
            currentTestSettings(1) = displaySettings.SpotSensor
            currentTestSettings(2) = displaySettings.ZoomX2Authorisation
            ' Set only after both reads succeed. If either read throws, there is nothing to put
            ' back, so the restore block is skipped.
            settingsStored = True
            'set the system up
            displaySettings.SpotSensorAuthorisation = True
            displaySettings.SpotSensor = True      'Turn ON 
            displaySettings.ZoomX2Authorisation = True
            ' The same object goes to both targets, so the camera and the global settings both get
            ' the three forced flags.
            Notify.TicCmdObj.setDisplaySettings(False, displaySettings.compile)
            'apply the settings to the global settings as well
            Notify.TicCmdObj.setDisplaySettings(True, displaySettings.compile)
            success = True

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Catch xcp As Exception
            success = False
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MsgBox(xcp.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try

        ' A failure in the settings stage skips the filter, zoom and dialog steps entirely.
        If success Then
            Try
                'turn off the spatial mask
                stdfinal.setSpatialFilterMode2(False)
                success = True
            Catch xcp As Exception
                success = False
            End Try
            ' If turning the filter off threw, the zoom and re-enable steps are skipped, which
            ' leaves the filter state untouched.
            If success Then
                'setup the image sensor 
                player.launch()
                ' The dialog only opens when zoom(True) reports success. Otherwise the test fails
                ' without asking the operator.
                If stdfinal.zoom(True) Then    'zoom
                    focus.ShowDialog()            'dialog takes focus value and property
                    If focus.TestResult = True Then
                        success = True
                    Else
                        success = False
                    End If
                Else
                    success = False
                End If
                ' Zoom is released whatever the dialog result was, before the filter goes back on.
                stdfinal.zoom(False)
                Try
                    'turn the spatial mask back on
                    stdfinal.setSpatialFilterMode2(True)
                Catch xcp As Exception
                    success = False
                End Try
            End If
        End If
        ' The restore reuses the object last read with True. Only the three flags change, so every
        ' other field written to both targets comes from that read.
        If settingsStored Then
            'reset camera settings back to previous settings
            Try
                displaySettings.SpotSensorAuthorisation = currentDefaultSettings(0)
                displaySettings.SpotSensor = currentDefaultSettings(1)
                displaySettings.ZoomX2Authorisation = currentDefaultSettings(2)
                Notify.TicCmdObj.setDisplaySettings(False, displaySettings.compile)
                displaySettings.SpotSensorAuthorisation = currentTestSettings(0)
                displaySettings.SpotSensor = currentTestSettings(1)
                displaySettings.ZoomX2Authorisation = currentTestSettings(2)
                'apply the settings to the global settings as well
                Notify.TicCmdObj.setDisplaySettings(True, displaySettings.compile)
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Catch xcp As Exception
                success = False
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                MsgBox(xcp.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try
        End If
        If success Then
            Pass.passTest(btnFocusVerdict)
        Else
            Fail.failTest(btnFocusVerdict)
        End If

    End Sub
    ''' <summary>
    ''' One switch for every step button and Exit. Result buttons are not touched, so their
    ''' visibility stays as it was.
    ''' </summary>
    Private Sub enableControls(ByVal enable As Boolean)
        btnMode0SensorSetup.Enabled = enable            'Enable everything
        btnMode0Test.Enabled = enable
        btnMode1SensorSetup.Enabled = enable            'Enable everything
        btnMode1Test.Enabled = enable
        btnMode2SensorSetup.Enabled = enable            'Enable everything
        btnMode2Test.Enabled = enable
        btnLiteFinalTestFocus.Enabled = enable          'Enable everything
        btnHumidity.Enabled = enable
        btnFinalTestSelfTest.Enabled = enable
        btnFinalTestStatusReport.Enabled = enable
        btnNormalRunning.Enabled = enable
        btnExit.Enabled = enable
    End Sub

    ''' <summary>
    ''' Streaming is stopped through a fresh helper instance before auto sensitivity and dynamic
    ''' calibration are switched on.
    ''' </summary>
    Private Sub btnNormalRunning_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNormalRunning.Click
        Dim camera As New frmProductionSetupSealedCamera
        btnNormalRunningResult.Visible = False
        camera.streaming(False)
        liteNormalRunning()
    End Sub
    ''' <summary>
    ''' Reads the build status so auto sensitivity keeps the camera's current DSP polling and
    ''' auto-reset values. The settings are saved and the verdict set to pass, then the test steps
    ''' and their verdicts are disabled. Only SiLabsException is caught here. It shows an error and
    ''' marks the verdict as failed.
    ''' </summary>
    Private Sub liteNormalRunning()
        Try
            Dim camStatus As TicBuildStatus = Notify.TicCmdObj.getBuildStatus
            Notify.TicCmdObj.setAutoSensitivity(True, camStatus.DspPollingActive, camStatus.DspAutoReset)
            Notify.TicCmdObj.setSensitivityModeStatus(True)
            TicMessage.PopupMsgBox("Auto Sensitivity Switched On", 1000)
            Notify.TicCmdObj.setDynamicCalOn(True)
            TicMessage.PopupMsgBox("Dynamic Calibration Switched On", 1000)
            Notify.TicCmdObj.saveCurrentSettings()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Pass.passTest(btnNormalRunningResult)
            btnMode0Test.Enabled = False
            btnMode1Test.Enabled = False
            btnMode2Test.Enabled = False
            btnMode0Result.Enabled = False
            btnMode1Result.Enabled = False
            btnMode2Result.Enabled = False
            btnMode1SensorSetup.Enabled = False
            btnMode2SensorSetup.Enabled = False
            btnMode0SensorSetupResult.Enabled = False
            btnMode1SensorSetupResult.Enabled = False
            btnMode2SensorSetupResult.Enabled = False
            btnLiteFinalTestFocus.Enabled = False
            btnFocusVerdict.Enabled = False
            btnHumidity.Enabled = False
            btnHumidityVerdict.Enabled = False
            btnFinalTestSelfTest.Enabled = False
            btnSelfTestVerdict.Enabled = False

        Catch exp As SiLabsException
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MsgBox("Failed to switch on Auto Sensitivity and Dynamic Calibration.", Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "Error")
            Fail.failTest(btnNormalRunningResult)
        End Try
    End Sub

    ''' <summary>
    ''' The verdict comes from the humidity dialog's TestResult, read after the modal dialog closes.
    ''' </summary>
    Private Sub btnHumidity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHumidity.Click
        Dim humidity As New frmMeasureHumidity
        btnHumidityVerdict.Visible = False
        humidity.ShowDialog()
        If humidity.TestResult = True Then
            Pass.passTest(btnHumidityVerdict)      'set pass
        Else
            Fail.failTest(btnHumidityVerdict)      'set fail
        End If
    End Sub

    ''' <summary>
    ''' Shared by all three sensor setup buttons. It runs the histogram dialog for calMode and shows
    ''' its verdict. It then enables the matching mode test only on a pass. Any calMode other than 0
    ''' or 1 goes to the mode 2 branch, so for example 3 would enable btnMode2Test.
    ''' </summary>
    Private Sub sensorSetup(ByVal calMode As Integer, ByVal modeSensorSetupResult As Button, ByVal modeResult As Button)
        Dim histogram As New frmProductionSetHistogramTest
        Dim selfTest As Boolean = False
        modeSensorSetupResult.Visible = False
        ' The mode test verdict is hidden too, because a new setup makes the earlier test result
        ' out of date.
        modeResult.Visible = False
        histogram.selectCalibrationMode = calMode
        histogram.ShowDialog()
        If histogram.TestResult Then
            Pass.passTest(modeSensorSetupResult)       'set the pass image and display
            If calMode = 0 Then
                btnMode0Test.Enabled = True
            ElseIf calMode = 1 Then
                btnMode1Test.Enabled = True
            Else
                btnMode2Test.Enabled = True
            End If
        Else
            Fail.failTest(modeSensorSetupResult)           'set the fail image and display
            If calMode = 0 Then
                btnMode0Test.Enabled = False
            ElseIf calMode = 1 Then
                btnMode1Test.Enabled = False
            Else
                btnMode2Test.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs the sensor bias for mode 0 only if the camera already reports mode 0. Success
    ''' re-enables every control that was disabled when the sequence started. If the mode does not
    ''' match, the test button is disabled and both mode 0 verdicts are hidden, so the operator has
    ''' to redo setup.
    ''' </summary>
    Private Sub btnMode0Test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode0Test.Click
        Dim success As Boolean = False
        Dim camera As New frmProductionSetupSealedCamera
        Dim mode As Integer = getCurrentMode()
        If mode = 0 Then
            btnMode0Result.Visible = False
            success = camera.setSensorBiase(0)
            If success Then
                'Enable all functions
                enableControls(True)
                Pass.passTest(btnMode0Result)
            Else
                Fail.failTest(btnMode0Result)
            End If
        Else
            modeErrorMsg()
            btnMode0Test.Enabled = False
            btnMode0Result.Visible = False
            btnMode0SensorSetupResult.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Reads a fresh build status from the camera on every call and returns its currentMode.
    ''' Nothing is cached, so each mode test checks the live state.
    ''' </summary>
    Private Function getCurrentMode() As Integer

        Dim buildstatus As TicBuildStatus = New TicBuildStatus
        buildstatus = Notify.TicCmdObj.getBuildStatus
        Return buildstatus.currentMode
    End Function
    Private Sub modeErrorMsg()
        TicMessage.PopupErrorMsgBox("Mode Not Set..!", 1000)
    End Sub

    ''' <summary>
    ''' Same guard as mode 0, checked against mode 1. A pass only sets the verdict and does not
    ''' enable further controls.
    ''' </summary>
    Private Sub btnMode1Test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode1Test.Click
        Dim success As Boolean = False
        Dim camera As New frmProductionSetupSealedCamera
        Dim mode As Integer = getCurrentMode()
        If mode = 1 Then
            btnMode1Result.Visible = False
            success = camera.setSensorBiase(1)
            If success Then
                Pass.passTest(btnMode1Result)
            Else
                Fail.failTest(btnMode1Result)
            End If
        Else
            modeErrorMsg()
            btnMode1Result.Visible = False
            btnMode1Test.Enabled = False
            btnMode1SensorSetupResult.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same guard as mode 0, checked against mode 2. Like mode 1, success affects only its own
    ''' verdict.
    ''' </summary>
    Private Sub btnMode2Test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode2Test.Click
        Dim success As Boolean = False
        Dim camera As New frmProductionSetupSealedCamera
        Dim mode As Integer = getCurrentMode()
        If mode = 2 Then
            btnMode2Result.Visible = False
            success = camera.setSensorBiase(2)
            If success Then
                Pass.passTest(btnMode2Result)
            Else
                Fail.failTest(btnMode2Result)
            End If
        Else
            modeErrorMsg()
            btnMode2Result.Visible = False
            btnMode2Test.Enabled = False
            btnMode2SensorSetupResult.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The verdict follows the self-test dialog's Pass property after the modal dialog closes.
    ''' </summary>
    Private Sub btnFinalTestSelfTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalTestSelfTest.Click
        Dim selfTest As New frmProductionLiteSelfTest
        btnSelfTestVerdict.Visible = False
        selfTest.ShowDialog()
        If selfTest.Pass Then
            Pass.passTest(btnSelfTestVerdict)
        Else
            Fail.failTest(btnSelfTestVerdict)
        End If
    End Sub

    ''' <summary>
    ''' The report dialog is only shown. The verdict depends on the operator answering Yes in the
    ''' follow-up box. MsgBox returns MsgBoxResult, and its Yes value matches DialogResult.Yes, so
    ''' the comparison holds.
    ''' </summary>
    Private Sub btnFinalTestStatusReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalTestStatusReport.Click
        Dim report As New frmStatusReport
        Dim result As DialogResult
        btnStatusRportVerdict.Visible = False
        report.ShowDialog()
        ' Status report test
        result = MsgBox("Has the Status Report been manually recorded ?", MsgBoxStyle.YesNo, "Verified Status Report")
        If result = DialogResult.Yes Then
            Pass.passTest(btnStatusRportVerdict)
        Else
            Fail.failTest(btnStatusRportVerdict)
        End If
    End Sub
End Class
