' Runs a production self-test on a connected camera as soon as the form loads. It reads
' temperatures and humidity, checks each against fixed bounds or bounds relative to ambient, marks
' a result button per check, and folds every outcome into one pass flag. The operator then judges
' the LCD picture in modes 0, 1 and 2, with auto sensitivity off during those checks. Afterwards
' the camera goes back to mode 0, auto sensitivity is turned on, and reset commands run for the
' stored highest readings, cold starts and display defaults. The Yes/No prompt at load decides
' whether run time counters are reset too; a SiLabsException clears the pass flag and shows the
' error.
Imports System
Imports Microsoft.VisualBasic
Imports SiLabs
Imports SiLabs.UsbApi
Imports System.Collections
Imports System.Windows.Forms
Imports System.Drawing.Color
Imports System.Drawing
Imports TicControlLibrary
Imports Utilities
Public Class frmProductionSelfTest
    Inherits System.Windows.Forms.Form

#Region "Attributes"

    ''' <summary>
    ''' Overall result: set True at the start of Load and then ANDed with every check, so a single
    ''' failure keeps it False for the rest of the run.
    ''' </summary>
    Private m_pass As Boolean
#End Region

#Region "selfTest_Constants"

    ''' <summary>
    ''' These constants both feed the range labels in iniTolerances and bound the checks in Load, so
    ''' changing one changes what the operator sees.
    ''' </summary>
    Public Const AMBIENT_TEMP_RANGE_UPPER As Integer = 35
    Public Const AMBIENT_TEMP_RANGE_LOWER As Integer = 10
    Public Const SENSOR_TEMP_RANGE_UPPER As Integer = 33
    Public Const SENSOR_TEMP_RANGE_LOWER As Integer = 27

    Public Const HUMIDITY_RANGE_UPPER As Integer = 25
    Public Const HUMIDITY_RANGE_LOWER As Integer = 10

    ''' <summary>
    ''' Lens and heatsink must lie within ambient minus 5 to ambient plus 10, inclusive; with
    ''' ambient 22 the allowed band is 17 to 32, so 32 passes and 33 fails.
    ''' </summary>
    Public Const ABOVE_AMBIENT As Integer = 10
    Public Const BELOW_AMBIENT As Integer = 5

#End Region

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Set from the prompt in Load and read later by selfTestResetRecords to decide whether the run
    ''' time counter reset is sent.
    ''' </summary>
    Private restRunTimeCounter As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


#End Region

