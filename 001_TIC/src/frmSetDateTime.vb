Imports Utilities

Public Class frmSetDateTime

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Members"
    Dim rtc As New Utilities.Time.Rtc
    Private LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)
#End Region


    ''' <summary>
    ''' Handling the click event of the "writeCamera" button to update the camera
    ''' </summary>
    Private Sub writeCamera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles writeCamera.Click
        If ConnectionState.CurrentState = ConnectionState.State.Connected Then
            Call writeDateTime()
        Else
            'Show Warning
            TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), 4000)
        End If
    End Sub

    ''' <summary>
    ''' Setting the TICs Date and Time!
    ''' </summary>
    Private Sub writeDateTime()
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Get current time from PC
            rtc = Utilities.Time.PC.readCurrentTime()

            ' A False return gets the localized date error; only a SiLabsException reaches the
            ' Catch block.
            If Notify.TicCmdObj.setRTC(rtc) = True Then
                TicMessage.PopupMsgBox(LocRM.GetString("SavedToCamera"), 1000)
            Else
                TicMessage.PopupErrorMsgBox(LocRM.GetString("MsgBoxDateErr"), 4000)
            End If

            Cursor.Current = Cursors.Default
        Catch ex As SiLabsException
            ' Reset here as well, because a throw from readCurrentTime or setRTC skips the reset
            ' above.
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    ''' <summary>
    ''' Handling the form's load event to setup the UI
    ''' </summary>
    Private Sub frmSetDateTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Replaces the designer's English caption with the localized one.
        writeCamera.Text = LocRM.GetString("writeCamera")
    End Sub

End Class
