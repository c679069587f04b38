''' <summary>
''' Stopwatch on the UTC clock: start or restart records a tick count, and each later read returns
''' the time since then in milliseconds.
''' </summary>
Public Class TicTimer

    Private timeStamp1 As Long
    Private timeStamp2 As Long
    Private timeElapsed As Long
    Private dateTime As Date = Nothing

    Public Sub New()
    End Sub

    Public Sub start()
        dateTime = Date.UtcNow
        timeStamp1 = dateTime.Ticks
    End Sub

    Public Sub restart()
        start()
    End Sub

    Public Function getElaspedTimeinMilliSec() As Long
        dateTime = Date.UtcNow
        dateTime = Date.UtcNow
        timeStamp2 = dateTime.Ticks
        timeElapsed = timeStamp2 - timeStamp1
        If (timeElapsed > 0) Then
            ' Ticks are 100 ns, so 25,000,000 ticks give 2500 ms.
            timeElapsed = timeElapsed / 10000
        End If
        getElaspedTimeinMilliSec = timeElapsed
    End Function

End Class
