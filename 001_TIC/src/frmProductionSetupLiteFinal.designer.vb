<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProductionSetupLiteFinal
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpMode2 = New System.Windows.Forms.GroupBox()
        Me.btnMode2Result = New System.Windows.Forms.Button()
        Me.btnMode2Test = New System.Windows.Forms.Button()
        Me.btnMode2SensorSetupResult = New System.Windows.Forms.Button()
        Me.btnMode2SensorSetup = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.grpMode1 = New System.Windows.Forms.GroupBox()
        Me.btnMode1Result = New System.Windows.Forms.Button()
        Me.btnMode1Test = New System.Windows.Forms.Button()
        Me.btnMode1SensorSetupResult = New System.Windows.Forms.Button()
        Me.btnMode1SensorSetup = New System.Windows.Forms.Button()
        Me.grpMode0 = New System.Windows.Forms.GroupBox()
        Me.btnMode0Result = New System.Windows.Forms.Button()
        Me.btnMode0Test = New System.Windows.Forms.Button()
        Me.btnMode0SensorSetupResult = New System.Windows.Forms.Button()
        Me.btnMode0SensorSetup = New System.Windows.Forms.Button()
        Me.btnNormalRunning = New System.Windows.Forms.Button()
        Me.btnNormalRunningResult = New System.Windows.Forms.Button()
        Me.btnLiteFinalTestFocus = New System.Windows.Forms.Button()
        Me.btnFocusVerdict = New System.Windows.Forms.Button()
        Me.btnHumidity = New System.Windows.Forms.Button()
        Me.btnHumidityVerdict = New System.Windows.Forms.Button()
        Me.btnFinalTestSelfTest = New TicControlLibrary.TicButton
        Me.btnSelfTestVerdict = New System.Windows.Forms.Button()
        Me.btnFinalTestStatusReport = New TicControlLibrary.TicButton
        Me.btnStatusRportVerdict = New System.Windows.Forms.Button()
        Me.grpMode2.SuspendLayout()
        Me.grpMode1.SuspendLayout()
        Me.grpMode0.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpMode2
        '
        Me.grpMode2.Controls.Add(Me.btnMode2Result)
        Me.grpMode2.Controls.Add(Me.btnMode2Test)
        Me.grpMode2.Controls.Add(Me.btnMode2SensorSetupResult)
        Me.grpMode2.Controls.Add(Me.btnMode2SensorSetup)
        Me.grpMode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMode2.Location = New System.Drawing.Point(344, 8)
        Me.grpMode2.Name = "grpMode2"
        Me.grpMode2.Size = New System.Drawing.Size(168, 128)
        Me.grpMode2.TabIndex = 17
        Me.grpMode2.TabStop = False
        Me.grpMode2.Text = "Mode 2"
        '
        'btnMode2Result
        '
        Me.btnMode2Result.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnMode2Result.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode2Result.Location = New System.Drawing.Point(88, 72)
        Me.btnMode2Result.Name = "btnMode2Result"
        Me.btnMode2Result.Size = New System.Drawing.Size(72, 48)
        Me.btnMode2Result.TabIndex = 9
        Me.btnMode2Result.Visible = False
        '
        'btnMode2Test
        '
        Me.btnMode2Test.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode2Test.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMode2Test.Enabled = False
        Me.btnMode2Test.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode2Test.Location = New System.Drawing.Point(88, 16)
        Me.btnMode2Test.Name = "btnMode2Test"
        Me.btnMode2Test.Size = New System.Drawing.Size(72, 48)
        Me.btnMode2Test.TabIndex = 8
        Me.btnMode2Test.Text = "Mode Calibration"
        '
        'btnMode2SensorSetupResult
        '
        Me.btnMode2SensorSetupResult.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnMode2SensorSetupResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode2SensorSetupResult.Location = New System.Drawing.Point(8, 72)
        Me.btnMode2SensorSetupResult.Name = "btnMode2SensorSetupResult"
        Me.btnMode2SensorSetupResult.Size = New System.Drawing.Size(72, 48)
        Me.btnMode2SensorSetupResult.TabIndex = 7
        Me.btnMode2SensorSetupResult.Visible = False
        '
        'btnMode2SensorSetup
        '
        Me.btnMode2SensorSetup.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode2SensorSetup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMode2SensorSetup.Enabled = False
        Me.btnMode2SensorSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode2SensorSetup.Location = New System.Drawing.Point(8, 16)
        Me.btnMode2SensorSetup.Name = "btnMode2SensorSetup"
        Me.btnMode2SensorSetup.Size = New System.Drawing.Size(72, 48)
        Me.btnMode2SensorSetup.TabIndex = 6
        Me.btnMode2SensorSetup.Text = "Sensor Setup"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(8, 144)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(904, 24)
        Me.btnExit.TabIndex = 18
        Me.btnExit.Text = "EXIT"
        '
        'grpMode1
        '
        Me.grpMode1.Controls.Add(Me.btnMode1Result)
        Me.grpMode1.Controls.Add(Me.btnMode1Test)
        Me.grpMode1.Controls.Add(Me.btnMode1SensorSetupResult)
        Me.grpMode1.Controls.Add(Me.btnMode1SensorSetup)
        Me.grpMode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMode1.Location = New System.Drawing.Point(176, 8)
        Me.grpMode1.Name = "grpMode1"
        Me.grpMode1.Size = New System.Drawing.Size(168, 128)
        Me.grpMode1.TabIndex = 16
        Me.grpMode1.TabStop = False
        Me.grpMode1.Text = "Mode 1"
        '
        'btnMode1Result
        '
        Me.btnMode1Result.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnMode1Result.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode1Result.Location = New System.Drawing.Point(88, 72)
        Me.btnMode1Result.Name = "btnMode1Result"
        Me.btnMode1Result.Size = New System.Drawing.Size(72, 48)
        Me.btnMode1Result.TabIndex = 9
        Me.btnMode1Result.Visible = False
        '
        'btnMode1Test
        '
        Me.btnMode1Test.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode1Test.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMode1Test.Enabled = False
        Me.btnMode1Test.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode1Test.Location = New System.Drawing.Point(88, 16)
        Me.btnMode1Test.Name = "btnMode1Test"
        Me.btnMode1Test.Size = New System.Drawing.Size(72, 48)
        Me.btnMode1Test.TabIndex = 8
        Me.btnMode1Test.Text = "Mode Calibration"
        '
        'btnMode1SensorSetupResult
        '
        Me.btnMode1SensorSetupResult.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnMode1SensorSetupResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode1SensorSetupResult.Location = New System.Drawing.Point(8, 72)
        Me.btnMode1SensorSetupResult.Name = "btnMode1SensorSetupResult"
        Me.btnMode1SensorSetupResult.Size = New System.Drawing.Size(72, 48)
        Me.btnMode1SensorSetupResult.TabIndex = 7
        Me.btnMode1SensorSetupResult.Visible = False
        '
        'btnMode1SensorSetup
        '
        Me.btnMode1SensorSetup.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode1SensorSetup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMode1SensorSetup.Enabled = False
        Me.btnMode1SensorSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode1SensorSetup.Location = New System.Drawing.Point(8, 16)
        Me.btnMode1SensorSetup.Name = "btnMode1SensorSetup"
        Me.btnMode1SensorSetup.Size = New System.Drawing.Size(72, 48)
        Me.btnMode1SensorSetup.TabIndex = 6
        Me.btnMode1SensorSetup.Text = "Sensor Setup"
        '
        'grpMode0
        '
        Me.grpMode0.Controls.Add(Me.btnMode0Result)
        Me.grpMode0.Controls.Add(Me.btnMode0Test)
        Me.grpMode0.Controls.Add(Me.btnMode0SensorSetupResult)
        Me.grpMode0.Controls.Add(Me.btnMode0SensorSetup)
        Me.grpMode0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMode0.Location = New System.Drawing.Point(8, 8)
        Me.grpMode0.Name = "grpMode0"
        Me.grpMode0.Size = New System.Drawing.Size(168, 128)
        Me.grpMode0.TabIndex = 15
        Me.grpMode0.TabStop = False
        Me.grpMode0.Text = "Mode 0"
        '
        'btnMode0Result
        '
        Me.btnMode0Result.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnMode0Result.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode0Result.Location = New System.Drawing.Point(88, 72)
        Me.btnMode0Result.Name = "btnMode0Result"
        Me.btnMode0Result.Size = New System.Drawing.Size(72, 48)
        Me.btnMode0Result.TabIndex = 9
        Me.btnMode0Result.Visible = False
        '
        'btnMode0Test
        '
        Me.btnMode0Test.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode0Test.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMode0Test.Enabled = False
        Me.btnMode0Test.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode0Test.Location = New System.Drawing.Point(88, 16)
        Me.btnMode0Test.Name = "btnMode0Test"
        Me.btnMode0Test.Size = New System.Drawing.Size(72, 48)
        Me.btnMode0Test.TabIndex = 8
        Me.btnMode0Test.Text = "Mode Calibration"
        '
        'btnMode0SensorSetupResult
        '
        Me.btnMode0SensorSetupResult.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnMode0SensorSetupResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode0SensorSetupResult.Location = New System.Drawing.Point(8, 72)
        Me.btnMode0SensorSetupResult.Name = "btnMode0SensorSetupResult"
        Me.btnMode0SensorSetupResult.Size = New System.Drawing.Size(72, 48)
        Me.btnMode0SensorSetupResult.TabIndex = 7
        Me.btnMode0SensorSetupResult.Visible = False
        '
        'btnMode0SensorSetup
        '
        Me.btnMode0SensorSetup.BackColor = System.Drawing.SystemColors.Control
        Me.btnMode0SensorSetup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMode0SensorSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMode0SensorSetup.Location = New System.Drawing.Point(8, 16)
        Me.btnMode0SensorSetup.Name = "btnMode0SensorSetup"
        Me.btnMode0SensorSetup.Size = New System.Drawing.Size(72, 48)
        Me.btnMode0SensorSetup.TabIndex = 6
        Me.btnMode0SensorSetup.Text = "Sensor Setup"
        '
        'btnNormalRunning
        '
        Me.btnNormalRunning.BackColor = System.Drawing.SystemColors.Control
        Me.btnNormalRunning.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNormalRunning.Enabled = False
        Me.btnNormalRunning.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNormalRunning.Location = New System.Drawing.Point(760, 24)
        Me.btnNormalRunning.Name = "btnNormalRunning"
        Me.btnNormalRunning.Size = New System.Drawing.Size(72, 48)
        Me.btnNormalRunning.TabIndex = 13
        Me.btnNormalRunning.Text = "Normal Running"
        '
        'btnNormalRunningResult
        '
        Me.btnNormalRunningResult.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnNormalRunningResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNormalRunningResult.Location = New System.Drawing.Point(760, 80)
        Me.btnNormalRunningResult.Name = "btnNormalRunningResult"
        Me.btnNormalRunningResult.Size = New System.Drawing.Size(72, 48)
        Me.btnNormalRunningResult.TabIndex = 14
        Me.btnNormalRunningResult.Visible = False
        '
        'btnLiteFinalTestFocus
        '
        Me.btnLiteFinalTestFocus.BackColor = System.Drawing.SystemColors.Control
        Me.btnLiteFinalTestFocus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLiteFinalTestFocus.Enabled = False
        Me.btnLiteFinalTestFocus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLiteFinalTestFocus.Location = New System.Drawing.Point(520, 24)
        Me.btnLiteFinalTestFocus.Name = "btnLiteFinalTestFocus"
        Me.btnLiteFinalTestFocus.Size = New System.Drawing.Size(72, 48)
        Me.btnLiteFinalTestFocus.TabIndex = 19
        Me.btnLiteFinalTestFocus.Text = "Measure Focus"
        '
        'btnFocusVerdict
        '
        Me.btnFocusVerdict.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnFocusVerdict.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFocusVerdict.Location = New System.Drawing.Point(520, 80)
        Me.btnFocusVerdict.Name = "btnFocusVerdict"
        Me.btnFocusVerdict.Size = New System.Drawing.Size(72, 48)
        Me.btnFocusVerdict.TabIndex = 20
        Me.btnFocusVerdict.Visible = False
        '
        'btnHumidity
        '
        Me.btnHumidity.BackColor = System.Drawing.SystemColors.Control
        Me.btnHumidity.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHumidity.Enabled = False
        Me.btnHumidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHumidity.Location = New System.Drawing.Point(600, 24)
        Me.btnHumidity.Name = "btnHumidity"
        Me.btnHumidity.Size = New System.Drawing.Size(72, 48)
        Me.btnHumidity.TabIndex = 21
        Me.btnHumidity.Text = "Humidity"
        '
        'btnHumidityVerdict
        '
        Me.btnHumidityVerdict.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnHumidityVerdict.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHumidityVerdict.Location = New System.Drawing.Point(600, 80)
        Me.btnHumidityVerdict.Name = "btnHumidityVerdict"
        Me.btnHumidityVerdict.Size = New System.Drawing.Size(72, 48)
        Me.btnHumidityVerdict.TabIndex = 22
        Me.btnHumidityVerdict.Visible = False
        '
        'btnFinalTestSelfTest
        '
        Me.btnFinalTestSelfTest.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnFinalTestSelfTest.BalloonContent = Nothing
        Me.btnFinalTestSelfTest.BalloonTitle = Nothing
        Me.btnFinalTestSelfTest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinalTestSelfTest.Enabled = False
        Me.btnFinalTestSelfTest.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFinalTestSelfTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinalTestSelfTest.Location = New System.Drawing.Point(680, 24)
        Me.btnFinalTestSelfTest.Name = "btnFinalTestSelfTest"
        Me.btnFinalTestSelfTest.Size = New System.Drawing.Size(72, 48)
        Me.btnFinalTestSelfTest.TabIndex = 23
        Me.btnFinalTestSelfTest.Text = "Self Test"
        '
        'btnSelfTestVerdict
        '
        Me.btnSelfTestVerdict.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnSelfTestVerdict.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelfTestVerdict.Location = New System.Drawing.Point(680, 80)
        Me.btnSelfTestVerdict.Name = "btnSelfTestVerdict"
        Me.btnSelfTestVerdict.Size = New System.Drawing.Size(72, 48)
        Me.btnSelfTestVerdict.TabIndex = 24
        Me.btnSelfTestVerdict.Visible = False
        '
        'btnFinalTestStatusReport
        '
        Me.btnFinalTestStatusReport.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnFinalTestStatusReport.BalloonContent = Nothing
        Me.btnFinalTestStatusReport.BalloonTitle = Nothing
        Me.btnFinalTestStatusReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinalTestStatusReport.Enabled = False
        Me.btnFinalTestStatusReport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFinalTestStatusReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinalTestStatusReport.Location = New System.Drawing.Point(840, 24)
        Me.btnFinalTestStatusReport.Name = "btnFinalTestStatusReport"
        Me.btnFinalTestStatusReport.Size = New System.Drawing.Size(72, 48)
        Me.btnFinalTestStatusReport.TabIndex = 25
        Me.btnFinalTestStatusReport.Text = "View Status Report"
        '
        'btnStatusRportVerdict
        '
        Me.btnStatusRportVerdict.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStatusRportVerdict.Location = New System.Drawing.Point(840, 80)
        Me.btnStatusRportVerdict.Name = "btnStatusRportVerdict"
        Me.btnStatusRportVerdict.Size = New System.Drawing.Size(72, 48)
        Me.btnStatusRportVerdict.TabIndex = 26
        Me.btnStatusRportVerdict.Visible = False
        '
        'frmProductionSetupLiteFinal
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(926, 179)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnFinalTestStatusReport)
        Me.Controls.Add(Me.btnStatusRportVerdict)
        Me.Controls.Add(Me.btnFinalTestSelfTest)
        Me.Controls.Add(Me.btnSelfTestVerdict)
        Me.Controls.Add(Me.btnHumidity)
        Me.Controls.Add(Me.btnHumidityVerdict)
        Me.Controls.Add(Me.btnLiteFinalTestFocus)
        Me.Controls.Add(Me.btnFocusVerdict)
        Me.Controls.Add(Me.grpMode2)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.grpMode1)
        Me.Controls.Add(Me.grpMode0)
        Me.Controls.Add(Me.btnNormalRunning)
        Me.Controls.Add(Me.btnNormalRunningResult)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frmProductionSetupLiteFinal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Camera Setup Lite Final Setup"
        Me.grpMode2.ResumeLayout(False)
        Me.grpMode1.ResumeLayout(False)
        Me.grpMode0.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents grpMode2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnMode2Result As System.Windows.Forms.Button
    Friend WithEvents grpMode0 As System.Windows.Forms.GroupBox
    Friend WithEvents btnMode2Test As System.Windows.Forms.Button
    Friend WithEvents btnMode2SensorSetupResult As System.Windows.Forms.Button
    Friend WithEvents btnMode2SensorSetup As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnMode0Test As System.Windows.Forms.Button
    Friend WithEvents btnMode1SensorSetup As System.Windows.Forms.Button
    Friend WithEvents btnMode1SensorSetupResult As System.Windows.Forms.Button
    Friend WithEvents btnMode1Test As System.Windows.Forms.Button
    Friend WithEvents btnMode1Result As System.Windows.Forms.Button
    Friend WithEvents btnStatusRportVerdict As System.Windows.Forms.Button
    Friend WithEvents btnFinalTestStatusReport As TicControlLibrary.TicButton
    Friend WithEvents btnSelfTestVerdict As System.Windows.Forms.Button
    Friend WithEvents btnFinalTestSelfTest As TicControlLibrary.TicButton
    Friend WithEvents btnHumidityVerdict As System.Windows.Forms.Button
    Friend WithEvents btnHumidity As System.Windows.Forms.Button
    Friend WithEvents btnFocusVerdict As System.Windows.Forms.Button
    Friend WithEvents btnLiteFinalTestFocus As System.Windows.Forms.Button
    Friend WithEvents btnMode0SensorSetupResult As System.Windows.Forms.Button
    Friend WithEvents grpMode1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnMode0SensorSetup As System.Windows.Forms.Button
    Friend WithEvents btnMode0Result As System.Windows.Forms.Button
    Friend WithEvents btnNormalRunning As System.Windows.Forms.Button
    Friend WithEvents btnNormalRunningResult As System.Windows.Forms.Button
#End Region

End Class
