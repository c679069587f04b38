' Pushes a fixed set of production default values to the camera. It first switches to mode 0, then
' reads the current mode and temperature parameters from the camera. Two of those values are
' overwritten with constants and the result is sent back as bias and Peltier settings. Finally the
' camera is told to save its current settings.
Imports Utilities.Conversion

Public Class UpdateProductionDefaults


    Public Sub updateSetStartingValuesDefault()

        Dim ModeParams As ModeParameters
        Dim tempParams As TemperatureParameters
        Dim pParams As Peltier

        ModeParams = New ModeParameters
        tempParams = New TemperatureParameters
        pParams = New Peltier

        '------------------------ SET SKIM PARAMETERS --------------------------
        TicCmdObj.setCameraMode(0)
        '-----------------------------------------------------------------------
        ModeParams.refresh() '                        2) set UL, FID
        ' This must follow refresh, because refresh reloads the values from the camera and would
        ' discard the constant.
        ModeParams.Vskimming_mode0 = 15080 '          3) set VS
        tempParams.refresh() '                        4) set peltier values
        tempParams.Ulis_30deg_ref_val = 557 '         5) update ulis_30deg_ref_val

        '-----------------------------------------------------------------------

        TicCmdObj.setBiasLevels(ModeParams.Vfid_mode0, ModeParams.Vskimming_mode0, 8698) '                 7) Set UL/VFID/VS

        '-----------------------------------------------------------------------
        'Default Peltier Settings
        TicCmdObj.setPeltierController(tempParams.Peltier_on, tempParams.Peltier_too_hot_temp, tempParams.Heatsink_too_hot_temp, tempParams.Ulis_30deg_ref_val)

        '-----------------------------------------------------------------------

        TicCmdObj.saveCurrentSettings() '             12) save

        '-----------------------------------------------------------------------

    End Sub
End Class
