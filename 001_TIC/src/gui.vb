' Partial Windows Forms class for the main form. It declares the designer-managed controls and
' menu items, along with the form's state for image downloads and the flash-format progress
' display (progress bar, info label, cancel link, timer and status bar children). It also holds a
' shared working directory, exposed read-only to other code. The constructor loads language data,
' builds the controls, and then keeps the form hidden.
Imports TicControlLibrary
Imports System.IO

Partial Public Class gui
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit dispose, not during finalization,
        ' because other managed objects may already be gone by then.
        If disposing Then
            ' The container stays Nothing if no component was ever registered with it, so it is
            ' checked before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form's Dispose runs in both cases, so the window's resources are released
        ' whether or not managed cleanup ran.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Container that the designer code registers disposable components with; Dispose above
    ''' releases it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents on each control lets methods of this class attach to their events through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents imgToolbarList As System.Windows.Forms.ImageList
    Friend WithEvents ticMainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents mItmEnableLog As System.Windows.Forms.MenuItem
    Friend WithEvents mItmSetDateTime As System.Windows.Forms.MenuItem
    Friend WithEvents statusBarCancel As System.Windows.Forms.StatusBarPanel
    Friend WithEvents mItmStatusReport As System.Windows.Forms.MenuItem
    Friend WithEvents btnFormatFlash As System.Windows.Forms.Button
    Friend WithEvents mItmErrorLookUp As System.Windows.Forms.MenuItem
    Friend WithEvents statusBarProgInfo As System.Windows.Forms.StatusBarPanel
    Friend WithEvents mItmRemoteControl As System.Windows.Forms.MenuItem
    Friend WithEvents mItmSplash As System.Windows.Forms.MenuItem
    Friend WithEvents mItmEngineering As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem43 As System.Windows.Forms.MenuItem
    Friend WithEvents mItmDisplaySettings As System.Windows.Forms.MenuItem
    Friend WithEvents menuCamera As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents mItmProduction As System.Windows.Forms.MenuItem
    Friend WithEvents mItmFactory As System.Windows.Forms.MenuItem
    Friend WithEvents mItmInfo As System.Windows.Forms.MenuItem
    Friend WithEvents imageList As System.Windows.Forms.ImageList
    Friend WithEvents statusBar As System.Windows.Forms.StatusBar
    Friend WithEvents statusBarConnectInfo As System.Windows.Forms.StatusBarPanel
    Friend WithEvents notifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents imgControlPanel As System.Windows.Forms.Panel
    Friend WithEvents btnGetAllImg As System.Windows.Forms.Button
    Friend WithEvents statusBarProgress As System.Windows.Forms.StatusBarPanel
    Friend WithEvents btnGetCurrentImg As System.Windows.Forms.Button
    Friend WithEvents imgNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents btnDelAll As System.Windows.Forms.Button
    Friend WithEvents backPanel As System.Windows.Forms.Panel
    Friend WithEvents btnLiveCam As System.Windows.Forms.Button
    Friend WithEvents btnNextImg As System.Windows.Forms.Button
    Friend WithEvents btnPrevImg As System.Windows.Forms.Button
#End Region

#Region "Class Members"

    Private Const MAXIMUM_IMAGES As Integer = 100

    ''' <summary>
    ''' Looks up resources named TIC.LanguageStrings in the assembly that contains TIC.gui, which is
    ''' this form's own assembly.
    ''' </summary>
    Private LocRM As New Resources.ResourceManager("TIC.LanguageStrings", GetType(TIC.gui).Assembly)
    Private canvasErrorTitle As String
    Private canvasErrorMsg As String

    Private savedthumbs As New ThumbnailPanel

    Private language As New Language()

    Private frmEngineering As frmEngineering = Nothing
    Private frmViewLog As frmViewLog = Nothing
    Private trayNotifier As New Notify()

    ' Flash format dialog box components
    Private progressBar As New ProgressBar
    Private progInfo As New Label
    ''' <summary>
    ''' WithEvents lets the cancel link's click be handled with a Handles clause, like the designer
    ''' controls.
    ''' </summary>
    Private WithEvents cancel As New System.Windows.Forms.LinkLabel
    Private formatTimer As TicTimer

    ''' <summary>
    ''' Status bar children grouped for the progress display: the bar, its text, and the cancel
    ''' text.
    ''' </summary>
    Friend sbcProgressBar As StatusBarChild    ' progress bar
    Friend sbcProgInfo As StatusBarChild       ' progress text
    Friend sbcProgCancel As StatusBarChild     ' "Cancel" text

    Private singleImageDownload As Boolean        ' Set if downloading a single image, as opposed to all images.

    ' For downloading all images
    Private progressTotal, progressCurrent As Integer    ' total and current image

    Private frmRemoteControl As frmRemoteControl

    ''' <summary>
    ''' Shared, so every gui instance reads the same directory; the property below is the only read
    ''' path shown.
    ''' </summary>
    Private Shared m_workingDir As String

    ''' <summary>
    ''' Parameterless delegates are created once per form instance so they can be reused, for
    ''' example with Control.Invoke.
    ''' </summary>
    Private callUpdateDisplayPanel As New MethodInvoker(AddressOf UpdateDisplayPanel)
    Private callClearDisplayPanel As New MethodInvoker(AddressOf ClearDisplayPanel)
#End Region

    ' working directory: where image files are stored
    Public Shared ReadOnly Property WorkingDir() As String
        Get
            ' Returns Nothing until m_workingDir has been assigned.
            Return m_workingDir
        End Get
    End Property

#Region "Constructor"
    Public Sub New()
        ' Runs the Form base constructor before any of this form's setup.
        MyBase.New()

        ' Language data is loaded before InitializeComponent, so it is already in place while the
        ' controls are being created.
        language.load()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'This form should start off hidden, the splash screen is shown in the Tic.run function
        Visible = False
        'Add any initialization after the InitializeComponent() call
        panelDisplay.AllowDrop = True

    End Sub

#End Region

End Class
