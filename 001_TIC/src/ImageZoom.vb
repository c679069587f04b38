Imports System.Resources
Imports Utilities

Public Class ImageZoom

    Private thumb As ImageThumbnail
    Private thumbMenu As ThumbMenu
    Private LocRM As ResourceManager

    Public Sub New()
        MyBase.New()
        ' Strings come from the resources in the gui assembly, the same ones the main window
        ' uses.
        LocRM = New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)
        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Each call swaps in a new ThumbMenu and picture for the given thumbnail.
    ''' </summary>
    Public Sub initialisePic(ByVal thumb As ImageThumbnail)
        Me.thumb = thumb
        ' force the thumbmenu to use the ZoomInImage for all manipulations. 
        If Not thumbMenu Is Nothing Then
            thumbMenu.Dispose()
        End If
        thumbMenu = New ThumbMenu(thumb, True)

        Dim image As TicImage = thumb.getImage()
        ' use the zoomin image to display the manipulations.. 
        picBox.Image = image.ImageforDisplay
        ' apply the pop up menu
        picBox.ContextMenu = thumbMenu
    End Sub

    ''' <summary>
    ''' Cancelling the close keeps this form and its picture box alive. The same instance can
    ''' then be shown again with another thumbnail through initialisePic.
    ''' </summary>
    Private Sub ImageZoom_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' override the closing aspect, don't shut it down, just hide it
        e.Cancel = True ' this cancels the close event.
        Me.Hide()
    End Sub

    Private Sub ImageZoom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = LocRM.GetString("ImageZoom")
    End Sub

End Class
