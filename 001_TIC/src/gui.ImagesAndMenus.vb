Imports TicControlLibrary
Imports System.Threading

Partial Public Class gui
    Inherits System.Windows.Forms.Form

    Private Sub gui_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormToRegistry.GetFormSize(Me)

        menuCamera.Text = LocRM.GetString("GUIMenuCamera")

        ' Camera Info
        mItmSetDateTime.Text = LocRM.GetString("GUImItmSetDateTime")
        mItmDisplaySettings.Text = LocRM.GetString("GUImItmDisplaySettings")
        mItmStatusReport.Text = LocRM.GetString("frmStatusReport")
        mItmRemoteControl.Text = LocRM.GetString("GUImItmRemoteControl")
        mItmSplash.Text = LocRM.GetString("GUImItmSplash")


        ' Help
        mItmInfo.Text = LocRM.GetString("GUImItmInfo")
        menuHelp.Text = LocRM.GetString("GUImenuHelp")


        ' Language:
        mItmLanguage.Text = LocRM.GetString("GUImItmLanguage")
        mItmEnglish.Text = LocRM.GetString("GUImItmEnglish")
        mItmFrench.Text = LocRM.GetString("GUImItmFrench")
        mItmGerman.Text = LocRM.GetString("GUImItmGerman")

        'Log file
        mItmLog.Text = LocRM.GetString("GUImItmLog")
        mItmViewLog.Text = LocRM.GetString("GUImItmViewLog")
        mItmEnableLog.Text = LocRM.GetString("GUImItmEnableLog")

        ' About:
        mItmAbout.Text = LocRM.GetString("GUImItmAbout")

        ' Remote Control Panel -Button and Group Names:
        grpCameraImg.Text = LocRM.GetString("GUIMenuCamera")

        btnShowImg.Text = LocRM.GetString("GUIbtnShowImg")
        btnDelImg.Text = LocRM.GetString("GUIbtnDelImg")
        btnDelAll.Text = LocRM.GetString("DELETE_ALL")
        btnFormatFlash.Text = LocRM.GetString("GUIbtnFormatFlash")

        btnLiveCam.Text = LocRM.GetString("GUIbtnLiveCam")
        btnShowSplash.Text = LocRM.GetString("GUIbtnShowSplash")
        btnGetCurrentImg.Text = LocRM.GetString("GUIbtnGetCurrentImg")
        btnGetAllImg.Text = LocRM.GetString("GUIbtnGetAllImg")

        grpFileImg.Text = LocRM.GetString("GUIgrpFileImg")

        btnLoadImgFile.Text = LocRM.GetString("GUIbtnLoadImgFile")
        btnLoadImgFolder.Text = LocRM.GetString("GUIbtnLoadImgFolder")

        btnClrSelectedThumb.Text = LocRM.GetString("GUIbtnClrSelectedThumb")
        btnClrThumbs.Text = LocRM.GetString("GUIbtnClrThumbs")

        ' Canvas Error messages
        canvasErrorTitle = LocRM.GetString("CANVAS_ERROR_TITLE")
        ' The two messages are joined with one blank line between them.
        canvasErrorMsg = LocRM.GetString("CANVAS_ERR_MSG1") & vbCrLf & vbCrLf & LocRM.GetString("CANVAS_ERR_MSG2")

        ' ----------------
        ' End translation
        ' ----------------

        trayNotifier.Visible = True                         ' Set the tray notification to be visible.

        ' Displays the Canvas on which the thumbnails are drawn upon.
        panelDisplay.Controls.Add(savedthumbs)

        ' Initializes progress bars. This is added to the status strip at the
        ' end of the method. (will be extended with info and sub-media bar).
        iniProgressBar()

        ' Determines the directory of the current executable file.
        m_workingDir = System.IO.Directory.GetCurrentDirectory()

        ' Create log file if enabled 
        Log.createLog()

        ' Initializes the default language.
        updateLanguageMenu()

        iniTooltips()                                       ' Initialize the textual press-over help

        ' The default makeThreadSafe is True, so grpFileImg, mnuItemNewSubassembly and
        ' mItmUsbSettings are disabled too until EnableCameraFeatures is called again.
        EnableCameraFeatures(False)
        ' Logging starts off after createLog, and the menu check is set to match Log.Enabled.
        Log.Enabled = False
        mItmEnableLog.Checked = False

        ' set default directoies
        With New Utilities.TicBuild.Config
            ' Both paths are reset on every start, which overrides any value set earlier in the
            ' process.
            .customInitFilePath = "C:\"
            .customSplashScreenPath = "C:\"
        End With

        ' Refreshes the Windows Form to visualize that never changing buttons etc.. tooltips, etc..
        Me.Refresh()
        ' This is called last, after every control has its text, tooltip and enabled state.
        trayNotifier.connect(True)
    End Sub
