' Builds a right-click menu for one control, either a voltage tracker or a tic spinner, with Show
' Range and Validate Entry items. The constructor that is called records which kind of control it
' is in a private flag. Each click handler switches on that flag, reads the bound control and pops
' up a short-lived balloon next to it. getBalloon builds a fresh balloon for every message.
Imports Balloon.NET

Public Class ControlMenu : Inherits ContextMenu
    Private range As MenuItem
    Private validate As MenuItem
    Private tracker As VoltageTracker
    Private spinner As TicSpinner
    Private Enum CONTROL_TYPE
        TRACKER
        SPINNER
    End Enum
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Set only by the constructors; the field for the other kind of control stays Nothing, so
    ''' every handler must switch on this before it touches a control.
    ''' </summary>
    Private type As CONTROL_TYPE
    Private balIcon As Icon
    Public Sub New(ByVal tracker As VoltageTracker, ByVal balIcon As Icon)
        type = CONTROL_TYPE.TRACKER
        Me.tracker = tracker
        Me.balIcon = balIcon
        ini()
    End Sub
    Public Sub New(ByVal spinner As TicSpinner, ByVal balIcon As Icon)
        type = CONTROL_TYPE.SPINNER
        Me.spinner = spinner
        Me.balIcon = balIcon
        ini()
    End Sub
    Private Sub ini()
        range = New MenuItem("Show Range")
        validate = New MenuItem("Validate Entry")
        range.Shortcut = Shortcut.CtrlR
        range.ShowShortcut = True
        validate.Shortcut = Shortcut.CtrlV
        validate.ShowShortcut = True
        MenuItems.Add(range)
        MenuItems.Add(validate)
        AddHandler range.Click, AddressOf rangeClick
        AddHandler validate.Click, AddressOf validateClick
    End Sub

    Private Sub rangeClick(ByVal sender As Object, ByVal e As EventArgs)
        showBalloonHelp()
    End Sub

    Private Sub validateClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim bal As BalloonHelp = getBalloon()
        bal.Caption = "Validate Entry"
        Select Case type
            Case CONTROL_TYPE.SPINNER
                ' Validation runs first so that IsOutofRange reflects the current entry, not an
                ' earlier one.
                spinner.doValidate()
                If spinner.IsOutofRange Then
                    bal.Content = "Value Out of Range"
                Else
                    bal.Content = "Value in Range"
                End If
                bal.ShowBalloon(spinner)
            Case CONTROL_TYPE.TRACKER
                tracker.doValidate()
                If tracker.IsOutofRange Then
                    bal.Content = "Value Out of Range"
                Else
                    bal.Content = "Value in Range"
                End If
                bal.ShowBalloon(tracker)
        End Select
    End Sub
    Private Sub showBalloonHelp()
        Dim bal As BalloonHelp = getBalloon()
        bal.Caption = "Range"
        Select Case type
            Case CONTROL_TYPE.SPINNER
                ' For limits 0 and 100 with units "ms", the content reads "0-100 ms".
                bal.Content = spinner.LowerLimit.ToString() + "-" + spinner.UpperLimit.ToString() + " " + spinner.Units
                bal.ShowBalloon(spinner)
            Case CONTROL_TYPE.TRACKER
                ' Tracker limits are in millivolts, so the unit text is fixed: limits of 5 and 50
                ' give "5-50 mV".
                bal.Content = tracker.MilliVoltsMin.ToString() & "-" & tracker.MilliVoltsMax.ToString() & " " & "mV"
                bal.ShowBalloon(tracker)
        End Select
    End Sub
    ''' <summary>
    ''' Returns a new balloon on each call, so settings from one message never carry into the next.
    ''' It closes on timeout or deactivation but ignores clicks and keys.
    ''' </summary>
    Public Function getBalloon() As BalloonHelp
        Dim bal As New BalloonHelp
        bal.ShowCloseButton = False
        bal.CloseOnDeactivate = True
        bal.Timeout = 2000
        bal.EnableTimeout = True
        bal.CloseOnMouseClick = False
        bal.CloseOnKeyPress = False
        bal.Icon = balIcon
        Return bal
    End Function

    Private Sub InitializeComponent()

    End Sub

End Class
