Partial Class frmViewLog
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
    Friend WithEvents txtLog As System.Windows.Forms.RichTextBox
    Friend WithEvents mItmClear As System.Windows.Forms.MenuItem
    Friend WithEvents logMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents mItmSave As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmViewLog))
        Me.txtLog = New System.Windows.Forms.RichTextBox
        Me.logMenu = New System.Windows.Forms.ContextMenu
        Me.mItmSave = New System.Windows.Forms.MenuItem
        Me.mItmClear = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'txtLog
        '
        Me.txtLog.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLog.Location = New System.Drawing.Point(0, 0)
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ReadOnly = True
        Me.txtLog.Size = New System.Drawing.Size(578, 358)
        Me.txtLog.TabIndex = 0
        Me.txtLog.Text = ""
        '
        'logMenu
        '
        Me.logMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mItmSave, Me.mItmClear})
        '
        'mItmSave
        '
        Me.mItmSave.Index = 0
        Me.mItmSave.Text = "Save As..."
        '
        'mItmClear
        '
        Me.mItmClear.Index = 1
        Me.mItmClear.Text = "Clear"
        '
        'frmViewLog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ClientSize = New System.Drawing.Size(578, 358)
        Me.Controls.Add(Me.txtLog)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmViewLog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Debug Log"
        Me.ResumeLayout(False)

    End Sub

End Class
