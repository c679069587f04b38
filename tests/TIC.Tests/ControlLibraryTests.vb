Imports TicControlLibrary

''' <summary>
''' The library's controls as TIC uses them, on a real form under Xvfb.
''' </summary>
Public Class ControlLibraryTests

    ''' <summary>
    ''' Shows the control on a form so that its handles and balloons exist.
    ''' </summary>
    Private Shared Function host(ByVal ctl As Control) As Form
        ' Showing the form and pumping messages creates the control's handle, which its balloons
        ' need before they can open.
        Dim frm As New Form
        frm.Controls.Add(ctl)
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Private Shared Function openBalloon() As Balloon.NET.BalloonHelp
        Application.DoEvents()
        ' Messages are pumped first so that a balloon just asked for has opened. The last open
        ' BalloonHelp is taken, or Nothing if there is none.
        Return Application.OpenForms.OfType(Of Balloon.NET.BalloonHelp).LastOrDefault
    End Function

    <Fact>
    Public Sub TicSpinnerFlagsOutOfRangeAndShowsItsRange()
        Dim spinner As New TicSpinner With {.LowerLimit = 10, .UpperLimit = 20, .Units = "C"}
        Using frm As Form = host(spinner)
            spinner.Value = 25
            ' doValidate sets the flag only when called: 25 lies above the 10 to 20 range, and 15
            ' lies inside it.
            spinner.doValidate()
            Assert.True(spinner.IsOutofRange)
            spinner.Value = 15
            spinner.doValidate()
            Assert.False(spinner.IsOutofRange)

            ' The context menu's first item opens a balloon giving the range as lower, dash,
            ' upper, then the units.
            spinner.ContextMenu.MenuItems(0).PerformClick()
            Dim bal As Balloon.NET.BalloonHelp = openBalloon()
            Assert.Equal("10-20 C", bal.Content)
            bal.Close()
        End Using
    End Sub

    <Fact>
    Public Sub VoltageSpinnerKeepsMilliVoltsAndCountsInStep()
        Dim spinner As New VoltageSpinner With {.ConversionType = New Utilities.Conversion.Fid}
        spinner.MilliVolts = 2000
        ' With the Fid conversion, 2000 mV is 8192 counts and 16383 counts is 4000 mV. UpButton
        ' then steps by one millivolt.
        Assert.Equal(8192, spinner.Counts)
        Assert.Equal(2000D, spinner.Value)
        spinner.Counts = 16383
        Assert.Equal(4000, spinner.MilliVolts)
        spinner.UpButton()
        Assert.Equal(4001, spinner.MilliVolts)
    End Sub

    <Fact>
    Public Sub VoltageTrackerKeepsSliderAndSpinnerTogether()
        Dim tracker As New VoltageTracker With {.ConversionType = New Utilities.Conversion.Skimming}
        tracker.SkimIni()
        Using frm As Form = host(tracker)
            tracker.VoltsValue = 4400
            Dim slider As TrackBar = tracker.Controls.OfType(Of TrackBar).Single
            Assert.Equal(4400, slider.Value)
            Assert.Equal(8192, tracker.Counts)
            tracker.VoltsValue = 6000
            tracker.doValidate()
            Assert.True(tracker.IsOutofRange)
            ' The out-of-range 6000 is kept as the value, but the slider stays at the last valid
            ' 4400.
            Assert.Equal(4400, slider.Value)
            ' Past the spinner's Maximum of 10000 the figure is refused and the last one stays.
            tracker.VoltsValue = 20000
            Assert.Equal(6000, tracker.VoltsValue)
            ' This closes the balloon left open by the checks above, so it does not outlast the
            ' form.
            openBalloon().Close()
        End Using
    End Sub

    <Fact>
    Public Sub PopupMessageClosesAfterItsTime()
        Dim popup As New PopupMessage With {.Message = "Saved", .PopupTime = 200}
        Dim watch As Stopwatch = Stopwatch.StartNew
        ' ShowDialog returns only once the popup closes itself. For a 200 ms time, at least 150 ms
        ' allows for timer slack, and 5 s bounds a hang.
        popup.ShowDialog()
        Assert.InRange(watch.ElapsedMilliseconds, 150, 5000)
        Assert.True(popup.IsDisposed OrElse Not popup.Visible)
    End Sub

    <Fact>
    Public Sub TicButtonShowsItsHelpBalloon()
        Dim button As New TicButton With {.BalloonTitle = "Save", .BalloonContent = "Writes the settings"}
        Using frm As Form = host(button)
            button.showBalloonHelp()
            Dim bal As Balloon.NET.BalloonHelp = openBalloon()
            Assert.Equal("Save", bal.Caption)
            Assert.Equal("Writes the settings", bal.Content)
            bal.Close()
        End Using
    End Sub

End Class
