' Form that shows and edits a connected camera's display and network settings. On load it fills
' the combos, then reads two DisplaySettings objects through Notify.TicCmdObj: the factory set
' decides which checkboxes are enabled, and the customer set supplies their values. Saving copies
' the controls back into the shared custSettings object, sends and saves it, and writes the IP
' address only when the network box is ticked. Restore Defaults resets the device, then reloads
' the form from what the device reports. The combos map directly between SelectedIndex and stored
' values, so the order in which items are added matters.
#Region "Imports"

Imports System.Windows.Forms
Imports System.Resources
Imports System.ComponentModel
Imports System.Drawing
Imports System
Imports TIC.TicControlLibrary
#End Region

Public Class frmCustomerSettings

    ''' <summary>
    ''' Customer display settings, filled by getDisplaySettings(True) on load and after a restore.
    ''' applySettings overwrites its fields in place, so any field the form does not set keeps the
    ''' value last read from the device.
    ''' </summary>
    Dim custSettings As New DisplaySettings
    ''' <summary>
    ''' Factory display settings, read once on load. Only its authorisation flags are used, to
    ''' enable or disable checkboxes.
    ''' </summary>
    Dim factSettings As New DisplaySettings
    Dim LocRM As New Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        Dim i As Integer
        ' Items go in from 0 to 255 in order, so each combo's SelectedIndex equals the IP byte
        ' value. readNetworkSettings and writeNetworkSettings rely on this, for example index 192
        ' means byte 192.
        For i = 0 To 255
            cmbIPaddress_byte0_MSB.Items.Add(i)
            cmbIPaddress_byte1.Items.Add(i)
            cmbIPaddress_byte2.Items.Add(i)
            cmbIPaddress_byte3_LSB.Items.Add(i)
        Next
        ' Starting value only; iniSettings replaces it with the device's unit once settings are
        ' read.
        optCelUnits.Checked = True


    End Sub

    Private Sub frmCustomerSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'NOTE: Translations to be taken from strings (if defined) or LocRM.GetString("xxxx")(if no corresponding string has been defined)
        grpShowOnCameraDisplay.Text = LocRM.GetString("ShowOnCameraDisplay")
        chAmbTempVisible.Text = LocRM.GetString("StatusReportAmbientSensor")
        chModeSymbolVisible.Text = LocRM.GetString("chModeSymbolVisible")
        chSplash.Text = LocRM.GetString("StatusReportCustomSplash")
        chDateTimeVisible.Text = LocRM.GetString("StatusReportTimeDate")
        chSpotTempVisible.Text = LocRM.GetString("StatusReportSpotSensor")
        chTempBarVisible.Text = LocRM.GetString("StatusReportTempBar")
        chUSDate.Text = LocRM.GetString("StatusReportDateFormat")
        grpZoomFeature.Text = LocRM.GetString("grpZoomFeature")
        chZoomx2.Text = LocRM.GetString("chZoomx2")
        grpScrnColourSettings.Text = LocRM.GetString("grpScrnColourSettings")
        lblColourTheme.Text = LocRM.GetString("StatusReportColScheme")
        lblTextColour.Text = LocRM.GetString("StatusReportTextColour")
        lblBrightness.Text = LocRM.GetString("lblBrightness")
        grpTempUnits.Text = LocRM.GetString("StatusReportTempUnits")
        optCelUnits.Text = LocRM.GetString("StatusReportTempUnitsCel")
        optFahrUnits.Text = LocRM.GetString("StatusReportTempUnitsFahr")
        grpNetwork.Text = LocRM.GetString("grpNetwork")
        chNetwork.Text = LocRM.GetString("chNetwork")
        chMPEG4StreamingVideo.Text = LocRM.GetString("chMPEG4StreamingVideo")
        lblIPAddress.Text = LocRM.GetString("lblIPAddress")
        btnSaveSettings.Text = LocRM.GetString("btnSaveSettings")
        btnRestoreDefaults.Text = LocRM.GetString("btnRestoreDefaults")
        ' Must run before iniSettings, which sets SelectedIndex on these combos and needs their
        ' items to exist already.
        initialiseCombos()
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The customer set (True) and factory set (False) are both fetched before
            ' iniAuthorisation, which reads factSettings.
            custSettings = Notify.TicCmdObj.getDisplaySettings(True)
            factSettings = Notify.TicCmdObj.getDisplaySettings(False)
            iniAuthorisation()
            iniSettings()
            Cursor.Current = Cursors.Default
        Catch ex As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            ' If reading fails, the whole panel is disabled so half-filled defaults cannot be
            ' saved back to the camera.
            panelSettings.Enabled = False
        End Try
    End Sub

    ''' <summary>
    ''' Fetches fresh DSP parameters and shows the camera's current IP bytes and streaming flag.
    ''' Each byte is used directly as a combo index, so it must be in the range 0 to 255.
    ''' </summary>
    Private Sub readNetworkSettings()
        Dim dspParams As New DSPParameters
        dspParams.refresh()

        cmbIPaddress_byte0_MSB.SelectedIndex = dspParams.IP_address_byte0_MSB
        cmbIPaddress_byte1.SelectedIndex = dspParams.IP_address_byte1
        cmbIPaddress_byte2.SelectedIndex = dspParams.IP_address_byte2
        cmbIPaddress_byte3_LSB.SelectedIndex = dspParams.IP_address_byte3_LSB
        chMPEG4StreamingVideo.Checked = dspParams.MPEG4StreamingVideo
    End Sub

    Private Sub initialiseCombos()
        'Adding colour thems into the combo list
        Dim aryColours As Array
        Dim clrPlt As New ColourPalette
        Dim dispObj As New DisplaySettings

        ' Themes are added in enum order. iniSettings and applySettings cast between the theme
        ' value and SelectedIndex, which only matches if the enum values run 0, 1, 2 and so on in
        ' this order.
        aryColours = System.Enum.GetValues(GetType(ColourPalette.COLOUR_THEMES))
        Dim colTheme As Integer
        Dim textColour As Integer

        For Each colTheme In aryColours
            cmbColourThemes.Items.Add(clrPlt.getColourThemeString(colTheme))
        Next

        'Adding text colour options into the combo list
        aryColours = System.Enum.GetValues(GetType(DisplaySettings.COLOUR))
        For Each textColour In aryColours
            cmbTextColour.Items.Add(dispObj.getTextColourString(textColour))
        Next

        'Brightness initialisation
        cmbBrightness.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Greys out features the factory set has not authorised. The checkbox still shows the customer
    ''' value, but the user cannot change it.
    ''' </summary>
    Private Sub iniAuthorisation()
        chDateTimeVisible.Enabled = factSettings.DateTimeAuthorisation
        chAmbTempVisible.Enabled = factSettings.AmbientSensorAuthorisation
        chSpotTempVisible.Enabled = factSettings.SpotSensorAuthorisation
        chModeSymbolVisible.Enabled = factSettings.ModeSymbolAuthorisation
    End Sub

    Private Sub iniSettings()
        chDateTimeVisible.Checked = custSettings.DateTime
        chAmbTempVisible.Checked = custSettings.AmbientSensor
        chSpotTempVisible.Checked = custSettings.SpotSensor
        chTempBarVisible.Checked = custSettings.TempBar
        chSplash.Checked = custSettings.CustomSplash
        chUSDate.Checked = custSettings.DateFormatUS
        ' The mode symbol checkbox reads and writes the customer ModeSymbolAuthorisation flag, not
        ' a separate visibility field.
        chModeSymbolVisible.Checked = custSettings.ModeSymbolAuthorisation
        optCelUnits.Checked = IIf(custSettings.TempUnits = DisplaySettings.TEMP_UNITS.CENTIGRADE, True, False)
        optFahrUnits.Checked = IIf(custSettings.TempUnits = DisplaySettings.TEMP_UNITS.FAHRENHEIT, True, False)
        ' Uses the theme's numeric value as the index, so a theme of 2 selects the third item.
        cmbColourThemes.SelectedIndex = CType(custSettings.ColourTheme, Integer)
        cmbTextColour.SelectedIndex = IIf(custSettings.TextColour = DisplaySettings.COLOUR.BLACK, 0, 1)
        cmbBrightness.SelectedIndex = custSettings.Brightness 'Intensity values from 0 - 7
        ' The inversion is repeated in applySettings, so an unchanged checkbox writes back the
        ' same value it read.
        chZoomx2.Checked = Not custSettings.ZoomX2Authorisation 'Setting checkboxes, due to zoom disabling being more intuitive than enabling

        ' Read network settings
        readNetworkSettings()
    End Sub

    ''' <summary>
    ''' Works only while connected. It stops streaming, asks the device to restore customer display
    ''' defaults, re-reads them into the form, then resets network defaults and shows the resulting
    ''' IP. Finally it saves everything so the defaults survive a restart.
    ''' </summary>
    Private Sub btnRestoreDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreDefaults.Click
        If ConnectionState.CurrentState = ConnectionState.State.connected Then
            Try
                Cursor.Current = Cursors.WaitCursor
                Notify.TicCmdObj.setStreamingStatus(False)
                Notify.TicCmdObj.restoreDisplayDefaults(True)
                custSettings = Notify.TicCmdObj.getDisplaySettings(True)
                iniAuthorisation()
                iniSettings()

                ' With True this only calls UpdateCameraDefaults.defaults() and does not save,
                ' which is why saveCurrentSettings follows below.
                writeNetworkSettings(True)
                readNetworkSettings()

                Notify.TicCmdObj.saveCurrentSettings()
                Cursor.Current = Cursors.Default
                TicMessage.PopupMsgBox(LocRM.GetString("Applied"), 1000)
            Catch ex As SiLabsException
                Cursor.Current = Cursors.Default
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try
        Else
            ' Popup message
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
        End If
    End Sub

    ''' <summary>
    ''' Copies every display control into custSettings and sends its compiled form to the device,
    ''' but does not save it. The catch resets the cursor and rethrows, so the caller's handler
    ''' shows the error.
    ''' </summary>
    Private Sub applySettings()
        Try
            custSettings.AmbientSensor = chAmbTempVisible.Checked
            custSettings.Brightness = cmbBrightness.SelectedIndex 'Intensity values from 0 - 7
            custSettings.ColourTheme = CType(cmbColourThemes.SelectedIndex, ColourPalette.COLOUR_THEMES)
            custSettings.CustomSplash = chSplash.Checked
            custSettings.DateFormatUS = chUSDate.Checked
            custSettings.DateTime = chDateTimeVisible.Checked
            custSettings.SpotSensor = chSpotTempVisible.Checked
            custSettings.TempBar = chTempBarVisible.Checked
            custSettings.TempUnits = IIf(optCelUnits.Checked, DisplaySettings.TEMP_UNITS.CENTIGRADE, DisplaySettings.TEMP_UNITS.FAHRENHEIT)
            ' Index 1 gives WHITE; any other index, including -1 for no selection, gives BLACK.
            custSettings.TextColour = IIf(cmbTextColour.SelectedIndex = 1, DisplaySettings.COLOUR.WHITE, DisplaySettings.COLOUR.BLACK)
            custSettings.ZoomX2Authorisation = Not chZoomx2.Checked
            ' ZoomX4 has no control on this form and is always sent as off.
            custSettings.ZoomX4 = False
            custSettings.ModeSymbolAuthorisation = chModeSymbolVisible.Checked
            Notify.TicCmdObj.setDisplaySettings(True, custSettings.compile)
        Catch ex As SiLabsException
            Cursor.Current = Cursors.Default
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' With True, resets the camera's network values to defaults. With False, sends the current
    ''' combo IP together with the device's own MAC, which is read back unchanged because
    ''' setMAC_IP_Address needs both. For example, combos at 10, 0, 0, 5 send the IP list [10, 0, 0,
    ''' 5].
    ''' </summary>
    Private Sub writeNetworkSettings(ByVal defaultVals As Boolean)
        Dim cameraDefaults As UpdateCameraDefaults
        Dim dspParams As DSPParameters
        Dim IPaddr As New ArrayList
        Dim MACaddr As New ArrayList

        If defaultVals Then
            cameraDefaults = New UpdateCameraDefaults()
            cameraDefaults.defaults()
        Else
            ' Construct un-modifiable MAC address
            dspParams = New DSPParameters
            dspParams.refresh()
            MACaddr.Add(dspParams.Mac_address_byte0_MSB)
            MACaddr.Add(dspParams.Mac_address_byte1)
            MACaddr.Add(dspParams.Mac_address_byte2)
            MACaddr.Add(dspParams.Mac_address_byte3)
            MACaddr.Add(dspParams.Mac_address_byte4)
            MACaddr.Add(dspParams.Mac_address_byte5_LSB)

            ' Construct modifiable IP address
            IPaddr.Add(cmbIPaddress_byte0_MSB.SelectedIndex)
            IPaddr.Add(cmbIPaddress_byte1.SelectedIndex)
            IPaddr.Add(cmbIPaddress_byte2.SelectedIndex)
            IPaddr.Add(cmbIPaddress_byte3_LSB.SelectedIndex)

            Notify.TicCmdObj.setMAC_IP_Address(MACaddr, IPaddr, chMPEG4StreamingVideo.Checked)
            ' The network change is saved here, so the False path needs no further save by the
            ' caller.
            Notify.TicCmdObj.saveCurrentSettings()
        End If

    End Sub

    Private Sub btnSaveSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSettings.Click
        If ConnectionState.CurrentState = ConnectionState.State.connected Then
            Try
                ' Repaints the form before the blocking device calls that follow.
                Refresh()
                Cursor.Current = Cursors.WaitCursor

                ' The order is apply, then save display settings, then save current settings. The
                ' display changes are persisted before any network write.
                applySettings()
                Notify.TicCmdObj.saveDisplaySettings(True)
                ' Save current settings
                Notify.TicCmdObj.saveCurrentSettings()
                If chNetwork.Checked Then
                    ' Update network settings
                    writeNetworkSettings(False)
                    ' Popup message
                    TicMessage.PopupMsgBox(LocRM.GetString("SavedToCamera"), 2000)
                    ' A second popup warns that the new IP address takes effect only after a later
                    ' step on the camera.
                    TicMessage.PopupMsgBox(LocRM.GetString("IPAddressChangeEffect"), 4000)
                Else
                    ' Popup message
                    TicMessage.PopupMsgBox(LocRM.GetString("SavedToCamera"), 2000)
                End If

                Cursor.Current = Cursors.Default
            Catch ex As SiLabsException
                Cursor.Current = Cursors.Default
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try
        Else
            ' Popup message
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
        End If
    End Sub

    ''' <summary>
    ''' The IP group can be edited only while the box is ticked. Unticking it throws away any edits
    ''' by reloading the device's values, so a later save cannot send stale combo contents. If that
    ''' read fails, the panel is disabled.
    ''' </summary>
    Private Sub chNetwork_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chNetwork.CheckedChanged
        grpIPAddress.Enabled = chNetwork.Checked
        ' Read network values if the network group is disabled
        If Not chNetwork.Checked Then
            Try
                Cursor.Current = Cursors.WaitCursor
                readNetworkSettings()
                Cursor.Current = Cursors.Default
            Catch ex As SiLabsException
                Cursor.Current = Cursors.Default
                MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
                panelSettings.Enabled = False
            End Try
        End If
    End Sub
End Class
