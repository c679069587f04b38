''' <summary>
''' Temperature and humidity thresholds and one on/off flag, held as public fields for XML
''' serialization.
''' </summary>
Public Class TemperatureParametersXml

    Inherits SerializableData

    Public Ulis_30deg_ref_val As Integer
    Public Heatsink_too_hot_temp As Integer
    Public Peltier_on As Boolean
    Public Peltier_too_hot_temp As Integer
    Public HumidityWarningThreshold As Integer
    Public HumidityResetThreshold As Integer


End Class
