Imports System.Globalization
Imports System.IO
Imports System.Resources
Imports System.Threading
Imports TicControlLibrary
Imports UsbRegistration

''' <summary>
''' The Help menu's jobs: the saved language, the command log with its viewer, and About.
''' </summary>
<Collection("UI")>
Public Class HelpTests

    ''' <summary>
    ''' Fixture shared by the "UI" collection. The main window, the log viewer and Notifier are
    ''' driven through its onUi, so they are made and used on that fixture's thread.
    ''' </summary>
    Private ReadOnly ui As UiThread

    Public Sub New(ByVal ui As UiThread)
        Me.ui = ui
    End Sub

    ''' <summary>
    ''' Saves code as the language menu does, runs check on a fresh Language loaded from it as at
    ''' start, then puts back the saved language and this thread's UI culture.
    ''' </summary>
    Private Shared Sub withSavedLanguage(ByVal code As String, ByVal check As Action(Of Language))
        ' The saved value is read before anything changes so the Finally block can put it back. A
        ' missing key reads back as the default "", and the Finally block uses that to choose
        ' between deleting the key and rewriting it.
        Dim saved As String = GetSetting("TIC", "Startup", "Lang", "")
        ' The French check reads resources without giving a culture, so it can pass only if load
        ' changed this thread's UI culture. Restoring the culture afterwards keeps later tests on
        ' this thread from reading French strings.
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentUICulture
        Try
            SaveSetting("TIC", "Startup", "Lang", code)
            ' A fresh instance is used so that load reads the setting just saved, the way the
            ' program does at start, and not state left over from another Language.
            Dim started As New Language()
            started.load()
            check(started)
        Finally
            ' When nothing was saved before, the key is deleted rather than left holding the
            ' test's code, so later runs start with no language chosen.
            If saved = "" Then DeleteSetting("TIC", "Startup", "Lang") Else SaveSetting("TIC", "Startup", "Lang", saved)
            Thread.CurrentThread.CurrentUICulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub FrenchSavedGivesFrenchStringsAndCaptions()
        ' The code is taken from Language's own ToString, so the saved value is whatever the
        ' language menu would write for French.
        Dim french As New Language With {.chosenLanguage = Language.supportedLanguages.FRENCH}
        withSavedLanguage(french.ToString, Sub(started)
                                                Assert.Equal(Language.supportedLanguages.FRENCH, started.chosenLanguage)
                                                ' ResourceManager.GetString with no culture uses
                                                ' CurrentUICulture. Getting "Aide" here shows that
                                                ' load switched the thread to French, not only that
                                                ' it set chosenLanguage.
                                                Assert.Equal("Aide", New ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly).GetString("GUImenuHelp"))
                                                ' Built from the gui type, this manager reads the
                                                ' main form's own resources. This checks that menu
                                                ' captions are localised too, not just the shared
                                                ' string table.
                                                Assert.Equal("&Usine", New ResourceManager(GetType(gui)).GetString("mItmFactory.Text"))
                                            End Sub)
    End Sub

    <Fact>
    Public Sub UnknownSavedCodeStaysEnglish()
        ' "XX" is not one of the supported codes. The test expects both chosenLanguage and the
        ' string lookup to fall back to English.
        withSavedLanguage("XX", Sub(started)
                                    Assert.Equal(Language.supportedLanguages.ENGLISH, started.chosenLanguage)
                                    Assert.Equal("Help", New ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly).GetString("GUImenuHelp"))
                                End Sub)
    End Sub

    <Fact>
    Public Sub LoggedCommandShowsInTheLogViewerUntilCleared()
        Dim gui As gui = GuiFactory.getInstance
        Camera.Plug()
        ' Showing the main window runs its Load, which sets the working folder as at start.
        ui.onUi(Sub()
                    ' Showing the window runs its Load, which sets gui.WorkingDir; the log path
                    ' below depends on it, so this must come first.
                    gui.Show()
                    ' Connects the notifier as the program does at start, so that Notify.TicCmdObj
                    ' can reach the camera plugged in above.
                    ui.Notifier.connect(False)
                End Sub)
        Dim logFile As String = Path.Combine(gui.WorkingDir, "log.txt")
        ' Logging is on only around this one command, so the newest getAllTemperatures block in
        ' the log comes from this call. The Finally block turns logging off even if the command
        ' throws.
        Log.Enabled = True
        Try
            Notify.TicCmdObj.getAllTemperatures()
        Finally
            Log.Enabled = False
        End Try
        Dim lines As String() = File.ReadAllLines(logFile)
        ' LastIndexOf takes the newest header, because earlier tests may have left older entries
        ' in the same log.txt. The line after the header holds the sent bytes as space-separated
        ' decimals.
        Dim at As Integer = Array.LastIndexOf(lines, "------------getAllTemperatures------------")
        ' Integer.Parse throws on any token that is not a number, so the frame line must be
        ' exactly single-space-separated values.
        Dim frame As Integer() = lines(at + 1).Split(" "c).Select(AddressOf Integer.Parse).ToArray
        ' DLE STX, the message id (DLE doubled), length 2, ENQ, command &HB, DLE ETX, checksum pair.
        Assert.Equal(New Integer() {16, 2}, frame.Take(2).ToArray)
        ' The last eight bytes hold this six-byte tail followed by the two checksum bytes, so the
        ' tail is compared from Length - 8.
        Assert.Equal(New Integer() {0, 2, 5, 11, 16, 3}, frame.Skip(frame.Length - 8).Take(6).ToArray)
        ' The two checksum bytes must add up to 255. For example, a first byte of 200 requires 55
        ' as the second.
        Assert.Equal(255, frame(frame.Length - 2) + frame(frame.Length - 1))

        ui.onUi(Sub()
                    Using view As New frmViewLog
                        view.Show()
                        ' The viewer's first control shows the log text, which starts with "16 2
                        ' ", the opening DLE STX of the frame logged above.
                        Assert.Contains("16 2 ", view.Controls(0).Text)
                        ' The viewer's second context-menu item clears the log. The test expects
                        ' it to empty both the text shown and the file on disk.
                        view.ContextMenu.MenuItems(1).PerformClick()
                        Assert.Equal("", view.Controls(0).Text)
                    End Using
                End Sub)
        Assert.Equal(0, New FileInfo(logFile).Length)
        ' Logging was switched off in the Finally block above, so sending another command must
        ' leave the cleared file at zero bytes.
        Notify.TicCmdObj.getAllTemperatures()
        Assert.Equal(0, New FileInfo(logFile).Length)
    End Sub

    <Fact>
    Public Sub ViewLogWithoutItsFileMakesANewLog()
        Dim gui As gui = GuiFactory.getInstance
        ui.onUi(Sub() gui.Show())
        Dim logFile As String = Path.Combine(gui.WorkingDir, "log.txt")
        ' The log is removed first, so opening the viewer has to cope with the file missing and
        ' create it again.
        File.Delete(logFile)
        ui.onUi(Sub()
                    Using view As New frmViewLog
                        view.Show()
                        Assert.True(view.Visible)
                    End Using
                End Sub)
        Assert.True(File.Exists(logFile))
    End Sub

    <Fact>
    Public Sub AboutShowsTheBuildVersionAndTheLicenceLink()
        ' With False the form is the About box. The splash test below passes True for the
        ' borderless version.
        Using about As New frmAbout(False)
            about.Show()
            Dim panel As userAboutControl = about.Controls.OfType(Of userAboutControl).Single
            ' This guard keeps the equality below from passing just because both sides are empty.
            Assert.False(String.IsNullOrEmpty(Version.getGUIVersion))
            Assert.Equal(Version.getGUIVersion, panel.buildVersion)
            Assert.Contains(panel.Controls.OfType(Of LinkLabel), Function(c) c.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SplashIsTheAboutFormWithoutTheLink()
        Using splash As New frmAbout(True)
            splash.Show()
            Assert.Equal(FormBorderStyle.None, splash.FormBorderStyle)
            ' The About panel holds exactly one LinkLabel; Single throws if there are none or
            ' several. On the splash it must be hidden.
            Assert.False(splash.Controls.OfType(Of userAboutControl).Single.Controls.OfType(Of LinkLabel).Single.Visible)
        End Using
    End Sub

End Class
