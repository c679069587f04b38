Partial Class frmProductionLiteSelfTest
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

    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents txtErrorStatus As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTxt As System.Windows.Forms.RichTextBox
    Friend WithEvents btnSystemStatusResult As System.Windows.Forms.Button
    Friend WithEvents btnClose As TicControlLibrary.TicButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.txtErrorStatus = New System.Windows.Forms.RichTextBox()
        Me.btnSystemStatusResult = New System.Windows.Forms.Button()
        Me.btnClose = New TicControlLibrary.TicButton()
        Me.RichTxt = New System.Windows.Forms.RichTextBox()
        Me.GroupBox23.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.txtErrorStatus)
        Me.GroupBox23.Controls.Add(Me.btnSystemStatusResult)
        Me.GroupBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox23.Location = New System.Drawing.Point(8, 152)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(552, 176)
        Me.GroupBox23.TabIndex = 2
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Reported System Errors and Warnings"
        '
        'txtErrorStatus
        '
        Me.txtErrorStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtErrorStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtErrorStatus.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtErrorStatus.Location = New System.Drawing.Point(16, 24)
        Me.txtErrorStatus.Name = "txtErrorStatus"
        Me.txtErrorStatus.ReadOnly = True
        Me.txtErrorStatus.Size = New System.Drawing.Size(520, 120)
        Me.txtErrorStatus.TabIndex = 0
        Me.txtErrorStatus.Text = ""
        '
        'btnSystemStatusResult
        '
        Me.btnSystemStatusResult.BackColor = System.Drawing.SystemColors.Control
        Me.btnSystemStatusResult.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSystemStatusResult.Location = New System.Drawing.Point(16, 152)
        Me.btnSystemStatusResult.Name = "btnSystemStatusResult"
        Me.btnSystemStatusResult.Size = New System.Drawing.Size(520, 16)
        Me.btnSystemStatusResult.TabIndex = 1
        Me.btnSystemStatusResult.Visible = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnClose.BalloonContent = Nothing
        Me.btnClose.BalloonTitle = Nothing
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(8, 336)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(552, 32)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'RichTxt
        '
        Me.RichTxt.Location = New System.Drawing.Point(8, 8)
        Me.RichTxt.Name = "RichTxt"
        Me.RichTxt.ReadOnly = True
        Me.RichTxt.Size = New System.Drawing.Size(552, 136)
        Me.RichTxt.TabIndex = 0
        Me.RichTxt.Text = ""
        '
        'frmProductionLiteSelfTest
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(566, 380)
        Me.ControlBox = False
        Me.Controls.Add(Me.RichTxt)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox23)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "frmProductionLiteSelfTest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Self Test"
        Me.GroupBox23.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
