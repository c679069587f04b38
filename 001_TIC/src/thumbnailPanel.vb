Imports System.IO
Imports TicThreading
Imports System.Reflection
Imports System.Resources

Partial Public Class ThumbnailPanel
    Inherits Panel

#Region "Threading and Multithreading Events and Methods"
    Private WithEvents singleImageWorker As BackgroundWorker


    Private WithEvents multiImageWorker As BackgroundWorker

#End Region

#Region " Constructors "
    Dim numPics As Integer
    Dim image As ImageThumbnail
    Dim imageList As New ArrayList

#Region " public constructors "


    Public Sub New(ByVal cmd As TicCommands)
        MyBase.new()
        Me.Size = New Size(1000, 1000)
    End Sub


    Public Sub New()
        MyBase.new()
        Me.Size = New Size(800, 600)
    End Sub

#End Region

#End Region

#Region " Properties "


    Public ReadOnly Property GetImage() As ImageThumbnail
        Get
            Return Me.image
        End Get
    End Property


#End Region

#Region " public methods "
    Dim remoteControlImage As Boolean
    Dim language As New Language
    Dim LocRM As New ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly) 'init resource Manager again


    Public Sub getSingleThumbnail(ByVal imgNum As Integer, ByVal remoteControlImage As Boolean)
        ' The flag is kept in a field so that onSingleRunWorkerCompleted knows where to send the
        ' finished picture.
        Me.remoteControlImage = remoteControlImage
        If singleImageWorker Is Nothing Then
            singleImageWorker = New BackgroundWorker
            singleImageWorker.WorkerReportsProgress = True
            singleImageWorker.WorkerSupportsCancellation = True
        End If
        ' RunWorkerAsync throws InvalidOperationException if this worker is still busy with an
        ' earlier request.
        singleImageWorker.RunWorkerAsync(imgNum)
    End Sub

    Public Sub getAllThumbnails()
        If multiImageWorker Is Nothing Then
            multiImageWorker = New BackgroundWorker
            multiImageWorker.WorkerReportsProgress = True
            multiImageWorker.WorkerSupportsCancellation = True
        End If
        multiImageWorker.RunWorkerAsync()
    End Sub

    Public Sub cancel(ByVal singleImage As Boolean)
        If singleImage Then
            singleImageWorker.CancelAsync()
        Else : multiImageWorker.CancelAsync()
        End If
    End Sub
#End Region

#Region " provate methods"

#Region " single image download "
    Private Sub singleDownload(ByVal imgNum As Integer)
        language.load()

        ' This runs on the worker thread, so the window is changed on the UI thread that owns it.
        GuiFactory.getInstance().Invoke(New MethodInvoker(Sub()
            GuiFactory.getInstance().EnableCameraFeatures(False, True)
            GuiFactory.getInstance.getCancelLink.Visible = False
            GuiFactory.getInstance().setCursor(Cursors.WaitCursor)
            GuiFactory.getInstance().getProgressBar().Visible = True
        End Sub))
        ' image is cleared first, so a failed getPicture leaves Nothing behind and no stale
        ' picture. The completed handler adds image only when there was no error.
        Me.image = Nothing
        ' The progress value carries the picture number, not a percentage. onSingleProgressChanged
        ' shows it as text.
        singleImageWorker.ReportProgress(imgNum)
        Notify.TicCmdObj.isDSPReady()

        ' image is a field shared with the completed handler, which adds it to the panel on the UI
        ' thread.
        Me.image = New ImageThumbnail(Notify.TicCmdObj.getPicture(imgNum), False)

    End Sub
#End Region

