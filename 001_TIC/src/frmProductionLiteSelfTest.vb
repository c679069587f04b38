' Runs a production self-test as soon as the form loads. It first reads the camera's build status
' and fails on any error or warning. It then asks the operator to judge the LCD picture in camera
' modes 0, 1 and 2, and finally resets the stored temperature, humidity and cold-start records,
' plus the run-time counter if the operator chose to. Each check ANDs its outcome into m_pass, so
' a single failure keeps the result False, and Pass exposes that result after the form closes. A
' SiLabsException anywhere in the sequence forces the result to False.
Imports TicControlLibrary
Imports Utilities.Test

Public Class frmProductionLiteSelfTest
    Inherits System.Windows.Forms.Form

    Private m_pass As Boolean
    ''' <summary>
    ''' Set once in Load from the operator's Yes/No answer; selfTestResetRecords reads it to decide
    ''' whether the run-time counter is reset too.
    ''' </summary>
    Private restRunTimeCounter As Boolean

    Public Const HUMIDITY_RANGE_UPPER As Integer = 25
    Public Const HUMIDITY_RANGE_LOWER As Integer = 10

    ReadOnly Property Pass()
        Get
            Return m_pass
        End Get
    End Property

    Private Sub frmSelfTest_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim blnFail As Boolean = False
        Dim blnPass As Boolean = True
        Dim thisBuildStatus As TicBuildStatus = New TicBuildStatus
        Dim dlgRes As MsgBoxResult
        Dim errorArrayList As System.Collections.ArrayList = New System.Collections.ArrayList

        ' Ask the user what to do about the Run Time
        dlgRes = MessageBox.Show("Reset Run Time Counter", " ", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        ' MessageBox.Show returns a DialogResult, but the comparison still works because
        ' DialogResult.Yes and MsgBoxResult.Yes share the value 6.
        If dlgRes = MsgBoxResult.Yes Then restRunTimeCounter = True Else restRunTimeCounter = False
        ' Begin - Application has to check following sequential steps
        Try
            ' Starts True so the ANDs below can only lower it, e.g. True And False gives False,
            ' and no later pass can bring it back to True.
            m_pass = True
            Cursor.Current = Cursors.WaitCursor
            '1.1 System Status Errors - Error/Warning Reporting
            thisBuildStatus = Notify.TicCmdObj.getBuildStatus()
            txtErrorStatus.Clear()
            TicMessage.PopupMsgBox("Reading Camera Errors or Warnings...", 1000)
            thisBuildStatus.populateRichTextBox(txtErrorStatus)
            If thisBuildStatus.isErrorOrWarning Then
                Utilities.Test.Fail.failTest(btnSystemStatusResult)
                ' blnFail is always False here, so any reported error or warning fails the whole
                ' test.
                m_pass = m_pass And blnFail
            Else
                Utilities.Test.Pass.passTest(btnSystemStatusResult)
                m_pass = m_pass And blnPass
            End If
            ' Auto sensitivity is switched off for the picture checks and switched back on in the
            ' Finally, even if a mode check throws; that exception then reaches the outer Catch.
            controlAutoSensitivityMode(False)
            Try
                '1.2. Picture Check - Modes 0-2
                modeSceneCheck(&H0)
                modeSceneCheck(&H1)
                modeSceneCheck(&H2)
            Finally
                ' Returns the camera to mode 0 so it is not left in the last tested mode, whether
                ' the checks finished or failed.
                Notify.TicCmdObj.setCameraMode(0) 'Tic Addendum
                controlAutoSensitivityMode(True)
            End Try
            '2    1.3 Resetting Records
            selfTestResetRecords()
            Cursor.Current = Cursors.Default

            ' Catch any exceptions
        Catch ex As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, "Error")
            m_pass = False
        End Try
    End Sub