#Region "Unchanged code used by W3 software"
    ''' <summary>
    ''' Return the thumbnail panel
    ''' </summary>
    Public ReadOnly Property getThumbPanel() As ThumbnailPanel
        Get
            ' This returns whichever ThumbnailPanel is current; clearCanvas swaps it for a new
            ' instance.
            Return savedthumbs
        End Get
    End Property

    Public ReadOnly Property getNotifier() As Notify
        Get
            Return trayNotifier
        End Get
    End Property

    Public Sub setVisible()
        Visible = True
    End Sub

    Public Sub setSplash(ByVal splash As frmAbout)
        splash.mainGuiReady()
    End Sub
#End Region

#Region "Thread-Safe"
    Public Sub UpdateDisplay()
        ' BeginInvoke queues the delegate on the UI thread and returns at once, so any thread may
        ' call this. It throws if the form's handle does not exist yet.
        BeginInvoke(callUpdateDisplayPanel)
    End Sub

    Public Sub UpdateDisplayPanel()
        ' Code to implement the events done when updating the display panel
    End Sub

    Public Sub ClearDisplay()
        ' Also queued with BeginInvoke; the delegate passed runs ClearDisplayPanel.
        BeginInvoke(New MethodInvoker(AddressOf ClearDisplayPanel))
    End Sub

    Public Sub ClearDisplayPanel()
        clearCanvas()
    End Sub

    Public Function getDisplayPanel() As Panel
        Return panelDisplay
    End Function
#End Region

    ''' <summary>
    ''' Initializes tooltips for the toolbar buttons.
    ''' </summary>
    ''' <remarks>Text needs to be translated, yet method guarantees that tooltip are immediately displayed.</remarks>
    Private Sub iniTooltips()
        ToolTip.SetToolTip(Me.btnDelImg, LocRM.GetString("DELETE_SELECTED"))
        ToolTip.SetToolTip(Me.btnLoadImgFile, LocRM.GetString("ToolTipLoadImageFile"))
        ToolTip.SetToolTip(Me.btnLoadImgFolder, LocRM.GetString("ToolTipLoadImageGroup"))
        ToolTip.SetToolTip(Me.btnClrThumbs, LocRM.GetString("ToolTipClearThumbnails"))
        ToolTip.SetToolTip(Me.btnShowImg, LocRM.GetString("ToolTipViewImage"))
        ToolTip.SetToolTip(Me.btnNextImg, LocRM.GetString("ToolTipNextImage"))
        ToolTip.SetToolTip(Me.btnPrevImg, LocRM.GetString("ToolTipPrevImage"))
        ToolTip.SetToolTip(Me.btnDelAll, LocRM.GetString("ToolTipDeleteAllImages"))
        ToolTip.SetToolTip(Me.btnDelImg, LocRM.GetString("DELETE_SELECTED"))
        ToolTip.SetToolTip(Me.btnGetCurrentImg, LocRM.GetString("ToolTipDownloadSelImage"))
        ToolTip.SetToolTip(Me.btnGetAllImg, LocRM.GetString("GUIbtnGetAllImg"))
        ToolTip.SetToolTip(Me.btnLiveCam, LocRM.GetString("ToolTipLiveCam"))
        ToolTip.SetToolTip(Me.btnShowSplash, LocRM.GetString("ToolTipSplash"))
        ToolTip.SetToolTip(Me.btnFormatFlash, LocRM.GetString("ToolTipbtnFormatFlash"))
        ToolTip.SetToolTip(Me.btnClrSelectedThumb, LocRM.GetString("ToolTipbtnClrSelectedThumb"))

    End Sub

    ''' <summary>
    ''' Make camera specific buttons visible
    ''' </summary>
    ''' <param name="enable"></param>
    ''' <remarks>Special case needs to be considered for ToogleSilent</remarks>
    Public Sub EnableCameraFeatures(ByVal enable As Boolean, Optional ByVal makeThreadSafe As Boolean = True)
        mItmSetDateTime.Enabled = enable
        mItmDisplaySettings.Enabled = enable
        mItmStatusReport.Enabled = enable
        mItmRemoteControl.Enabled = enable
        mItmSplash.Enabled = enable
        mItmInfo.Enabled = enable
        mItmProduction.Enabled = enable
        mItmEngineering.Enabled = enable
        mItmViewLog.Enabled = enable
        grpCameraImg.Enabled = enable

        mnuItemFinalTest.Enabled = enable
        mnuItemSealedCamera.Enabled = enable
        mnuItemFinalTestLite.Enabled = enable

        ' avoid Cross thread access to a control that the main
        ' program doesn't own (the GUI)
        If makeThreadSafe Then
            ' With makeThreadSafe True, these three follow enable like the rest.
            mnuItemNewSubassembly.Enabled = enable
            mItmUsbSettings.Enabled = enable
            grpFileImg.Enabled = enable
        Else
            ' With makeThreadSafe False, these three stay usable whatever enable is. For example,
            ' (False, False) disables the camera items but keeps file loading, USB settings and
            ' new subassembly available.
            mnuItemNewSubassembly.Enabled = True ' Always available
            mItmUsbSettings.Enabled = True       ' Always available
            grpFileImg.Enabled = True      ' Always available
        End If

    End Sub

    ''' <summary>
    ''' Show the image control panel
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mItmImages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        imgControlPanel.Visible = True
    End Sub
