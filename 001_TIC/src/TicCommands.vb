' Builds and sends the command set of a camera DSP over the USB link held in a UsbIOWrapper,
' mostly one method per command. Each method clears the shared writePayload list, adds a one-byte
' command code and then its parameters, logs a header and calls usbIO.writeRead, which leaves the
' reply in the shared readPayload list for the method to unpack or return. Several commands first
' poll the device with isDSPReady, which reuses the same two lists, so that wait has to finish
' before the caller builds its own payload. Because every method shares these lists, calls on one
' instance must not overlap. A splash upload wraps the image data in headers and XOR checksums,
' puts the device into pass-through mode and streams the data in segments.
Imports Utilities
Imports Utilities.Conversion
Imports Utilities.Time
Imports System.Threading
Imports Balloon.NET.BalloonHelp
Imports UsbRegistration.SiUsbXp
Imports System.IO
Imports TicControlLibrary

Public Class TicCommands

#Region "Member Variables"

    ''' <summary>
    ''' Transport for every command, set only by the constructor. When it is Nothing, isConnected
    ''' returns False and any command fails on its first usbIO call.
    ''' </summary>
    Private usbIO As UsbIOWrapper
    ''' <summary>
    ''' Scratch list for the outgoing command. Each method clears it and puts the command code
    ''' first, then the parameter bytes, so its contents hold only until the next command on this
    ''' instance.
    ''' </summary>
    Private writePayload As New ArrayList
    ''' <summary>
    ''' Reply list filled by usbIO.writeRead. Getters that return it hand back this same object, not
    ''' a copy. Readers index into it directly, so a reply shorter than the index being read raises
    ''' an ArgumentOutOfRangeException.
    ''' </summary>
    Private readPayload As New ArrayList
    ''' <summary>
    ''' Running count of splash bytes sent, shown on the GUI progress bar by setSplashScreen. It
    ''' restarts from zero at the beginning of each upload.
    ''' </summary>
    Private bytesWritten As Integer
    Private messageId As Integer
    Const MAX_DATA_LENGTH As Integer = 80000
    Const ACK_CHARACTER As Integer = &H6
    ' Define the offsets for reply messages, i.e. into the ReadBuffer
    Const TYPE_POSITION As Integer = 5

#End Region


#Region "Constructor"

    ''' <summary>
    ''' Takes the transport as given. Nothing is accepted here and is only detected later through
    ''' isConnected.
    ''' </summary>
    Sub New(ByVal usbIO As UsbIOWrapper)
        Me.usbIO = usbIO
    End Sub

#End Region


