''' <summary>
''' Root object that joins the four settings sections; each starts as a new instance, so a section
''' missing from a loaded file keeps its defaults.
''' </summary>
Public Class CameraSettings
    Inherits SerializableData

    Public displaySettingsXml As New DisplaySettingsXml
    Public dSPParametersXml As New DSPParametersXml
    ''' <summary>
    ''' Temperature Control parameters
    ''' </summary>
    Public temperatureParametersXml As New TemperatureParametersXml
    Public calibrationParametersXml As New CalibrationParametersXml

End Class