#Region "Localization Methods"
    ''' <summary>
    ''' Loads English fortranslation
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub menItmEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmEnglish.Click
        ' The language is saved before Application.Exit so the next start reads it. Texts come
        ' from LocRM only during gui_Load and iniTooltips, so the new language appears after
        ' restart. Cancel changes nothing.
        If changeLanguage() Then
            language.chosenLanguage = language.supportedLanguages.ENGLISH
            language.save()
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Loads French for translation
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub menItmFrench_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmFrench.Click
        If changeLanguage() Then
            language.chosenLanguage = language.supportedLanguages.FRENCH
            language.save()
            Application.Exit()
        End If

    End Sub

    ''' <summary>
    ''' Loads German for translation
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub menItmGerman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmGerman.Click
        If changeLanguage() Then
            language.chosenLanguage = language.supportedLanguages.GERMAN
            language.save()
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Confirms the language change with the user. If language is changed the application needs to be closed.
    ''' <para /><para />
    '''    Return value:
    ''' </summary>
    ''' <returns>If True then the language is changed by the user.</returns>
    ''' <remarks>
    ''' </remarks>
    Private Function changeLanguage() As Boolean
        Dim answer As Integer = MsgBox(LocRM.GetString("MsgBoxChangeLanguageText"), _
                                        MsgBoxStyle.OkCancel, _
                                        LocRM.GetString("MsgBoxChangeLanguageHeader"))
        ' MsgBox returns a MsgBoxResult, and only Ok counts as consent.
        If answer = MsgBoxResult.Ok Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Checks the menu item that is loaded.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Private Sub updateLanguageMenu()
        ' All three are cleared first, so at most one stays checked. A chosenLanguage outside the
        ' three cases leaves none checked.
        mItmEnglish.Checked = False
        mItmFrench.Checked = False
        mItmGerman.Checked = False
        Select Case language.chosenLanguage

            Case language.supportedLanguages.ENGLISH
                mItmEnglish.Checked = True
            Case language.supportedLanguages.FRENCH
                mItmFrench.Checked = True
            Case language.supportedLanguages.GERMAN
                mItmGerman.Checked = True
        End Select
    End Sub
