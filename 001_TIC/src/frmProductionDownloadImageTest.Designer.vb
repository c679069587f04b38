Partial Class frmProductionDownloadImageTest
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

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

    Friend WithEvents btnPass As TicControlLibrary.TicButton
    Friend WithEvents btnFail As TicControlLibrary.TicButton
    Friend WithEvents picBox As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDownload As TicControlLibrary.TicButton

    ''' <summary>
    '''  Required method for Designer support - do not modify
    '''  the contents of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmProductionDownloadImageTest))
        Me.btnPass = New TicControlLibrary.TicButton
        Me.btnFail = New TicControlLibrary.TicButton
        Me.picBox = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnDownload = New TicControlLibrary.TicButton
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPass
        '
        Me.btnPass.BackColor = System.Drawing.Color.FromArgb(CType(128, Byte), CType(255, Byte), CType(128, Byte))
        Me.btnPass.BalloonContent = Nothing
        Me.btnPass.BalloonTitle = Nothing
        Me.btnPass.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPass.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPass.Location = New System.Drawing.Point(40, 328)
        Me.btnPass.Name = "btnPass"
        Me.btnPass.Size = New System.Drawing.Size(96, 32)
        Me.btnPass.TabIndex = 2
        Me.btnPass.Text = "PASS"
        '
        'btnFail
        '
        Me.btnFail.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(128, Byte))
        Me.btnFail.BalloonContent = Nothing
        Me.btnFail.BalloonTitle = Nothing
        Me.btnFail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFail.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFail.Location = New System.Drawing.Point(192, 328)
        Me.btnFail.Name = "btnFail"
        Me.btnFail.Size = New System.Drawing.Size(96, 32)
        Me.btnFail.TabIndex = 3
        Me.btnFail.Text = "FAIL"
        '
        'picBox
        '
        Me.picBox.BackColor = System.Drawing.Color.Transparent
        Me.picBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picBox.Location = New System.Drawing.Point(16, 32)
        Me.picBox.Name = "picBox"
        Me.picBox.Size = New System.Drawing.Size(256, 192)
        Me.picBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBox.TabIndex = 62
        Me.picBox.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.picBox)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 72)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(296, 248)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Downloaded Image"
        '
        'btnDownload
        '
        Me.btnDownload.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnDownload.BalloonContent = Nothing
        Me.btnDownload.BalloonTitle = Nothing
        Me.btnDownload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDownload.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDownload.Location = New System.Drawing.Point(48, 24)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(208, 32)
        Me.btnDownload.TabIndex = 0
        Me.btnDownload.Text = "Download Image Location 2"
        '
        'frmFinalTestDownloadImage
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(326, 364)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnDownload)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnPass)
        Me.Controls.Add(Me.btnFail)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFinalTestDownloadImage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Download Image"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
