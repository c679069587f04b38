' Shows product title, issue reference, release date and build version through an about control,
' either as a borderless splash without the license link or as a fixed dialog with it. Load starts
' a timer. mainGuiReady then keeps a splash up for at least three seconds after Load before
' closing it. The issue reference is also readable from outside through a property.
Imports TicControlLibrary
Imports TicThreading
Imports Utilities
Public Class frmAbout

    Public Sub New(ByVal isSplash As Boolean)
        MyBase.new()

        ' Stored before InitializeComponent; Load reads it later to choose the border style and
        ' whether the license link shows.
        Me.isSplash = isSplash

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Set the title.
        Me.aboutControl.Title = "Argus® 4 Customer Software"

        ' Set the SAP issue reference.
        Me.aboutControl.issueReference = CUSTOMER_SAP_ISSUE

        ' Set the GUI release date.
        Me.aboutControl.releaseDate = CUSTOMER_GUI_RELEASE_DATE

    End Sub

    Private isSplash As Boolean
    Const CUSTOMER_SAP_ISSUE As String = "DAS709961AG-9"
    Const CUSTOMER_GUI_RELEASE_DATE As String = "11th January 2011"
    Dim timer As New TicTimer
    Private m_MainProgramReady As Boolean = False
    Private LocRM As New Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly)
    Friend WithEvents ToolTip As New System.Windows.Forms.ToolTip

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.aboutControl.buildVersion = Version.getGUIVersion.ToString
        ' Always produces the text "v0.1".
        Me.aboutControl.ImageVersion = "v" + 0.ToString + "." + 1.ToString

        If isSplash Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            Me.aboutControl.ShowLnkLicense = False
        Else
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False

            Me.aboutControl.ShowLnkLicense = True
        End If
        ' Started at the end of Load, so the three-second minimum in mainGuiReady counts from when
        ' the form was loaded.
        timer.start()
    End Sub

    Public Sub mainGuiReady()
        ' Sleep below blocks this thread, so the form is repainted first to stay visible while
        ' waiting.
        Me.Refresh()
        ' For example, 1200 ms elapsed gives a sleep of 1800 ms; at 3000 ms or more there is no
        ' wait. The difference is under 3000, so CInt cannot overflow.
        Dim elapsed As Long = timer.getElaspedTimeinMilliSec
        If elapsed < 3000 Then
            System.Threading.Thread.Sleep(CInt(3000 - elapsed))
        End If

        Me.Close()
    End Sub

    Private Sub panelVellatix_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        System.Diagnostics.Process.Start("www.camera-maker.example")

    End Sub

    Public ReadOnly Property issueReference() As String
        Get
            Return CUSTOMER_SAP_ISSUE
        End Get
    End Property
End Class
