' Stand-in for the SiLabs USBXpress driver (SiUSBXp.dll) and its device-notification registration,
' neither of which can be had here. SiUsbXp holds the driver calls UsbSiLabs makes, with the driver's
' status codes; the device behind it is the stand-in Camera (Camera.vb). SilabsReg takes the window
' that RegisterHidNotification registers and posts WM_DEVICECHANGE to it when the camera is plugged
' in or unplugged, as Windows would.
'
' Plugging and unplugging:
' - Camera.Plug() and Camera.Unplug() (namespace UsbRegistration), e.g. from tests;
' - the file camera.unplugged in the working folder: creating it unplugs the camera, deleting it
'   plugs the camera back in (checked twice a second once a window is registered);
' - the environment variable TIC_CAMERA_UNPLUGGED=1, or that file being there at start, starts the
'   camera unplugged.
' While unplugged, SI_Open gives SI_DEVICE_NOT_FOUND; a handle opened before the camera was
' unplugged gives SI_INVALID_HANDLE for all but SI_Close.

Namespace UsbRegistration

    Public Class SiUsbXp

        Public Const SI_SUCCESS As Integer = &H0
        Public Const SI_DEVICE_NOT_FOUND As Integer = &HFF
        Public Const SI_INVALID_HANDLE As Integer = &H1
        Public Const SI_INVALID_PARAMETER As Integer = &H6
        Public Const SI_INVALID_BAUDRATE As Integer = &H9
        Public Const SI_RETURN_VID As Integer = 3
        Public Const SI_RETURN_PID As Integer = 4
        Public Const SI_RX_EMPTY As Integer = 0
        Public Const SI_RX_READY As Integer = 2

        ' One device, opened by one handle at a time; 0 when none is open. live is False once unplugged.
        Private Shared openHandle, lastHandle As Integer
        Private Shared live As Boolean

        Public Shared Function SI_GetNumDevices(ByRef numDevices As Integer) As Integer
            numDevices = If(Camera.Plugged, 1, 0)
            Return SI_SUCCESS
        End Function

        ''' <summary>The vendor and product ids as 4 hex digits, as a CP210x set up for the camera gives them.</summary>
        Public Shared Function SI_GetProductString(ByVal device As Integer, ByVal text As StringBuilder, ByVal options As Integer) As Integer
            If device <> 0 OrElse Not Camera.Plugged Then Return SI_DEVICE_NOT_FOUND
            text.Length = 0
            Select Case options
                Case SI_RETURN_VID : text.Append("0fd3")
                Case SI_RETURN_PID : text.Append("0100")
                Case Else : Return SI_INVALID_PARAMETER
            End Select
            Return SI_SUCCESS
        End Function

        Public Shared Function SI_Open(ByVal device As Integer, ByRef handle As IntPtr) As Integer
            SyncLock Camera.Sync
                If device <> 0 OrElse Not Camera.Plugged Then Return SI_DEVICE_NOT_FOUND
                lastHandle += 1
                openHandle = lastHandle
                live = True
                handle = New IntPtr(openHandle)
            End SyncLock
            Return SI_SUCCESS
        End Function

        Public Shared Function SI_Close(ByVal handle As IntPtr) As Integer
            SyncLock Camera.Sync
                If openHandle = 0 OrElse handle.ToInt32 <> openHandle Then Return SI_INVALID_HANDLE
                openHandle = 0
            End SyncLock
            Return SI_SUCCESS
        End Function

        Public Shared Function SI_Write(ByVal handle As IntPtr, ByVal buffer As Byte(), ByVal bytesToWrite As Integer, ByRef bytesWritten As Integer) As Integer
            SyncLock Camera.Sync
                If Not isOpen(handle) Then Return SI_INVALID_HANDLE
                Camera.receive(buffer, bytesToWrite)
                bytesWritten = bytesToWrite
            End SyncLock
            Return SI_SUCCESS
        End Function

        ''' <summary>Returns at once with what is queued, up to bytesToRead.</summary>
        Public Shared Function SI_Read(ByVal handle As IntPtr, ByVal buffer As Byte(), ByVal bytesToRead As Integer, ByRef bytesReturned As Integer) As Integer
            SyncLock Camera.Sync
                If Not isOpen(handle) Then Return SI_INVALID_HANDLE
                bytesReturned = Math.Min(bytesToRead, Camera.ToPc.Count)
                For i As Integer = 0 To bytesReturned - 1
                    buffer(i) = Camera.ToPc.Dequeue()
                Next
            End SyncLock
            Return SI_SUCCESS
        End Function

        Public Shared Function SI_CheckRXQueue(ByVal handle As IntPtr, ByRef numBytesInQueue As Integer, ByRef queueStatus As Integer) As Integer
            SyncLock Camera.Sync
                If Not isOpen(handle) Then Return SI_INVALID_HANDLE
                numBytesInQueue = Camera.ToPc.Count
                queueStatus = If(numBytesInQueue > 0, SI_RX_READY, SI_RX_EMPTY)
            End SyncLock
            Return SI_SUCCESS
        End Function

        ''' <summary>The camera takes each write at once, so only the receive side holds anything.</summary>
        Public Shared Function SI_FlushBuffers(ByVal handle As IntPtr, ByVal flushTransmit As Byte, ByVal flushReceive As Byte) As Integer
            SyncLock Camera.Sync
                If Not isOpen(handle) Then Return SI_INVALID_HANDLE
                If flushReceive <> 0 Then Camera.ToPc.Clear()
            End SyncLock
            Return SI_SUCCESS
        End Function

        Public Shared Function SI_SetBaudRate(ByVal handle As IntPtr, ByVal baudRate As Integer) As Integer
            If Not isOpen(handle) Then Return SI_INVALID_HANDLE
            Return If(baudRate >= 300 AndAlso baudRate <= 921600, SI_SUCCESS, SI_INVALID_BAUDRATE)
        End Function

        Friend Shared Sub unplugged()
            live = False
        End Sub

        Private Shared Function isOpen(ByVal handle As IntPtr) As Boolean
            Return live AndAlso openHandle <> 0 AndAlso handle.ToInt32 = openHandle
        End Function

    End Class

    Public Class SilabsReg

        Public Const WM_DEVICECHANGE As Integer = &H219
        Friend Const DBT_DEVICEARRIVAL As Integer = &H8000
        Friend Const DBT_DEVICEREMOVECOMPLETE As Integer = &H8004
        Private Const DBT_DEVTYP_DEVICEINTERFACE As Integer = 5
        Friend Const CONTROL_FILE As String = "camera.unplugged"

        Private Shared window As IntPtr
        Private Shared watch As Threading.Timer
        Private Shared fileThere As Boolean

        ''' <summary>Device changes go to this window from now on.</summary>
        Public Shared Sub RegisterHidNotification(ByVal handle As IntPtr)
            window = handle
            If watch Is Nothing Then
                fileThere = IO.File.Exists(CONTROL_FILE)
                watch = New Threading.Timer(AddressOf checkFile, Nothing, 500, 500)
            End If
        End Sub

        Private Shared Sub checkFile(ByVal state As Object)
            If IO.File.Exists(CONTROL_FILE) = fileThere Then Return
            fileThere = Not fileThere
            If fileThere Then Camera.Unplug() Else Camera.Plug()
        End Sub

        ''' <summary>
        ''' Runs the registered window's WndProc with WM_DEVICECHANGE on its UI thread, LParam pointing
        ''' at a DEV_BROADCAST_HDR (dbch_size, dbch_devicetype, dbch_reserved) for a device interface.
        ''' </summary>
        Friend Shared Sub post(ByVal wParam As Integer)
            Dim target As Control = Control.FromHandle(window)
            If target Is Nothing OrElse Not target.IsHandleCreated Then Return
            target.BeginInvoke(New MethodInvoker(
                Sub()
                    Dim header As IntPtr = Marshal.AllocHGlobal(12)
                    Marshal.WriteInt32(header, 0, 12)
                    Marshal.WriteInt32(header, 4, DBT_DEVTYP_DEVICEINTERFACE)
                    Marshal.WriteInt32(header, 8, 0)
                    Try
                        GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target,
                            New Object() {Message.Create(window, WM_DEVICECHANGE, New IntPtr(wParam), header)})
                    Finally
                        Marshal.FreeHGlobal(header)
                    End Try
                End Sub))
        End Sub

    End Class

End Namespace
