Partial Public Class frmProductionMeasureFocusTest
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnPass As TicControlLibrary.TicButton
    Friend WithEvents btnFail As TicControlLibrary.TicButton
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnPass = New TicControlLibrary.TicButton
        Me.btnFail = New TicControlLibrary.TicButton
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(408, 48)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Record the MTF Reading displayed on the top right hand corner of the Camera"
        '
        'btnPass
        '
        Me.btnPass.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnPass.BalloonContent = Nothing
        Me.btnPass.BalloonTitle = Nothing
        Me.btnPass.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPass.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPass.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPass.Location = New System.Drawing.Point(16, 64)
        Me.btnPass.Name = "btnPass"
        Me.btnPass.Size = New System.Drawing.Size(168, 56)
        Me.btnPass.TabIndex = 1
        Me.btnPass.Text = "MTF Reading is GREATER than or EQUAL to 40%"
        '
        'btnFail
        '
        Me.btnFail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnFail.BalloonContent = Nothing
        Me.btnFail.BalloonTitle = Nothing
        Me.btnFail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFail.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFail.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFail.Location = New System.Drawing.Point(200, 64)
        Me.btnFail.Name = "btnFail"
        Me.btnFail.Size = New System.Drawing.Size(160, 56)
        Me.btnFail.TabIndex = 1
        Me.btnFail.Text = "MTF Reading is LESS than 40%"
        '
        'frmMeasureFocus
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(11, 23)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(390, 132)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnPass)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnFail)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmMeasureFocus"
        Me.Text = "Measure Focus"
        Me.ResumeLayout(False)

    End Sub

End Class
