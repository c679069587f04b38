Imports System.IO

Public Class UpdateCameraDefaults
    Dim testResult As Boolean

    Dim LocRM As Resources.ResourceManager = _
        New Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    ''' <summary>
    ''' Success reflects reading the whole file and Network applying every "IP" line.
    ''' </summary>
    Public Sub defaults()
        'Network
        testResult = loadNetworkSettingCSV()

        If testResult = True Then
            TIC.TicMessage.PopupMsgBox("Updated Defaults", 2000)
        Else
            TIC.TicMessage.PopupErrorMsgBox("Failed to Updated Defaults", 2000)
        End If
    End Sub

#Region "private method - set the network (sets class properties using passed in arraylist)"
    Private Function loadNetworkSettingCSV() As Boolean

        Dim objStreamReader As StreamReader = Nothing

        Try
            Dim allApplied As Boolean = True
            'Array to hold SPLIT.. values
            Dim IP As Array 'text for ip address segment of the ini file
            ' Each line is "KEY,value"; only the "IP" key is acted on in Network.
            Dim sPath As String = gui.WorkingDir & "\tordeLix_ip.ini"

            'Open ini file and begin reading it
            objStreamReader = New StreamReader(sPath)
            'Loop till can read no more
            Do While objStreamReader.Peek <> -1
                'Place line in to array
                IP = Split(objStreamReader.ReadLine, ",")
                ' A blank line splits to one empty field and is skipped. A non-empty line with no
                ' comma makes IP(1) throw, which ends the read and returns False.
                If IP(0) <> "" Then
                    'Pass network values from the file into set camera functions
                    If Not Network(IP, IP(1)) AndAlso IP(0) = "IP" Then
                        allApplied = False
                    End If

                End If
            Loop

            Return allApplied

        Catch exMain As Exception
            'Display error message on screen
            MsgBox(exMain.Message, MsgBoxStyle.Critical, "File Not Found")
            Return False
        Finally
            If objStreamReader IsNot Nothing Then
                objStreamReader.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' The camera's current MAC address and MPEG4 setting are read first and sent back unchanged,
    ''' so only the IP address changes.
    ''' </summary>
    Private Function Network(ByVal splitout As Array, ByVal paramSetting As String) As Boolean


        'Datatypes for class method
        Dim macaddresses As New ArrayList
        Dim DSPParams As DSPParameters

        Dim temparray2 As Array
        Dim iparray As New ArrayList
        Dim ipindex As Integer

        'CALL TO SET IP ADDRESS
        Select Case splitout(0)

            ' IP ADDRESS
            Case "IP"
                temparray2 = Split(paramSetting, ".")
                Try

                    'Create new object with current parameters from camera
                    DSPParams = New DSPParameters
                    DSPParams.refresh()

                    'Add any network changes to exisiting array, otherwise use current camera value
                    'for array object before executing action

                    macaddresses.Add(DSPParams.Mac_address_byte0_MSB)
                    macaddresses.Add(DSPParams.Mac_address_byte1)
                    macaddresses.Add(DSPParams.Mac_address_byte2)
                    macaddresses.Add(DSPParams.Mac_address_byte3)
                    macaddresses.Add(DSPParams.Mac_address_byte4)
                    macaddresses.Add(DSPParams.Mac_address_byte5_LSB)

                    ' CInt throws on a non-numeric part. That is not a SiLabsException, so it
                    ' reaches the caller's handler and the load returns False.
                    For ipindex = 0 To temparray2.Length - 1
                        iparray.Add(CInt(temparray2(ipindex)))
                    Next

                    ' At least four dotted parts are needed, or the index throws. Exit Function
                    ' here returns False.
                    If (iparray.Count > 4) Or (iparray(0) > 255) Or (iparray(1) > 255) Or (iparray(2) > 255) Or (iparray(3) > 255) _
                        Or (iparray(0) < 0) Or (iparray(1) < 0) Or (iparray(2) < 0) Or (iparray(3) < 0) Then
                        TicMessage.PopupErrorMsgBox("Error: Invalid IP address, range must be 0 - 255", 4000)
                        Exit Function
                    End If

                    TicCmdObj.setMAC_IP_Address(macaddresses, iparray, DSPParams.MPEG4StreamingVideo)

                    ' Sent after the address change so the new address is kept.
                    TicCmdObj.saveCurrentSettings()

                    Return True


                Catch ex As SiLabsException

                    ' A NAK means the camera rejected the values.
                    If ex.getReason = SiLabsException.Reason.NAK_RECEIVED Then
                        MsgBox("Value out of range.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                    Else
                        MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                    End If

                    Return False

                End Try

        End Select

    End Function
#End Region

End Class
