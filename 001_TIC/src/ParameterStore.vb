''' <summary>
''' Groups one instance each of the five parameter and settings objects so the rest of the program
''' can reach them from one place. Each field is created along with the store, so a getter returns a
''' live object before any setter runs. A setter replaces the whole object, so callers still holding
''' the old reference keep seeing the old one.
''' </summary>
Public Class ParameterStore


    Private m_displaySettings As DisplaySettings = New DisplaySettings()
    Private m_dspParameters As DSPParameters = New DSPParameters()
    Private m_modeParameters As ModeParameters = New ModeParameters()
    Private m_tempParameters As TemperatureParameters = New TemperatureParameters()
    ''' <summary>
    ''' Its rates stay at zero until its refresh reads them from the camera.
    ''' </summary>
    Private m_calParameters As CalibrationParameters = New CalibrationParameters()

    Public Property DisplaySettings() As DisplaySettings
        Get
            Return m_displaySettings
        End Get
        Set(ByVal Value As DisplaySettings)
            m_displaySettings = Value
        End Set
    End Property

    Public Property DSPParameters() As DSPParameters
        Get
            Return m_dspParameters
        End Get
        Set(ByVal Value As DSPParameters)
            m_dspParameters = Value
        End Set
    End Property

    Public Property ModeParameters() As ModeParameters
        Get
            Return m_modeParameters
        End Get
        Set(ByVal Value As ModeParameters)
            m_modeParameters = Value
        End Set
    End Property

    Public Property TemperatureParameters() As TemperatureParameters
        Get
            Return m_tempParameters
        End Get
        Set(ByVal Value As TemperatureParameters)
            m_tempParameters = Value
        End Set
    End Property

    Public Property CalibrationParameters() As CalibrationParameters
        Get
            Return m_calParameters
        End Get
        Set(ByVal Value As CalibrationParameters)
            ' Nothing is accepted here, and the getter then returns Nothing.
            m_calParameters = Value
        End Set
    End Property

End Class
