''' <summary>
''' Keeps one shared connection status for the whole application, read and replaced through
''' CurrentState without checking transitions.
''' </summary>
Public Class ConnectionState
    Public Enum State
        connected = 0
        disconnected = 1
        connected_no_response = 2
        problem = 3
        virtual_com = 4
    End Enum

    ''' <summary>
    ''' Starts as disconnected until some caller assigns another value.
    ''' </summary>
    Private Shared m_currentState As State = State.disconnected

    Public Shared Property CurrentState() As State
        Get
            Return m_currentState
        End Get
        Set(ByVal Value As State)
            m_currentState = Value
        End Set
    End Property

End Class
