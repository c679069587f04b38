''' <summary>
''' About panel: the program's title, issue reference, release date, build and image versions,
''' and, where ShowLnkLicense is set, a link that opens the licence window.
''' </summary>
Public Class userAboutControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The labels and link are laid out once in New and never moved; linkLicense is WithEvents so
    ''' that linkLicense_LinkClicked can handle its clicks.
    ''' </summary>
    Private ReadOnly lblTitle As New Label
    Private ReadOnly lblDetails As New Label
    Private WithEvents linkLicense As New LinkLabel

    Private m_showLnkLicense As Boolean
    ''' <summary>
    ''' Backing fields for the four detail properties, all shown together in lblDetails; an unset
    ''' field is Nothing and joins the text as empty.
    ''' </summary>
    Private m_issueReference, m_releaseDate, m_buildVersion, m_imageVersion As String

    Public Sub New()
        MyBase.New()
        lblTitle.SetBounds(8, 8, 360, 24)
        lblTitle.Font = New Font("Tahoma", 12, FontStyle.Bold)
        lblDetails.SetBounds(8, 40, 360, 72)
        ' The link sits at 116, just below lblDetails, which ends at 40 + 72 = 112.
        linkLicense.SetBounds(8, 116, 200, 18)
        linkLicense.Text = "Software Disclaimer"
        ' Hidden until ShowLnkLicense is set True.
        linkLicense.Visible = False
        Controls.AddRange(New Control() {lblTitle, lblDetails, linkLicense})
    End Sub

    Public Property Title() As String
        Get
            Return lblTitle.Text
        End Get
        Set(ByVal Value As String)
            lblTitle.Text = Value
        End Set
    End Property

    Public Property issueReference() As String
        Get
            Return m_issueReference
        End Get
        Set(ByVal Value As String)
            m_issueReference = Value
            ' Each detail setter rebuilds the whole text, so the four can be set in any order.
            showDetails()
        End Set
    End Property

    Public Property releaseDate() As String
        Get
            Return m_releaseDate
        End Get
        Set(ByVal Value As String)
            m_releaseDate = Value
            showDetails()
        End Set
    End Property

    Public Property buildVersion() As String
        Get
            Return m_buildVersion
        End Get
        Set(ByVal Value As String)
            m_buildVersion = Value
            showDetails()
        End Set
    End Property

    Public Property ImageVersion() As String
        Get
            Return m_imageVersion
        End Get
        Set(ByVal Value As String)
            m_imageVersion = Value
            showDetails()
        End Set
    End Property

    ''' <summary>
    ''' Whether the licence link can be clicked.
    ''' </summary>
    Public Property lnkLicense() As Boolean
        Get
            ' Separate from ShowLnkLicense: this only enables or disables the link, which may
            ' still be hidden.
            Return linkLicense.Enabled
        End Get
        Set(ByVal Value As Boolean)
            linkLicense.Enabled = Value
        End Set
    End Property

    Public Property ShowLnkLicense() As Boolean
        Get
            Return m_showLnkLicense
        End Get
        Set(ByVal Value As Boolean)
            m_showLnkLicense = Value
            ' Keeps the stored flag and the link's visibility the same.
            linkLicense.Visible = Value
        End Set
    End Property

    Private Sub showDetails()
        ' Four lines, one per field, in a fixed order.
        lblDetails.Text = "Issue: " & m_issueReference & vbCrLf & "Released: " & m_releaseDate & vbCrLf &
            "Build version: " & m_buildVersion & vbCrLf & "Image version: " & m_imageVersion
    End Sub

    Private Sub linkLicense_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles linkLicense.LinkClicked
        Dim frm As New frme2vLicense
        ' Modal: returns only when the licence window closes.
        frm.ShowDialog(Me)
    End Sub

End Class
