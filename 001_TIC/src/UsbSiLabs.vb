Imports System.Text
Imports UsbRegistration

''' <summary>
''' UsbConnection over the SiLabs USBXpress driver. New opens the first device and sets the
''' connection state to connected. A driver status other than SI_SUCCESS raises a SiLabsException
''' with that status as its Reason, since the Reason numbers follow Si_Dll.h; no device gives
''' SI_DEVICE_NOT_FOUND.
''' </summary>
Public Class UsbSiLabs
    Implements UsbConnection

    Private handle As IntPtr

    Public Sub New()
        open()
    End Sub

    Private Shared Sub check(ByVal status As Integer)
        If status <> SiUsbXp.SI_SUCCESS Then Throw New SiLabsException(CType(status, SiLabsException.Reason))
    End Sub

    ''' <summary>Returns the number of devices found.</summary>
    Public Function open() As Long Implements UsbConnection.open
        Dim devices As Integer
        check(SiUsbXp.SI_GetNumDevices(devices))
        If devices = 0 Then Throw New SiLabsException(SiLabsException.Reason.SI_DEVICE_NOT_FOUND)
        check(SiUsbXp.SI_Open(0, handle))
        initialise()
        ConnectionState.CurrentState = ConnectionState.State.connected
        Return devices
    End Function

    Public Sub initialise() Implements UsbConnection.initialise
        check(SiUsbXp.SI_FlushBuffers(handle, 1, 1))
    End Sub

    Public Sub close() Implements UsbConnection.close
        check(SiUsbXp.SI_Close(handle))
    End Sub

    Public Function writeData(ByRef payload As ArrayList) As Integer Implements UsbConnection.writeData
        Dim buffer(payload.Count - 1) As Byte, written As Integer
        For i As Integer = 0 To payload.Count - 1
            buffer(i) = CByte(payload(i))
        Next
        check(SiUsbXp.SI_Write(handle, buffer, buffer.Length, written))
        Return written
    End Function

    Public Function getReadQueueLength() As Integer Implements UsbConnection.getReadQueueLength
        Dim count, status As Integer
        check(SiUsbXp.SI_CheckRXQueue(handle, count, status))
        Return count
    End Function

    ''' <summary>Adds the bytes waiting to payload, as Integers.</summary>
    Public Sub readData(ByRef payload As ArrayList) Implements UsbConnection.readData
        Dim buffer(getReadQueueLength() - 1) As Byte, count As Integer
        check(SiUsbXp.SI_Read(handle, buffer, buffer.Length, count))
        For i As Integer = 0 To count - 1
            payload.Add(CInt(buffer(i)))
        Next
    End Sub

    Public Sub setBaud(ByVal baud As Integer) Implements UsbConnection.setBaud
        check(SiUsbXp.SI_SetBaudRate(handle, baud))
    End Sub

    Public Sub flushReadBuffer() Implements UsbConnection.flushReadBuffer
        check(SiUsbXp.SI_FlushBuffers(handle, 0, 1))
    End Sub

    Public Sub flushWriteBuffer() Implements UsbConnection.flushWriteBuffer
        check(SiUsbXp.SI_FlushBuffers(handle, 1, 0))
    End Sub

    ''' <summary>The id as "0x" and 4 upper-case hex digits, e.g. "0x0FD3".</summary>
    Private Function productString(ByVal options As Integer) As String
        Dim text As New StringBuilder(8)
        check(SiUsbXp.SI_GetProductString(0, text, options))
        Return "0x" & text.ToString.ToUpper.PadLeft(4, "0"c)
    End Function

    Public Function eepromGetVendorID() As String Implements UsbConnection.eepromGetVendorID
        Return productString(SiUsbXp.SI_RETURN_VID)
    End Function

    Public Function eepromGetProductID() As String Implements UsbConnection.eepromGetProductID
        Return productString(SiUsbXp.SI_RETURN_PID)
    End Function

    ' USBXpress reads the ids but cannot write them; the CP210x programmer that frmEEPROM starts does.
    Public Sub eepromSetVendorID(ByVal vidnum As UInt16) Implements UsbConnection.eepromSetVendorID
        Throw New SiLabsException(SiLabsException.Reason.SI_FUNCTION_NOT_SUPPORTED)
    End Sub

    Public Sub eepromSetProductID(ByVal pidnum As UInt16) Implements UsbConnection.eepromSetProductID
        Throw New SiLabsException(SiLabsException.Reason.SI_FUNCTION_NOT_SUPPORTED)
    End Sub

    ' The ids are read without opening anything, so these have nothing to do.
    Public Sub eepromOpen() Implements UsbConnection.eepromOpen
    End Sub

    Public Sub eepromClose() Implements UsbConnection.eepromClose
    End Sub

    Public Sub eepromReset() Implements UsbConnection.eepromReset
    End Sub

End Class