#Region "System Functions"

    ''' <summary>
    ''' Status codes read from the first reply byte of getCalibrationStatus. The device can return
    ''' other values: these still convert to this enum, match none of the members, and keep the
    ''' polling loops waiting as if the DSP were busy.
    ''' </summary>
    Public Enum CAL_STATUS
        'cmd status
        DSP_OK = &H0
        DSP_BUSY = &H2
        DSP_ERROR = &H4
    End Enum


    ''' <summary>
    ''' Sends &amp;H1 and unpacks one reply into a TicBuildStatus. Indices 0 to 8 and 10 to 13 map
    ''' to fields, while index 9 only contributes its low bits as the camera mode.
    ''' </summary>
    Public Function getBuildStatus() As TicBuildStatus
        Dim returnObject As New TicBuildStatus

        writePayload.Clear()
        'Add Function code (1)
        writePayload.Add(&H1)

        'write the payload, must wait for 4 return values. Return values
        'saved in the global "readPayload"
        Log.writeHeader("getBuildStatus")

        ' The reply must hold at least 14 entries, because index 13 is the highest read below; a
        ' shorter reply raises ArgumentOutOfRangeException from the ArrayList indexer.
        usbIO.writeRead(writePayload, readPayload, 0, False, 1)
        returnObject.DSPCodeMajorVersion = readPayload(0) 'DSP code major version
        returnObject.SetDSPCodeMinorVersion = readPayload(1) 'DSP code minor version
        ' Each checksum is rebuilt from two consecutive reply bytes, with the lower index passed
        ' first to unsignedWordToInt.
        returnObject.DSPChecksum = DataType.unsignedWordToInt(CType(readPayload(2), Byte), CType(readPayload(3), Byte)) 'DSP checksum
        returnObject.microChecksum = DataType.unsignedWordToInt(CType(readPayload(4), Byte), CType(readPayload(5), Byte)) 'micro checksum
        returnObject.FPGACodeVersion = readPayload(6) 'FPGA code major version
        returnObject.ErrorByte1 = readPayload(7) 'high byte of the error bitmap
        returnObject.ErrorByte2 = readPayload(8) 'low byte of the error bitmap
        returnObject.microCodeMajorVersion = readPayload(10) 'micro code major version
        returnObject.SetMicroCodeMinorVersion = readPayload(11) 'micro code minor version
        returnObject.InternalFlags = readPayload(12) 'Internal flags byte
        returnObject.WarningByte = readPayload(13)

        ' This only writes a log header. No second command is sent: the mode comes from the reply
        ' already held in readPayload.
        Log.writeHeader("getCameraMode")

        ' Keeps the low two bits of byte 9, so the mode is always 0 to 3; for example, a byte of
        ' &H0E gives &H0E And &H3 = 2.
        returnObject.currentMode = readPayload(9) And &H3

        Return returnObject

    End Function

    Public Sub saveCurrentSettings()

        ' Waits for the status poll to report ready before saving. isDSPReady reuses writePayload
        ' and readPayload, so it has to run before the payload below is built.
        isDSPReady()

        writePayload.Clear()
        writePayload.Add(&H2)

        Log.writeHeader("saveCurrentSettings")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    Public Sub saveCalibrationData()

        writePayload.Clear()
        writePayload.Add(&H3)

        Log.writeHeader("saveCalibrationData")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    ''' <summary>
    ''' Unlike the other commands, the reply is read into the caller's dataList rather than into
    ''' readPayload, so the table data goes to the list the caller passed.
    ''' </summary>
    Public Sub getParameterTable(ByVal tableNum As Integer, ByRef dataList As ArrayList)

        writePayload.Clear()
        writePayload.Add(&H4)
        writePayload.Add(tableNum)

        Log.writeHeader("getParameterTable")
        usbIO.writeRead(writePayload, dataList, 2, False, 1)

    End Sub

    Public Sub restoreHardCodedDefaults()

        writePayload.Clear()
        writePayload.Add(&H6)

        Log.writeHeader("restoreHardCodedDefaults")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    ''' <summary>
    ''' Reads the current MPEG4 streaming state from a freshly refreshed DSPParameters, turns
    ''' streaming off, requests picture pictureNum with &amp;H7, builds a TicImage from the reply
    ''' and then restores streaming to the remembered state. Each setStreamingStatus call is a full
    ''' command that clears writePayload, so the picture request is built only after that call
    ''' returns.
    ''' </summary>
    Public Function getPicture(ByVal pictureNum As Integer) As TicImage

        Dim dspParams As New DSPParameters()
        dspParams.refresh()
        Dim streamingState As Boolean = dspParams.MPEG4StreamingVideo
        setStreamingStatus(False)
        writePayload.Clear()
        writePayload.Add(&H7)
        writePayload.Add(pictureNum)

        Log.writeHeader("getPicture")

        ' This is the only writeRead in the class called with True and a large final count instead
        ' of 1; the whole reply is handed to the TicImage constructor.
        usbIO.writeRead(writePayload, readPayload, 1, True, 38436)

        Dim image As New TicImage(readPayload)
        ' The name is a label built from the slot number, so pictureNum 3 gives "Camera Location
        ' 3".
        image.Name = "Camera Location " + pictureNum.ToString

        'Reset streaming
        setStreamingStatus(streamingState)
        Return image

    End Function

    Public Sub setBootloaderMode()

        writePayload.Clear()
        writePayload.Add(&H8)

        Log.writeHeader("setBootloaderMode")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    Public Sub resetTarget()

        writePayload.Clear()
        writePayload.Add(&H9)

        Log.writeHeader("resetTarget")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    ''' <summary>
    ''' Uploads a splash image in order: remember and disable streaming, wait for ready, frame
    ''' dataList with headers and checksums, enter pass-through mode, stream the bytes in segments
    ''' while updating the progress bar, read a short reply, hold until 5000 ms after pass-through
    ''' started, then restore streaming. dataList is changed in place, so afterwards the caller's
    ''' list holds the whole framed payload.
    ''' </summary>
    Public Sub setSplashScreen(ByVal customSplash As Boolean, ByRef dataList As ArrayList)
        Dim TotalBytesWritten As Integer = 0
        Dim byteswrote As Integer = 0
        Dim splashTimer As New TicTimer()
        Dim streamingstate As Boolean
        'reset streaming for min single frame size
        Dim dspParam As New DSPParameters()
        dspParam.refresh()
        streamingstate = dspParam.MPEG4StreamingVideo
        setStreamingStatus(False)
        isDSPReady()
        ' Mutates dataList in place. Header bytes are inserted in front, and footers and checksums
        ' are appended, so the loop below sends the framed stream rather than the raw image.
        createSplashPayload(customSplash, dataList)

        'now create the header indicating the amount of data to be written
        setPassThroughMode(9606)

        'Wait for DSP to reset...
        splashTimer.start()

        ' At this point writePayload still holds the pass-through command, and from here on it is
        ' reused for data segments, so it is cleared. The read buffer is flushed before streaming
        ' starts.
        writePayload.Clear()
        usbIO.flushReadBuffer()

        'wait for a moment 
        Thread.Sleep(100)

        'Clear the progressbar value
        GuiFactory.getInstance.getProgressBar().Value = 0

        'Set the maximum value of the progressbar
        GuiFactory.getInstance.getProgressBar().Maximum = 38424

        ' Update the controls 
        bytesWritten = byteswrote
        ' bytesWritten restarts from byteswrote, which is still 0 here, so the bar starts empty
        ' for each upload.
        GuiFactory.getInstance.getProgressBar().Value = bytesWritten

        ' Write the data in segments of 1000 bytes
        For i As Integer = 0 To (dataList.Count - 1)
            writePayload.Add(dataList(i))
            ' A segment is sent whenever i is a nonzero multiple of 1000, after element i has been
            ' added. The first segment therefore holds indices 0 to 1000 (1001 items), and later
            ' segments hold 1000 each. With 2500 items, segments of 1001 and 1000 go out inside
            ' the loop and the remaining 499 go out after it.
            If (i Mod 1000 = 0 And (Not (i = 0))) Then
                ' byteswrote is read back after each call and added to the total, so the progress
                ' bar follows what the wrapper reports rather than the segment size.
                usbIO.writeDataSegment(writePayload, byteswrote)

                'increment the variables
                bytesWritten = bytesWritten + byteswrote
                GuiFactory.getInstance.getProgressBar().Value = bytesWritten
                'clear the write payload
                writePayload.Clear()
            End If
        Next

        ' Sends what remains after the last full segment. When the item count is one more than a
        ' multiple of 1000, for example 2001, nothing remains and this call receives an empty
        ' list.
        usbIO.writeDataSegment(writePayload, byteswrote)

        bytesWritten = bytesWritten + byteswrote
        GuiFactory.getInstance.getProgressBar().Value = bytesWritten

        'clear the write payload
        writePayload.Clear()

        'read the buffer
        usbIO.readData(writePayload, 10, False, 1)


        'wait for 5 seconds
        While (splashTimer.getElaspedTimeinMilliSec < 5000)
        End While

        ' Streaming returns to the state read at the start only after the 5000 ms hold. The hold
        ' loop above spins without sleeping.
        setStreamingStatus(streamingstate)

    End Sub

#End Region

#Region "Temperature Control Commands"

    ''' <summary>
    ''' Sends &amp;HB and returns the shared readPayload object itself rather than a copy.
    ''' </summary>
    Public Function getAllTemperatures() As ArrayList
        writePayload.Clear()
        writePayload.Add(&HB)

        Log.writeHeader("getAllTemperatures")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        Return readPayload
    End Function

    ''' <summary>
    ''' Builds a six-item command: &amp;HC, then the enable flag as 1 or 0, then giveUpSensor offset
    ''' by 50 (a giveUpSensor of 10 goes out as 60), then giveUpHeatsink unchanged, then setPoint
    ''' split with the high byte first.
    ''' </summary>
    Public Sub setPeltierController(ByVal enable As Boolean, ByVal giveUpSensor As Integer, ByVal giveUpHeatsink As Integer, ByVal setPoint As Integer)

        writePayload.Clear()
        writePayload.Add(&HC)
        writePayload.Add(IIf(enable = True, 1, 0))
        writePayload.Add(giveUpSensor + 50)
        writePayload.Add(giveUpHeatsink)
        writePayload.Add(DataType.getHiByte(setPoint))
        writePayload.Add(DataType.getLoByte(setPoint))

        Log.writeHeader("setPeltierController")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

#End Region

#Region "Configuration, Calibration and Production Commands"


    ''' <summary>
    ''' Called only by setSplashScreen. It announces the amount of data that follows as a 16-bit
    ''' value, high byte first. The log line rebuilds the number from the two bytes actually sent,
    ''' so it shows what the device receives rather than the argument.
    ''' </summary>
    Private Sub setPassThroughMode(ByVal length As Integer)
        writePayload.Clear()
        writePayload.Add(&HD)
        writePayload.Add(DataType.getHiByte(length))
        writePayload.Add(DataType.getLoByte(length))

        Log.writeHeader("setPassThroughMode [Length : " + DataType.unsignedWordToInt(CType(DataType.getHiByte(length), Byte), CType(DataType.getLoByte(length), Byte)).ToString + " Packets]")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' Sends &amp;HE and then the parameters, and afterwards raises SaveSettingsPending; the flag
    ''' is reached only if writeRead returns normally.
    ''' </summary>
    Public Sub setDspParameters(ByRef dataList As ArrayList)

        writePayload.Clear()
        writePayload.Add(&HE)

        'write the data points, note first 11 are 16 bit parameters
        For I As Integer = 0 To (dataList.Count - 1)
            ' The first 11 entries are split into two bytes each, high byte first, and every later
            ' entry goes out as one byte. So 15 entries make 1 + 22 + 4 = 27 payload items.
            If (I < 11) Then
                writePayload.Add(DataType.getHiByte(dataList(I)))
                writePayload.Add(DataType.getLoByte(dataList(I)))
            Else
                writePayload.Add(dataList(I))
            End If
        Next

        Log.writeHeader("setDspParameters")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        'Provide Tag for Save Settings Pending status
        SaveSettingsPending.State = True

    End Sub

    Public Sub forceDynamicCal()
        writePayload.Clear()
        writePayload.Add(&HF)

        Log.writeHeader("forceDynamicCal")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' Sends four single-byte rates after &amp;H11 and raises SaveSettingsPending. setDynamicCalOn
    ''' drives it with fixed sets of values.
    ''' </summary>
    Public Sub setDynamicCalRate(ByVal rate1 As Integer, ByVal rate2 As Integer, ByVal rate3 As Integer, ByVal rate4 As Integer)
        writePayload.Clear()
        writePayload.Add(&H11)
        writePayload.Add(rate1)
        writePayload.Add(rate2)
        writePayload.Add(rate3)
        writePayload.Add(rate4)

        Log.writeHeader("setDynamicCalRate")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        'Provide Tag for Save Settings Pending status
        SaveSettingsPending.State = True

    End Sub

    ''' <summary>
    ''' Starts processing calibration scene number scene with &amp;H12. It then polls
    ''' getCalibrationStatus back to back, with no delay, until it reads DSP_OK or DSP_ERROR or
    ''' until 60000 ms have passed since the command returned. On timeout it returns the last status
    ''' read, which can be DSP_BUSY or any other value the device reported.
    ''' </summary>
    Public Function processCalibScene(ByVal scene As Integer) As CAL_STATUS
        Dim calibParam As CAL_STATUS
        Dim CalibrationTimer As New TicTimer()
        writePayload.Clear()
        writePayload.Add(&H12)
        writePayload.Add(scene)

        Log.writeHeader("processCalibScene")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        CalibrationTimer.start()

        While (1)
            ' Each poll is a full command, so it clears writePayload and overwrites readPayload.
            calibParam = getCalibrationStatus
            If ((CAL_STATUS.DSP_OK = calibParam) Or (CAL_STATUS.DSP_ERROR = calibParam)) Then
                Exit While
            End If
            If (CalibrationTimer.getElaspedTimeinMilliSec >= 60000) Then
                Log.writeHeader("DSP BUSY TIMEOUT, Time Elapsed (ms): " & CalibrationTimer.getElaspedTimeinMilliSec)
                Exit While
            End If
        End While
        ' Only the three known codes are logged; any other status value is returned without a log
        ' line.
        If (CAL_STATUS.DSP_OK = calibParam) Then
            Log.writeHeader("DSP_OK")
        ElseIf (CAL_STATUS.DSP_BUSY = calibParam) Then
            Log.writeHeader("DSP_BUSY")
        ElseIf (CAL_STATUS.DSP_ERROR = calibParam) Then
            Log.writeHeader("DSP_ERROR")
        End If
        Return calibParam

    End Function

    ''' <summary>
    ''' Three 16-bit values, each split high byte first, give a seven-item payload.
    ''' SaveSettingsPending is raised afterwards.
    ''' </summary>
    Public Sub setBiasLevels(ByVal vfid As Integer, ByVal vskimming As Integer, ByVal peltierSetPoint As Integer)
        writePayload.Clear()
        writePayload.Add(&H14)
        writePayload.Add(DataType.getHiByte(vfid))
        writePayload.Add(DataType.getLoByte(vfid))
        writePayload.Add(DataType.getHiByte(vskimming))
        writePayload.Add(DataType.getLoByte(vskimming))
        writePayload.Add(DataType.getHiByte(peltierSetPoint))
        writePayload.Add(DataType.getLoByte(peltierSetPoint))

        Log.writeHeader("setBiasLevels")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        'Provide Tag for Save Settings Pending status
        SaveSettingsPending.State = True

    End Sub

    ''' <summary>
    ''' When enabling, the lens is opened first. The 1000 ms sleep runs on both paths, including
    ''' disable. After it, &amp;H1B is sent with enable as 1 or 0, and with gain as 1 for True or 2
    ''' for False.
    ''' </summary>
    Public Sub histogram(ByVal enable As Boolean, ByVal gain As Boolean)
        If (enable) Then
            forceLensState(True)
        End If
        'Wait for 1 second for the lens to be opened
        Thread.Sleep(1000)
        writePayload.Clear()
        writePayload.Add(&H1B)
        writePayload.Add(IIf(enable = True, 1, 0))
        writePayload.Add(IIf(gain = True, 1, 2))

        Log.writeHeader("Histogram")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    ''' <summary>
    ''' Sends &amp;H17 and converts the first reply byte straight to CAL_STATUS; the value is not
    ''' checked against the three members.
    ''' </summary>
    Public Function getCalibrationStatus() As CAL_STATUS
        Dim returnCalibStatus As CAL_STATUS
        writePayload.Clear()
        writePayload.Add(&H17)

        Log.writeHeader("getCalibrationStatus")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        returnCalibStatus = readPayload(0)
        Return returnCalibStatus
    End Function

    ''' <summary>
    ''' Wraps a status read between enterCalibration and simpleExitCal. Code 23 is decimal for
    ''' &amp;H17, the same command getCalibrationStatus sends. The reply is copied item by item into
    ''' a new list, so the result does not share storage with readPayload.
    ''' </summary>
    Public Function getDeadPixelCount() As ArrayList
        Dim deadPixelCount As New ArrayList()
        Dim temp As Integer

        ' Enter calibration .... 
        enterCalibration()
        writePayload.Clear()
        writePayload.Add(23)

        'comment that this payload is expected to be zero....
        Log.writeHeader("getDeadPixelCount - (get system calibration status")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        ' Because the loop variable is declared as Integer, each reply element is converted to
        ' Integer as it is copied.
        For Each temp In readPayload
            deadPixelCount.Add(temp)
        Next
        'exit calibration 
        simpleExitCal()

        Return deadPixelCount
    End Function

    ''' <summary>
    ''' All pixel edits use command &amp;H18 with row, column, an action byte and a trailing 1. The
    ''' action byte is 0 here, 1 in restorePixel and 2 in killPixel.
    ''' </summary>
    Public Sub reviewPixel(ByVal row As Integer, ByVal col As Integer)

        writePayload.Clear()
        writePayload.Add(&H18)
        writePayload.Add(row)
        writePayload.Add(col)
        writePayload.Add(0)
        writePayload.Add(1)

        Log.writeHeader("reviewPixel")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub restorePixel(ByVal row As Integer, ByVal col As Integer)

        writePayload.Clear()
        writePayload.Add(&H18)
        writePayload.Add(row)
        writePayload.Add(col)
        writePayload.Add(&H1)
        writePayload.Add(&H1)

        Log.writeHeader("restorePixel")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub killPixel(ByVal row As Integer, ByVal col As Integer)

        writePayload.Clear()
        writePayload.Add(&H18)
        writePayload.Add(row)
        writePayload.Add(col)
        writePayload.Add(&H2)
        writePayload.Add(1)

        Log.writeHeader("killPixel")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' Uses the same &amp;H18 layout as the pixel methods, with the fixed values 59 and 79 in the
    ''' row and column positions, action 0 and a last byte of 1. exitKillPixelMode differs only in
    ''' that last byte being 0.
    ''' </summary>
    Public Sub enterKillPixelMode()

        writePayload.Clear()
        writePayload.Add(&H18)
        writePayload.Add(59)    ' &H3B = 59
        writePayload.Add(79)    ' 'O' = 79
        writePayload.Add(&H0)
        writePayload.Add(1)

        Log.writeHeader("enterKillPixelMode")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub exitKillPixelMode()

        writePayload.Clear()
        writePayload.Add(&H18)
        writePayload.Add(59)    ' &H3B = 59
        writePayload.Add(79)    ' 'O' = 79
        writePayload.Add(&H0)
        writePayload.Add(0)

        Log.writeHeader("exitKillPixelMode")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' Returns the shared readPayload object from &amp;H19 rather than a copy.
    ''' </summary>
    Public Function getKilledPixels() As ArrayList
        'This command reads the flash set area and updates the displayed flash settings and the pixel details. 
        writePayload.Clear()
        writePayload.Add(&H19)

        Log.writeHeader("getKilledPixels")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

        Return readPayload

    End Function

    Public Sub setCorrectionTable(ByVal enable As Boolean)

        writePayload.Clear()
        writePayload.Add(&H1A)
        writePayload.Add(IIf(enable = True, 1, 0))

        Log.writeHeader("setCorrectionTable")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' Only sends &amp;H1C. getDeadPixelCount pairs it with simpleExitCal, whereas exitCalibration
    ''' waits for a settled status before leaving.
    ''' </summary>
    Public Sub enterCalibration()

        writePayload.Clear()
        writePayload.Add(&H1C)

        Log.writeHeader("enterCalibration")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    ''' <summary>
    ''' Polls getCalibrationStatus without delay until DSP_OK or DSP_ERROR, or until 60000 ms pass,
    ''' logging the elapsed time on each busy pass. It then sends &amp;H1D whatever the final status
    ''' was. The returned value is the last status read, so after a timeout the caller gets the busy
    ''' or unrecognised code even though the exit command was still sent.
    ''' </summary>
    Public Function exitCalibration() As CAL_STATUS
        Dim calibStatus As CAL_STATUS
        Dim CalibrationTimer As New TicTimer()
        CalibrationTimer.start()

        While (1)
            calibStatus = getCalibrationStatus()


            If ((CAL_STATUS.DSP_OK = calibStatus) Or (CAL_STATUS.DSP_ERROR = calibStatus)) Then
                Exit While
            End If

            Log.writeHeader("DSP STILL BUSY, Time Elapsed (ms): " & CalibrationTimer.getElaspedTimeinMilliSec)

            'Check for DSP BUSY Error Condition
            If (CalibrationTimer.getElaspedTimeinMilliSec >= 60000) Then
                Log.writeHeader("DSP BUSY TIMEOUT, Time Elapsed (ms): " & CalibrationTimer.getElaspedTimeinMilliSec)
                Exit While
            End If

        End While

        If (CAL_STATUS.DSP_OK = calibStatus) Then
            Log.writeHeader("DSP_OK")
        ElseIf (CAL_STATUS.DSP_BUSY = calibStatus) Then
            Log.writeHeader("DSP_BUSY")
        ElseIf (CAL_STATUS.DSP_ERROR = calibStatus) Then
            Log.writeHeader("DSP_ERROR")
        End If

        'Exit the calibration state and saves the rest of DSP settings parameters (most important the integration time)

        writePayload.Clear()
        writePayload.Add(&H1D)

        Log.writeHeader("simpleExitCalibration")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        Return calibStatus

    End Function

    ''' <summary>
    ''' Sends &amp;H1D without waiting on the calibration status. It is declared as a Function with
    ''' no return type and no Return statement, so it returns Object and its result is always
    ''' Nothing.
    ''' </summary>
    Function simpleExitCal()
        'Exit the calibration state and saves the rest of DSP settings parameters (most important the integration time)
        writePayload.Clear()
        writePayload.Add(&H1D)

        Log.writeHeader("exitCalibration")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Function

    Public Sub setDeadPixelStatus(ByVal enable As Boolean)

        writePayload.Clear()
        writePayload.Add(&H1E)
        writePayload.Add(IIf(enable = True, 1, 0))

        Log.writeHeader("setDeadPixelStatus")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    Public Sub setRangeOptimisation(ByVal enable As Boolean)

        writePayload.Clear()
        writePayload.Add(&H1F)
        writePayload.Add(IIf(enable = True, 1, 0))

        Log.writeHeader("setRangeOptimisation")

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    ''' <summary>
    ''' Spatial filter, temporal filter and gamma all use one layout: the command code, enable as 1
    ''' or 0, then mode as a single item, followed by raising SaveSettingsPending.
    ''' </summary>
    Public Sub setSpatialFilter(ByVal enable As Boolean, ByVal mode As Integer)

        writePayload.Clear()
        writePayload.Add(&H20)
        writePayload.Add(IIf(enable = True, 1, 0))
        writePayload.Add(mode)

        Log.writeHeader("setSpatialFilter")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        'Provide Tag for Save Settings Pending status
        SaveSettingsPending.State = True

    End Sub

    Public Sub setTemporalFilter(ByVal enable As Boolean, ByVal mode As Integer)

        writePayload.Clear()
        writePayload.Add(&H21)
        writePayload.Add(IIf(enable = True, 1, 0))
        writePayload.Add(mode)

        Log.writeHeader("setTemporalFilter")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        'Provide Tag for Save Settings Pending status
        SaveSettingsPending.State = True

    End Sub

    Public Sub setGamma(ByVal enable As Boolean, ByVal mode As Integer)

        writePayload.Clear()
        writePayload.Add(&H22)
        writePayload.Add(IIf(enable = True, 1, 0))
        writePayload.Add(mode)

        Log.writeHeader("setGamma")

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        'Provide Tag for Save Settings Pending status
        SaveSettingsPending.State = True

    End Sub

    'Returns true if the rtc is valid, false otherwise.
    Public Function setRTC(ByRef rtc As Rtc) As Boolean

        'check that the year in payload is greater than 2000
        If (rtc.Years >= 2000) Then
            ' Only a Years value of 2000 or later reaches this branch. The fields go out as hours,
            ' minutes, seconds, days, months, and then the year as its offset from 2000. Earlier
            ' years return False and send nothing.
            writePayload.Clear()
            writePayload.Add(&H23)
            writePayload.Add(rtc.Hours)
            writePayload.Add(rtc.Minutes)
            writePayload.Add(rtc.Seconds)
            writePayload.Add(rtc.Days)
            writePayload.Add(rtc.Months)
            writePayload.Add(rtc.Years - 2000)

            Log.writeHeader("setRTC")
            usbIO.writeRead(writePayload, readPayload, 2, False, 1)
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' The column number goes out as a single item after &amp;H24, and the shared readPayload
    ''' object is returned as it is.
    ''' </summary>
    Public Function getDeadPixelData(ByVal col As Integer) As ArrayList

        writePayload.Clear()
        writePayload.Add(&H24)
        writePayload.Add(col)

        Log.writeHeader("getDeadPixelData column num =" + col.ToString)

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

        Return readPayload

    End Function

    Public Sub setCameraMode(ByVal mode As Integer)

        writePayload.Clear()
        writePayload.Add(&H25)
        writePayload.Add(mode)

        Log.writeHeader("setCameraMode")

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    ''' <summary>
    ''' Sends one flag byte, 1 for long and 0 for short, and the log text records which one was
    ''' sent. SaveSettingsPending is raised after the write.
    ''' </summary>
    Public Sub setIntegrationTime(ByVal setAsLong As Boolean)

        writePayload.Clear()
        writePayload.Add(&H26)
        If setAsLong = True Then
            writePayload.Add(&H1)
            Log.writeHeader("setIntegration Time - Long")
        Else
            writePayload.Add(&H0)
            Log.writeHeader("setIntegration Time - Short")
        End If

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        'Provide Tag for Save Settings Pending status
        SaveSettingsPending.State = True


    End Sub

    ''' <summary>
    ''' The mode byte sets bit 0 when DspPolling is False and bit 1 when dspReset is False, so both
    ''' flags are inverted. Both True gives 0, both False gives 1 Or 2 = 3, and DspPolling True with
    ''' dspReset False gives 2.
    ''' </summary>
    Public Sub setAutoSensitivity(ByVal autoSensitivity As Boolean, ByVal DspPolling As Boolean, ByVal dspReset As Boolean)
        Dim mode As Byte = 0
        Dim enableAutoSensitivity As Integer = IIf(autoSensitivity = True, 1, 0)
        mode = mode Or IIf(DspPolling = True, 0, 1)
        mode = mode Or IIf(dspReset = True, 0, 2)

        writePayload.Clear()
        writePayload.Add(&H28)
        writePayload.Add(enableAutoSensitivity)
        writePayload.Add(mode)

        Log.writeHeader("setSenistivityMode")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        'Provide Tag for Save Settings Pending status
        SaveSettingsPending.State = True
    End Sub

    ''' <summary>
    ''' Reads, edits and rewrites the display settings twice, first the customer set and then the
    ''' factory set, changing only ModeSymbolVisible. Each read comes before its matching write
    ''' because both go through the shared lists. This method does not call saveDisplaySettings.
    ''' </summary>
    Public Sub setSensitivityModeStatus(ByVal visible As Boolean)
        ' in order to maintain a consistent customer-display state, 
        '  get the customer display settings
        '  set the sensitivity mode status
        '   recompile those settings and set them
        '  Repeat the whole process for factory settings
        '
        ' Get The customer display settings
        Dim displayStatus As DisplaySettings = Me.getDisplaySettings(True)

        ' Under the customer setting, alter the mode symbol visible status
        displayStatus.ModeSymbolVisible = visible
        Log.writeHeader("setSenistivityModeStatus")
        ' recompile and reset the settings
        setDisplaySettings(True, displayStatus.compile)


        '   Repeat the whole process for factory settings
        '
        ' Get The factory display settings
        displayStatus = Me.getDisplaySettings(False)

        ' Under the factory setting, alter the mode symbol visible status
        displayStatus.ModeSymbolVisible = visible

        ' recompile and reset the settings
        setDisplaySettings(False, displayStatus.compile)

    End Sub

    Public Sub setCalibTemps(ByVal coldTemp As Integer, ByVal hotTemp As Integer)
        writePayload.Clear()
        writePayload.Add(&H2A)
        writePayload.Add(coldTemp)
        writePayload.Add(hotTemp)

        Log.writeHeader("setCalibTemps")

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    ''' <summary>
    ''' Waits for the ready poll before sending &amp;H2B; the poll reuses the shared lists, so it
    ''' must come before writePayload is cleared.
    ''' </summary>
    Public Sub captureImage()
        'Check if DSP is ready (not printing)
        isDSPReady()
        writePayload.Clear()
        writePayload.Add(&H2B)

        Log.writeHeader("captureImage")

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)


    End Sub

    ''' <summary>
    ''' Display command &amp;H2C takes a mode byte and two parameter items. For the splash, the mode
    ''' is 2 when custom and 1 otherwise, followed by 1 and then 0.
    ''' </summary>
    Public Sub showSplashOnCam(ByVal custom As Boolean)
        'Check if DSP is ready (not printing)
        isDSPReady()
        writePayload.Clear()
        writePayload.Add(&H2C)
        'Display mode
        If (custom = True) Then
            writePayload.Add(&H2)
        Else
            writePayload.Add(&H1)
        End If

        '1st parameter: variable coded on 8 bits, from 1 to 255, for splash screen the value 0 is imposed.
        writePayload.Add(&H1)

        '2nd parameter: variable coded on 16 bits, minimum value is 1

        writePayload.Add(&H0)
        Log.writeHeader("showSplashOnCam")

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)


    End Sub

    ''' <summary>
    ''' Uses the same &amp;H2C command, with mode 0 followed by parameters 0 and 1.
    ''' </summary>
    Public Sub showVideoOnCam()
        'Check if DSP is ready (not printing)
        isDSPReady()
        writePayload.Clear()
        writePayload.Add(&H2C)
        writePayload.Add(&H0)
        writePayload.Add(&H0)
        writePayload.Add(&H1)

        Log.writeHeader("showVideoOnCam")

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)


    End Sub

    ' verifies that the image number is not greater than the current
    '  number of pictures
    Public Function showImageOnCam(ByVal imgNum As Integer) As Boolean

        ' The picture count comes from getnumPics, which polls until ready and can throw on
        ' timeout. Only the upper bound is compared: with 4 pictures stored, imgNum 4 is sent,
        ' while 5 returns False without sending anything.
        If (imgNum <= getnumPics()) Then
            'Check if DSP is ready (not printing)
            isDSPReady()
            writePayload.Clear()
            writePayload.Add(&H2C)
            'Display mode
            writePayload.Add(&H0)
            '1st parameter: variable coded on 8 bits, from 1 to 255, for splash screen the value 0 is imposed.
            writePayload.Add(&H1)

            '2nd parameter: variable coded on 16 bits, minimum value is 1

            writePayload.Add(imgNum)
            Log.writeHeader("showImageOnCam")

            usbIO.writeRead(writePayload, readPayload, 2, False, 1)
            Return (True)
        Else
            Return (False)
        End If

    End Function

    ''' <summary>
    ''' Erase command &amp;H2D takes four items: a splash selector (2 for customer, 1 for factory),
    ''' an image number, a format flag and a trailing 0. eraseDSPSplash fills only the first,
    ''' eraseDSPImage only the second and formatFlash only the third.
    ''' </summary>
    Public Sub eraseDSPSplash(ByVal customer As Boolean)
        isDSPReady()

        writePayload.Clear()
        writePayload.Add(&H2D)
        writePayload.Add(IIf(customer = True, 2, 1))
        writePayload.Add(&H0)
        writePayload.Add(&H0)
        writePayload.Add(&H0)

        Log.writeHeader("eraseDSPSplash")

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    Public Sub eraseDSPImage(ByVal imageNum As Integer)
        isDSPReady()

        writePayload.Clear()
        writePayload.Add(&H2D)
        writePayload.Add(&H0)
        writePayload.Add(imageNum)
        writePayload.Add(&H0)
        writePayload.Add(&H0)

        Log.writeHeader("eraseDSPImage")

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    Public Sub formatFlash()
        isDSPReady()

        writePayload.Clear()
        writePayload.Add(&H2D)
        writePayload.Add(&H0)
        writePayload.Add(&H0)
        writePayload.Add(&H1)
        writePayload.Add(&H0)

        Log.writeHeader("formatFlash")

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' Waits for ready, sends status command &amp;H2E and returns a new two-item list holding reply
    ''' bytes 1 and 2. Reply byte 0, the ready flag, is not included.
    ''' </summary>
    Public Function getImageInfo() As ArrayList
        Dim returnImageInfo As New ArrayList

        isDSPReady()
        writePayload.Clear()
        writePayload.Add(&H2E)

        Log.writeHeader("getDSPImageStatus")

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

        'Available storage space statistic in the Flash memory: 1 byte
        'Return number of splash/download image in the flash
        'Array list index 0: Available storage space statistics
        'Array list index 1: Return Number of splash/download image in the flash
        returnImageInfo.Add(readPayload(1))
        returnImageInfo.Add(readPayload(2))
        Return returnImageInfo


    End Function

    ''' <summary>
    ''' Runs the same polling loop as isDSPReady inline, then returns reply byte 1 of the final
    ''' &amp;H2E status read. After 5000 ms without a ready reply it throws SiLabsException.
    ''' </summary>
    Public Function getnumPics() As Integer
        Log.writeHeader("getnumPics")
        Dim DSPReadyTimer As New TicTimer
        Dim DSPReady As Boolean = False
        DSPReadyTimer.start()
        'Make sure that DSP that got a new image is updated before being able to store other images
        While (1)
            If (DSPReadyTimer.getElaspedTimeinMilliSec >= 5000) Then
                Log.writeHeader("DSP Ready TIMEOUT, Time Elapsed (ms): " & DSPReadyTimer.getElaspedTimeinMilliSec)
                Throw New SiLabsException(SiLabsException.Reason.DSP_NOT_READY_TIME_OUT)
            End If
            'wait for DSP to Bootup
            Log.writeHeader("isDSPReady")
            writePayload.Clear()
            writePayload.Add(&H2E)

            usbIO.writeRead(writePayload, readPayload, 2, False, 1)

            If (readPayload(0) = 1) Then
                Exit While
            Else
                Log.writeHeader("DSP Not Ready, Time Elapsed (ms): " & DSPReadyTimer.getElaspedTimeinMilliSec)
            End If
        End While
        Log.writeHeader("DSP Ready, Time Elapsed (ms): " & DSPReadyTimer.getElaspedTimeinMilliSec)
        Return readPayload(1)
    End Function

    ''' <summary>
    ''' Sends status command &amp;H2E repeatedly, with no delay between polls, until reply byte 0
    ''' equals 1. Once 5000 ms pass it throws SiLabsException with DSP_NOT_READY_TIME_OUT. On
    ''' return, writePayload still holds &amp;H2E, which is why every caller clears writePayload
    ''' after calling it.
    ''' </summary>
    Public Sub isDSPReady()
        Dim DSPReadyTimer As New TicTimer
        Dim DSPReady As Boolean = False
        DSPReadyTimer.start()
        'Make sure that DSP that got a new image is updated before being able to store other images
        While (1)
            ' The elapsed-time check comes first in each pass, so a poll can start just under 5000
            ' ms and the exception is then thrown on the following pass.
            If (DSPReadyTimer.getElaspedTimeinMilliSec >= 5000) Then
                Log.writeHeader("DSP Ready TIMEOUT, Time Elapsed (ms): " & DSPReadyTimer.getElaspedTimeinMilliSec)
                Throw New SiLabsException(SiLabsException.Reason.DSP_NOT_READY_TIME_OUT)
            End If
            'wait for DSP to Bootup
            Log.writeHeader("isDSPReady")
            writePayload.Clear()
            writePayload.Add(&H2E)

            usbIO.writeRead(writePayload, readPayload, 2, False, 1)

            ' Byte 0 of the status reply is the ready flag; any value other than 1 means poll
            ' again.
            If (readPayload(0) = 1) Then
                Exit While
            Else
                Log.writeHeader("DSP Not Ready, Time Elapsed (ms): " & DSPReadyTimer.getElaspedTimeinMilliSec)
            End If
        End While
        Log.writeHeader("DSP Ready, Time Elapsed (ms): " & DSPReadyTimer.getElaspedTimeinMilliSec)
    End Sub
    ''' <summary>
    ''' Reads byte 3 of the status reply as two flags: a customer splash is reported for 2 or 3, and
    ''' a factory splash for 1 or 3. So 3 reports both and 0 reports neither.
    ''' </summary>
    Public Function splashSaved(ByVal customer As Boolean) As Boolean
        isDSPReady()

        writePayload.Clear()
        writePayload.Add(&H2E)
        Log.writeHeader("isSplashSaved?")

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

        If customer = True Then
            Return (readPayload(3) = 2) Or (readPayload(3) = 3)
        Else
            Return (readPayload(3) = 1) Or (readPayload(3) = 3)
        End If

    End Function

    ''' <summary>
    ''' Sends &amp;H34 and decodes six BCD bytes in the order hours, minutes, seconds, days, months,
    ''' years. Each byte becomes its high digit times 10 plus its low digit, so &amp;H45 gives
    ''' 4*10+5 = 45, and the year then has 2000 added.
    ''' </summary>
    Public Function getRTC() As Rtc
        Dim ticRtc As New Rtc()

        writePayload.Clear()
        writePayload.Add(&H34)

        Log.writeHeader("getRTC")

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

        'format the return values. indexes "0" = hours, "1" = minutes, etc...
        ticRtc.Hours = DataType.getHiNibble(readPayload(0)) * 10 + DataType.getLoNibble(readPayload(0))
        ticRtc.Minutes = DataType.getHiNibble(readPayload(1)) * 10 + DataType.getLoNibble(readPayload(1))
        ticRtc.Seconds = DataType.getHiNibble(readPayload(2)) * 10 + DataType.getLoNibble(readPayload(2))
        ticRtc.Days = DataType.getHiNibble(readPayload(3)) * 10 + DataType.getLoNibble(readPayload(3))
        ticRtc.Months = DataType.getHiNibble(readPayload(4)) * 10 + DataType.getLoNibble(readPayload(4))
        ticRtc.Years = 2000 + DataType.getHiNibble(readPayload(5)) * 10 + DataType.getLoNibble(readPayload(5)) 'in BCD    
        Return (ticRtc)

    End Function

    ''' <summary>
    ''' The serial number goes out as two bytes, high byte first.
    ''' </summary>
    Public Sub setSerialNumber(ByVal serialNum As Integer)

        writePayload.Clear()
        writePayload.Add(&H35)
        writePayload.Add(DataType.getHiByte(serialNum))
        writePayload.Add(DataType.getLoByte(serialNum))

        Log.writeHeader("setSerialNumber")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub setHumidityThreshold(ByVal warningTheshold As Integer, ByVal ResetThreshold As Integer)

        writePayload.Clear()
        writePayload.Add(&H36)
        writePayload.Add(warningTheshold)
        writePayload.Add(ResetThreshold)

        Log.writeHeader("setHumidityThreshold")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' Returns the shared readPayload object from &amp;H37 rather than a copy.
    ''' </summary>
    Public Function getStatusReport() As ArrayList

        writePayload.Clear()
        writePayload.Add(&H37)

        Log.writeHeader("getStatusReport")

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

        Return readPayload
    End Function

    ''' <summary>
    ''' Each reset command sends only its code and returns nothing, leaving any reply in
    ''' readPayload.
    ''' </summary>
    Public Sub resetRuntimeCounter()
        writePayload.Clear()
        writePayload.Add(&H38)

        Log.writeHeader("resetRuntimeCounter")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub resetHighestAmbientTemp()

        writePayload.Clear()
        writePayload.Add(&H39)

        Log.writeHeader("resetHighestAmbientTemp")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub resetHighestHeatsinkTemp()

        writePayload.Clear()
        writePayload.Add(&H3A)

        Log.writeHeader("resetHighestHeatsinkTemp")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub resetHighestHumidity()

        writePayload.Clear()
        writePayload.Add(&H3B)

        Log.writeHeader("resetHighestHumidity")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub resetHighestInternalTemp()

        writePayload.Clear()
        writePayload.Add(&H3C)

        Log.writeHeader("resetHighestInternalTemp")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub resetHighestSensorTemp()

        writePayload.Clear()
        writePayload.Add(&H3F)

        Log.writeHeader("resetHighestSensorTemp")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub resetNoColdStarts()

        writePayload.Clear()
        writePayload.Add(&H40)

        Log.writeHeader("resetNoColdStarts")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub iniStatusReportDefault(ByVal resetSerial As Boolean)

        writePayload.Clear()
        writePayload.Add(&H41)
        If resetSerial = True Then
            writePayload.Add(&H1)
        Else
            writePayload.Add(&H0)
        End If

        Log.writeHeader("initAllStatusReportDefault")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub forceStatusReportUpdate()

        writePayload.Clear()
        writePayload.Add(&H42)

        Log.writeHeader("forceStatusReportUpdate")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' resetTime goes out as a 16-bit value, high byte first.
    ''' </summary>
    Public Sub setDspResetProcess(ByVal resetTime As Integer)

        writePayload.Clear()
        writePayload.Add(&H43)
        writePayload.Add(DataType.getHiByte(resetTime))
        writePayload.Add(DataType.getLoByte(resetTime))

        Log.writeHeader("setDspResetProcess")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' Sends &amp;H44, then every MAC item, every IP item and finally the streaming flag, taking
    ''' both list lengths as given. The Byte loop variables convert each element, so a value outside
    ''' 0 to 255 raises OverflowException before anything is sent.
    ''' </summary>
    Public Sub setMAC_IP_Address(ByVal macAddress As ArrayList, ByVal ipAddress As ArrayList, ByVal streamingEnabled As Boolean)
        Dim macByte, IpByte As Byte
        writePayload.Clear()
        writePayload.Add(&H44)

        For Each macByte In macAddress
            writePayload.Add(macByte)
        Next
        For Each IpByte In ipAddress
            writePayload.Add(IpByte)
        Next
        writePayload.Add(IIf(streamingEnabled = True, 1, 0))


        Log.writeHeader("setMAC_IP_Address")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    ''' <summary>
    ''' getPicture and setSplashScreen use this to switch streaming off and back on. Like every
    ''' command it clears writePayload, so it must not run while another payload is being built.
    ''' </summary>
    Public Sub setStreamingStatus(ByVal streamingEnabled As Boolean)
        writePayload.Clear()
        writePayload.Add(&H45)
        writePayload.Add(IIf(streamingEnabled = True, 1, 0))

        Log.writeHeader("setStreamingStatus")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    ''' <summary>
    ''' Four 16-bit values, one per mode, each high byte first, make a nine-item payload.
    ''' setFIDAllModes, setSKIMAllModes and setColourTempParameters use the same layout with their
    ''' own codes.
    ''' </summary>
    Public Sub setDynamicCalTimeout(ByVal mode0 As Integer, ByVal mode1 As Integer, ByVal mode2 As Integer, ByVal mode3 As Integer)

        writePayload.Clear()
        writePayload.Add(&H46)
        writePayload.Add(DataType.getHiByte(mode0))
        writePayload.Add(DataType.getLoByte(mode0))
        writePayload.Add(DataType.getHiByte(mode1))
        writePayload.Add(DataType.getLoByte(mode1))
        writePayload.Add(DataType.getHiByte(mode2))
        writePayload.Add(DataType.getLoByte(mode2))
        writePayload.Add(DataType.getHiByte(mode3))
        writePayload.Add(DataType.getLoByte(mode3))

        Log.writeHeader("setDynamicCalTimeout")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    ''' <summary>
    ''' Packs one long-or-short flag per mode into a bitmask, from mode 0 in bit 0 up to mode 3 in
    ''' bit 3. Modes 0 and 2 set to long give 1 Or 4 = 5.
    ''' </summary>
    Public Sub setIntegrationAllModes(ByVal mode0Long As Boolean, ByVal mode1Long As Boolean, ByVal mode2Long As Boolean, ByVal mode3Long As Boolean)
        Dim integrationModesInfo As Byte = 0

        writePayload.Clear()
        writePayload.Add(&H47)

        'Take the OR of the values: 1, 2, 4 & 8 

        integrationModesInfo = integrationModesInfo Or IIf(mode0Long = True, 1, 0)
        integrationModesInfo = integrationModesInfo Or IIf(mode1Long = True, 2, 0)
        integrationModesInfo = integrationModesInfo Or IIf(mode2Long = True, 4, 0)
        integrationModesInfo = integrationModesInfo Or IIf(mode3Long = True, 8, 0)
        writePayload.Add(integrationModesInfo)

        Log.writeHeader("setIntegrationAllModes")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    Public Sub setFIDAllModes(ByVal mode0 As Integer, ByVal mode1 As Integer, ByVal mode2 As Integer, ByVal mode3 As Integer)

        writePayload.Clear()
        writePayload.Add(&H48)
        writePayload.Add(DataType.getHiByte(mode0))
        writePayload.Add(DataType.getLoByte(mode0))
        writePayload.Add(DataType.getHiByte(mode1))
        writePayload.Add(DataType.getLoByte(mode1))
        writePayload.Add(DataType.getHiByte(mode2))
        writePayload.Add(DataType.getLoByte(mode2))
        writePayload.Add(DataType.getHiByte(mode3))
        writePayload.Add(DataType.getLoByte(mode3))

        Log.writeHeader("setFIDAllModes")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    Public Sub setSKIMAllModes(ByVal mode0 As Integer, ByVal mode1 As Integer, ByVal mode2 As Integer, ByVal mode3 As Integer)

        writePayload.Clear()
        writePayload.Add(&H49)
        writePayload.Add(DataType.getHiByte(mode0))
        writePayload.Add(DataType.getLoByte(mode0))
        writePayload.Add(DataType.getHiByte(mode1))
        writePayload.Add(DataType.getLoByte(mode1))
        writePayload.Add(DataType.getHiByte(mode2))
        writePayload.Add(DataType.getLoByte(mode2))
        writePayload.Add(DataType.getHiByte(mode3))
        writePayload.Add(DataType.getLoByte(mode3))

        Log.writeHeader("setSKIMAllModes")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    ''' <summary>
    ''' The byte is inverted relative to the argument: open True sends 0 and False sends 1.
    ''' </summary>
    Public Sub forceLensState(ByVal open As Boolean)

        writePayload.Clear()
        writePayload.Add(&H4F)
        writePayload.Add(IIf(open = True, 0, 1))

        Log.writeHeader("forceLensState")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    Public Sub resetHighestLensTemp()

        writePayload.Clear()
        writePayload.Add(&H50)

        Log.writeHeader("resetHighestLensTemp")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub eraseDspProgramMemory()

        writePayload.Clear()
        writePayload.Add(&H51)

        Log.writeHeader("EraseDspProgramMemory")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    Public Sub setColourTempParameters(ByVal tempWord0 As Integer, ByVal tempWord1 As Integer, ByVal tempWord2 As Integer, ByVal tempWord3 As Integer)

        writePayload.Clear()
        writePayload.Add(&H52)
        writePayload.Add(DataType.getHiByte(tempWord0))
        writePayload.Add(DataType.getLoByte(tempWord0))
        writePayload.Add(DataType.getHiByte(tempWord1))
        writePayload.Add(DataType.getLoByte(tempWord1))
        writePayload.Add(DataType.getHiByte(tempWord2))
        writePayload.Add(DataType.getLoByte(tempWord2))
        writePayload.Add(DataType.getHiByte(tempWord3))
        writePayload.Add(DataType.getLoByte(tempWord3))


        Log.writeHeader("setColourTempParameters")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
    End Sub

    ''' <summary>
    ''' Packs the two test flags into bits 0 and 1, so both enabled gives 3.
    ''' </summary>
    Public Sub setProductionTestModes(ByVal showMTFTest As Boolean, ByVal showSensitivityTest As Boolean)

        writePayload.Clear()
        writePayload.Add(&H53)
        Dim testModesInfo As Byte = 0

        'Take the OR of the values: 1, 2 

        testModesInfo = testModesInfo Or IIf(showMTFTest = True, 1, 0)
        testModesInfo = testModesInfo Or IIf(showSensitivityTest = True, 2, 0)
        writePayload.Add(testModesInfo)


        Log.writeHeader("setProductionTestModes")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    ''' <summary>
    ''' Sends the same &amp;HB as getAllTemperatures but returns nothing; the reply stays only in
    ''' readPayload.
    ''' </summary>
    Public Sub getAllTemperaturesTest()

        writePayload.Clear()
        writePayload.Add(&HB)

        Log.writeHeader("getAllTemperaturesTest")
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

#End Region

#Region "Python Image commands"

    ''' <summary>
    ''' Customer settings are read with &amp;H33 and factory settings with &amp;H32. The reply is
    ''' parsed into a new DisplaySettings object.
    ''' </summary>
    Public Function getDisplaySettings(ByVal customer As Boolean) As DisplaySettings
        Dim displaySettings As New DisplaySettings()
        writePayload.Clear()

        If customer = True Then
            writePayload.Add(&H33)
        Else
            writePayload.Add(&H32)
        End If
        Log.writeHeader("getDisplaySettings")

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)
        displaySettings.parse(readPayload)
        Return displaySettings

    End Function

    ''' <summary>
    ''' Customer writes use &amp;H29 and factory writes &amp;H13, followed by the settings items,
    ''' each converted to Integer by the loop. setSensitivityModeStatus feeds this the output of
    ''' DisplaySettings.compile.
    ''' </summary>
    Public Sub setDisplaySettings(ByVal customer As Boolean, ByRef dataList As ArrayList)
        writePayload.Clear()

        If customer = True Then
            writePayload.Add(&H29)
            Log.writeHeader("setDisplaySettings - Customer")
        Else
            writePayload.Add(&H13)
            Log.writeHeader("setDisplaySettings - Factory")
        End If
        For Each b As Integer In dataList
            writePayload.Add(b)
        Next
        usbIO.writeRead(writePayload, readPayload, 2, False, 1)


    End Sub

    ''' <summary>
    ''' Waits for ready, then saves with &amp;H30 for customer or &amp;H2F for factory.
    ''' </summary>
    Public Sub saveDisplaySettings(ByVal customer As Boolean)
        isDSPReady()
        writePayload.Clear()

        If customer = True Then
            Log.writeHeader("SaveDisplaySettings-Customer")

            writePayload.Add(&H30)
        Else
            Log.writeHeader("SaveDisplaySettings - Factory")
            writePayload.Add(&H2F)
        End If

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

    ''' <summary>
    ''' Restores with &amp;H16 for customer or &amp;H15 for factory. Unlike saveDisplaySettings, it
    ''' does not wait for ready first.
    ''' </summary>
    Public Sub restoreDisplayDefaults(ByVal customer As Boolean)
        writePayload.Clear()
        If customer = True Then
            writePayload.Add(&H16)
            Log.writeHeader("restoreDisplayDefaults - Customer")
        Else
            writePayload.Add(&H15)
            Log.writeHeader("restoreDisplayDefaults - Factory")
        End If

        usbIO.writeRead(writePayload, readPayload, 2, False, 1)

    End Sub

#End Region

#Region "Dynamic Setre Defaults"

    ''' <summary>
    ''' Turning on sets the four rates to 3, 15, 60 and 150, and turning off sets them all to zero.
    ''' Both paths go through setDynamicCalRate and so raise SaveSettingsPending.
    ''' </summary>
    Public Sub setDynamicCalOn(ByVal turnOn As Boolean)
        If turnOn Then
            Me.setDynamicCalRate(3, 15, 60, 150)
        Else
            Me.setDynamicCalRate(0, 0, 0, 0)
        End If
    End Sub


#End Region

#Region "IFF"


    ''' <summary>Reserve memory in the DSP for a splash screen. Once the DSP succesfully receives the 
    ''' command it will reset and reserve the memory. At this point
    ''' a byte stream of the logo shall be transmitted and stored 
    ''' in the Flash memory.</summary>
    ''' <remarks></remarks>
    Private Sub createSplashPayload(ByVal customSplash As Boolean, ByRef dataList As ArrayList)
        ' Call order matters here. The upload header and inner checksum are added first, usbIO
        ' then adds its splash header and footer, and only after that is the outer checksum taken,
        ' so it covers every item in the list, the inner checksum pair included.
        Dim addedCheckSum As Integer = 0
        Dim temp As Integer = 0

        'add the command header, IFF header and the unlock pass code
        createUploadwritePayload(customSplash, dataList)

        'now we must construct the header + command code in the payload array
        usbIO.addSplashHeader(10, dataList)

        'add the footer
        usbIO.addSplashFooter(dataList)

        'calculate the checksum
        For Each temp In dataList
            ' XOR over all entries: entries 1, 2 and 4 give 7, and the list then gets 7 and 255 -
            ' 7 = 248. For a checksum between 0 and 255, 255 minus it equals its bitwise
            ' complement.
            addedCheckSum = addedCheckSum Xor temp
        Next

        dataList.Add(addedCheckSum)
        dataList.Add(255 - addedCheckSum)

    End Sub

    ''' <summary>
    ''' Adds the data to be writtent into the SplashScreen and the header
    ''' Some details: 
    ''' The IFF header for the download file is:
    ''' "ND FF DD 2F ND"
    ''' ND - Zero
    ''' FF - file format ( CC =  download/splash image in the flash )
    ''' DD - destination address ( 2F = Splash Screen ) 
    ''' ET- executive type - Customer or Factory Calibration or Image?  
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub createUploadwritePayload(ByVal customSplash As Boolean, ByRef dataList As ArrayList)
        ' Inserts six items at the front of dataList in index order, shifting the image data to
        ' the right, so the list starts 00, CC, FF, 2F, FF and then 02 for a custom splash or 01
        ' otherwise.
        Dim addedCheckSum As Integer = 0
        Dim temp As Integer = 0


        'insert the command code
        dataList.Insert((0), &H0)

        dataList.Insert((1), &HCC)
        'file format CC -  splash image in the flash.
        dataList.Insert((2), &HFF)
        'destination address 2F = Splash screen  (08 = Factory calibration) (DD + = Image in the flash)
        dataList.Insert((3), &H2F)

        ' executive type - ?  Customer or Factory image

        dataList.Insert((4), &HFF)


        If (customSplash = True) Then
            dataList.Insert((5), &H2) 'ET = 02 - customer splash screen.
        Else
            dataList.Insert((5), &H1) 'ET = 01 - factory splash screen.

        End If

        ' This checksum covers the six header items and the image data but not the five trailer
        ' items appended next, because it is taken before they are added.
        For Each temp In dataList
            addedCheckSum = addedCheckSum Xor temp
        Next

        dataList.Add(&H0)
        dataList.Add(&H0)
        dataList.Add(&H0)
        dataList.Add(&HCC)  'signature for calibration or image (same as the file format above)
        dataList.Add(&HF0)
        ' The inner checksum is stored as the value and 255 minus it, and the outer checksum in
        ' createSplashPayload is computed over these too.
        dataList.Add(addedCheckSum)
        dataList.Add(255 - addedCheckSum)

    End Sub
#End Region

    'Check if usbIO was initialized
    Public Function isConnected() As Boolean
        ' True whenever a wrapper was passed to the constructor; it does not contact the device.
        Return (Not usbIO Is Nothing)
    End Function

    'Reset the write buffer
    Public Sub flushWriteBuffer()
        ' Both flush methods only forward to usbIO; setSplashScreen calls the read flush directly
        ' on usbIO before streaming.
        usbIO.flushWriteBuffer()
    End Sub

    Public Sub flushreadBuffer()
        usbIO.flushReadBuffer()
    End Sub


End Class
