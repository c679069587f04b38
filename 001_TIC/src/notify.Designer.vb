Imports System.ComponentModel

Partial Class Notify

    Friend WithEvents notifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents contextMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents imageList As System.Windows.Forms.ImageList
    Friend WithEvents mItmAbout As System.Windows.Forms.MenuItem

    'The Dispose overload used by the forms designer.
    Protected Overrides Overloads Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Forms designer
    Private components As IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Notify))
        Me.notifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.contextMenu = New System.Windows.Forms.ContextMenu
        Me.mItmAbout = New System.Windows.Forms.MenuItem
        Me.imageList = New System.Windows.Forms.ImageList(Me.components)
        '
        'notifyIcon
        '
        Me.notifyIcon.Icon = CType(resources.GetObject("notifyIcon.Icon"), System.Drawing.Icon)
        Me.notifyIcon.Text = "vellatix Argus® 4 Thermal Imaging Camera"
        Me.notifyIcon.Visible = True
        '
        'contextMenu
        '
        Me.contextMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItmAbout})
        '
        'mItmAbout
        '
        Me.mItmAbout.Index = 0
        Me.mItmAbout.Text = "About Argus® 4... "
        '
        'imageList
        '
        Me.imageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.imageList.ImageStream = CType(resources.GetObject("imageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'frmNotify
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmNotify"
        Me.Text = "frmNotify"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized

    End Sub

End Class
