Partial Class frmColourBox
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

    Friend WithEvents cmbColourThemes As System.Windows.Forms.ComboBox
    Friend WithEvents optApplyToThisThumb As System.Windows.Forms.RadioButton
    Friend WithEvents optApplyToSelectedThumb As System.Windows.Forms.RadioButton
    Friend WithEvents grpThumbnailSelection As System.Windows.Forms.GroupBox
    Friend WithEvents optApplyToAllThumb As System.Windows.Forms.RadioButton
    Friend WithEvents grpColourTheme As System.Windows.Forms.GroupBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmColourBox))
        Me.grpThumbnailSelection = New System.Windows.Forms.GroupBox
        Me.optApplyToThisThumb = New System.Windows.Forms.RadioButton
        Me.optApplyToSelectedThumb = New System.Windows.Forms.RadioButton
        Me.optApplyToAllThumb = New System.Windows.Forms.RadioButton
        Me.grpColourTheme = New System.Windows.Forms.GroupBox
        Me.cmbColourThemes = New System.Windows.Forms.ComboBox
        Me.grpThumbnailSelection.SuspendLayout()
        Me.grpColourTheme.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpThumbnailSelection
        '
        Me.grpThumbnailSelection.Controls.Add(Me.optApplyToThisThumb)
        Me.grpThumbnailSelection.Controls.Add(Me.optApplyToSelectedThumb)
        Me.grpThumbnailSelection.Controls.Add(Me.optApplyToAllThumb)
        Me.grpThumbnailSelection.Location = New System.Drawing.Point(16, 8)
        Me.grpThumbnailSelection.Name = "grpThumbnailSelection"
        Me.grpThumbnailSelection.Size = New System.Drawing.Size(272, 88)
        Me.grpThumbnailSelection.TabIndex = 0
        Me.grpThumbnailSelection.TabStop = False
        Me.grpThumbnailSelection.Text = "Thumbnail Selection"
        '
        'optApplyToThisThumb
        '
        Me.optApplyToThisThumb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optApplyToThisThumb.Location = New System.Drawing.Point(8, 16)
        Me.optApplyToThisThumb.Name = "optApplyToThisThumb"
        Me.optApplyToThisThumb.Size = New System.Drawing.Size(224, 16)
        Me.optApplyToThisThumb.TabIndex = 0
        Me.optApplyToThisThumb.Text = "Apply to this Thumbnail Only"
        '
        'optApplyToSelectedThumb
        '
        Me.optApplyToSelectedThumb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optApplyToSelectedThumb.Location = New System.Drawing.Point(8, 40)
        Me.optApplyToSelectedThumb.Name = "optApplyToSelectedThumb"
        Me.optApplyToSelectedThumb.Size = New System.Drawing.Size(261, 16)
        Me.optApplyToSelectedThumb.TabIndex = 0
        Me.optApplyToSelectedThumb.Text = "Apply to selected Thumbnail(s)"
        '
        'optApplyToAllThumb
        '
        Me.optApplyToAllThumb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optApplyToAllThumb.Location = New System.Drawing.Point(8, 64)
        Me.optApplyToAllThumb.Name = "optApplyToAllThumb"
        Me.optApplyToAllThumb.Size = New System.Drawing.Size(200, 16)
        Me.optApplyToAllThumb.TabIndex = 0
        Me.optApplyToAllThumb.Text = "Apply to all Thumbnails"
        '
        'grpColourTheme
        '
        Me.grpColourTheme.Controls.Add(Me.cmbColourThemes)
        Me.grpColourTheme.Location = New System.Drawing.Point(16, 104)
        Me.grpColourTheme.Name = "grpColourTheme"
        Me.grpColourTheme.Size = New System.Drawing.Size(272, 56)
        Me.grpColourTheme.TabIndex = 2
        Me.grpColourTheme.TabStop = False
        Me.grpColourTheme.Text = "Colour Theme"
        '
        'cmbColourThemes
        '
        Me.cmbColourThemes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmbColourThemes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColourThemes.Location = New System.Drawing.Point(16, 24)
        Me.cmbColourThemes.Name = "cmbColourThemes"
        Me.cmbColourThemes.Size = New System.Drawing.Size(216, 21)
        Me.cmbColourThemes.TabIndex = 2
        '
        'frmColourBox
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(302, 164)
        Me.Controls.Add(Me.grpColourTheme)
        Me.Controls.Add(Me.grpThumbnailSelection)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmColourBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Apply Colour Theme"
        Me.grpThumbnailSelection.ResumeLayout(False)
        Me.grpColourTheme.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