#End Region
    ''' <summary>Loading of tic files from a folder.</summary>
    Private Sub btnLoadImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadImgFolder.Click
        Dim folderDlg As New FolderBrowserDialog
        Dim result As DialogResult

        folderDlg.Description = LocRM.GetString("FileBrowserDescription") '"Select the folder which contains \*.tic files:"
        ' Only existing folders can be chosen.
        folderDlg.ShowNewFolderButton = False               ' Do not allow the creation of a new folder.
        result = folderDlg.ShowDialog()

        ' The folder is counted before loading. For example, with 10 thumbnails shown and 5 .tic
        ' files in the folder, MAXIMUM_IMAGES must be at least 15. The folder is counted again
        ' inside loadImagesFromFolder to size the progress bar.
        If DialogResult.OK = result Then
            'check if images can still fit on the canvas
            If getThumbPanel.imageCount + savedthumbs.getNumTICFilesinFolder(folderDlg.SelectedPath.ToString()) <= MAXIMUM_IMAGES Then
                loadImagesFromFolder(folderDlg.SelectedPath.ToString())
            Else
                MsgBox(canvasErrorMsg, MsgBoxStyle.Critical, canvasErrorTitle)
                Cursor = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' There is no MAXIMUM_IMAGES check here; callers must check capacity first.
    ''' </summary>
    Public Sub loadTICImage(ByVal fileName As String)
        savedthumbs.createFromFile(fileName)

        panelDisplay.Controls.Add(savedthumbs)

        savedthumbs.Visible = True
    End Sub

    ''' <summary>
    ''' Loads the images from a specific folder.
    ''' </summary>
    ''' <param name="filepath"></param>
    Private Sub loadImagesFromFolder(ByVal filepath As String)

        Dim version As Boolean = True

        Try
            Me.Cursor = Cursors.WaitCursor                  ' Set mouse cursor into waiting mode.
            progressBar.Value = 0

            ' this is just a quik look at the number of downloaded files
            progressBar.Maximum = savedthumbs.getNumTICFilesinFolder(filepath)
            ' The bar maximum is the number of .tic files, so each file loaded is one step.
            progressBar.Visible = True

            ' Create the thumbnails for all TIC files inside the images directory.
            If savedthumbs.createFromFolder(filepath, version) Then
                ' check if anything went wrong along the way
                Me.Cursor = Cursors.Default
            Else
                Me.Cursor = Cursors.Default
                MsgBox(LocRM.GetString("MsgBoxImageFileSearch"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            End If

            ' The tray message appears only when version is False after createFromFolder.
            If Not version Then
                trayNotifier.showMessage(LocRM.GetString("ImageFormat"), _
                                         LocRM.GetString("ImageFormatVersionError"), _
                                         5000)
            End If


        Catch ex As Exception
            MsgBox(LocRM.GetString("MsgBoxLoadImageFromFileError"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, _
                   LocRM.GetString("MsgBoxStandardErrorHeader"))
        Finally
            ' This runs on success, on failure and after the catch, so the cursor and progress bar
            ' are always restored.
            Me.Cursor = Cursors.Default                     ' Restore cursor to default state.
            progressBar.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Gets the selected number of images. This check is not performed when downloading all images.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnGetCurrentImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetCurrentImg.Click
        Dim totalNumPics As Integer

        ' The bar range is set before the connection check and is used for a single image
        ' download. The all-images download multiplies the same value by the picture count.
        progressBar.Maximum = 38436
        ' This is set before the download starts; the all-images path sets it False.
        singleImageDownload = True

        If getNotifier.USBWrapperObj Is Nothing Then
            'the device is not connected
            MsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))

        Else
            Try
                ' Reset the progress bar.
                progressBar.Value = 0
                Me.Cursor = Cursors.WaitCursor

                'get the total number of pics in the camera
                totalNumPics = Notify.TicCmdObj.getnumPics()

                ' Check if thumbnails still fit on canvas and prevent the user from adding additional thumbnails.
                If getThumbPanel.imageCount <> MAXIMUM_IMAGES Then
                    ' it may not be possible to download images when the battery is too low.

                    progressBar.Value = 0
                    ' Image numbers start at 1. An empty camera is reported before the index
                    ' check, and any imgNum above the camera's count is rejected without a
                    ' download.
                    If totalNumPics = 0 Then
                        Me.Cursor = Cursors.Default
                        MsgBox(LocRM.GetString("NoImagesStored"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, _
                               LocRM.GetString("ImageDownload"))
                        Exit Sub
                    ElseIf Convert.ToInt32(imgNum.Value) > totalNumPics Then
                        Me.Cursor = Cursors.Default
                        MsgBox(LocRM.GetString("NoImgAtLocation"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, _
                        LocRM.GetString("ImageDownload"))
                        Exit Sub
                    Else
                        ' This is reached only when imageCount differs from MAXIMUM_IMAGES. One
                        ' thumbnail is added, so any lower count has room for it.
                        savedthumbs.getSingleThumbnail(Convert.ToInt32(imgNum.Value), False)
                    End If
                Else
                    MsgBox(canvasErrorMsg, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, canvasErrorTitle)
                    Me.Cursor = Cursors.Default
                End If

            Catch e1 As SiLabsException
                ' Only SiLabsException is caught; other exceptions propagate to the caller.
                Cursor.Current = Cursors.Default
                MsgBox(e1.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("CatchException"))
            End Try
        End If
    End Sub

    ''' <summary>Gets all the images stored on the Tic.</summary>
    Private Sub btnGetAllImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetAllImg.Click
        Dim totalNumPics As Integer
        Dim totalImages As Integer

        ' isConnected shows its own message, so this handler just leaves.
        If isConnected() = False Then
            Exit Sub
        End If
        singleImageDownload = False

        ' The number of images are not checked as this number is not known. However,
        ' an image is not saved if it does not fit on the canvas. If the number of images is known
        ' the check can be put back in.
        Try
            Me.Cursor = Cursors.WaitCursor
            totalNumPics = Notify.TicCmdObj.getnumPics()

            ' Existing thumbnails plus all pictures on the camera must fit. For example, 10 shown
            ' and 6 on the camera need MAXIMUM_IMAGES of at least 16.
            totalImages = getThumbPanel.imageCount + totalNumPics
            ' Check if the images still fit on the canvas
            If totalImages <= MAXIMUM_IMAGES Then
                ' Reset the progress bar
                progressBar.Value = 0
                ' Integer arithmetic: with 3 pictures the maximum is 38436 * 3 = 115308. The
                ' product would overflow past 55871 pictures, which raises OverflowException, and
                ' only SiLabsException is caught here. The capacity check above limits
                ' totalNumPics to at most MAXIMUM_IMAGES.
                progressBar.Maximum = 38436 * totalNumPics

                ' Zero pictures always passes the capacity check, so this case is caught here
                ' before getAllThumbnails.
                If totalNumPics = 0 Then
                    Me.Cursor = Cursors.Default
                    MsgBox(LocRM.GetString("NoImagesStored"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, _
                            LocRM.GetString("ImageDownload"))
                    Exit Sub
                End If
                savedthumbs.getAllThumbnails()
            Else
                ' Show the error message on why loading the image is not allowed.
                MsgBox(canvasErrorMsg, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, canvasErrorTitle)

                Me.Cursor = Cursors.Default
            End If

        Catch e1 As SiLabsException
            Me.Cursor = (Cursors.Default)
            MsgBox(e1.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("CatchException"))
        End Try


    End Sub

    ''' <summary>
    ''' Loading of a single tic file.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnLoadSoloImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadImgFile.Click
        Dim imgVersion As Integer
        Dim fileDlg As New OpenFileDialog
        Dim result As DialogResult

        ' RestoreDirectory puts the process working directory back after the dialog closes.
        fileDlg.RestoreDirectory = True
        fileDlg.DefaultExt = "tic"
        fileDlg.Title = LocRM.GetString("SelectPicture")
        ' The filter and DefaultExt restrict the dialog to .tic files.
        fileDlg.Filter = "TIC files (*.tic)|*.tic"
        result = fileDlg.ShowDialog()

        If DialogResult.OK = result Then

            Try
                ' Check if a thumbnail still fits on the canvas
                If getThumbPanel.imageCount <> MAXIMUM_IMAGES Then
                    ' Load the single thumbnail.
                    imgVersion = savedthumbs.createFromFile(fileDlg.FileName.ToString)
                    ' createFromFile returns the file's format version, and the tray message
                    ' depends on it.
                    imageVersionMsg(imgVersion, btnLoadImgFile)
                Else
                    MsgBox(canvasErrorMsg, MsgBoxStyle.Critical, canvasErrorTitle)
                    Me.Cursor = Cursors.Default
                End If

            Catch ex As Exception
                MsgBox(LocRM.GetString("MsgBoxLoadImageFromFileError"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, _
                       LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Displays the correct image version message
    '''
    ''' Corr        03-Aug-2011                                 Changed to include verion 1 and verion 2 message
    ''' </summary>
    ''' <param name="imgVersion"></param>
    ''' <remarks></remarks>
    Private Sub imageVersionMsg(ByVal imgVersion As Integer, ByVal button As TicButton)
        ' Only versions 1 and 2 show a message; any other value shows nothing.
        If imgVersion = 1 Then

            trayNotifier.showMessage(LocRM.GetString("ImageFormat"), _
                                     LocRM.GetString("ImageFormatVersionError"), _
                                     5000)
        ElseIf imgVersion = 2 Then

            trayNotifier.showMessage(LocRM.GetString("ImageFormat"), _
                                LocRM.GetString("ImageFormatVersionError"), _
                                5000)
        End If

    End Sub

    ''' <summary>
    ''' Clear the interface by deleting all previously loaded images of the canvas.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnThumbClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClrThumbs.Click
        ' Only go ahead when the user confirms this decision.
        If DialogResult.Yes = MsgBox(btnClrThumbs.Text, MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo, LocRM.GetString("ApplicationName")) Then
            ' Each pass disposes the canvas and creates a new one. Thread.Sleep takes milliseconds
            ' and runs on the UI thread, so the form is blocked for 5 × MAXIMUM_IMAGES ms in
            ' total.
            For i As Integer = 1 To 5
                clearCanvas()                                   'Calls the function "ClearCanvas".
                Thread.Sleep(MAXIMUM_IMAGES)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Clears the canvas
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub clearCanvas()
        Cursor.Current = Cursors.WaitCursor                 'Change cursor status to waiting.

        ' The old canvas is disposed before panelDisplay is cleared. Any reference to it obtained
        ' earlier through getThumbPanel then points to a disposed panel.
        savedthumbs.Dispose()                               'Dispose thumbnails from the canvas.
        System.GC.Collect()                                 ' Added to debug the 'disappearing images' problem (which turned out to be a scrollbar invisible issue)
        progInfo.Text = ""                                  'Removes info message on the user interface.

        Me.Refresh()

        ' This removes every child of panelDisplay, not only the canvas.
        panelDisplay.Controls.Clear()                       'Removes the canvas it self.

        ' savedthumbs is replaced here, so callers must read getThumbPanel again after a clear.
        ' The new panel starts with an imageCount of its own.
        savedthumbs = New ThumbnailPanel                    'Creat a new canvas for the case new images will be added.
        panelDisplay.Controls.Add(savedthumbs)              'Displays the newly created canvas.
    End Sub

    'Corr 14-Jul-2011
    ''' <summary>
    ''' Displays the user selected image on the TIC Display.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnViewImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowImg.Click

        If isConnected() = False Then
            Exit Sub
        End If
        Try
            ' The image number sent is imgNum.Value converted to Int32.
            Cursor.Current = Cursors.WaitCursor

            ' Display the desired image on the TIC (Send the image to the camera display).
            ' The image number is indicated by the value of the numericImg control.
            If (Notify.TicCmdObj.showImageOnCam(Convert.ToInt32(imgNum.Value)) = False) Then
                ' A False return is reported as the image number being beyond the last stored
                ' image.
                MsgBox(LocRM.GetString("MsgBoxMaxImgReached"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, _
               LocRM.GetString("MsgBoxStandardErrorHeader"))
                Cursor.Current = Cursors.Default
                Exit Sub
            End If
            Cursor.Current = Cursors.Default

            TicMessage.PopupMsgBox(LocRM.GetString("Performed"), 1000)

        Catch e1 As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(e1.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, _
                   LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    ''' <summary>
    ''' Displays the prevous image on the TIC.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnPrevImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevImg.Click
        Dim prevNumImg As Integer

        ' This is computed before the connection check. A result below 1 is rejected locally
        ' because image numbers start at 1.
        prevNumImg = Convert.ToInt32(imgNum.Value) - 1

        If isConnected() = False Then
            Exit Sub
        End If
        ' Check if the previous image number does not go below the first image
        If prevNumImg < 1 Then
            ' Show error message as the action is not allowed.
            MsgBox(LocRM.GetString("GUIImageLeftArrowErrMsg"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("GUIImageLeftArrowTitle"))
            Exit Sub
        End If

        ' imgNum is assigned only after showImageOnCam returns. A SiLabsException leaves imgNum at
        ' its old value.
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Display the {previous image} on the TIC (Send the image to the camera display)
            If Not Notify.TicCmdObj.showImageOnCam(prevNumImg) Then
                Cursor.Current = Cursors.Default
                MsgBox(LocRM.GetString("MsgBoxMaxImgReached"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("GUIImageLeftArrowTitle"))
                Exit Sub
            End If

            ' Finally update GUI objects
            imgNum.Value = prevNumImg
            TicMessage.PopupMsgBox(LocRM.GetString("Performed"), 1000)
            Cursor.Current = Cursors.Default
        Catch e1 As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(e1.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    ''' <summary>
    ''' Displays the next image on the TIC.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnNextImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextImg.Click
        Dim nextNumImg As Integer
        nextNumImg = Convert.ToInt32(imgNum.Value) + 1

        If isConnected() = False Then
            Exit Sub
        End If

        Try
            Cursor.Current = Cursors.WaitCursor

            ' Display the {next image} on the TIC (Send the image to the camera display),
            ' Finally update GUI objects
            If (Notify.TicCmdObj.showImageOnCam(nextNumImg)) Then
                ' imgNum advances only when showImageOnCam returns True, so the camera's answer
                ' sets the upper bound.
                imgNum.Value = nextNumImg
                TicMessage.PopupMsgBox(LocRM.GetString("Performed"), 1000)
            Else
                Cursor.Current = Cursors.Default ' Ajout 20/03/2012
                MsgBox(LocRM.GetString("MsgBoxMaxImgReached"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("GUIImageRightArrowTitle"))
            End If

            Cursor.Current = Cursors.Default

        Catch e1 As SiLabsException
            ' Reset the cursor to default state when an exception is thrown
            Cursor.Current = Cursors.Default
            MsgBox(e1.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Caught Exception")
        End Try
    End Sub

    ''' <summary>
    ''' Checks if the camera is connected
    ''' </summary>
    ''' <returns>Return true if the camera is connected</returns>
    ''' <remarks>Exists for syntax convenience</remarks>
    Private Function isConnected() As Boolean
        ' Check if device is connected:
        If GuiFactory.getInstance.getNotifier.USBWrapperObj Is Nothing Then
            ' the camera in not connected
            MsgBox(LocRM.GetString("MsgBoxDeviceNotConnected"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, _
                   LocRM.GetString("MsgBoxStandardErrorHeader"))
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Set the time on the TIC according to the current date and time.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub mItmSetDateTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmSetDateTime.Click
        Me.Refresh()

        Dim frmSetDateTime As New frmSetDateTime

        frmSetDateTime.Text = LocRM.GetString("GUImItmSetDateTime")
        frmSetDateTime.ShowDialog(Me)
    End Sub

    ''' <summary>Displays the status report of a connected TIC.</summary>
    Private Sub mItmStatusReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmStatusReport.Click
        Dim statReport As New frmStatusReport

        Me.Refresh() 'when calling Show() it's going to generate a flickering window.
        'This is due to the fact that there are more thumbnails loaded
        'than buttons drawn on in GUI.
        statReport.Text = LocRM.GetString("frmStatusReport")
        statReport.ShowDialog(Me)
        statReport.Dispose()

    End Sub

    ''' <summary>Starts the remote control panel.</summary>
    Private Sub mItmRemoteControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmRemoteControl.Click
        frmRemoteControl = New frmRemoteControl
        frmRemoteControl.ShowDialog()
    End Sub

    ''' <summary>Displays the current splash screen that is stored on the camera.</summary>
    Private Sub mItmSplash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmSplash.Click
        Dim frmTicLogo As New frmCameraSplash

        frmTicLogo.Text = LocRM.GetString("GUImItmSplash")
        frmTicLogo.ShowDialog(Me) 'Modal dialog

    End Sub

    ''' <summary>Switching from production screen to engineering screen</summary>
    Private Sub mItmEngineering_Click(ByVal sender As System.Object, _
                                      ByVal e As System.EventArgs) Handles mItmEngineering.Click

        frmEngineering = New frmEngineering                 ' Create new window and show it
        ' True MODAL DIALOG
        TicMessage.PopupMsgBox("Minimising Main Window", 1000)    ' Display minimise user maindow form
        Me.WindowState = FormWindowState.Minimized          ' Minimise the GUI main window
        ' ShowDialog blocks until the engineering form closes. The log menu check below then
        ' reflects Log.Enabled as that form left it.
        frmEngineering.ShowDialog()                         ' Diplay the dialog form and execute
        ' True MODAL DIALOG

        ' Logging is always enabled from the engineering panel
        ' force the main GUI to update
        mItmEnableLog.Checked = Log.Enabled

        TicMessage.PopupMsgBox("Restoring Main Window", 1000)     ' Display restore user maindow form
        Me.WindowState = FormWindowState.Normal             ' Restore the GUI main window

    End Sub

    ''' <summary>Displays the about screen for this application.</summary>
    Private Sub menItmAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmAbout.Click
        Dim frmAbout As New frmAbout(False)
        frmAbout.ShowDialog()
    End Sub

    Private Sub panelDisplay_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub mItmDisplaySettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmDisplaySettings.Click

        ' Clean graphic on the form
        Me.Refresh()

        'Launch dialog box
        Dim frmCustomerSettings As New frmCustomerSettings
        frmCustomerSettings.Text = LocRM.GetString("GUImItmDisplaySettings")
        frmCustomerSettings.ShowDialog()


    End Sub

    Private Sub btnSplash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSplash.Click

        If isConnected() = False Then
            Exit Sub
        End If

        Try
            ' Only SiLabsException is caught; other exceptions from showSplashOnCam propagate.
            Cursor.Current = Cursors.WaitCursor
            Notify.TicCmdObj.showSplashOnCam(True)
            Cursor.Current = Cursors.Default
            TicMessage.PopupMsgBox(LocRM.GetString("Performed"), 1000)

        Catch e1 As SiLabsException
            Cursor.Current = Cursors.Default
            MsgBox(e1.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, _
                   LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub

    'Corr 12-Dec-2010
    ''' <summary>
    ''' Deletes the user selected image!    
    ''' </summary>
    Private Sub btnImgDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelImg.Click
        Dim totalNumPics As Integer

        ' Check if device is connected

        If isConnected() = False Then
            Exit Sub
        End If

        ' Device is available

        Me.Cursor = Cursors.WaitCursor

        'get the total number of pics in the camera

        Try
            totalNumPics = Notify.TicCmdObj.getnumPics()
        Catch e1 As SiLabsException
            Me.Cursor = Cursors.Default
            MsgBox(e1.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            Exit Sub
        End Try
        ' The count and index are checked before asking for confirmation, so the user is never
        ' asked about an image that does not exist. A SiLabsException from getnumPics is
        ' reported and ends the handler.
        If totalNumPics = 0 Then
            ' No images present
            Me.Cursor = Cursors.Default
            MsgBox(LocRM.GetString("NoImagesStored"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("GUIbtnDelImg"))
            Exit Sub
        End If
        If Convert.ToInt32(imgNum.Value) > totalNumPics Then
            ' No images present at location
            Me.Cursor = Cursors.Default
            MsgBox(LocRM.GetString("NoImgAtLocation"), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("GUIbtnDelImg"))
            Exit Sub
        End If
        'if yes then delete
        If DialogResult.Yes = MsgBox(LocRM.GetString("MsgBoxDeleteSel"), _
                                    MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, _
                                     LocRM.GetString("GUIbtnDelImg")) Then
            Try
                ' This deletes the image at the current imgNum value, which was checked against
                ' the count above.
                Notify.TicCmdObj.eraseDSPImage(Convert.ToInt32(imgNum.Value))

                Me.Cursor = Cursors.Default
                TicMessage.PopupMsgBox(LocRM.GetString("Performed"), 1000)
            Catch e2 As SiLabsException
                Me.Cursor = Cursors.Default
                MsgBox(e2.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    'Corr 12-Dec-2010
    ''' <summary>
    ''' Deletes all the images from DSP
    ''' </summary>
    Private Sub btnDelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelAll.Click

        ' Check if device is connected

        If isConnected() = False Then
            Exit Sub
        End If


        If DialogResult.Yes = MsgBox(LocRM.GetString("MsgBoxDeleteAll"), _
            MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, LocRM.GetString("DELETE_ALL")) Then
            ' The loop always erases index 1 and re-reads the count on each pass. It ends only
            ' when getnumPics reaches 0, and does not depend on how the camera numbers the
            ' remaining images. An exception stops it and leaves the remaining images in place.
            Try

                Cursor.Current = Cursors.WaitCursor

                'get the total number of pics in the camera
                ' Keep on deleting while the count is more than 0
                Do While Notify.TicCmdObj.getnumPics > 0
                    ' Refer to ERASE DSP IMAGE                                
                    Notify.TicCmdObj.eraseDSPImage(1) 'Erase the first DSP image from flash.
                Loop

                Cursor.Current = Cursors.Default
                TicMessage.PopupMsgBox(LocRM.GetString("Performed"), 1000)

            Catch e1 As SiLabsException
                Cursor.Current = Cursors.Default
                MsgBox(e1.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, _
                       LocRM.GetString("MsgBoxStandardErrorHeader"))
            End Try
        End If
    End Sub

End Class
