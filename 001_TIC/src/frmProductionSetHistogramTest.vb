Option Explicit On
Option Strict On

Partial Public Class frmProductionSetHistogramTest

#Region "Declarations"
    Dim peltier_set_point As Integer

    Private LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    Private blockExecuteOnLoad As Boolean

    'Hold mode 0 value for calibration setup
    Private calibrationMode As Integer
    ''' <summary>
    ''' This starts True so that setup reaches its display block. Any failure in setup, Apply or
    ''' Close sets it to False, and TestResult returns it.
    ''' </summary>
    Private test As Boolean = True

    'A place to store the mode parameters for caibration purposes.
    Dim mode As ModeParameters
#End Region

#Region "Form Generated Codes"


    Public Sub New()
        MyBase.New()

        InitializeComponent()
        mode = New ModeParameters()
    End Sub

    ''' <summary>
    ''' The conversion types and the Peltier range must be set before setup runs, because
    ''' readBiasVolts assigns Counts to these controls. If setup fails, the form closes during Load
    ''' and TestResult reads False.
    ''' </summary>
    Private Sub frmReviewHistogram_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        iniVFidSpinner()
        iniVskimSpinner()
        iniPeltierSpinner()

        'Checks and initialises mode autio cal parameters.
        'Sets due to call to Notify.TICCmdObj.
 
        test = setup()

        If Not test Then Me.Close()

    End Sub

    'Initialises Images and sets mode if dhange of mode.
    Private Function setup() As Boolean

        Try

            'Turn on wait cursor
            Cursor.Current = Cursors.WaitCursor

            'Runs only for mode 0 auto cal setup.
            If calibrationMode = 0 Then

                If Not Mode0Setup() Then
                    Cursor.Current = Cursors.Default
                    TicMessage.PopupErrorMsgBox("Failed to complete Mode 0 Setup", 4000)
                    Return False
                End If

            Else

                'Runs for modes 1 ,2 and 3.
                setCameraMode(calibrationMode)

            End If

            ' Both paths end here. The camera's reported mode must equal calibrationMode, or no
            ' values are read and no histogram is shown.
            If Not checkMode() Then
                'Recheck and set fail.

                Cursor.Current = Cursors.Default
                TicMessage.PopupErrorMsgBox("Failed to set Camera to Mode " & CStr(calibrationMode), 4000)
                Return False
            End If

            'Gets Mode Params and update display..
            If test Then

                Cursor.Current = Cursors.Default
                'Current values for the calibration mode are live on image
                'Read back as numbers and display.
                readBiasVolts()

                'Display histogram and set spinner to display.
                histogram(True)
                TicMessage.PopupMsgBox("Mode Initialisation Complete.", 1000)

                Return True


            End If

        Catch ex As SiLabsException

            Cursor.Current = Cursors.Default
            TicMessage.PopupErrorMsgBox("Failed to Initialise Camera for Mode " & CStr(calibrationMode), 4000)
            Return False

        End Try

    End Function

    'Check the mode (re-checks and sets the panel updates)
    Private Function checkMode() As Boolean

        mode.refresh()

        Dim currentMode As Integer = mode.CurrentMode

        lblCurrentMode.Text = "Currently in Mode " & CStr(currentMode)
        Return (currentMode = calibrationMode)

    End Function

    Private Function Mode0Setup() As Boolean
        'Runs for only mode 0.
        'Turns off Dynamic Cal and Auto Sensitivity.

        Dim tempTicBuildStatus As TicBuildStatus

        Try


            'Set the camera to MODE 0
            setCameraMode(0)

            'read current mode and check if mode 0 then; 

            mode.refresh()

            ' If the camera did not reach mode 0, nothing is written and the caller reports a Mode
            ' 0 failure.
            If mode.CurrentMode = 0 Then

                'Set the cursors to WaitCursor.
                Cursor.Current = Cursors.WaitCursor

                'Write back the Current bias values.
                Notify.TicCmdObj.setBiasLevels( _
                    mode.Vfid_mode0, _
                    Convert.ToInt32(mode.Vskimming_mode0), _
                    Convert.ToInt32(mode.Peltier_set_point))
                TicMessage.PopupMsgBox("Writing Back Biases", 1000)

                'Read back the TicBuildStatus.
                tempTicBuildStatus = Notify.TicCmdObj.getBuildStatus()

                'Set AutoSensitivity to False
                Notify.TicCmdObj.setAutoSensitivity(False, tempTicBuildStatus.DspPollingActive, tempTicBuildStatus.DspAutoReset)
                Notify.TicCmdObj.setSensitivityModeStatus(False)
                TicMessage.PopupMsgBox("Auto Sensitivity Switched Off", 1000)

                'Set Dynamic Cal to False
                Notify.TicCmdObj.setDynamicCalOn(False)
                TicMessage.PopupMsgBox("Dynamic Calibration Switched Off", 1000)

                'Save Current params.
                Notify.TicCmdObj.saveCurrentSettings()

                Return True

            Else

                Return False

            End If

        Catch ex As SiLabsException

            Cursor.Current = Cursors.Default
            MsgBox("Failed to switch off Auto Sensitivity and Dynamic Calibration.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, "Error")
            Return False

        End Try

    End Function

    'read back the biases in volts
    Private Sub readBiasVolts()

        ' A new ModeParameters is refreshed here so the display shows what the camera holds after
        ' an Apply, not the values cached in mode.
        Dim calModeParams As New ModeParameters()

        calModeParams.refresh()

        'Set the integration time, bias volts and peltier temp
        If calibrationMode = 0 Then

            FidMode.Counts = calModeParams.Vfid_mode0
            SkimMode.Counts = calModeParams.Vskimming_mode0

            If calModeParams.Long_integration_mode_0 Then
                optCalIntLong.Checked = True
            Else
                optCalIntShort.Checked = True
            End If

        ElseIf calibrationMode = 1 Then

            FidMode.Counts = calModeParams.Vfid_mode1
            SkimMode.Counts = calModeParams.Vskimming_mode1

            If calModeParams.Long_integration_mode_1 Then
                optCalIntLong.Checked = True
            Else
                optCalIntShort.Checked = True
            End If

        ElseIf calibrationMode = 2 Then

            FidMode.Counts = calModeParams.Vfid_mode2
            SkimMode.Counts = calModeParams.Vskimming_mode2

            If calModeParams.Long_integration_mode_2 Then
                optCalIntLong.Checked = True
            Else
                optCalIntShort.Checked = True
            End If

        ElseIf calibrationMode = 3 Then

            FidMode.Counts = calModeParams.Vfid_mode3
            SkimMode.Counts = calModeParams.Vskimming_mode3

            If calModeParams.Long_integration_mode_3 Then
                optCalIntLong.Checked = True
            Else
                optCalIntShort.Checked = True
            End If

        End If

        ' The Peltier set point is refreshed for every mode.
        peltier_set_point = calModeParams.Peltier_set_point
        numPeltier_set_point.Counts = calModeParams.Peltier_set_point

    End Sub

    'Sets up the three voltage calibration spinners.
    'Voltage spinner vfid.
    Private Sub iniVFidSpinner()

        FidMode.FIDIni()
        FidMode.ConversionType = New Utilities.Conversion.Fid

    End Sub

    'Sets up the three voltage calibration Spinners.
    'Voltage spinner Skimming.
    Private Sub iniVskimSpinner()

        SkimMode.SkimIni()
        SkimMode.ConversionType = New Utilities.Conversion.Skimming

    End Sub

    Private Sub iniPeltierSpinner()

        numPeltier_set_point.ConversionType = New Utilities.Conversion.Peltier
        ' The Peltier control spans 0 to 3330 mV. The small step is 1000 mV and the large step is
        ' 2000 mV, so one large step from 0 reaches 2000 mV.
        numPeltier_set_point.MilliVoltsMax = 3330
        numPeltier_set_point.MilliVoltsMin = 0
        numPeltier_set_point.TrackBarTickFrequency = 1000
        numPeltier_set_point.TrackBarSmallChange = 1000
        numPeltier_set_point.TrackBarLargeChange = 2000

    End Sub

    Private Sub histogram(ByVal display As Boolean)

        If display = True Then
            ' The second argument is always True. Only the first argument decides whether the
            ' histogram is shown or removed.
            Notify.TicCmdObj.histogram(True, True)
        Else
            Notify.TicCmdObj.histogram(False, True)
        End If

        Cursor.Current = Cursors.Default
        If display Then
            TicMessage.PopupMsgBox("Histogram Displayed", 1000)
        Else
            TicMessage.PopupMsgBox("Histogram Removed", 1000)
        End If

    End Sub

    ' Applies the bias values to the camera.
    Private Sub applyCalSettings()
        ' The Counts are converted to Int32 because setBiasLevels takes integers.
        Notify.TicCmdObj.setBiasLevels( _
            Convert.ToInt32(FidMode.Counts), Convert.ToInt32(SkimMode.Counts), Convert.ToInt32(numPeltier_set_point.Counts))

    End Sub

    Private Sub setCameraMode(ByVal mode As Integer)
        Notify.TicCmdObj.setCameraMode(mode)
    End Sub
#End Region

#Region "Properties"

    ''' <summary>
    ''' CInt needs a value convertible to Integer, and this must be set before Load for the chosen
    ''' mode to be used.
    ''' </summary>
    Public WriteOnly Property selectCalibrationMode() As Object
        Set(ByVal Value As Object)
            calibrationMode = CInt(Value)
        End Set
    End Property

#End Region

#Region "Event Handlers"
    Private Sub btnCalibVoltsWrite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCalibVoltsWrite.Click

        Try


            'Check the spinners are not in error state.
            If FidMode.IsOutofRange Or _
                SkimMode.IsOutofRange Or numPeltier_set_point.IsOutofRange Then

                With btnCalibVoltsWrite
                    .BalloonTitle = "Cannot Proceed Value(s) Out of Range"
                    .BalloonContent = "Change value(s) that are showing error state."

                    .showBalloonHelp()
                End With

            Else

                'Turn on the wait cursor
                Cursor.Current = Cursors.WaitCursor
                applyCalSettings()
                'Read back and display the mode params.
                readBiasVolts()

                Cursor.Current = Cursors.Default
                TicMessage.PopupMsgBox("Settings successfully applied to the Camera.", 1000)


            End If


        Catch ex As SiLabsException

            ' A failed write marks the test as failed, removes the histogram and closes the form.
            Cursor.Current = Cursors.Default
            MsgBox("Error saving to Camera.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, "Error")
            test = False

            Cursor.Current = Cursors.WaitCursor

            Try
                histogram(False)
            Catch exHist As SiLabsException
            End Try


            Cursor.Current = Cursors.Default
            Me.Close()

        End Try

    End Sub

    Public ReadOnly Property TestResult() As Object
        Get
            Return test
        End Get
    End Property

    ''' <summary>
    ''' The form has no control box, so this button is the normal way out. It removes the histogram
    ''' before closing, and closes even if that removal fails, with the test marked failed.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Try

            'Remove the histogram from the image
            Cursor.Current = Cursors.WaitCursor

            histogram(False)

            Cursor.Current = Cursors.Default

            Me.Close()


        Catch ex As SiLabsException

            Cursor.Current = Cursors.Default
            MsgBox("Error turning off histogram.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OKOnly, "Error")
            test = False

            Me.Close()

        End Try
    End Sub

#End Region

   
End Class
