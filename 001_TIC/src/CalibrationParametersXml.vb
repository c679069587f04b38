''' <summary>
''' Four integer settings held as public fields, written and read as one XML section.
''' </summary>
Public Class CalibrationParametersXml
    Inherits SerializableData

    Public Dynamic_rate_one As Integer
    Public Dynamic_rate_two As Integer
    Public Dynamic_rate_three As Integer
    Public Dynamic_rate_four As Integer

End Class
