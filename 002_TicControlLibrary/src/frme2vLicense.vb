''' <summary>
''' Fixed-size disclaimer window whose content is the designer's background image.
''' </summary>
Public Class frme2vLicense : Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

End Class
