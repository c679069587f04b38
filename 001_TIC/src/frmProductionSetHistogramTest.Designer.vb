<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProductionSetHistogramTest
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblCurrentMode As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmProductionSetHistogramTest))
        Me.VoltageSpinner13 = New TicControlLibrary.VoltageSpinner(Me.components)
        Me.VoltageSpinner14 = New TicControlLibrary.VoltageSpinner(Me.components)
        Me.lblCurrentMode = New System.Windows.Forms.Label
        Me.grpCalVolts = New System.Windows.Forms.GroupBox
        Me.grpInt = New System.Windows.Forms.GroupBox
        Me.optCalIntShort = New System.Windows.Forms.RadioButton
        Me.optCalIntLong = New System.Windows.Forms.RadioButton
        Me.numPeltier_set_point = New TicControlLibrary.VoltageTracker
        Me.VoltageSpinner1 = New TicControlLibrary.VoltageSpinner(Me.components)
        Me.SkimMode = New TicControlLibrary.VoltageTracker
        Me.VoltageSpinner2 = New TicControlLibrary.VoltageSpinner(Me.components)
        Me.FidMode = New TicControlLibrary.VoltageTracker
        Me.VoltageSpinner3 = New TicControlLibrary.VoltageSpinner(Me.components)
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnCalibVoltsWrite = New TicControlLibrary.TicButton
        Me.btnClose = New TicControlLibrary.TicButton
        CType(Me.VoltageSpinner13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VoltageSpinner14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCalVolts.SuspendLayout()
        Me.grpInt.SuspendLayout()
        Me.numPeltier_set_point.SuspendLayout()
        CType(Me.VoltageSpinner1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SkimMode.SuspendLayout()
        CType(Me.VoltageSpinner2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FidMode.SuspendLayout()
        CType(Me.VoltageSpinner3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'VoltageSpinner13
        '
        Me.VoltageSpinner13.ConversionType = Nothing
        Me.VoltageSpinner13.Counts = 0
        Me.VoltageSpinner13.Location = New System.Drawing.Point(0, 0)
        Me.VoltageSpinner13.LowerLimit = 0
        Me.VoltageSpinner13.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.VoltageSpinner13.MilliVolts = 0
        Me.VoltageSpinner13.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.VoltageSpinner13.Name = "VoltageSpinner13"
        Me.VoltageSpinner13.Size = New System.Drawing.Size(80, 20)
        Me.VoltageSpinner13.TabIndex = 13
        Me.VoltageSpinner13.UpperLimit = 0
        '
        'VoltageSpinner14
        '
        Me.VoltageSpinner14.ConversionType = Nothing
        Me.VoltageSpinner14.Counts = 0
        Me.VoltageSpinner14.Location = New System.Drawing.Point(0, 0)
        Me.VoltageSpinner14.LowerLimit = 0
        Me.VoltageSpinner14.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.VoltageSpinner14.MilliVolts = 0
        Me.VoltageSpinner14.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.VoltageSpinner14.Name = "VoltageSpinner14"
        Me.VoltageSpinner14.Size = New System.Drawing.Size(80, 20)
        Me.VoltageSpinner14.TabIndex = 13
        Me.VoltageSpinner14.UpperLimit = 0
        '
        'lblCurrentMode
        '
        Me.lblCurrentMode.Enabled = False
        Me.lblCurrentMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentMode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblCurrentMode.Location = New System.Drawing.Point(16, 16)
        Me.lblCurrentMode.Name = "lblCurrentMode"
        Me.lblCurrentMode.Size = New System.Drawing.Size(168, 16)
        Me.lblCurrentMode.TabIndex = 0
        Me.lblCurrentMode.Text = "Mode"
        '
        'grpCalVolts
        '
        Me.grpCalVolts.Controls.Add(Me.grpInt)
        Me.grpCalVolts.Controls.Add(Me.numPeltier_set_point)
        Me.grpCalVolts.Controls.Add(Me.SkimMode)
        Me.grpCalVolts.Controls.Add(Me.FidMode)
        Me.grpCalVolts.Controls.Add(Me.Label17)
        Me.grpCalVolts.Controls.Add(Me.Label3)
        Me.grpCalVolts.Controls.Add(Me.Label2)
        Me.grpCalVolts.Location = New System.Drawing.Point(16, 48)
        Me.grpCalVolts.Name = "grpCalVolts"
        Me.grpCalVolts.Size = New System.Drawing.Size(400, 112)
        Me.grpCalVolts.TabIndex = 1
        Me.grpCalVolts.TabStop = False
        Me.grpCalVolts.Text = "Mode Specific Settings"
        '
        'grpInt
        '
        Me.grpInt.Controls.Add(Me.optCalIntShort)
        Me.grpInt.Controls.Add(Me.optCalIntLong)
        Me.grpInt.Location = New System.Drawing.Point(8, 16)
        Me.grpInt.Name = "grpInt"
        Me.grpInt.Size = New System.Drawing.Size(80, 88)
        Me.grpInt.TabIndex = 0
        Me.grpInt.TabStop = False
        Me.grpInt.Text = "Integration Time"
        '
        'optCalIntShort
        '
        Me.optCalIntShort.BackColor = System.Drawing.SystemColors.Info
        Me.optCalIntShort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optCalIntShort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCalIntShort.Location = New System.Drawing.Point(8, 32)
        Me.optCalIntShort.Name = "optCalIntShort"
        Me.optCalIntShort.Size = New System.Drawing.Size(56, 24)
        Me.optCalIntShort.TabIndex = 1
        Me.optCalIntShort.Text = "Short"
        '
        'optCalIntLong
        '
        Me.optCalIntLong.BackColor = System.Drawing.SystemColors.Info
        Me.optCalIntLong.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optCalIntLong.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCalIntLong.Location = New System.Drawing.Point(8, 56)
        Me.optCalIntLong.Name = "optCalIntLong"
        Me.optCalIntLong.Size = New System.Drawing.Size(56, 24)
        Me.optCalIntLong.TabIndex = 0
        Me.optCalIntLong.Text = "Long"
        '
        'numPeltier_set_point
        '
        Me.numPeltier_set_point.BackColor = System.Drawing.Color.White
        Me.numPeltier_set_point.Controls.Add(Me.VoltageSpinner1)
        Me.numPeltier_set_point.ConversionType = Nothing
        Me.numPeltier_set_point.Counts = 0
        Me.numPeltier_set_point.Location = New System.Drawing.Point(296, 48)
        Me.numPeltier_set_point.MilliVoltsMax = 0
        Me.numPeltier_set_point.MilliVoltsMin = 0
        Me.numPeltier_set_point.Name = "numPeltier_set_point"
        Me.numPeltier_set_point.Size = New System.Drawing.Size(80, 56)
        Me.numPeltier_set_point.TabIndex = 63
        Me.numPeltier_set_point.ToolTip = Nothing
        Me.numPeltier_set_point.TrackBarLargeChange = 5
        Me.numPeltier_set_point.TrackBarSmallChange = 1
        Me.numPeltier_set_point.TrackBarTickFrequency = 1
        Me.numPeltier_set_point.VoltsValue = 0
        '
        'VoltageSpinner1
        '
        Me.VoltageSpinner1.ConversionType = Nothing
        Me.VoltageSpinner1.Counts = 0
        Me.VoltageSpinner1.Location = New System.Drawing.Point(0, 0)
        Me.VoltageSpinner1.LowerLimit = 0
        Me.VoltageSpinner1.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.VoltageSpinner1.MilliVolts = 0
        Me.VoltageSpinner1.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.VoltageSpinner1.Name = "VoltageSpinner1"
        Me.VoltageSpinner1.Size = New System.Drawing.Size(80, 20)
        Me.VoltageSpinner1.TabIndex = 0
        Me.VoltageSpinner1.UpperLimit = 0
        '
        'SkimMode
        '
        Me.SkimMode.BackColor = System.Drawing.Color.White
        Me.SkimMode.Controls.Add(Me.VoltageSpinner2)
        Me.SkimMode.ConversionType = Nothing
        Me.SkimMode.Counts = 0
        Me.SkimMode.Location = New System.Drawing.Point(192, 48)
        Me.SkimMode.MilliVoltsMax = 0
        Me.SkimMode.MilliVoltsMin = 0
        Me.SkimMode.Name = "SkimMode"
        Me.SkimMode.Size = New System.Drawing.Size(80, 56)
        Me.SkimMode.TabIndex = 62
        Me.SkimMode.ToolTip = Nothing
        Me.SkimMode.TrackBarLargeChange = 5
        Me.SkimMode.TrackBarSmallChange = 1
        Me.SkimMode.TrackBarTickFrequency = 1
        Me.SkimMode.VoltsValue = 0
        '
        'VoltageSpinner2
        '
        Me.VoltageSpinner2.ConversionType = Nothing
        Me.VoltageSpinner2.Counts = 0
        Me.VoltageSpinner2.Location = New System.Drawing.Point(0, 0)
        Me.VoltageSpinner2.LowerLimit = 0
        Me.VoltageSpinner2.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.VoltageSpinner2.MilliVolts = 0
        Me.VoltageSpinner2.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.VoltageSpinner2.Name = "VoltageSpinner2"
        Me.VoltageSpinner2.Size = New System.Drawing.Size(80, 20)
        Me.VoltageSpinner2.TabIndex = 0
        Me.VoltageSpinner2.UpperLimit = 0
        '
        'FidMode
        '
        Me.FidMode.BackColor = System.Drawing.Color.White
        Me.FidMode.Controls.Add(Me.VoltageSpinner3)
        Me.FidMode.ConversionType = Nothing
        Me.FidMode.Counts = 0
        Me.FidMode.Location = New System.Drawing.Point(88, 48)
        Me.FidMode.MilliVoltsMax = 0
        Me.FidMode.MilliVoltsMin = 0
        Me.FidMode.Name = "FidMode"
        Me.FidMode.Size = New System.Drawing.Size(80, 56)
        Me.FidMode.TabIndex = 61
        Me.FidMode.ToolTip = Nothing
        Me.FidMode.TrackBarLargeChange = 5
        Me.FidMode.TrackBarSmallChange = 1
        Me.FidMode.TrackBarTickFrequency = 1
        Me.FidMode.VoltsValue = 0
        '
        'VoltageSpinner3
        '
        Me.VoltageSpinner3.ConversionType = Nothing
        Me.VoltageSpinner3.Counts = 0
        Me.VoltageSpinner3.Location = New System.Drawing.Point(0, 0)
        Me.VoltageSpinner3.LowerLimit = 0
        Me.VoltageSpinner3.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.VoltageSpinner3.MilliVolts = 0
        Me.VoltageSpinner3.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.VoltageSpinner3.Name = "VoltageSpinner3"
        Me.VoltageSpinner3.Size = New System.Drawing.Size(80, 20)
        Me.VoltageSpinner3.TabIndex = 0
        Me.VoltageSpinner3.UpperLimit = 0
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(296, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 32)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Peltier Set Point (mV)"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(192, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 32)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "SKIMMING (mV)"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(96, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 32)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "FID (mV)"
        '
        'btnCalibVoltsWrite
        '
        Me.btnCalibVoltsWrite.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnCalibVoltsWrite.BalloonContent = Nothing
        Me.btnCalibVoltsWrite.BalloonTitle = Nothing
        Me.btnCalibVoltsWrite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCalibVoltsWrite.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCalibVoltsWrite.Location = New System.Drawing.Point(16, 168)
        Me.btnCalibVoltsWrite.Name = "btnCalibVoltsWrite"
        Me.btnCalibVoltsWrite.Size = New System.Drawing.Size(176, 24)
        Me.btnCalibVoltsWrite.TabIndex = 2
        Me.btnCalibVoltsWrite.Text = "Apply to Camera"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnClose.BalloonContent = Nothing
        Me.btnClose.BalloonTitle = Nothing
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClose.Location = New System.Drawing.Point(248, 168)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(168, 24)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'frmReviewHistogram
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(430, 220)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpCalVolts)
        Me.Controls.Add(Me.lblCurrentMode)
        Me.Controls.Add(Me.btnCalibVoltsWrite)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReviewHistogram"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Factory Calibration - Review Histogram"
        CType(Me.VoltageSpinner13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VoltageSpinner14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCalVolts.ResumeLayout(False)
        Me.grpInt.ResumeLayout(False)
        Me.numPeltier_set_point.ResumeLayout(False)
        CType(Me.VoltageSpinner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SkimMode.ResumeLayout(False)
        CType(Me.VoltageSpinner2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FidMode.ResumeLayout(False)
        CType(Me.VoltageSpinner3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpCalVolts As System.Windows.Forms.GroupBox
    Friend WithEvents grpInt As System.Windows.Forms.GroupBox
    Friend WithEvents FidMode As TicControlLibrary.VoltageTracker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents optCalIntLong As System.Windows.Forms.RadioButton
    Friend WithEvents VoltageSpinner14 As TicControlLibrary.VoltageSpinner
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents optCalIntShort As System.Windows.Forms.RadioButton
    Friend WithEvents VoltageSpinner13 As TicControlLibrary.VoltageSpinner
    Friend WithEvents btnCalibVoltsWrite As TicControlLibrary.TicButton
    Friend WithEvents btnClose As TicControlLibrary.TicButton
    Friend WithEvents VoltageSpinner3 As TicControlLibrary.VoltageSpinner
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SkimMode As TicControlLibrary.VoltageTracker
    Friend WithEvents numPeltier_set_point As TicControlLibrary.VoltageTracker
    Friend WithEvents VoltageSpinner1 As TicControlLibrary.VoltageSpinner
    Friend WithEvents VoltageSpinner2 As TicControlLibrary.VoltageSpinner
End Class
