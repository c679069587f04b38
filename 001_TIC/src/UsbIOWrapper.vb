''' <summary>
''' Frames TicCommands' requests for the camera and takes the data bytes out of its replies, over one
''' UsbConnection. A frame is DLE STX, message id, length (2 bytes, high first), type, data, DLE ETX,
''' then the checksum pair: the XOR of all earlier bytes and 255 - XOR. The length counts the type
''' and the data. A request's type is ENQ and its data starts with the command code; a reply carries
''' its request's message id and, at TYPE_POSITION, ACK_CHARACTER or NAK_CHARACTER. On the link a DLE
''' from the message id to the end of the data goes twice (byte stuffing), so DLE ETX only ends a
''' frame; a splash frame written in pass-through goes as built.
''' </summary>
Public Class UsbIOWrapper

    Private Const DLE As Integer = &H10
    Private Const STX As Integer = &H2
    Private Const ETX As Integer = &H3
    Private Const ENQ As Integer = &H5
    Private Const ACK_CHARACTER As Integer = &H6
    Private Const NAK_CHARACTER As Integer = &H15
    Private Const TYPE_POSITION As Integer = 5
    ' The most bytes one reply may take on the link; a picture stuffed throughout still fits.
    Private Const MAX_DATA_LENGTH As Integer = 80000

    Private usbConn As UsbConnection
    Private messageId As Integer
    Private received As New ArrayList
    Private receivedPos, receivedCount As Integer
    Private progressCount As Integer

    Public Sub New(ByVal usbConn As UsbConnection)
        Me.usbConn = usbConn
    End Sub

    Public Sub setBaud(ByVal baud As Integer)
        usbConn.setBaud(baud)
    End Sub

    ''' <summary>
    ''' Sends write (command code first) as the next message, then reads the reply as readData does.
    ''' </summary>
    Public Sub writeRead(ByRef write As ArrayList, ByRef read As ArrayList, ByVal timeOut As Integer, ByVal progress As Boolean, ByVal expectedBytes As Integer)
        Dim frame As New ArrayList(write)
        Dim link As New ArrayList
        Dim checksum As Integer = 0

        messageId = (messageId + 1) And &HFF
        frame.RemoveAt(0)
        addSplashHeader(write(0), frame)
        addSplashFooter(frame)
        For i As Integer = 0 To frame.Count - 1
            checksum = checksum Xor frame(i)
            If frame(i) = DLE AndAlso i >= 2 AndAlso i < frame.Count - 2 Then link.Add(DLE)
            link.Add(frame(i))
        Next
        link.Add(checksum)
        link.Add(255 - checksum)

        usbConn.flushReadBuffer()
        writeDataSegment(link, 0)
        readData(read, timeOut, progress, expectedBytes)
    End Sub

    ''' <summary>
    ''' Reads the reply to the last message and puts its data bytes alone into read. timeOut is how
    ''' many seconds (at least one) the camera may stay silent. Where progress is True, the data bytes
    ''' received, up to expectedBytes, are added to the main window's progress bar as they come. A
    ''' footer before the data the length announces gives READ_EXPECTED_FOOTER; anything else where
    ''' the footer belongs gives INCORRECT_FOOTER_RECEIVED.
    ''' </summary>
    Public Sub readData(ByRef read As ArrayList, ByVal timeOut As Integer, ByVal progress As Boolean, ByVal expectedBytes As Integer)
        Dim frame As New ArrayList
        Dim length, shown As Integer
        Dim checksum As Integer = 0

        received.Clear()
        receivedPos = 0
        receivedCount = 0
        read.Clear()
        If nextByte(timeOut) <> DLE OrElse nextByte(timeOut) <> STX Then Throw New SiLabsException(SiLabsException.Reason.INCORRECT_HEADER_RECEIVED)
        frame.AddRange(New Integer() {DLE, STX})
        ' message id, length and type
        For i As Integer = 1 To 4
            frame.Add(nextData(timeOut))
        Next
        length = frame(3) * 256 + frame(4)
        For i As Integer = 2 To length
            read.Add(nextData(timeOut))
            If progress AndAlso (read.Count Mod 1000 = 0 OrElse i = length) Then
                addProgress(Math.Min(read.Count, expectedBytes) - shown)
                shown = Math.Min(read.Count, expectedBytes)
            End If
        Next
        If nextByte(timeOut) <> DLE OrElse nextByte(timeOut) <> ETX Then Throw New SiLabsException(SiLabsException.Reason.INCORRECT_FOOTER_RECEIVED)

        frame.AddRange(read)
        frame.AddRange(New Integer() {DLE, ETX})
        For Each b As Integer In frame
            checksum = checksum Xor b
        Next
        If nextByte(timeOut) <> checksum OrElse nextByte(timeOut) <> 255 - checksum Then Throw New SiLabsException(SiLabsException.Reason.INCORRECT_CHECKSUM_RECEIVED)
        If frame(2) <> messageId Then Throw New SiLabsException(SiLabsException.Reason.INCORRECT_MESSAGE_ID_RECEIVED)
        If frame(TYPE_POSITION) = NAK_CHARACTER Then Throw New SiLabsException(SiLabsException.Reason.NAK_RECEIVED)
        If frame(TYPE_POSITION) <> ACK_CHARACTER Then Throw New SiLabsException(SiLabsException.Reason.INCORRECT_HEADER_RECEIVED)
    End Sub

    ''' <summary>The next byte from the link, waiting up to timeOut seconds for one.</summary>
    Private Function nextByte(ByVal timeOut As Integer) As Integer
        Dim waited As Stopwatch = Stopwatch.StartNew()

        While receivedPos = received.Count
            If usbConn.getReadQueueLength() > 0 Then
                received.Clear()
                receivedPos = 0
                usbConn.readData(received)
            ElseIf waited.ElapsedMilliseconds > Math.Max(timeOut, 1) * 1000 Then
                Throw New SiLabsException(SiLabsException.Reason.READ_TIME_OUT)
            Else
                Threading.Thread.Sleep(1)
            End If
        End While
        receivedCount += 1
        If receivedCount > MAX_DATA_LENGTH Then Throw New SiLabsException(SiLabsException.Reason.READ_BYTE_LIMIT_REACHED)
        receivedPos += 1
        Return received(receivedPos - 1)
    End Function

    ''' <summary>The next byte between header and footer, where DLE DLE stands for one DLE.</summary>
    Private Function nextData(ByVal timeOut As Integer) As Integer
        Dim b As Integer = nextByte(timeOut)

        If b <> DLE Then Return b
        b = nextByte(timeOut)
        If b = ETX Then Throw New SiLabsException(SiLabsException.Reason.READ_EXPECTED_FOOTER)
        If b <> DLE Then Throw New SiLabsException(SiLabsException.Reason.BYTE_STUFFING_ERROR_RECEIVED)
        Return DLE
    End Function

    Private Sub addProgress(ByVal count As Integer)
        Dim bar As ProgressBar = GuiFactory.getInstance.getProgressBar()

        progressCount = count
        If bar.InvokeRequired Then bar.Invoke(New MethodInvoker(AddressOf addProgressOnBar)) Else addProgressOnBar()
    End Sub

    ''' <summary>Adds progressCount to the status bar's progress bar, on the thread that owns it.</summary>
    Private Sub addProgressOnBar()
        Dim bar As ProgressBar = GuiFactory.getInstance.getProgressBar()

        bar.Value = Math.Min(bar.Maximum, bar.Value + progressCount)
    End Sub

    ''' <summary>Writes list to the link as it is, and to the log while it is enabled; bytesWritten gives how many bytes went.</summary>
    Public Sub writeDataSegment(ByRef list As ArrayList, ByRef bytesWritten As Integer)
        Log.write(String.Join(" ", list.ToArray()))
        bytesWritten = usbConn.writeData(list)
        If bytesWritten < list.Count Then Throw New SiLabsException(SiLabsException.Reason.NOT_ALL_DATA_REQUESTED_WAS_WRITTEN)
    End Sub

    ''' <summary>Puts the header, ENQ and the command code in front of list, under the current message id.</summary>
    Public Sub addSplashHeader(ByVal command As Integer, ByRef list As ArrayList)
        Dim length As Integer = list.Count + 2
        list.InsertRange(0, New Integer() {DLE, STX, messageId, length >> 8, length And &HFF, ENQ, command})
    End Sub

    Public Sub addSplashFooter(ByRef list As ArrayList)
        list.Add(DLE)
        list.Add(ETX)
    End Sub

    Public Sub flushReadBuffer()
        usbConn.flushReadBuffer()
    End Sub

    Public Sub flushWriteBuffer()
        usbConn.flushWriteBuffer()
    End Sub

    ''' <summary>Closes the link; the camera then counts as disconnected.</summary>
    Public Sub dispose()
        Try
            usbConn.close()
        Finally
            ConnectionState.CurrentState = ConnectionState.State.disconnected
        End Try
    End Sub

End Class
