Imports System.Drawing.Imaging
Imports TicControlLibrary
Imports Utilities.Conversion
Imports Utilities.ShellSort

Partial Public Class frmEngineering
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()

        Me.numGammaFilterMode.Location = New System.Drawing.Point(256, 56)
        Me.numGammaFilterMode.LowerLimit = 0
        Me.numGammaFilterMode.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numGammaFilterMode.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numGammaFilterMode.Name = "numGammaFilterMode"
        Me.numGammaFilterMode.Size = New System.Drawing.Size(56, 21)
        Me.numGammaFilterMode.TabIndex = 57
        Me.numGammaFilterMode.Units = Nothing
        Me.numGammaFilterMode.UpperLimit = 0
        Me.GroupBox18.Controls.Add(Me.numPixCount_Zone1)
        Me.GroupBox18.Controls.Add(Me.Label27)
        Me.GroupBox18.Controls.Add(Me.Label26)
        Me.GroupBox18.Controls.Add(Me.numPixCount_Zone0)
        Me.GroupBox18.Location = New System.Drawing.Point(320, 256)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(136, 88)
        Me.GroupBox18.TabIndex = 54
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Visible = False
        Me.numPixCount_Zone1.BackColor = System.Drawing.SystemColors.Info
        Me.numPixCount_Zone1.Location = New System.Drawing.Point(72, 24)
        Me.numPixCount_Zone1.LowerLimit = 0
        Me.numPixCount_Zone1.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numPixCount_Zone1.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numPixCount_Zone1.Name = "numPixCount_Zone1"
        Me.numPixCount_Zone1.Size = New System.Drawing.Size(56, 21)
        Me.numPixCount_Zone1.TabIndex = 52
        Me.numPixCount_Zone1.Units = Nothing
        Me.numPixCount_Zone1.UpperLimit = 0
        Me.Label27.Location = New System.Drawing.Point(8, 48)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(64, 32)
        Me.Label27.TabIndex = 50
        Me.Label27.Text = "Saturated pixels count zone zero (spot)"
        Me.Label26.Location = New System.Drawing.Point(8, 8)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(64, 48)
        Me.Label26.TabIndex = 48
        Me.Label26.Text = "Saturated pixels count zone one (all pixels)"
        Me.numPixCount_Zone0.BackColor = System.Drawing.SystemColors.Info
        Me.numPixCount_Zone0.Location = New System.Drawing.Point(72, 56)
        Me.numPixCount_Zone0.LowerLimit = 0
        Me.numPixCount_Zone0.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numPixCount_Zone0.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numPixCount_Zone0.Name = "numPixCount_Zone0"
        Me.numPixCount_Zone0.Size = New System.Drawing.Size(56, 21)
        Me.numPixCount_Zone0.TabIndex = 52
        Me.numPixCount_Zone0.Units = Nothing
        Me.numPixCount_Zone0.UpperLimit = 0
        Me.GroupBox19.Controls.Add(Me.numMode0_Upper_Threshold)
        Me.GroupBox19.Controls.Add(Me.Label34)
        Me.GroupBox19.Controls.Add(Me.Label24)
        Me.GroupBox19.Controls.Add(Me.Label35)
        Me.GroupBox19.Controls.Add(Me.Label36)
        Me.GroupBox19.Controls.Add(Me.numMode1_Upper_Threshold)
        Me.GroupBox19.Controls.Add(Me.numMode2_Upper_Threshold)
        Me.GroupBox19.Controls.Add(Me.numMode2_Return_Threshold)
        Me.GroupBox19.Controls.Add(Me.numMode0_Return_Threshold)
        Me.GroupBox19.Controls.Add(Me.numMode1_Return_Threshold)
        Me.GroupBox19.Controls.Add(Me.Label25)
        Me.GroupBox19.Location = New System.Drawing.Point(312, 136)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(264, 112)
        Me.GroupBox19.TabIndex = 53
        Me.GroupBox19.TabStop = False
        Me.numMode0_Upper_Threshold.BackColor = System.Drawing.SystemColors.Info
        Me.numMode0_Upper_Threshold.Location = New System.Drawing.Point(72, 24)
        Me.numMode0_Upper_Threshold.LowerLimit = 0
        Me.numMode0_Upper_Threshold.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMode0_Upper_Threshold.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMode0_Upper_Threshold.Name = "numMode0_Upper_Threshold"
        Me.numMode0_Upper_Threshold.Size = New System.Drawing.Size(56, 21)
        Me.numMode0_Upper_Threshold.TabIndex = 58
        Me.numMode0_Upper_Threshold.Units = Nothing
        Me.numMode0_Upper_Threshold.UpperLimit = 0
        Me.Label34.Location = New System.Drawing.Point(8, 24)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(48, 23)
        Me.Label34.TabIndex = 54
        Me.Label34.Text = "Mode 0"
        Me.Label24.Location = New System.Drawing.Point(48, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(96, 32)
        Me.Label24.TabIndex = 44
        Me.Label24.Text = "Upper Threshold"
        Me.Label35.Location = New System.Drawing.Point(8, 48)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(48, 23)
        Me.Label35.TabIndex = 54
        Me.Label35.Text = "Mode 1"
        Me.Label36.Location = New System.Drawing.Point(8, 72)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(48, 23)
        Me.Label36.TabIndex = 54
        Me.Label36.Text = "Mode 2"
        Me.numMode1_Upper_Threshold.BackColor = System.Drawing.SystemColors.Info
        Me.numMode1_Upper_Threshold.Location = New System.Drawing.Point(72, 48)
        Me.numMode1_Upper_Threshold.LowerLimit = 0
        Me.numMode1_Upper_Threshold.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMode1_Upper_Threshold.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMode1_Upper_Threshold.Name = "numMode1_Upper_Threshold"
        Me.numMode1_Upper_Threshold.Size = New System.Drawing.Size(56, 21)
        Me.numMode1_Upper_Threshold.TabIndex = 58
        Me.numMode1_Upper_Threshold.Units = Nothing
        Me.numMode1_Upper_Threshold.UpperLimit = 0
        Me.numMode2_Upper_Threshold.BackColor = System.Drawing.SystemColors.Info
        Me.numMode2_Upper_Threshold.Location = New System.Drawing.Point(72, 72)
        Me.numMode2_Upper_Threshold.LowerLimit = 0
        Me.numMode2_Upper_Threshold.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMode2_Upper_Threshold.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMode2_Upper_Threshold.Name = "numMode2_Upper_Threshold"
        Me.numMode2_Upper_Threshold.Size = New System.Drawing.Size(56, 21)
        Me.numMode2_Upper_Threshold.TabIndex = 58
        Me.numMode2_Upper_Threshold.Units = Nothing
        Me.numMode2_Upper_Threshold.UpperLimit = 0
        Me.numMode2_Return_Threshold.BackColor = System.Drawing.SystemColors.Info
        Me.numMode2_Return_Threshold.Location = New System.Drawing.Point(184, 72)
        Me.numMode2_Return_Threshold.LowerLimit = 0
        Me.numMode2_Return_Threshold.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMode2_Return_Threshold.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMode2_Return_Threshold.Name = "numMode2_Return_Threshold"
        Me.numMode2_Return_Threshold.Size = New System.Drawing.Size(56, 21)
        Me.numMode2_Return_Threshold.TabIndex = 58
        Me.numMode2_Return_Threshold.Units = Nothing
        Me.numMode2_Return_Threshold.UpperLimit = 0
        Me.numMode0_Return_Threshold.BackColor = System.Drawing.SystemColors.Info
        Me.numMode0_Return_Threshold.Location = New System.Drawing.Point(184, 24)
        Me.numMode0_Return_Threshold.LowerLimit = 0
        Me.numMode0_Return_Threshold.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMode0_Return_Threshold.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMode0_Return_Threshold.Name = "numMode0_Return_Threshold"
        Me.numMode0_Return_Threshold.Size = New System.Drawing.Size(56, 21)
        Me.numMode0_Return_Threshold.TabIndex = 58
        Me.numMode0_Return_Threshold.Units = Nothing
        Me.numMode0_Return_Threshold.UpperLimit = 0
        Me.numMode1_Return_Threshold.BackColor = System.Drawing.SystemColors.Info
        Me.numMode1_Return_Threshold.Location = New System.Drawing.Point(184, 48)
        Me.numMode1_Return_Threshold.LowerLimit = 0
        Me.numMode1_Return_Threshold.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMode1_Return_Threshold.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMode1_Return_Threshold.Name = "numMode1_Return_Threshold"
        Me.numMode1_Return_Threshold.Size = New System.Drawing.Size(56, 21)
        Me.numMode1_Return_Threshold.TabIndex = 58
        Me.numMode1_Return_Threshold.Units = Nothing
        Me.numMode1_Return_Threshold.UpperLimit = 0
        Me.Label25.Location = New System.Drawing.Point(152, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(104, 16)
        Me.Label25.TabIndex = 47
        Me.Label25.Text = "Return Threshold"
        Me.GroupBox20.Controls.Add(Me.numMode0_Offset_HG)
        Me.GroupBox20.Controls.Add(Me.numMode0_Offset_LG)
        Me.GroupBox20.Controls.Add(Me.Label22)
        Me.GroupBox20.Controls.Add(Me.Label23)
        Me.GroupBox20.Controls.Add(Me.Label21)
        Me.GroupBox20.Controls.Add(Me.Label20)
        Me.GroupBox20.Controls.Add(Me.numMode0_Adjust_LG)
        Me.GroupBox20.Controls.Add(Me.numMode0_Adjust_HG)
        Me.GroupBox20.Location = New System.Drawing.Point(8, 136)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(304, 112)
        Me.GroupBox20.TabIndex = 52
        Me.GroupBox20.TabStop = False
        Me.numMode0_Offset_HG.BackColor = System.Drawing.SystemColors.Info
        Me.numMode0_Offset_HG.Location = New System.Drawing.Point(72, 56)
        Me.numMode0_Offset_HG.LowerLimit = 0
        Me.numMode0_Offset_HG.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMode0_Offset_HG.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMode0_Offset_HG.Name = "numMode0_Offset_HG"
        Me.numMode0_Offset_HG.Size = New System.Drawing.Size(56, 21)
        Me.numMode0_Offset_HG.TabIndex = 58
        Me.numMode0_Offset_HG.Units = Nothing
        Me.numMode0_Offset_HG.UpperLimit = 0
        Me.numMode0_Offset_LG.BackColor = System.Drawing.SystemColors.Info
        Me.numMode0_Offset_LG.Location = New System.Drawing.Point(72, 16)
        Me.numMode0_Offset_LG.LowerLimit = 0
        Me.numMode0_Offset_LG.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMode0_Offset_LG.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMode0_Offset_LG.Name = "numMode0_Offset_LG"
        Me.numMode0_Offset_LG.Size = New System.Drawing.Size(56, 21)
        Me.numMode0_Offset_LG.TabIndex = 58
        Me.numMode0_Offset_LG.Units = Nothing
        Me.numMode0_Offset_LG.UpperLimit = 0
        Me.Label22.Location = New System.Drawing.Point(152, 56)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(72, 48)
        Me.Label22.TabIndex = 49
        Me.Label22.Text = "Mode 0 Gain Adjust High"
        Me.Label23.Location = New System.Drawing.Point(152, 8)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(72, 40)
        Me.Label23.TabIndex = 46
        Me.Label23.Text = "Mode 0 Gain Adjust Low"
        Me.Label21.Location = New System.Drawing.Point(8, 56)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(64, 40)
        Me.Label21.TabIndex = 44
        Me.Label21.Text = "Mode 0 Offset High Gain"
        Me.Label20.Location = New System.Drawing.Point(8, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(64, 40)
        Me.Label20.TabIndex = 42
        Me.Label20.Text = "Mode 0 Offset Low Gain"
        Me.numMode0_Adjust_LG.BackColor = System.Drawing.SystemColors.Info
        Me.numMode0_Adjust_LG.Location = New System.Drawing.Point(224, 16)
        Me.numMode0_Adjust_LG.LowerLimit = 0
        Me.numMode0_Adjust_LG.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMode0_Adjust_LG.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMode0_Adjust_LG.Name = "numMode0_Adjust_LG"
        Me.numMode0_Adjust_LG.Size = New System.Drawing.Size(56, 21)
        Me.numMode0_Adjust_LG.TabIndex = 58
        Me.numMode0_Adjust_LG.Units = Nothing
        Me.numMode0_Adjust_LG.UpperLimit = 0
        Me.numMode0_Adjust_HG.BackColor = System.Drawing.SystemColors.Info
        Me.numMode0_Adjust_HG.Location = New System.Drawing.Point(224, 56)
        Me.numMode0_Adjust_HG.LowerLimit = 0
        Me.numMode0_Adjust_HG.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numMode0_Adjust_HG.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numMode0_Adjust_HG.Name = "numMode0_Adjust_HG"
        Me.numMode0_Adjust_HG.Size = New System.Drawing.Size(56, 21)
        Me.numMode0_Adjust_HG.TabIndex = 58
        Me.numMode0_Adjust_HG.Units = Nothing
        Me.numMode0_Adjust_HG.UpperLimit = 0
        Me.GroupBox37.BackColor = System.Drawing.Color.White
        Me.GroupBox37.Controls.Add(Me.ch_enable_range_optimisation)
        Me.GroupBox37.Controls.Add(Me.ch_enable_dead_pixel_correction)
        Me.GroupBox37.Controls.Add(Me.ch_use_correction_tables)
        Me.GroupBox37.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(568, 40)
        Me.GroupBox37.TabIndex = 58
        Me.GroupBox37.TabStop = False
        Me.ch_enable_range_optimisation.BackColor = System.Drawing.SystemColors.Info
        Me.ch_enable_range_optimisation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ch_enable_range_optimisation.Location = New System.Drawing.Point(376, 8)
        Me.ch_enable_range_optimisation.Name = "ch_enable_range_optimisation"
        Me.ch_enable_range_optimisation.Size = New System.Drawing.Size(176, 24)
        Me.ch_enable_range_optimisation.TabIndex = 14
        Me.ch_enable_range_optimisation.Text = "Enable Range Optimisation"
        Me.ch_enable_dead_pixel_correction.BackColor = System.Drawing.SystemColors.Info
        Me.ch_enable_dead_pixel_correction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ch_enable_dead_pixel_correction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_enable_dead_pixel_correction.Location = New System.Drawing.Point(176, 8)
        Me.ch_enable_dead_pixel_correction.Name = "ch_enable_dead_pixel_correction"
        Me.ch_enable_dead_pixel_correction.Size = New System.Drawing.Size(184, 24)
        Me.ch_enable_dead_pixel_correction.TabIndex = 13
        Me.ch_enable_dead_pixel_correction.Text = "Enable Dead Pixel Correction"
        Me.ch_use_correction_tables.BackColor = System.Drawing.SystemColors.Info
        Me.ch_use_correction_tables.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ch_use_correction_tables.Location = New System.Drawing.Point(8, 8)
        Me.ch_use_correction_tables.Name = "ch_use_correction_tables"
        Me.ch_use_correction_tables.Size = New System.Drawing.Size(160, 24)
        Me.ch_use_correction_tables.TabIndex = 12
        Me.ch_use_correction_tables.Text = "Use Correction Tables"
        Me.GroupBox5.Controls.Add(Me.numCentreArea_indication)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.Label48)
        Me.GroupBox5.Controls.Add(Me.numSpotArea_indication)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 48)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(232, 88)
        Me.GroupBox5.TabIndex = 52
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "No. Fields Required to Substantiate Dim\Bright Indication"
        Me.numCentreArea_indication.BackColor = System.Drawing.SystemColors.Info
        Me.numCentreArea_indication.Location = New System.Drawing.Point(56, 40)
        Me.numCentreArea_indication.LowerLimit = 0
        Me.numCentreArea_indication.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numCentreArea_indication.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numCentreArea_indication.Name = "numCentreArea_indication"
        Me.numCentreArea_indication.Size = New System.Drawing.Size(56, 21)
        Me.numCentreArea_indication.TabIndex = 58
        Me.numCentreArea_indication.Units = Nothing
        Me.numCentreArea_indication.UpperLimit = 0
        Me.Label15.Location = New System.Drawing.Point(128, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 32)
        Me.Label15.TabIndex = 49
        Me.Label15.Text = "Spot Area"
        Me.Label48.Location = New System.Drawing.Point(8, 32)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(56, 32)
        Me.Label48.TabIndex = 44
        Me.Label48.Text = "Centre Area"
        Me.numSpotArea_indication.BackColor = System.Drawing.SystemColors.Info
        Me.numSpotArea_indication.Location = New System.Drawing.Point(168, 40)
        Me.numSpotArea_indication.LowerLimit = 0
        Me.numSpotArea_indication.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numSpotArea_indication.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numSpotArea_indication.Name = "numSpotArea_indication"
        Me.numSpotArea_indication.Size = New System.Drawing.Size(56, 21)
        Me.numSpotArea_indication.TabIndex = 58
        Me.numSpotArea_indication.Units = Nothing
        Me.numSpotArea_indication.UpperLimit = 0
        Me.GroupBox2.Controls.Add(Me.numTempColWord0)
        Me.GroupBox2.Controls.Add(Me.numTempColWord2)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.Label45)
        Me.GroupBox2.Controls.Add(Me.numTempColWord3)
        Me.GroupBox2.Controls.Add(Me.numTempColWord1)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 256)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(304, 88)
        Me.GroupBox2.TabIndex = 54
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Set Colour Temperature Parameters"
        Me.numTempColWord0.BackColor = System.Drawing.SystemColors.Info
        Me.numTempColWord0.Location = New System.Drawing.Point(56, 24)
        Me.numTempColWord0.LowerLimit = 0
        Me.numTempColWord0.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numTempColWord0.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numTempColWord0.Name = "numTempColWord0"
        Me.numTempColWord0.Size = New System.Drawing.Size(64, 21)
        Me.numTempColWord0.TabIndex = 52
        Me.numTempColWord0.Units = Nothing
        Me.numTempColWord0.UpperLimit = 0
        Me.numTempColWord2.BackColor = System.Drawing.SystemColors.Info
        Me.numTempColWord2.Location = New System.Drawing.Point(56, 56)
        Me.numTempColWord2.LowerLimit = 0
        Me.numTempColWord2.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numTempColWord2.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numTempColWord2.Name = "numTempColWord2"
        Me.numTempColWord2.Size = New System.Drawing.Size(64, 21)
        Me.numTempColWord2.TabIndex = 52
        Me.numTempColWord2.Units = Nothing
        Me.numTempColWord2.UpperLimit = 0
        Me.Label9.Location = New System.Drawing.Point(8, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 16)
        Me.Label9.TabIndex = 54
        Me.Label9.Text = "Word0"
        Me.Label42.Location = New System.Drawing.Point(8, 56)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(48, 16)
        Me.Label42.TabIndex = 54
        Me.Label42.Text = "Word2"
        Me.Label44.Location = New System.Drawing.Point(128, 24)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(48, 16)
        Me.Label44.TabIndex = 54
        Me.Label44.Text = "Word1"
        Me.Label45.Location = New System.Drawing.Point(128, 56)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(48, 16)
        Me.Label45.TabIndex = 54
        Me.Label45.Text = "Word3"
        Me.numTempColWord3.BackColor = System.Drawing.SystemColors.Info
        Me.numTempColWord3.Location = New System.Drawing.Point(184, 56)
        Me.numTempColWord3.LowerLimit = 0
        Me.numTempColWord3.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numTempColWord3.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numTempColWord3.Name = "numTempColWord3"
        Me.numTempColWord3.Size = New System.Drawing.Size(64, 21)
        Me.numTempColWord3.TabIndex = 52
        Me.numTempColWord3.Units = Nothing
        Me.numTempColWord3.UpperLimit = 0
        Me.numTempColWord1.BackColor = System.Drawing.SystemColors.Info
        Me.numTempColWord1.Location = New System.Drawing.Point(184, 24)
        Me.numTempColWord1.LowerLimit = 0
        Me.numTempColWord1.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numTempColWord1.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numTempColWord1.Name = "numTempColWord1"
        Me.numTempColWord1.Size = New System.Drawing.Size(64, 21)
        Me.numTempColWord1.TabIndex = 52
        Me.numTempColWord1.Units = Nothing
        Me.numTempColWord1.UpperLimit = 0
        Me.tabMode.BackColor = System.Drawing.Color.White
        Me.tabMode.Controls.Add(Me.btnModeWrite)
        Me.tabMode.Controls.Add(Me.lblModesNotice)
        Me.tabMode.Controls.Add(Me.grpModes)
        Me.tabMode.Controls.Add(Me.grpMode0)
        Me.tabMode.Controls.Add(Me.GroupBox29)
        Me.tabMode.Controls.Add(Me.GroupBox32)
        Me.tabMode.Controls.Add(Me.GroupBox9)
        Me.tabMode.Controls.Add(Me.grpBias0)
        Me.tabMode.Controls.Add(Me.grpBias1)
        Me.tabMode.Controls.Add(Me.grpBias2)
        Me.tabMode.Controls.Add(Me.grpBias3)
        Me.tabMode.Controls.Add(Me.grpInt3)
        Me.tabMode.Controls.Add(Me.grpInt2)
        Me.tabMode.Controls.Add(Me.grpInt1)
        Me.tabMode.Controls.Add(Me.grpInt0)
        Me.tabMode.Controls.Add(Me.GroupBox8)
        Me.tabMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.tabMode.Location = New System.Drawing.Point(4, 27)
        Me.tabMode.Name = "tabMode"
        Me.tabMode.Size = New System.Drawing.Size(606, 400)
        Me.tabMode.TabIndex = 2
        Me.tabMode.Text = "Modes"
        Me.btnModeWrite.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnModeWrite.BalloonContent = Nothing
        Me.btnModeWrite.BalloonTitle = Nothing
        Me.btnModeWrite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnModeWrite.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnModeWrite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModeWrite.Location = New System.Drawing.Point(488, 152)
        Me.btnModeWrite.Name = "btnModeWrite"
        Me.btnModeWrite.Size = New System.Drawing.Size(64, 208)
        Me.btnModeWrite.TabIndex = 64
        Me.btnModeWrite.Text = "Apply Bias Voltages"
        Me.lblModesNotice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModesNotice.ForeColor = System.Drawing.Color.Red
        Me.lblModesNotice.Location = New System.Drawing.Point(152, 0)
        Me.lblModesNotice.Name = "lblModesNotice"
        Me.lblModesNotice.Size = New System.Drawing.Size(248, 16)
        Me.lblModesNotice.TabIndex = 63
        Me.lblModesNotice.Text = "Disable Auto-Sensitivity Mode to use this Tab"
        Me.grpModes.Controls.Add(Me.btnModesApply)
        Me.grpModes.Controls.Add(Me.cmbModes)
        Me.grpModes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpModes.Location = New System.Drawing.Point(72, 16)
        Me.grpModes.Name = "grpModes"
        Me.grpModes.Size = New System.Drawing.Size(128, 88)
        Me.grpModes.TabIndex = 62
        Me.grpModes.TabStop = False
        Me.grpModes.Text = "Change Mode"
        Me.btnModesApply.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnModesApply.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnModesApply.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnModesApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModesApply.Location = New System.Drawing.Point(8, 56)
        Me.btnModesApply.Name = "btnModesApply"
        Me.btnModesApply.Size = New System.Drawing.Size(112, 24)
        Me.btnModesApply.TabIndex = 35
        Me.btnModesApply.Text = "Temporarily Apply"
        Me.cmbModes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModes.Items.AddRange(New Object() {"Mode 0", "Mode 1", "Mode 2", "Mode 3"})
        Me.cmbModes.Location = New System.Drawing.Point(16, 16)
        Me.cmbModes.Name = "cmbModes"
        Me.cmbModes.Size = New System.Drawing.Size(88, 23)
        Me.cmbModes.TabIndex = 27
        Me.grpMode0.Controls.Add(Me.Label30)
        Me.grpMode0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMode0.Location = New System.Drawing.Point(72, 112)
        Me.grpMode0.Name = "grpMode0"
        Me.grpMode0.Size = New System.Drawing.Size(72, 88)
        Me.grpMode0.TabIndex = 6
        Me.grpMode0.TabStop = False
        Me.grpMode0.Text = "Mode"
        Me.Label30.Location = New System.Drawing.Point(16, 24)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(48, 23)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Mode 0"
        Me.GroupBox29.Controls.Add(Me.Label31)
        Me.GroupBox29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox29.Location = New System.Drawing.Point(72, 192)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(72, 64)
        Me.GroupBox29.TabIndex = 9
        Me.GroupBox29.TabStop = False
        Me.Label31.Location = New System.Drawing.Point(16, 16)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(48, 23)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Mode 1"
        Me.GroupBox32.Controls.Add(Me.Label40)
        Me.GroupBox32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox32.Location = New System.Drawing.Point(72, 248)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(72, 64)
        Me.GroupBox32.TabIndex = 12
        Me.GroupBox32.TabStop = False
        Me.Label40.Location = New System.Drawing.Point(16, 16)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(48, 23)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Mode 2"
        Me.GroupBox9.Controls.Add(Me.Label43)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(72, 304)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(72, 64)
        Me.GroupBox9.TabIndex = 15
        Me.GroupBox9.TabStop = False
        Me.Label43.Location = New System.Drawing.Point(16, 16)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(48, 23)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "Mode 3"
        Me.grpBias0.Controls.Add(Me.SkimMode0)
        Me.grpBias0.Controls.Add(Me.FidMode0)
        Me.grpBias0.Controls.Add(Me.Label32)
        Me.grpBias0.Controls.Add(Me.Label33)
        Me.grpBias0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBias0.Location = New System.Drawing.Point(280, 112)
        Me.grpBias0.Name = "grpBias0"
        Me.grpBias0.Size = New System.Drawing.Size(280, 88)
        Me.grpBias0.TabIndex = 5
        Me.grpBias0.TabStop = False
        Me.grpBias0.Text = "Bias Settings"
        Me.SkimMode0.BackColor = System.Drawing.Color.White
        Me.SkimMode0.ConversionType = Nothing
        Me.SkimMode0.Counts = 0
        Me.SkimMode0.Location = New System.Drawing.Point(104, 32)
        Me.SkimMode0.MilliVoltsMax = 0
        Me.SkimMode0.MilliVoltsMin = 0
        Me.SkimMode0.Name = "SkimMode0"
        Me.SkimMode0.Size = New System.Drawing.Size(80, 48)
        Me.SkimMode0.TabIndex = 16
        Me.SkimMode0.ToolTip = Nothing
        Me.SkimMode0.TrackBarLargeChange = 5
        Me.SkimMode0.TrackBarSmallChange = 1
        Me.SkimMode0.TrackBarTickFrequency = 1
        Me.SkimMode0.VoltsValue = 0
        Me.FidMode0.BackColor = System.Drawing.Color.White
        Me.FidMode0.ConversionType = Nothing
        Me.FidMode0.Counts = 0
        Me.FidMode0.Location = New System.Drawing.Point(8, 32)
        Me.FidMode0.MilliVoltsMax = 0
        Me.FidMode0.MilliVoltsMin = 0
        Me.FidMode0.Name = "FidMode0"
        Me.FidMode0.Size = New System.Drawing.Size(80, 48)
        Me.FidMode0.TabIndex = 15
        Me.FidMode0.ToolTip = Nothing
        Me.FidMode0.TrackBarLargeChange = 5
        Me.FidMode0.TrackBarSmallChange = 1
        Me.FidMode0.TrackBarTickFrequency = 1
        Me.FidMode0.VoltsValue = 0
        Me.Label32.Location = New System.Drawing.Point(96, 16)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(120, 16)
        Me.Label32.TabIndex = 13
        Me.Label32.Text = "VSKIMMING (mV)"

    End Sub

End Class
