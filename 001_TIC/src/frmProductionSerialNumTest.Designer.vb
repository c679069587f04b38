Partial Class frmProductionSerialNumTest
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

    Friend WithEvents lblEnterSerialNumber As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents numSerialNum As TicControlLibrary.TicSpinner

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblEnterSerialNumber = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.numSerialNum = New TicControlLibrary.TicSpinner()
        CType(Me.numSerialNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblEnterSerialNumber
        '
        Me.lblEnterSerialNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnterSerialNumber.Location = New System.Drawing.Point(8, 8)
        Me.lblEnterSerialNumber.Name = "lblEnterSerialNumber"
        Me.lblEnterSerialNumber.Size = New System.Drawing.Size(104, 32)
        Me.lblEnterSerialNumber.TabIndex = 0
        Me.lblEnterSerialNumber.Text = "Camera Serial Number:"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(88, 48)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 24)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "Check"
        '
        'numSerialNum
        '
        Me.numSerialNum.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.numSerialNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numSerialNum.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numSerialNum.Location = New System.Drawing.Point(8, 48)
        Me.numSerialNum.LowerLimit = 0
        Me.numSerialNum.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.numSerialNum.Minimum = New Decimal(New Integer() {-2147483648, 0, 0, -2147483648})
        Me.numSerialNum.Name = "numSerialNum"
        Me.numSerialNum.ReadOnly = True
        Me.numSerialNum.Size = New System.Drawing.Size(72, 23)
        Me.numSerialNum.TabIndex = 1
        Me.numSerialNum.Units = Nothing
        Me.numSerialNum.UpperLimit = 0
        Me.numSerialNum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'frmProductionSerialNumTest
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(182, 91)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.numSerialNum)
        Me.Controls.Add(Me.lblEnterSerialNumber)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frmCameraSerialNum"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Camera Serial Number"
        CType(Me.numSerialNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
