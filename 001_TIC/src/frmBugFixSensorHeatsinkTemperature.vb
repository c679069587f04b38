''' <summary>
''' Writes two temperature thresholds from the form's numeric inputs to the camera, saves them, and
''' reads them back. It refuses if the status bar shows the disconnected text. Otherwise it
''' refreshes a TemperatureParameters object, overwrites the two thresholds and sends them with the
''' object's other two fields through setPeltierController, then calls saveCurrentSettings.
''' Verification refreshes again and passes only when the values read back are 60 and 80. On
''' SiLabsException it restores the cursor and shows the error; other exceptions are not caught
''' here.
''' </summary>
Public Class frmBugFixSensorHeatsinkTemperature

    Private LocRM As New Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim TP As New TemperatureParameters
        If GuiFactory.getInstance.statusBarConnectInfo.Text = LocRM.GetString("CAMERA_DISCONNECTED") Then
            MsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Return
        End If

        Try

            Cursor.Current = Cursors.WaitCursor

            TP.refresh()

            TP.Peltier_too_hot_temp = (Me.numPeltier_too_hot_temp.Value)
            TP.Heatsink_too_hot_temp = (Me.numHeatsink_too_hot_temp.Value)

            'Send TCL Command
            Notify.TicCmdObj.setPeltierController(TP.Peltier_on, TP.Peltier_too_hot_temp, TP.Heatsink_too_hot_temp, TP.Ulis_30deg_ref_val)

            Notify.TicCmdObj.saveCurrentSettings()

            TicMessage.PopupMsgBox(LocRM.GetString("SavedToCamera"), 1000)
            Cursor.Current = Cursors.Default

            'Verify
            TP.refresh()

            If TP.Peltier_too_hot_temp = 60 And TP.Heatsink_too_hot_temp = 80 Then
                'Pass
                TicMessage.PopupMsgBox("Verify PASSED", 1000)
            Else
                'FAIL
                TicMessage.PopupErrorMsgBox("Verfiy FAILED", 1000)
            End If

            ' End Verify

        Catch ex As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub
End Class
