Partial Public Class frmProductionTicBuildType
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnArgus4Standard As System.Windows.Forms.Button
    Friend WithEvents btnArgus4LiteBasic As System.Windows.Forms.Button
    Friend WithEvents btnArgus4LiteColour As System.Windows.Forms.Button
    Friend WithEvents btnArgus4Spot As System.Windows.Forms.Button
    Friend WithEvents btnArgus4SpotColour As System.Windows.Forms.Button
    Friend WithEvents btnCustom As System.Windows.Forms.Button
    Friend WithEvents btnArgus49HERTZ As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnArgus4Standard = New System.Windows.Forms.Button
        Me.btnArgus4LiteBasic = New System.Windows.Forms.Button
        Me.btnArgus4LiteColour = New System.Windows.Forms.Button
        Me.btnArgus4Spot = New System.Windows.Forms.Button
        Me.btnArgus4SpotColour = New System.Windows.Forms.Button
        Me.btnCustom = New System.Windows.Forms.Button
        Me.btnArgus49HERTZ = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnArgus4Standard
        '
        Me.btnArgus4Standard.BackColor = System.Drawing.SystemColors.Control
        Me.btnArgus4Standard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArgus4Standard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArgus4Standard.Location = New System.Drawing.Point(8, 16)
        Me.btnArgus4Standard.Name = "btnArgus4Standard"
        Me.btnArgus4Standard.Size = New System.Drawing.Size(72, 48)
        Me.btnArgus4Standard.TabIndex = 4
        Me.btnArgus4Standard.Text = "Standard"
        '
        'btnArgus4LiteBasic
        '
        Me.btnArgus4LiteBasic.BackColor = System.Drawing.SystemColors.Control
        Me.btnArgus4LiteBasic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArgus4LiteBasic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArgus4LiteBasic.Location = New System.Drawing.Point(184, 16)
        Me.btnArgus4LiteBasic.Name = "btnArgus4LiteBasic"
        Me.btnArgus4LiteBasic.Size = New System.Drawing.Size(72, 48)
        Me.btnArgus4LiteBasic.TabIndex = 5
        Me.btnArgus4LiteBasic.Text = "Lite Basic"
        '
        'btnArgus4LiteColour
        '
        Me.btnArgus4LiteColour.BackColor = System.Drawing.SystemColors.Control
        Me.btnArgus4LiteColour.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArgus4LiteColour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArgus4LiteColour.Location = New System.Drawing.Point(360, 16)
        Me.btnArgus4LiteColour.Name = "btnArgus4LiteColour"
        Me.btnArgus4LiteColour.Size = New System.Drawing.Size(72, 48)
        Me.btnArgus4LiteColour.TabIndex = 7
        Me.btnArgus4LiteColour.Text = "Lite Colour"
        '
        'btnArgus4Spot
        '
        Me.btnArgus4Spot.BackColor = System.Drawing.SystemColors.Control
        Me.btnArgus4Spot.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArgus4Spot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArgus4Spot.Location = New System.Drawing.Point(272, 16)
        Me.btnArgus4Spot.Name = "btnArgus4Spot"
        Me.btnArgus4Spot.Size = New System.Drawing.Size(72, 48)
        Me.btnArgus4Spot.TabIndex = 6
        Me.btnArgus4Spot.Text = "Lite Spot"
        '
        'btnArgus4SpotColour
        '
        Me.btnArgus4SpotColour.BackColor = System.Drawing.SystemColors.Control
        Me.btnArgus4SpotColour.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArgus4SpotColour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArgus4SpotColour.Location = New System.Drawing.Point(448, 16)
        Me.btnArgus4SpotColour.Name = "btnArgus4SpotColour"
        Me.btnArgus4SpotColour.Size = New System.Drawing.Size(72, 48)
        Me.btnArgus4SpotColour.TabIndex = 8
        Me.btnArgus4SpotColour.Text = "Lite Colour and Spot"
        '
        'btnCustom
        '
        Me.btnCustom.BackColor = System.Drawing.SystemColors.Control
        Me.btnCustom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCustom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCustom.Location = New System.Drawing.Point(536, 16)
        Me.btnCustom.Name = "btnCustom"
        Me.btnCustom.Size = New System.Drawing.Size(72, 48)
        Me.btnCustom.TabIndex = 10
        Me.btnCustom.Text = "Custom"
        '
        'btnArgus49HERTZ
        '
        Me.btnArgus49HERTZ.BackColor = System.Drawing.SystemColors.Control
        Me.btnArgus49HERTZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnArgus49HERTZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArgus49HERTZ.Location = New System.Drawing.Point(96, 16)
        Me.btnArgus49HERTZ.Name = "btnArgus49HERTZ"
        Me.btnArgus49HERTZ.Size = New System.Drawing.Size(72, 48)
        Me.btnArgus49HERTZ.TabIndex = 11
        Me.btnArgus49HERTZ.Text = "9 HERTZ"
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(8, 80)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(600, 24)
        Me.btnExit.TabIndex = 13
        Me.btnExit.Text = "EXIT"
        '
        'frmProductionTicBuildType
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(618, 115)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnArgus49HERTZ)
        Me.Controls.Add(Me.btnCustom)
        Me.Controls.Add(Me.btnArgus4SpotColour)
        Me.Controls.Add(Me.btnArgus4Standard)
        Me.Controls.Add(Me.btnArgus4LiteBasic)
        Me.Controls.Add(Me.btnArgus4LiteColour)
        Me.Controls.Add(Me.btnArgus4Spot)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frmProductionTicBuildType"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Please select Argus 4 build type."
        Me.ResumeLayout(False)

    End Sub

End Class
