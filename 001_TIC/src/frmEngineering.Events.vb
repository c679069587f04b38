' Sets up the engineering form's controls and fills whichever tab is selected with camera
' parameters. On load it sets spinner limits, fills the combo boxes and attaches voltage
' conversions, then refreshes the selected tab, so every control is configured before values are
' written into it. refreshTabs is the central path: it enables or disables the selected tab from
' the connection state, calls the read method for that tab, then validates the spinners on it.
' Most read methods take an optional ParameterStore and use its parameter objects, or build and
' refresh their own when it is Nothing. The field wasDisconnected carries connection state from
' one refresh to the next, so the reconnect message appears once per reconnection.
#Region "Imports"
Imports System.Text
#End Region

Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form

#Region "Form Events"

    ''' <summary>
    ''' Runs once when the form loads. refreshTabs is called last because it writes values into
    ''' controls that the earlier steps configure.
    ''' </summary>
    Private Sub frmEngineering_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'check log message item in view menu depending on whether or not logging is enabled
        mItmEnableLog.Checked = Log.Enabled

        'set the spinners' properties
        iniRange()

        'set combo properties
        initialiseCombos()

        ' Gives each voltage control its conversion before refreshTabs writes Counts into it.
        iniVoltageConversions()

        'update the data
        Me.refreshTabs(Me.engineeringTab, Nothing)
    End Sub

#End Region

#Region "Initialisation Methods"

    ''' <summary>
    ''' Fills the colour theme and text colour combos from their enums. Items are added in the order
    ''' GetEnumValues returns them, which is ascending by underlying value.
    ''' </summary>
    Private Sub initialiseCombos()
        ' These instances are used only to look up the display string for each enum value.
        Dim palette As New ColourPalette
        Dim dispSettings As New DisplaySettings
        Dim arPalettes As System.Array = GetType(ColourPalette.COLOUR_THEMES).GetEnumValues
        Dim arColours As System.Array = GetType(DisplaySettings.COLOUR).GetEnumValues
        For Each eItem As Object In arPalettes
            ' Each boxed enum value is unboxed to Integer and cast back to the enum type before
            ' its string is looked up.
            Dim enumPalettePosition As Integer = CType(eItem, Integer)
            cmbColourThemes.Items.Add(palette.getColourThemeString(CType(enumPalettePosition, ColourPalette.COLOUR_THEMES)))
        Next eItem
        For Each eItem As Object In arColours
            Dim enumColourPosition As Integer = CType(eItem, Integer)
            cmbTextColour.Items.Add(dispSettings.getTextColourString(CType(enumColourPosition, DisplaySettings.COLOUR)))
        Next eItem

        'ensure a selectedIndex is selected
        cmbDisplaySettings.SelectedIndex = 0

    End Sub

#End Region

#Region "Tab Control Events"

    ''' <summary>
    ''' The global Fid and skimming controls and the four per-mode controls of each kind get
    ''' conversions of the same kinds. Every control gets its own new conversion instance.
    ''' </summary>
    Sub iniVoltageConversions()
        numVfid.conversionType = New Utilities.Conversion.Fid()
        numVSkimming.conversionType = New Utilities.Conversion.Skimming()
        numPeltier_set_point.conversionType = New Utilities.Conversion.Peltier()
        numUlis_30deg_ref_val.conversionType = New Utilities.Conversion.UlisRefPoint()
        FidMode0.conversionType = New Utilities.Conversion.Fid()
        FidMode1.conversionType = New Utilities.Conversion.Fid()
        FidMode2.conversionType = New Utilities.Conversion.Fid()
        FidMode3.conversionType = New Utilities.Conversion.Fid()
        SkimMode0.conversionType = New Utilities.Conversion.Skimming()
        SkimMode1.conversionType = New Utilities.Conversion.Skimming()
        SkimMode2.conversionType = New Utilities.Conversion.Skimming()
        SkimMode3.conversionType = New Utilities.Conversion.Skimming()
    End Sub

    'refresh data for all tabs
    Private Sub tabControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles engineeringTab.SelectedIndexChanged
        ' The handler is wired only to engineeringTab, so sender is always that TabControl.
        Dim selectedTabControl As TabControl = CType(sender, TabControl)
        'If the tab is changed when the firstLoad boolean is TRUE it indicates that we are
        'at the point of initialising this window for the first time.
        If (firstLoad = False) Then
            'refresh the appropriate settings on the selected tab

            refreshTabs(selectedTabControl, Nothing)
            ' After the new tab is filled, kill pixel mode is left if it is active.
            exitKillPixelRequired()
            ' This always selects optComputer whenever the tab changes after the first load.
            exitRTCRequired()
        End If

    End Sub