#Region " full download "

    Private Sub fullDownload(ByVal e As DoWorkEventArgs)
        'retry counter; count an exception inside the download code as a retry
        Dim retry As Integer = 0

        language.load()

        ' This runs on the worker thread, so the window is changed on the UI thread that owns it.
        GuiFactory.getInstance().Invoke(New MethodInvoker(Sub()
            GuiFactory.getInstance().EnableCameraFeatures(False, True)
            GuiFactory.getInstance().getCancelLink.Visible = True
            GuiFactory.getInstance().setCursor(Cursors.WaitCursor)
        End Sub))

        'report progress to progress bar control
        numPics = Notify.TicCmdObj.getnumPics()

        Dim firstPic As Integer = 1


        ' Camera pictures are numbered from 1. If numPics is 0 or less, the loop does not run.
        For i As Integer = firstPic To numPics


            Try

                'If Cancel Async pending quit thread and end routine
                If multiImageWorker.CancellationPending Then
                    e.Cancel = True
                    Exit For
                End If

                Me.image = Nothing

                ' e.ProgressPercentage here is the picture number i and goes from 1 to numPics. It
                ' is shown as "i of numPics".
                multiImageWorker.ReportProgress(i)

                Notify.TicCmdObj.isDSPReady()

                GuiFactory.getInstance().Invoke(New MethodInvoker(Sub() GuiFactory.getInstance().getProgressBar().Visible = True))
                'Download Images
                Me.image = New ImageThumbnail(Notify.TicCmdObj.getPicture(i), False)
                'Results returned in Me.image

                'Add image to thumbnail panel
                add(image)

                multiImageWorker.ReportProgress(i)
                'Family of Methods which modify GUI 
                'again need to cross thread.


            Catch ex As Exception
                If retry < 3 Then
                    retry += 1
                    ' Stepping i back repeats the same picture on the next pass. retry is never
                    ' reset, so the three retries are shared by the whole download, not given to
                    ' each picture. A fourth failure rethrows, ends the loop and reaches
                    ' onMultiRunWorkerCompleted as e.Error.
                    i -= 1
                Else
                    Throw New Exception(ex.ToString)
                End If

            End Try

        Next

    End Sub
