' Drives factory calibration through Notify.TicCmdObj. The constructor enters calibration mode,
' processSceneSeq prompts for a cold scene and then a hot scene for one mode, and one of the exit
' methods then leaves calibration. A caller constructs the object, runs processSceneSeq per mode,
' then calls exitCalibrationQuery to save or exitCalibration to abandon. The test type only
' decides whether saving asks the operator first.
Option Explicit On
Option Strict On


Public Class FactoryCalibrationTest

    Public Enum Calibration_Scene
        Scene1 = 1
        Scene2
        Scene3
        Scene4
        Scene5
        Scene6
        Scene7
        Scene8
    End Enum

    Public Enum Test_Type
        engineering
        production
    End Enum

    Private type As Test_Type

    Public Sub New(ByVal type As Test_Type)

        'initiate the calibration analysis
        Me.type = type

        Notify.TicCmdObj.enterCalibration()

    End Sub

    Public Function processSceneSeq(ByVal mode As Integer) As TicCommands.CAL_STATUS

        Dim Res As TicCommands.CAL_STATUS

        MsgBox("Apply Cold Scene", MsgBoxStyle.Information, "Factory Calibration - Mode " & mode)

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The scene number is derived from the mode: mode 0 uses scenes 1 and 2, and mode 3 uses 7
        ' and 8. If the cold scene result is not DSP_OK, it is returned at once and the hot scene
        ' is never run.
        Res = Notify.TicCmdObj.processCalibScene((mode * 2) + 1)
        System.Windows.Forms.Cursor.Current = Cursors.Default

        If (Res <> TicCommands.CAL_STATUS.DSP_OK) Then
            Return Res
        End If

        MsgBox("Apply Hot Scene", MsgBoxStyle.Information, "Factory Calibration - Mode " & mode)

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Res = Notify.TicCmdObj.processCalibScene((mode * 2) + 2)
        System.Windows.Forms.Cursor.Current = Cursors.Default

        Return Res


    End Function

    Public Function exitCalibrationQuery(ByRef calStatus As TicCommands.CAL_STATUS) As Boolean

        ' An engineering test asks before saving. Cancelling exits calibration without saving,
        ' returns False and leaves calStatus unchanged. A production test always saves.
        If type = Test_Type.engineering Then

            If (MsgBox("Factory Calibration Complete." & ControlChars.NewLine &
                     "Save Data?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, "Factory Calibration")) <> MsgBoxResult.Ok Then

                Notify.TicCmdObj.exitCalibration()

                Return False

            End If

        End If

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Notify.TicCmdObj.saveCalibrationData()

        ' Data is saved before calibration is exited, and calStatus takes the exit result.
        calStatus = Notify.TicCmdObj.exitCalibration()

        System.Windows.Forms.Cursor.Current = Cursors.Default

        Return True

    End Function

    Public Sub exitCalibration()

        Try
            ' Only SiLabsException is caught. The cursor is reset in that case because a wait
            ' cursor may still be showing from an earlier step.
            Notify.TicCmdObj.simpleExitCal()
        Catch ex As SiLabsException
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Log.write("Failed to exit calibration")
            MsgBox("Failed to exit calibration." & ControlChars.NewLine & "Calibration Cancelled.", MsgBoxStyle.Exclamation, "Error")

        End Try

    End Sub

End Class
