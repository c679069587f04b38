Partial Class ThumbnailPanel

#Region " Code to InitialiseComponent "
    Private Sub InitializeComponent()
        'scroll bar auto on
        Me.AutoScroll = True
        Me.Dock = DockStyle.Fill

    End Sub
#End Region

End Class
