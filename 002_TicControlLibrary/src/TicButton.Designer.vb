Partial Class TicButton

    Friend WithEvents imageListTicButton As System.Windows.Forms.ImageList
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(TicButton))
        Me.imageListTicButton = New System.Windows.Forms.ImageList(Me.components)
        '
        'imageListTicButton
        '
        Me.imageListTicButton.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imageListTicButton.ImageSize = New System.Drawing.Size(16, 16)
        Me.imageListTicButton.ImageStream = CType(resources.GetObject("imageListTicButton.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageListTicButton.TransparentColor = System.Drawing.Color.Transparent
        '
        'TicButton
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FlatStyle = System.Windows.Forms.FlatStyle.Popup

    End Sub

End Class
