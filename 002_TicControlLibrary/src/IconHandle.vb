''' <summary>
''' Makes an Icon from a bitmap without keeping the native handle that Bitmap.GetHicon creates.
''' The icon returned is a copy that owns its own handle. Only Windows has user32's DestroyIcon.
''' </summary>
Public Class IconHandle

    Private Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean

    Public Shared Function iconFrom(ByVal picture As System.Drawing.Bitmap) As System.Drawing.Icon
        Dim hIcon As IntPtr = picture.GetHicon()
        Using handleIcon As System.Drawing.Icon = System.Drawing.Icon.FromHandle(hIcon)
            iconFrom = CType(handleIcon.Clone(), System.Drawing.Icon)
        End Using
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hIcon)
    End Function

End Class
