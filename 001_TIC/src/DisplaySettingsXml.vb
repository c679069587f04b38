''' <summary>
''' Display options held as public fields, which the XML serializer writes as elements named after
''' each field. Renaming a field changes its element name, so values saved under the old name would
''' no longer load into it.
''' </summary>
Public Class DisplaySettingsXml
    Inherits SerializableData

#Region "*Properties*"

    Public ZoomX2 As Boolean
    Public ZoomX4 As Boolean
    Public SpotSensor As Boolean
    Public AmbientSensor As Boolean
    Public TempBar As Boolean
    Public DateTime As Boolean
    Public CustomSplash As Boolean

    Public DateFormatGB As Boolean

    Public ZoomX2Authorisation As Boolean
    Public ZoomX4Authorisation As Boolean
    Public SpotSensorAuthorisation As Boolean
    Public AmbientSensorAuthorisation As Boolean
    Public DateTimeAuthorisation As Boolean

    Public Brightness As Integer
    Public HotColour As Integer
    Public TextColour As Integer

    Public TempUnits As Integer

    Public ColorTheme As Integer

#End Region


End Class
