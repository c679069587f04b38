''' <summary>
''' Carries a Reason code so callers can branch on getReason, while ToString gives the user a
''' localized message.
''' </summary>
Public Class SiLabsException
    Inherits ApplicationException

    '    Custom Exception class to identify Silicon Labs usb-serial driver errors.

    'Possible Reasons returned by exceptions on the Virtual Serial Driver
    'Numbers assigned are replicated from Silicon Labs file Si_Dll.h


    Public Enum Reason
        UNKNOWN_ERROR = 256


        SI_DEVICE_NOT_FOUND = 255
        'File IO errors
        SI_INVALID_HANDLE = 1
        SI_READ_ERROR = 2
        SI_RX_QUEUE_NOT_READY = 3
        SI_WRITE_ERROR = 4
        SI_RESET_ERROR = 5

        'LCNTL errors
        SI_INVALID_PARAMETER = 6
        SI_INVALID_REQUEST_LENGTH = 7

        'LCONFIG Errors
        SI_DEVICE_IO_FAILED = 8
        SI_INVALID_BAUDRATE = 9

        'USB Errors
        SI_FUNCTION_NOT_SUPPORTED = 10
        SI_GLOBAL_DATA_ERROR = 11
        SI_SYSTEM_ERROR_CODE = 12

        SI_READ_TIMED_OUT = 13
        SI_WRITE_TIMED_OUT = 14

        NOT_ALL_DATA_REQUESTED_WAS_WRITTEN = 15

        'Flash Read/Write class errors
        'Flash message contructed from reply packet byte stream
        INCORRECT_HEADER_RECEIVED = 16
        INCORRECT_FOOTER_RECEIVED = 17
        INCORRECT_CHECKSUM_RECEIVED = 18
        INCORRECT_MESSAGE_ID_RECEIVED = 19
        READ_EXPECTED_FOOTER = 20
        BYTE_STUFFING_ERROR_RECEIVED = 21

        'Other problems with transmission
        NAK_RECEIVED = 22
        READ_BYTE_LIMIT_REACHED = 23


        READ_TIME_OUT = 24
        DSP_NOT_READY_TIME_OUT = 25
        NO_RTC = 26
    End Enum ' Reason

    Private r As Reason ' Reason data type defined here


    Private LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    Public Sub New(ByVal reas As Reason)
        r = reas
    End Sub ' New

    Public Function getReason() As Reason
        Return r
    End Function ' getReason

    Public Overrides Function ToString() As String
        Dim s As String

        Select Case r
            Case Reason.SI_DEVICE_NOT_FOUND 'Could get this when first trying to connect
                s = LocRM.GetString("ExceptionCameraNotConnected")
            ' These ranges rely on the numeric order of Reason, so values 1 to 15 all show the USB
            ' message, including both timed-out codes. Renumbering or inserting members changes
            ' which message a code gets.
            Case Reason.SI_INVALID_HANDLE To Reason.NOT_ALL_DATA_REQUESTED_WAS_WRITTEN
                s = LocRM.GetString("ExceptionUSBError")
            ' Values 16 to 21 cover the packet header, footer, checksum, message ID and byte
            ' stuffing errors.
            Case Reason.INCORRECT_HEADER_RECEIVED To Reason.BYTE_STUFFING_ERROR_RECEIVED
                s = LocRM.GetString("ExceptionCameraDataCorrupt")
            Case Reason.NAK_RECEIVED
                s = LocRM.GetString("ExceptionCameraNAK")
            Case Reason.READ_TIME_OUT
                s = LocRM.GetString("ExceptionNoResonseFromCamera")
            Case Reason.DSP_NOT_READY_TIME_OUT
                s = LocRM.GetString("ExceptionCameraDSPTimeOut")
            Case Reason.NO_RTC
                s = LocRM.GetString("ExceptionNORTC")
            ' This reason shows fixed English text, not a resource string.
            Case Reason.READ_BYTE_LIMIT_REACHED
                s = "READ_BYTE_LIMIT_REACHED"
            ' UNKNOWN_ERROR and any value outside the named members land here.
            Case Else
                s = LocRM.GetString("ExceptionUnkownProblem")
        End Select


        ' The numeric code is appended, so a read error ends with ": 2)" after the localized
        ' label.
        s &= vbNewLine & "(" & LocRM.GetString("ExceptionErrorID") & ": " & getReason & ")"
        Return s

    End Function ' toString 

End Class 'SiLabsException
