''' <summary>
''' Keeps a window's size and place between sessions, under "TIC", section the form's name, as
''' Language keeps the language under "TIC", "Startup".
''' </summary>
Public Class FormToRegistry

    ''' <summary>
    ''' Puts the form back where it was saved. Nothing saved, or a place off every screen, leaves
    ''' the form as it is.
    ''' </summary>
    Public Shared Sub GetFormSize(ByVal form As Form)
        Dim bounds As Rectangle
        Try
            bounds = New Rectangle(CInt(GetSetting("TIC", form.Name, "Left", "0")), _
                                   CInt(GetSetting("TIC", form.Name, "Top", "0")), _
                                   CInt(GetSetting("TIC", form.Name, "Width", "0")), _
                                   CInt(GetSetting("TIC", form.Name, "Height", "0")))
        Catch ex As Exception
            Return
        End Try
        If bounds.Width > 0 And bounds.Height > 0 And SystemInformation.VirtualScreen.IntersectsWith(bounds) Then
            form.StartPosition = FormStartPosition.Manual
            form.Bounds = bounds
        End If
    End Sub

    ''' <summary>
    ''' Saves the form's normal size and place, also when it is closed maximised or minimised.
    ''' </summary>
    Public Shared Sub SaveFormSize(ByVal form As Form)
        Dim bounds As Rectangle = form.Bounds
        If form.WindowState <> FormWindowState.Normal Then bounds = form.RestoreBounds
        SaveSetting("TIC", form.Name, "Left", bounds.Left.ToString)
        SaveSetting("TIC", form.Name, "Top", bounds.Top.ToString)
        SaveSetting("TIC", form.Name, "Width", bounds.Width.ToString)
        SaveSetting("TIC", form.Name, "Height", bounds.Height.ToString)
    End Sub

End Class
