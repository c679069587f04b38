<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProductionSetupStandardFinal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnFinalTestStart As TicControlLibrary.TicButton
    Friend WithEvents btnFinalTestSelfTest As TicControlLibrary.TicButton
    Friend WithEvents btnFinalTestFocus As TicControlLibrary.TicButton
    Friend WithEvents btnFinalTestDownload As TicControlLibrary.TicButton
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnStartVerdict As System.Windows.Forms.Button
    Friend WithEvents btnSelfTestVerdict As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnFocusVerdict As System.Windows.Forms.Button
    Friend WithEvents btnDownloadVerdict As System.Windows.Forms.Button
    Friend WithEvents btnExit As TicControlLibrary.TicButton
    Friend WithEvents btnStatusRportVerdict As System.Windows.Forms.Button
    Friend WithEvents btnFinalTestStatusReport As TicControlLibrary.TicButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmProductionSetupStandardFinal))
        Me.btnFinalTestStart = New TicControlLibrary.TicButton
        Me.btnFinalTestClearImg1 = New TicControlLibrary.TicButton
        Me.btnFinalTestSelfTest = New TicControlLibrary.TicButton
        Me.btnFinalTestFocus = New TicControlLibrary.TicButton
        Me.btnFinalTestDownload = New TicControlLibrary.TicButton
        Me.btnFinalTestClearImg2 = New TicControlLibrary.TicButton
        Me.btnStartVerdict = New System.Windows.Forms.Button
        Me.btnClearVerdict1 = New System.Windows.Forms.Button
        Me.btnSelfTestVerdict = New System.Windows.Forms.Button
        Me.btnFocusVerdict = New System.Windows.Forms.Button
        Me.btnDownloadVerdict = New System.Windows.Forms.Button
        Me.btnClearVerdict2 = New System.Windows.Forms.Button
        Me.btnExit = New TicControlLibrary.TicButton
        Me.btnFinalTestStatusReport = New TicControlLibrary.TicButton
        Me.btnStatusRportVerdict = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnFinalTestStart
        '
        Me.btnFinalTestStart.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnFinalTestStart.BalloonContent = Nothing
        Me.btnFinalTestStart.BalloonTitle = Nothing
        Me.btnFinalTestStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinalTestStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFinalTestStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinalTestStart.Location = New System.Drawing.Point(8, 8)
        Me.btnFinalTestStart.Name = "btnFinalTestStart"
        Me.btnFinalTestStart.Size = New System.Drawing.Size(72, 48)
        Me.btnFinalTestStart.TabIndex = 0
        Me.btnFinalTestStart.Text = "Start"
        '
        'btnFinalTestClearImg1
        '
        Me.btnFinalTestClearImg1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnFinalTestClearImg1.BalloonContent = Nothing
        Me.btnFinalTestClearImg1.BalloonTitle = Nothing
        Me.btnFinalTestClearImg1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinalTestClearImg1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFinalTestClearImg1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinalTestClearImg1.Location = New System.Drawing.Point(88, 8)
        Me.btnFinalTestClearImg1.Name = "btnFinalTestClearImg1"
        Me.btnFinalTestClearImg1.Size = New System.Drawing.Size(72, 48)
        Me.btnFinalTestClearImg1.TabIndex = 2
        Me.btnFinalTestClearImg1.Text = "Clear Images"
        '
        'btnFinalTestSelfTest
        '
        Me.btnFinalTestSelfTest.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnFinalTestSelfTest.BalloonContent = Nothing
        Me.btnFinalTestSelfTest.BalloonTitle = Nothing
        Me.btnFinalTestSelfTest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinalTestSelfTest.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFinalTestSelfTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinalTestSelfTest.Location = New System.Drawing.Point(248, 8)
        Me.btnFinalTestSelfTest.Name = "btnFinalTestSelfTest"
        Me.btnFinalTestSelfTest.Size = New System.Drawing.Size(72, 48)
        Me.btnFinalTestSelfTest.TabIndex = 3
        Me.btnFinalTestSelfTest.Text = "Self Test"
        '
        'btnFinalTestFocus
        '
        Me.btnFinalTestFocus.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnFinalTestFocus.BalloonContent = Nothing
        Me.btnFinalTestFocus.BalloonTitle = Nothing
        Me.btnFinalTestFocus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinalTestFocus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFinalTestFocus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinalTestFocus.Location = New System.Drawing.Point(328, 8)
        Me.btnFinalTestFocus.Name = "btnFinalTestFocus"
        Me.btnFinalTestFocus.Size = New System.Drawing.Size(72, 48)
        Me.btnFinalTestFocus.TabIndex = 4
        Me.btnFinalTestFocus.Text = "Measure Focus"
        '
        'btnFinalTestDownload
        '
        Me.btnFinalTestDownload.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnFinalTestDownload.BalloonContent = Nothing
        Me.btnFinalTestDownload.BalloonTitle = Nothing
        Me.btnFinalTestDownload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinalTestDownload.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFinalTestDownload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinalTestDownload.Location = New System.Drawing.Point(168, 8)
        Me.btnFinalTestDownload.Name = "btnFinalTestDownload"
        Me.btnFinalTestDownload.Size = New System.Drawing.Size(72, 48)
        Me.btnFinalTestDownload.TabIndex = 1
        Me.btnFinalTestDownload.Text = "Download Image"
        '
        'btnFinalTestClearImg2
        '
        Me.btnFinalTestClearImg2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnFinalTestClearImg2.BalloonContent = Nothing
        Me.btnFinalTestClearImg2.BalloonTitle = Nothing
        Me.btnFinalTestClearImg2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinalTestClearImg2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFinalTestClearImg2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinalTestClearImg2.Location = New System.Drawing.Point(408, 8)
        Me.btnFinalTestClearImg2.Name = "btnFinalTestClearImg2"
        Me.btnFinalTestClearImg2.Size = New System.Drawing.Size(72, 48)
        Me.btnFinalTestClearImg2.TabIndex = 5
        Me.btnFinalTestClearImg2.Text = "Clear Images"
        '
        'btnStartVerdict
        '
        Me.btnStartVerdict.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartVerdict.Location = New System.Drawing.Point(8, 64)
        Me.btnStartVerdict.Name = "btnStartVerdict"
        Me.btnStartVerdict.Size = New System.Drawing.Size(72, 48)
        Me.btnStartVerdict.TabIndex = 11
        Me.btnStartVerdict.Visible = False
        '
        'btnClearVerdict1
        '
        Me.btnClearVerdict1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearVerdict1.Location = New System.Drawing.Point(88, 64)
        Me.btnClearVerdict1.Name = "btnClearVerdict1"
        Me.btnClearVerdict1.Size = New System.Drawing.Size(72, 48)
        Me.btnClearVerdict1.TabIndex = 11
        Me.btnClearVerdict1.Visible = False
        '
        'btnSelfTestVerdict
        '
        Me.btnSelfTestVerdict.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelfTestVerdict.Location = New System.Drawing.Point(248, 64)
        Me.btnSelfTestVerdict.Name = "btnSelfTestVerdict"
        Me.btnSelfTestVerdict.Size = New System.Drawing.Size(72, 48)
        Me.btnSelfTestVerdict.TabIndex = 11
        Me.btnSelfTestVerdict.Visible = False
        '
        'btnFocusVerdict
        '
        Me.btnFocusVerdict.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFocusVerdict.Location = New System.Drawing.Point(328, 64)
        Me.btnFocusVerdict.Name = "btnFocusVerdict"
        Me.btnFocusVerdict.Size = New System.Drawing.Size(72, 48)
        Me.btnFocusVerdict.TabIndex = 11
        Me.btnFocusVerdict.Visible = False
        '
        'btnDownloadVerdict
        '
        Me.btnDownloadVerdict.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDownloadVerdict.Location = New System.Drawing.Point(168, 64)
        Me.btnDownloadVerdict.Name = "btnDownloadVerdict"
        Me.btnDownloadVerdict.Size = New System.Drawing.Size(72, 48)
        Me.btnDownloadVerdict.TabIndex = 11
        Me.btnDownloadVerdict.Visible = False
        '
        'btnClearVerdict2
        '
        Me.btnClearVerdict2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearVerdict2.Location = New System.Drawing.Point(408, 64)
        Me.btnClearVerdict2.Name = "btnClearVerdict2"
        Me.btnClearVerdict2.Size = New System.Drawing.Size(72, 48)
        Me.btnClearVerdict2.TabIndex = 11
        Me.btnClearVerdict2.Visible = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnExit.BalloonContent = Nothing
        Me.btnExit.BalloonTitle = Nothing
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(8, 128)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(552, 24)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "EXIT"
        '
        'btnFinalTestStatusReport
        '
        Me.btnFinalTestStatusReport.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnFinalTestStatusReport.BalloonContent = Nothing
        Me.btnFinalTestStatusReport.BalloonTitle = Nothing
        Me.btnFinalTestStatusReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinalTestStatusReport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFinalTestStatusReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFinalTestStatusReport.Location = New System.Drawing.Point(488, 8)
        Me.btnFinalTestStatusReport.Name = "btnFinalTestStatusReport"
        Me.btnFinalTestStatusReport.Size = New System.Drawing.Size(72, 48)
        Me.btnFinalTestStatusReport.TabIndex = 6
        Me.btnFinalTestStatusReport.Text = "View Status Report"
        '
        'btnStatusRportVerdict
        '
        Me.btnStatusRportVerdict.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStatusRportVerdict.Location = New System.Drawing.Point(488, 64)
        Me.btnStatusRportVerdict.Name = "btnStatusRportVerdict"
        Me.btnStatusRportVerdict.Size = New System.Drawing.Size(72, 48)
        Me.btnStatusRportVerdict.TabIndex = 14
        Me.btnStatusRportVerdict.Visible = False
        '
        'frmProductionSetupStandardFinal
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(570, 160)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnFinalTestStatusReport)
        Me.Controls.Add(Me.btnStatusRportVerdict)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnStartVerdict)
        Me.Controls.Add(Me.btnFinalTestStart)
        Me.Controls.Add(Me.btnFinalTestClearImg1)
        Me.Controls.Add(Me.btnFinalTestSelfTest)
        Me.Controls.Add(Me.btnFinalTestFocus)
        Me.Controls.Add(Me.btnFinalTestDownload)
        Me.Controls.Add(Me.btnFinalTestClearImg2)
        Me.Controls.Add(Me.btnClearVerdict1)
        Me.Controls.Add(Me.btnSelfTestVerdict)
        Me.Controls.Add(Me.btnFocusVerdict)
        Me.Controls.Add(Me.btnDownloadVerdict)
        Me.Controls.Add(Me.btnClearVerdict2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmProductionSetupStandardFinal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Camera Setup Final Setup"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnFinalTestClearImg2 As TicControlLibrary.TicButton
    Friend WithEvents btnClearVerdict2 As System.Windows.Forms.Button

    Friend WithEvents btnFinalTestClearImg1 As TicControlLibrary.TicButton
    Friend WithEvents btnClearVerdict1 As System.Windows.Forms.Button

End Class
