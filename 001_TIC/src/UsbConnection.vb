''' <summary>
''' Contract for a USB link: open, initialise and close it, exchange ArrayList payloads passed by
''' reference, check the read-queue length, flush buffers, set the baud rate, and get or set the
''' EEPROM vendor and product IDs.
''' </summary>
Public Interface UsbConnection

    Function open() As Long
    Sub close()

    Function writeData(ByRef payload As System.Collections.ArrayList) As Integer
    Function getReadQueueLength() As Integer
    Sub readData(ByRef payload As System.Collections.ArrayList)

    Sub initialise()

    Sub setBaud(ByVal baud As Integer)

    Sub flushReadBuffer()
    Sub flushWriteBuffer()

    ' for eeprom access
    Function eepromGetVendorID() As String
    Function eepromGetProductID() As String
    Sub eepromSetVendorID(ByVal vidnum As UInt16)
    Sub eepromSetProductID(ByVal pidnum As UInt16)
    Sub eepromOpen()
    Sub eepromClose()
    Sub eepromReset()

End Interface
