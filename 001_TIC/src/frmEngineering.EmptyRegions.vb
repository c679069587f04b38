Imports UsbRegistration
Imports tordeLix.Comms.CAMERA
Imports TicControlLibrary
Imports tordeLix.modMonitor
Imports tordeLix.Frames
Imports tordeLix.Comms

Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form

#Region "Humidity - added 11/11/2011"

#End Region
#Region "Code Relating To Setting The Operating Parameters Of The Sensor"

#End Region
#Region "Command Codes"

#End Region

End Class
