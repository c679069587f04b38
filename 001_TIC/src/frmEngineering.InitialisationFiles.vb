' Exports the form's display, colour, authorisation and temperature-unit settings to a user-chosen
' CSV file and the camera's current IP address to a fixed ini file in the working directory, then
' reads both back. Both writers share writeHeaderCSV for their header lines. Loading walks the CSV
' line by line, keeps the current group from "Group - ..." header rows until a "Group - End" row,
' and hands each row's label and setting to that group's handler, which matches the label text.
' The written labels and group headers come from control captions while the reader matches fixed
' strings, so a round trip needs the two to agree. The IP file is loaded only while loadIPaddress
' is True; a successful IP send sets it False.
Imports System.IO
Imports TicControlLibrary
Imports Utilities

Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form

    Private Enum CURSOR_POSITION
        NORTH
        SOUTH
        EAST
        WEST
    End Enum

#Region " Diagnostic Image "


    ''' <summary>
    ''' Gets the dead pixel list from TicCmdObj.getDeadPixelCount and reports elements 1 and 2 added
    ''' together as the count and element 3 as the group count, so output(1)=3 and output(2)=2 show
    ''' a count of 5. On a SiLabsException the text box shows the exception text instead.
    ''' </summary>
    Private Sub showDeadPixelSummary()
        txtDeadPixelSummary.Clear()
        ' Assigning SelectedText right after Clear inserts at the caret, so each later assignment
        ' appends to the summary.
        txtDeadPixelSummary.SelectedText = "DEAD PIXEL SUMMARY " & vbCr & vbCr
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim deadPixelCount As Integer
            Dim deadPixelGroupCount As Integer

            Dim output As ArrayList = TicCmdObj.getDeadPixelCount
            deadPixelCount = output(1) + output(2)
            deadPixelGroupCount = output(3)
            txtDeadPixelSummary.SelectedText = "Dead Pixel Count = " & deadPixelCount.ToString & vbCr
            txtDeadPixelSummary.SelectedText = "Dead Pixel Groups = " & deadPixelGroupCount.ToString
        Catch ex As SiLabsException
            txtDeadPixelSummary.Clear()
            txtDeadPixelSummary.SelectedText = ex.ToString
            Cursor.Current = Cursors.Default
        End Try
    End Sub
#End Region

#Region " Generate Initialisation file "
    ''' <summary>
    ''' The network file is written even when the camera settings dialog is cancelled, because the
    ''' two calls are independent.
    ''' </summary>
    Private Sub btnGenInitFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGenInitFile.Click
        generateCameraSettingCSV()
        generateNetworkSettingCSV()
    End Sub
    ''' <summary>
    ''' Writes one "label,value," row per control, using the control's caption as the label, inside
    ''' "Group - caption," and "Group - End," rows that loadCameraSettingCSV uses to pick the
    ''' handler.
    ''' </summary>
    Private Sub generateCameraSettingCSV()
        Dim camerInitFileSaveDialog As New SaveFileDialog()
        With camerInitFileSaveDialog
            ' Slicing after the dot gives DefaultExt "csv".
            .DefaultExt = ".csv".Substring(".csv".IndexOf(".") + 1)
            .FileName = ""
            .Filter = "Initialisation files (*.csv)|*.csv"
            .FilterIndex = 1
            .InitialDirectory = "C:\"
            .OverwritePrompt = True
            .Title = "Generate Initialisation File"
        End With
        If camerInitFileSaveDialog.ShowDialog() = DialogResult.OK Then
            Dim fileWrite As New StreamWriter(camerInitFileSaveDialog.FileName)
            writeHeaderCSV(fileWrite, camerInitFileSaveDialog.FileName)
            Dim i As Integer
            Dim len As Integer
            fileWrite.WriteLine()
            fileWrite.WriteLine("Parameter,Setting,Auto generated comment,")
            fileWrite.WriteLine()
            ' The header text comes from the group box caption, but the loader only recognises
            ' "Group - Show on Camera Display", so the caption must read exactly that.
            fileWrite.WriteLine("Group - " & grpShowOnCameraDisplay.Text & ",")
            ' Concatenating Checked writes "True" or "False", which the load handlers turn back
            ' into a Boolean when assigning Checked.
            fileWrite.Write(chDateTimeVisible.Text & "," & chDateTimeVisible.Checked & ",")
            fileWrite.WriteLine()
            fileWrite.Write(chSpotTempVisible.Text & "," & chSpotTempVisible.Checked & ",")
            fileWrite.WriteLine()
            fileWrite.Write(chAmbTempVisible.Text & "," & chAmbTempVisible.Checked & ",")
            fileWrite.WriteLine()
            fileWrite.Write(chTempBarVisible.Text & "," & chTempBarVisible.Checked & ",")
            fileWrite.WriteLine()
            fileWrite.Write(chSplash.Text & "," & chSplash.Checked & ",")
            fileWrite.WriteLine()
            fileWrite.Write(chUSDate.Text & "," & chUSDate.Checked & ",")
            fileWrite.WriteLine()
            fileWrite.Write(chZoomx2.Text & "," & chZoomx2.Checked & ",")
            fileWrite.WriteLine()
            ' A fixed row with a third-column note; no load handler has a case for "Zoom x4", so
            ' it is ignored on load.
            fileWrite.WriteLine("Zoom x4" & "," & False & ",NOT SUPPORTED,")
            fileWrite.WriteLine("Group - End,")

            fileWrite.WriteLine()
            fileWrite.WriteLine("Group - " & grpScreenColourSettings.Text & ",")
            ' The colour theme is stored as its selected index, followed by a third column that
            ' lists the choices as "0 - item", "1 - item" and so on.
            fileWrite.Write(lblColourTheme.Text & "," & cmbColourThemes.SelectedIndex)
            fileWrite.WriteLine("," & "0 - " & cmbColourThemes.Items.Item(0) & ",")
            len = cmbColourThemes.Items.Count
            ' Continuation rows start with ",," so their first field is empty and the loader skips
            ' them; with one item the loop runs zero times.
            For i = 1 To len - 1
                fileWrite.WriteLine(",," & Convert.ToString(i) & " - " & cmbColourThemes.Items.Item(i) & ",")
            Next
            fileWrite.WriteLine(lblBrightness.Text & "," & cmbBrightness.SelectedIndex & ",")
            ' Writes DisplaySettings.COLOUR.WHITE when index 0 is selected and BLACK for any other
            ' index, so the file holds only one of those two values.
            fileWrite.Write(lblTextColour.Text & "," & IIf(cmbTextColour.SelectedIndex = 0, DisplaySettings.COLOUR.WHITE, DisplaySettings.COLOUR.BLACK))
            fileWrite.WriteLine("," & "0 - " & cmbTextColour.Items.Item(0) & ",")
            len = cmbTextColour.Items.Count
            For i = 1 To len - 1
                fileWrite.WriteLine(",," & Convert.ToString(i) & " - " & cmbTextColour.Items.Item(i) & ",")
            Next
            fileWrite.WriteLine("Group - End,")


            fileWrite.WriteLine()
            fileWrite.WriteLine("Group - " & grpAuthorisation.Text & ",")
            fileWrite.Write(chAuthZoomx2.Text & "," & chAuthZoomx2.Checked & ",")
            fileWrite.WriteLine()
            fileWrite.Write("Zoom x4" & "," & False & ",NOT SUPPORTED,")
            fileWrite.WriteLine()
            fileWrite.Write(chAuthSpot.Text & "," & chAuthSpot.Checked & ",")
            fileWrite.WriteLine()
            fileWrite.Write(chAuthDate.Text & "," & chAuthDate.Checked & ",")
            fileWrite.WriteLine()
            fileWrite.Write(chAuthAmbient.Text & "," & chAuthAmbient.Checked & ",")
            fileWrite.WriteLine()
            fileWrite.Write(chModeSymbolAuthorisation.Text & "," & chModeSymbolAuthorisation.Checked & ",")
            fileWrite.WriteLine()
            fileWrite.Write(chIRColourSchemeAuthorisation.Text & "," & chIRColourSchemeAuthorisation.Checked & ",")
            fileWrite.WriteLine()
            fileWrite.WriteLine(chIRImageScrollAuthorisation.Text & "," & chIRImageScrollAuthorisation.Checked & ",")
            fileWrite.WriteLine("Group - End,")

            fileWrite.WriteLine()
            fileWrite.WriteLine("Group - Misc,")

            ' Units are stored as the word "Celsius" or "Fahrenheit" rather than as a flag.
            fileWrite.WriteLine(grpTempUnits.Text & "," & IIf(optCelUnits.Checked, "Celsius", "Fahrenheit") & ",")
            fileWrite.WriteLine("Group - End,")

            ' Closing flushes the buffered rows to disk.
            fileWrite.Close()

        End If
    End Sub
    ''' <summary>
    ''' Reads the camera's parameters with DSPParameters.refresh and writes the header plus a single
    ''' "IP,a.b.c.d," row to the fixed ini file in gui.WorkingDir, replacing any earlier file. A
    ''' SiLabsException is shown in a message box.
    ''' </summary>
    Private Sub generateNetworkSettingCSV()
        Dim dspParams As New DSPParameters
        Try
            dspParams.refresh()

            Dim deviceATReadone As String
            deviceATReadone = gui.WorkingDir & "\" & "tordeLix_ip.ini"
            Dim fileWrite As New StreamWriter(deviceATReadone)
            writeHeaderCSV(fileWrite, deviceATReadone)
            fileWrite.WriteLine()


            fileWrite.WriteLine("IP," & Convert.ToString(dspParams.IP_address_byte0_MSB) & "." & Convert.ToString(dspParams.IP_address_byte1) & "." & Convert.ToString(dspParams.IP_address_byte2) & "." & Convert.ToString(dspParams.IP_address_byte3_LSB) & ",")
            fileWrite.Close()
        Catch e As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(e.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Writes three header lines, each ending in a comma like every other row. The title uses the
    ''' name between the last backslash and the last dot, so "C:\cfg\cam1.csv" gives "cam1"; this
    ''' slicing depends on the name containing a dot after its last backslash.
    ''' </summary>
    Private Sub writeHeaderCSV(ByRef fileWrite As StreamWriter, ByVal fileName As String)
        Dim today As DateTime = DateTime.Now
        Dim begin, last As Integer
        begin = fileName.LastIndexOf("\") + 1
        last = fileName.LastIndexOf(".")
        fileWrite.WriteLine("Argus4 " & fileName.Substring(begin, last - begin) & " Initialisation file,")
        fileWrite.WriteLine("Copyright vellatix technologies (UK) limited (2007),")
        ' The timestamp uses DateTime's default string form for the current culture.
        fileWrite.WriteLine("Generated " & today & ",")
    End Sub
#End Region

#Region " Load Initialisation File "
    ''' <summary>
    ''' Camera settings always load first; the IP file follows only while loadIPaddress is True, and
    ''' Network sets it False after a successful send, so later loads skip the IP until something
    ''' sets it True again.
    ''' </summary>
    Private Sub btnLoadInitFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLoadInitFile.Click
        loadCameraSettingCSV()
        If loadIPaddress = True Then
            loadNetworkSettingCSV()
        End If
    End Sub
    ''' <summary>
    ''' Matches the row label against fixed captions and ignores anything else, including the group
    ''' header row itself. The "True" or "False" text is converted implicitly when assigned to
    ''' Checked, and any other text throws.
    ''' </summary>
    Private Sub ShowOnCameraDisplay(ByVal splitout As Array, ByVal paramSetting As String)
        Select Case splitout(0)
            Case "Date and Time"
                chDateTimeVisible.Checked = paramSetting
            Case "Spot Temperature Sensor"
                chSpotTempVisible.Checked = paramSetting
            Case "Ambient Temperature Sensor"
                chAmbTempVisible.Checked = paramSetting
            Case "Training Bar"
                chTempBarVisible.Checked = paramSetting
            Case "Custom Splash"
                chSplash.Checked = paramSetting
            Case "US Date Format"
                chUSDate.Checked = paramSetting
            Case "Zoom x2 Enable"
                chZoomx2.Checked = paramSetting
        End Select
    End Sub
    ''' <summary>
    ''' "Date and Time" also appears in ShowOnCameraDisplay; the group state in loadCameraSettingCSV
    ''' decides which check box a row reaches.
    ''' </summary>
    Private Sub Authorisation(ByVal splitout As Array, ByVal paramSetting As String)
        Select Case splitout(0)
            Case "Zoom x2"
                chAuthZoomx2.Checked = paramSetting
            Case "Spot Function"
                chAuthSpot.Checked = paramSetting
            Case "Date and Time"
                chAuthDate.Checked = paramSetting
            Case "Ambient Function"
                chAuthAmbient.Checked = paramSetting
            Case "Mode Symbol"
                chModeSymbolAuthorisation.Checked = paramSetting
            Case "IR Colour Scheme"
                chIRColourSchemeAuthorisation.Checked = paramSetting
            Case "IR Image Scroll"
                chIRImageScrollAuthorisation.Checked = paramSetting
        End Select
    End Sub
    ''' <summary>
    ''' The setting is converted to an integer index and must lie within the combo box's item range,
    ''' or the SelectedIndex assignment throws.
    ''' </summary>
    Private Sub ScreenColourSettings(ByVal splitout As Array, ByVal paramSetting As String)
        Select Case splitout(0)
            Case "Colour Theme"
                cmbColourThemes.SelectedIndex = paramSetting
            Case "Brightness"
                cmbBrightness.SelectedIndex = paramSetting
            Case "Text Colour"
                cmbTextColour.SelectedIndex = paramSetting
        End Select
    End Sub
    ''' <summary>
    ''' Only the exact text "Celsius" selects Celsius; any other value selects Fahrenheit. Both
    ''' option buttons are set explicitly.
    ''' </summary>
    Private Sub otherOptions(ByVal splitout As Array, ByVal paramSetting As String)
        Select Case splitout(0)
            Case "Temperature Units"
                If paramSetting = "Celsius" Then
                    optCelUnits.Checked = True
                    optFahrUnits.Checked = False
                Else
                    optCelUnits.Checked = False
                    optFahrUnits.Checked = True
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Acts only on an "IP" row. It reads the camera's current MAC address and MPEG4 streaming
    ''' setting so they are sent back unchanged with the new IP, checks the address, sends it and
    ''' saves it on the camera.
    ''' </summary>
    Private Sub Network(ByVal splitout As Array, ByVal paramSetting As String)
        Dim dspParams As DSPParameters
        Dim MAC_Address As New ArrayList()
        Dim IP_Address As New ArrayList
        Select Case splitout(0)
            Case "IP"
                splitout = Split(paramSetting, ".")
                Try
                    Cursor.Current = Cursors.WaitCursor
                    dspParams = New DSPParameters()

                    dspParams.refresh()
                    MAC_Address.Add(dspParams.Mac_address_byte0_MSB)
                    MAC_Address.Add(dspParams.Mac_address_byte1)
                    MAC_Address.Add(dspParams.Mac_address_byte2)
                    MAC_Address.Add(dspParams.Mac_address_byte3)
                    MAC_Address.Add(dspParams.Mac_address_byte4)
                    MAC_Address.Add(dspParams.Mac_address_byte5_LSB)
                    Dim i As Integer
                    For i = 0 To splitout.Length - 1
                        ' CInt throws on a non-numeric part. Each part must be 0 to 255, and
                        ' no more than four parts are sent.
                        IP_Address.Add(CInt(splitout(i)))
                    Next
                    If IP_Address.Count > 4 Or _
                        IP_Address(0) > 255 Or _
                        IP_Address(1) > 255 Or _
                        IP_Address(2) > 255 Or _
                        IP_Address(3) > 255 Or _
                        IP_Address(0) < 0 Or IP_Address(1) < 0 Or IP_Address(2) < 0 Or IP_Address(3) < 0 Then
                        PopupErrorMsgBox("Error: Invalid IP address, range must be 0 - 255", 4000)
                        Exit Sub
                    End If
                    ' MAC, IP and streaming flag go out in one command.
                    TicCmdObj.setMAC_IP_Address(MAC_Address, IP_Address, dspParams.MPEG4StreamingVideo)
                    ' Persists the new address on the camera; the popup says it applies from the
                    ' next power-up.
                    TicCmdObj.saveCurrentSettings()
                    Cursor.Current = Cursors.Default
                    loadIPaddress = False

                    PopupMsgBox("Saved" & vbCrLf & "These changes will take effect at next Camera power up.", 4000)
                Catch e As SiLabsException
                    Cursor.Current = Cursors.Default
                    ' A NAK from the camera is reported as an out-of-range value; any other reason
                    ' shows the full exception text.
                    If e.getReason = SiLabsException.Reason.NAK_RECEIVED Then
                        MsgBox("Value out of range.", MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                    Else
                        MsgBox(e.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                    End If
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Keeps the current group name in parameter. A "Group - End" row clears it, and while it is
    ''' empty only the four known group headers set it, so rows under an unknown group are skipped.
    ''' Lines whose first field is empty, such as blank lines and option lists, are skipped.
    ''' </summary>
    Private Sub loadCameraSettingCSV()
        Dim camerInitFileOpenDialog As New OpenFileDialog
        Dim parameter As String = ""
        Dim str1 As String
        Dim str2 As String
        With camerInitFileOpenDialog
            .DefaultExt = ".csv".Substring(".csv".IndexOf(".") + 1)
            .FileName = ""
            .Filter = "Initialisation files (*.csv)|*.csv"
            .FilterIndex = 1
            .InitialDirectory = "C:\"
            .Title = "Load Initialisation File"
        End With
        If camerInitFileOpenDialog.ShowDialog() = DialogResult.OK Then
            Dim fileread As New StreamReader(camerInitFileOpenDialog.FileName)
            Try
            str2 = ""
            While fileread.Peek <> -1
                str2 = fileread.ReadLine()
                ' Every row the writer produces ends in a comma, so even "Group - Misc," splits
                ' into two fields and splitout(1) exists.
                Dim splitout As Array = Split(str2, ",")
                If splitout(0) <> "" Then
                    If splitout(0) = "Group - End" Then
                        parameter = ""
                    ElseIf parameter = "" Then
                        str1 = splitout(0)
                        If str1 = "Group - Show on Camera Display" Then
                            parameter = splitout(0)
                        ElseIf str1 = "Group - Screen Colour Settings" Then
                            parameter = splitout(0)
                        ElseIf str1 = "Group - Authorisation" Then
                            parameter = splitout(0)
                        ElseIf str1 = "Group - Misc" Then
                            parameter = splitout(0)
                        End If
                    End If
                    ' The header row itself also reaches its handler, where its label matches no
                    ' case and does nothing.
                    If parameter = "Group - Show on Camera Display" Then
                        ShowOnCameraDisplay(splitout, splitout(1))
                    ElseIf parameter = "Group - Screen Colour Settings" Then
                        ScreenColourSettings(splitout, splitout(1))
                    ElseIf parameter = "Group - Authorisation" Then
                        Authorisation(splitout, splitout(1))
                    ElseIf parameter = "Group - Misc" Then
                        otherOptions(splitout, splitout(1))
                    End If
                End If
            End While
            Finally
            ' The reader is closed even when a handler throws; the exception then still leaves
            ' this method.
            fileread.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Sends every line whose first field is not empty to Network, which acts only on the "IP" row;
    ''' the header lines end in commas, so splitout(1) exists for them too. Any exception, not only
    ''' a missing file, is shown under the "File Not Found" title.
    ''' </summary>
    Private Sub loadNetworkSettingCSV()
        Dim location As String
        Dim parameter As String = ""
        Dim str1 As String
        Dim fileread As StreamReader = Nothing
        Try
            location = gui.WorkingDir & "\tordeLix_ip.ini"
            fileread = New StreamReader(location)
            While fileread.Peek <> -1
                str1 = fileread.ReadLine()
                Dim splitout As Array = Split(str1, ",")
                If splitout(0) <> "" Then
                    Network(splitout, splitout(1))
                End If
            End While
        Catch excpt As Exception
            MsgBox(excpt.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "File Not Found")
        Finally
            ' fileread stays Nothing when opening the file failed, so it is closed only when it
            ' was opened.
            If fileread IsNot Nothing Then
                fileread.Close()
            End If
        End Try
    End Sub
#End Region

End Class
