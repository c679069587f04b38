Partial Class frmAbout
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
    Friend WithEvents aboutControl As TicControlLibrary.userAboutControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAbout))
        Me.aboutControl = New TicControlLibrary.userAboutControl
        Me.SuspendLayout()
        '
        'aboutControl
        '
        Me.aboutControl.BackColor = System.Drawing.Color.GhostWhite
        Me.aboutControl.buildVersion = "Development Build: 5.Q.18N"
        Me.aboutControl.ImageVersion = Nothing
        Me.aboutControl.issueReference = "????"
        Me.aboutControl.lnkLicense = True
        Me.aboutControl.Location = New System.Drawing.Point(0, 0)
        Me.aboutControl.Name = "aboutControl"
        Me.aboutControl.releaseDate = "1st September 2010"
        Me.aboutControl.ShowLnkLicense = CType(True, Object)
        Me.aboutControl.Size = New System.Drawing.Size(448, 456)
        Me.aboutControl.TabIndex = 0
        Me.aboutControl.Title = Nothing
        '
        'frmAbout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(448, 456)
        Me.Controls.Add(Me.aboutControl)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About Argus® 4 Software..."
        Me.ResumeLayout(False)

    End Sub
End Class