#Region "section 1.2:"
    ''' <summary>
    ''' Switches the camera, refreshes ModeParameters so the dialog shows the mode the camera now
    ''' reports, and asks the operator to judge the LCD picture. No is the default button, so
    ''' pressing Enter by accident records a failure.
    ''' </summary>
    Sub modeSceneCheck(ByVal cameraMode As Byte)
        Dim blnPass As Boolean = True
        Dim blnFail As Boolean = False
        Dim modeParamCurrModeObj As ModeParameters = New ModeParameters
        Dim intValChk As Integer

        Notify.TicCmdObj.setCameraMode(cameraMode)
        modeParamCurrModeObj.refresh()
        intValChk = MessageBox.Show(String.Concat("     Camera is in Mode " + modeParamCurrModeObj.CurrentMode.ToString, vbCrLf, vbCrLf, _
                "       LOOK AT THE LCD", vbCrLf, vbCrLf, _
                "is there a picture of acceptable", vbCrLf, vbCrLf, _
                "       QUALITY..?"), "Picture Check Mode - " & CStr(cameraMode), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        ' Yes leaves m_pass as it was, while No always sets it to False.
        If intValChk = MsgBoxResult.Yes Then
            m_pass = m_pass And blnPass
        Else
            m_pass = m_pass And blnFail
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Reads the build status fresh so the current DSP polling and auto-reset flags are passed back
    ''' unchanged and only the sensitivity setting changes.
    ''' </summary>
    Private Sub controlAutoSensitivityMode(ByVal ctrlMode As Boolean)
        Dim buildSatus As TicBuildStatus = New TicBuildStatus

        buildSatus = Notify.TicCmdObj.getBuildStatus()
        Notify.TicCmdObj.setAutoSensitivity(ctrlMode, buildSatus.DspPollingActive, buildSatus.DspAutoReset)
        Notify.TicCmdObj.setSensitivityModeStatus(ctrlMode)
    End Sub

#Region "Section 1.4:"
    Private Sub selfTestResetRecords()
        Dim strTempRunTimeCounter As String = ""
        ' Adds the run-time line to the summary only when the operator answered Yes at load.
        If restRunTimeCounter Then strTempRunTimeCounter = vbCrLf & "Run Time Counters"

        ' Set the message box display text
        Try
            ' Lists everything about to be reset before any reset command is sent.
            RichTxt.Text = String.Concat("Resetting Records:" & vbCrLf & "Temperatures - Ambient" & vbCrLf & "                        Heatsink" & vbCrLf & "                        Internal" & vbCrLf & "                        Sensor" & vbCrLf & "                        Lens" & vbCrLf & "Humidity" & vbCrLf & "No. Cold Start", strTempRunTimeCounter, vbCrLf)

            ' Set the cursor
            Cursor.Current = Cursors.WaitCursor
            'Ambient
            TicMessage.PopupMsgBox("Resetting records...", 1000)
            Cursor.Current = Cursors.WaitCursor
            ' Records are reset one at a time: ambient, heatsink, internal, sensor and lens
            ' temperatures, then humidity, then cold starts. Each reset is followed by a
            ' one-second popup confirming it.
            Notify.TicCmdObj.resetHighestAmbientTemp()

            TicMessage.PopupMsgBox("Highest Ambient Record Reset.", 1000)
            ' Set the cursor
            Cursor.Current = Cursors.WaitCursor
            'Heatsink
            Notify.TicCmdObj.resetHighestHeatsinkTemp()

            TicMessage.PopupMsgBox("Highest Heatsink Record Reset.", 1000)
            ' Set the cursor
            Cursor.Current = Cursors.WaitCursor
            'Internal
            Notify.TicCmdObj.resetHighestInternalTemp()

            TicMessage.PopupMsgBox("Highest Internal Record Reset.", 1000)
            ' Set the cursor
            Cursor.Current = Cursors.WaitCursor
            'Sensor
            Notify.TicCmdObj.resetHighestSensorTemp()

            TicMessage.PopupMsgBox("Highest Sensor Record Reset.", 1000)
            ' Set the cursor
            Cursor.Current = Cursors.WaitCursor
            'Lens
            Notify.TicCmdObj.resetHighestLensTemp()

            TicMessage.PopupMsgBox("Highest Lens Record Reset.", 1000)
            ' Set the cursor
            Cursor.Current = Cursors.WaitCursor
            'Humidity
            Notify.TicCmdObj.resetHighestHumidity()

            TicMessage.PopupMsgBox("Highest Humidity Record Reset.", 1000)
            ' Set the cursor
            Cursor.Current = Cursors.WaitCursor
            'Cold Start
            Notify.TicCmdObj.resetNoColdStarts()

            TicMessage.PopupMsgBox("No. Cold Start Record Reset.", 1000)

            'Only if the dialog appears and they select yes
            If restRunTimeCounter Then
                ' Set the cursor
                Cursor.Current = Cursors.WaitCursor
                'Run Time Counter
                Notify.TicCmdObj.resetRuntimeCounter()

                TicMessage.PopupMsgBox("Resetting Run Time Counters.", 1000)
            End If
            ' Set the cursor
            Cursor.Current = Cursors.WaitCursor

            TicMessage.PopupMsgBox("All records have been reset.", 1000)
            ' Set the cursor
            Cursor.Current = Cursors.Default

            ' Catch any exceptions
        Catch ex As SiLabsException
            ' Set the cursor
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, "Error")
            ' A failure part-way leaves the records reset before it still reset, then marks the
            ' test failed.
            m_pass = False
            Me.Close()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Closes without touching m_pass, so Pass keeps the result worked out during Load.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
