Imports TIC
Namespace Global.CameraControl
    Partial Public Class frmEEPROM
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

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        Friend WithEvents btnEEPROMProgram As TicControlLibrary.TicButton
        <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEEPROM))
            Me.btnEEPROMProgram = New TicControlLibrary.TicButton
            Me.SuspendLayout()
            '
            'btnEEPROMProgram
            '
            Me.btnEEPROMProgram.BackColor = System.Drawing.Color.LightSteelBlue
            Me.btnEEPROMProgram.BalloonContent = Nothing
            Me.btnEEPROMProgram.BalloonTitle = Nothing
            Me.btnEEPROMProgram.Cursor = System.Windows.Forms.Cursors.Hand
            Me.btnEEPROMProgram.FlatStyle = System.Windows.Forms.FlatStyle.Popup
            Me.btnEEPROMProgram.Location = New System.Drawing.Point(8, 24)
            Me.btnEEPROMProgram.Name = "btnEEPROMProgram"
            Me.btnEEPROMProgram.Size = New System.Drawing.Size(336, 24)
            Me.btnEEPROMProgram.TabIndex = 30
            Me.btnEEPROMProgram.Text = "Launch EEPROM Programmer"
            '
            'frmEEPROM
            '
            Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
            Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
            Me.ClientSize = New System.Drawing.Size(360, 64)
            Me.Controls.Add(Me.btnEEPROMProgram)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
            Me.MaximizeBox = False
            Me.Name = "frmEEPROM"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "vellatix Argus® 4 USB Settings"
            Me.ResumeLayout(False)

        End Sub

    End Class
End Namespace
