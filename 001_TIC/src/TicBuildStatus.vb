' Holds the build and status values a device reports: firmware version numbers, checksums, a mode
' number and four flag bytes. Callers fill each value through its property setter, then read the
' derived properties or call populateRichTextBox to turn the flag bytes into readable text. Minor
' versions are written as integers through the Set... properties and read back as two-digit
' strings. The error and warning bytes are decoded one bit at a time, with each bit index mapped
' to a fixed message, while the internal flags byte is only read through two inverted bit tests.
Option Strict Off
Option Explicit On

Imports Utilities.Conversion.DataType
Public Class TicBuildStatus

    Private m_microChecksum As Integer
    Private m_microCodeMajorVersion As Integer
    ''' <summary>
    ''' Kept as an integer but exposed to display code as a zero-padded string by
    ''' microCodeMinorVersion; the DSP minor version below is handled the same way.
    ''' </summary>
    Private m_microCodeMinorVersion As Integer

    Private m_FPGACodeVersion As Integer
    Private m_DSPCodeMajorVersion As Integer
    Private m_DSPCodeMinorVersion As Integer
    Private m_DSPChecksum As Integer
    Private m_mode As Integer

    ''' <summary>
    ''' Each bit of the two error bytes and the warning byte stands for a separate condition;
    ''' populateRichTextBox holds the message for each bit index.
    ''' </summary>
    Private m_errorByte1 As Byte
    Private m_errorByte2 As Byte
    Private m_warningByte As Byte
    ''' <summary>
    ''' Read only through DspPollingActive and DspAutoReset, and ignored by isErrorOrWarning and
    ''' populateRichTextBox.
    ''' </summary>
    Private m_internalFlags As Byte

    ''' <summary>
    ''' True when any of the two error bytes or the warning byte is nonzero; InternalFlags plays no
    ''' part, so a device with only internal flags set reports no error or warning.
    ''' </summary>
    ReadOnly Property isErrorOrWarning() As Boolean
        Get
            If m_errorByte1 > 0 Or m_errorByte2 > 0 Or m_warningByte > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' Inverted test of bit index 0 of the internal flags, so a flags byte of zero reports polling
    ''' as active.
    ''' </summary>
    ReadOnly Property DspPollingActive() As Boolean
        Get
            Return Not getBitFromByte(m_internalFlags, 0)
        End Get
    End Property
    ''' <summary>
    ''' Inverted test of bit index 1 of the internal flags; as with polling, a zero flags byte
    ''' reports auto reset as active.
    ''' </summary>
    ReadOnly Property DspAutoReset() As Boolean
        Get
            Return Not getBitFromByte(m_internalFlags, 1)
        End Get
    End Property
    Public Property ErrorByte1() As Byte
        Get
            Return m_errorByte1
        End Get
        Set(ByVal Value As Byte)
            m_errorByte1 = Value
        End Set
    End Property

    Public Property ErrorByte2() As Byte
        Get
            Return m_errorByte2
        End Get
        Set(ByVal Value As Byte)
            m_errorByte2 = Value
        End Set
    End Property

    Public Property WarningByte() As Byte
        Get
            Return m_warningByte
        End Get
        Set(ByVal Value As Byte)
            m_warningByte = Value
        End Set
    End Property

    Public Property InternalFlags() As Byte
        Get
            Return m_internalFlags
        End Get
        Set(ByVal value As Byte)
            m_internalFlags = value
        End Set
    End Property

    Public Property currentMode() As Integer
        Get
            Return m_mode
        End Get
        Set(ByVal Value As Integer)
            m_mode = Value
        End Set
    End Property

    Public Property microChecksum() As Integer
        Get
            Return m_microChecksum
        End Get
        Set(ByVal Value As Integer)
            m_microChecksum = Value
        End Set
    End Property

    Public Property microCodeMajorVersion() As Integer
        Get
            Return m_microCodeMajorVersion
        End Get
        Set(ByVal Value As Integer)
            m_microCodeMajorVersion = Value
        End Set
    End Property
    ''' <summary>
    ''' Pads to two digits so versions read as major.minor with a fixed width, for example 5 gives
    ''' "05" and 12 gives "12".
    ''' </summary>
    Public ReadOnly Property microCodeMinorVersion() As String
        Get
            If m_microCodeMinorVersion < 10 Then
                Return "0" & m_microCodeMinorVersion.ToString
            Else
                Return m_microCodeMinorVersion.ToString
            End If
        End Get
    End Property
    ''' <summary>
    ''' The read-only string property above can't be assigned, so this integer property is the way
    ''' to store the minor version, and its Get returns the raw number without padding.
    ''' </summary>
    Public Property SetMicroCodeMinorVersion() As Integer
        Get
            Return m_microCodeMinorVersion
        End Get
        Set(ByVal Value As Integer)
            m_microCodeMinorVersion = Value
        End Set
    End Property
    Public Property DSPCodeMajorVersion() As Integer
        Get
            Return m_DSPCodeMajorVersion
        End Get
        Set(ByVal Value As Integer)
            m_DSPCodeMajorVersion = Value
        End Set
    End Property
    Public ReadOnly Property DSPCodeMinorVersion() As String
        Get
            If m_DSPCodeMinorVersion < 10 Then
                Return "0" & m_DSPCodeMinorVersion.ToString
            Else
                Return m_DSPCodeMinorVersion.ToString
            End If
        End Get
    End Property
    Public Property SetDSPCodeMinorVersion() As Integer
        Get
            Return m_DSPCodeMinorVersion
        End Get
        Set(ByVal Value As Integer)
            m_DSPCodeMinorVersion = Value
        End Set
    End Property
    Public Property DSPChecksum() As Integer
        Get
            Return m_DSPChecksum
        End Get
        Set(ByVal Value As Integer)
            m_DSPChecksum = Value
        End Set
    End Property
    Public Property FPGACodeVersion() As Integer
        Get
            Return m_FPGACodeVersion
        End Get
        Set(ByVal Value As Integer)
            m_FPGACodeVersion = Value
        End Set
    End Property

    ''' <summary>
    ''' Each message is written through SelectedText, which inserts at the box's current caret or
    ''' selection, so the lines appear in the order the bits are checked.
    ''' </summary>
    Public Sub populateRichTextBox(ByRef txtBox As RichTextBox)
        ' Description: This will determine which error bits are set and convert them to text string and fill the text box.
        Dim buildStatus As New ArrayList
        ' Leaves early with a single message when all three bytes are zero; InternalFlags is not
        ' part of this check.
        If Me.ErrorByte1 = 0 And Me.ErrorByte2 = 0 And Me.WarningByte = 0 Then
            txtBox.SelectedText = "No Errors or Warnings Reported."
            Exit Sub
        End If

        ' Process errors:
        If Me.ErrorByte1 <> 0 Or Me.ErrorByte2 <> 0 Then txtBox.SelectedText = "Errors:" & vbCr

        ' Process byte 1:
        For i As Integer = 0 To 7
            ' The Select maps each bit index to its message, so byte 1 output follows bit order 0
            ' through 7 and a set bit adds exactly one line.
            Select Case i
                Case 0 : If getBitFromByte(ErrorByte1, i) Then txtBox.SelectedText = "DSP Connectivity Failed." & vbCr
                Case 1 : If getBitFromByte(ErrorByte1, i) Then txtBox.SelectedText = "FPGA Connectivity Failed." & vbCr
                Case 2 : If getBitFromByte(ErrorByte1, i) Then txtBox.SelectedText = "FPGA Configuration Failed." & vbCr
                Case 3 : If getBitFromByte(ErrorByte1, i) Then txtBox.SelectedText = "Internal Parameter Check Failed." & vbCr
                Case 4 : If getBitFromByte(ErrorByte1, i) Then txtBox.SelectedText = "Sensor Biases not present." & vbCr
                Case 5 : If getBitFromByte(ErrorByte1, i) Then txtBox.SelectedText = "EEPROM Update Failure." & vbCr
                Case 6 : If getBitFromByte(ErrorByte1, i) Then txtBox.SelectedText = "Program Memory Fail." & vbCr
                Case 7 : If getBitFromByte(ErrorByte1, i) Then txtBox.SelectedText = "Customer Working Copy Restored" & vbCr
            End Select
        Next i

        ' Process byte 2:
        For i As Integer = 0 To 7
            Select Case i
                Case 0 : If getBitFromByte(ErrorByte2, i) Then txtBox.SelectedText = "Unable to update customer factory values from EEPROM." & vbCr
                Case 1 : If getBitFromByte(ErrorByte2, i) Then txtBox.SelectedText = "Had to restore customer factory values to hard coded defaults." & vbCr
                Case 2 : If getBitFromByte(ErrorByte2, i) Then txtBox.SelectedText = "Failed to restore factory values using hard coded defaults." & vbCr
                Case 3 : If getBitFromByte(ErrorByte2, i) Then txtBox.SelectedText = "Flash error." & vbCr
                Case 4 : If getBitFromByte(ErrorByte2, i) Then txtBox.SelectedText = "Failed to restore status report." & vbCr
                Case 5 : If getBitFromByte(ErrorByte2, i) Then txtBox.SelectedText = "TEC controller fault." & vbCr
                Case 6 : If getBitFromByte(ErrorByte2, i) Then txtBox.SelectedText = "DSP Checksum Failure." & vbCr
                ' Bit index 7 of the second error byte has no message, so a set bit there adds no
                ' text even though it passes the early exit.
                Case 7
            End Select
        Next i

        ' Process warnings:
        If WarningByte > 1 Then txtBox.SelectedText = vbCr & "Warnings:" & vbCr
        ' Only indices 0 to 6 are visited, so Case 7 is never reached; indices 0 and 6 carry no
        ' message, leaving bits 1 to 5 as the only warnings that produce text.
        For i As Integer = 0 To 6
            Select Case i
                Case 0 ' Unused
                Case 1 : If getBitFromByte(WarningByte, i) Then txtBox.SelectedText = "Factory Data memory failed." & vbCr
                Case 2 : If getBitFromByte(WarningByte, i) Then txtBox.SelectedText = "Customer Factory Data memory failed." & vbCr
                Case 3 : If getBitFromByte(WarningByte, i) Then txtBox.SelectedText = "Customer working Data memory failed." & vbCr
                Case 4 : If getBitFromByte(WarningByte, i) Then txtBox.SelectedText = "Sensor bias or FPGA failed to configure (Note: no picture if the FPGA has not configured successfully)." & vbCr
                Case 5 : If getBitFromByte(WarningByte, i) Then txtBox.SelectedText = "Humidity too high." & vbCr
                Case 6 ' No current warnings
                Case 7 ' No current warnings
            End Select
        Next i
    End Sub ' populateRichTextBox

End Class
