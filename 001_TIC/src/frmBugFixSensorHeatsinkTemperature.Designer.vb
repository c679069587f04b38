<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBugFixSensorHeatsinkTemperature
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents numHeatsink_too_hot_temp As TicControlLibrary.TicSpinner
    Friend WithEvents numPeltier_too_hot_temp As TicControlLibrary.TicSpinner

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.numHeatsink_too_hot_temp = New TicControlLibrary.TicSpinner
        Me.numPeltier_too_hot_temp = New TicControlLibrary.TicSpinner
        CType(Me.numHeatsink_too_hot_temp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPeltier_too_hot_temp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(200, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 40)
        Me.Label11.TabIndex = 61
        Me.Label11.Text = "Heatsink Temperature ""Too Hot"" (ºC) "
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 40)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "Sensor Temperature ""Too Hot"" (ºC) "
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(8, 64)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(408, 56)
        Me.btnSave.TabIndex = 66
        Me.btnSave.Text = "Save"
        '
        'numHeatsink_too_hot_temp
        '
        Me.numHeatsink_too_hot_temp.BackColor = System.Drawing.Color.White
        Me.numHeatsink_too_hot_temp.Enabled = False
        Me.numHeatsink_too_hot_temp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numHeatsink_too_hot_temp.Location = New System.Drawing.Point(320, 16)
        Me.numHeatsink_too_hot_temp.LowerLimit = 0
        Me.numHeatsink_too_hot_temp.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numHeatsink_too_hot_temp.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numHeatsink_too_hot_temp.Name = "numHeatsink_too_hot_temp"
        Me.numHeatsink_too_hot_temp.Size = New System.Drawing.Size(56, 20)
        Me.numHeatsink_too_hot_temp.TabIndex = 68
        Me.numHeatsink_too_hot_temp.Units = Nothing
        Me.numHeatsink_too_hot_temp.UpperLimit = 0
        Me.numHeatsink_too_hot_temp.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'numPeltier_too_hot_temp
        '
        Me.numPeltier_too_hot_temp.BackColor = System.Drawing.Color.White
        Me.numPeltier_too_hot_temp.Enabled = False
        Me.numPeltier_too_hot_temp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numPeltier_too_hot_temp.Location = New System.Drawing.Point(120, 16)
        Me.numPeltier_too_hot_temp.LowerLimit = 0
        Me.numPeltier_too_hot_temp.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numPeltier_too_hot_temp.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numPeltier_too_hot_temp.Name = "numPeltier_too_hot_temp"
        Me.numPeltier_too_hot_temp.Size = New System.Drawing.Size(56, 22)
        Me.numPeltier_too_hot_temp.TabIndex = 67
        Me.numPeltier_too_hot_temp.Units = Nothing
        Me.numPeltier_too_hot_temp.UpperLimit = 0
        Me.numPeltier_too_hot_temp.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'frmBugFixSensorHeatsinkTemperature
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(424, 125)
        Me.Controls.Add(Me.numHeatsink_too_hot_temp)
        Me.Controls.Add(Me.numPeltier_too_hot_temp)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBugFixSensorHeatsinkTemperature"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Factory Set Sensor Heatsink Temperature"
        CType(Me.numHeatsink_too_hot_temp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPeltier_too_hot_temp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
