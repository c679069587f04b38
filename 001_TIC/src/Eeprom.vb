' Reads the vendor and product IDs through the USB connection held by the GUI factory's notifier,
' and checks them against one fixed pair. Each property read overwrites the shared conn field with
' the current connection.
Option Strict On
Option Explicit On 

Imports System.io.ports


Public Class Eeprom

    Public Enum UsbState
        COM
        USB
        Unknown
    End Enum

    Private Shared conn As UsbConnection

    Public Shared ReadOnly Property VID() As String

        Get

            conn = GuiFactory.getInstance.getNotifier.USBConnectionObj
            Return conn.eepromGetVendorID()

        End Get

    End Property

    Public Shared ReadOnly Property PID() As String

        Get

            conn = GuiFactory.getInstance.getNotifier.USBConnectionObj
            Return conn.eepromGetProductID()

        End Get

    End Property

    Public Shared Function isUSBState() As Boolean

        Dim connection As UsbConnection = Nothing
        connection = GuiFactory.getInstance.getNotifier.USBConnectionObj
        Try
            ' Both ID strings must match exactly. Any exception while reading, including one
            ' caused by a Nothing connection, makes the result False.
            Return CBool((connection.eepromGetVendorID = "0x0FD3") And (connection.eepromGetProductID = "0x0100"))

        Catch ex As Exception

            'eeprom cannot access data
            Return False

        End Try

    End Function

End Class
