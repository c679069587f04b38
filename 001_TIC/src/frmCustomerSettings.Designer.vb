Partial Class frmCustomerSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents panelSettings As System.Windows.Forms.Panel
    Friend WithEvents chDateTimeVisible As System.Windows.Forms.CheckBox
    Friend WithEvents chSpotTempVisible As System.Windows.Forms.CheckBox
    Friend WithEvents chAmbTempVisible As System.Windows.Forms.CheckBox
    Friend WithEvents chTempBarVisible As System.Windows.Forms.CheckBox
    Friend WithEvents chZoomx2 As System.Windows.Forms.CheckBox
    Friend WithEvents optCelUnits As System.Windows.Forms.RadioButton
    Friend WithEvents optFahrUnits As System.Windows.Forms.RadioButton
    Friend WithEvents btnRestoreDefaults As System.Windows.Forms.Button
    Friend WithEvents chSplash As System.Windows.Forms.CheckBox
    Friend WithEvents btnSaveSettings As System.Windows.Forms.Button
    Friend WithEvents cmbColourThemes As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTextColour As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBrightness As System.Windows.Forms.ComboBox
    Friend WithEvents chUSDate As System.Windows.Forms.CheckBox
    Friend WithEvents chMPEG4StreamingVideo As System.Windows.Forms.CheckBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents cmbIPaddress_byte0_MSB As System.Windows.Forms.ComboBox
    Friend WithEvents cmbIPaddress_byte2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbIPaddress_byte3_LSB As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbIPaddress_byte1 As System.Windows.Forms.ComboBox
    Friend WithEvents chModeSymbolVisible As System.Windows.Forms.CheckBox
    Friend WithEvents chNetwork As System.Windows.Forms.CheckBox
    Friend WithEvents grpShowOnCameraDisplay As System.Windows.Forms.GroupBox
    Friend WithEvents grpZoomFeature As System.Windows.Forms.GroupBox
    Friend WithEvents grpScrnColourSettings As System.Windows.Forms.GroupBox
    Friend WithEvents lblColourTheme As System.Windows.Forms.Label
    Friend WithEvents lblTextColour As System.Windows.Forms.Label
    Friend WithEvents lblBrightness As System.Windows.Forms.Label
    Friend WithEvents grpTempUnits As System.Windows.Forms.GroupBox
    Friend WithEvents grpNetwork As System.Windows.Forms.GroupBox
    Friend WithEvents grpIPAddress As System.Windows.Forms.GroupBox
    Friend WithEvents lblIPAddress As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCustomerSettings))
        Me.panelSettings = New System.Windows.Forms.Panel()
        Me.grpZoomFeature = New System.Windows.Forms.GroupBox()
        Me.chZoomx2 = New System.Windows.Forms.CheckBox()
        Me.grpNetwork = New System.Windows.Forms.GroupBox()
        Me.grpIPAddress = New System.Windows.Forms.GroupBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.lblIPAddress = New System.Windows.Forms.Label()
        Me.chMPEG4StreamingVideo = New System.Windows.Forms.CheckBox()
        Me.cmbIPaddress_byte0_MSB = New System.Windows.Forms.ComboBox()
        Me.cmbIPaddress_byte1 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbIPaddress_byte2 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbIPaddress_byte3_LSB = New System.Windows.Forms.ComboBox()
        Me.chNetwork = New System.Windows.Forms.CheckBox()
        Me.grpShowOnCameraDisplay = New System.Windows.Forms.GroupBox()
        Me.chDateTimeVisible = New System.Windows.Forms.CheckBox()
        Me.chSpotTempVisible = New System.Windows.Forms.CheckBox()
        Me.chAmbTempVisible = New System.Windows.Forms.CheckBox()
        Me.chTempBarVisible = New System.Windows.Forms.CheckBox()
        Me.chSplash = New System.Windows.Forms.CheckBox()
        Me.chUSDate = New System.Windows.Forms.CheckBox()
        Me.chModeSymbolVisible = New System.Windows.Forms.CheckBox()
        Me.grpTempUnits = New System.Windows.Forms.GroupBox()
        Me.optCelUnits = New System.Windows.Forms.RadioButton()
        Me.optFahrUnits = New System.Windows.Forms.RadioButton()
        Me.btnRestoreDefaults = New System.Windows.Forms.Button()
        Me.grpScrnColourSettings = New System.Windows.Forms.GroupBox()
        Me.cmbColourThemes = New System.Windows.Forms.ComboBox()
        Me.lblColourTheme = New System.Windows.Forms.Label()
        Me.lblTextColour = New System.Windows.Forms.Label()
        Me.cmbTextColour = New System.Windows.Forms.ComboBox()
        Me.lblBrightness = New System.Windows.Forms.Label()
        Me.cmbBrightness = New System.Windows.Forms.ComboBox()
        Me.btnSaveSettings = New System.Windows.Forms.Button()
        Me.panelSettings.SuspendLayout()
        Me.grpZoomFeature.SuspendLayout()
        Me.grpNetwork.SuspendLayout()
        Me.grpIPAddress.SuspendLayout()
        Me.grpShowOnCameraDisplay.SuspendLayout()
        Me.grpTempUnits.SuspendLayout()
        Me.grpScrnColourSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelSettings
        '
        Me.panelSettings.Controls.Add(Me.grpZoomFeature)
        Me.panelSettings.Controls.Add(Me.grpNetwork)
        Me.panelSettings.Controls.Add(Me.grpShowOnCameraDisplay)
        Me.panelSettings.Controls.Add(Me.grpTempUnits)
        Me.panelSettings.Controls.Add(Me.btnRestoreDefaults)
        Me.panelSettings.Controls.Add(Me.grpScrnColourSettings)
        Me.panelSettings.Controls.Add(Me.btnSaveSettings)
        Me.panelSettings.Location = New System.Drawing.Point(8, 8)
        Me.panelSettings.Name = "panelSettings"
        Me.panelSettings.Size = New System.Drawing.Size(592, 376)
        Me.panelSettings.TabIndex = 0
        '
        'grpZoomFeature
        '
        Me.grpZoomFeature.Controls.Add(Me.chZoomx2)
        Me.grpZoomFeature.Location = New System.Drawing.Point(16, 288)
        Me.grpZoomFeature.Name = "grpZoomFeature"
        Me.grpZoomFeature.Size = New System.Drawing.Size(248, 48)
        Me.grpZoomFeature.TabIndex = 1
        Me.grpZoomFeature.TabStop = False
        Me.grpZoomFeature.Text = "Zoom Feature"
        '
        'chZoomx2
        '
        Me.chZoomx2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chZoomx2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chZoomx2.Location = New System.Drawing.Point(8, 24)
        Me.chZoomx2.Name = "chZoomx2"
        Me.chZoomx2.Size = New System.Drawing.Size(96, 16)
        Me.chZoomx2.TabIndex = 0
        Me.chZoomx2.Text = "Disable"
        '
        'grpNetwork
        '
        Me.grpNetwork.Controls.Add(Me.grpIPAddress)
        Me.grpNetwork.Controls.Add(Me.chNetwork)
        Me.grpNetwork.Location = New System.Drawing.Point(272, 192)
        Me.grpNetwork.Name = "grpNetwork"
        Me.grpNetwork.Size = New System.Drawing.Size(304, 144)
        Me.grpNetwork.TabIndex = 4
        Me.grpNetwork.TabStop = False
        Me.grpNetwork.Text = "Network Settings"
        '
        'grpIPAddress
        '
        Me.grpIPAddress.Controls.Add(Me.Label65)
        Me.grpIPAddress.Controls.Add(Me.lblIPAddress)
        Me.grpIPAddress.Controls.Add(Me.chMPEG4StreamingVideo)
        Me.grpIPAddress.Controls.Add(Me.cmbIPaddress_byte0_MSB)
        Me.grpIPAddress.Controls.Add(Me.cmbIPaddress_byte1)
        Me.grpIPAddress.Controls.Add(Me.Label2)
        Me.grpIPAddress.Controls.Add(Me.cmbIPaddress_byte2)
        Me.grpIPAddress.Controls.Add(Me.Label5)
        Me.grpIPAddress.Controls.Add(Me.cmbIPaddress_byte3_LSB)
        Me.grpIPAddress.Enabled = False
        Me.grpIPAddress.Location = New System.Drawing.Point(8, 48)
        Me.grpIPAddress.Name = "grpIPAddress"
        Me.grpIPAddress.Size = New System.Drawing.Size(288, 88)
        Me.grpIPAddress.TabIndex = 1
        Me.grpIPAddress.TabStop = False
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Black
        Me.Label65.Location = New System.Drawing.Point(64, 56)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(16, 23)
        Me.Label65.TabIndex = 2
        Me.Label65.Text = "."
        '
        'lblIPAddress
        '
        Me.lblIPAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPAddress.Location = New System.Drawing.Point(8, 40)
        Me.lblIPAddress.Name = "lblIPAddress"
        Me.lblIPAddress.Size = New System.Drawing.Size(232, 16)
        Me.lblIPAddress.TabIndex = 1
        Me.lblIPAddress.Text = "IP Address (v4 Dot-decimal notation)"
        '
        'chMPEG4StreamingVideo
        '
        Me.chMPEG4StreamingVideo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chMPEG4StreamingVideo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chMPEG4StreamingVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.chMPEG4StreamingVideo.Location = New System.Drawing.Point(8, 16)
        Me.chMPEG4StreamingVideo.Name = "chMPEG4StreamingVideo"
        Me.chMPEG4StreamingVideo.Size = New System.Drawing.Size(184, 16)
        Me.chMPEG4StreamingVideo.TabIndex = 0
        Me.chMPEG4StreamingVideo.Text = "MPEG4 Streaming Enabled"
        '
        'cmbIPaddress_byte0_MSB
        '
        Me.cmbIPaddress_byte0_MSB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbIPaddress_byte0_MSB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIPaddress_byte0_MSB.Location = New System.Drawing.Point(8, 56)
        Me.cmbIPaddress_byte0_MSB.Name = "cmbIPaddress_byte0_MSB"
        Me.cmbIPaddress_byte0_MSB.Size = New System.Drawing.Size(56, 23)
        Me.cmbIPaddress_byte0_MSB.TabIndex = 2
        '
        'cmbIPaddress_byte1
        '
        Me.cmbIPaddress_byte1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbIPaddress_byte1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIPaddress_byte1.Location = New System.Drawing.Point(80, 56)
        Me.cmbIPaddress_byte1.Name = "cmbIPaddress_byte1"
        Me.cmbIPaddress_byte1.Size = New System.Drawing.Size(56, 23)
        Me.cmbIPaddress_byte1.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(136, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 23)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "."
        '
        'cmbIPaddress_byte2
        '
        Me.cmbIPaddress_byte2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbIPaddress_byte2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIPaddress_byte2.Location = New System.Drawing.Point(152, 56)
        Me.cmbIPaddress_byte2.Name = "cmbIPaddress_byte2"
        Me.cmbIPaddress_byte2.Size = New System.Drawing.Size(56, 23)
        Me.cmbIPaddress_byte2.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(208, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 23)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "."
        '
        'cmbIPaddress_byte3_LSB
        '
        Me.cmbIPaddress_byte3_LSB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbIPaddress_byte3_LSB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIPaddress_byte3_LSB.Location = New System.Drawing.Point(224, 56)
        Me.cmbIPaddress_byte3_LSB.Name = "cmbIPaddress_byte3_LSB"
        Me.cmbIPaddress_byte3_LSB.Size = New System.Drawing.Size(56, 23)
        Me.cmbIPaddress_byte3_LSB.TabIndex = 7
        '
        'chNetwork
        '
        Me.chNetwork.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chNetwork.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chNetwork.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.chNetwork.Location = New System.Drawing.Point(64, 16)
        Me.chNetwork.Name = "chNetwork"
        Me.chNetwork.Size = New System.Drawing.Size(192, 24)
        Me.chNetwork.TabIndex = 0
        Me.chNetwork.Text = "Change Network Settings"
        '
        'grpShowOnCameraDisplay
        '
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chDateTimeVisible)
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chSpotTempVisible)
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chAmbTempVisible)
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chTempBarVisible)
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chSplash)
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chUSDate)
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chModeSymbolVisible)
        Me.grpShowOnCameraDisplay.ForeColor = System.Drawing.Color.Black
        Me.grpShowOnCameraDisplay.Location = New System.Drawing.Point(16, 8)
        Me.grpShowOnCameraDisplay.Name = "grpShowOnCameraDisplay"
        Me.grpShowOnCameraDisplay.Size = New System.Drawing.Size(248, 280)
        Me.grpShowOnCameraDisplay.TabIndex = 0
        Me.grpShowOnCameraDisplay.TabStop = False
        Me.grpShowOnCameraDisplay.Text = "Show on Camera Display"
        '
        'chDateTimeVisible
        '
        Me.chDateTimeVisible.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chDateTimeVisible.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chDateTimeVisible.Location = New System.Drawing.Point(8, 128)
        Me.chDateTimeVisible.Name = "chDateTimeVisible"
        Me.chDateTimeVisible.Size = New System.Drawing.Size(128, 24)
        Me.chDateTimeVisible.TabIndex = 3
        Me.chDateTimeVisible.Text = "Date and Time"
        '
        'chSpotTempVisible
        '
        Me.chSpotTempVisible.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chSpotTempVisible.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chSpotTempVisible.Location = New System.Drawing.Point(8, 168)
        Me.chSpotTempVisible.Name = "chSpotTempVisible"
        Me.chSpotTempVisible.Size = New System.Drawing.Size(232, 24)
        Me.chSpotTempVisible.TabIndex = 4
        Me.chSpotTempVisible.Text = "Spot Temperature Sensor"
        '
        'chAmbTempVisible
        '
        Me.chAmbTempVisible.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chAmbTempVisible.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chAmbTempVisible.Location = New System.Drawing.Point(8, 24)
        Me.chAmbTempVisible.Name = "chAmbTempVisible"
        Me.chAmbTempVisible.Size = New System.Drawing.Size(232, 24)
        Me.chAmbTempVisible.TabIndex = 0
        Me.chAmbTempVisible.Text = "Ambient Temperature Sensor"
        '
        'chTempBarVisible
        '
        Me.chTempBarVisible.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chTempBarVisible.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chTempBarVisible.Location = New System.Drawing.Point(8, 208)
        Me.chTempBarVisible.Name = "chTempBarVisible"
        Me.chTempBarVisible.Size = New System.Drawing.Size(232, 24)
        Me.chTempBarVisible.TabIndex = 5
        Me.chTempBarVisible.Text = "Training Bar"
        '
        'chSplash
        '
        Me.chSplash.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chSplash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chSplash.Location = New System.Drawing.Point(8, 96)
        Me.chSplash.Name = "chSplash"
        Me.chSplash.Size = New System.Drawing.Size(170, 24)
        Me.chSplash.TabIndex = 2
        Me.chSplash.Text = "Custom Splash"
        '
        'chUSDate
        '
        Me.chUSDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chUSDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chUSDate.Location = New System.Drawing.Point(8, 248)
        Me.chUSDate.Name = "chUSDate"
        Me.chUSDate.Size = New System.Drawing.Size(128, 24)
        Me.chUSDate.TabIndex = 6
        Me.chUSDate.Text = "US Date Format"
        '
        'chModeSymbolVisible
        '
        Me.chModeSymbolVisible.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chModeSymbolVisible.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chModeSymbolVisible.Location = New System.Drawing.Point(8, 56)
        Me.chModeSymbolVisible.Name = "chModeSymbolVisible"
        Me.chModeSymbolVisible.Size = New System.Drawing.Size(232, 32)
        Me.chModeSymbolVisible.TabIndex = 1
        Me.chModeSymbolVisible.Text = "Auto Sensitivity Mode Symbol Visible"
        '
        'grpTempUnits
        '
        Me.grpTempUnits.Controls.Add(Me.optCelUnits)
        Me.grpTempUnits.Controls.Add(Me.optFahrUnits)
        Me.grpTempUnits.Location = New System.Drawing.Point(272, 136)
        Me.grpTempUnits.Name = "grpTempUnits"
        Me.grpTempUnits.Size = New System.Drawing.Size(304, 48)
        Me.grpTempUnits.TabIndex = 3
        Me.grpTempUnits.TabStop = False
        Me.grpTempUnits.Text = "Temperature Units"
        '
        'optCelUnits
        '
        Me.optCelUnits.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optCelUnits.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optCelUnits.Location = New System.Drawing.Point(24, 16)
        Me.optCelUnits.Name = "optCelUnits"
        Me.optCelUnits.TabIndex = 0
        Me.optCelUnits.Text = "Celcius"
        '
        'optFahrUnits
        '
        Me.optFahrUnits.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optFahrUnits.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optFahrUnits.Location = New System.Drawing.Point(144, 16)
        Me.optFahrUnits.Name = "optFahrUnits"
        Me.optFahrUnits.TabIndex = 1
        Me.optFahrUnits.Text = "Fahrenheit"
        '
        'btnRestoreDefaults
        '
        Me.btnRestoreDefaults.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnRestoreDefaults.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRestoreDefaults.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRestoreDefaults.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRestoreDefaults.Location = New System.Drawing.Point(304, 344)
        Me.btnRestoreDefaults.Name = "btnRestoreDefaults"
        Me.btnRestoreDefaults.Size = New System.Drawing.Size(240, 24)
        Me.btnRestoreDefaults.TabIndex = 6
        Me.btnRestoreDefaults.Text = "Restore Defaults"
        '
        'grpScrnColourSettings
        '
        Me.grpScrnColourSettings.Controls.Add(Me.cmbColourThemes)
        Me.grpScrnColourSettings.Controls.Add(Me.lblColourTheme)
        Me.grpScrnColourSettings.Controls.Add(Me.lblTextColour)
        Me.grpScrnColourSettings.Controls.Add(Me.cmbTextColour)
        Me.grpScrnColourSettings.Controls.Add(Me.lblBrightness)
        Me.grpScrnColourSettings.Controls.Add(Me.cmbBrightness)
        Me.grpScrnColourSettings.Location = New System.Drawing.Point(272, 8)
        Me.grpScrnColourSettings.Name = "grpScrnColourSettings"
        Me.grpScrnColourSettings.Size = New System.Drawing.Size(304, 128)
        Me.grpScrnColourSettings.TabIndex = 2
        Me.grpScrnColourSettings.TabStop = False
        Me.grpScrnColourSettings.Text = "Screen Colour Settings"
        '
        'cmbColourThemes
        '
        Me.cmbColourThemes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbColourThemes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColourThemes.Location = New System.Drawing.Point(24, 40)
        Me.cmbColourThemes.Name = "cmbColourThemes"
        Me.cmbColourThemes.Size = New System.Drawing.Size(256, 23)
        Me.cmbColourThemes.TabIndex = 1
        '
        'lblColourTheme
        '
        Me.lblColourTheme.Location = New System.Drawing.Point(24, 16)
        Me.lblColourTheme.Name = "lblColourTheme"
        Me.lblColourTheme.Size = New System.Drawing.Size(104, 23)
        Me.lblColourTheme.TabIndex = 0
        Me.lblColourTheme.Text = "Colour Theme"
        '
        'lblTextColour
        '
        Me.lblTextColour.Location = New System.Drawing.Point(24, 72)
        Me.lblTextColour.Name = "lblTextColour"
        Me.lblTextColour.Size = New System.Drawing.Size(104, 23)
        Me.lblTextColour.TabIndex = 2
        Me.lblTextColour.Text = "Text Colour"
        '
        'cmbTextColour
        '
        Me.cmbTextColour.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbTextColour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTextColour.Location = New System.Drawing.Point(24, 96)
        Me.cmbTextColour.Name = "cmbTextColour"
        Me.cmbTextColour.Size = New System.Drawing.Size(104, 23)
        Me.cmbTextColour.TabIndex = 4
        '
        'lblBrightness
        '
        Me.lblBrightness.Location = New System.Drawing.Point(176, 72)
        Me.lblBrightness.Name = "lblBrightness"
        Me.lblBrightness.Size = New System.Drawing.Size(88, 23)
        Me.lblBrightness.TabIndex = 3
        Me.lblBrightness.Text = "Brightness "
        '
        'cmbBrightness
        '
        Me.cmbBrightness.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbBrightness.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBrightness.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cmbBrightness.Location = New System.Drawing.Point(176, 96)
        Me.cmbBrightness.Name = "cmbBrightness"
        Me.cmbBrightness.Size = New System.Drawing.Size(104, 23)
        Me.cmbBrightness.TabIndex = 5
        '
        'btnSaveSettings
        '
        Me.btnSaveSettings.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSaveSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveSettings.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSaveSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveSettings.Location = New System.Drawing.Point(24, 344)
        Me.btnSaveSettings.Name = "btnSaveSettings"
        Me.btnSaveSettings.Size = New System.Drawing.Size(232, 24)
        Me.btnSaveSettings.TabIndex = 5
        Me.btnSaveSettings.Text = "Save to Camera"
        '
        'frmCustomerSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(606, 388)
        Me.Controls.Add(Me.panelSettings)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmCustomerSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customisable Settings"
        Me.panelSettings.ResumeLayout(False)
        Me.grpZoomFeature.ResumeLayout(False)
        Me.grpNetwork.ResumeLayout(False)
        Me.grpIPAddress.ResumeLayout(False)
        Me.grpShowOnCameraDisplay.ResumeLayout(False)
        Me.grpTempUnits.ResumeLayout(False)
        Me.grpScrnColourSettings.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
