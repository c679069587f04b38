Partial Class frmProductionSetupSubAssembly
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	'Form reemplaza a Dispose para limpiar la lista de componentes.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	Friend WithEvents btnResetRunTime As System.Windows.Forms.Button
	Friend WithEvents btnSetStartingValues As System.Windows.Forms.Button
	Friend WithEvents btnStreamVideo As System.Windows.Forms.Button
	Friend WithEvents btnExit As System.Windows.Forms.Button
	Friend WithEvents btnUSBsetupResult As System.Windows.Forms.Button
	Friend WithEvents btnViewReport As System.Windows.Forms.Button
	Friend WithEvents btnUSBTest As System.Windows.Forms.Button
	Friend WithEvents btnResetCntrResult As System.Windows.Forms.Button
	Friend WithEvents btnStartingValuesResult As System.Windows.Forms.Button
	Friend WithEvents btnViewReportResult As System.Windows.Forms.Button
	Friend WithEvents btnStreamVideoResult As System.Windows.Forms.Button
	Friend WithEvents btnFocusCameraResult As System.Windows.Forms.Button
	Friend WithEvents btnFocusCamera As System.Windows.Forms.Button
	Friend WithEvents btnStreamingOn As System.Windows.Forms.Button
	Friend WithEvents btnStreamingOff As System.Windows.Forms.Button
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents btnMode0SensorSetupResult As System.Windows.Forms.Button
	Friend WithEvents btnMode0Result As System.Windows.Forms.Button
	Friend WithEvents btnMode0Test As System.Windows.Forms.Button
	Friend WithEvents btnMode0SensorSetup As System.Windows.Forms.Button

	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer

	'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
	'Se puede modificar usando el Diseñador de Windows Forms.  
	'No lo modifique con el editor de código.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.btnResetRunTime = New System.Windows.Forms.Button()
		Me.btnViewReport = New System.Windows.Forms.Button()
		Me.btnSetStartingValues = New System.Windows.Forms.Button()
		Me.btnUSBTest = New System.Windows.Forms.Button()
		Me.btnUSBsetupResult = New System.Windows.Forms.Button()
		Me.btnResetCntrResult = New System.Windows.Forms.Button()
		Me.btnStartingValuesResult = New System.Windows.Forms.Button()
		Me.btnViewReportResult = New System.Windows.Forms.Button()
		Me.btnStreamVideoResult = New System.Windows.Forms.Button()
		Me.btnStreamVideo = New System.Windows.Forms.Button()
		Me.btnExit = New System.Windows.Forms.Button()
		Me.btnFocusCameraResult = New System.Windows.Forms.Button()
		Me.btnFocusCamera = New System.Windows.Forms.Button()
		Me.btnStreamingOn = New System.Windows.Forms.Button()
		Me.btnStreamingOff = New System.Windows.Forms.Button()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.btnMode0SensorSetupResult = New System.Windows.Forms.Button()
		Me.btnMode0Result = New System.Windows.Forms.Button()
		Me.btnMode0Test = New System.Windows.Forms.Button()
		Me.btnMode0SensorSetup = New System.Windows.Forms.Button()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'btnResetRunTime
		'
		Me.btnResetRunTime.BackColor = System.Drawing.SystemColors.Control
		Me.btnResetRunTime.Cursor = System.Windows.Forms.Cursors.Hand
		Me.btnResetRunTime.Enabled = False
		Me.btnResetRunTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnResetRunTime.Location = New System.Drawing.Point(168, 48)
		Me.btnResetRunTime.Name = "btnResetRunTime"
		Me.btnResetRunTime.Size = New System.Drawing.Size(72, 48)
		Me.btnResetRunTime.TabIndex = 2
		Me.btnResetRunTime.Text = "RESET Run Time Counter"
		'
		'btnViewReport
		'
		Me.btnViewReport.BackColor = System.Drawing.SystemColors.Control
		Me.btnViewReport.Cursor = System.Windows.Forms.Cursors.Hand
		Me.btnViewReport.Enabled = False
		Me.btnViewReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnViewReport.Location = New System.Drawing.Point(248, 48)
		Me.btnViewReport.Name = "btnViewReport"
		Me.btnViewReport.Size = New System.Drawing.Size(72, 48)
		Me.btnViewReport.TabIndex = 3
		Me.btnViewReport.Text = "View Report"
		'
		'btnSetStartingValues
		'
		Me.btnSetStartingValues.BackColor = System.Drawing.SystemColors.Control
		Me.btnSetStartingValues.Cursor = System.Windows.Forms.Cursors.Hand
		Me.btnSetStartingValues.Enabled = False
		Me.btnSetStartingValues.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnSetStartingValues.Location = New System.Drawing.Point(88, 48)
		Me.btnSetStartingValues.Name = "btnSetStartingValues"
		Me.btnSetStartingValues.Size = New System.Drawing.Size(72, 48)
		Me.btnSetStartingValues.TabIndex = 1
		Me.btnSetStartingValues.Text = "Set Starting Values"
		'
		'btnUSBTest
		'
		Me.btnUSBTest.BackColor = System.Drawing.SystemColors.Control
		Me.btnUSBTest.Cursor = System.Windows.Forms.Cursors.Hand
		Me.btnUSBTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnUSBTest.Location = New System.Drawing.Point(8, 48)
		Me.btnUSBTest.Name = "btnUSBTest"
		Me.btnUSBTest.Size = New System.Drawing.Size(72, 48)
		Me.btnUSBTest.TabIndex = 0
		Me.btnUSBTest.Text = "USB Setup"
		'
		'btnUSBsetupResult
		'
		Me.btnUSBsetupResult.BackColor = System.Drawing.SystemColors.Control
		Me.btnUSBsetupResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnUSBsetupResult.Location = New System.Drawing.Point(8, 104)
		Me.btnUSBsetupResult.Name = "btnUSBsetupResult"
		Me.btnUSBsetupResult.Size = New System.Drawing.Size(72, 48)
		Me.btnUSBsetupResult.TabIndex = 10
		Me.btnUSBsetupResult.Visible = False
		'
		'btnResetCntrResult
		'
		Me.btnResetCntrResult.BackColor = System.Drawing.SystemColors.Control
		Me.btnResetCntrResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnResetCntrResult.Location = New System.Drawing.Point(168, 104)
		Me.btnResetCntrResult.Name = "btnResetCntrResult"
		Me.btnResetCntrResult.Size = New System.Drawing.Size(72, 48)
		Me.btnResetCntrResult.TabIndex = 9
		Me.btnResetCntrResult.Visible = False
		'
		'btnStartingValuesResult
		'
		Me.btnStartingValuesResult.BackColor = System.Drawing.SystemColors.Control
		Me.btnStartingValuesResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnStartingValuesResult.Location = New System.Drawing.Point(88, 104)
		Me.btnStartingValuesResult.Name = "btnStartingValuesResult"
		Me.btnStartingValuesResult.Size = New System.Drawing.Size(72, 48)
		Me.btnStartingValuesResult.TabIndex = 11
		Me.btnStartingValuesResult.Visible = False
		'
		'btnViewReportResult
		'
		Me.btnViewReportResult.BackColor = System.Drawing.SystemColors.Control
		Me.btnViewReportResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnViewReportResult.Location = New System.Drawing.Point(248, 104)
		Me.btnViewReportResult.Name = "btnViewReportResult"
		Me.btnViewReportResult.Size = New System.Drawing.Size(72, 48)
		Me.btnViewReportResult.TabIndex = 12
		Me.btnViewReportResult.Visible = False
		'
		'btnStreamVideoResult
		'
		Me.btnStreamVideoResult.BackColor = System.Drawing.SystemColors.Control
		Me.btnStreamVideoResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnStreamVideoResult.Location = New System.Drawing.Point(328, 104)
		Me.btnStreamVideoResult.Name = "btnStreamVideoResult"
		Me.btnStreamVideoResult.Size = New System.Drawing.Size(72, 48)
		Me.btnStreamVideoResult.TabIndex = 14
		Me.btnStreamVideoResult.Visible = False
		'
		'btnStreamVideo
		'
		Me.btnStreamVideo.BackColor = System.Drawing.SystemColors.Control
		Me.btnStreamVideo.Cursor = System.Windows.Forms.Cursors.Hand
		Me.btnStreamVideo.Enabled = False
		Me.btnStreamVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnStreamVideo.Location = New System.Drawing.Point(328, 48)
		Me.btnStreamVideo.Name = "btnStreamVideo"
		Me.btnStreamVideo.Size = New System.Drawing.Size(72, 48)
		Me.btnStreamVideo.TabIndex = 4
		Me.btnStreamVideo.Text = "Streaming Video"
		'
		'btnExit
		'
		Me.btnExit.BackColor = System.Drawing.Color.LightSteelBlue
		Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
		Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnExit.Location = New System.Drawing.Point(8, 176)
		Me.btnExit.Name = "btnExit"
		Me.btnExit.Size = New System.Drawing.Size(648, 24)
		Me.btnExit.TabIndex = 8
		Me.btnExit.Text = "EXIT"
		'
		'btnFocusCameraResult
		'
		Me.btnFocusCameraResult.BackColor = System.Drawing.SystemColors.Control
		Me.btnFocusCameraResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnFocusCameraResult.Location = New System.Drawing.Point(584, 104)
		Me.btnFocusCameraResult.Name = "btnFocusCameraResult"
		Me.btnFocusCameraResult.Size = New System.Drawing.Size(72, 48)
		Me.btnFocusCameraResult.TabIndex = 17
		Me.btnFocusCameraResult.Visible = False
		'
		'btnFocusCamera
		'
		Me.btnFocusCamera.BackColor = System.Drawing.SystemColors.Control
		Me.btnFocusCamera.Cursor = System.Windows.Forms.Cursors.Hand
		Me.btnFocusCamera.Enabled = False
		Me.btnFocusCamera.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnFocusCamera.Location = New System.Drawing.Point(584, 48)
		Me.btnFocusCamera.Name = "btnFocusCamera"
		Me.btnFocusCamera.Size = New System.Drawing.Size(72, 48)
		Me.btnFocusCamera.TabIndex = 7
		Me.btnFocusCamera.Text = "Focus Camera"
		'
		'btnStreamingOn
		'
		Me.btnStreamingOn.BackColor = System.Drawing.SystemColors.Control
		Me.btnStreamingOn.Cursor = System.Windows.Forms.Cursors.Hand
		Me.btnStreamingOn.Enabled = False
		Me.btnStreamingOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnStreamingOn.Location = New System.Drawing.Point(184, 0)
		Me.btnStreamingOn.Name = "btnStreamingOn"
		Me.btnStreamingOn.Size = New System.Drawing.Size(136, 32)
		Me.btnStreamingOn.TabIndex = 2
		Me.btnStreamingOn.Text = "Turn Streaming On"
		'
		'btnStreamingOff
		'
		Me.btnStreamingOff.BackColor = System.Drawing.SystemColors.Control
		Me.btnStreamingOff.Cursor = System.Windows.Forms.Cursors.Hand
		Me.btnStreamingOff.Enabled = False
		Me.btnStreamingOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnStreamingOff.Location = New System.Drawing.Point(328, 0)
		Me.btnStreamingOff.Name = "btnStreamingOff"
		Me.btnStreamingOff.Size = New System.Drawing.Size(136, 32)
		Me.btnStreamingOff.TabIndex = 2
		Me.btnStreamingOff.Text = "Turn Streaming Off"
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.btnMode0SensorSetupResult)
		Me.GroupBox1.Controls.Add(Me.btnMode0Result)
		Me.GroupBox1.Controls.Add(Me.btnMode0Test)
		Me.GroupBox1.Controls.Add(Me.btnMode0SensorSetup)
		Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox1.Location = New System.Drawing.Point(408, 32)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(168, 128)
		Me.GroupBox1.TabIndex = 21
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Mode 0"
		'
		'btnMode0SensorSetupResult
		'
		Me.btnMode0SensorSetupResult.BackColor = System.Drawing.SystemColors.Control
		Me.btnMode0SensorSetupResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnMode0SensorSetupResult.Location = New System.Drawing.Point(8, 72)
		Me.btnMode0SensorSetupResult.Name = "btnMode0SensorSetupResult"
		Me.btnMode0SensorSetupResult.Size = New System.Drawing.Size(72, 48)
		Me.btnMode0SensorSetupResult.TabIndex = 24
		Me.btnMode0SensorSetupResult.Visible = False
		'
		'btnMode0Result
		'
		Me.btnMode0Result.BackColor = System.Drawing.SystemColors.Control
		Me.btnMode0Result.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnMode0Result.Location = New System.Drawing.Point(88, 72)
		Me.btnMode0Result.Name = "btnMode0Result"
		Me.btnMode0Result.Size = New System.Drawing.Size(72, 48)
		Me.btnMode0Result.TabIndex = 23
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
		Me.btnMode0Test.TabIndex = 22
		Me.btnMode0Test.Text = "Mode Calibration"
		'
		'btnMode0SensorSetup
		'
		Me.btnMode0SensorSetup.BackColor = System.Drawing.SystemColors.Control
		Me.btnMode0SensorSetup.Cursor = System.Windows.Forms.Cursors.Hand
		Me.btnMode0SensorSetup.Enabled = False
		Me.btnMode0SensorSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnMode0SensorSetup.Location = New System.Drawing.Point(8, 16)
		Me.btnMode0SensorSetup.Name = "btnMode0SensorSetup"
		Me.btnMode0SensorSetup.Size = New System.Drawing.Size(72, 48)
		Me.btnMode0SensorSetup.TabIndex = 21
		Me.btnMode0SensorSetup.Text = "Sensor Setup "
		'
		'frmProductionSetupSubAssembly
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.WhiteSmoke
		Me.ClientSize = New System.Drawing.Size(662, 212)
		Me.ControlBox = False
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.btnFocusCameraResult)
		Me.Controls.Add(Me.btnFocusCamera)
		Me.Controls.Add(Me.btnExit)
		Me.Controls.Add(Me.btnStreamVideoResult)
		Me.Controls.Add(Me.btnStreamVideo)
		Me.Controls.Add(Me.btnViewReportResult)
		Me.Controls.Add(Me.btnStartingValuesResult)
		Me.Controls.Add(Me.btnUSBsetupResult)
		Me.Controls.Add(Me.btnResetCntrResult)
		Me.Controls.Add(Me.btnUSBTest)
		Me.Controls.Add(Me.btnSetStartingValues)
		Me.Controls.Add(Me.btnViewReport)
		Me.Controls.Add(Me.btnResetRunTime)
		Me.Controls.Add(Me.btnStreamingOn)
		Me.Controls.Add(Me.btnStreamingOff)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
		Me.Name = "frmProductionSetupSubAssembly"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Camera Setup Sub-Assembly Test"
		Me.GroupBox1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

#End Region

End Class
