Partial Class frmEngineering
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEngineering))
        Me.numHeatsink_too_hot_temp.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numHeatsink_too_hot_temp.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numHeatsink_too_hot_temp.Name = "numHeatsink_too_hot_temp"
        Me.numHeatsink_too_hot_temp.Size = New System.Drawing.Size(56, 21)
        Me.numHeatsink_too_hot_temp.TabIndex = 59
        Me.numHeatsink_too_hot_temp.Units = Nothing
        Me.numHeatsink_too_hot_temp.UpperLimit = 0
        '
        'numPeltier_too_hot_temp
        '
        Me.numPeltier_too_hot_temp.BackColor = System.Drawing.Color.White
        Me.numPeltier_too_hot_temp.Location = New System.Drawing.Point(160, 96)
        Me.numPeltier_too_hot_temp.LowerLimit = 0
        Me.numPeltier_too_hot_temp.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numPeltier_too_hot_temp.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numPeltier_too_hot_temp.Name = "numPeltier_too_hot_temp"
        Me.numPeltier_too_hot_temp.Size = New System.Drawing.Size(56, 21)
        Me.numPeltier_too_hot_temp.TabIndex = 58
        Me.numPeltier_too_hot_temp.Units = Nothing
        Me.numPeltier_too_hot_temp.UpperLimit = 0
        '
        'numUlis_30deg_ref_val
        '
        Me.numUlis_30deg_ref_val.BackColor = System.Drawing.Color.White
        Me.numUlis_30deg_ref_val.ConversionType = Nothing
        Me.numUlis_30deg_ref_val.Counts = 0
        Me.numUlis_30deg_ref_val.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numUlis_30deg_ref_val.Location = New System.Drawing.Point(136, 24)
        Me.numUlis_30deg_ref_val.MilliVoltsMax = 0
        Me.numUlis_30deg_ref_val.MilliVoltsMin = 0
        Me.numUlis_30deg_ref_val.Name = "numUlis_30deg_ref_val"
        Me.numUlis_30deg_ref_val.Size = New System.Drawing.Size(80, 56)
        Me.numUlis_30deg_ref_val.TabIndex = 36
        Me.numUlis_30deg_ref_val.ToolTip = Nothing
        Me.numUlis_30deg_ref_val.TrackBarLargeChange = 5
        Me.numUlis_30deg_ref_val.TrackBarSmallChange = 1
        Me.numUlis_30deg_ref_val.TrackBarTickFrequency = 1
        Me.numUlis_30deg_ref_val.VoltsValue = 0
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(80, 24)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(64, 32)
        Me.Label57.TabIndex = 35
        Me.Label57.Text = "Ulis 30 Deg. Ref."
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 152)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(152, 40)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Turn off Peltier Threshold, Heatsink Temperature ""Too Hot"" (ºC) "
        '
        'chPeltier_on
        '
        Me.chPeltier_on.BackColor = System.Drawing.Color.White
        Me.chPeltier_on.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chPeltier_on.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chPeltier_on.Location = New System.Drawing.Point(16, 24)
        Me.chPeltier_on.Name = "chPeltier_on"
        Me.chPeltier_on.Size = New System.Drawing.Size(64, 24)
        Me.chPeltier_on.TabIndex = 27
        Me.chPeltier_on.Text = "Enable"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(152, 40)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Turn off Peltier Threshold, Sensor Temperature ""Too Hot"" (ºC) "
        '
        'grpCurrentTemps
        '
        Me.grpCurrentTemps.Controls.Add(Me.lblTarget_temp_second_point)
        Me.grpCurrentTemps.Controls.Add(Me.Label14)
        Me.grpCurrentTemps.Controls.Add(Me.Label13)
        Me.grpCurrentTemps.Controls.Add(Me.Label12)
        Me.grpCurrentTemps.Controls.Add(Me.lblSinkTemp)
        Me.grpCurrentTemps.Controls.Add(Me.lblLensTemp)
        Me.grpCurrentTemps.Controls.Add(Me.lblTarget_temp_first_point)
        Me.grpCurrentTemps.Controls.Add(Me.Label46)
        Me.grpCurrentTemps.Controls.Add(Me.Label47)
        Me.grpCurrentTemps.Controls.Add(Me.lblSpotTemp)
        Me.grpCurrentTemps.Controls.Add(Me.lblSensorTemp)
        Me.grpCurrentTemps.Controls.Add(Me.Label51)
        Me.grpCurrentTemps.Controls.Add(Me.lblAmbTemp)
        Me.grpCurrentTemps.Controls.Add(Me.Label41)
        Me.grpCurrentTemps.Controls.Add(Me.lblCalTemp)
        Me.grpCurrentTemps.Controls.Add(Me.Label69)
        Me.grpCurrentTemps.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCurrentTemps.Location = New System.Drawing.Point(271, 10)
        Me.grpCurrentTemps.Name = "grpCurrentTemps"
        Me.grpCurrentTemps.Size = New System.Drawing.Size(321, 206)
        Me.grpCurrentTemps.TabIndex = 4
        Me.grpCurrentTemps.TabStop = False
        Me.grpCurrentTemps.Text = "Current Temperature Measurements (ºC )"
        '
        'lblTarget_temp_second_point
        '
        Me.lblTarget_temp_second_point.Location = New System.Drawing.Point(216, 40)
        Me.lblTarget_temp_second_point.Name = "lblTarget_temp_second_point"
        Me.lblTarget_temp_second_point.Size = New System.Drawing.Size(80, 16)
        Me.lblTarget_temp_second_point.TabIndex = 33
        Me.lblTarget_temp_second_point.Text = "lblTargetTemp2"
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(8, 88)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(168, 16)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Heatsink Temperature = "
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(8, 112)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(144, 16)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "Lens Temperature = "
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(208, 16)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "Hot Target Temperature ="
        '
        'lblSinkTemp
        '
        Me.lblSinkTemp.Location = New System.Drawing.Point(216, 88)
        Me.lblSinkTemp.Name = "lblSinkTemp"
        Me.lblSinkTemp.Size = New System.Drawing.Size(80, 16)
        Me.lblSinkTemp.TabIndex = 33
        Me.lblSinkTemp.Text = "lblSinkTemp"
        '
        'lblLensTemp
        '
        Me.lblLensTemp.Location = New System.Drawing.Point(216, 112)
        Me.lblLensTemp.Name = "lblLensTemp"
        Me.lblLensTemp.Size = New System.Drawing.Size(80, 16)
        Me.lblLensTemp.TabIndex = 33
        Me.lblLensTemp.Text = "lblLensTemp"
        '
        'lblTarget_temp_first_point
        '
        Me.lblTarget_temp_first_point.Location = New System.Drawing.Point(216, 16)
        Me.lblTarget_temp_first_point.Name = "lblTarget_temp_first_point"
        Me.lblTarget_temp_first_point.Size = New System.Drawing.Size(80, 16)
        Me.lblTarget_temp_first_point.TabIndex = 33
        Me.lblTarget_temp_first_point.Text = "lblTargetTemp1"
        '
        'Label46
        '
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(8, 64)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(168, 16)
        Me.Label46.TabIndex = 32
        Me.Label46.Text = "Spot Temperature  = "
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(8, 16)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(208, 16)
        Me.Label47.TabIndex = 28
        Me.Label47.Text = "Cold Target Temperature ="
        '
        'lblSpotTemp
        '
        Me.lblSpotTemp.Location = New System.Drawing.Point(216, 64)
        Me.lblSpotTemp.Name = "lblSpotTemp"
        Me.lblSpotTemp.Size = New System.Drawing.Size(80, 16)
        Me.lblSpotTemp.TabIndex = 33
        Me.lblSpotTemp.Text = "lblSpotTemp"
        '
        'lblSensorTemp
        '
        Me.lblSensorTemp.Location = New System.Drawing.Point(216, 136)
        Me.lblSensorTemp.Name = "lblSensorTemp"
        Me.lblSensorTemp.Size = New System.Drawing.Size(80, 16)
        Me.lblSensorTemp.TabIndex = 33
        Me.lblSensorTemp.Text = "lblSensorTemp"
        '
        'Label51
        '
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(8, 136)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(160, 16)
        Me.Label51.TabIndex = 31
        Me.Label51.Text = "Sensor Temperature = "
        '
        'lblAmbTemp
        '
        Me.lblAmbTemp.Location = New System.Drawing.Point(216, 160)
        Me.lblAmbTemp.Name = "lblAmbTemp"
        Me.lblAmbTemp.Size = New System.Drawing.Size(80, 16)
        Me.lblAmbTemp.TabIndex = 33
        Me.lblAmbTemp.Text = "lblAmbTemp"
        '
        'Label41
        '
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(8, 160)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(160, 16)
        Me.Label41.TabIndex = 31
        Me.Label41.Text = "Ambient Temperature = "
        '
        'lblCalTemp
        '
        Me.lblCalTemp.Location = New System.Drawing.Point(216, 184)
        Me.lblCalTemp.Name = "lblCalTemp"
        Me.lblCalTemp.Size = New System.Drawing.Size(80, 16)
        Me.lblCalTemp.TabIndex = 33
        Me.lblCalTemp.Text = "lblCalTemp"
        '
        'Label69
        '
        Me.Label69.ForeColor = System.Drawing.Color.Black
        Me.Label69.Location = New System.Drawing.Point(8, 184)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(160, 16)
        Me.Label69.TabIndex = 31
        Me.Label69.Text = "Calibration Temperature = "
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.ch_isDisplayThermometer)
        Me.GroupBox12.Controls.Add(Me.ch_isDisplayWarning)
        Me.GroupBox12.Controls.Add(Me.ch_isPowerDown)
        Me.GroupBox12.Enabled = False
        Me.GroupBox12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.ForeColor = System.Drawing.Color.Black
        Me.GroupBox12.Location = New System.Drawing.Point(16, 224)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(248, 80)
        Me.GroupBox12.TabIndex = 5
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Power Off Status (Read Only)"
        Me.GroupBox12.Visible = False
        '
        'ch_isDisplayThermometer
        '
        Me.ch_isDisplayThermometer.BackColor = System.Drawing.Color.White
        Me.ch_isDisplayThermometer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ch_isDisplayThermometer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_isDisplayThermometer.Location = New System.Drawing.Point(16, 56)
        Me.ch_isDisplayThermometer.Name = "ch_isDisplayThermometer"
        Me.ch_isDisplayThermometer.Size = New System.Drawing.Size(144, 16)
        Me.ch_isDisplayThermometer.TabIndex = 30
        Me.ch_isDisplayThermometer.Text = "Display Thermometer"
        '
        'ch_isDisplayWarning
        '
        Me.ch_isDisplayWarning.BackColor = System.Drawing.Color.White
        Me.ch_isDisplayWarning.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ch_isDisplayWarning.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_isDisplayWarning.Location = New System.Drawing.Point(120, 16)
        Me.ch_isDisplayWarning.Name = "ch_isDisplayWarning"
        Me.ch_isDisplayWarning.Size = New System.Drawing.Size(108, 32)
        Me.ch_isDisplayWarning.TabIndex = 29
        Me.ch_isDisplayWarning.Text = "Display Warning Status"
        '
        'ch_isPowerDown
        '
        Me.ch_isPowerDown.BackColor = System.Drawing.Color.White
        Me.ch_isPowerDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ch_isPowerDown.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_isPowerDown.Location = New System.Drawing.Point(16, 16)
        Me.ch_isPowerDown.Name = "ch_isPowerDown"
        Me.ch_isPowerDown.Size = New System.Drawing.Size(104, 32)
        Me.ch_isPowerDown.TabIndex = 28
        Me.ch_isPowerDown.Text = "Ready for Power Down"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.numHumidityWarningThreshold)
        Me.GroupBox17.Controls.Add(Me.Label19)
        Me.GroupBox17.Controls.Add(Me.Label18)
        Me.GroupBox17.Controls.Add(Me.numHumidityResetThreshold)
        Me.GroupBox17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(272, 224)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(320, 80)
        Me.GroupBox17.TabIndex = 7
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Humidity Threshold"
        '
        'numHumidityWarningThreshold
        '
        Me.numHumidityWarningThreshold.BackColor = System.Drawing.SystemColors.Info
        Me.numHumidityWarningThreshold.Location = New System.Drawing.Point(128, 16)
        Me.numHumidityWarningThreshold.LowerLimit = 0
        Me.numHumidityWarningThreshold.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numHumidityWarningThreshold.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numHumidityWarningThreshold.Name = "numHumidityWarningThreshold"
        Me.numHumidityWarningThreshold.Size = New System.Drawing.Size(56, 21)
        Me.numHumidityWarningThreshold.TabIndex = 59
        Me.numHumidityWarningThreshold.Units = Nothing
        Me.numHumidityWarningThreshold.UpperLimit = 0
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(8, 48)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 16)
        Me.Label19.TabIndex = 35
        Me.Label19.Text = "Reset Threshold (%)"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(8, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 32)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "Warning Enable Threshold (%)"
        '
        'numHumidityResetThreshold
        '
        Me.numHumidityResetThreshold.BackColor = System.Drawing.SystemColors.Info
        Me.numHumidityResetThreshold.Location = New System.Drawing.Point(128, 40)
        Me.numHumidityResetThreshold.LowerLimit = 0
        Me.numHumidityResetThreshold.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numHumidityResetThreshold.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numHumidityResetThreshold.Name = "numHumidityResetThreshold"
        Me.numHumidityResetThreshold.Size = New System.Drawing.Size(56, 21)
        Me.numHumidityResetThreshold.TabIndex = 59
        Me.numHumidityResetThreshold.Units = Nothing
        Me.numHumidityResetThreshold.UpperLimit = 0
        '
        'tabPixel
        '
        Me.tabPixel.BackColor = System.Drawing.Color.White
        Me.tabPixel.Controls.Add(Me.readDeadpix)
        Me.tabPixel.Controls.Add(Me.deadPixDataGrid)
        Me.tabPixel.Controls.Add(Me.grpEdit)
        Me.tabPixel.Controls.Add(Me.grpPixCorrection)
        Me.tabPixel.Controls.Add(Me.killPixDataGrid)
        Me.tabPixel.Controls.Add(Me.txtDeadPixelSummary)
        Me.tabPixel.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.tabPixel.Location = New System.Drawing.Point(4, 27)
        Me.tabPixel.Name = "tabPixel"
        Me.tabPixel.Size = New System.Drawing.Size(606, 400)
        Me.tabPixel.TabIndex = 1
        Me.tabPixel.Text = "Kill Pixel"
        '
        'readDeadpix
        '
        Me.readDeadpix.BackColor = System.Drawing.Color.LightSteelBlue
        Me.readDeadpix.Cursor = System.Windows.Forms.Cursors.Hand
        Me.readDeadpix.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.readDeadpix.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.readDeadpix.Location = New System.Drawing.Point(376, 8)
        Me.readDeadpix.Name = "readDeadpix"
        Me.readDeadpix.Size = New System.Drawing.Size(224, 24)
        Me.readDeadpix.TabIndex = 21
        Me.readDeadpix.Text = "Read Dead Pixel Table"
        '
        'deadPixDataGrid
        '
        Me.deadPixDataGrid.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.deadPixDataGrid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.deadPixDataGrid.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.deadPixDataGrid.CaptionText = "Dead Pixels Table"
        Me.deadPixDataGrid.DataMember = ""
        Me.deadPixDataGrid.FlatMode = True
        Me.deadPixDataGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.deadPixDataGrid.Location = New System.Drawing.Point(368, 48)
        Me.deadPixDataGrid.Name = "deadPixDataGrid"
        Me.deadPixDataGrid.ReadOnly = True
        Me.deadPixDataGrid.RowHeadersVisible = False
        Me.deadPixDataGrid.Size = New System.Drawing.Size(232, 312)
        Me.deadPixDataGrid.TabIndex = 1
        '
        'grpEdit
        '
        Me.grpEdit.Controls.Add(Me.Label5)
        Me.grpEdit.Controls.Add(Me.numCols)
        Me.grpEdit.Controls.Add(Me.btnKillPixel)
        Me.grpEdit.Controls.Add(Me.Label4)
        Me.grpEdit.Controls.Add(Me.numRows)
        Me.grpEdit.Controls.Add(Me.pnlMoveCursor)
        Me.grpEdit.Controls.Add(Me.btnReview)
        Me.grpEdit.Enabled = False
        Me.grpEdit.Location = New System.Drawing.Point(8, 104)
        Me.grpEdit.Name = "grpEdit"
        Me.grpEdit.Size = New System.Drawing.Size(120, 216)
        Me.grpEdit.TabIndex = 19
        Me.grpEdit.TabStop = False
        Me.grpEdit.Text = "Kill Pixel Edit"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(56, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(32, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Cols"
        '
        'numCols
        '
        Me.numCols.BackColor = System.Drawing.SystemColors.Info
        Me.numCols.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.numCols.Location = New System.Drawing.Point(56, 120)
        Me.numCols.Maximum = New Decimal(New Integer() {159, 0, 0, 0})
        Me.numCols.Name = "numCols"
        Me.numCols.Size = New System.Drawing.Size(48, 14)
        Me.numCols.TabIndex = 4
        Me.numCols.Value = New Decimal(New Integer() {79, 0, 0, 0})
        '
        'btnKillPixel
        '
        Me.btnKillPixel.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnKillPixel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKillPixel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnKillPixel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnKillPixel.Location = New System.Drawing.Point(8, 184)
        Me.btnKillPixel.Name = "btnKillPixel"
        Me.btnKillPixel.Size = New System.Drawing.Size(96, 24)
        Me.btnKillPixel.TabIndex = 17
        Me.btnKillPixel.Text = "Kill Pixel"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Rows"
        '
        'numRows
        '
        Me.numRows.BackColor = System.Drawing.SystemColors.Info
        Me.numRows.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.numRows.Location = New System.Drawing.Point(8, 120)
        Me.numRows.Maximum = New Decimal(New Integer() {119, 0, 0, 0})
        Me.numRows.Name = "numRows"
        Me.numRows.Size = New System.Drawing.Size(48, 14)
        Me.numRows.TabIndex = 4
        Me.numRows.Value = New Decimal(New Integer() {59, 0, 0, 0})
        '
        'pnlMoveCursor
        '
        Me.pnlMoveCursor.BackgroundImage = CType(resources.GetObject("pnlMoveCursor.BackgroundImage"), System.Drawing.Image)
        Me.pnlMoveCursor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMoveCursor.Controls.Add(Me.pnlNorth)
        Me.pnlMoveCursor.Controls.Add(Me.pnlSouth)
        Me.pnlMoveCursor.Controls.Add(Me.pnlEast)
        Me.pnlMoveCursor.Controls.Add(Me.pnlWest)
        Me.pnlMoveCursor.Controls.Add(Me.Panel1)
        Me.pnlMoveCursor.Location = New System.Drawing.Point(8, 32)
        Me.pnlMoveCursor.Name = "pnlMoveCursor"
        Me.pnlMoveCursor.Size = New System.Drawing.Size(96, 88)
        Me.pnlMoveCursor.TabIndex = 3
        '
        'pnlNorth
        '
        Me.pnlNorth.BackColor = System.Drawing.Color.Transparent
        Me.pnlNorth.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlNorth.Location = New System.Drawing.Point(32, 0)
        Me.pnlNorth.Name = "pnlNorth"
        Me.pnlNorth.Size = New System.Drawing.Size(24, 32)
        Me.pnlNorth.TabIndex = 0
        '
        'pnlSouth
        '
        Me.pnlSouth.BackColor = System.Drawing.Color.Transparent
        Me.pnlSouth.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlSouth.Location = New System.Drawing.Point(32, 56)
        Me.pnlSouth.Name = "pnlSouth"
        Me.pnlSouth.Size = New System.Drawing.Size(24, 32)
        Me.pnlSouth.TabIndex = 0
        '
        'pnlEast
        '
        Me.pnlEast.BackColor = System.Drawing.Color.Transparent
        Me.pnlEast.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlEast.Location = New System.Drawing.Point(56, 32)
        Me.pnlEast.Name = "pnlEast"
        Me.pnlEast.Size = New System.Drawing.Size(32, 24)
        Me.pnlEast.TabIndex = 0
        '
        'pnlWest
        '
        Me.pnlWest.BackColor = System.Drawing.Color.Transparent
        Me.pnlWest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pnlWest.Location = New System.Drawing.Point(0, 32)
        Me.pnlWest.Name = "pnlWest"
        Me.pnlWest.Size = New System.Drawing.Size(32, 24)
        Me.pnlWest.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Panel1.Location = New System.Drawing.Point(88, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(16, 24)
        Me.Panel1.TabIndex = 0
        '
        'btnReview
        '
        Me.btnReview.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnReview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReview.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReview.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReview.Location = New System.Drawing.Point(8, 152)
        Me.btnReview.Name = "btnReview"
        Me.btnReview.Size = New System.Drawing.Size(96, 24)
        Me.btnReview.TabIndex = 17
        Me.btnReview.Text = "Review"
        '
        'grpPixCorrection
        '
        Me.grpPixCorrection.Controls.Add(Me.cmdExitCorrection)
        Me.grpPixCorrection.Controls.Add(Me.cmdEnterCorrection)
        Me.grpPixCorrection.Location = New System.Drawing.Point(8, 0)
        Me.grpPixCorrection.Name = "grpPixCorrection"
        Me.grpPixCorrection.Size = New System.Drawing.Size(120, 96)
        Me.grpPixCorrection.TabIndex = 18
        Me.grpPixCorrection.TabStop = False
        Me.grpPixCorrection.Text = "Kill Pixel"
        '
        'cmdExitCorrection
        '
        Me.cmdExitCorrection.BackColor = System.Drawing.Color.LightSteelBlue
        Me.cmdExitCorrection.BalloonContent = Nothing
        Me.cmdExitCorrection.BalloonTitle = Nothing
        Me.cmdExitCorrection.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdExitCorrection.Enabled = False
        Me.cmdExitCorrection.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdExitCorrection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExitCorrection.Location = New System.Drawing.Point(8, 64)
        Me.cmdExitCorrection.Name = "cmdExitCorrection"
        Me.cmdExitCorrection.Size = New System.Drawing.Size(96, 23)
        Me.cmdExitCorrection.TabIndex = 18
        Me.cmdExitCorrection.Text = "Exit"
        '
        'cmdEnterCorrection
        '
        Me.cmdEnterCorrection.BackColor = System.Drawing.Color.LightSteelBlue
        Me.cmdEnterCorrection.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdEnterCorrection.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdEnterCorrection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEnterCorrection.Location = New System.Drawing.Point(8, 24)
        Me.cmdEnterCorrection.Name = "cmdEnterCorrection"
        Me.cmdEnterCorrection.Size = New System.Drawing.Size(96, 24)
        Me.cmdEnterCorrection.TabIndex = 17
        Me.cmdEnterCorrection.Text = "Enter"
        '
        'killPixDataGrid
        '
        Me.killPixDataGrid.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.killPixDataGrid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.killPixDataGrid.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.killPixDataGrid.CaptionText = "Killed Pixels Table"
        Me.killPixDataGrid.DataMember = ""
        Me.killPixDataGrid.Enabled = False
        Me.killPixDataGrid.FlatMode = True
        Me.killPixDataGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.killPixDataGrid.Location = New System.Drawing.Point(136, 8)
        Me.killPixDataGrid.Name = "killPixDataGrid"
        Me.killPixDataGrid.RowHeadersVisible = False
        Me.killPixDataGrid.SelectionBackColor = System.Drawing.Color.PaleTurquoise
        Me.killPixDataGrid.SelectionForeColor = System.Drawing.Color.Black
        Me.killPixDataGrid.Size = New System.Drawing.Size(232, 352)
        Me.killPixDataGrid.TabIndex = 1
        '
        'txtDeadPixelSummary
        '
        Me.txtDeadPixelSummary.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtDeadPixelSummary.Location = New System.Drawing.Point(376, 8)
        Me.txtDeadPixelSummary.Name = "txtDeadPixelSummary"
        Me.txtDeadPixelSummary.ReadOnly = True
        Me.txtDeadPixelSummary.Size = New System.Drawing.Size(224, 32)
        Me.txtDeadPixelSummary.TabIndex = 0
        Me.txtDeadPixelSummary.Text = ""
        Me.txtDeadPixelSummary.Visible = False
        '
        'tabDSP
        '
        Me.tabDSP.BackColor = System.Drawing.Color.White
        Me.tabDSP.Controls.Add(Me.btnDspWrite)
        Me.tabDSP.Controls.Add(Me.GroupBox21)
        Me.tabDSP.Controls.Add(Me.GroupBox18)
        Me.tabDSP.Controls.Add(Me.GroupBox19)
        Me.tabDSP.Controls.Add(Me.GroupBox20)
        Me.tabDSP.Controls.Add(Me.GroupBox37)
        Me.tabDSP.Controls.Add(Me.GroupBox5)
        Me.tabDSP.Controls.Add(Me.GroupBox2)
        Me.tabDSP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabDSP.Location = New System.Drawing.Point(4, 27)
        Me.tabDSP.Name = "tabDSP"
        Me.tabDSP.Size = New System.Drawing.Size(606, 400)
        Me.tabDSP.TabIndex = 5
        Me.tabDSP.Text = "DSP"
        '
        'btnDspWrite
        '
        Me.btnDspWrite.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnDspWrite.BalloonContent = Nothing
        Me.btnDspWrite.BalloonTitle = Nothing
        Me.btnDspWrite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDspWrite.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDspWrite.Location = New System.Drawing.Point(480, 264)
        Me.btnDspWrite.Name = "btnDspWrite"
        Me.btnDspWrite.Size = New System.Drawing.Size(96, 80)
        Me.btnDspWrite.TabIndex = 60
        Me.btnDspWrite.Text = "Temporarily apply to Camera"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.numSpatialFilterMode)
        Me.GroupBox21.Controls.Add(Me.ch_spatialFilterEnabled)
        Me.GroupBox21.Controls.Add(Me.Label28)
        Me.GroupBox21.Controls.Add(Me.Label29)
        Me.GroupBox21.Controls.Add(Me.Label6)
        Me.GroupBox21.Controls.Add(Me.Label37)
        Me.GroupBox21.Controls.Add(Me.Label49)
        Me.GroupBox21.Controls.Add(Me.ch_temporalFilterEnabled)
        Me.GroupBox21.Controls.Add(Me.ch_GammaFilterEnabled)
        Me.GroupBox21.Controls.Add(Me.numTemporalFilterMode)
        Me.GroupBox21.Controls.Add(Me.numGammaFilterMode)
        Me.GroupBox21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox21.Location = New System.Drawing.Point(240, 48)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(336, 88)
        Me.GroupBox21.TabIndex = 55
        Me.GroupBox21.TabStop = False
        '
        'numSpatialFilterMode
        '
        Me.numSpatialFilterMode.BackColor = System.Drawing.SystemColors.Info
        Me.numSpatialFilterMode.Location = New System.Drawing.Point(72, 56)
        Me.numSpatialFilterMode.LowerLimit = 0
        Me.numSpatialFilterMode.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numSpatialFilterMode.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numSpatialFilterMode.Name = "numSpatialFilterMode"
        Me.numSpatialFilterMode.Size = New System.Drawing.Size(56, 21)
        Me.numSpatialFilterMode.TabIndex = 57
        Me.numSpatialFilterMode.Units = Nothing
        Me.numSpatialFilterMode.UpperLimit = 0
        '
        'ch_spatialFilterEnabled
        '
        Me.ch_spatialFilterEnabled.BackColor = System.Drawing.SystemColors.Info
        Me.ch_spatialFilterEnabled.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ch_spatialFilterEnabled.Location = New System.Drawing.Point(72, 24)
        Me.ch_spatialFilterEnabled.Name = "ch_spatialFilterEnabled"
        Me.ch_spatialFilterEnabled.Size = New System.Drawing.Size(16, 24)
        Me.ch_spatialFilterEnabled.TabIndex = 56
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(8, 56)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(40, 16)
        Me.Label28.TabIndex = 54
        Me.Label28.Text = "Mode"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(64, 8)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(80, 24)
        Me.Label29.TabIndex = 52
        Me.Label29.Text = "Spatial Filter "
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(144, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 16)
        Me.Label6.TabIndex = 52
        Me.Label6.Text = "Temporal Filter "
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(240, 8)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(88, 16)
        Me.Label37.TabIndex = 52
        Me.Label37.Text = "Gamma Level"
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(8, 24)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(56, 16)
        Me.Label49.TabIndex = 54
        Me.Label49.Text = "Enabled"
        '
        'ch_temporalFilterEnabled
        '
        Me.ch_temporalFilterEnabled.BackColor = System.Drawing.SystemColors.Info
        Me.ch_temporalFilterEnabled.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ch_temporalFilterEnabled.Location = New System.Drawing.Point(160, 24)
        Me.ch_temporalFilterEnabled.Name = "ch_temporalFilterEnabled"
        Me.ch_temporalFilterEnabled.Size = New System.Drawing.Size(16, 24)
        Me.ch_temporalFilterEnabled.TabIndex = 56
        '
        'ch_GammaFilterEnabled
        '
        Me.ch_GammaFilterEnabled.BackColor = System.Drawing.SystemColors.Info
        Me.ch_GammaFilterEnabled.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ch_GammaFilterEnabled.Location = New System.Drawing.Point(256, 24)
        Me.ch_GammaFilterEnabled.Name = "ch_GammaFilterEnabled"
        Me.ch_GammaFilterEnabled.Size = New System.Drawing.Size(16, 24)
        Me.ch_GammaFilterEnabled.TabIndex = 56
        '
        'numTemporalFilterMode
        '
        Me.numTemporalFilterMode.BackColor = System.Drawing.SystemColors.Info
        Me.numTemporalFilterMode.Location = New System.Drawing.Point(160, 56)
        Me.numTemporalFilterMode.LowerLimit = 0
        Me.numTemporalFilterMode.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numTemporalFilterMode.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numTemporalFilterMode.Name = "numTemporalFilterMode"
        Me.numTemporalFilterMode.Size = New System.Drawing.Size(56, 21)
        Me.numTemporalFilterMode.TabIndex = 57
        Me.numTemporalFilterMode.Units = Nothing
        Me.numTemporalFilterMode.UpperLimit = 0
        '
        'numGammaFilterMode
        '
        Me.numGammaFilterMode.BackColor = System.Drawing.SystemColors.Info
    End Sub

End Class