#End Region

#Region "Spinners"

    'initialise all the spin control settings
    Sub iniRange()
        ' The voltage controls are set up through their own helpers. Every other spinner below
        ' gets only integer limits and, for some, a units label.
        iniVFidSpinner()
        iniVskimSpinner()
        iniPeltierSpinner()
        iniUlis_30deg_refSpinner()

        ' CInt("500") parses the string to 500, so the range is 0 to 500. readCalibrationSettings
        ' writes the stored rate times two, so a stored rate of 250 lands exactly on the upper
        ' limit.
        With numDynCalRate1
            .UpperLimit = CInt("500")
            .LowerLimit = CInt("0")
            .Units = "(s)"
        End With

        With numDynCalRate2
            .UpperLimit = CInt("500")
            .LowerLimit = CInt("0")
            .Units = "(s)"
        End With

        With numDynCalRate3
            .UpperLimit = CInt("500")
            .LowerLimit = CInt("0")
            .Units = "(s)"
        End With

        With numDynCalRate4
            .UpperLimit = CInt("500")
            .LowerLimit = CInt("0")
            .Units = "(s)"
        End With

        ' The zone 1 count allows the full 16-bit range, 0 to 65535. The zone 0 count below allows
        ' only 0 to 255.
        With numPixCount_Zone1
            .UpperLimit = 65535
            .LowerLimit = 0
        End With

        With numPixCount_Zone0
            .UpperLimit = CInt("255")
            .LowerLimit = CInt("0")
        End With

        'dsp
        With numSpatialFilterMode
            ' The filter mode settings start at 1, not 0: spatial runs 1 to 4, temporal 1 to 8 and
            ' gamma 1 to 3.
            .UpperLimit = 4
            .LowerLimit = 1
        End With

        With numTemporalFilterMode
            .UpperLimit = 8
            .LowerLimit = 1
        End With

        With numGammaFilterMode
            .UpperLimit = 3
            .LowerLimit = 1
        End With

        With numMode0_Offset_LG
            .UpperLimit = 65535
            .LowerLimit = 0
        End With

        With numMode0_Offset_HG
            .UpperLimit = 65535
            .LowerLimit = 0
        End With

        With numMode0_Adjust_LG
            .UpperLimit = 65535
            .LowerLimit = 0
        End With

        With numMode0_Adjust_HG
            .UpperLimit = 65535
            .LowerLimit = 0
        End With

        With numCentreArea_indication
            .UpperLimit = 255
            .LowerLimit = 0
        End With

        With numSpotArea_indication
            .UpperLimit = 255
            .LowerLimit = 0
        End With

        With numMode0_Upper_Threshold
            .UpperLimit = 65535
            .LowerLimit = 0
        End With

        With numMode1_Upper_Threshold
            .UpperLimit = 65535
            .LowerLimit = 0
        End With

        With numMode2_Upper_Threshold
            .UpperLimit = 65535
            .LowerLimit = 0
        End With

        With numMode0_Return_Threshold
            .UpperLimit = 65535
            .LowerLimit = 0
        End With

        With numMode1_Return_Threshold
            .UpperLimit = 65535
            .LowerLimit = 0
        End With

        With numMode2_Return_Threshold
            .UpperLimit = 65535
            .LowerLimit = 0
        End With

        'network
        With numMACaddress_byte0_MSB
            ' Each of the six MAC address bytes and four IP address bytes is limited to one byte,
            ' 0 to 255. The byte0 control holds the most significant byte.
            .UpperLimit = 255
            .LowerLimit = 0
        End With

        With numMACaddress_byte1
            .UpperLimit = 255
            .LowerLimit = 0
        End With

        With numMACaddress_byte2
            .UpperLimit = 255
            .LowerLimit = 0
        End With

        With numMACaddress_byte3
            .UpperLimit = 255
            .LowerLimit = 0
        End With

        With numMACaddress_byte4
            .UpperLimit = 255
            .LowerLimit = 0
        End With

        With numMACaddress_byte5_LSB
            .UpperLimit = 255
            .LowerLimit = 0
        End With

        With numIPaddress_byte0_MSB
            .UpperLimit = 255
            .LowerLimit = 0
        End With

        With numIPaddress_byte1
            .UpperLimit = 255
            .LowerLimit = 0
        End With

        With numIPaddress_byte2
            .UpperLimit = 255
            .LowerLimit = 0
        End With

        With numIPaddress_byte3_LSB
            .UpperLimit = 255
            .LowerLimit = 0
        End With

        'display settings
        With numSerialNum
            ' The serial number lower limit is 1, so a value of 0 falls outside the range.
            .UpperLimit = 65535
            .LowerLimit = 1
        End With

        With numCalibColdTemp
            .UpperLimit = 255
            .LowerLimit = 0
        End With

        With numCalibHotTemp
            .UpperLimit = 255
            .LowerLimit = 0
        End With

        With numPeltier_too_hot_temp
            ' The Peltier over-temperature limit stops at 205, while the other temperature
            ' spinners allow up to 255.
            .UpperLimit = 205
            .LowerLimit = 0
        End With

        With numHeatsink_too_hot_temp
            .UpperLimit = 255
            .LowerLimit = 0
        End With

        With numHumidityWarningThreshold
            ' The humidity warning and reset thresholds are limited to 0 to 100.
            .UpperLimit = 100
            .LowerLimit = 0
        End With

        With numHumidityResetThreshold
            .UpperLimit = 100
            .LowerLimit = 0
        End With

        With numTempColWord0
            ' The four colour temperature words each allow the full 16-bit range.
            .UpperLimit = 65535
            .LowerLimit = 0
        End With

        With numTempColWord1
            .UpperLimit = 65535
            .LowerLimit = 0
        End With

        With numTempColWord2
            .UpperLimit = 65535
            .LowerLimit = 0
        End With

        With numTempColWord3
            .UpperLimit = 65535
            .LowerLimit = 0
        End With

    End Sub

    ''' <summary>
    ''' Refreshes the passed in tab control with current settings
    ''' </summary>
    ''' <param name="objTabControl">Tcontrol to refresh</param>
    ''' <exception cref="SiLabsException">Thrown if the retrieval of control settings in the camera failed completely.   The user may have to restart the camera and/or application to correct the failure.</exception>
    Private Sub refreshTabs(ByVal objTabControl As TabControl, ByVal store As ParameterStore)
        ' Repaints the form before the reads, which may be slow.
        Me.Refresh()
        Try
            Cursor.Current = Cursors.WaitCursor

            'disable calibration tab if not connected to the TIC
            If ConnectionState.CurrentState = ConnectionState.State.disconnected Then
                ' Only the selected tab is disabled, and it stays disabled until a later refresh
                ' finds the state connected. The read for the tab below still runs. Any
                ' SiLabsException it throws is caught at the end.
                objTabControl.SelectedTab.Enabled = False
                wasDisconnected = True
                'inform user of lost connection
                TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxCaptionCameraDisconnected"), 3000)
            ElseIf ConnectionState.CurrentState = ConnectionState.State.connected Then
                'inform user of regained connection
                If wasDisconnected = True Then
                    ' Clearing the flag here means the connected message appears once per
                    ' reconnection, not on every refresh.
                    wasDisconnected = False
                    TicMessage.PopupMsgBox(LocRM.GetString("MsgBoxCaptionCameraConnected"), 3000)
                End If
                objTabControl.SelectedTab.Enabled = True
            End If

            'refresh the appropriate data
            If objTabControl.SelectedTab Is tabCalibration Then
                ' The calibration tab is read only when a command object exists. The other tabs
                ' are read without this check.
                If Notify.TicCmdObj Is Nothing = False Then
                    readCalibrationSettings(store)
                End If
            ElseIf objTabControl.SelectedTab Is tabPixel Then
                readPixelCorrectionSettings()
            ElseIf objTabControl.SelectedTab Is tabDSP Then
                readDspSettings(store)
            ElseIf objTabControl.SelectedTab Is tabDisplaySettings Then
                ' The second argument is True only when the second entry of cmbDisplaySettings is
                ' selected. On the first load it is False, because initialiseCombos selects index
                ' 0.
                readDisplaySettings(store, IIf(cmbDisplaySettings.SelectedIndex = 1, True, False))
            ElseIf objTabControl.SelectedTab Is tabMode Then
                readModeSettings()
            ElseIf objTabControl.SelectedTab Is tabSystem Then
                readSystemSettings(store)
            ElseIf objTabControl.SelectedTab Is tabTemp Then
                readTemperatureSettings(store)
            ElseIf objTabControl.SelectedTab Is tabNetwork Then
                readNetworkSettings(store)
            ElseIf objTabControl.SelectedTab Is tabTimeDate Then
                readTimeDate()
            End If

            ' Runs after the values are loaded, so each loaded value is checked against the limits
            ' set in iniRange.
            validateChildControls(objTabControl)
            Cursor.Current = Cursors.Default

        Catch ex As SiLabsException
            ' Only SiLabsException is caught here. Any other exception goes up to the caller.
            Cursor.Current = Cursors.Default
            ' The control settings were not retrieved
            MsgBox(ex.ToString(), MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub


    ''' <summary>
    ''' Validates any spinners on this tab
    ''' </summary>
    ''' <param name="objTabControl">Tabcontrol to validate</param>
    Private Sub validateChildControls(ByVal objTabControl As TabControl)
        ' Goes down exactly two levels: the tab's direct children, then their children. A spinner
        ' placed directly on the tab, or nested deeper, is not validated.
        For Each ctlChildControl As Control In objTabControl.SelectedTab.Controls
            For Each ctlSubChildControl As Control In ctlChildControl.Controls
                If TypeOf ctlSubChildControl Is TicControlLibrary.TicSpinner Then
                    Dim ic As TicControlLibrary.TicSpinner = DirectCast(ctlSubChildControl, TicControlLibrary.TicSpinner)
                    ic.doValidate()
                ElseIf TypeOf ctlSubChildControl Is TicControlLibrary.VoltageTracker Then
                    Dim vt As TicControlLibrary.VoltageTracker = DirectCast(ctlSubChildControl, TicControlLibrary.VoltageTracker)
                    vt.doValidate()
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' The global Fid control and the four per-mode Fid controls get the same initialisation.
    ''' </summary>
    Private Sub iniVFidSpinner()
        numVfid.FIDIni()
        FidMode0.FIDIni()
        FidMode1.FIDIni()
        FidMode2.FIDIni()
        FidMode3.FIDIni()
    End Sub

    ''' <summary>
    ''' The skimming controls are treated the same way: the global control and the four per-mode
    ''' controls.
    ''' </summary>
    Private Sub iniVskimSpinner()
        numVSkimming.SkimIni()
        SkimMode0.SkimIni()
        SkimMode1.SkimIni()
        SkimMode2.SkimIni()
        SkimMode3.SkimIni()
    End Sub

    Private Sub iniPeltierSpinner()
        ' The millivolt range is 0 to 3330. With a tick frequency of 1000, ticks fall at 0, 1000,
        ' 2000 and 3000.
        numPeltier_set_point.MilliVoltsMax = CInt("3330")
        numPeltier_set_point.MilliVoltsMin = CInt("0")
        numPeltier_set_point.TrackBarTickFrequency = 1000
        numPeltier_set_point.TrackBarSmallChange = 1000
        numPeltier_set_point.TrackBarLargeChange = 2000
    End Sub

    Private Sub iniUlis_30deg_refSpinner()
        ' The millivolt range is 1535 to 2077, a span of 542 mV. At 100 per tick that gives about
        ' five ticks.
        numUlis_30deg_ref_val.MilliVoltsMax = CInt("2077")
        numUlis_30deg_ref_val.MilliVoltsMin = CInt("1535")
        numUlis_30deg_ref_val.TrackBarTickFrequency = 100
        numUlis_30deg_ref_val.TrackBarSmallChange = 100
        numUlis_30deg_ref_val.TrackBarLargeChange = 200
    End Sub

