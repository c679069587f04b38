Partial Class VoltageTracker

    'UserControl overrides dispose to clean up the component list.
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

    Friend WithEvents TrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents VoltageSpinner As VoltageSpinner
    Friend WithEvents imageList As System.Windows.Forms.ImageList
    Friend WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(VoltageTracker))
        Me.TrackBar = New System.Windows.Forms.TrackBar
        Me.VoltageSpinner = New VoltageSpinner(Me.components)
        Me.imageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider

        CType(Me.TrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VoltageSpinner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TrackBar
        '
        Me.TrackBar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBar.Location = New System.Drawing.Point(-8, 16)
        Me.TrackBar.Name = "TrackBar"
        Me.TrackBar.Size = New System.Drawing.Size(80, 45)
        Me.TrackBar.TabIndex = 12
        Me.TrackBar.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'VoltageSpinner
        '
        Me.VoltageSpinner.ConversionType = Nothing
        Me.VoltageSpinner.Counts = 0
        Me.VoltageSpinner.Location = New System.Drawing.Point(0, 0)
        Me.VoltageSpinner.LowerLimit = 0
        Me.VoltageSpinner.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.VoltageSpinner.MilliVolts = 0
        Me.VoltageSpinner.Name = "VoltageSpinner"
        Me.VoltageSpinner.Size = New System.Drawing.Size(80, 20)
        Me.VoltageSpinner.TabIndex = 13
        Me.VoltageSpinner.UpperLimit = 0
        '
        'imageList
        '
        Me.imageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.imageList.ImageStream = CType(resources.GetObject("imageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        '
        'VoltageTracker
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.VoltageSpinner)
        Me.Controls.Add(Me.TrackBar)
        Me.Name = "VoltageTracker"
        Me.Size = New System.Drawing.Size(80, 56)
        CType(Me.TrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VoltageSpinner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
