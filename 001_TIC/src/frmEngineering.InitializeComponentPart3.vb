Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form


    'CAUTION: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'chSpotTempVisible
        '
        Me.chSpotTempVisible.Location = New System.Drawing.Point(8, 40)
        Me.chSpotTempVisible.Name = "chSpotTempVisible"
        Me.chSpotTempVisible.Size = New System.Drawing.Size(176, 24)
        Me.chSpotTempVisible.TabIndex = 0
        Me.chSpotTempVisible.Text = "Spot Temperature Sensor"
        '
        'chAmbTempVisible
        '
        Me.chAmbTempVisible.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chAmbTempVisible.Location = New System.Drawing.Point(8, 64)
        Me.chAmbTempVisible.Name = "chAmbTempVisible"
        Me.chAmbTempVisible.Size = New System.Drawing.Size(184, 24)
        Me.chAmbTempVisible.TabIndex = 0
        Me.chAmbTempVisible.Text = "Ambient Temperature Sensor"
        '
        'chTempBarVisible
        '
        Me.chTempBarVisible.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chTempBarVisible.Location = New System.Drawing.Point(8, 88)
        Me.chTempBarVisible.Name = "chTempBarVisible"
        Me.chTempBarVisible.Size = New System.Drawing.Size(120, 24)
        Me.chTempBarVisible.TabIndex = 0
        Me.chTempBarVisible.Text = "Training Bar"
        '
        'chSplash
        '
        Me.chSplash.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chSplash.Location = New System.Drawing.Point(8, 112)
        Me.chSplash.Name = "chSplash"
        Me.chSplash.Size = New System.Drawing.Size(120, 24)
        Me.chSplash.TabIndex = 0
        Me.chSplash.Text = "Custom Splash"
        '
        'chUSDate
        '
        Me.chUSDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chUSDate.Location = New System.Drawing.Point(8, 136)
        Me.chUSDate.Name = "chUSDate"
        Me.chUSDate.Size = New System.Drawing.Size(120, 24)
        Me.chUSDate.TabIndex = 0
        Me.chUSDate.Text = "US Date Format"
        '
        'chZoomx2
        '
        Me.chZoomx2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chZoomx2.Location = New System.Drawing.Point(8, 160)
        Me.chZoomx2.Name = "chZoomx2"
        Me.chZoomx2.Size = New System.Drawing.Size(120, 24)
        Me.chZoomx2.TabIndex = 0
        Me.chZoomx2.Text = "Zoom x2 Enable"
        '
        'grpTempUnits
        '
        Me.grpTempUnits.Controls.Add(Me.optCelUnits)
        Me.grpTempUnits.Controls.Add(Me.optFahrUnits)
        Me.grpTempUnits.Location = New System.Drawing.Point(216, 264)
        Me.grpTempUnits.Name = "grpTempUnits"
        Me.grpTempUnits.Size = New System.Drawing.Size(136, 72)
        Me.grpTempUnits.TabIndex = 26
        Me.grpTempUnits.TabStop = False
        Me.grpTempUnits.Text = "Temperature Units"
        '
        'optCelUnits
        '
        Me.optCelUnits.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optCelUnits.Location = New System.Drawing.Point(8, 24)
        Me.optCelUnits.Name = "optCelUnits"
        Me.optCelUnits.Size = New System.Drawing.Size(80, 16)
        Me.optCelUnits.TabIndex = 0
        Me.optCelUnits.Text = "Celsius"
        '
        'optFahrUnits
        '
        Me.optFahrUnits.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optFahrUnits.Location = New System.Drawing.Point(8, 48)
        Me.optFahrUnits.Name = "optFahrUnits"
        Me.optFahrUnits.Size = New System.Drawing.Size(88, 16)
        Me.optFahrUnits.TabIndex = 0
        Me.optFahrUnits.Text = "Fahrenheit"
        '
        'grpScreenColourSettings
        '
        Me.grpScreenColourSettings.Controls.Add(Me.cmbColourThemes)
        Me.grpScreenColourSettings.Controls.Add(Me.cmbTextColour)
        Me.grpScreenColourSettings.Controls.Add(Me.lblColourTheme)
        Me.grpScreenColourSettings.Controls.Add(Me.lblTextColour)
        Me.grpScreenColourSettings.Controls.Add(Me.cmbBrightness)
        Me.grpScreenColourSettings.Controls.Add(Me.lblBrightness)
        Me.grpScreenColourSettings.Location = New System.Drawing.Point(360, 48)
        Me.grpScreenColourSettings.Name = "grpScreenColourSettings"
        Me.grpScreenColourSettings.Size = New System.Drawing.Size(240, 208)
        Me.grpScreenColourSettings.TabIndex = 28
        Me.grpScreenColourSettings.TabStop = False
        Me.grpScreenColourSettings.Text = "Screen Colour Settings"
        '
        'cmbColourThemes
        '
        Me.cmbColourThemes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColourThemes.Location = New System.Drawing.Point(8, 48)
        Me.cmbColourThemes.Name = "cmbColourThemes"
        Me.cmbColourThemes.Size = New System.Drawing.Size(192, 23)
        Me.cmbColourThemes.TabIndex = 15
        '
        'cmbTextColour
        '
        Me.cmbTextColour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTextColour.Location = New System.Drawing.Point(8, 128)
        Me.cmbTextColour.Name = "cmbTextColour"
        Me.cmbTextColour.Size = New System.Drawing.Size(104, 23)
        Me.cmbTextColour.TabIndex = 13
        '
        'lblColourTheme
        '
        Me.lblColourTheme.Location = New System.Drawing.Point(8, 24)
        Me.lblColourTheme.Name = "lblColourTheme"
        Me.lblColourTheme.Size = New System.Drawing.Size(88, 23)
        Me.lblColourTheme.TabIndex = 7
        Me.lblColourTheme.Text = "Colour Theme"
        '
        'lblTextColour
        '
        Me.lblTextColour.Location = New System.Drawing.Point(8, 104)
        Me.lblTextColour.Name = "lblTextColour"
        Me.lblTextColour.Size = New System.Drawing.Size(88, 23)
        Me.lblTextColour.TabIndex = 5
        Me.lblTextColour.Text = "Text Colour"
        '
        'cmbBrightness
        '
        Me.cmbBrightness.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBrightness.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7"})
        Me.cmbBrightness.Location = New System.Drawing.Point(128, 128)
        Me.cmbBrightness.Name = "cmbBrightness"
        Me.cmbBrightness.Size = New System.Drawing.Size(104, 23)
        Me.cmbBrightness.TabIndex = 26
        '
        'lblBrightness
        '
        Me.lblBrightness.Location = New System.Drawing.Point(128, 104)
        Me.lblBrightness.Name = "lblBrightness"
        Me.lblBrightness.Size = New System.Drawing.Size(68, 23)
        Me.lblBrightness.TabIndex = 9
        Me.lblBrightness.Text = "Brightness"
        '
        'btnDisplayRestoreDefault
        '
        Me.btnDisplayRestoreDefault.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDisplayRestoreDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDisplayRestoreDefault.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDisplayRestoreDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDisplayRestoreDefault.Location = New System.Drawing.Point(8, 304)
        Me.btnDisplayRestoreDefault.Name = "btnDisplayRestoreDefault"
        Me.btnDisplayRestoreDefault.Size = New System.Drawing.Size(136, 32)
        Me.btnDisplayRestoreDefault.TabIndex = 31
        Me.btnDisplayRestoreDefault.Text = "Reset to  Initial Values"
        '
        'btnCopyDisplaySettings
        '
        Me.btnCopyDisplaySettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCopyDisplaySettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCopyDisplaySettings.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCopyDisplaySettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyDisplaySettings.Location = New System.Drawing.Point(472, 304)
        Me.btnCopyDisplaySettings.Name = "btnCopyDisplaySettings"
        Me.btnCopyDisplaySettings.Size = New System.Drawing.Size(128, 32)
        Me.btnCopyDisplaySettings.TabIndex = 31
        Me.btnCopyDisplaySettings.Text = "Copy"
        '
        'tabSystem
        '
        Me.tabSystem.BackColor = System.Drawing.Color.White
        Me.tabSystem.Controls.Add(Me.grpbox)
        Me.tabSystem.Controls.Add(Me.Panel2)
        Me.tabSystem.Controls.Add(Me.GroupBox25)
        Me.tabSystem.Controls.Add(Me.GroupBox26)
        Me.tabSystem.Controls.Add(Me.GroupBox23)
        Me.tabSystem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSystem.Location = New System.Drawing.Point(4, 27)
        Me.tabSystem.Name = "tabSystem"
        Me.tabSystem.Size = New System.Drawing.Size(606, 400)
        Me.tabSystem.TabIndex = 4
        Me.tabSystem.Text = "System"
        '
        'grpbox
        '
        Me.grpbox.Controls.Add(Me.optOpenLens)
        Me.grpbox.Controls.Add(Me.btnApplyLensState)
        Me.grpbox.Controls.Add(Me.RadioButton2)
        Me.grpbox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grpbox.Location = New System.Drawing.Point(24, 200)
        Me.grpbox.Name = "grpbox"
        Me.grpbox.Size = New System.Drawing.Size(224, 56)
        Me.grpbox.TabIndex = 59
        Me.grpbox.TabStop = False
        Me.grpbox.Text = "Force Lens Shutter State"
        '
        'optOpenLens
        '
        Me.optOpenLens.Checked = True
        Me.optOpenLens.Location = New System.Drawing.Point(8, 16)
        Me.optOpenLens.Name = "optOpenLens"
        Me.optOpenLens.Size = New System.Drawing.Size(56, 24)
        Me.optOpenLens.TabIndex = 35
        Me.optOpenLens.TabStop = True
        Me.optOpenLens.Text = "Open"
        '
        'btnApplyLensState
        '
        Me.btnApplyLensState.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnApplyLensState.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApplyLensState.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnApplyLensState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApplyLensState.Location = New System.Drawing.Point(152, 16)
        Me.btnApplyLensState.Name = "btnApplyLensState"
        Me.btnApplyLensState.Size = New System.Drawing.Size(64, 24)
        Me.btnApplyLensState.TabIndex = 34
        Me.btnApplyLensState.Text = "Apply"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(72, 16)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(64, 24)
        Me.RadioButton2.TabIndex = 35
        Me.RadioButton2.Text = "Closed"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel2.Controls.Add(Me.btnResetMicro)
        Me.Panel2.Controls.Add(Me.btnBootloader)
        Me.Panel2.Controls.Add(Me.btnRestoreFactoryDefaults)
        Me.Panel2.Controls.Add(Me.btnEraseDSP)
        Me.Panel2.Location = New System.Drawing.Point(0, 8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(608, 56)
        Me.Panel2.TabIndex = 58
        '
        'btnResetMicro
        '
        Me.btnResetMicro.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnResetMicro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnResetMicro.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnResetMicro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetMicro.Location = New System.Drawing.Point(304, 8)
        Me.btnResetMicro.Name = "btnResetMicro"
        Me.btnResetMicro.Size = New System.Drawing.Size(112, 40)
        Me.btnResetMicro.TabIndex = 30
        Me.btnResetMicro.Text = "Reset Micro"
        '
        'btnBootloader
        '
        Me.btnBootloader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnBootloader.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBootloader.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnBootloader.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBootloader.Location = New System.Drawing.Point(160, 8)
        Me.btnBootloader.Name = "btnBootloader"
        Me.btnBootloader.Size = New System.Drawing.Size(120, 40)
        Me.btnBootloader.TabIndex = 29
        Me.btnBootloader.Text = "Enter Bootloader Mode"
        '
        'btnRestoreFactoryDefaults
        '
        Me.btnRestoreFactoryDefaults.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnRestoreFactoryDefaults.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRestoreFactoryDefaults.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnRestoreFactoryDefaults.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRestoreFactoryDefaults.Location = New System.Drawing.Point(24, 8)
        Me.btnRestoreFactoryDefaults.Name = "btnRestoreFactoryDefaults"
        Me.btnRestoreFactoryDefaults.Size = New System.Drawing.Size(112, 40)
        Me.btnRestoreFactoryDefaults.TabIndex = 27
        Me.btnRestoreFactoryDefaults.Text = "Set Initial Factory Values"
        '
        'btnEraseDSP
        '
        Me.btnEraseDSP.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnEraseDSP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEraseDSP.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnEraseDSP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEraseDSP.Location = New System.Drawing.Point(440, 8)
        Me.btnEraseDSP.Name = "btnEraseDSP"
        Me.btnEraseDSP.Size = New System.Drawing.Size(112, 40)
        Me.btnEraseDSP.TabIndex = 30
        Me.btnEraseDSP.Text = "Erase DSP Program Memory"
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.chResetColdStarts)
        Me.GroupBox25.Controls.Add(Me.chResetSensorTemp)
        Me.GroupBox25.Controls.Add(Me.chResetHumidity)
        Me.GroupBox25.Controls.Add(Me.chResetHeatsink)
        Me.GroupBox25.Controls.Add(Me.chResetInternal)
        Me.GroupBox25.Controls.Add(Me.Label7)
        Me.GroupBox25.Controls.Add(Me.Label8)
        Me.GroupBox25.Controls.Add(Me.chResetAmbient)
        Me.GroupBox25.Controls.Add(Me.chResetCounter)
        Me.GroupBox25.Controls.Add(Me.btnResetRecords)
        Me.GroupBox25.Controls.Add(Me.btnResetAllRecords)
        Me.GroupBox25.Controls.Add(Me.chResetLensTemp)
        Me.GroupBox25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox25.ForeColor = System.Drawing.Color.Black
        Me.GroupBox25.Location = New System.Drawing.Point(272, 64)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(280, 192)
        Me.GroupBox25.TabIndex = 56
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Reset Records"
        '
        'chResetColdStarts
        '
        Me.chResetColdStarts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chResetColdStarts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chResetColdStarts.Location = New System.Drawing.Point(152, 128)
        Me.chResetColdStarts.Name = "chResetColdStarts"
        Me.chResetColdStarts.Size = New System.Drawing.Size(104, 16)
        Me.chResetColdStarts.TabIndex = 0
        Me.chResetColdStarts.Text = "Cold Starts"
        '
        'chResetSensorTemp
        '
        Me.chResetSensorTemp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chResetSensorTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chResetSensorTemp.Location = New System.Drawing.Point(152, 88)
        Me.chResetSensorTemp.Name = "chResetSensorTemp"
        Me.chResetSensorTemp.Size = New System.Drawing.Size(120, 40)
        Me.chResetSensorTemp.TabIndex = 0
        Me.chResetSensorTemp.Text = "Highest Sensor Temp."
        '
        'chResetHumidity
        '
        Me.chResetHumidity.BackColor = System.Drawing.Color.White
        Me.chResetHumidity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chResetHumidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chResetHumidity.Location = New System.Drawing.Point(8, 120)
        Me.chResetHumidity.Name = "chResetHumidity"
        Me.chResetHumidity.Size = New System.Drawing.Size(112, 32)
        Me.chResetHumidity.TabIndex = 30
        Me.chResetHumidity.Text = "Highest Camera Humidity"
        '
        'chResetHeatsink
        '
        Me.chResetHeatsink.BackColor = System.Drawing.Color.White
        Me.chResetHeatsink.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chResetHeatsink.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chResetHeatsink.Location = New System.Drawing.Point(152, 56)
        Me.chResetHeatsink.Name = "chResetHeatsink"
        Me.chResetHeatsink.Size = New System.Drawing.Size(120, 32)
        Me.chResetHeatsink.TabIndex = 29
        Me.chResetHeatsink.Text = "Highest Heatsink Temperature"
        '
        'chResetInternal
        '
        Me.chResetInternal.BackColor = System.Drawing.Color.White
        Me.chResetInternal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chResetInternal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chResetInternal.Location = New System.Drawing.Point(8, 56)
        Me.chResetInternal.Name = "chResetInternal"
        Me.chResetInternal.Size = New System.Drawing.Size(144, 32)
        Me.chResetInternal.TabIndex = 28
        Me.chResetInternal.Text = "Highest Internal Camera Temperature"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(64, -16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 16)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "lblLensTemp"
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(-144, -16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(144, 16)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Lens Temperature (ºC) = "
        '
        'chResetAmbient
        '
        Me.chResetAmbient.BackColor = System.Drawing.Color.White
        Me.chResetAmbient.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chResetAmbient.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chResetAmbient.Location = New System.Drawing.Point(152, 16)
        Me.chResetAmbient.Name = "chResetAmbient"
        Me.chResetAmbient.Size = New System.Drawing.Size(112, 32)
        Me.chResetAmbient.TabIndex = 30
        Me.chResetAmbient.Text = "Highest Ambient Temperature"
        '
        'chResetCounter
        '
        Me.chResetCounter.BackColor = System.Drawing.Color.White
        Me.chResetCounter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chResetCounter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chResetCounter.Location = New System.Drawing.Point(8, 16)
        Me.chResetCounter.Name = "chResetCounter"
        Me.chResetCounter.Size = New System.Drawing.Size(112, 32)
        Me.chResetCounter.TabIndex = 30
        Me.chResetCounter.Text = "Runtime Counter"
        '
        'btnResetRecords
        '
        Me.btnResetRecords.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnResetRecords.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnResetRecords.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnResetRecords.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetRecords.Location = New System.Drawing.Point(8, 152)
        Me.btnResetRecords.Name = "btnResetRecords"
        Me.btnResetRecords.Size = New System.Drawing.Size(128, 32)
        Me.btnResetRecords.TabIndex = 34
        Me.btnResetRecords.Text = "Permanently Reset Selected  Records"
        '
        'btnResetAllRecords
        '
        Me.btnResetAllRecords.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnResetAllRecords.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnResetAllRecords.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnResetAllRecords.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetAllRecords.Location = New System.Drawing.Point(144, 152)
        Me.btnResetAllRecords.Name = "btnResetAllRecords"
        Me.btnResetAllRecords.Size = New System.Drawing.Size(128, 32)
        Me.btnResetAllRecords.TabIndex = 34
        Me.btnResetAllRecords.Text = "Permanently Reset All Records"
        '
        'chResetLensTemp
        '
        Me.chResetLensTemp.BackColor = System.Drawing.Color.White
        Me.chResetLensTemp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chResetLensTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chResetLensTemp.Location = New System.Drawing.Point(8, 96)
        Me.chResetLensTemp.Name = "chResetLensTemp"
        Me.chResetLensTemp.Size = New System.Drawing.Size(168, 24)
        Me.chResetLensTemp.TabIndex = 30
        Me.chResetLensTemp.Text = "Highest Lens Temp."
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.btnSerialNumApply)
        Me.GroupBox26.Controls.Add(Me.numSerialNum)
        Me.GroupBox26.Controls.Add(Me.Label58)
        Me.GroupBox26.Controls.Add(Me.txtBuildStatus)
        Me.GroupBox26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox26.Location = New System.Drawing.Point(24, 64)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(248, 136)
        Me.GroupBox26.TabIndex = 55
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Build Status"
        '
        'btnSerialNumApply
        '
        Me.btnSerialNumApply.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSerialNumApply.BalloonContent = Nothing
        Me.btnSerialNumApply.BalloonTitle = Nothing
        Me.btnSerialNumApply.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSerialNumApply.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSerialNumApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSerialNumApply.Location = New System.Drawing.Point(160, 8)
        Me.btnSerialNumApply.Name = "btnSerialNumApply"
        Me.btnSerialNumApply.Size = New System.Drawing.Size(80, 32)
        Me.btnSerialNumApply.TabIndex = 61
        Me.btnSerialNumApply.Text = "Permanently Apply"
        '
        'numSerialNum
        '
        Me.numSerialNum.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.numSerialNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSerialNum.Location = New System.Drawing.Point(96, 16)
        Me.numSerialNum.LowerLimit = 0
        Me.numSerialNum.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numSerialNum.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numSerialNum.Name = "numSerialNum"
        Me.numSerialNum.Size = New System.Drawing.Size(56, 21)
        Me.numSerialNum.TabIndex = 60
        Me.numSerialNum.Units = Nothing
        Me.numSerialNum.UpperLimit = 0
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(8, 16)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(84, 23)
        Me.Label58.TabIndex = 59
        Me.Label58.Text = "Serial Number"
        '
        'txtBuildStatus
        '
        Me.txtBuildStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuildStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuildStatus.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtBuildStatus.Location = New System.Drawing.Point(8, 40)
        Me.txtBuildStatus.Name = "txtBuildStatus"
        Me.txtBuildStatus.ReadOnly = True
        Me.txtBuildStatus.Size = New System.Drawing.Size(232, 88)
        Me.txtBuildStatus.TabIndex = 58
        Me.txtBuildStatus.Text = ""
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.txtErrorStatus)
        Me.GroupBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox23.Location = New System.Drawing.Point(24, 256)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(528, 112)
        Me.GroupBox23.TabIndex = 55
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Reported Errors"
        '
        'txtErrorStatus
        '
        Me.txtErrorStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtErrorStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtErrorStatus.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtErrorStatus.Location = New System.Drawing.Point(16, 16)
        Me.txtErrorStatus.Name = "txtErrorStatus"
        Me.txtErrorStatus.ReadOnly = True
        Me.txtErrorStatus.Size = New System.Drawing.Size(496, 88)
        Me.txtErrorStatus.TabIndex = 58
        Me.txtErrorStatus.Text = ""
        '
        'tabTimeDate
        '
        Me.tabTimeDate.BackColor = System.Drawing.Color.White
        Me.tabTimeDate.Controls.Add(Me.grpDateTime)
        Me.tabTimeDate.Location = New System.Drawing.Point(4, 27)
        Me.tabTimeDate.Name = "tabTimeDate"
        Me.tabTimeDate.Size = New System.Drawing.Size(606, 400)
        Me.tabTimeDate.TabIndex = 8
        Me.tabTimeDate.Text = "Date & Time"
        '
        'grpDateTime
        '
        Me.grpDateTime.Controls.Add(Me.chUpdate)
        Me.grpDateTime.Controls.Add(Me.optCamera)
        Me.grpDateTime.Controls.Add(Me.monthCalendar)
        Me.grpDateTime.Controls.Add(Me.GroupBox39)
        Me.grpDateTime.Controls.Add(Me.GroupBox40)
        Me.grpDateTime.Controls.Add(Me.GroupBox41)
        Me.grpDateTime.Controls.Add(Me.optComputer)
        Me.grpDateTime.Controls.Add(Me.btnSendDateTime)
        Me.grpDateTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDateTime.Location = New System.Drawing.Point(56, 16)
        Me.grpDateTime.Name = "grpDateTime"
        Me.grpDateTime.Size = New System.Drawing.Size(464, 192)
        Me.grpDateTime.TabIndex = 10
        Me.grpDateTime.TabStop = False
        '
        'chUpdate
        '
        Me.chUpdate.Checked = True
        Me.chUpdate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chUpdate.Location = New System.Drawing.Point(8, 64)
        Me.chUpdate.Name = "chUpdate"
        Me.chUpdate.Size = New System.Drawing.Size(128, 24)
        Me.chUpdate.TabIndex = 8
        Me.chUpdate.Text = "Auto Refresh Clock"
        '
        'optCamera
        '
        Me.optCamera.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optCamera.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCamera.Location = New System.Drawing.Point(8, 16)
        Me.optCamera.Name = "optCamera"
        Me.optCamera.Size = New System.Drawing.Size(104, 32)
        Me.optCamera.TabIndex = 7
        Me.optCamera.Text = "Current Camera Time"
        '
        'monthCalendar
        '
        Me.monthCalendar.BackColor = System.Drawing.Color.White
        Me.monthCalendar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.monthCalendar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.monthCalendar.Location = New System.Drawing.Point(240, 8)
        Me.monthCalendar.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.monthCalendar.MaxSelectionCount = 1
        Me.monthCalendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.monthCalendar.Name = "monthCalendar"
        Me.monthCalendar.TabIndex = 6
        Me.monthCalendar.TitleBackColor = System.Drawing.Color.SteelBlue
        '
        'GroupBox39
        '
        Me.GroupBox39.Controls.Add(Me.numHours)
        Me.GroupBox39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox39.Location = New System.Drawing.Point(8, 96)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(64, 56)
        Me.GroupBox39.TabIndex = 2
        Me.GroupBox39.TabStop = False
        Me.GroupBox39.Text = "Hours"
        '
        'numHours
        '
        Me.numHours.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numHours.ForeColor = System.Drawing.Color.MediumBlue
        Me.numHours.Location = New System.Drawing.Point(8, 24)
        Me.numHours.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.numHours.Name = "numHours"
        Me.numHours.ReadOnly = True
        Me.numHours.Size = New System.Drawing.Size(48, 21)
        Me.numHours.TabIndex = 1
        '
        'GroupBox40
        '
        Me.GroupBox40.Controls.Add(Me.numMinutes)
        Me.GroupBox40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox40.Location = New System.Drawing.Point(80, 96)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(64, 56)
        Me.GroupBox40.TabIndex = 5
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "Minutes"
        '
        'numMinutes
        '
        Me.numMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMinutes.ForeColor = System.Drawing.Color.MediumBlue
        Me.numMinutes.Location = New System.Drawing.Point(8, 24)
        Me.numMinutes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.numMinutes.Name = "numMinutes"
        Me.numMinutes.ReadOnly = True
        Me.numMinutes.Size = New System.Drawing.Size(48, 21)
        Me.numMinutes.TabIndex = 2
        '
        'GroupBox41
        '
        Me.GroupBox41.Controls.Add(Me.numSeconds)
        Me.GroupBox41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox41.Location = New System.Drawing.Point(152, 96)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(72, 56)
        Me.GroupBox41.TabIndex = 5
        Me.GroupBox41.TabStop = False
        Me.GroupBox41.Text = "Seconds"
        '
        'numSeconds
        '
        Me.numSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSeconds.ForeColor = System.Drawing.Color.MediumBlue
        Me.numSeconds.Location = New System.Drawing.Point(8, 24)
        Me.numSeconds.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.numSeconds.Name = "numSeconds"
        Me.numSeconds.ReadOnly = True
        Me.numSeconds.Size = New System.Drawing.Size(48, 21)
        Me.numSeconds.TabIndex = 2
        '
        'optComputer
        '
        Me.optComputer.Checked = True
        Me.optComputer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optComputer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optComputer.Location = New System.Drawing.Point(120, 16)
        Me.optComputer.Name = "optComputer"
        Me.optComputer.Size = New System.Drawing.Size(112, 32)
        Me.optComputer.TabIndex = 7
        Me.optComputer.TabStop = True
        Me.optComputer.Text = "Current Computer Time"
        '
        'btnSendDateTime
        '
        Me.btnSendDateTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSendDateTime.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSendDateTime.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSendDateTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendDateTime.Location = New System.Drawing.Point(8, 160)
        Me.btnSendDateTime.Name = "btnSendDateTime"
        Me.btnSendDateTime.Size = New System.Drawing.Size(216, 24)
        Me.btnSendDateTime.TabIndex = 12
        Me.btnSendDateTime.Text = "Permanently apply to Camera"
        '
        'tabTemp
        '
        Me.tabTemp.BackColor = System.Drawing.Color.White
        Me.tabTemp.Controls.Add(Me.btnApplyTempSettings)
        Me.tabTemp.Controls.Add(Me.GroupBox10)
        Me.tabTemp.Controls.Add(Me.grpCurrentTemps)
        Me.tabTemp.Controls.Add(Me.GroupBox12)
        Me.tabTemp.Controls.Add(Me.GroupBox17)
        Me.tabTemp.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabTemp.Location = New System.Drawing.Point(4, 27)
        Me.tabTemp.Name = "tabTemp"
        Me.tabTemp.Size = New System.Drawing.Size(606, 400)
        Me.tabTemp.TabIndex = 3
        Me.tabTemp.Text = "Temperature"
        '
        'btnApplyTempSettings
        '
        Me.btnApplyTempSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnApplyTempSettings.BalloonContent = Nothing
        Me.btnApplyTempSettings.BalloonTitle = Nothing
        Me.btnApplyTempSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApplyTempSettings.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnApplyTempSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApplyTempSettings.Location = New System.Drawing.Point(168, 312)
        Me.btnApplyTempSettings.Name = "btnApplyTempSettings"
        Me.btnApplyTempSettings.Size = New System.Drawing.Size(232, 40)
        Me.btnApplyTempSettings.TabIndex = 18
        Me.btnApplyTempSettings.Text = "Temporarily apply to Camera"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.numHeatsink_too_hot_temp)
        Me.GroupBox10.Controls.Add(Me.numPeltier_too_hot_temp)
        Me.GroupBox10.Controls.Add(Me.numUlis_30deg_ref_val)
        Me.GroupBox10.Controls.Add(Me.Label57)
        Me.GroupBox10.Controls.Add(Me.Label11)
        Me.GroupBox10.Controls.Add(Me.chPeltier_on)
        Me.GroupBox10.Controls.Add(Me.Label10)
        Me.GroupBox10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(15, 10)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(249, 206)
        Me.GroupBox10.TabIndex = 6
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Peltier Control"
        '
        'numHeatsink_too_hot_temp
        '
        Me.numHeatsink_too_hot_temp.BackColor = System.Drawing.Color.White
        Me.numHeatsink_too_hot_temp.Location = New System.Drawing.Point(160, 152)
        Me.numHeatsink_too_hot_temp.LowerLimit = 0
    End Sub

End Class
