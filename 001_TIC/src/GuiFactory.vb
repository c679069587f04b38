''' <summary>
''' Purpose: Create one instance of the gui class
''' </summary>
''' <remarks></remarks>
Public Class GuiFactory

    ''' <summary>
    ''' The first call creates the gui. Every later call returns that same object.
    ''' </summary>
    Private Shared m_gui As gui
    ' This is a simple class used to create single instances of an object
    ' where the gui object is the instance created
    Public Shared Function getInstance() As gui

        'Return gui explicitily
        If m_gui Is Nothing Then
            m_gui = New gui
        End If
        Return m_gui
    End Function

End Class
