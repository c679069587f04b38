' Shared helpers give the rest of the program short calls for timed popup dialogs and balloon tips
' attached to a control.
Imports Balloon.NET.Hooks
Imports Balloon.NET

Public Class TicMessage

#Region "Classes - popup message"

    ''' <summary>
    ''' ShowDialog makes the call block until the popup closes, and with the default of 1000 for
    ''' time the popup then closes itself.
    ''' </summary>
    Public Shared Sub PopupMsgBox(ByVal text As String, Optional ByVal time As Integer = 1000)
        'Popup a message which self-destructs after time
        Dim popup As New TicControlLibrary.PopupMessage

        popup.PopupTime = time
        popup.Message = text
        popup.ShowDialog()

    End Sub

#End Region

#Region "Classes - popup error message"

    Public Shared Sub PopupErrorMsgBox(ByVal text As String, Optional ByVal time As Integer = 1000)
        'Popup a message which self-destructs after time
        Dim popup As New TicControlLibrary.PopupErrorMessage

        popup.PopupTime = time
        popup.Message = text
        popup.ShowDialog()

    End Sub

#End Region

#Region "Classes - balloon help"

    Private balHelp As WindowsHook
    Private bal As BalloonHelp

    ''' <summary>
    ''' The balloon disappears after 8000 ms, on a mouse click or when it loses activation; with no
    ''' icon given it shows none.
    ''' </summary>
    Public Shared Sub showBalloonHelp(ByVal m_balloonTitle As String, ByVal m_balloonContent As String, ByVal control As Control, Optional ByVal icon As Icon = Nothing)


        Dim Balloon As New BalloonHelp With {.ShowCloseButton = False, .CloseOnDeactivate = True,
                                        .Timeout = 8000, .EnableTimeout = True,
                                        .Caption = m_balloonTitle,
                                        .Content = m_balloonContent,
                                        .CloseOnMouseClick = True}

        'Provide an icon for the balloon
        Balloon.Icon = icon

        Balloon.ShowBalloon(control)

    End Sub

#End Region

End Class
