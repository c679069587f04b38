''' <summary>
''' Exception that carries one Reason code for a failed device operation; the codes cover
''' driver-style statuses and problems with received or sent data such as header, footer, checksum,
''' byte-stuffing, NAK and timeout. The constructor stores the code, getReason hands it back to
''' callers that need to branch on it, and ToString turns it into its bare name. The base exception
''' message and stack trace play no part in that text.
''' </summary>
Public Class FtdiException
    Inherits ApplicationException

    ''' <summary>
    ''' Values count up from 1, so FT_INVALID_HANDLE is 1 and UNKNOWN_ERROR is 18. The blank line
    ''' does not restart numbering, so INCORRECT_HEADER_RECEIVED is 19 and READ_TIME_OUT is 27.
    ''' Inserting a member shifts every later value. No member has the value 0.
    ''' </summary>
    Enum Reason
        FT_INVALID_HANDLE = 1
        FT_DEVICE_NOT_FOUND
        FT_DEVICE_NOT_OPENED
        FT_IO_ERROR
        FT_INSUFFICIENT_RESOURCES
        FT_INVALID_PARAMETER
        FT_INVALID_BAUD_RATE
        FT_DEVICE_NOT_OPENED_FOR_ERASE
        FT_DEVICE_NOT_OPENED_FOR_WRITE
        FT_FAILED_TO_WRITE_DEVICE
        FT_EEPROM_READ_FAILED
        FT_EEPROM_WRITE_FAILED
        FT_EEPROM_ERASE_FAILED
        FT_EEPROM_NOT_PRESENT
        FT_EEPROM_NOT_PROGRAMMED
        FT_INVALID_ARGS
        FT_OTHER_ERROR
        UNKNOWN_ERROR

        INCORRECT_HEADER_RECEIVED
        INCORRECT_FOOTER_RECEIVED
        INCORRECT_CHECKSUM_RECEIVED
        READ_FAIL
        NAK_RECEIVED
        BYTE_STUFFING_ERROR_RECEIVED
        READ_BYTE_LIMIT_REACHED
        WRITE_FAIL
        READ_TIME_OUT
    End Enum

    ''' <summary>
    ''' Set only by the constructor and never changed afterwards.
    ''' </summary>
    Private r As Reason

    Public Sub New(ByVal reas As Reason)
        Me.r = reas
    End Sub

    Public Function getReason() As Reason
        Return Me.r
    End Function

    ''' <summary>
    ''' Gives the member name alone, so a message box built from ToString shows a short code instead
    ''' of the default type, message and stack trace text.
    ''' </summary>
    Public Overrides Function ToString() As String
        Select Case Me.r
            Case Reason.FT_INVALID_HANDLE
                Return "FT_INVALID_HANDLE"
            Case Reason.FT_DEVICE_NOT_FOUND
                Return "FT_DEVICE_NOT_FOUND"
            Case Reason.FT_DEVICE_NOT_OPENED
                Return "FT_DEVICE_NOT_OPENED"
            Case Reason.FT_INSUFFICIENT_RESOURCES
                Return "FT_INSUFFICIENT_RESOURCES"
            Case Reason.FT_INVALID_PARAMETER
                Return "FT_INVALID_PARAMETER"
            Case Reason.FT_INVALID_BAUD_RATE
                Return "FT_INVALID_BAUD_RATE"
            Case Reason.FT_DEVICE_NOT_OPENED_FOR_ERASE
                Return "FT_DEVICE_NOT_OPENED_FOR_ERASE"
            Case Reason.FT_DEVICE_NOT_OPENED_FOR_WRITE
                Return "FT_DEVICE_NOT_OPENED_FOR_WRITE"
            Case Reason.FT_FAILED_TO_WRITE_DEVICE
                Return "FT_FAILED_TO_WRITE_DEVICE"
            Case Reason.FT_INVALID_ARGS
                Return "FT_INVALID_ARGS"
            Case Reason.FT_OTHER_ERROR
                Return "FT_OTHER_ERROR"
            Case Reason.UNKNOWN_ERROR
                Return "UNKNOWN_ERROR"
            Case Reason.INCORRECT_HEADER_RECEIVED
                Return "INCORRECT_HEADER_RECEIVED"
            Case Reason.INCORRECT_FOOTER_RECEIVED
                Return "INCORRECT_FOOTER_RECEIVED"
            Case Reason.INCORRECT_CHECKSUM_RECEIVED
                Return "INCORRECT_CHECKSUM_RECEIVED"
            Case Reason.READ_FAIL
                Return "READ_FAIL"
            Case Reason.NAK_RECEIVED
                Return "NAK_RECEIVED"
            Case Reason.BYTE_STUFFING_ERROR_RECEIVED
                Return "BYTE_STUFFING_ERROR_RECEIVED"
            Case Reason.READ_BYTE_LIMIT_REACHED
                Return "READ_BYTE_LIMIT_REACHED"
            Case Reason.WRITE_FAIL
                Return "WRITE_FAIL"
            Case Reason.READ_TIME_OUT
                Return "READ_TIME_OUT"
            ' These six members have no literal of their own; Enum.ToString produces the same name
            ' text that the explicit cases return.
            Case Reason.FT_IO_ERROR, Reason.FT_EEPROM_READ_FAILED, Reason.FT_EEPROM_WRITE_FAILED, Reason.FT_EEPROM_ERASE_FAILED, Reason.FT_EEPROM_NOT_PRESENT, Reason.FT_EEPROM_NOT_PROGRAMMED
                Return Me.r.ToString()
            ' Reached only for values outside the enum, such as 0 or an integer above 27 cast to
            ' Reason.
            Case Else
                Return "Not defined in Exception Sepecification"
        End Select
    End Function
End Class
