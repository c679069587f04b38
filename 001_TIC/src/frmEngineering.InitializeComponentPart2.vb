Imports TicControlLibrary
Partial Class frmEngineering
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'numVSkimming
        '
        Me.numVSkimming.TrackBarTickFrequency = 1
        Me.numVSkimming.VoltsValue = 0
        '
        'numVfid
        '
        Me.numVfid.BackColor = System.Drawing.Color.White
        Me.numVfid.ConversionType = Nothing
        Me.numVfid.Counts = 0
        Me.numVfid.Location = New System.Drawing.Point(88, 48)
        Me.numVfid.MilliVoltsMax = 0
        Me.numVfid.MilliVoltsMin = 0
        Me.numVfid.Name = "numVfid"
        Me.numVfid.Size = New System.Drawing.Size(80, 56)
        Me.numVfid.TabIndex = 61
        Me.numVfid.ToolTip = Nothing
        Me.numVfid.TrackBarLargeChange = 5
        Me.numVfid.TrackBarSmallChange = 1
        Me.numVfid.TrackBarTickFrequency = 1
        Me.numVfid.VoltsValue = 0
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(296, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 32)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "Peltier Set Point (mV)"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(192, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 32)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "SKIMMING (mV)"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(96, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 32)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "FID (mV)"
        '
        'btnCalibVoltsWrite
        '
        Me.btnCalibVoltsWrite.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCalibVoltsWrite.BalloonContent = Nothing
        Me.btnCalibVoltsWrite.BalloonTitle = Nothing
        Me.btnCalibVoltsWrite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalibVoltsWrite.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCalibVoltsWrite.Location = New System.Drawing.Point(16, 112)
        Me.btnCalibVoltsWrite.Name = "btnCalibVoltsWrite"
        Me.btnCalibVoltsWrite.Size = New System.Drawing.Size(344, 24)
        Me.btnCalibVoltsWrite.TabIndex = 12
        Me.btnCalibVoltsWrite.Text = "Temporarily apply to Camera"
        '
        'grpFactCal
        '
        Me.grpFactCal.Controls.Add(Me.btnTempSave)
        Me.grpFactCal.Controls.Add(Me.btnFactoryCal)
        Me.grpFactCal.Controls.Add(Me.lblCurrentMode)
        Me.grpFactCal.Controls.Add(Me.Label38)
        Me.grpFactCal.Controls.Add(Me.numCalibColdTemp)
        Me.grpFactCal.Controls.Add(Me.numCalibHotTemp)
        Me.grpFactCal.Controls.Add(Me.Label39)
        Me.grpFactCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFactCal.ForeColor = System.Drawing.Color.Black
        Me.grpFactCal.Location = New System.Drawing.Point(8, 72)
        Me.grpFactCal.Name = "grpFactCal"
        Me.grpFactCal.Size = New System.Drawing.Size(272, 104)
        Me.grpFactCal.TabIndex = 0
        Me.grpFactCal.TabStop = False
        Me.grpFactCal.Text = "Factory Calibration"
        '
        'btnTempSave
        '
        Me.btnTempSave.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnTempSave.BalloonContent = Nothing
        Me.btnTempSave.BalloonTitle = Nothing
        Me.btnTempSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTempSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTempSave.Location = New System.Drawing.Point(184, 40)
        Me.btnTempSave.Name = "btnTempSave"
        Me.btnTempSave.Size = New System.Drawing.Size(80, 23)
        Me.btnTempSave.TabIndex = 29
        Me.btnTempSave.Text = "Temp Save"
        '
        'btnFactoryCal
        '
        Me.btnFactoryCal.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnFactoryCal.BalloonContent = Nothing
        Me.btnFactoryCal.BalloonTitle = Nothing
        Me.btnFactoryCal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFactoryCal.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFactoryCal.Location = New System.Drawing.Point(40, 72)
        Me.btnFactoryCal.Name = "btnFactoryCal"
        Me.btnFactoryCal.Size = New System.Drawing.Size(112, 24)
        Me.btnFactoryCal.TabIndex = 28
        Me.btnFactoryCal.Text = "Start"
        '
        'lblCurrentMode
        '
        Me.lblCurrentMode.Enabled = False
        Me.lblCurrentMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentMode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCurrentMode.Location = New System.Drawing.Point(40, 16)
        Me.lblCurrentMode.Name = "lblCurrentMode"
        Me.lblCurrentMode.Size = New System.Drawing.Size(168, 16)
        Me.lblCurrentMode.TabIndex = 27
        Me.lblCurrentMode.Text = "Mode"
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(16, 32)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(88, 16)
        Me.Label38.TabIndex = 26
        Me.Label38.Text = "Cold Temp (ºC) "
        '
        'numCalibColdTemp
        '
        Me.numCalibColdTemp.BackColor = System.Drawing.SystemColors.Info
        Me.numCalibColdTemp.Location = New System.Drawing.Point(16, 48)
        Me.numCalibColdTemp.LowerLimit = 0
        Me.numCalibColdTemp.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numCalibColdTemp.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numCalibColdTemp.Name = "numCalibColdTemp"
        Me.numCalibColdTemp.Size = New System.Drawing.Size(64, 21)
        Me.numCalibColdTemp.TabIndex = 25
        Me.numCalibColdTemp.Units = Nothing
        Me.numCalibColdTemp.UpperLimit = 0
        '
        'numCalibHotTemp
        '
        Me.numCalibHotTemp.BackColor = System.Drawing.SystemColors.Info
        Me.numCalibHotTemp.Location = New System.Drawing.Point(112, 48)
        Me.numCalibHotTemp.LowerLimit = 0
        Me.numCalibHotTemp.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numCalibHotTemp.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numCalibHotTemp.Name = "numCalibHotTemp"
        Me.numCalibHotTemp.Size = New System.Drawing.Size(56, 21)
        Me.numCalibHotTemp.TabIndex = 25
        Me.numCalibHotTemp.Units = Nothing
        Me.numCalibHotTemp.UpperLimit = 0
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(112, 32)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(88, 16)
        Me.Label39.TabIndex = 26
        Me.Label39.Text = "Hot Temp (ºC) "
        '
        'tabNetwork
        '
        Me.tabNetwork.BackColor = System.Drawing.Color.White
        Me.tabNetwork.Controls.Add(Me.GroupBox4)
        Me.tabNetwork.Controls.Add(Me.GroupBox22)
        Me.tabNetwork.Location = New System.Drawing.Point(4, 27)
        Me.tabNetwork.Name = "tabNetwork"
        Me.tabNetwork.Size = New System.Drawing.Size(606, 400)
        Me.tabNetwork.TabIndex = 7
        Me.tabNetwork.Text = "Network"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.numIPaddress_byte3_LSB)
        Me.GroupBox4.Controls.Add(Me.numIPaddress_byte2)
        Me.GroupBox4.Controls.Add(Me.numIPaddress_byte1)
        Me.GroupBox4.Controls.Add(Me.numIPaddress_byte0_MSB)
        Me.GroupBox4.Controls.Add(Me.numMACaddress_byte5_LSB)
        Me.GroupBox4.Controls.Add(Me.numMACaddress_byte4)
        Me.GroupBox4.Controls.Add(Me.numMACaddress_byte3)
        Me.GroupBox4.Controls.Add(Me.numMACaddress_byte2)
        Me.GroupBox4.Controls.Add(Me.numMACaddress_byte1)
        Me.GroupBox4.Controls.Add(Me.numMACaddress_byte0_MSB)
        Me.GroupBox4.Controls.Add(Me.Label64)
        Me.GroupBox4.Controls.Add(Me.Label65)
        Me.GroupBox4.Controls.Add(Me.Label66)
        Me.GroupBox4.Controls.Add(Me.Label67)
        Me.GroupBox4.Controls.Add(Me.Label68)
        Me.GroupBox4.Controls.Add(Me.Label59)
        Me.GroupBox4.Controls.Add(Me.Label60)
        Me.GroupBox4.Controls.Add(Me.Label61)
        Me.GroupBox4.Controls.Add(Me.Label62)
        Me.GroupBox4.Controls.Add(Me.Label63)
        Me.GroupBox4.Controls.Add(Me.btnNetworkApply)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(32, 16)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(320, 176)
        Me.GroupBox4.TabIndex = 60
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Network Addresses"
        '
        'numIPaddress_byte3_LSB
        '
        Me.numIPaddress_byte3_LSB.BackColor = System.Drawing.Color.White
        Me.numIPaddress_byte3_LSB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numIPaddress_byte3_LSB.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.numIPaddress_byte3_LSB.Location = New System.Drawing.Point(176, 96)
        Me.numIPaddress_byte3_LSB.LowerLimit = 0
        Me.numIPaddress_byte3_LSB.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numIPaddress_byte3_LSB.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numIPaddress_byte3_LSB.Name = "numIPaddress_byte3_LSB"
        Me.numIPaddress_byte3_LSB.Size = New System.Drawing.Size(48, 21)
        Me.numIPaddress_byte3_LSB.TabIndex = 60
        Me.numIPaddress_byte3_LSB.Units = Nothing
        Me.numIPaddress_byte3_LSB.UpperLimit = 0
        '
        'numIPaddress_byte2
        '
        Me.numIPaddress_byte2.BackColor = System.Drawing.Color.White
        Me.numIPaddress_byte2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numIPaddress_byte2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.numIPaddress_byte2.Location = New System.Drawing.Point(120, 96)
        Me.numIPaddress_byte2.LowerLimit = 0
        Me.numIPaddress_byte2.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numIPaddress_byte2.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numIPaddress_byte2.Name = "numIPaddress_byte2"
        Me.numIPaddress_byte2.Size = New System.Drawing.Size(48, 21)
        Me.numIPaddress_byte2.TabIndex = 60
        Me.numIPaddress_byte2.Units = Nothing
        Me.numIPaddress_byte2.UpperLimit = 0
        '
        'numIPaddress_byte1
        '
        Me.numIPaddress_byte1.BackColor = System.Drawing.Color.White
        Me.numIPaddress_byte1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numIPaddress_byte1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.numIPaddress_byte1.Location = New System.Drawing.Point(64, 96)
        Me.numIPaddress_byte1.LowerLimit = 0
        Me.numIPaddress_byte1.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numIPaddress_byte1.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numIPaddress_byte1.Name = "numIPaddress_byte1"
        Me.numIPaddress_byte1.Size = New System.Drawing.Size(48, 21)
        Me.numIPaddress_byte1.TabIndex = 60
        Me.numIPaddress_byte1.Units = Nothing
        Me.numIPaddress_byte1.UpperLimit = 0
        '
        'numIPaddress_byte0_MSB
        '
        Me.numIPaddress_byte0_MSB.BackColor = System.Drawing.Color.White
        Me.numIPaddress_byte0_MSB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numIPaddress_byte0_MSB.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.numIPaddress_byte0_MSB.Location = New System.Drawing.Point(8, 96)
        Me.numIPaddress_byte0_MSB.LowerLimit = 0
        Me.numIPaddress_byte0_MSB.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numIPaddress_byte0_MSB.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numIPaddress_byte0_MSB.Name = "numIPaddress_byte0_MSB"
        Me.numIPaddress_byte0_MSB.Size = New System.Drawing.Size(48, 21)
        Me.numIPaddress_byte0_MSB.TabIndex = 60
        Me.numIPaddress_byte0_MSB.Units = Nothing
        Me.numIPaddress_byte0_MSB.UpperLimit = 0
        '
        'numMACaddress_byte5_LSB
        '
        Me.numMACaddress_byte5_LSB.BackColor = System.Drawing.Color.White
        Me.numMACaddress_byte5_LSB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMACaddress_byte5_LSB.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.numMACaddress_byte5_LSB.Hexadecimal = True
        Me.numMACaddress_byte5_LSB.Location = New System.Drawing.Point(248, 40)
        Me.numMACaddress_byte5_LSB.LowerLimit = 0
        Me.numMACaddress_byte5_LSB.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMACaddress_byte5_LSB.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMACaddress_byte5_LSB.Name = "numMACaddress_byte5_LSB"
        Me.numMACaddress_byte5_LSB.Size = New System.Drawing.Size(40, 21)
        Me.numMACaddress_byte5_LSB.TabIndex = 60
        Me.numMACaddress_byte5_LSB.Units = Nothing
        Me.numMACaddress_byte5_LSB.UpperLimit = 0
        '
        'numMACaddress_byte4
        '
        Me.numMACaddress_byte4.BackColor = System.Drawing.Color.White
        Me.numMACaddress_byte4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMACaddress_byte4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.numMACaddress_byte4.Hexadecimal = True
        Me.numMACaddress_byte4.Location = New System.Drawing.Point(200, 40)
        Me.numMACaddress_byte4.LowerLimit = 0
        Me.numMACaddress_byte4.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMACaddress_byte4.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMACaddress_byte4.Name = "numMACaddress_byte4"
        Me.numMACaddress_byte4.Size = New System.Drawing.Size(40, 21)
        Me.numMACaddress_byte4.TabIndex = 60
        Me.numMACaddress_byte4.Units = Nothing
        Me.numMACaddress_byte4.UpperLimit = 0
        '
        'numMACaddress_byte3
        '
        Me.numMACaddress_byte3.BackColor = System.Drawing.Color.White
        Me.numMACaddress_byte3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMACaddress_byte3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.numMACaddress_byte3.Hexadecimal = True
        Me.numMACaddress_byte3.Location = New System.Drawing.Point(152, 40)
        Me.numMACaddress_byte3.LowerLimit = 0
        Me.numMACaddress_byte3.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMACaddress_byte3.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMACaddress_byte3.Name = "numMACaddress_byte3"
        Me.numMACaddress_byte3.Size = New System.Drawing.Size(40, 21)
        Me.numMACaddress_byte3.TabIndex = 60
        Me.numMACaddress_byte3.Units = Nothing
        Me.numMACaddress_byte3.UpperLimit = 0
        '
        'numMACaddress_byte2
        '
        Me.numMACaddress_byte2.BackColor = System.Drawing.Color.White
        Me.numMACaddress_byte2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMACaddress_byte2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.numMACaddress_byte2.Hexadecimal = True
        Me.numMACaddress_byte2.Location = New System.Drawing.Point(104, 40)
        Me.numMACaddress_byte2.LowerLimit = 0
        Me.numMACaddress_byte2.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMACaddress_byte2.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMACaddress_byte2.Name = "numMACaddress_byte2"
        Me.numMACaddress_byte2.Size = New System.Drawing.Size(40, 21)
        Me.numMACaddress_byte2.TabIndex = 60
        Me.numMACaddress_byte2.Units = Nothing
        Me.numMACaddress_byte2.UpperLimit = 0
        '
        'numMACaddress_byte1
        '
        Me.numMACaddress_byte1.BackColor = System.Drawing.Color.White
        Me.numMACaddress_byte1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMACaddress_byte1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.numMACaddress_byte1.Hexadecimal = True
        Me.numMACaddress_byte1.Location = New System.Drawing.Point(56, 40)
        Me.numMACaddress_byte1.LowerLimit = 0
        Me.numMACaddress_byte1.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMACaddress_byte1.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMACaddress_byte1.Name = "numMACaddress_byte1"
        Me.numMACaddress_byte1.Size = New System.Drawing.Size(40, 21)
        Me.numMACaddress_byte1.TabIndex = 60
        Me.numMACaddress_byte1.Units = Nothing
        Me.numMACaddress_byte1.UpperLimit = 0
        '
        'numMACaddress_byte0_MSB
        '
        Me.numMACaddress_byte0_MSB.BackColor = System.Drawing.Color.White
        Me.numMACaddress_byte0_MSB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numMACaddress_byte0_MSB.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.numMACaddress_byte0_MSB.Hexadecimal = True
        Me.numMACaddress_byte0_MSB.Location = New System.Drawing.Point(8, 40)
        Me.numMACaddress_byte0_MSB.LowerLimit = 0
        Me.numMACaddress_byte0_MSB.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMACaddress_byte0_MSB.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMACaddress_byte0_MSB.Name = "numMACaddress_byte0_MSB"
        Me.numMACaddress_byte0_MSB.Size = New System.Drawing.Size(40, 21)
        Me.numMACaddress_byte0_MSB.TabIndex = 60
        Me.numMACaddress_byte0_MSB.Units = Nothing
        Me.numMACaddress_byte0_MSB.UpperLimit = 0
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(8, 16)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(248, 16)
        Me.Label64.TabIndex = 10
        Me.Label64.Text = "MAC Address (Hexadecimal notation)"
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label65.Location = New System.Drawing.Point(56, 96)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(16, 23)
        Me.Label65.TabIndex = 1
        Me.Label65.Text = "."
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label66.Location = New System.Drawing.Point(112, 96)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(16, 23)
        Me.Label66.TabIndex = 1
        Me.Label66.Text = "."
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label67.Location = New System.Drawing.Point(168, 96)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(8, 23)
        Me.Label67.TabIndex = 1
        Me.Label67.Text = "."
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(8, 72)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(208, 16)
        Me.Label68.TabIndex = 10
        Me.Label68.Text = "IP Address (v4 Dot-decimal notation)"
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label59.Location = New System.Drawing.Point(48, 40)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(16, 23)
        Me.Label59.TabIndex = 1
        Me.Label59.Text = ":"
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label60.Location = New System.Drawing.Point(96, 40)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(16, 23)
        Me.Label60.TabIndex = 1
        Me.Label60.Text = ":"
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label61.Location = New System.Drawing.Point(144, 40)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(16, 23)
        Me.Label61.TabIndex = 1
        Me.Label61.Text = ":"
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label62.Location = New System.Drawing.Point(192, 40)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(16, 23)
        Me.Label62.TabIndex = 1
        Me.Label62.Text = ":"
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label63.Location = New System.Drawing.Point(240, 40)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(16, 23)
        Me.Label63.TabIndex = 1
        Me.Label63.Text = ":"
        '
        'btnNetworkApply
        '
        Me.btnNetworkApply.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnNetworkApply.BalloonContent = Nothing
        Me.btnNetworkApply.BalloonTitle = Nothing
        Me.btnNetworkApply.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNetworkApply.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnNetworkApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNetworkApply.Location = New System.Drawing.Point(8, 136)
        Me.btnNetworkApply.Name = "btnNetworkApply"
        Me.btnNetworkApply.Size = New System.Drawing.Size(304, 32)
        Me.btnNetworkApply.TabIndex = 62
        Me.btnNetworkApply.Text = "Permanently apply to Camera"
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.chMPEG4StreamingVideo)
        Me.GroupBox22.Controls.Add(Me.btnStreamingVideo)
        Me.GroupBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox22.Location = New System.Drawing.Point(368, 16)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(200, 176)
        Me.GroupBox22.TabIndex = 61
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "MPEG4 Streaming Video"
        '
        'chMPEG4StreamingVideo
        '
        Me.chMPEG4StreamingVideo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chMPEG4StreamingVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.chMPEG4StreamingVideo.Location = New System.Drawing.Point(16, 24)
        Me.chMPEG4StreamingVideo.Name = "chMPEG4StreamingVideo"
        Me.chMPEG4StreamingVideo.Size = New System.Drawing.Size(120, 32)
        Me.chMPEG4StreamingVideo.TabIndex = 12
        Me.chMPEG4StreamingVideo.Text = "Enabled"
        '
        'btnStreamingVideo
        '
        Me.btnStreamingVideo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnStreamingVideo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStreamingVideo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStreamingVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStreamingVideo.Location = New System.Drawing.Point(24, 136)
        Me.btnStreamingVideo.Name = "btnStreamingVideo"
        Me.btnStreamingVideo.Size = New System.Drawing.Size(152, 32)
        Me.btnStreamingVideo.TabIndex = 34
        Me.btnStreamingVideo.Text = "Permanently apply to Camera"
        '
        'tabDisplaySettings
        '
        Me.tabDisplaySettings.BackColor = System.Drawing.Color.White
        Me.tabDisplaySettings.Controls.Add(Me.btnLoadInitFile)
        Me.tabDisplaySettings.Controls.Add(Me.btnGenInitFile)
        Me.tabDisplaySettings.Controls.Add(Me.btnDisplayPermWrite)
        Me.tabDisplaySettings.Controls.Add(Me.btnDisplayTempWrite)
        Me.tabDisplaySettings.Controls.Add(Me.cmbDisplaySettings)
        Me.tabDisplaySettings.Controls.Add(Me.grpAuthorisation)
        Me.tabDisplaySettings.Controls.Add(Me.grpShowOnCameraDisplay)
        Me.tabDisplaySettings.Controls.Add(Me.grpTempUnits)
        Me.tabDisplaySettings.Controls.Add(Me.grpScreenColourSettings)
        Me.tabDisplaySettings.Controls.Add(Me.btnDisplayRestoreDefault)
        Me.tabDisplaySettings.Controls.Add(Me.btnCopyDisplaySettings)
        Me.tabDisplaySettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabDisplaySettings.Location = New System.Drawing.Point(4, 27)
        Me.tabDisplaySettings.Name = "tabDisplaySettings"
        Me.tabDisplaySettings.Size = New System.Drawing.Size(606, 400)
        Me.tabDisplaySettings.TabIndex = 6
        Me.tabDisplaySettings.Text = "Display"
        '
        'btnLoadInitFile
        '
        Me.btnLoadInitFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnLoadInitFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLoadInitFile.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLoadInitFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoadInitFile.Location = New System.Drawing.Point(472, 344)
        Me.btnLoadInitFile.Name = "btnLoadInitFile"
        Me.btnLoadInitFile.Size = New System.Drawing.Size(128, 24)
        Me.btnLoadInitFile.TabIndex = 66
        Me.btnLoadInitFile.Text = "Load CSV File"
        '
        'btnGenInitFile
        '
        Me.btnGenInitFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnGenInitFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGenInitFile.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnGenInitFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGenInitFile.Location = New System.Drawing.Point(8, 344)
        Me.btnGenInitFile.Name = "btnGenInitFile"
        Me.btnGenInitFile.Size = New System.Drawing.Size(136, 24)
        Me.btnGenInitFile.TabIndex = 65
        Me.btnGenInitFile.Text = "Generate CSV File"
        '
        'btnDisplayPermWrite
        '
        Me.btnDisplayPermWrite.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDisplayPermWrite.BalloonContent = Nothing
        Me.btnDisplayPermWrite.BalloonTitle = Nothing
        Me.btnDisplayPermWrite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDisplayPermWrite.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDisplayPermWrite.Location = New System.Drawing.Point(472, 264)
        Me.btnDisplayPermWrite.Name = "btnDisplayPermWrite"
        Me.btnDisplayPermWrite.Size = New System.Drawing.Size(128, 32)
        Me.btnDisplayPermWrite.TabIndex = 63
        Me.btnDisplayPermWrite.Text = "Permanently apply to Camera"
        '
        'btnDisplayTempWrite
        '
        Me.btnDisplayTempWrite.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDisplayTempWrite.BalloonContent = Nothing
        Me.btnDisplayTempWrite.BalloonTitle = Nothing
        Me.btnDisplayTempWrite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDisplayTempWrite.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDisplayTempWrite.Location = New System.Drawing.Point(8, 264)
        Me.btnDisplayTempWrite.Name = "btnDisplayTempWrite"
        Me.btnDisplayTempWrite.Size = New System.Drawing.Size(136, 32)
        Me.btnDisplayTempWrite.TabIndex = 62
        Me.btnDisplayTempWrite.Text = "Temporarily apply to Camera"
        '
        'cmbDisplaySettings
        '
        Me.cmbDisplaySettings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisplaySettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDisplaySettings.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.cmbDisplaySettings.Items.AddRange(New Object() {"Factory Display Settings", "Customer Display Settings"})
        Me.cmbDisplaySettings.Location = New System.Drawing.Point(189, 8)
        Me.cmbDisplaySettings.Name = "cmbDisplaySettings"
        Me.cmbDisplaySettings.Size = New System.Drawing.Size(243, 28)
        Me.cmbDisplaySettings.TabIndex = 61
        '
        'grpAuthorisation
        '
        Me.grpAuthorisation.Controls.Add(Me.chAuthZoomx2)
        Me.grpAuthorisation.Controls.Add(Me.chAuthSpot)
        Me.grpAuthorisation.Controls.Add(Me.chAuthAmbient)
        Me.grpAuthorisation.Controls.Add(Me.chAuthDate)
        Me.grpAuthorisation.Controls.Add(Me.chModeSymbolAuthorisation)
        Me.grpAuthorisation.Controls.Add(Me.chIRColourSchemeAuthorisation)
        Me.grpAuthorisation.Controls.Add(Me.chIRImageScrollAuthorisation)
        Me.grpAuthorisation.ForeColor = System.Drawing.Color.Black
        Me.grpAuthorisation.Location = New System.Drawing.Point(216, 48)
        Me.grpAuthorisation.Name = "grpAuthorisation"
        Me.grpAuthorisation.Size = New System.Drawing.Size(136, 208)
        Me.grpAuthorisation.TabIndex = 29
        Me.grpAuthorisation.TabStop = False
        Me.grpAuthorisation.Text = "Authorisation"
        '
        'chAuthZoomx2
        '
        Me.chAuthZoomx2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chAuthZoomx2.Location = New System.Drawing.Point(8, 16)
        Me.chAuthZoomx2.Name = "chAuthZoomx2"
        Me.chAuthZoomx2.Size = New System.Drawing.Size(72, 24)
        Me.chAuthZoomx2.TabIndex = 0
        Me.chAuthZoomx2.Text = "Zoom x2"
        '
        'chAuthSpot
        '
        Me.chAuthSpot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chAuthSpot.Location = New System.Drawing.Point(8, 40)
        Me.chAuthSpot.Name = "chAuthSpot"
        Me.chAuthSpot.TabIndex = 0
        Me.chAuthSpot.Text = "Spot Function"
        '
        'chAuthAmbient
        '
        Me.chAuthAmbient.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chAuthAmbient.Location = New System.Drawing.Point(8, 88)
        Me.chAuthAmbient.Name = "chAuthAmbient"
        Me.chAuthAmbient.Size = New System.Drawing.Size(120, 24)
        Me.chAuthAmbient.TabIndex = 0
        Me.chAuthAmbient.Text = "Ambient Function"
        '
        'chAuthDate
        '
        Me.chAuthDate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chAuthDate.Location = New System.Drawing.Point(8, 64)
        Me.chAuthDate.Name = "chAuthDate"
        Me.chAuthDate.Size = New System.Drawing.Size(112, 24)
        Me.chAuthDate.TabIndex = 0
        Me.chAuthDate.Text = "Date and Time"
        '
        'chModeSymbolAuthorisation
        '
        Me.chModeSymbolAuthorisation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chModeSymbolAuthorisation.Location = New System.Drawing.Point(8, 112)
        Me.chModeSymbolAuthorisation.Name = "chModeSymbolAuthorisation"
        Me.chModeSymbolAuthorisation.Size = New System.Drawing.Size(120, 24)
        Me.chModeSymbolAuthorisation.TabIndex = 0
        Me.chModeSymbolAuthorisation.Text = "Mode Symbol"
        '
        'chIRColourSchemeAuthorisation
        '
        Me.chIRColourSchemeAuthorisation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chIRColourSchemeAuthorisation.Location = New System.Drawing.Point(8, 136)
        Me.chIRColourSchemeAuthorisation.Name = "chIRColourSchemeAuthorisation"
        Me.chIRColourSchemeAuthorisation.Size = New System.Drawing.Size(120, 32)
        Me.chIRColourSchemeAuthorisation.TabIndex = 68
        Me.chIRColourSchemeAuthorisation.Text = "IR Colour Scheme"
        '
        'chIRImageScrollAuthorisation
        '
        Me.chIRImageScrollAuthorisation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chIRImageScrollAuthorisation.Location = New System.Drawing.Point(8, 176)
        Me.chIRImageScrollAuthorisation.Name = "chIRImageScrollAuthorisation"
        Me.chIRImageScrollAuthorisation.Size = New System.Drawing.Size(120, 24)
        Me.chIRImageScrollAuthorisation.TabIndex = 67
        Me.chIRImageScrollAuthorisation.Text = "IR Image Scroll"
        '
        'grpShowOnCameraDisplay
        '
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chDateTimeVisible)
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chSpotTempVisible)
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chAmbTempVisible)
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chTempBarVisible)
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chSplash)
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chUSDate)
        Me.grpShowOnCameraDisplay.Controls.Add(Me.chZoomx2)
        Me.grpShowOnCameraDisplay.ForeColor = System.Drawing.Color.Black
        Me.grpShowOnCameraDisplay.Location = New System.Drawing.Point(8, 48)
        Me.grpShowOnCameraDisplay.Name = "grpShowOnCameraDisplay"
        Me.grpShowOnCameraDisplay.Size = New System.Drawing.Size(200, 208)
        Me.grpShowOnCameraDisplay.TabIndex = 29
        Me.grpShowOnCameraDisplay.TabStop = False
        Me.grpShowOnCameraDisplay.Text = "Show on Camera Display"
        '
        'chDateTimeVisible
        '
        Me.chDateTimeVisible.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chDateTimeVisible.Location = New System.Drawing.Point(8, 16)
        Me.chDateTimeVisible.Name = "chDateTimeVisible"
        Me.chDateTimeVisible.TabIndex = 0
        Me.chDateTimeVisible.Text = "Date and Time"
        '
        'chSpotTempVisible
        '
        Me.chSpotTempVisible.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    End Sub

End Class
