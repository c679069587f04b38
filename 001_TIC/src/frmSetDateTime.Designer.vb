Partial Class frmSetDateTime
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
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
    Friend WithEvents writeCamera As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSetDateTime))
        Me.writeCamera = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'writeCamera
        '
        Me.writeCamera.BackColor = System.Drawing.Color.LightSteelBlue
        Me.writeCamera.Cursor = System.Windows.Forms.Cursors.Hand
        Me.writeCamera.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.writeCamera.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.writeCamera.Location = New System.Drawing.Point(24, 24)
        Me.writeCamera.Name = "writeCamera"
        Me.writeCamera.Size = New System.Drawing.Size(256, 40)
        Me.writeCamera.TabIndex = 9
        Me.writeCamera.Text = "Set Camera with Current PC Date and Time"
        '
        'frmSetDateTime
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(305, 89)
        Me.Controls.Add(Me.writeCamera)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmSetDateTime"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setup Camera Date/Time"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
