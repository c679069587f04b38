Partial Class frmProductionViewReportTest

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSerialNum As System.Windows.Forms.TextBox
    Friend WithEvents txtHumidityTemp As System.Windows.Forms.TextBox
    Friend WithEvents txtHeatsinkTemp As System.Windows.Forms.TextBox
    Friend WithEvents txtAmpientTemp As System.Windows.Forms.TextBox
    Friend WithEvents txtLensTemp As System.Windows.Forms.TextBox
    Friend WithEvents txtInternalTemp As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDspCodeVerson As System.Windows.Forms.TextBox
    Friend WithEvents txtFPGAversion As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtMicroCodeVersion As System.Windows.Forms.TextBox
    Friend WithEvents txtMACaddress As System.Windows.Forms.TextBox
    Friend WithEvents txtSensorTemp As System.Windows.Forms.TextBox
    Friend WithEvents richtxtViewReportVerdict As System.Windows.Forms.RichTextBox
    Friend WithEvents btnPass As System.Windows.Forms.Button
    Friend WithEvents btnFail As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtSerialNum = New System.Windows.Forms.TextBox
        Me.txtHumidityTemp = New System.Windows.Forms.TextBox
        Me.txtHeatsinkTemp = New System.Windows.Forms.TextBox
        Me.txtAmpientTemp = New System.Windows.Forms.TextBox
        Me.txtLensTemp = New System.Windows.Forms.TextBox
        Me.txtInternalTemp = New System.Windows.Forms.TextBox
        Me.btnPass = New System.Windows.Forms.Button
        Me.txtFPGAversion = New System.Windows.Forms.TextBox
        Me.txtDspCodeVerson = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtMicroCodeVersion = New System.Windows.Forms.TextBox
        Me.txtMACaddress = New System.Windows.Forms.TextBox
        Me.txtSensorTemp = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.richtxtViewReportVerdict = New System.Windows.Forms.RichTextBox
        Me.btnFail = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Serial Number:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "MAC address:"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(184, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Humidity  (%):"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 232)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(168, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Heatsink Temperature (ºC):"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 264)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(168, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Ambient Temperature (ºC):"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 296)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(168, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Internal Temperature (ºC):"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 200)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Lens Temperature (ºC):"
        '
        'txtSerialNum
        '
        Me.txtSerialNum.BackColor = System.Drawing.Color.White
        Me.txtSerialNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerialNum.Location = New System.Drawing.Point(192, 8)
        Me.txtSerialNum.Name = "txtSerialNum"
        Me.txtSerialNum.ReadOnly = True
        Me.txtSerialNum.Size = New System.Drawing.Size(80, 20)
        Me.txtSerialNum.TabIndex = 1
        Me.txtSerialNum.Text = ""
        '
        'txtHumidityTemp
        '
        Me.txtHumidityTemp.BackColor = System.Drawing.Color.White
        Me.txtHumidityTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHumidityTemp.Location = New System.Drawing.Point(192, 168)
        Me.txtHumidityTemp.Name = "txtHumidityTemp"
        Me.txtHumidityTemp.ReadOnly = True
        Me.txtHumidityTemp.Size = New System.Drawing.Size(80, 20)
        Me.txtHumidityTemp.TabIndex = 6
        Me.txtHumidityTemp.Text = ""
        '
        'txtHeatsinkTemp
        '
        Me.txtHeatsinkTemp.BackColor = System.Drawing.Color.White
        Me.txtHeatsinkTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeatsinkTemp.Location = New System.Drawing.Point(192, 232)
        Me.txtHeatsinkTemp.Name = "txtHeatsinkTemp"
        Me.txtHeatsinkTemp.ReadOnly = True
        Me.txtHeatsinkTemp.Size = New System.Drawing.Size(80, 20)
        Me.txtHeatsinkTemp.TabIndex = 8
        Me.txtHeatsinkTemp.Text = ""
        '
        'txtAmpientTemp
        '
        Me.txtAmpientTemp.BackColor = System.Drawing.Color.White
        Me.txtAmpientTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmpientTemp.Location = New System.Drawing.Point(192, 264)
        Me.txtAmpientTemp.Name = "txtAmpientTemp"
        Me.txtAmpientTemp.ReadOnly = True
        Me.txtAmpientTemp.Size = New System.Drawing.Size(80, 20)
        Me.txtAmpientTemp.TabIndex = 9
        Me.txtAmpientTemp.Text = ""
        '
        'txtLensTemp
        '
        Me.txtLensTemp.BackColor = System.Drawing.Color.White
        Me.txtLensTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLensTemp.Location = New System.Drawing.Point(192, 200)
        Me.txtLensTemp.Name = "txtLensTemp"
        Me.txtLensTemp.ReadOnly = True
        Me.txtLensTemp.Size = New System.Drawing.Size(80, 20)
        Me.txtLensTemp.TabIndex = 7
        Me.txtLensTemp.Text = ""
        '
        'txtInternalTemp
        '
        Me.txtInternalTemp.BackColor = System.Drawing.Color.White
        Me.txtInternalTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInternalTemp.Location = New System.Drawing.Point(192, 296)
        Me.txtInternalTemp.Name = "txtInternalTemp"
        Me.txtInternalTemp.ReadOnly = True
        Me.txtInternalTemp.Size = New System.Drawing.Size(80, 20)
        Me.txtInternalTemp.TabIndex = 10
        Me.txtInternalTemp.Text = ""
        '
        'btnPass
        '
        Me.btnPass.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnPass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPass.Location = New System.Drawing.Point(64, 400)
        Me.btnPass.Name = "btnPass"
        Me.btnPass.Size = New System.Drawing.Size(96, 32)
        Me.btnPass.TabIndex = 13
        Me.btnPass.Text = "PASS"
        '
        'txtFPGAversion
        '
        Me.txtFPGAversion.BackColor = System.Drawing.Color.White
        Me.txtFPGAversion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFPGAversion.Location = New System.Drawing.Point(192, 136)
        Me.txtFPGAversion.Name = "txtFPGAversion"
        Me.txtFPGAversion.ReadOnly = True
        Me.txtFPGAversion.Size = New System.Drawing.Size(80, 20)
        Me.txtFPGAversion.TabIndex = 5
        Me.txtFPGAversion.Text = ""
        '
        'txtDspCodeVerson
        '
        Me.txtDspCodeVerson.BackColor = System.Drawing.Color.White
        Me.txtDspCodeVerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDspCodeVerson.Location = New System.Drawing.Point(192, 104)
        Me.txtDspCodeVerson.Name = "txtDspCodeVerson"
        Me.txtDspCodeVerson.ReadOnly = True
        Me.txtDspCodeVerson.Size = New System.Drawing.Size(80, 20)
        Me.txtDspCodeVerson.TabIndex = 4
        Me.txtDspCodeVerson.Text = ""
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 136)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 16)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "FPGA Version:"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 16)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "DSP Code Version:"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(128, 16)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Micro Code Version:"
        '
        'txtMicroCodeVersion
        '
        Me.txtMicroCodeVersion.BackColor = System.Drawing.Color.White
        Me.txtMicroCodeVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMicroCodeVersion.Location = New System.Drawing.Point(192, 72)
        Me.txtMicroCodeVersion.Name = "txtMicroCodeVersion"
        Me.txtMicroCodeVersion.ReadOnly = True
        Me.txtMicroCodeVersion.Size = New System.Drawing.Size(80, 20)
        Me.txtMicroCodeVersion.TabIndex = 3
        Me.txtMicroCodeVersion.Text = ""
        '
        'txtMACaddress
        '
        Me.txtMACaddress.BackColor = System.Drawing.Color.White
        Me.txtMACaddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMACaddress.Location = New System.Drawing.Point(192, 40)
        Me.txtMACaddress.Name = "txtMACaddress"
        Me.txtMACaddress.ReadOnly = True
        Me.txtMACaddress.Size = New System.Drawing.Size(152, 20)
        Me.txtMACaddress.TabIndex = 2
        Me.txtMACaddress.Text = ""
        '
        'txtSensorTemp
        '
        Me.txtSensorTemp.BackColor = System.Drawing.Color.White
        Me.txtSensorTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSensorTemp.Location = New System.Drawing.Point(192, 328)
        Me.txtSensorTemp.Name = "txtSensorTemp"
        Me.txtSensorTemp.ReadOnly = True
        Me.txtSensorTemp.Size = New System.Drawing.Size(80, 20)
        Me.txtSensorTemp.TabIndex = 11
        Me.txtSensorTemp.Text = ""
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 328)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(160, 16)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "Sensor Temperature (ºC):"
        '
        'richtxtViewReportVerdict
        '
        Me.richtxtViewReportVerdict.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richtxtViewReportVerdict.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.richtxtViewReportVerdict.Location = New System.Drawing.Point(64, 360)
        Me.richtxtViewReportVerdict.Name = "richtxtViewReportVerdict"
        Me.richtxtViewReportVerdict.ReadOnly = True
        Me.richtxtViewReportVerdict.Size = New System.Drawing.Size(208, 24)
        Me.richtxtViewReportVerdict.TabIndex = 14
        Me.richtxtViewReportVerdict.Text = ""
        '
        'btnFail
        '
        Me.btnFail.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnFail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFail.Location = New System.Drawing.Point(176, 400)
        Me.btnFail.Name = "btnFail"
        Me.btnFail.Size = New System.Drawing.Size(96, 32)
        Me.btnFail.TabIndex = 12
        Me.btnFail.Text = "FAIL"
        '
        'frmViewReport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(350, 444)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnFail)
        Me.Controls.Add(Me.richtxtViewReportVerdict)
        Me.Controls.Add(Me.txtSensorTemp)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtMACaddress)
        Me.Controls.Add(Me.txtFPGAversion)
        Me.Controls.Add(Me.txtDspCodeVerson)
        Me.Controls.Add(Me.txtMicroCodeVersion)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.btnPass)
        Me.Controls.Add(Me.txtLensTemp)
        Me.Controls.Add(Me.txtInternalTemp)
        Me.Controls.Add(Me.txtAmpientTemp)
        Me.Controls.Add(Me.txtHeatsinkTemp)
        Me.Controls.Add(Me.txtHumidityTemp)
        Me.Controls.Add(Me.txtSerialNum)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frmViewReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "View Report"
        Me.ResumeLayout(False)

    End Sub

End Class
