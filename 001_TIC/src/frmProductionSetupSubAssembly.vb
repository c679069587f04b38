' A production test form for a camera sub-assembly: each button runs one setup or check step
' against the connected camera through TicCmdObj and marks its paired result button with
' Utilities.Test.Pass.passTest or Fail.failTest. On load, runUSBsetup runs in a silent mode
' flagged by runUSBsetup_OnLoad, and enableControls(True) is called only if the camera already
' reports USB state; otherwise the operator must press the USB button, which opens the EEPROM
' dialog. The starting-values step chains build type selection, a clock write, bias and
' calibration writes, a splash upload and a starting-values dialog, stopping at the first failure.
' Exit turns streaming off and dynamic calibration back on before closing.
Imports UsbRegistration.Usb
Imports Utilities.Conversion.DataType
Imports Utilities.Time.Pc
Imports Utilities.FileTools
Imports Utilities.TicBuild

Public Class frmProductionSetupSubAssembly

	'El Diseñador de Windows Forms requiere el siguiente procedimiento
	Public Sub New()
		MyBase.New()

		'Llamada necesaria para el diseñador.
		InitializeComponent()

		'Agregar cualquier inicialización después de la llamada a InitializeComponent()

	End Sub

	'****************************************************************************************
	'
	'      App Code
	'
	'****************************************************************************************

	Private Const VELLATIX_VID As String = "0x0FD3"
	Private Const VELLATIX_PID As String = "0x0100"
	''' <summary>
	''' True while the Load handler runs the USB check, which suppresses the EEPROM dialog and the
	''' fail mark so that opening the form never prompts; the USB button clears it before calling
	''' runUSBsetup.
	''' </summary>
	Private runUSBsetup_OnLoad As Boolean
	''' <summary>
	''' Looks up localized message box captions and texts from the TIC.LanguageStrings resources in
	''' the assembly that holds gui.
	''' </summary>
	Private LocRM As Resources.ResourceManager = New Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)
#Region " Camera Setup Code"

	''' <summary>
	''' Asks for confirmation, resets the run time counters on the camera and then reads the status
	''' report back to check them. The step passes only when status entry 11 (fault events) and the
	''' word built from entries 16 and 17 (counter resets) are both zero. Answering No fails the
	''' step.
	''' </summary>
	Private Sub btnResetRunTime_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetRunTime.Click

		Dim numOfFaultEvents As Integer
		Dim numOfCntrReset As Integer
		Dim resetCntVerdict As Boolean = True
		Dim popUpMsg As DialogResult
		Dim statusArray As New ArrayList
		btnResetCntrResult.Visible = False

		' Button2 is the default, so pressing Enter answers No and does not reset.
		popUpMsg = MessageBox.Show("Reset Run Time Counter", " ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
		If popUpMsg = Windows.Forms.DialogResult.Yes Then
			Try
				Cursor.Current = Cursors.WaitCursor
				TicCmdObj.resetRuntimeCounter()

				TicMessage.PopupMsgBox("Requested records have been reset.", 1000)

				statusArray = TicCmdObj.getStatusReport
				numOfFaultEvents = CInt(statusArray(11))
				' unsignedWordToInt combines two status bytes into one count, so both entries must
				' fit in a Byte or CByte throws.
				numOfCntrReset = unsignedWordToInt(CByte(statusArray(16)), CByte(statusArray(17)))

				Cursor.Current = Cursors.Default
				If numOfFaultEvents = 0 And numOfCntrReset = 0 Then
					resetCntVerdict = True
				Else
					resetCntVerdict = False
				End If

			Catch exError As SiLabsException
				resetCntVerdict = False
				Cursor.Current = Cursors.Default
				MsgBox(exError.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
			End Try
		Else
			'the button pressed is NO
			resetCntVerdict = False
		End If

		If resetCntVerdict Then
			Utilities.Test.Pass.passTest(btnResetCntrResult)
		Else
			Utilities.Test.Fail.failTest(btnResetCntrResult)
		End If
	End Sub

	''' <summary>
	''' The report dialog is modal, so its verdict is read only after the operator closes it.
	''' </summary>
	Private Sub btnViewReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewReport.Click
		Dim frmViewReport As New frmProductionViewReportTest
		btnViewReportResult.Visible = False
		frmViewReport.ShowDialog()
		If CBool(frmViewReport.viewReportVerdict) Then
			Utilities.Test.Pass.passTest(btnViewReportResult)
		Else
			Utilities.Test.Fail.failTest(btnViewReportResult)
		End If
	End Sub

	''' <summary>
	''' Clearing the flag makes a camera that is not in USB state open the EEPROM dialog and show a
	''' visible fail.
	''' </summary>
	Private Sub btnUSBsetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUSBTest.Click
		runUSBsetup_OnLoad = False
		runUSBsetup()
	End Sub

	''' <summary>
	''' Passes when Eeprom.isUSBState is already true, or when it is true after the EEPROM dialog
	''' closes. In load mode the dialog is never shown and a non-USB camera leaves the result hidden
	''' instead of failed.
	''' </summary>
	Private Sub runUSBsetup()
		Dim USBVerdict As Boolean = False
		Dim frmEEPROM As New frmEEPROM
		btnUSBsetupResult.Visible = False
		Try
			Cursor.Current = Cursors.WaitCursor
			If Eeprom.isUSBState Then
				TicMessage.PopupMsgBox("Camera already setup for USB.", 1000)
				USBVerdict = True
			Else
				If Not runUSBsetup_OnLoad Then
					' The verdict re-reads Eeprom.isUSBState after the dialog closes, so closing
					' it without switching the camera to USB fails the step.
					frmEEPROM.ShowDialog()
					Cursor.Current = Cursors.WaitCursor
					Cursor.Current = Cursors.Default
					USBVerdict = Eeprom.isUSBState
				Else
					USBVerdict = False
				End If
			End If
			Cursor.Current = Cursors.Default
		Catch ex As Exception
			USBVerdict = False
			Cursor.Current = Cursors.Default
			MsgBox("USB Error", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Error")
		End Try
		If USBVerdict Then
			' The step buttons are enabled only on a pass; nothing in this method disables them on
			' a fail.
			enableControls(True)
			Utilities.Test.Pass.passTest(btnUSBsetupResult)
		Else
			If Not runUSBsetup_OnLoad Then
				Utilities.Test.Fail.failTest(btnUSBsetupResult)
			End If
		End If

	End Sub

	''' <summary>
	''' Reads the PC clock into an Rtc value and sends it with setRTC. Returns setRTC's result, and
	''' False on a SiLabsException, after showing an error either way.
	''' </summary>
	Private Function writeDateTime() As Boolean
		Dim CamTime As New Utilities.Time.Rtc

		Try
			Cursor.Current = Cursors.WaitCursor
			CamTime = Utilities.Time.Pc.readCurrentTime
			If TicCmdObj.setRTC(CamTime) Then
				Cursor.Current = Cursors.Default
				TicMessage.PopupMsgBox("Updating Camera Time and Date", 1000)
				Return True
			Else
				Cursor.Current = Cursors.Default
				TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDateErr"), 4000)
				Return False
			End If
		Catch exError As SiLabsException
			Cursor.Current = Cursors.Default
			MsgBox("Failed to set Date and Time", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
			Return False
		End Try
	End Function

	''' <summary>
	''' Each stage must succeed before the next runs. The order is build type dialog, clock write,
	''' mode 0 biases, auto sensitivity off, dynamic calibration off, save, splash upload, starting
	''' values dialog and finally the mode 2 biases.
	''' </summary>
	Private Sub btnSetStartingValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetStartingValues.Click
		Dim frmProductionStartingValues As New frmProductionStartingValuesTest
		Dim modeValues As New ModeParameters
		Dim frmTicBuildType As New frmProductionTicBuildType

		btnStartingValuesResult.Visible = False
		' The form is minimized while the build type dialog is open and restored after it closes.
		Me.WindowState = FormWindowState.Minimized
		frmTicBuildType.ShowDialog()
		Me.WindowState = FormWindowState.Normal

		' A rejected build type fails the step before anything is written to the camera.
		If frmTicBuildType.ticBuildVerdict = False Then
			Utilities.Test.Fail.failTest(btnStartingValuesResult)
			Exit Sub
		End If

		If Not writeDateTime() Then
			frmProductionStartingValues.testResult = False
			Utilities.Test.Fail.failTest(btnStartingValuesResult)
			Exit Sub
		End If

		Try
			' refresh loads the current mode values before the mode 0 fid, skimming and Peltier
			' set point are written back.
			modeValues.refresh()
			TicCmdObj.setBiasLevels(modeValues.Vfid_mode0, Convert.ToInt32(modeValues.Vskimming_mode0), Convert.ToInt32(modeValues.Peltier_set_point))
			TicMessage.PopupMsgBox("Writing Back Biases", 1000)
			Dim ticBuildStatus As TicBuildStatus
			' The build status is read so that switching auto sensitivity off keeps the camera's
			' current DSP polling and auto-reset flags.
			ticBuildStatus = TicCmdObj.getBuildStatus
			TicCmdObj.setAutoSensitivity(False, ticBuildStatus.DspPollingActive, ticBuildStatus.DspAutoReset)
			TicMessage.PopupMsgBox("Auto Sensitivity Switched Off", 1000)
			TicCmdObj.setDynamicCalOn(False)
			TicMessage.PopupMsgBox("Dynamic Calibration Switched Off", 1000)
			' Saving makes the bias and calibration changes persist before the splash is sent.
			TicCmdObj.saveCurrentSettings()
			Cursor.Current = Cursors.WaitCursor
		Catch ex As SiLabsException
			Cursor.Current = Cursors.Default
			MsgBox(ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Error")
			frmProductionStartingValues.testResult = False
			Utilities.Test.Fail.failTest(btnStartingValuesResult)
			Exit Sub
		End Try

		TicMessage.PopupMsgBox("Preparing to send Splash...", 1000)
		' setSplash clears the main window's progress bar and info text after each send, and this
		' form stays on top while the main window is maximized.
		guiFactory.getInstance.WindowState = FormWindowState.Maximized
		Me.TopMost = True

		' If the splash fails, the window state and TopMost are put back before the step fails;
		' the starting values dialog is not shown.
		If Not setSplash() Then
			guiFactory.getInstance.WindowState = FormWindowState.Minimized
			Me.TopMost = False
			Utilities.Test.Fail.failTest(btnStartingValuesResult)
			Exit Sub
		End If

		Me.TopMost = False
		guiFactory.getInstance.WindowState = FormWindowState.Minimized
		btnStartingValuesResult.Visible = False
		frmProductionStartingValues.ShowDialog()

		If frmProductionStartingValues.testResult Then
			Try
				Cursor.Current = Cursors.WaitCursor
				' On a pass the camera is switched to mode 2, the fixed biases 4096 and 6926 are
				' written with the current Peltier set point, and the camera is switched back to
				' mode 0 before saving. This stores the mode 2 biases while leaving the camera in
				' mode 0.
				TicCmdObj.setCameraMode(2)
				TicMessage.PopupMsgBox("Set Mode = 2", 1000)
				modeValues.refresh()
				TicCmdObj.setBiasLevels(4096, Convert.ToInt32(6926), Convert.ToInt32(modeValues.Peltier_set_point))
				TicMessage.PopupMsgBox("Writing Back Biases for Mode 2", 1000)
				TicCmdObj.setCameraMode(0)
				TicMessage.PopupMsgBox("Set Mode = 0", 1000)
				TicCmdObj.saveCurrentSettings()
				Cursor.Current = Cursors.Default
				Utilities.Test.Pass.passTest(btnStartingValuesResult)
			Catch ex As Exception
				Utilities.Test.Fail.failTest(btnStartingValuesResult)
			End Try
		Else
			Utilities.Test.Fail.failTest(btnStartingValuesResult)
		End If

	End Sub

	''' <summary>
	''' Streaming is turned on and the video player launched, and the operator then confirms the
	''' overlay graphics. For models P7030 and P7009 the prompt also asks for the time, date and
	''' clock. If streaming fails, neither the player nor the question is shown.
	''' </summary>
	Private Sub btnStreamVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStreamVideo.Click
		Dim streamingVerdict As Boolean
		Dim graphicsQuestion As DialogResult
		Dim videoPlayer As New VideoPlayer
		btnStreamVideoResult.Visible = False
		' The CCF will always come set to Video on therefore a Video Stream Command is not required
		' Turn streaming ON
		streamingVerdict = streaming(True)

		If streamingVerdict Then
			videoPlayer.launch()
			If Config.model = "P7030" Or Config.model = "P7009" Then
				' Button2 is the default, so pressing Enter answers No and fails the check.
				graphicsQuestion = MessageBox.Show("1. Ensure ALL graphics present" & vbCrLf & "2. Ensure Time & Date correct" & vbCrLf & "3. Ensure Clock ticking", "Graphics Check", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
			Else
				graphicsQuestion = MessageBox.Show("1. Ensure ALL graphics present", "Graphics Check", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
			End If

			If graphicsQuestion = Windows.Forms.DialogResult.Yes Then
				streamingVerdict = True
			Else
				'the button pressed is NO
				streamingVerdict = False
			End If
		End If
		If streamingVerdict Then
			Utilities.Test.Pass.passTest(btnStreamVideoResult)
		Else
			Utilities.Test.Fail.failTest(btnStreamVideoResult)
		End If
	End Sub

	''' <summary>
	''' Exit is refused while the camera is disconnected. Otherwise it turns streaming off, switches
	''' dynamic calibration back on (the starting-values step turns it off) and saves before
	''' closing.
	''' </summary>
	Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
		If CurrentState = State.disconnected Then
			TicMessage.PopupErrorMsgBox("Camera Disconnected", 3000)
			Exit Sub
		End If

		' The streaming result is ignored, so a failure to stop streaming does not stop the exit.
		streaming(False)
		TicCmdObj.setDynamicCalOn(True)
		TicMessage.PopupMsgBox("Dynamic Calibration Switched On", 1000)
		TicCmdObj.saveCurrentSettings()
		Me.Close()
	End Sub

	''' <summary>
	''' Loads the custom and default splash images, checks their size, then sends the custom one (if
	''' any) followed by the default one. Returns True only when every send succeeds. The outer
	''' Finally disposes both images after whichever Return is taken.
	''' </summary>
	Private Function setSplash() As Boolean
		Dim frmSplash As New frmCameraSplash
		Dim customSplashImage As Image = Nothing
		Dim defaultSplashImage As Image = Nothing
		Dim splashPath As String = Config.customSplashScreenPath

		Try

		Try
			' Models other than P7030CUSTOM always load CustomSplash.bmp from the working folder,
			' so a missing file fails the step. P7030CUSTOM uses the configured path, and an empty
			' path means no custom splash is sent.
			If Config.model <> "P7030CUSTOM" Then
				customSplashImage = Image.FromFile(IO.Path.Combine(gui.WorkingDir, "Production", "Splash", "CustomSplash.bmp"))
			Else
				If Config.customSplashScreenPath <> "" Then
					customSplashImage = Image.FromFile(Config.customSplashScreenPath)
				Else
					customSplashImage = Nothing
				End If
			End If

			' The default image file depends on the model; any model not listed gets
			' Argus4_Lite.bmp.
			If Config.model = "P7030" Or Config.model = "P7030CUSTOM" Then
				defaultSplashImage = Image.FromFile(IO.Path.Combine(gui.WorkingDir, "Production", "Splash", "DefaultSplash.bmp"))

			ElseIf Config.model = "P7009" Then
				defaultSplashImage = Image.FromFile(IO.Path.Combine(gui.WorkingDir, "Production", "Splash", "Argus4_9Hz.bmp"))

			Else
				defaultSplashImage = Image.FromFile(IO.Path.Combine(gui.WorkingDir, "Production", "Splash", "Argus4_Lite.bmp"))

			End If
			' Check Image size is correct. If not, incorrect image as been selected or the file has been tampered with
			If Not customSplashImage Is Nothing Then
				' Both images must be exactly 160 by 120; for example, a 320 by 240 file is
				' rejected here before anything is sent.
				If customSplashImage.Size.Width <> 160 Or customSplashImage.Size.Height <> 120 Then
					MsgBox("Custom Splash Incorrect Size", MsgBoxStyle.Information)
					Return False
				End If
			End If

			If defaultSplashImage.Size.Width <> 160 Or defaultSplashImage.Size.Height <> 120 Then
				MsgBox("Default Splash Incorrect Size", MsgBoxStyle.Information)
				Return False
			End If

		Catch exError As Exception
			' Any load failure, such as a missing or unreadable file, fails the step before
			' anything is sent.
			MsgBox(exError.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
			Return False
		End Try

		' Send Custom Splash if exists. Fatal error if not able to send.
		If Not customSplashImage Is Nothing Then
			TicMessage.PopupMsgBox("Attempting to send Custom Splash Please Wait...", 2000)
			frmSplash.SplashImage = customSplashImage
			Try
				frmSplash.sendSplash(True)
				TicMessage.PopupMsgBox("Custom Splash Sent", 1000)
				guiFactory.getInstance.getProgressBar.Visible = False
				guiFactory.getInstance.getProgInfoBar.Text = ""
				guiFactory.getInstance.Refresh()
			Catch exError As SiLabsException
				Cursor.Current = Cursors.Default
				MsgBox(exError.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
				guiFactory.getInstance.getProgressBar.Visible = False
				guiFactory.getInstance.getProgInfoBar.Text = ""
				guiFactory.getInstance.Refresh()
				Return False
			End Try
		End If

		' Send Default Splash
		TicMessage.PopupMsgBox("Attempting to send Default Splash Please Wait...", 2000)
		' The default splash is always sent, with sendSplash(False), once the custom one has
		' succeeded or was skipped.
		frmSplash.SplashImage = defaultSplashImage
		Try
			frmSplash.sendSplash(False)
			TicMessage.PopupMsgBox("Default Splash Sent", 1000)
			guiFactory.getInstance.getProgressBar.Visible = False
			guiFactory.getInstance.getProgInfoBar.Text = ""
			guiFactory.getInstance.Refresh()
			Return True
		Catch exError As SiLabsException
			Cursor.Current = Cursors.Default
			MsgBox(exError.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
			guiFactory.getInstance.getProgressBar.Visible = False
			guiFactory.getInstance.getProgInfoBar.Text = ""
			guiFactory.getInstance.Refresh()
			Return False
		Catch ex As Exception
			MsgBox("Failed to send Splash", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Error")
			Return False
		End Try
		Finally
			' Runs after every Return above, so the images are disposed only once sending has
			' finished.
			If Not customSplashImage Is Nothing Then customSplashImage.Dispose()
			If Not defaultSplashImage Is Nothing Then defaultSplashImage.Dispose()
		End Try

	End Function

	''' <summary>
	''' Returns True unless setStreamingStatus throws a SiLabsException; turnOn only selects which
	''' message is shown.
	''' </summary>
	Private Function streaming(ByVal turnOn As Boolean) As Boolean
		'Turn Streaming Enabled/Disabled depending on turnOn value

		Try
			Cursor.Current = Cursors.WaitCursor
			TicCmdObj.setStreamingStatus(turnOn)
			Cursor.Current = Cursors.Default
			If turnOn = True Then
				TicMessage.PopupMsgBox("Setting Streaming Enabled", 1000)
			Else
				TicMessage.PopupMsgBox("Setting Streaming Disabled", 1000)
			End If
			Return True
		Catch ex As SiLabsException
			If turnOn = True Then
				TicMessage.PopupErrorMsgBox("Failed to turn on Streaming", 4000)
			Else
				TicMessage.PopupErrorMsgBox("Failed to turn off Streaming", 4000)
			End If
			Return False
		End Try
	End Function

	''' <summary>
	''' Sets the nine step buttons at once. btnMode0Test is not among them, because it is enabled
	''' only after the mode 0 sensor setup passes.
	''' </summary>
	Private Sub enableControls(ByVal enable As Boolean)

		btnUSBTest.Enabled = enable
		btnSetStartingValues.Enabled = enable
		btnResetRunTime.Enabled = enable
		btnViewReport.Enabled = enable
		btnStreamVideo.Enabled = enable
		btnFocusCamera.Enabled = enable
		btnStreamingOn.Enabled = enable
		btnStreamingOff.Enabled = enable
		btnMode0SensorSetup.Enabled = enable

	End Sub

	''' <summary>
	''' Reads the three spot sensor and zoom flags from both display setting sets (False and True)
	''' and forces them on in both. It then zooms in, runs the focus dialog, zooms out and writes
	''' each set's saved flags back.
	''' </summary>
	Private Sub btnFocusCamera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFocusCamera.Click
		Dim frmMeasureFocusTest As New frmProductionMeasureFocusTest
		Dim currentDisplaySettings(2) As Boolean
		Dim startDisplaySettings(2) As Boolean
		Dim passFocusResult As Boolean
		Dim settingsStored As Boolean = False
		Dim ds As DisplaySettings

		Try
			Cursor.Current = Cursors.WaitCursor
			ds = TicCmdObj.getDisplaySettings(False)
			currentDisplaySettings(0) = ds.SpotSensorAuthorisation
			currentDisplaySettings(1) = ds.SpotSensor
			currentDisplaySettings(2) = ds.ZoomX2Authorisation

			ds = TicCmdObj.getDisplaySettings(True)
			startDisplaySettings(0) = ds.SpotSensorAuthorisation
			startDisplaySettings(1) = ds.SpotSensor
			startDisplaySettings(2) = ds.ZoomX2Authorisation
			' Set only after both sets have been read, so a failed read restores nothing.
			settingsStored = True

			ds.SpotSensorAuthorisation = True
			ds.SpotSensor = True
			ds.ZoomX2Authorisation = True

			TicCmdObj.setDisplaySettings(False, ds.compile)
			TicCmdObj.setDisplaySettings(True, ds.compile)

			passFocusResult = True
			Cursor.Current = Cursors.Default

		Catch ex As Exception
			passFocusResult = False
			Cursor.Current = Cursors.Default
			MsgBox(ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
		End Try

		btnFocusCameraResult.Visible = False
		' Zoom In
		If passFocusResult AndAlso zoom(True) Then
			' begin Focus Test
			frmMeasureFocusTest.ShowDialog()
			If CBool(frmMeasureFocusTest.TestResult) Then
				passFocusResult = True
			Else
				passFocusResult = False
			End If
		Else
			passFocusResult = False
		End If

		' Zoom Out
		zoom(False)
		' The saved flags are written back whether or not focus passed, once they were read.
		' Failing to write them back fails the step.
		If settingsStored Then
			Try
				Cursor.Current = Cursors.WaitCursor

				' Only the three saved flags are replaced; every other field written to both sets
				' comes from ds as read from the True set before the test.
				ds.SpotSensorAuthorisation = currentDisplaySettings(0)
				ds.SpotSensor = currentDisplaySettings(1)
				ds.ZoomX2Authorisation = currentDisplaySettings(2)

				TicCmdObj.setDisplaySettings(False, ds.compile)

				ds.SpotSensorAuthorisation = startDisplaySettings(0)
				ds.SpotSensor = startDisplaySettings(1)
				ds.ZoomX2Authorisation = startDisplaySettings(2)

				TicCmdObj.setDisplaySettings(True, ds.compile)

				Cursor.Current = Cursors.Default

			Catch ex As Exception
				passFocusResult = False
				Cursor.Current = Cursors.Default
				MsgBox(ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
			End Try
		End If

		If passFocusResult Then
			Utilities.Test.Pass.passTest(btnFocusCameraResult)
		Else
			Utilities.Test.Fail.failTest(btnFocusCameraResult)
		End If

	End Sub

	''' <summary>
	''' Reads the True set, changes only ZoomX2 and writes the set back. Returns False only on a
	''' SiLabsException.
	''' </summary>
	Private Function zoom(ByVal zoomIn As Boolean) As Boolean
		Dim ds As DisplaySettings
		Try
			ds = TicCmdObj.getDisplaySettings(True)
			ds.ZoomX2 = zoomIn
			TicCmdObj.setDisplaySettings(True, ds.compile)
			Cursor.Current = Cursors.Default
			If zoomIn Then
				TicMessage.PopupMsgBox("Zooming In...", 1000)
			Else
				TicMessage.PopupMsgBox("Zooming Out...", 1000)
			End If

			Return True
		Catch ex As SiLabsException
			If zoomIn Then
				TicMessage.PopupErrorMsgBox("Failed to Zoom In", 4000)
			Else
				TicMessage.PopupErrorMsgBox("Failed to Zoom Out", 4000)
			End If
			Return False
		End Try

	End Function

	Private Sub btnStreamingOn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStreamingOn.Click
		streaming(True)
	End Sub

	Private Sub btnStreamingOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStreamingOff.Click
		streaming(False)
	End Sub

#End Region

#Region " Mode 0 Test "

	''' <summary>
	''' Sensor setup for mode 0 is delegated to a new frmProductionSetupSealedCamera, which is given
	''' both result buttons. The mode 0 test button is enabled only when the setup result reads
	''' PASS.
	''' </summary>
	Private Sub btnMode0SensorSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode0SensorSetup.Click
		Dim CameraObj As New frmProductionSetupSealedCamera

		CameraObj.sensorSetup(0, btnMode0SensorSetupResult, btnMode0Result)

		If btnMode0SensorSetupResult.Text = "PASS" Then
			btnMode0Test.Enabled = True
		End If
	End Sub

	''' <summary>
	''' The verdict comes from setSensorBiase(0) on a fresh frmProductionSetupSealedCamera instance.
	''' </summary>
	Private Sub btnModeCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode0Test.Click
		Dim CameraObj As New frmProductionSetupSealedCamera
		Dim sensorVerdict As Boolean = True

		btnMode0Result.Visible = False

		If sensorVerdict Then
			sensorVerdict = CameraObj.setSensorBiase(0)
		End If

		If sensorVerdict Then
			Utilities.Test.Pass.passTest(btnMode0Result)
		Else
			Utilities.Test.Fail.failTest(btnMode0Result)
		End If
	End Sub

#End Region

	''' <summary>
	''' Runs the USB check silently when the form loads, so that a camera already in USB mode
	''' enables the step buttons straight away.
	''' </summary>
	Private Sub frmSubAssemblyTest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		runUSBsetup_OnLoad = True
		runUSBsetup()
	End Sub

End Class
