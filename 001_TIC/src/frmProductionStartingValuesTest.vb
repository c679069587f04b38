Imports Utilities
Imports System.ComponentModel
Imports Utilities.Conversion
Imports System.Resources
Imports Utilities.Network
Imports Utilities.TicBuild

Public Class frmProductionStartingValuesTest

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ' - needed to save these parameters since they are only set, not used.
    Dim numPeltier_too_hot_temp As Integer
    ''' <summary>
    ''' These hold the camera's values between load and save, because the form has no controls for
    ''' them.
    ''' </summary>
    Dim numHeatsink_too_hot_temp As Integer
    Dim chPeltier_on As Boolean

    Dim LocRM As New ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    Private Sub frmStartingValues_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim objUpdateDefaults As UpdateCameraDefaults
        Dim objUpdateProdDefaults As UpdateProductionDefaults
        Dim arStatusReport As New ArrayList

        numVfid.FIDIni()
        numVSkimming.SkimIni()
        numVfid.ConversionType = New Fid
        numVSkimming.ConversionType = New Skimming

        ' Conversion types and limits are set before readCalibrationSettings and
        ' readTemperatureSettings assign Counts.
        iniUlis_30deg_refSpinner()

        numSerialNum.UpperLimit = 65535
        numSerialNum.LowerLimit = 1

        Try
            Cursor.Current = Cursors.WaitCursor

            'unlock the camera params that were locked during image capture
            Notify.TicCmdObj.restoreHardCodedDefaults()

            'Initialize camera to default values
            objUpdateDefaults = New UpdateCameraDefaults
            objUpdateDefaults.defaults()

            If Config.model = "P7030" Or Config.model = "P7009" Then
                Notify.TicCmdObj.restoreDisplayDefaults(False)
                Notify.TicCmdObj.restoreDisplayDefaults(True)
            End If

            'get default status report from camera - called here so member vars below are initialized with camera data.
            Notify.TicCmdObj.iniStatusReportDefault(True)

            arStatusReport = Notify.TicCmdObj.getStatusReport

            ' Bytes 12 and 13 of the status report form one unsigned 16-bit value, which fits the
            ' 1 to 65535 limits set above. A camera reporting 0 falls below LowerLimit.
            numSerialNum.Value = DataType.unsignedWordToInt(arStatusReport(12), arStatusReport(13))

            ' - initialize camera numbers 1-255 to default values, 256 onward should have "power-up default settings", which wasn't
            ' -  redone, since currently there are no 256+ parameters in TRM.
            objUpdateProdDefaults = New UpdateProductionDefaults
            ' Production defaults are written before the settings are read, so the spinners show
            ' the defaults.
            objUpdateProdDefaults.updateSetStartingValuesDefault()
            readCalibrationSettings()
            readTemperatureSettings()

            Me.Refresh()
            'validate based on the value set above - need to do this to change any of the controls linked to the spinner
            numSerialNum.doValidate()

            Cursor.Current = Cursors.Default

            ' Load succeeded. This stays the result unless Save or Cancel changes it.
            test = True
        Catch ex As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            ' A failed load reports failure and closes the dialog.
            test = False
            Me.Close()
        End Try

    End Sub 'frmStartingValues_Load 

#Region " Mode Specific Members "

    Private Sub iniUlis_30deg_refSpinner()
        'Instantiates the VoltageSpinner to be used to set the Ulis 30 deg ref. The idea
        'is to not let the values set for the mode change the settings done by the TIC promptly

        numUlis_30deg_ref_val.ConversionType = New Utilities.Conversion.UlisRefPoint
        numUlis_30deg_ref_val.MilliVoltsMax = "2077" 'don't allow them to set the Ulis higher than 300K
        numUlis_30deg_ref_val.MilliVoltsMin = "1535" 'don't allow them to set the Ulis lower than 270K

        numUlis_30deg_ref_val.TrackBarTickFrequency = 100
        numUlis_30deg_ref_val.TrackBarSmallChange = 100
        numUlis_30deg_ref_val.TrackBarLargeChange = 200

    End Sub

    Private Sub readCalibrationSettings()
        'updates the fine tuning settings - the default current mode is the current mechanical shutter mode

        Dim objModeParams As New ModeParameters

        ' Mode 0 is selected before refresh because only the mode 0 fields are shown below. The
        ' camera is left in mode 0 afterwards.
        Notify.TicCmdObj.setCameraMode(0)
        objModeParams.refresh()        'retrieves updated values from camera and sets the member variables to those values

        grpCalVolts.Text = "Mode " & objModeParams.CurrentMode.ToString & " Specific Settings"
        numVfid.Counts = objModeParams.Vfid_mode0
        numVSkimming.Counts = objModeParams.Vskimming_mode0

    End Sub

    Private Sub readTemperatureSettings()

        Dim objTempParams As New TemperatureParameters

        objTempParams.refresh()
        numUlis_30deg_ref_val.Counts = objTempParams.Ulis_30deg_ref_val
        ' - need to save these parameters, since they will be re-written with non-default values, otherwise.
        numPeltier_too_hot_temp = objTempParams.Peltier_too_hot_temp
        numHeatsink_too_hot_temp = objTempParams.Heatsink_too_hot_temp
        chPeltier_on = objTempParams.Peltier_on

    End Sub

    Private Sub applyCalibVolts()
        'sets the instance variables to the new values 

        Dim objModeParams As New ModeParameters
        Dim objPeltier As Utilities.Conversion.Peltier
        Dim numMilliVolts As Integer
        Dim numCounts As Integer

        objPeltier = New Utilities.Conversion.Peltier

        objModeParams.refresh()

        numMilliVolts = numUlis_30deg_ref_val.VoltsValue
        ' The 30 deg reference is sent twice. It goes here as Peltier counts converted from the
        ' spinner's millivolts, and below as the spinner's own counts.
        numCounts = objPeltier.calcCounts(numMilliVolts)

        Notify.TicCmdObj.setBiasLevels(numVfid.Counts, numVSkimming.Counts, numCounts)
        ' sends too hots for peltier, heatsink, along with Peltier on status, uses instance counts and peltier counts to send 30 deg ref
        Notify.TicCmdObj.setPeltierController(chPeltier_on, numPeltier_too_hot_temp, numHeatsink_too_hot_temp, numUlis_30deg_ref_val.Counts)

        Notify.TicCmdObj.saveCurrentSettings()

    End Sub

