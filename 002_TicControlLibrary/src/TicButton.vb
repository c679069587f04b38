' Button that can show a balloon tip on request. The caption and body are kept in two string
' properties and are read only when showBalloonHelp builds a new balloon, so they must be set
' before that call.
Imports System.Windows.Forms
Imports System.Drawing

Public Class TicButton
    Inherits System.Windows.Forms.Button

    Private balHelp As Balloon.NET.Hooks.WindowsHook
    Private bal As Balloon.NET.BalloonHelp

    Private m_balloonTitle, m_balloonContent As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Property BalloonTitle() As String
        Get
            Return m_balloonTitle
        End Get
        Set(ByVal Value As String)
            m_balloonTitle = Value
        End Set
    End Property

    Property BalloonContent() As String
        Get
            Return m_balloonContent
        End Get
        Set(ByVal Value As String)
            m_balloonContent = Value
        End Set
    End Property

    Sub showBalloonHelp()
        Dim bal As New Balloon.NET.BalloonHelp
        With bal
            .ShowCloseButton = False
            .CloseOnDeactivate = True
            ' The balloon closes itself after 8000 ms. It also closes when its window loses
            ' activation or is clicked.
            .Timeout = 8000
            .EnableTimeout = True
            .Caption = m_balloonTitle
            .Content = m_balloonContent
            .CloseOnMouseClick = True
            ' The first image in the image list becomes the icon, and the bitmap is disposed once
            ' the icon has been made.
            Using iconBitmap As System.Drawing.Bitmap = CType(Me.imageListTicButton.Images(0), System.Drawing.Bitmap)
                .Icon = IconHandle.iconFrom(iconBitmap)
            End Using
            .ShowBalloon(Me)
        End With
    End Sub

End Class
