' Context menu for one image thumbnail, with submenus for colour scheme, selection, clipboard
' copy, saving/export, deletion, reordering and an about box. The constructor fills the caption
' fields from the localised resource strings first, then builds the menu items from those
' captions. Most handlers act either on the owning thumb or on every thumbnail in the panel
' reached through the GuiFactory singleton. The meOnly flag makes saving use only this thumb
' instead of the panel's selection. All save entries share one handler, which tells them apart by
' comparing the clicked item's caption with the stored caption strings.
Imports System
Imports System.ComponentModel
Imports System.Resources
Imports System.Threading
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic
Public Class ThumbMenu
    Inherits ContextMenu
    Private meOnly As Boolean
    ''' <summary>
    ''' GetString without a culture argument uses the thread's CurrentUICulture, so captions follow
    ''' whatever culture was set before this menu is built.
    ''' </summary>
    Private LocRM As ResourceManager = New ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)
    Private thumb As ImageThumbnail
    Private isWhiteHot As Boolean = True
    Private SELECT_ALL As String
    Private ABOUT As String
    Private DESELECT_ALL As String
    Private SAVE As String
    Private SAVE_AS_TIC, SAVE_AS_BMP, SAVE_AS_JPG, SAVE_AS_GIF, COPY_TO_CLIPBOARD, COPY_IMAGE, COPY_TELEMETRY As String
    Private WHITE_HOT As String
    Private BLACK_HOT As String
    Private GREYSCALE_BLACKHOT As String
    Private GREYSCALE_WHITEHOT As String
    Private HEATFINDER_RED_BLACKHOT As String
    Private HEATFINDER_RED_WHITEHOT As String

    Private HEATFINDER_SOFTRED_BLACKHOT As String
    Private HEATFINDER_SOFTRED_WHITEHOT As String
    Private HEATMARKER_RED As String
    Private HEATMARKER_SOFTRED As String
    Private GREENSCALE_WHITEHOT As String

    Private HALFCOLOUR_WHITEHOT As String


    Private FULLCOLOUR1_WHITEHOT As String
    Private FULLCOLOUR2_WHITEHOT As String
    Private FULLCOLOUR3_WHITEHOT As String

    Private SELECT_CURRENT, DESELECT_CURRENT As String
    Private DELETE_MENU As String
    Private DELETE_CURRENT As String
    Private DELETE_ALL As String
    Private DELETE_SELECTED As String
    Private DELETE_UNSELECTED As String
    Private MENU_SELECT As String
    Private REORDER_THUMB As String
    Private selectAllMenu As MenuItem
    Private menuItemCopy As MenuItem
    Private menuItemImageCopy As MenuItem
    Private menuItemTelemetryCopy As MenuItem
    Private menuItemCopyTelemetry As MenuItem
    Private deselectAllMenu As MenuItem
    Private imgSaveMenu As MenuItem
    Private imgSaveAsMenu As MenuItem
    Private imgExportMenu As MenuItem
    Private bmpItem As MenuItem
    Private jpgItem As MenuItem
    Private gifItem As MenuItem
    Private imgPaletteMenu As MenuItem
    Private imgPaletteApplyAllMenu As MenuItem
    Private imgHotMenu As MenuItem
    Private whiteHotMenu As MenuItem
    Private blackHotMenu As MenuItem
    Private menuItem_GREYSCALE_BLACKHOT As MenuItem
    Private menuItem_GREYSCALE_WHITEHOT As MenuItem
    Private menuItem_HEATFINDER_RED_BLACKHOT As MenuItem
    Private menuItem_HEATFINDER_RED_WHITEHOT As MenuItem

    Private menuItem_HEATFINDER_SOFTRED_BLACKHOT As MenuItem
    Private menuItem_HEATFINDER_SOFTRED_WHITEHOT As MenuItem
    Private menuItem_HEATMARKER_RED As MenuItem
    Private menuItem_HEATMARKER_SOFTRED As MenuItem
    Private menuItem_GREENSCALE_WHITEHOT As MenuItem

    Private menuItem_HALFCOLOUR_WHITEHOT As MenuItem
    Private menuItem_FULLCOLOUR1_WHITEHOT As MenuItem
    Private menuItem_FULLCOLOUR2_WHITEHOT As MenuItem
    Private menuItem_FULLCOLOUR3_WHITEHOT As MenuItem

    Private mItmAbout As MenuItem
    Private mItmSelectCurrent As MenuItem
    Private mItmDeselectCurrent As MenuItem
    Private mItmDeleteCurrent As MenuItem
    Private mItmDeleteAll As MenuItem
    Private mItmDeleteSelected As MenuItem
    Private mItmDeleteUnselected As MenuItem
    Private mItmDeleteMenu As MenuItem
    Private mItmSelectMenu As MenuItem
    Private mItmReorderThumb As MenuItem

    ''' <summary>
    ''' A MenuItem whose caption is a single hyphen is drawn by Windows Forms as a separator line
    ''' instead of a clickable item.
    ''' </summary>
    Private Const SEPERATOR As String = "-"

    ''' <summary>
    ''' Text must be initialised before the menu, because every MenuItem takes its caption from a
    ''' field that initialiseText fills.
    ''' </summary>
    Public Sub New(ByVal thumb As ImageThumbnail, ByVal meOnly As Boolean)
        MyBase.New()
        Me.thumb = thumb
        Me.meOnly = meOnly

        Me.initialiseText()
        Me.initialiseMenu()
    End Sub

    ''' <summary>
    ''' All text should be moved to localisation unit for multi-language purposes.  
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub initialiseText()
        ' Used only to get the display names of the colour themes.
        Dim palette As New ColourPalette
        SELECT_ALL = LocRM.GetString("SELECT_ALL")
        DESELECT_ALL = LocRM.GetString("DESELECT_ALL")

        SAVE = LocRM.GetString("MenuItemSave")
        SAVE_AS_TIC = LocRM.GetString("MenuItemSaveAsTic")
        SAVE_AS_BMP = LocRM.GetString("MenuItemSaveAsBitmap")
        SAVE_AS_JPG = LocRM.GetString("MenuItemSaveAsJpeg")
        SAVE_AS_GIF = LocRM.GetString("MenuItemSaveAsGIF")
        ABOUT = LocRM.GetString("ABOUT")

        SELECT_CURRENT = LocRM.GetString("SELECT_CURRENT")
        DESELECT_CURRENT = LocRM.GetString("DESELECT_CURRENT")
        DELETE_MENU = LocRM.GetString("GUIbtnDelImg")
        DELETE_CURRENT = LocRM.GetString("DELETE_CURRENT")
        DELETE_ALL = LocRM.GetString("DELETE_ALL")
        DELETE_SELECTED = LocRM.GetString("DELETE_SELECTED")
        DELETE_UNSELECTED = LocRM.GetString("DELETE_UNSELECTED")
        MENU_SELECT = LocRM.GetString("MENU_SELECT")
        REORDER_THUMB = LocRM.GetString("REORDER_THUMB")

        COPY_TO_CLIPBOARD = LocRM.GetString("COPY_TO_CLIPBOARD")
        COPY_IMAGE = LocRM.GetString("COPY_IMAGE")
        COPY_TELEMETRY = LocRM.GetString("COPY_TELEMETRY")

        GREYSCALE_BLACKHOT = palette.getColourThemeString(ColourPalette.COLOUR_THEMES.GREYSCALE_BLACKHOT)
        GREYSCALE_WHITEHOT = palette.getColourThemeString(ColourPalette.COLOUR_THEMES.GREYSCALE_WHITEHOT)

        HEATFINDER_RED_BLACKHOT = palette.getColourThemeString(ColourPalette.COLOUR_THEMES.HEATFINDER_RED_BLACKHOT)
        HEATFINDER_RED_WHITEHOT = palette.getColourThemeString(ColourPalette.COLOUR_THEMES.HEATFINDER_RED_WHITEHOT)

        HEATFINDER_SOFTRED_BLACKHOT = palette.getColourThemeString(ColourPalette.COLOUR_THEMES.HEATFINDER_SOFTRED_BLACKHOT)
        HEATFINDER_SOFTRED_WHITEHOT = palette.getColourThemeString(ColourPalette.COLOUR_THEMES.HEATFINDER_SOFTRED_WHITEHOT)

        HEATMARKER_RED = palette.getColourThemeString(ColourPalette.COLOUR_THEMES.HEATMARKER_RED)
        HEATMARKER_SOFTRED = palette.getColourThemeString(ColourPalette.COLOUR_THEMES.HEATMARKER_SOFTRED)

        GREENSCALE_WHITEHOT = palette.getColourThemeString(ColourPalette.COLOUR_THEMES.GREENSCALE_WHITEHOT)
        HALFCOLOUR_WHITEHOT = palette.getColourThemeString(ColourPalette.COLOUR_THEMES.HALFCOLOUR_WHITEHOT)
        FULLCOLOUR1_WHITEHOT = palette.getColourThemeString(ColourPalette.COLOUR_THEMES.FULLCOLOUR1_WHITEHOT)
        FULLCOLOUR2_WHITEHOT = palette.getColourThemeString(ColourPalette.COLOUR_THEMES.FULLCOLOUR2_WHITEHOT)
        FULLCOLOUR3_WHITEHOT = palette.getColourThemeString(ColourPalette.COLOUR_THEMES.FULLCOLOUR3_WHITEHOT)
    End Sub

    ''' <summary>
    ''' Appends to Me.MenuItems without clearing it, so calling this again on the same instance adds
    ''' a second copy of every entry.
    ''' </summary>
    Public Sub initialiseMenu()
        Me.imgPaletteMenu = New MenuItem(LocRM.GetString("StatusReportColScheme"))
        AddHandler imgPaletteMenu.Click, AddressOf colorPaletteBox

        SELECT_CURRENT = LocRM.GetString("SELECT_CURRENT")
        DESELECT_CURRENT = LocRM.GetString("DESELECT_CURRENT")
        DELETE_MENU = LocRM.GetString("GUIbtnDelImg")
        DELETE_CURRENT = LocRM.GetString("DELETE_CURRENT")
        DELETE_ALL = LocRM.GetString("DELETE_ALL")
        DELETE_SELECTED = LocRM.GetString("DELETE_SELECTED")
        DELETE_UNSELECTED = LocRM.GetString("DELETE_UNSELECTED")
        ' Every delete entry goes through queryUser before anything is removed.
        mItmDeleteCurrent = New MenuItem(DELETE_CURRENT)
        mItmDeleteAll = New MenuItem(DELETE_ALL)
        mItmDeleteSelected = New MenuItem(DELETE_SELECTED)
        mItmDeleteUnselected = New MenuItem(DELETE_UNSELECTED)
        mItmDeleteMenu = New MenuItem(DELETE_MENU)
        mItmDeleteMenu.MenuItems.Add(mItmDeleteCurrent)
        mItmDeleteMenu.MenuItems.Add(mItmDeleteAll)
        mItmDeleteMenu.MenuItems.Add(mItmDeleteSelected)
        mItmDeleteMenu.MenuItems.Add(mItmDeleteUnselected)
        AddHandler mItmDeleteCurrent.Click, AddressOf Me.delete
        AddHandler mItmDeleteSelected.Click, AddressOf Me.deleteSelected
        AddHandler mItmDeleteUnselected.Click, AddressOf Me.deleteUnselected
        AddHandler mItmDeleteAll.Click, AddressOf Me.deleteAll

        mItmAbout = New MenuItem(ABOUT)
        AddHandler mItmAbout.Click, AddressOf aboutClick

        'Copying 
        menuItemCopy = New MenuItem(COPY_TO_CLIPBOARD)
        menuItemImageCopy = New MenuItem(COPY_IMAGE)
        menuItemTelemetryCopy = New MenuItem(COPY_TELEMETRY)
        menuItemCopy.MenuItems.Add(menuItemImageCopy)
        menuItemCopy.MenuItems.Add(menuItemTelemetryCopy)
        AddHandler menuItemImageCopy.Click, AddressOf imageCopyClick
        AddHandler menuItemTelemetryCopy.Click, AddressOf telemetryCopyClick

        'saving
        imgSaveMenu = New MenuItem(Me.SAVE)
        imgSaveAsMenu = New MenuItem(Me.SAVE_AS_TIC)
        imgExportMenu = New MenuItem(LocRM.GetString("ExportImageAs"))

        bmpItem = New MenuItem(Me.SAVE_AS_BMP)
        imgExportMenu.MenuItems.Add(bmpItem)
        jpgItem = New MenuItem(Me.SAVE_AS_JPG)
        imgExportMenu.MenuItems.Add(jpgItem)
        gifItem = New MenuItem(Me.SAVE_AS_GIF)
        imgExportMenu.MenuItems.Add(gifItem)

        imgSaveMenu.MenuItems.Add(imgSaveAsMenu)
        imgSaveMenu.MenuItems.Add(imgExportMenu)
        ' All save and export entries share imageSaveClick, which picks the format from the
        ' clicked item's caption. Captions must therefore stay distinct, or one format would be
        ' chosen for another.
        AddHandler imgSaveMenu.Click, AddressOf imageSaveClick
        AddHandler imgSaveAsMenu.Click, AddressOf imageSaveClick
        AddHandler bmpItem.Click, AddressOf imageSaveClick
        AddHandler jpgItem.Click, AddressOf imageSaveClick
        AddHandler gifItem.Click, AddressOf imageSaveClick

        'Selection

        mItmSelectMenu = New MenuItem(MENU_SELECT)
        mItmSelectCurrent = New MenuItem(SELECT_CURRENT)
        mItmDeselectCurrent = New MenuItem(DESELECT_CURRENT)
        selectAllMenu = New MenuItem(SELECT_ALL)
        deselectAllMenu = New MenuItem(DESELECT_ALL)

        mItmReorderThumb = New MenuItem(REORDER_THUMB)
        AddHandler mItmReorderThumb.Click, AddressOf sort

        mItmSelectMenu.MenuItems.Add(mItmSelectCurrent)
        mItmSelectMenu.MenuItems.Add(selectAllMenu)
        mItmSelectMenu.MenuItems.Add(mItmDeselectCurrent)
        mItmSelectMenu.MenuItems.Add(deselectAllMenu)
        AddHandler mItmSelectCurrent.Click, AddressOf selectCurrent
        AddHandler mItmDeselectCurrent.Click, AddressOf deselectCurrent
        AddHandler selectAllMenu.Click, AddressOf selectAll
        AddHandler deselectAllMenu.Click, AddressOf deselectAll
        ' Top-level order: palette, selection, copy, save, delete, reorder, about, with a
        ' separator between each group.
        Me.MenuItems.Add(imgPaletteMenu)
        Me.MenuItems.Add(New MenuItem(SEPERATOR))
        Me.MenuItems.Add(mItmSelectMenu)
        Me.MenuItems.Add(New MenuItem(SEPERATOR))
        Me.MenuItems.Add(menuItemCopy)
        Me.MenuItems.Add(New MenuItem(SEPERATOR))
        Me.MenuItems.Add(imgSaveMenu)
        Me.MenuItems.Add(New MenuItem(SEPERATOR))
        Me.MenuItems.Add(mItmDeleteMenu)
        Me.MenuItems.Add(New MenuItem(SEPERATOR))
        Me.MenuItems.Add(mItmReorderThumb)
        Me.MenuItems.Add(New MenuItem(SEPERATOR))
        Me.MenuItems.Add(mItmAbout)
    End Sub

    'The sort button on the thumb Menu has been overidden to activate the chronological sort. 
    Private Sub sort(ByVal sender As Object, ByVal e As EventArgs)
        ' The panel does the reordering. This handler only forwards the request.
        GuiFactory.getInstance.getThumbPanel.chronologicalSort()
    End Sub
    Private Sub colorPaletteBox(ByVal sender As Object, ByVal e As EventArgs)
        ' Opened modally with this thumb, so the menu's handler does not return until the colour
        ' dialog closes.
        Dim mb As frmColourBox = New frmColourBox(Me.thumb)
        mb.Text = LocRM.GetString("newColorPaletteBox")
        mb.ShowDialog()
    End Sub
    Private Sub aboutClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Shows the image format version as Major.Minor; for example MajorIssue 2 and MinorIssue 1
        ' give "… 2.1".
        MsgBox(LocRM.GetString("TICIMAGEFORMAT") & " " & thumb.getImage.MajorIssue.ToString & "." & thumb.getImage.MinorIssue.ToString, MsgBoxStyle.OKOnly, LocRM.GetString("ABOUT"))
    End Sub

    Private Sub telemetryCopyClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Passing True to SetDataObject keeps the data on the clipboard after the application
        ' exits.
        Clipboard.SetDataObject(Me.thumb.Info, True)
        TicMessage.PopupMsgBox(LocRM.GetString("TelemetryCopy"), 2000)
    End Sub

    Private Sub imageCopyClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Copies the export bitmap built from the image together with the thumb's Info, not the
        ' raw image.
        Clipboard.SetDataObject(Me.thumb.getImage.getImageforExport(Me.thumb.Info), True)
        TicMessage.PopupMsgBox(LocRM.GetString("PictureCopy"), 2000)
    End Sub

    ''' <summary>
    ''' Removes the last four characters, meant to be a dot and a three-letter extension, then
    ''' appends "_" plus the count and the real extension. For example, "C:\pics\trip.bmp" with 3
    ''' gives "C:\pics\trip_3.bmp". A name shorter than four characters makes Substring throw.
    ''' </summary>
    Private Function formatFileName(ByVal filename As String, ByVal count As Integer)
        Dim thisFile As IO.FileInfo = New IO.FileInfo(filename)
        Return filename.Substring(0, filename.Length - 4) & "_" & count.ToString & thisFile.Extension
    End Function

    Private Sub imageSaveClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Stays Nothing for the TIC case, where the image's own save method is used and no format
        ' is needed.
        Dim saveFormat As System.Drawing.Imaging.ImageFormat
        Dim count As Integer = 0
        Dim saveDialog As New System.Windows.Forms.SaveFileDialog()
        Dim isTicFile As Boolean
        Dim folderDialog As FolderBrowserDialog

        saveDialog.RestoreDirectory = True
        saveDialog.ValidateNames = True
        saveDialog.OverwritePrompt = True

        ' The caption of the clicked item selects the format below. Any caption matching no case
        ' leaves isTicFile False and saveFormat Nothing.
        Dim saveMenuItem As MenuItem = CType(sender, MenuItem)
        saveDialog.AddExtension = True

        ' Used only in the multi-selection branch, to pick the destination folder.
        folderDialog = New FolderBrowserDialog
        folderDialog.Description = LocRM.GetString("SelectFolderImageCollection")
        Select Case saveMenuItem.Text
            Case Me.SAVE_AS_TIC
                saveDialog.Filter = LocRM.GetString("TICFileFormat") & " (*.tic)|*.tic"
                isTicFile = True
            Case Me.SAVE_AS_BMP
                saveDialog.Filter = LocRM.GetString("BitmapFileFormat") & " (*.bmp)|*.bmp"
                saveFormat = System.Drawing.Imaging.ImageFormat.Bmp
                isTicFile = False
            Case Me.SAVE_AS_JPG
                saveDialog.Filter = LocRM.GetString("JpgFileFormat") & " (*.jpg)|*.jpg"
                saveFormat = System.Drawing.Imaging.ImageFormat.Jpeg
                isTicFile = False
            Case Me.SAVE_AS_GIF
                saveDialog.Filter = LocRM.GetString("GifFileFormat") & " (*.gif)|*.gif"
                saveFormat = System.Drawing.Imaging.ImageFormat.Gif
                isTicFile = False
        End Select

        Try
            ' With meOnly set, this menu's own thumb is saved whether or not it is selected.
            If meOnly Then
                saveDialog.Title = LocRM.GetString("SaveImage")
                If saveDialog.ShowDialog() = DialogResult.OK Then
                    If isTicFile Then
                        Me.thumb.getImage.save(saveDialog.FileName)
                    Else
                        ' The two heat-marker palettes save HeatMarkerImage; all other palettes
                        ' save IndexedFormatImage. This branch does not use getImageforExport,
                        ' unlike the selection-based paths below.
                        If Me.thumb.getImage.Palette = ColourPalette.COLOUR_THEMES.HEATMARKER_RED Or Me.thumb.getImage.Palette = ColourPalette.COLOUR_THEMES.HEATMARKER_SOFTRED Then

                            Me.thumb.getImage.HeatMarkerImage.Save(saveDialog.FileName, saveFormat)
                        Else
                            Me.thumb.getImage.IndexedFormatImage.Save(saveDialog.FileName, saveFormat)
                        End If
                    End If
                    GuiFactory.getInstance.Cursor = Cursors.Default
                    TicMessage.PopupMsgBox(LocRM.GetString("Saved"), 1000)
                End If
            Else

                ' This local shadows the field Me.thumb; inside this block "thumb" means the loop
                ' variable.
                Dim thumb As ImageThumbnail
                Dim selectedThumb As ImageThumbnail = Nothing

                ' Each control in the panel is cast to ImageThumbnail. Any other control type
                ' would throw, and the exception would land in the Catch below.
                For Each thumb In GuiFactory.getInstance.getThumbPanel.Controls
                    If thumb.Selected Then
                        selectedThumb = thumb
                        'Show SaveDialog with only the first selected thumb
                        count += 1
                    End If
                    ' Counting stops at two, which is enough to choose between the none, single
                    ' and multiple paths. With exactly one selected, selectedThumb is that thumb.
                    If count > 1 Then Exit For
                Next

                ' Nothing selected: only a notifier message is shown and no dialog opens.
                If count = 0 Then
                    GuiFactory.getInstance.getNotifier.showMessage(LocRM.GetString("noImageSelected"), " ", 5000)
                ElseIf count = 1 Then
                    saveDialog.Title = LocRM.GetString("SaveImage")
                    If saveDialog.ShowDialog() = DialogResult.OK Then
                        If isTicFile Then
                            selectedThumb.getImage.save(saveDialog.FileName)
                        Else
                            selectedThumb.getImage.getImageforExport(selectedThumb.Info).Save(saveDialog.FileName, saveFormat)
                        End If
                        GuiFactory.getInstance.Cursor = Cursors.Default
                        TicMessage.PopupMsgBox(LocRM.GetString("Saved"), 1000)
                    End If
                ElseIf count > 1 Then
                    'Show FolderBrowserDialog and FileDialog
                    folderDialog.ShowNewFolderButton = True
                    ' Multiple images: the user first picks a folder, then a file name in it, and
                    ' that name serves as the base for numbered files.
                    If DialogResult.OK = folderDialog.ShowDialog Then
                        saveDialog.Title = LocRM.GetString("SelectKeywordFilenameImageCollection")
                        saveDialog.InitialDirectory = folderDialog.SelectedPath
                        If saveDialog.ShowDialog() = DialogResult.OK Then
                            ' Repaints the main window after the dialogs close and before the
                            ' blocking save loop starts.
                            GuiFactory.getInstance.Refresh()
                            ' Resets count so numbering starts at 1 on the second pass.
                            count = 0
                            formatFileName(saveDialog.FileName, 1)
                            GuiFactory.getInstance.Cursor = Cursors.WaitCursor
                            ' Second pass saves every selected thumb under a numbered name. For
                            ' example, base "trip.jpg" with three selections gives trip_1.jpg,
                            ' trip_2.jpg and trip_3.jpg in panel order.
                            For Each thumb In GuiFactory.getInstance.getThumbPanel.Controls
                                If thumb.Selected Then
                                    count += 1
                                    If isTicFile Then
                                        thumb.getImage.save(Me.formatFileName(saveDialog.FileName, count))
                                    Else
                                        thumb.getImage.getImageforExport(thumb.Info).Save(Me.formatFileName(saveDialog.FileName, count), saveFormat)
                                    End If
                                End If
                            Next

                            GuiFactory.getInstance.Cursor = Cursors.Default
                            TicMessage.PopupMsgBox(LocRM.GetString("Saved"), 1000)

                        End If
                    End If
                End If
            End If
        Catch ex As System.Exception
            ' Restores the cursor that may have been left as WaitCursor, then shows one generic
            ' message for any failure in any of the three paths.
            GuiFactory.getInstance.Cursor = Cursors.Default
            MsgBox(LocRM.GetString("MsgImageSaveProb"), MsgBoxStyle.Exclamation, LocRM.GetString("MsgBoxStandardErrorHeader"))
        End Try
    End Sub
    Private Sub selectCurrent(ByVal sender As Object, ByVal e As EventArgs)
        ' Changes only this thumb's flag and does not call Refresh on the panel, unlike selectAll.
        thumb.Selected = True

    End Sub
    Private Sub deselectCurrent(ByVal sender As Object, ByVal e As EventArgs)
        thumb.Selected = False

    End Sub
    Private Sub selectAll(ByVal sender As Object, ByVal e As EventArgs)

        Dim thumb As ImageThumbnail
        For Each thumb In GuiFactory.getInstance.getThumbPanel.Controls
            thumb.Selected = True
        Next
        ' The panel is refreshed once after the loop, not once per thumbnail.
        GuiFactory.getInstance.getThumbPanel.Refresh()

    End Sub
    ''' <summary>
    ''' Removing a thumbnail from the panel's Controls collection is the whole deletion; layout is
    ''' tidied by the caller.
    ''' </summary>
    Private Sub delete(ByVal thumb As ImageThumbnail)
        GuiFactory.getInstance.getThumbPanel.Controls.Remove(thumb)
    End Sub
    ''' <summary>
    ''' This overload matches the EventHandler signature, so it is the one AddHandler binds to. It
    ''' confirms, removes this menu's thumb, then has the panel tidy its layout.
    ''' </summary>
    Private Sub delete(ByVal sender As Object, ByVal e As EventArgs)
        If Me.queryUser Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Me.delete(Me.thumb)
            GuiFactory.getInstance.getThumbPanel.tidyUp()
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub
    Private Sub deleteSelected(ByVal sender As Object, ByVal e As EventArgs)
        If Me.queryUser Then
            ' True deletes the selected thumbnails, while deleteUnselected passes False to delete
            ' the rest.
            GuiFactory.getInstance.getThumbPanel.deleteSelection(True)
        End If
    End Sub
    Private Sub deleteUnselected(ByVal sender As Object, ByVal e As EventArgs)
        If Me.queryUser Then
            GuiFactory.getInstance.getThumbPanel.deleteSelection(False)
        End If
    End Sub
    'Call method 5 times to try and account for multi-threading added complexity to thumbnail deletion
    Private Sub deleteAll(ByVal sender As Object, ByVal e As EventArgs)
        If Me.queryUser Then
            ' Runs clearCanvas five times with a 100 ms sleep after each, so the calling thread is
            ' blocked for about half a second in total.
            For index As Integer = 1 To 5
                GuiFactory.getInstance.clearCanvas()
                Thread.Sleep(100)
            Next
        End If
    End Sub
    Private Sub deselectAll(ByVal sender As Object, ByVal e As EventArgs)
        Dim thumb As ImageThumbnail
        ' Mirror of selectAll: clears every thumbnail's flag, then refreshes the panel once.
        For Each thumb In GuiFactory.getInstance.getThumbPanel.Controls
            thumb.Selected = False
        Next
        GuiFactory.getInstance.getThumbPanel.Refresh()
    End Sub

    Private Function queryUser() As Boolean
        ' DefaultButton2 makes No the default button, so pressing Enter does not confirm a
        ' deletion. Only an explicit Yes returns True.
        If MsgBoxResult.Yes = MsgBox(LocRM.GetString("QueryUserDeleteImage"), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, LocRM.GetString("ApplicationName")) Then
            Return True
        End If
        Return False
    End Function
End Class
