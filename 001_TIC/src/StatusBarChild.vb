''' <summary>
''' Purpose: shows a control over one panel of a status bar, such as a progress bar, and keeps it
''' over that panel as the status bar resizes
''' </summary>
Public Class StatusBarChild

    Private child As Control
    Private WithEvents bar As StatusBar
    Private panelIndex As Integer
    Private margin As Integer

    ''' <summary>
    ''' Purpose: puts the control on the status bar, over the panel
    ''' </summary>
    ''' <param name="control">the control to show</param>
    ''' <param name="statusBar">the status bar that holds the panel</param>
    ''' <param name="panelIndex">index of the panel in statusBar.Panels</param>
    ''' <param name="margin">space left between the panel's edges and the control</param>
    Public Sub New(ByVal control As Control, ByVal statusBar As StatusBar, ByVal panelIndex As Integer, ByVal margin As Integer)
        child = control
        bar = statusBar
        Me.panelIndex = panelIndex
        Me.margin = margin
        bar.Controls.Add(child)
        place()
    End Sub

    ''' <summary>
    ''' Purpose: sets the control's bounds to the panel's, less the margin. Panels lie from the
    ''' left in order, so the panel starts where the widths of those before it end.
    ''' </summary>
    Private Sub place() Handles bar.Resize
        Dim left As Integer = 0
        Dim i As Integer

        If panelIndex >= bar.Panels.Count Then Return
        For i = 0 To panelIndex - 1
            left += bar.Panels(i).Width
        Next
        child.SetBounds(left + margin, margin, bar.Panels(panelIndex).Width - 2 * margin, bar.Height - 2 * margin)
    End Sub

End Class