#End Region

#Region " Network Members "

    Private Sub applyNetworkSettings()
        Dim arMACAddress As New ArrayList
        Dim arIPAddress As New ArrayList
        Dim objDspParams As DSPParameters

        objDspParams = New DSPParameters
        objDspParams.refresh()
        ' The MAC address comes from the serial number, so the range check in btnSave_Click must
        ' pass before this runs.
        MacAddress.generateMACfromSerialNum(numSerialNum.Value, arMACAddress)

        'generate an IP address using the current IP address in the Camera, thus this is not checked.
        arIPAddress.Add(objDspParams.IP_address_byte0_MSB)
        arIPAddress.Add(objDspParams.IP_address_byte1)
        arIPAddress.Add(objDspParams.IP_address_byte2)
        arIPAddress.Add(objDspParams.IP_address_byte3_LSB)
        Notify.TicCmdObj.setMAC_IP_Address(arMACAddress, arIPAddress, False)

    End Sub

#End Region


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim arStatusReport As New ArrayList

        'exit the procedure if there are any parameters that are out of range
        If numVfid.IsOutofRange Or numVSkimming.IsOutofRange Or numUlis_30deg_ref_val.IsOutofRange Or numSerialNum.IsOutofRange Then
            btnSave.BalloonTitle() = "Cannot Proceed Value(s) Out of Range"
            btnSave.BalloonContent = "Change value(s) that are showing error state."
            btnSave.showBalloonHelp()
            Exit Sub
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            'send parameters to the camera and save them
            applyCalibVolts()
            applyNetworkSettings()
            'set the camera serial number. camera has no storage space for camera serial number.
            Notify.TicCmdObj.setSerialNumber(numSerialNum.Value)
            'save display settings
            Notify.TicCmdObj.saveDisplaySettings(True)

            ' Both display settings variants are saved, matching the two restoreDisplayDefaults
            ' calls made on load.
            Notify.TicCmdObj.saveDisplaySettings(False)
            ' The status report is refreshed so the read-back below shows the serial number just
            ' written.
            Notify.TicCmdObj.forceStatusReportUpdate()
            Notify.TicCmdObj.saveCurrentSettings()
            ' - sets serial number to value read from camera. It's probably redundant to set value above, but this
            ' - ensures both are the same.
            arStatusReport = Notify.TicCmdObj.getStatusReport
            numSerialNum.Value = DataType.unsignedWordToInt(arStatusReport(12), arStatusReport(13))
            ' Re-read the values so the form shows what the camera now holds, not what was typed.
            readCalibrationSettings()
            readTemperatureSettings()
            Me.Refresh()
            Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox(LocRM.GetString("SavedToCamera"), 1000)
            testResult = True
        Catch ex As SiLabsException
            testResult = False
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Me.Close()
        End Try

        Me.Close()

    End Sub

    Private test As Boolean
    ''' <summary>
    ''' True after a successful load. Save replaces it with its own result, and Cancel sets False.
    ''' ControlBox is off, so the buttons and load failure are the only ways to close.
    ''' </summary>
    Public Property testResult() As Boolean

        Get
            Return test
        End Get
        Set(ByVal Value As Boolean)
            test = Value
        End Set

    End Property

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
        ' Cancel always reports failure.
        testResult = False
    End Sub


End Class
