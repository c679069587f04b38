Partial Class frmCameraSplash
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
    Friend WithEvents splashBox As System.Windows.Forms.PictureBox
    Friend WithEvents mainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents mItmOpen As System.Windows.Forms.MenuItem
    Friend WithEvents mItmDefaultSend As System.Windows.Forms.MenuItem
    Friend WithEvents mItmDefaultView As System.Windows.Forms.MenuItem
    Friend WithEvents mItmCustomSend As System.Windows.Forms.MenuItem
    Friend WithEvents mItmCustomView As System.Windows.Forms.MenuItem
    Friend WithEvents mItmDefaultSplash As System.Windows.Forms.MenuItem
    Friend WithEvents mItmEnableSplash As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mCustomSplash As System.Windows.Forms.MenuItem
    Friend WithEvents mItmVideoDisplayCustom As System.Windows.Forms.MenuItem
    Friend WithEvents mItmVideoDisplayDefault As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCameraSplash))
        Me.splashBox = New System.Windows.Forms.PictureBox
        Me.mainMenu = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mItmOpen = New System.Windows.Forms.MenuItem
        Me.mCustomSplash = New System.Windows.Forms.MenuItem
        Me.mItmCustomSend = New System.Windows.Forms.MenuItem
        Me.mItmCustomView = New System.Windows.Forms.MenuItem
        Me.mItmVideoDisplayCustom = New System.Windows.Forms.MenuItem
        Me.mItmEnableSplash = New System.Windows.Forms.MenuItem
        Me.mItmDefaultSplash = New System.Windows.Forms.MenuItem
        Me.mItmDefaultSend = New System.Windows.Forms.MenuItem
        Me.mItmDefaultView = New System.Windows.Forms.MenuItem
        Me.mItmVideoDisplayDefault = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'splashBox
        '
        Me.splashBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.splashBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splashBox.Location = New System.Drawing.Point(0, 0)
        Me.splashBox.Name = "splashBox"
        Me.splashBox.Size = New System.Drawing.Size(648, 535)
        Me.splashBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.splashBox.TabIndex = 0
        Me.splashBox.TabStop = False
        '
        'mainMenu
        '
        Me.mainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mCustomSplash, Me.mItmDefaultSplash})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItmOpen})
        Me.mnuFile.Text = "File"
        '
        'mItmOpen
        '
        Me.mItmOpen.Index = 0
        Me.mItmOpen.Text = "Open"
        '
        'mCustomSplash
        '
        Me.mCustomSplash.Index = 1
        Me.mCustomSplash.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItmCustomSend, Me.mItmCustomView, Me.mItmVideoDisplayCustom, Me.mItmEnableSplash})
        Me.mCustomSplash.Text = "Custom Splash"
        '
        'mItmCustomSend
        '
        Me.mItmCustomSend.Enabled = False
        Me.mItmCustomSend.Index = 0
        Me.mItmCustomSend.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mItmCustomSend.Text = "Send to Camera"
        '
        'mItmCustomView
        '
        Me.mItmCustomView.Index = 1
        Me.mItmCustomView.Text = "View on Camera"
        '
        'mItmVideoDisplayCustom
        '
        Me.mItmVideoDisplayCustom.Index = 2
        Me.mItmVideoDisplayCustom.Text = "Show Normal Display"
        '
        'mItmEnableSplash
        '
        Me.mItmEnableSplash.Index = 3
        Me.mItmEnableSplash.Text = "Enable Splash"
        '
        'mItmDefaultSplash
        '
        Me.mItmDefaultSplash.Index = 2
        Me.mItmDefaultSplash.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItmDefaultSend, Me.mItmDefaultView, Me.mItmVideoDisplayDefault})
        Me.mItmDefaultSplash.Text = "Default Splash"
        '
        'mItmDefaultSend
        '
        Me.mItmDefaultSend.Enabled = False
        Me.mItmDefaultSend.Index = 0
        Me.mItmDefaultSend.Shortcut = System.Windows.Forms.Shortcut.F2
        Me.mItmDefaultSend.Text = "Send to Camera"
        '
        'mItmDefaultView
        '
        Me.mItmDefaultView.Index = 1
        Me.mItmDefaultView.Text = "View on Camera"
        '
        'mItmVideoDisplayDefault
        '
        Me.mItmVideoDisplayDefault.Index = 2
        Me.mItmVideoDisplayDefault.Text = "Show Normal Display"
        '
        'frmCameraSplash
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(648, 535)
        Me.Controls.Add(Me.splashBox)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mainMenu
        Me.Name = "frmCameraSplash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Camera Splash Screen"
        Me.ResumeLayout(False)

    End Sub

End Class