#Region "Methods"

    ''' <summary>
    ''' Property to allow access to the variable m_pass.
    ''' </summary>
    ''' <value>Pass; Indicates whether the self-test has passed or failed.</value>
    ''' <ensures>Pass not modified.</ensures>
    Public ReadOnly Property Pass()
        Get
            ' The property is declared without a type, so the Boolean comes back as Object.
            Return m_pass
        End Get
    End Property

    ''' <summary>
    ''' Shows the same tolerances the checks use; heatsink and lens are shown relative to ambient,
    ''' and spot shows "None" because its result is always marked as a pass.
    ''' </summary>
    Private Sub iniTolerances()
        lblAmbientLowerRange.Text = Me.AMBIENT_TEMP_RANGE_LOWER.ToString
        lblAmbientUpperRange.Text = Me.AMBIENT_TEMP_RANGE_UPPER.ToString
        lblSensorLowerRange.Text = Me.SENSOR_TEMP_RANGE_LOWER.ToString
        lblSensorUpperRange.Text = Me.SENSOR_TEMP_RANGE_UPPER.ToString
        lblHumidityLowerRange.Text = Me.HUMIDITY_RANGE_LOWER.ToString
        lblHumidityUpperRange.Text = Me.HUMIDITY_RANGE_UPPER.ToString
        lblHeatsinkLowerRange.Text = "Ambient - " & Me.BELOW_AMBIENT.ToString
        lblHeatsinkUpperRange.Text = "Ambient + " & Me.ABOVE_AMBIENT.ToString
        lblLensLowerRange.Text = "Ambient - " & Me.BELOW_AMBIENT.ToString
        lblLensUpperRange.Text = "Ambient + " & Me.ABOVE_AMBIENT.ToString
        lblSpotLowerRange.Text = "None"
        lblSpotUpperRange.Text = "None"
    End Sub

    ''' <summary>
    ''' This is a method which runs and displays Camera information in
    ''' self test groupbox.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <ensures>self test groupbox display updated with camera information.</ensures>
    Private Sub frmSelfTest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' ANDing m_pass with trueFlag leaves it unchanged and with falseFlag clears it, so each
        ' check can only lower the result.
        Dim falseFlag As Boolean = False
        Dim trueFlag As Boolean = True

        Dim buildStatus As TicBuildStatus = New TicBuildStatus
        Dim Humidity As Integer
        Dim statusReports As ArrayList = New ArrayList

        ' Asked before the Try block, so the answer is recorded even if a later camera call
        ' throws.
        If (Windows.Forms.DialogResult.Yes = MessageBox.Show("Reset Run Time Counter", " ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)) Then
            restRunTimeCounter = True
        Else
            restRunTimeCounter = False
        End If

        Try

            iniTolerances()

            ' Must be True before the first check, because every later step only ANDs into it.
            m_pass = True

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            'Camera Temperatures
            Dim testSequence_temperatures As New TemperatureParameters()

            ' Reads fresh values from the camera; the temperature properties used below are only
            ' meaningful after this call.
            testSequence_temperatures.refresh()

            'Popup Message
            TicMessage.PopupMsgBox("Reading Temperatures...", 1000)

            'Ambient Temperature Range
            If (testSequence_temperatures.AmbientTemp > AMBIENT_TEMP_RANGE_UPPER Or testSequence_temperatures.AmbientTemp < 10) Then
                Test.Fail.failTest(btnAmbientResult)
                m_pass = m_pass And falseFlag
            Else
                Test.Pass.passTest(btnAmbientResult)
                m_pass = m_pass And trueFlag
            End If

            If (testSequence_temperatures.LensTemp > (testSequence_temperatures.AmbientTemp + ABOVE_AMBIENT) Or testSequence_temperatures.LensTemp < (testSequence_temperatures.AmbientTemp - BELOW_AMBIENT)) Then
                Test.Fail.failTest(btnLensResult)
                m_pass = m_pass And falseFlag
            Else
                Test.Pass.passTest(btnLensResult)
                m_pass = m_pass And trueFlag
            End If

            If (testSequence_temperatures.HeatsinkTemp > (testSequence_temperatures.AmbientTemp + ABOVE_AMBIENT) Or testSequence_temperatures.HeatsinkTemp < (testSequence_temperatures.AmbientTemp - BELOW_AMBIENT)) Then
                Test.Fail.failTest(btnHeatsinkResult)
                m_pass = m_pass And falseFlag
            Else
                Test.Pass.passTest(btnHeatsinkResult)
                m_pass = m_pass And trueFlag
            End If

            ' The sensor range is absolute, not relative to ambient; 27 through 33 passes.
            If (testSequence_temperatures.SensorTemp > SENSOR_TEMP_RANGE_UPPER Or testSequence_temperatures.SensorTemp < SENSOR_TEMP_RANGE_LOWER) Then
                Test.Fail.failTest(btnSensorResult)
                m_pass = m_pass And falseFlag
            Else
                Test.Pass.passTest(btnSensorResult)
                m_pass = m_pass And trueFlag
            End If

            ' Spot has no range, so its button always shows a pass and it never affects m_pass.
            Test.Pass.passTest(btnSpotResult)
            lblAmbTemp.Text = testSequence_temperatures.AmbientTemp
            lblLensTemp.Text = testSequence_temperatures.LensTemp
            lblSensorTemp.Text = testSequence_temperatures.SensorTemp
            lblSinkTemp.Text = testSequence_temperatures.HeatsinkTemp
            lblSpotTemp.Text = testSequence_temperatures.SpotTemp

            statusReports = Notify.TicCmdObj.getStatusReport
            ' Humidity is taken from position 1 of the list returned by getStatusReport.
            Humidity = statusReports(1)
            lblHumidityTemp.Text = Humidity.ToString

            ' Inclusive bounds of 10 to 25, matching the values shown on the humidity range
            ' labels.
            If (Humidity > 25 Or Humidity < 10) Then
                Test.Fail.failTest(btnHumidityResult)
                m_pass = m_pass And falseFlag
            Else
                Test.Pass.passTest(btnHumidityResult)
                m_pass = m_pass And trueFlag
            End If


            buildStatus = Notify.TicCmdObj.getBuildStatus

            txtErrorStatus.Clear()

            'Popup Message
            TicMessage.PopupMsgBox("Reading Camera Errors or Warnings...", 1000)

            ' The build status writes its own error and warning text into the box cleared above;
            ' if it reports any error or warning, the system status check fails.
            buildStatus.populateRichTextBox(Me.txtErrorStatus)

            If (buildStatus.isErrorOrWarning = True) Then
                Test.Fail.failTest(Me.btnSystemStatusResult)
                m_pass = m_pass And falseFlag
            Else
                Test.Pass.passTest(Me.btnSystemStatusResult)
                m_pass = m_pass And trueFlag
            End If

            ' Auto sensitivity stays off for all three picture checks and is switched back on only
            ' after the camera returns to mode 0.
            Me.controlAutoSensitivityMode(False)

            ' Each call sets a mode and asks the operator, so any "No" answer clears m_pass.
            modeSceneCheck(0)

            modeSceneCheck(1)

            modeSceneCheck(2)

            'Set mode to live one
            Notify.TicCmdObj.setCameraMode(0)

            Me.controlAutoSensitivityMode(True)
            'Reset all of the records (e.g. low, high, max, min etc)
            selfTestResetRecords()

            Cursor.Current = Cursors.Default

        Catch err As SiLabsException

            ' An exception anywhere in the Try ends Load early, skipping any remaining checks,
            ' mode prompts and resets, but the form stays open to show the results gathered so
            ' far.
            Cursor.Current = Cursors.Default
            MsgBox(err.ToString, MsgBoxStyle.Exclamation, "Error")
            m_pass = False
            Return

        End Try

    End Sub

    ''' <summary>
    ''' Switches the camera to the given mode and re-reads ModeParameters so the prompt shows the
    ''' mode the camera reports. Only a Yes answer keeps m_pass unchanged; No is the default button,
    ''' so pressing Enter records a failure.
    ''' </summary>
    Public Sub modeSceneCheck(ByVal cameraMode As Byte)
        Dim trueFlag As Boolean = True
        Dim falseFlag As Boolean = False
        Dim ModeCheck As ModeParameters = New ModeParameters
        Notify.TicCmdObj.setCameraMode(cameraMode)
        'Refresh Camera Mode
        ModeCheck.refresh()

        Dim MsgResponse As DialogResult
        ' The title shows the requested mode number, while the body shows CurrentMode as read back
        ' from the camera.
        MsgResponse = MessageBox.Show("     Camera is in Mode " & ModeCheck.CurrentMode.ToString + vbCrLf + vbCrLf + _
                                      "       LOOK AT THE LCD" + vbCrLf + vbCrLf + _
                                      "is there a picture of acceptable" + vbCrLf + vbCrLf + _
                                      "       QUALITY..?", "Picture Check Mode - " & cameraMode, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If MsgResponse = Windows.Forms.DialogResult.Yes Then

            Me.m_pass = Me.m_pass And trueFlag
        Else
            Me.m_pass = Me.m_pass And falseFlag
        End If

    End Sub

    ''' <summary>
    ''' Reads the current build status so DspPollingActive and DspAutoReset are passed back
    ''' unchanged and only the auto sensitivity setting changes; the saved sensitivity mode flag is
    ''' then set to the same value.
    ''' </summary>
    Private Sub controlAutoSensitivityMode(ByVal ctrlMode As Boolean)
        Dim buildStatus As TicBuildStatus = New TicBuildStatus

        'Get current camera status information for window mode 
        buildStatus = Notify.TicCmdObj.getBuildStatus

        'Set to enable auto sensitivity
        Notify.TicCmdObj.setAutoSensitivity(ctrlMode, buildStatus.DspPollingActive, buildStatus.DspAutoReset)

        'Save the enable of auto sensitivity flag
        Notify.TicCmdObj.setSensitivityModeStatus(ctrlMode)
    End Sub

    'This function reset records back to normal settings
    Private Sub selfTestResetRecords()
        ' Stays empty unless the operator chose Yes at load, so the summary lists run time
        ' counters only when they will actually be reset.
        Dim RunTimeCounter As String = ""
        If restRunTimeCounter = True Then
            RunTimeCounter = vbCrLf + "Run Time Counters"
        End If
        Try

            ' The summary is written before any reset command is sent, so it appears even if a
            ' later command fails.
            RichTxt.Text = "Resetting Records:" + vbCrLf + _
                                               "Temperatures - Ambient" + vbCrLf + _
                                               "                        Heatsink" + vbCrLf + _
                                               "                        Internal" + vbCrLf + _
                                               "                        Sensor" + vbCrLf + _
                                               "                        Lens" + vbCrLf + _
                                               "Humidity" + vbCrLf + _
                                               "No. Cold Start" + RunTimeCounter + vbCrLf + _
                                               "Initialised Display Defaults"

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            'Popup Message

            TicMessage.PopupMsgBox("Resetting records...", 1000)

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' Each reset is followed by a one-second popup naming the record just reset; they run
            ' in a fixed sequence, and an exception stops the rest of the sequence.
            Notify.TicCmdObj.resetHighestAmbientTemp()
            'Popup Message
            TicMessage.PopupMsgBox("Highest Ambient Record Reset.", 1000)

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Notify.TicCmdObj.resetHighestHeatsinkTemp()
            'Popup Message
            TicMessage.PopupMsgBox("Highest Heatsink Record Reset.", 1000)

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Notify.TicCmdObj.resetHighestInternalTemp()
            'Popup Message
            TicMessage.PopupMsgBox("Highest Internal Record Reset.", 1000)

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Notify.TicCmdObj.resetHighestSensorTemp()
            'Popup Message
            TicMessage.PopupMsgBox("Highest Sensor Record Reset.", 1000)

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Notify.TicCmdObj.resetHighestLensTemp()
            'Popup Message
            TicMessage.PopupMsgBox("Highest Lens Record Reset.", 1000)

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Notify.TicCmdObj.resetHighestHumidity()
            'Popup Message
            TicMessage.PopupMsgBox("Highest Humidity Record Reset.", 1000)

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Notify.TicCmdObj.resetNoColdStarts()
            'Popup Message
            TicMessage.PopupMsgBox("No. Cold Start Record Reset.", 1000)
            ' Sent only when the operator answered Yes to the prompt at load.
            If restRunTimeCounter = True Then

                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                Notify.TicCmdObj.resetRuntimeCounter()
                'Popup Message
                TicMessage.PopupMsgBox("Resetting Run Time Counters.", 1000)
            End If


            'Reset All Display Back to Initial Vales....
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            'Popup Message
            TicMessage.PopupMsgBox("All records have been reset.", 1000)
            ' Runs after all record resets and handles its own exceptions, so a failure there
            ' closes the form on its own.
            restoreDisplayDefaults()

            Cursor.Current = Cursors.Default

        Catch err As SiLabsException
            Cursor.Current = Cursors.Default
            ' Handled here rather than in Load, so a failed reset clears m_pass and closes the
            ' form instead of returning to Load's catch.
            MsgBox(err.ToString, MsgBoxStyle.Exclamation, "Error")
            m_pass = False
            Me.Close()
            Return
        End Try

    End Sub

    'This function will restore all display information related to production self test.
    Private Sub restoreDisplayDefaults()
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Called with False and then with True; the popups after each call describe them as
            ' restoring initial display values and then the customer display to factory settings.
            Notify.TicCmdObj.restoreDisplayDefaults(False)
            'Popup Message
            TicMessage.PopupMsgBox("Restoring Display Initial Values", 1000)
            Notify.TicCmdObj.restoreDisplayDefaults(True)
            'Popup Message
            TicMessage.PopupMsgBox("Restoring Customer Display to Factory", 1000)

            Cursor.Current = Cursors.Default

        Catch err As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(err.ToString, MsgBoxStyle.Exclamation, "Error")
            ' A failure clears the pass flag and closes the form, just as a failure in the record
            ' resets does.
            m_pass = False
            Me.Close()
            Return
        End Try
    End Sub

    'This function Close the form when user click the "Close" button
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing the form leaves m_pass readable through Pass for whoever opened it.
        Close()
    End Sub

#End Region

End Class
