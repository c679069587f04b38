' Runs a production test sequence for a sealed camera. On load it turns camera streaming on and
' starts a video player. Each mode's sensor setup opens a histogram test dialog, and a pass there
' enables that mode's bias test. A bias test runs only when the camera reports the same mode as
' the button; it runs a factory calibration sequence, followed in mode 0 by a dead pixel check,
' and a mode 0 pass unlocks mode 1 and 2 setup and normal running. Normal running turns on auto
' sensitivity and dynamic calibration, saves the settings and locks the test controls, while exit
' stops streaming and saves the settings.
Option Strict Off
Option Explicit On

Imports System.Resources
Imports TicCommands
Imports Utilities


Public Class frmProductionSetupSealedCamera

    Private LocRM As New ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Exit is refused while disconnected, so the form stays open. Otherwise the streaming
        ' result is not checked, so settings are saved and the form closes even if streaming could
        ' not be stopped.
        If (ConnectionState.CurrentState = ConnectionState.State.disconnected) Then
            PopupErrorMsgBox("Camera Disconnected", 3000)
        Else
            streaming(False)
            TicCmdObj.saveCurrentSettings()
            Me.Close()
        End If
    End Sub


    Private Sub btnMode0Test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode0Test.Click
        Dim testResult As Boolean = False

        ' The camera must already report mode 0. If it does not, the test button is disabled and
        ' both result indicators are hidden, so mode 0 sensor setup has to pass again to re-enable
        ' the test.
        If (getCurrentMode() = 0) Then
            btnMode0Result.Visible = False
            testResult = setSensorBiase(0)
            If (testResult = True) Then
                ' Only a mode 0 pass unlocks mode 1 and 2 sensor setup and normal running, which
                ' makes mode 0 the required first step.
                enableControls(True)
                Test.Pass.passTest(btnMode0Result)
            Else
                Test.Fail.failTest(btnMode0Result)
            End If
        Else
            modeErrorMsg()
            btnMode0Test.Enabled = False
            btnMode0Result.Visible = False
            btnMode0SensorSetupResult.Visible = False
        End If
    End Sub


    Private Sub btnMode1Test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode1Test.Click
        Dim testResult As Boolean = False

        ' This follows the mode 0 path, but a pass here changes no other controls.
        If (getCurrentMode() = 1) Then
            btnMode1Result.Visible = False
            testResult = setSensorBiase(1)
            If (testResult = True) Then
                Test.Pass.passTest(btnMode1Result)
            Else
                Test.Fail.failTest(btnMode1Result)
            End If
        Else
            modeErrorMsg()
            btnMode1Result.Visible = False
            btnMode1Test.Enabled = False
            btnMode1SensorSetupResult.Visible = False
        End If
    End Sub


    Private Sub btnMode2Test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode2Test.Click
        Dim testResult As Boolean = False

        If (getCurrentMode() = 2) Then
            btnMode2Result.Visible = False
            testResult = setSensorBiase(2)
            If (testResult = True) Then
                Test.Pass.passTest(btnMode2Result)
            Else
                Test.Fail.failTest(btnMode2Result)
            End If
        Else
            modeErrorMsg()
            btnMode2Result.Visible = False
            btnMode2Test.Enabled = False
            btnMode2SensorSetupResult.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' factCalStateMachine is called outside the Try because it handles its own SiLabsException
    ''' cases, so any exception caught here comes from the dead pixel stage. The dead pixel check
    ''' runs only for mode 0 after calibration succeeds, and its result replaces the calibration
    ''' result.
    ''' </summary>
    Public Function setSensorBiase(ByVal curMode As Int32) As Boolean
        Dim testResult As Boolean = False

        testResult = factCalStateMachine(curMode)
        Try
            If (curMode = 0) And (testResult = True) Then
                Cursor.Current = Cursors.WaitCursor
                testResult = deadPixelCount()
                Cursor.Current = Cursors.Default
            End If
            Return testResult
        Catch exp As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox("Error Retrieving Dead Pixel Information", vbExclamation, "Error")
            Return False
        End Try

    End Function


    ''' <summary>
    ''' DPCount(0) is a status, and the message shows that 0 means the counts are valid. A pass
    ''' needs status 0, DPCount(1) + DPCount(2) of at most 192, and DPCount(3) equal to 0. For
    ''' example, counts of 100 and 92 with no groups give 192 and pass, while 100 and 93 give 193
    ''' and fail, as does any non-zero group count.
    ''' </summary>
    Private Function deadPixelCount() As Boolean
        PopupMsgBox("Retrieving Dead Pixel Count", 2000)

        Dim DPCount As ArrayList
        DPCount = TicCmdObj.getDeadPixelCount()
        If DPCount(0) = 0 Then
            MsgBox("Dead Pixel Count = " & (DPCount(1) + DPCount(2)) _
                & vbCrLf & "Dead Pixel Groups = " & DPCount(3), MsgBoxStyle.Information, "Dead Pixel Count")
        Else
            MsgBox("DSP Error, Dead Pixel Count could not be returned.", vbExclamation, "Dead Pixel Count")
        End If

        Return (Not ((((DPCount(1) + DPCount(2)) > 192) Or (DPCount(3) > 0)) Or Not DPCount(0) = 0))

    End Function

    ''' <summary>
    ''' Runs in three stages, and each failure sets calibOK False. Stage one refreshes the target
    ''' temperatures and mode parameters and sends both calibration temperatures; if it fails, the
    ''' method logs the error, closes the form and returns at once. Stage two processes the scene
    ''' sequence, and stage three, reached only while still OK, queries the calibration exit status.
    ''' </summary>
    Private Function factCalStateMachine(ByVal curMode As Int32) As Boolean
        Dim calResult As CAL_STATUS
        Dim FactoryCal As FactoryCalibrationTest = New FactoryCalibrationTest(FactoryCalibrationTest.Test_Type.production)
        Dim Mode As ModeParameters = New ModeParameters()
        Dim Target_temp As TemperatureParameters = New TemperatureParameters()
        Dim mode0Target As Int32
        Dim mode2Target As Int32
        Dim calibOK As Boolean = False

        Try
            Cursor.Current = Cursors.WaitCursor
            Target_temp.refresh()
            mode0Target = Target_temp.Target_temp_first_point() 'default mode 0 temps
            mode2Target = Target_temp.Target_temp_second_point()
            Mode.refresh()
            TicCmdObj.setCalibTemps(mode0Target, mode2Target)  'default mode 0 temps
            FactoryCal = New FactoryCalibrationTest(FactoryCalibrationTest.Test_Type.production)
            calibOK = True
        Catch exp As SiLabsException
            calibOK = False
            Cursor.Current = Cursors.Default
            Log.write("Failed to enter Calibration Mode")
            MsgBox("Failed to enter Calibration Mode" & vbCrLf & _
               "Calibration Cancelled.", vbExclamation, "Error")
            Me.Close()
            Return False
        End Try

        Try
            ' The mode passed here is the one held by Mode after its refresh.
            calResult = FactoryCal.processSceneSeq(Mode.CurrentMode)

            ' Any status other than DSP_OK fails. DSP_BUSY reports a busy timeout and every other
            ' status reports too many dead pixels, and calibration is exited in both cases.
            If (calResult <> CAL_STATUS.DSP_OK) Then
                calibOK = False
                Dim errMsg As String = "Calibration Failed "
                errMsg += IIf(calResult = CAL_STATUS.DSP_BUSY, "due to DSP Busy Timeout", _
                              "because there were too many dead pixels.")
                MsgBox(errMsg, vbExclamation, "Error")
                FactoryCal.exitCalibration()
            End If
        Catch exp As SiLabsException
            calibOK = False
            Cursor.Current = Cursors.Default
            Log.write("Failed to Process Scene")
            MsgBox("Failed to Process Scene" & vbCrLf & _
                         "Calibration Cancelled.", vbExclamation, "Error")
            FactoryCal.exitCalibration()
        End Try

        Try
            If (calibOK = True) Then
                ' calResult is tested again after the query. A False query result fails, BUSY or
                ' ERROR fails with a message, and OK passes. Any other status leaves calibOK at
                ' True.
                If (FactoryCal.exitCalibrationQuery(calResult)) Then
                    If (calResult = CAL_STATUS.DSP_BUSY Or calResult = CAL_STATUS.DSP_ERROR) Then
                        Dim errMsg As String = "Calibration Failed "
                        errMsg += IIf(calResult = CAL_STATUS.DSP_BUSY, "due to DSP Busy Timeout", _
                                      "because it was not performed correctly.")
                        MsgBox(errMsg, vbExclamation, "Error")
                        calibOK = False
                    ElseIf (calResult = CAL_STATUS.DSP_OK) Then
                        calibOK = True
                    End If
                Else
                    calibOK = False
                End If
            End If
        Catch exp As SiLabsException
            calibOK = False
            FactoryCal.exitCalibration()
        End Try

        Return calibOK

    End Function


    ''' <summary>
    ''' This is called with True only after a mode 0 bias test passes; mode 0 sensor setup locks
    ''' these controls again.
    ''' </summary>
    Private Sub enableControls(ByVal enable As Boolean)

        btnMode1SensorSetup.Enabled = enable
        btnMode2SensorSetup.Enabled = enable
        btnNormalRunning.Enabled = enable

    End Sub

    Private Sub btnNormalRunning_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNormalRunning.Click
        btnNormalRunningResult.Visible = False
        ' The streaming result is not checked, so normalRunning goes ahead whether or not
        ' streaming stopped.
        streaming(False)
        normalRunning()
    End Sub

    Private Sub normalRunning()

        Try

            Dim buildstat As TicBuildStatus
            buildstat = TicCmdObj.getBuildStatus
            ' The current polling and auto-reset flags from the build status are passed back
            ' together with the auto sensitivity switch.
            TicCmdObj.setAutoSensitivity(True, buildstat.DspPollingActive, buildstat.DspAutoReset)
            TicCmdObj.setSensitivityModeStatus(True)
            PopupMsgBox("Auto Sensitivity Switched On", 1000)
            TicCmdObj.setDynamicCalOn(True)
            PopupMsgBox("Dynamic Calibration Switched On", 1000)
            ' Settings are saved only after both features have been switched on. An exception at
            ' an earlier step skips the save.
            TicCmdObj.saveCurrentSettings()

            Cursor.Current = Cursors.WaitCursor
            Test.Pass.passTest(btnNormalRunningResult)
            ' The three test buttons, mode 1 and 2 setup, and every result indicator are disabled.
            ' Mode 0 setup and the normal running button itself stay enabled.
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
        Catch exp As SiLabsException
            ' Settings sent before the failing call are not undone here. Only the result indicator
            ' shows the failure.
            Cursor.Current = Cursors.Default
            MsgBox("Failed to switch on Auto Sensitivity and Dynamic Calibration.", vbExclamation, "Error")
            Test.Fail.failTest(btnNormalRunningResult)
        End Try

    End Sub


    Private Sub frmSealedCameraTest_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim vidplayer As New VideoPlayer
        ' If streaming cannot be turned on, the form closes at once without launching the video
        ' player.
        If (streaming(True) = True) Then
            vidplayer.launch()
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when setStreamingStatus raises no SiLabsException, and the popup wording
    ''' follows the requested state. Exceptions of other types are not caught here.
    ''' </summary>
    Public Function streaming(ByVal turnOn As Boolean) As Boolean
        Try
            Cursor.Current = Cursors.WaitCursor
            TicCmdObj.setStreamingStatus(turnOn)
            Cursor.Current = Cursors.Default
            If (turnOn) Then
                PopupMsgBox("Setting Streaming Enabled", 1000)
            Else
                PopupMsgBox("Setting Streaming Disabled", 1000)
            End If
            Return True
        Catch exp As SiLabsException
            If (turnOn) Then
                PopupErrorMsgBox("Failed to turn on Streaming", 4000)
            Else
                PopupErrorMsgBox("Failed to turn off Streaming", 4000)
            End If
            Return False
        End Try
    End Function

    Private Sub btnMode0SensorSetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnMode0SensorSetup.Click
        ' Mode 0 setup restarts the whole sequence: it disables every test, the later setups and
        ' normal running, and hides every result. Mode 1 and 2 setup reset only their own
        ' indicators.
        btnMode0Test.Enabled = False
        btnMode1Test.Enabled = False
        btnMode2Test.Enabled = False
        btnNormalRunning.Enabled = False
        btnMode0Result.Visible = False
        btnMode1Result.Visible = False
        btnMode2Result.Visible = False
        btnMode1SensorSetup.Enabled = False
        btnMode2SensorSetup.Enabled = False
        btnMode0SensorSetupResult.Visible = False
        btnMode1SensorSetupResult.Visible = False
        btnMode2SensorSetupResult.Visible = False
        btnNormalRunningResult.Visible = False

        sensorSetup(0, btnMode0SensorSetupResult, btnMode0Result)

    End Sub

    Private Sub btnMode1SensorSetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnMode1SensorSetup.Click
        sensorSetup(1, btnMode1SensorSetupResult, btnMode1Result)
    End Sub

    Private Sub btnMode2SensorSetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnMode2SensorSetup.Click
        sensorSetup(2, btnMode2SensorSetupResult, btnMode2Result)
    End Sub

    ''' <summary>
    ''' Shows the histogram test dialog modally for calMode, and its TestResult enables or disables
    ''' the matching test button. Any calMode other than 0 or 1 is treated as mode 2. The dialog is
    ''' disposed only after its result has been read.
    ''' </summary>
    Public Sub sensorSetup(ByVal calMode As Int32, ByVal modeSensorSetupResult As Button, ByVal modeResult As Button)
        Dim histTest As New frmProductionSetHistogramTest
        Dim pass As Boolean = False

        modeSensorSetupResult.Visible = False
        modeResult.Visible = False

        histTest.selectCalibrationMode = calMode
        histTest.ShowDialog()

        If (histTest.TestResult) Then
            Test.Pass.passTest(modeSensorSetupResult)
            If (calMode = 0) Then
                btnMode0Test.Enabled = True
            ElseIf (calMode = 1) Then
                btnMode1Test.Enabled = True
            Else
                btnMode2Test.Enabled = True
            End If
        Else
            Test.Fail.failTest(modeSensorSetupResult)
            If (calMode = 0) Then
                btnMode0Test.Enabled = False
            ElseIf (calMode = 1) Then
                btnMode1Test.Enabled = False
            Else
                btnMode2Test.Enabled = False
            End If
        End If
        histTest.Dispose()
    End Sub

    Private Function getCurrentMode() As Int32
        Dim buildStatus As New TicBuildStatus
        ' The camera is queried on every call, so a mode change made after setup is seen when the
        ' test button is pressed.
        buildStatus = TicCmdObj.getBuildStatus()
        Return buildStatus.currentMode
    End Function

    Private Sub modeErrorMsg()
        PopupErrorMsgBox("Mode Not Set..!", 1000)
    End Sub

End Class
