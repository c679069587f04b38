' Lets an operator pick a camera build type and applies that type's initialisation CSV to the
' connected camera. Each model button, or the custom path through two file dialogs, stores a model
' code in the shared TicBuild config and passes a CSV path to configBuildType. That method reads
' the file line by line, tracks which group block it is in, and sends each row to one of four
' handlers that fill the form's single DisplaySettings object. The compiled settings are then sent
' twice through TicCmdObj, and the outcome is read through ticBuildVerdict. Set runTest before the
' form is used if loading is to be skipped.
Imports System.Resources.ResourceManager
Imports System.ComponentModel
Imports System.IO
Imports TicControlLibrary
Imports TicSettings = Utilities.TicBuild.Config
Imports System.Array
Imports Config = Utilities.TicBuild.Config

Partial Public Class frmProductionTicBuildType

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Const INIFILE = "Initialisation files"
    ''' <summary>
    ''' One DisplaySettings instance is shared by all four row handlers and lives as long as the
    ''' form, so any field a CSV does not mention keeps its default or the value from an earlier
    ''' load on this form.
    ''' </summary>
    Dim settings As New DisplaySettings
    ''' <summary>
    ''' Defaults to True. When a caller sets runTest to False, configBuildType closes the form
    ''' without reading anything and leaves the verdict as it was.
    ''' </summary>
    Dim m_runTest As Boolean = True
    'results 
    Dim m_ticBuildVerdict As Boolean = False


    Dim LocRM As New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)

    ''' <summary>
    ''' Each model button follows the same pattern: the model code is stored first, then the CSV of
    ''' the same name under the working directory's Production\Initialisation folder is loaded, so
    ''' the model stays set even if the file then fails to load.
    ''' </summary>
    Private Sub btnArgus4Standard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArgus4Standard.Click
        TicSettings.model = "P7030"
        configBuildType(gui.WorkingDir & "\Production\Initialisation\" & "P7030.csv")
    End Sub

    Private Sub btnArgus49HERTZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArgus49HERTZ.Click
        TicSettings.model = "P7009"
        configBuildType(gui.WorkingDir & "\Production\Initialisation\" & "P7009.csv")
    End Sub

    Private Sub btnArgus4LiteBasic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArgus4LiteBasic.Click
        TicSettings.model = ("P7030_LT")
        configBuildType(gui.WorkingDir & "\Production\Initialisation\" & "P7030_LT.csv")
    End Sub

    Private Sub btnArgus4Spot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArgus4Spot.Click
        TicSettings.model = ("P7030_LT_S")
        configBuildType(gui.WorkingDir & "\Production\Initialisation\" & "P7030_LT_S.csv")
    End Sub

    Private Sub btnArgus4LiteColour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArgus4LiteColour.Click
        TicSettings.model = ("P7030_LT_C")
        configBuildType(gui.WorkingDir & "\Production\Initialisation\" & "P7030_LT_C.csv")
    End Sub

    Private Sub btnArgus4SpotColour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArgus4SpotColour.Click
        TicSettings.model = ("P7030_LT_SC")
        configBuildType(gui.WorkingDir & "\Production\Initialisation\" & "P7030_LT_SC.csv")
    End Sub

#Region "configBuildType()"

    Private Sub ShowOnCameraDisplay(ByVal splitout As Array, ByVal paramSetting As String)

        ' Column 0 of the row is the setting name and paramSetting is column 1. CBool accepts
        ' True/False text or a number, so "0" gives False and "1" gives True, while other text
        ' throws and ends the load in configBuildType's Catch. Unlisted names, including the group
        ' header row itself, fall to Case Else and change nothing.
        Dim subGroup = splitout(0)
        Select Case subGroup
            Case "Date and Time"
                settings.DateTime = CBool(paramSetting)
            Case "Spot Temperature Sensor"
                settings.SpotSensor = CBool(paramSetting)
            Case "Ambient Temperature Sensor"
                settings.AmbientSensor = CBool(paramSetting)
            Case "Training Bar"
                settings.TempBar = CBool(paramSetting)
            Case "Custom Splash"
                settings.CustomSplash = CBool(paramSetting)
            Case "US Date Format"
                settings.DateFormatUS = CBool(paramSetting)
            Case "Zoom x2 Enable"
                settings.ZoomX2 = CBool(paramSetting)
            Case Else
        End Select
    End Sub

    Private Sub Authorisation(ByVal splitout As Array, ByVal paramSetting As String)

        ' Same row contract as ShowOnCameraDisplay; each matched name sets one authorisation flag
        ' from column 1.
        Dim subGroup = splitout(0)
        Select Case subGroup
            Case "Zoom x2"
                settings.ZoomX2Authorisation = CBool(paramSetting)
            Case "Spot Function"
                settings.SpotSensorAuthorisation = CBool(paramSetting)
            Case "Date and Time"
                settings.DateTimeAuthorisation = CBool(paramSetting)
            Case "Ambient Function"
                settings.AmbientSensorAuthorisation = CBool(paramSetting)
            Case "Mode Symbol"
                settings.ModeSymbolAuthorisation = CBool(paramSetting)
            Case "IR Colour Scheme"
                settings.IRColourSchemeAuthorisation = CBool(paramSetting)
            Case "IR Image Scroll"
                settings.IRImageScrollAuthorisation = CBool(paramSetting)
            Case Else
        End Select
    End Sub

    Private Sub ScreenColourSettings(ByVal splitout As Array, ByVal paramSetting As String)

        ' Colour Theme and Brightness need numeric text, since CInt throws otherwise and the whole
        ' load fails.
        Dim subGroup = splitout(0)
        Select Case subGroup
            Case "Colour Theme"
                settings.ColourTheme = CInt(paramSetting)
            Case "Brightness"
                settings.Brightness = CInt(paramSetting)
            Case "Text Colour"
                ' Only the exact text "0" selects black; any other value, such as "1" or "2",
                ' selects white.
                settings.TextColour = CInt(IIf(paramSetting = "0", DisplaySettings.COLOUR.BLACK, DisplaySettings.COLOUR.WHITE))
            Case Else
        End Select
    End Sub

    Private Sub otherOptions(ByVal splitout As Array, ByVal paramSetting As String)

        Dim subGroup = splitout(0)
        Select Case subGroup
            Case "Temperature Units"
                ' Only the exact text "Celsius" selects centigrade; any other value, including an
                ' empty column, selects Fahrenheit.
                settings.TempUnits = IIf(paramSetting = "Celsius", DisplaySettings.TEMP_UNITS.CENTIGRADE, DisplaySettings.TEMP_UNITS.FAHRENHEIT)
            Case Else
        End Select
    End Sub

    '========================================================================================================
    '
    ' define types of configuration ( initialisation Files )
    '
    '========================================================================================================

    Private Sub configBuildType(ByVal file As String)

        ' Declared outside the Try so the Catch can close the reader if reading or a conversion
        ' fails part way.
        Dim sr As StreamReader = Nothing
        ' Empty means outside any group; rows seen while it is empty are ignored unless they open
        ' a recognised group.
        Dim currentGroup = "" ' holds current group

        If m_runTest = True Then

            Try
                Cursor.Current = Cursors.WaitCursor

                sr = New StreamReader(file)

                ' Peek returns -1 only at end of stream, so the last line is read even without a
                ' trailing newline.
                While sr.Peek <> -1

                    ' Splits on commas with no quote handling, so a row such as "Brightness,5"
                    ' gives name "Brightness" and value "5".
                    Dim splitout As Array = Split(sr.ReadLine(), ",")


                    ' Rows with an empty first column, such as blank lines, are skipped entirely.
                    If splitout(0) <> "" Then

                        ' A header is only recognised while no group is open, so a header inside
                        ' an open group goes to that group's handler and is ignored. Each block
                        ' needs its own Group - End row before the next header, and rows under an
                        ' unknown header are dropped.
                        If splitout(0) = "Group - End" Then
                            currentGroup = ""

                        ElseIf currentGroup = "" Then  ' get current group

                            Select Case splitout(0)
                                Case "Group - Show on Camera Display"
                                    currentGroup = CStr(splitout(0))
                                Case "Group - Screen Colour Settings"
                                    currentGroup = CStr(splitout(0))
                                Case "Group - Authorisation"
                                    currentGroup = CStr(splitout(0))
                                Case "Group - Misc"
                                    currentGroup = CStr(splitout(0))
                                Case Else
                            End Select

                        End If

                        ' The row that opened the group also reaches this dispatch, so every
                        ' non-blank row that opens or sits inside a group needs at least one
                        ' comma. Otherwise splitout(1) is out of range and the whole load falls
                        ' into the Catch.
                        If (currentGroup = "Group - Show on Camera Display") Then
                            ShowOnCameraDisplay(splitout, splitout(1))

                        ElseIf (currentGroup = "Group - Screen Colour Settings") Then
                            ScreenColourSettings(splitout, splitout(1))

                        ElseIf (currentGroup = "Group - Authorisation") Then
                            Authorisation(splitout, splitout(1))

                        ElseIf (currentGroup = "Group - Misc") Then
                            otherOptions(splitout, splitout(1))

                        End If

                    End If

                End While

                sr.Close()


                ' Both calls carry the same compiled settings and differ only in the Boolean flag.
                ' They run only after the whole file has parsed, so a bad row means nothing is
                ' sent.
                TicCmdObj.setDisplaySettings(False, settings.compile())
                TicCmdObj.setDisplaySettings(True, settings.compile())


                Cursor.Current = Cursors.Default
                TicMessage.PopupMsgBox("Initialisation acknowledged by Camera.", 1000)
                ' The verdict becomes True only on this path, after both sends complete without an
                ' exception, and the form then closes itself.
                m_ticBuildVerdict = True

                Me.Close()

            Catch ex As Exception

                ' Any exception, whether a missing file, a malformed row or a failed send, is
                ' shown under the same title. The form stays open so another type can be chosen.
                If sr IsNot Nothing Then sr.Close()
                Cursor.Current = Cursors.Default
                MsgBox(ex.Message, 16, "File Not Found")
                m_ticBuildVerdict = False

            End Try


        Else
            ' With runTest False the form closes at once and ticBuildVerdict keeps its previous
            ' value.
            Me.Close()
        End If

    End Sub

#End Region

    '============================================================================================================================
    '
    ' getConfigFile 
    '
    '============================================================================================================================
    Private Sub btnCustom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustom.Click

        Dim start As Integer
        Dim len As Integer
        Dim OpenFileDialog1 As New OpenFileDialog
        Dim OpenFileDialogSplashScreen As New OpenFileDialog
        Dim load As Boolean = False

        load = False

        With OpenFileDialog1
            ' Takes the text after the dot, giving "csv".
            .DefaultExt = ".csv".Substring((".csv").IndexOf(".") + 1)

            ' A stored path of exactly three characters is treated as no previous file, so the
            ' name box starts empty.
            If TicSettings.customInitFilePath.Length = 3 Then ' null
                .FileName = ""
            Else
                ' Extracts the file name without its extension. For "D:\cfg\A1.csv" the last
                ' backslash is at 6 and the last dot at 9, so start is 7 and len is 9 - 1 - 6 = 2,
                ' giving "A1".
                start = TicSettings.customInitFilePath.LastIndexOf("\") + 1
                len = (TicSettings.customInitFilePath.LastIndexOf(".") - 1) - TicSettings.customInitFilePath.LastIndexOf("\")
                .FileName = TicSettings.customInitFilePath.Substring(start, len)
            End If

            .Filter = "Initialisation files (*.csv)|*.csv"
            .FilterIndex = 1
            ' Everything up to and including the last backslash, which is "D:\cfg\" in the example
            ' above.
            .InitialDirectory = TicSettings.customInitFilePath.Substring(0, TicSettings.customInitFilePath.LastIndexOf("\") + 1)
            .Title = "Load Initialisation File"

        End With


        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' The chosen path is saved before the splash question, so it is remembered even if the
            ' load is then abandoned.
            TicSettings.customInitFilePath = OpenFileDialog1.FileName
            ' ask to load splash screen
            If vbYes = MessageBox.Show("Do you wish to install custom splash screen.", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) Then
                With OpenFileDialogSplashScreen

                    .DefaultExt = ".bmp".Substring((".bmp").IndexOf(".") + 1)

                    ' Same three-character rule as the initialisation path, and an empty path also
                    ' counts as none.
                    If TicSettings.customSplashScreenPath.Length = 3 Or TicSettings.customSplashScreenPath = "" Then ' null

                        .FileName = ""
                    Else
                        start = (TicSettings.customSplashScreenPath.LastIndexOf("\") + 1)
                        len = (TicSettings.customSplashScreenPath.LastIndexOf(".") - 1) - TicSettings.customSplashScreenPath.LastIndexOf("\")
                        .FileName = TicSettings.customSplashScreenPath.Substring(start, len)
                    End If


                    .Filter = "Custom Splash (*.bmp)|*.bmp"
                    .FilterIndex = 1
                    ' An empty splash path starts the dialog at C:\; otherwise it opens in the
                    ' folder of the previous splash file.
                    .InitialDirectory = IIf(TicSettings.customSplashScreenPath = "", "C:\", TicSettings.customSplashScreenPath.Substring(0, TicSettings.customSplashScreenPath.LastIndexOf("\") + 1))
                    .Title = "Select Custom Splash Screen"

                End With

                If OpenFileDialogSplashScreen.ShowDialog = Windows.Forms.DialogResult.OK Then
                    TicSettings.customSplashScreenPath = OpenFileDialogSplashScreen.FileName
                Else
                    ' Cancelling the splash dialog sets load, so the initialisation file is not
                    ' applied. Answering No instead clears the splash path and continues with the
                    ' load.
                    load = True
                End If
            Else
                TicSettings.customSplashScreenPath = ""
            End If

            If load = False Then
                ' Every user-chosen file is recorded under this single custom model code, whatever
                ' its contents.
                TicSettings.model = ("P7030CUSTOM")
                configBuildType(OpenFileDialog1.FileName)
            End If


        End If

    End Sub


    ''' <summary>
    ''' Declared without a type, so callers receive the Boolean as an Object; read it after the form
    ''' has closed.
    ''' </summary>
    Public ReadOnly Property ticBuildVerdict()
        Get
            Return m_ticBuildVerdict
        End Get
    End Property

    ''' <summary>
    ''' Takes effect only if set before a build button is pressed, since configBuildType checks it
    ''' at that moment.
    ''' </summary>
    Public WriteOnly Property runTest() As Boolean

        Set(ByVal Value As Boolean)
            m_runTest = Value
        End Set
    End Property


    '==============================================================================================================================
    '
    ' EXIT
    '
    '==============================================================================================================================
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Closing here leaves ticBuildVerdict unchanged, which is False when no load has
        ' succeeded.
        Me.Close()
    End Sub


End Class