#End Region

#Region "Pixel Correction Control Events"

    'retrieve correction tables
    Private Sub readPixelCorrectionSettings()
        ' Each call builds a new PixelCorrection over the shared command object.
        Dim pixCorrection As New PixelCorrection(Notify.TicCmdObj)
        ' Each call uses a fresh DataSet, so the grid binding is rebuilt from the current table.
        Dim theDataSet As New DataSet()

        Try
            Cursor.Current = Cursors.WaitCursor

            'get kill pixel tables which were already gathered from the DSP into a data table 
            killPixelTable = pixCorrection.getKilledPixelDataSet
            ' The grid binds to the member "Kill Pixel Table", so the returned table must have
            ' that TableName for the binding to work.
            theDataSet.Tables.Add(killPixelTable)
            'display the table in the kill pixel datagrid
            killPixDataGrid.SetDataBinding(theDataSet, "Kill Pixel Table")

            Cursor.Current = Cursors.Default
        Catch ex As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox("Could not retrieve killed pixel information.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
        ' Repaints on both success and failure so the grid or the cleared cursor shows at once.
        Me.Refresh()
    End Sub

    'read dead pixels
    Private Sub readDeadpix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles readDeadpix.Click
        Dim pixCorrection As New PixelCorrection(Notify.TicCmdObj)
        Dim theDataSet As New DataSet()
        Dim response As MsgBoxResult
        ' DefaultButton2 makes No the default, so pressing Enter cancels the slow read.
        response = MsgBox("Reading Dead Pixels may take a while...", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton2, "Are you sure?")
        ' On No, the handler returns before the cursor or grid is touched.
        If response = vbNo Then Return

        Try
            Cursor.Current = Cursors.WaitCursor
            ' Repaints so the wait cursor shows before the long read blocks the UI thread.
            Me.Refresh()
            ' The result is kept in deadPixelTable, and the grid binds to the member "Dead Pixel
            ' Table", so the table must have that name.
            deadPixelTable = pixCorrection.getDeadPixelDataSet      'retrieves dead pixels (for display purposes)
            theDataSet.Tables.Add(deadPixelTable)
            'display the table in the dead pixel datagrid
            deadPixDataGrid.SetDataBinding(theDataSet, "Dead Pixel Table")
            TicMessage.PopupMsgBox("Dead Pixels successfully read.", 1000)
            Cursor.Current = Cursors.Default
        Catch ex As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox("Could not retrieve dead pixel information.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox(LocRM.GetString("SoftwareError"), MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    'required if a menu option is clicked then exit kill pixel mode if we are in it
    Private Function exitKillPixelRequired() As Boolean
        ' The enabled state of cmdExitCorrection serves as the marker that kill pixel mode is
        ' active.
        If cmdExitCorrection.Enabled = True Then
            exitKillPixelMode()
        End If
    End Function

    Private Function exitRTCRequired() As Boolean

        ' Selects optComputer with no condition.
        optComputer.Checked = True
    End Function

#End Region

#Region "Procedures"

    ''' <summary>
    ''' Read the calibration settings provided, otherwise refresh locally
    ''' </summary>
    ''' <param name="store">Store to read from</param>
    Private Sub readCalibrationSettings(ByVal store As ParameterStore)
        ' Mode parameters are always refreshed from the camera, even when a store is given. Only
        ' calibration and temperature parameters come from the store.
        Dim calParams As CalibrationParameters
        Dim modeParams As New ModeParameters
        modeParams.refresh()

        Dim tempParams As TemperatureParameters
        If store Is Nothing = True Then
            calParams = New CalibrationParameters
            tempParams = New TemperatureParameters
            tempParams.refresh()
            calParams.refresh()
        Else
            calParams = store.CalibrationParameters
            tempParams = store.TemperatureParameters
        End If

        'set the first calibration tab to the current mode
        lblCurrentMode.Text = "Currently in Mode " & modeParams.CurrentMode.ToString
        ' The mode number is used directly as the combo index, so mode 0 selects the first item.
        cmbModeChange.SelectedIndex = CInt(modeParams.CurrentMode)

        'set values for the current mode
        Select Case modeParams.CurrentMode
            ' For a mode outside 0 to 3, no case matches, and numVfid, numVSkimming and the
            ' integration options keep their previous values.
            Case 0
                numVfid.Counts = modeParams.Vfid_mode0
                numVSkimming.Counts = modeParams.Vskimming_mode0
                optCalIntLong.Checked = modeParams.Long_integration_mode_0
                ' The short option is set to the inverse of the long flag, so exactly one of the
                ' pair is checked.
                optCalIntShort.Checked = (Not modeParams.Long_integration_mode_0)
            Case 1
                numVfid.Counts = modeParams.Vfid_mode1
                numVSkimming.Counts = modeParams.Vskimming_mode1
                optCalIntLong.Checked = modeParams.Long_integration_mode_1
                optCalIntShort.Checked = (Not modeParams.Long_integration_mode_1)
            Case 2
                numVfid.Counts = modeParams.Vfid_mode2
                numVSkimming.Counts = modeParams.Vskimming_mode2
                optCalIntLong.Checked = modeParams.Long_integration_mode_2
                optCalIntShort.Checked = (Not modeParams.Long_integration_mode_2)
            Case 3
                numVfid.Counts = modeParams.Vfid_mode3
                numVSkimming.Counts = modeParams.Vskimming_mode3
                optCalIntLong.Checked = modeParams.Long_integration_mode_3
                optCalIntShort.Checked = (Not modeParams.Long_integration_mode_3)
        End Select
        ' The calibration controls are enabled only while auto sensitivity is off, as the next
        ' step shows.
        chFactAutoMode.Checked = modeParams.Sensitivity_mode_auto
        'If auto sensitivity is enabled disable calibration buttons
        enableCalibration(Not chFactAutoMode.Checked)

        numPeltier_set_point.Counts = modeParams.Peltier_set_point
        ' Each stored rate is doubled for display: a stored 30 shows as 60 against the 0 to 500
        ' (s) range.
        numDynCalRate1.Value = calParams.Dynamic_rate_one * 2
        numDynCalRate2.Value = calParams.Dynamic_rate_two * 2
        numDynCalRate3.Value = calParams.Dynamic_rate_three * 2
        numDynCalRate4.Value = calParams.Dynamic_rate_four * 2

        ' The calibration temperature targets come from the same temperature parameters that the
        ' temperature tab shows as labels.
        numCalibColdTemp.Value = tempParams.Target_temp_first_point
        numCalibHotTemp.Value = tempParams.Target_temp_second_point

        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Read the temperature settings provided, otherwise refresh locally
    ''' </summary>
    ''' <param name="store">Store to read from</param>
    Private Sub readTemperatureSettings(ByVal store As ParameterStore)
        ' Follows the calibration pattern: it uses the store's temperature parameters, or
        ' refreshes a new object from the camera when no store is given.
        Dim tempParams As TemperatureParameters
        If store Is Nothing = True Then
            tempParams = New TemperatureParameters
            tempParams.refresh()
        Else
            tempParams = store.TemperatureParameters
        End If

        numUlis_30deg_ref_val.Counts = tempParams.Ulis_30deg_ref_val
        numPeltier_too_hot_temp.Value = tempParams.Peltier_too_hot_temp
        numHeatsink_too_hot_temp.Value = tempParams.Heatsink_too_hot_temp
        numHumidityWarningThreshold.Value = tempParams.HumidityWarningThreshold
        numHumidityResetThreshold.Value = tempParams.HumidityResetThreshold
        chPeltier_on.Checked = tempParams.Peltier_on
        ' The target points and measured temperatures are shown read-only as text through CStr,
        ' not as spinners.
        lblTarget_temp_first_point.Text = CStr(tempParams.Target_temp_first_point)
        lblTarget_temp_second_point.Text = CStr(tempParams.Target_temp_second_point)
        lblLensTemp.Text = CStr(tempParams.LensTemp)
        lblSensorTemp.Text = CStr(tempParams.SensorTemp)
        lblSinkTemp.Text = CStr(tempParams.HeatsinkTemp)
        lblSpotTemp.Text = CStr(tempParams.SpotTemp)
        lblAmbTemp.Text = CStr(tempParams.AmbientTemp)
        lblCalTemp.Text = CStr(tempParams.Calibration_Temp)
        ch_isPowerDown.Checked = tempParams.isPowerDown
        ch_isDisplayWarning.Checked = tempParams.isDisplayWarning
        ch_isDisplayThermometer.Checked = tempParams.isDisplayThermometer
    End Sub

    ''' <summary>
    ''' Read the mode parameters from the Camera
    ''' </summary>
    Private Sub readModeSettings()
        ' Takes no store, so the mode tab always reads the current values from the camera.
        Dim modeParams As New ModeParameters
        modeParams.refresh()

        ' The four Fid and four skimming per-mode controls use conversions set in
        ' iniVoltageConversions.
        FidMode0.Counts = modeParams.Vfid_mode0
        FidMode1.Counts = modeParams.Vfid_mode1
        FidMode2.Counts = modeParams.Vfid_mode2
        FidMode3.Counts = modeParams.Vfid_mode3
        SkimMode0.Counts = modeParams.Vskimming_mode0
        SkimMode1.Counts = modeParams.Vskimming_mode1
        SkimMode2.Counts = modeParams.Vskimming_mode2
        SkimMode3.Counts = modeParams.Vskimming_mode3

        'integration mode settings
        If modeParams.Long_integration_mode_0 = True Then
            ' Checking one radio button of a pair unchecks the others in the same container. Only
            ' the button matching the flag needs to be set.
            rdLong_int_mode_0.Checked = True
        Else
            rdShort_int_mode_0.Checked = True
        End If
        If modeParams.Long_integration_mode_1 = True Then
            rdLong_int_mode_1.Checked = True
        Else
            rdShort_int_mode_1.Checked = True
        End If
        If modeParams.Long_integration_mode_2 = True Then
            rdLong_int_mode_2.Checked = True
        Else
            rdShort_int_mode_2.Checked = True
        End If
        If modeParams.Long_integration_mode_3 = True Then
            rdLong_int_mode_3.Checked = True
        Else
            rdShort_int_mode_3.Checked = True
        End If

        chSensitivity_mode_auto.Checked = modeParams.Sensitivity_mode_auto
        ' The per-mode controls are enabled only while auto sensitivity is off.
        enableModes(Not chSensitivity_mode_auto.Checked)

        ' The mode number is used directly as the combo index, as on the calibration tab.
        cmbModes.SelectedIndex = CInt(modeParams.CurrentMode)

        ' Build status supplies the DSP polling and auto-reset flags shown on this tab.
        Dim buildStatus As TicBuildStatus = Notify.TicCmdObj.getBuildStatus()

        chDspPolling.Checked = buildStatus.DspPollingActive
        chDspReset.Checked = buildStatus.DspAutoReset
    End Sub

    ''' <summary>
    ''' Follows the store-or-refresh pattern of the other read methods.
    ''' </summary>
    Private Sub readDspSettings(ByVal store As ParameterStore)
        Dim DspParams As DSPParameters
        If (store Is Nothing = True) Then
            DspParams = New DSPParameters
            DspParams.refresh()
        Else
            DspParams = store.DSPParameters
        End If

        ' The values go into spinners whose limits iniRange set. refreshTabs validates them after
        ' this method returns.
        numCentreArea_indication.Value = DspParams.CentreArea_indication
        numSpotArea_indication.Value = DspParams.SpotArea_indication
        numMode0_Offset_LG.Value = DspParams.Mode0_offset_low_gain
        numMode0_Offset_HG.Value = DspParams.Mode0_offset_high_gain
        numMode0_Adjust_LG.Value = DspParams.Mode0_adjust_low_gain
        numMode0_Adjust_HG.Value = DspParams.Mode0_adjust_high_gain
        numMode0_Upper_Threshold.Value = DspParams.Mode0_upper_threshold
        numMode0_Return_Threshold.Value = DspParams.Mode0_return_threshold
        numMode1_Upper_Threshold.Value = DspParams.Mode1_upper_threshold
        numMode1_Return_Threshold.Value = DspParams.Mode1_return_threshold
        numMode2_Upper_Threshold.Value = DspParams.Mode2_upper_threshold
        numMode2_Return_Threshold.Value = DspParams.Mode2_return_threshold
        numPixCount_Zone1.Value = DspParams.Saturated_pixel_count_zone_1_all
        numPixCount_Zone0.Value = DspParams.Saturated_pixel_count_zone_0_spot
        ch_enable_dead_pixel_correction.Checked = DspParams.Enable_dead_pixel_correction
        ch_enable_range_optimisation.Checked = DspParams.Enable_range_optimisation
        ch_use_correction_tables.Checked = DspParams.Use_correction_tables
        numGammaFilterMode.Value = DspParams.Gamma_filter_mode_setting
        numTemporalFilterMode.Value = DspParams.Temporal_filter_mode_setting
        numSpatialFilterMode.Value = DspParams.Spatial_filter_mode_setting
        ch_GammaFilterEnabled.Checked = DspParams.GammaFilterEnabled
        ch_spatialFilterEnabled.Checked = DspParams.SpatialFilterEnabled
        ch_temporalFilterEnabled.Checked = DspParams.TemporalFilterEnabled

        ' The four colour temperature words are each shown in a spinner with the 0 to 65535 range.
        numTempColWord0.Value = DspParams.ColourTempParameterWord0
        numTempColWord1.Value = DspParams.ColourTempParameterWord1
        numTempColWord2.Value = DspParams.ColourTempParameterWord2
        numTempColWord3.Value = DspParams.ColourTempParameterWord3
    End Sub

#End Region

End Class
