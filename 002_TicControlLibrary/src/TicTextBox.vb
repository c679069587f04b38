Imports System.Windows.Forms

Public Class TicTextBox
    Inherits System.Windows.Forms.TextBox

    ''' <summary>
    ''' This defaults to False, so right-click is blocked until it is enabled.
    ''' </summary>
    Private m_allowContext As Boolean

    Property AllowContextClick() As Boolean
        Get
            Return m_allowContext
        End Get
        Set(ByVal Value As Boolean)
            m_allowContext = Value
        End Set
    End Property

    ''' <summary>
    ''' Dropping the right-button press and release keeps the context menu from opening. Every other message
    ''' still reaches the base handler.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        '516 - WM_RBUTTONDOWN m.Msg
        '517 - WM_RBUTTONUP m.Msg
        'if m_allowcontext is true call base handler
        'if m_allowContext is false check if the msg is rbuttondown or rbuttonup, then false

        If (Me.AllowContextClick = True) OrElse ((m.Msg <> 516) AndAlso (m.Msg <> 517)) Then
            MyBase.WndProc(m)
        End If

    End Sub

End Class
