''' <summary>
''' Copies settings between an in-memory ParameterStore and an XML file. load deserializes a
''' CameraSettings from the file and then pushes each of its four sections into the store. save
''' fills a fresh CameraSettings from the store, section by section, and then writes it. Each
''' section has a store/update pair of private methods that work through the shared parameterStore
''' field, which load and save set before calling any helper. A setting round-trips only if it
''' appears in the XML class and in both methods of its pair.
''' </summary>
Public Class XmlSettings

    ''' <summary>
    ''' Reference to the caller's store, replaced on each load or save call; the private helpers
    ''' read and write through it rather than taking it as an argument.
    ''' </summary>
    Private parameterStore As ParameterStore

    ''' <summary>
    ''' Returns the same store it was given, now holding the file's values; fields absent from the
    ''' file come back as the XML classes' defaults (0 or False) and overwrite whatever the store
    ''' held.
    ''' </summary>
    Public Function load(ByVal filename As String, ByRef parameterStore As ParameterStore) As ParameterStore

        Dim cameraSettings As New CameraSettings
        ' Must come before the update calls, which all go through this field.
        Me.parameterStore = parameterStore

        ' The type passed in tells XmlSerializer which root element to expect, and the Object
        ' result is cast back to CameraSettings.
        cameraSettings = CType(SerializableData.load(filename, GetType(CameraSettings)), CameraSettings)
        ' Each section is copied by its own update method into the matching part of the store,
        ' e.g. displaySettingsXml fields go to parameterStore.DisplaySettings.
        updateDisplaySettings(cameraSettings.displaySettingsXml)
        updateDSPParameters(cameraSettings.dSPParametersXml)
        updateCalibrationParametersXml(cameraSettings.calibrationParametersXml)
        updateTemperatureParametersXml(cameraSettings.temperatureParametersXml)
        ' Assigning to the function name sets the return value, which is the same store reference
        ' the caller passed in.
        load = parameterStore
    End Function

    ''' <summary>
    ''' Builds a fresh CameraSettings from the store and writes it; SerializableData.save writes a
    ''' ".temp" sibling first and then copies it over filename, so a failed write leaves the old
    ''' file in place.
    ''' </summary>
    Public Sub save(ByVal filename As String, ByRef parameterStore As ParameterStore)

        Dim cameraSettings As New CameraSettings
        ' Set before the store calls below, which read the store through this field.
        Me.parameterStore = parameterStore

        ' Every section of the new CameraSettings starts at defaults, so any value that a store
        ' method does not copy is saved as 0 or False.
        storeDisplaySettingsXml(cameraSettings.displaySettingsXml)
        storeDSPParametersXml(cameraSettings.dSPParametersXml)
        storeCalibrationParametersXml(cameraSettings.calibrationParametersXml)
        storeTemperatureParametersXml(cameraSettings.temperatureParametersXml)

        ' Serializes with XmlSerializer over the runtime type, so the root element is
        ' CameraSettings and each section is a nested element with its public fields as children.
        cameraSettings.save(filename)
    End Sub

    ''' <summary>
    ''' Copies the store's display values into the XML section field by field; updateDisplaySettings
    ''' does the same copy in the other direction, line for line, so the two lists must change
    ''' together.
    ''' </summary>
    Private Sub storeDisplaySettingsXml(ByVal displaySettingsXml As DisplaySettingsXml)

        displaySettingsXml.Brightness = parameterStore.DisplaySettings.Brightness
        displaySettingsXml.ZoomX2 = parameterStore.DisplaySettings.ZoomX2
        displaySettingsXml.ZoomX4 = parameterStore.DisplaySettings.ZoomX4
        displaySettingsXml.SpotSensor = parameterStore.DisplaySettings.SpotSensor
        displaySettingsXml.AmbientSensor = parameterStore.DisplaySettings.AmbientSensor
        displaySettingsXml.TempBar = parameterStore.DisplaySettings.TempBar
        displaySettingsXml.DateTime = parameterStore.DisplaySettings.DateTime
        displaySettingsXml.CustomSplash = parameterStore.DisplaySettings.CustomSplash
        displaySettingsXml.DateFormatGB = parameterStore.DisplaySettings.DateFormatGB
        displaySettingsXml.ZoomX2Authorisation = parameterStore.DisplaySettings.ZoomX2Authorisation
        displaySettingsXml.ZoomX4Authorisation = parameterStore.DisplaySettings.ZoomX4Authorisation
        displaySettingsXml.SpotSensorAuthorisation = parameterStore.DisplaySettings.SpotSensorAuthorisation
        displaySettingsXml.AmbientSensorAuthorisation = parameterStore.DisplaySettings.AmbientSensorAuthorisation
        displaySettingsXml.DateTimeAuthorisation = parameterStore.DisplaySettings.DateTimeAuthorisation
        ' The store spells this ColourTheme while the XML field and element are ColorTheme; saved
        ' files contain the element name.
        displaySettingsXml.ColorTheme = parameterStore.DisplaySettings.ColourTheme
        displaySettingsXml.TempUnits = parameterStore.DisplaySettings.TempUnits
        displaySettingsXml.TextColour = parameterStore.DisplaySettings.TextColour

    End Sub

    ''' <summary>
    ''' Reverse of storeDisplaySettingsXml: overwrites each listed display value in the store with
    ''' the value read from the file, including defaults for elements the file lacked.
    ''' </summary>
    Private Sub updateDisplaySettings(ByVal displaySettingsXml As DisplaySettingsXml)

        parameterStore.DisplaySettings.Brightness = displaySettingsXml.Brightness
        parameterStore.DisplaySettings.ZoomX2 = displaySettingsXml.ZoomX2
        parameterStore.DisplaySettings.ZoomX4 = displaySettingsXml.ZoomX4
        parameterStore.DisplaySettings.SpotSensor = displaySettingsXml.SpotSensor
        parameterStore.DisplaySettings.AmbientSensor = displaySettingsXml.AmbientSensor
        parameterStore.DisplaySettings.TempBar = displaySettingsXml.TempBar
        parameterStore.DisplaySettings.DateTime = displaySettingsXml.DateTime
        parameterStore.DisplaySettings.CustomSplash = displaySettingsXml.CustomSplash
        parameterStore.DisplaySettings.DateFormatGB = displaySettingsXml.DateFormatGB
        parameterStore.DisplaySettings.ZoomX2Authorisation = displaySettingsXml.ZoomX2Authorisation
        parameterStore.DisplaySettings.ZoomX4Authorisation = displaySettingsXml.ZoomX4Authorisation
        parameterStore.DisplaySettings.SpotSensorAuthorisation = displaySettingsXml.SpotSensorAuthorisation
        parameterStore.DisplaySettings.AmbientSensorAuthorisation = displaySettingsXml.AmbientSensorAuthorisation
        parameterStore.DisplaySettings.DateTimeAuthorisation = displaySettingsXml.DateTimeAuthorisation
        parameterStore.DisplaySettings.ColourTheme = displaySettingsXml.ColorTheme
        parameterStore.DisplaySettings.TempUnits = displaySettingsXml.TempUnits
        parameterStore.DisplaySettings.TextColour = displaySettingsXml.TextColour

    End Sub

    ''' <summary>
    ''' Copies the DSP values into the XML section; names match on both sides, and
    ''' updateDSPParameters reads the same set back in the same order.
    ''' </summary>
    Private Sub storeDSPParametersXml(ByVal dspParametersXml As DSPParametersXml)
        dspParametersXml.CentreArea_indication = parameterStore.DSPParameters.CentreArea_indication
        dspParametersXml.Enable_dead_pixel_correction = parameterStore.DSPParameters.Enable_dead_pixel_correction
        dspParametersXml.Enable_range_optimisation = parameterStore.DSPParameters.Enable_range_optimisation
        dspParametersXml.Gamma_filter_mode_setting = parameterStore.DSPParameters.Gamma_filter_mode_setting
        dspParametersXml.GammaFilterEnabled = parameterStore.DSPParameters.GammaFilterEnabled
        dspParametersXml.Mode0_adjust_high_gain = parameterStore.DSPParameters.Mode0_adjust_high_gain
        dspParametersXml.Mode0_adjust_low_gain = parameterStore.DSPParameters.Mode0_adjust_low_gain
        dspParametersXml.Mode0_offset_high_gain = parameterStore.DSPParameters.Mode0_offset_high_gain
        dspParametersXml.Mode0_offset_low_gain = parameterStore.DSPParameters.Mode0_offset_low_gain
        dspParametersXml.Mode0_return_threshold = parameterStore.DSPParameters.Mode0_return_threshold
        dspParametersXml.Mode0_upper_threshold = parameterStore.DSPParameters.Mode0_upper_threshold
        dspParametersXml.Mode1_return_threshold = parameterStore.DSPParameters.Mode1_return_threshold
        dspParametersXml.Mode1_upper_threshold = parameterStore.DSPParameters.Mode1_upper_threshold
        dspParametersXml.Mode2_return_threshold = parameterStore.DSPParameters.Mode2_return_threshold
        dspParametersXml.Mode2_upper_threshold = parameterStore.DSPParameters.Mode2_upper_threshold
        dspParametersXml.Saturated_pixel_count_zone_0_spot = parameterStore.DSPParameters.Saturated_pixel_count_zone_0_spot
        dspParametersXml.Saturated_pixel_count_zone_1_all = parameterStore.DSPParameters.Saturated_pixel_count_zone_1_all
        dspParametersXml.Spatial_filter_mode_setting = parameterStore.DSPParameters.Spatial_filter_mode_setting
        dspParametersXml.SpatialFilterEnabled = parameterStore.DSPParameters.SpatialFilterEnabled
        dspParametersXml.SpotArea_indication = parameterStore.DSPParameters.SpotArea_indication
        dspParametersXml.Temporal_filter_mode_setting = parameterStore.DSPParameters.Temporal_filter_mode_setting
        dspParametersXml.TemporalFilterEnabled = parameterStore.DSPParameters.TemporalFilterEnabled
        dspParametersXml.Use_correction_tables = parameterStore.DSPParameters.Use_correction_tables
    End Sub

    ''' <summary>
    ''' Overwrites the store's DSP values with those read from the file; a value missing from the
    ''' file arrives as the default of its field type.
    ''' </summary>
    Private Sub updateDSPParameters(ByVal dspParametersXml As DSPParametersXml)

        parameterStore.DSPParameters.CentreArea_indication = dspParametersXml.CentreArea_indication
        parameterStore.DSPParameters.Enable_dead_pixel_correction = dspParametersXml.Enable_dead_pixel_correction
        parameterStore.DSPParameters.Enable_range_optimisation = dspParametersXml.Enable_range_optimisation
        parameterStore.DSPParameters.Gamma_filter_mode_setting = dspParametersXml.Gamma_filter_mode_setting
        parameterStore.DSPParameters.GammaFilterEnabled = dspParametersXml.GammaFilterEnabled
        parameterStore.DSPParameters.Mode0_adjust_high_gain = dspParametersXml.Mode0_adjust_high_gain
        parameterStore.DSPParameters.Mode0_adjust_low_gain = dspParametersXml.Mode0_adjust_low_gain
        parameterStore.DSPParameters.Mode0_offset_high_gain = dspParametersXml.Mode0_offset_high_gain
        parameterStore.DSPParameters.Mode0_offset_low_gain = dspParametersXml.Mode0_offset_low_gain
        parameterStore.DSPParameters.Mode0_return_threshold = dspParametersXml.Mode0_return_threshold
        parameterStore.DSPParameters.Mode0_upper_threshold = dspParametersXml.Mode0_upper_threshold
        parameterStore.DSPParameters.Mode1_return_threshold = dspParametersXml.Mode1_return_threshold
        parameterStore.DSPParameters.Mode1_upper_threshold = dspParametersXml.Mode1_upper_threshold
        parameterStore.DSPParameters.Mode2_return_threshold = dspParametersXml.Mode2_return_threshold
        parameterStore.DSPParameters.Mode2_upper_threshold = dspParametersXml.Mode2_upper_threshold
        parameterStore.DSPParameters.Saturated_pixel_count_zone_0_spot = dspParametersXml.Saturated_pixel_count_zone_0_spot
        parameterStore.DSPParameters.Saturated_pixel_count_zone_1_all = dspParametersXml.Saturated_pixel_count_zone_1_all
        parameterStore.DSPParameters.Spatial_filter_mode_setting = dspParametersXml.Spatial_filter_mode_setting
        parameterStore.DSPParameters.SpatialFilterEnabled = dspParametersXml.SpatialFilterEnabled
        parameterStore.DSPParameters.SpotArea_indication = dspParametersXml.SpotArea_indication
        parameterStore.DSPParameters.Temporal_filter_mode_setting = dspParametersXml.Temporal_filter_mode_setting
        parameterStore.DSPParameters.TemporalFilterEnabled = dspParametersXml.TemporalFilterEnabled
        parameterStore.DSPParameters.Use_correction_tables = dspParametersXml.Use_correction_tables

    End Sub

    ''' <summary>
    ''' Copies the four integer rates into the XML section; updateCalibrationParametersXml is its
    ''' reverse.
    ''' </summary>
    Private Sub storeCalibrationParametersXml(ByVal calibrationParametersXml As CalibrationParametersXml)
        calibrationParametersXml.Dynamic_rate_one = parameterStore.CalibrationParameters.Dynamic_rate_one
        calibrationParametersXml.Dynamic_rate_two = parameterStore.CalibrationParameters.Dynamic_rate_two
        calibrationParametersXml.Dynamic_rate_three = parameterStore.CalibrationParameters.Dynamic_rate_three
        calibrationParametersXml.Dynamic_rate_four = parameterStore.CalibrationParameters.Dynamic_rate_four
    End Sub

    ''' <summary>
    ''' Despite the name, this writes into the store and reads from the XML section; it is the
    ''' load-side half of the calibration pair.
    ''' </summary>
    Private Sub updateCalibrationParametersXml(ByVal calibrationParametersXml As CalibrationParametersXml)

        parameterStore.CalibrationParameters.Dynamic_rate_one = calibrationParametersXml.Dynamic_rate_one
        parameterStore.CalibrationParameters.Dynamic_rate_two = calibrationParametersXml.Dynamic_rate_two
        parameterStore.CalibrationParameters.Dynamic_rate_three = calibrationParametersXml.Dynamic_rate_three
        parameterStore.CalibrationParameters.Dynamic_rate_four = calibrationParametersXml.Dynamic_rate_four

    End Sub

    ''' <summary>
    ''' Copies all six temperature and humidity values into the XML section;
    ''' updateTemperatureParametersXml reads them back in the same grouping.
    ''' </summary>
    Private Sub storeTemperatureParametersXml(ByVal temperatureParametersXml As TemperatureParametersXml)

        temperatureParametersXml.Heatsink_too_hot_temp = parameterStore.TemperatureParameters.Heatsink_too_hot_temp
        temperatureParametersXml.Peltier_on = parameterStore.TemperatureParameters.Peltier_on
        temperatureParametersXml.Peltier_too_hot_temp = parameterStore.TemperatureParameters.Peltier_too_hot_temp

        temperatureParametersXml.HumidityResetThreshold = parameterStore.TemperatureParameters.HumidityResetThreshold
        temperatureParametersXml.HumidityWarningThreshold = parameterStore.TemperatureParameters.HumidityWarningThreshold

        temperatureParametersXml.Ulis_30deg_ref_val = parameterStore.TemperatureParameters.Ulis_30deg_ref_val


    End Sub

    ''' <summary>
    ''' Load-side half of the temperature pair: puts each value read from the file into the store,
    ''' so a file written without these elements resets them to 0 or False.
    ''' </summary>
    Private Sub updateTemperatureParametersXml(ByVal temperatureParametersXml As TemperatureParametersXml)

        parameterStore.TemperatureParameters.Heatsink_too_hot_temp = temperatureParametersXml.Heatsink_too_hot_temp
        parameterStore.TemperatureParameters.Peltier_on = temperatureParametersXml.Peltier_on
        parameterStore.TemperatureParameters.Peltier_too_hot_temp = temperatureParametersXml.Peltier_too_hot_temp

        parameterStore.TemperatureParameters.HumidityResetThreshold = temperatureParametersXml.HumidityResetThreshold
        parameterStore.TemperatureParameters.HumidityWarningThreshold = temperatureParametersXml.HumidityWarningThreshold

        parameterStore.TemperatureParameters.Ulis_30deg_ref_val = temperatureParametersXml.Ulis_30deg_ref_val


    End Sub

End Class
