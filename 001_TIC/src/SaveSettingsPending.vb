Public Class SaveSettingsPending

    ''' <summary>
    ''' Shared across the process, so every form reads and writes one flag.
    ''' </summary>
    Private Shared currentState As Boolean = False ' Default state (not opening the next form now)

    Public Shared Property State() As Boolean
        Get
            Return currentState
        End Get
        Set(ByVal Value As Boolean)
            currentState = Value
        End Set
    End Property

End Class
