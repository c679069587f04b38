Partial Class ImageThumbnail

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()

    End Sub

End Class
