Imports UsbRegistration

''' <summary>
''' The USB link (UsbSiLabs, UsbIOWrapper) under TicCommands as Notify.connect builds it, with the
''' stand-in camera at the other end.
''' </summary>
<Collection("UI")>
Public Class UsbLinkTests

    Private ReadOnly ui As UiThread

    Public Sub New(ByVal ui As UiThread)
        Me.ui = ui
    End Sub

    ''' <summary>
    ''' Assert.Throws fails the test unless command throws exactly SiLabsException, so a wrapped or
    ''' derived exception would not pass.
    ''' </summary>
    Private Shared Function reason(ByVal command As Action) As SiLabsException.Reason
        Return Assert.Throws(Of SiLabsException)(command).getReason
    End Function

    <Fact>
    Public Sub BadChecksumNakAndMissingReplyRaiseTheirReasons()
        Camera.Plug()
        ui.onUi(Sub() ui.Notifier.connect(False))
        Dim cmd As TicCommands = Notify.TicCmdObj
        Camera.FailNextReply(Camera.Fault.BadChecksum)
        Assert.Equal(SiLabsException.Reason.INCORRECT_CHECKSUM_RECEIVED, reason(Sub() cmd.getAllTemperatures()))
        Assert.Equal(SiLabsException.Reason.NAK_RECEIVED, reason(Sub() cmd.setCameraMode(9)))
        Camera.FailNextReply(Camera.Fault.NoReply)
        Assert.Equal(SiLabsException.Reason.READ_TIME_OUT, reason(Sub() cmd.getAllTemperatures()))
        ' This call follows the timed-out read, so getting all 10 temperatures back shows the link
        ' recovers after a fault.
        Assert.Equal(10, cmd.getAllTemperatures().Count)
    End Sub

End Class
