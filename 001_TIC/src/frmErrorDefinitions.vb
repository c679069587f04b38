''' <summary>
''' Holds only one image; AutoScroll lets the 890x1268 picture scroll.
''' </summary>
Public Class frmErrorDefinitions
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