#End Region

    Private Sub onSingleDoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) _
    Handles singleImageWorker.DoWork

        'Query Arguements passed to AsynchOp via RunAsync Event
        Dim connectionArgs As Integer = CInt(e.Argument)

        'Call Single image download method
        singleDownload(connectionArgs)

    End Sub

    Private Sub onMultiDoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) _
      Handles multiImageWorker.DoWork
        fullDownload(e)
    End Sub

    Private Sub onSingleRunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) _
    Handles singleImageWorker.RunWorkerCompleted

        'Revert Cursor
        GuiFactory.getInstance().setCursor(Cursors.Default)
        GuiFactory.getInstance().getCancelLink.Visible = False

        GuiFactory.getInstance().EnableCameraFeatures(True, True)


        If Not e.Error Is Nothing Then
            MessageBox.Show(e.Error.Message)

        ElseIf e.Cancelled Then

            MessageBox.Show("Cancelled")
        Else
            'Add image to thumbnail panel
            add(image)
            ' A picture requested for the remote control goes to that view instead of the main
            ' display.
            If remoteControlImage Then
                GuiFactory.getInstance().getRemoteControl().initialisePic(image)
            Else
                'Notify GUI that connection completed Ok
                'The following methods modify the GUI by
                'calling methods which marshal the call 
                'across threads if necessary.
                GuiFactory.getInstance().updateDisplay()

            End If

            GuiFactory.getInstance().getProgInfoBar().Text = ""
            GuiFactory.getInstance().getProgressBar().Visible = False
            GuiFactory.getInstance().getProgInfoBar().Refresh()

        End If

    End Sub
    Private Sub onMultiRunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) _
      Handles multiImageWorker.RunWorkerCompleted

        'Revert Cursor
        GuiFactory.getInstance().setCursor(Cursors.Default)
        GuiFactory.getInstance().getCancelLink.Visible = False
        GuiFactory.getInstance().EnableCameraFeatures(True, True)
        If Not e.Error Is Nothing Then
            MessageBox.Show(e.Error.Message)

        ElseIf e.Cancelled Then

            MessageBox.Show("Cancelled")
        Else
            GuiFactory.getInstance().updateDisplay()
            GuiFactory.getInstance().getProgInfoBar().Text = ""
            GuiFactory.getInstance().getProgressBar().Visible = False
            GuiFactory.getInstance().getProgInfoBar().Refresh()
        End If


    End Sub
    Private Sub onSingleProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) _
    Handles singleImageWorker.ProgressChanged


        'display current image number in information bar.
        GuiFactory.getInstance().getProgInfoBar().Text = LocRM.GetString("DownloadingPicture") + " " + e.ProgressPercentage.ToString
        GuiFactory.getInstance().getProgInfoBar().Refresh()
    End Sub
    Private Sub onMultiProgressChanged(ByVal sender As Object, ByVal e As ProgressChangedEventArgs) _
  Handles multiImageWorker.ProgressChanged

        'The following methods modify the GUI by
        'calling methods which marshal the call 
        'across threads.

        'display current image number in information bar.
        GuiFactory.getInstance().getProgInfoBar().Text = LocRM.GetString("DownloadingPicture") + " " + _
                                                         e.ProgressPercentage.ToString + " " + LocRM.GetString("Of") + " " + numPics.ToString

        GuiFactory.getInstance().getProgInfoBar().Refresh()


    End Sub
    Public Class imageChronologicalOrder
        Implements IComparer
        Private usDateFormat As Boolean
        Public Sub New(ByVal DateFormat As Boolean)
            usDateFormat = DateFormat
        End Sub
        ''' <summary>
        ''' x and y are used late bound through getImage, so every item in the sorted list must
        ''' expose getImage().Header.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            'sort them chronologically based upon dateyear etc.
            '0   x=y
            '-ve x<y
            '+ve x>y
            Dim xDay, xMonth As Integer
            ' With the US date format the header fields are read the other way round: DateMonths
            ' becomes the day and DateDays the month. A value outside the calendar range makes the
            ' DateTime constructor throw, and that fails the whole Sort.
            If usDateFormat = True Then
                xDay = CType(x.getImage.Header.DateMonths, Integer)
                xMonth = CType(x.getImage.Header.DateDays, Integer)
            Else
                xDay = CType(x.getImage.Header.DateDays, Integer)
                xMonth = CType(x.getImage.Header.DateMonths, Integer)
            End If

            Dim xDate As DateTime = New DateTime(CType(x.getImage.Header.DateYears, Integer), _
                                                 xMonth, xDay, _
                                                 CType(x.getImage.Header.TimeHours, Integer), _
                                                 CType(x.getImage.Header.TimeMin, Integer), _
                                                 CType(x.getImage.Header.TimeSecs, Integer))
            If usDateFormat = True Then
                xDay = CType(y.getImage.Header.DateMonths, Integer)
                xMonth = CType(y.getImage.Header.DateDays, Integer)
            Else
                xDay = CType(y.getImage.Header.DateDays, Integer)
                xMonth = CType(y.getImage.Header.DateMonths, Integer)
            End If
            Dim yDate As DateTime = New DateTime(CType(y.getImage.Header.DateYears, Integer), _
                                                 xMonth, xDay, _
                                                 CType(y.getImage.Header.TimeHours, Integer), _
                                                 CType(y.getImage.Header.TimeMin, Integer), _
                                                 CType(y.getImage.Header.TimeSecs, Integer))

            Return xDate.CompareTo(yDate)
        End Function
    End Class

#End Region

#Region " public delegates "
    Public Delegate Sub addImageCallBack(ByVal image As ImageThumbnail)
#End Region

#Region " Local constants "

    Private Const IMAGE_VERSION_OK As Integer = 0
    Private Const IMAGE_VERSION_OLD As Integer = 1
    Private Const IMAGE_VERSION_NEW As Integer = 2

#End Region

#Region " Public methods "
    'returns the number of images in the folder
    Public Function createFromFolder(ByVal path As String, ByRef imgFormatOK As Boolean) As Integer

        'no files counted count = 0
        Dim count As Integer = 0

        ' This local list hides the imageList field, so nothing is kept after the call returns.
        Dim imageList As New ArrayList

        Dim fileName As String
        'path directoy is scanned for all .tic files


        Dim imageVersionState As Integer

        ' With a three-letter extension, the Windows pattern "*.tic" also matches longer
        ' extensions that begin with .tic.
        Dim tif As String() = Directory.GetFiles(path, "*.tic")

        'since there are no old images allow for all files
        imgFormatOK = True

        'for all files in the folder.
        For Each fileName In tif

            'increment counter
            count += 1

            'create new fitImage.
            Dim fimage As TicImage = New TicImage(fileName.ToString)

            imageVersionState = determineVersionCompatibility(fimage)

            'This imageList is only used for sorting before adding the thumbnail to
            'the thumbpanel
            imageList.Add(New ImageThumbnail(fimage, False))

            '//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            'This is to remove the dialog that warns of opening at least one out of format TIC file, thereby allowing the image
            'to open even if out of date
            ''//////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
            If imgFormatOK = True And (imageVersionState = IMAGE_VERSION_OLD Or imageVersionState = IMAGE_VERSION_NEW) Then
                ' One old or new file is enough to report false. Every file is still loaded and
                ' counted either way.
                imgFormatOK = False
            End If

            'Update Progress bar
            GuiFactory.getInstance().getProgressBar().PerformStep()
        Next

        ' The files are sorted by capture time before they reach the panel, so the panel fills in
        ' date order instead of directory order.
        imageList.Sort(New imageChronologicalOrder(getDateformat))

        For Each thumb As ImageThumbnail In imageList
            ' add to the flow layout panel.
            add(thumb)
        Next

        Return count

    End Function

    'returns the number of .tic files in the folder
    Public Function getNumTICFilesinFolder(ByVal path As String) As Integer

        'path directoy is scanned for all .tic files
        Dim tif As String() = Directory.GetFiles(path, "*.tic")

        ' Only the top folder is searched, with the same pattern as createFromFolder. This count
        ' matches the number that createFromFolder returns for the same folder.
        Return tif.Length
    End Function


    'creates only one thumbnail from a single .tic file, returning the image format version state
    Public Function createFromFile(ByVal path As String) As Integer

        Dim panellmages As Control.ControlCollection = New Control.ControlCollection(Me)

        'create new fitImage.
        Dim fImage As TicImage = New TicImage(path)

        ' add to the flow layout panel.
        add(New ImageThumbnail(fImage, False))

        ' The thumbnail is added whatever the version state. The state is only passed back to the
        ' caller.
        Return (determineVersionCompatibility(fImage))

    End Function
#End Region

    'Determines whether the image header is of an older or newer version than the currently supported header.
    'This function  uses virtual constants as if they were declared as enumerations.
    Public Function determineVersionCompatibility(ByVal image As TicImage) As Integer


        ' Only issue 0.1 counts as supported. For example, 0.0 or any negative major issue is OLD,
        ' and 0.2 or 1.0 is NEW.
        If image.MajorIssue < 0 Or (image.MajorIssue = 0 And image.MinorIssue < 1) Then

            Return IMAGE_VERSION_OLD

        ElseIf image.MajorIssue > 0 Or (image.MajorIssue = 0 And image.MinorIssue > 1) Then

            Return IMAGE_VERSION_NEW

        Else

            Return IMAGE_VERSION_OK

        End If

    End Function

#Region " Add image to Thumbnail Panel "
    Private Sub add(ByVal pic As ImageThumbnail)
        'do the threadsafe code here
        Dim me_ As System.ComponentModel.ISynchronizeInvoke = Me
        ' fullDownload calls add from the worker thread, so the call is passed to the UI thread
        ' with Invoke and then runs this same method there.
        If me_.InvokeRequired Then
            'create a call back
            Dim d As New addImageCallBack(AddressOf add)
            Me.Invoke(d, New Object() {pic})
        Else
            'add normally
            Dim thumbCount As Integer = Controls.Count
            ' Grid of four columns, 205 px apart with a 15 px left margin, and rows 225 px high.
            ' The slot comes from the current control count. For example, with 5 thumbnails
            ' already present the next one goes to left = 1*205+15 = 220 and top = 1*225 = 225,
            ' and the panel grows to 225+225 = 450 px.
            Dim left As Integer = (thumbCount Mod 4) * 205 + 15
            Dim top As Integer = CInt(Math.Floor(thumbCount / 4) * 225)
            pic.Location = New Point(left, top)
            Controls.Add(pic)
            ' The panel is always at least one row high, even for the first thumbnail.
            If top < 225 Then
                Me.Size = New Size(880, 225)
            Else
                Me.Size = New Size(880, top + 225)
            End If
        End If

    End Sub
#End Region

    'sort images chronologically.
    'begin busy crusor
    Public Sub chronologicalSort()
        Dim sortedImages As New ArrayList
        Cursor.Current = Cursors.WaitCursor

        'copy the picture objects from the panel into the sortedImages arraylist.
        For Each imageThumbnail As ImageThumbnail In Controls

            sortedImages.Add(imageThumbnail)
        Next

        ' Thumbnails are copied out first because Clear empties Controls. After that, add places
        ' each one from slot 0 again, in the new order.
        Controls.Clear()

        'sort the list of images chronologically.
        sortedImages.Sort(New imageChronologicalOrder(getDateformat))

        'Pull out images frome sorted list, & place on panel.
        For Each thumbnail As ImageThumbnail In sortedImages
            add(thumbnail)
        Next
        Cursor.Current = Cursors.Default
    End Sub

    'Organise images on panel so that all gaps are removed
    Public Sub tidyUp()

        ' The current order is kept. Only the positions are recomputed, so any gaps are closed.
        Dim sortedImages As New ArrayList

        ' sortedImages = copy all image from Thumbpanlist
        For Each imageThumbnail As ImageThumbnail In Controls
            ' add image to end of sortedImages
            sortedImages.Add(imageThumbnail)
        Next

        ' clear thumb panel
        Controls.Clear()

        ' add images from sortedImages to thumbpanel overwriting gaps
        For Each thumbnail As ImageThumbnail In sortedImages
            add(thumbnail)
        Next

    End Sub


    'Disposes of Images Drawn on the Thumbnail Panel.
#Region " Clear All Thumbnails "
    ''' <summary>
    ''' The thumbnails release their image data but stay on the panel. The progress bar gets one
    ''' step per thumbnail.
    ''' </summary>
    Public Sub clear()

        'Clear out Old Images
        GuiFactory.getInstance().getProgressBar().Value = 0
        GuiFactory.getInstance().getProgressBar().Maximum = Controls.Count

        'loop to remove old images.
        For Each thisImage As ImageThumbnail In Controls
            'Dispose of images in the image Thumbnail.
            thisImage.clear()
            'Update Progress bar
            GuiFactory.getInstance().getProgressBar().PerformStep()
        Next

    End Sub
#End Region

    Public Function deleteThumbnail(ByVal thumbToDelete As ImageThumbnail) As Boolean
        Controls.Remove(thumbToDelete)
    End Function

    Public Sub deleteSelection(ByVal deleteSelectionType As Boolean)
        ' The counts and the type tests read the panel from GuiFactory, while Dispose reads
        ' Me.Controls.
        Dim numPicts As Integer = GuiFactory.getInstance().getThumbPanel().Controls.Count
        Dim index As Integer = 0

        'for all images on the panel
        While index < numPicts
            'test if the image is one that's selected
            If TypeOf GuiFactory.getInstance().getThumbPanel().Controls.Item(index) Is TIC.ImageThumbnail Then
                Dim tempImageThumbnail As ImageThumbnail = CType(GuiFactory.getInstance().getThumbPanel().Controls.Item(index), ImageThumbnail)
                'remove it from the panel.
                'if it's no longer selected move on to the next image
                If tempImageThumbnail.Selected = deleteSelectionType Then
                    ' Disposing the thumbnail removes it from Controls and shifts the later
                    ' indexes down. That is why the count is read again and the scan starts over
                    ' from 0.
                    Me.Controls.Item(index).Dispose()

                    'reset the size of the picture array and the counter
                    numPicts = GuiFactory.getInstance.getThumbPanel().Controls.Count
                    index = 0
                Else
                    'otherwise move on
                    index = index + 1
                End If
            End If

        End While

        'loop to clear up 
        For [Iterator] As Integer = 1 To 5
            GC.Collect()
        Next

        'tidy up so that no gaps are left on the Thumbnail Panel
        GuiFactory.getInstance().getThumbPanel().tidyUp()

    End Sub

#Region " Disable the Remaining Viewing Features "
    Public Function imageCount() As Integer

        Dim numPicts As Integer = GuiFactory.getInstance().getThumbPanel().Controls.Count

        Return numPicts
    End Function
#End Region

    Private Function getDateformat() As Boolean
        Dim socialConv As String
        Dim displaySettings As New DisplaySettings
        ' Without a camera the date order comes from the PC culture, where only en-US and en-CA
        ' count as US. With a camera connected, the camera's own display setting decides.
        If ConnectionState.CurrentState = ConnectionState.State.disconnected Then
            socialConv = Convert.ToString(Globalization.CultureInfo.CurrentCulture)
            If socialConv = "en-US" Or socialConv = "en-CA" Then
                Return True
            Else
                Return False
            End If
        Else
            displaySettings = Notify.TicCmdObj.getDisplaySettings(True)
            If displaySettings.DateFormatUS = True Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

End Class
