' Shows the camera's focus (MTF) reading to an operator and records a pass or fail verdict.
' Loading the form turns the camera's production test modes on, and closing it turns them off, so
' the reading is visible only while the form is open. The Pass and Fail buttons set the shared
' result flag and close the form, which then triggers removal of the reading.
Imports Utils.CmdLine
Imports TicThreading

Partial Public Class frmProductionMeasureFocusTest

    ''' <summary>
    ''' Verdict read through TestResult; it starts False and only the Pass button sets it True.
    ''' </summary>
    Private m_pass As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public ReadOnly Property TestResult()
        Get
            Return m_pass
        End Get
    End Property

    Private Sub frmMeasureFocus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        initialiseMTF()
    End Sub
    Private Sub frmMeasureFocus_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        removeMTF()
    End Sub

    Private Sub initialiseMTF()
        'set production mode on the camera
        Try
            Cursor = Cursors.WaitCursor
            TicMessage.PopupMsgBox("Attempting to show MTF Reading...", 1000)
            ' The first argument True turns on the production test mode that displays the MTF
            ' reading.
            Notify.TicCmdObj.setProductionTestModes(True, False)
            TicMessage.PopupMsgBox("MTF Reading now visible.", 1000)
            Cursor = Cursors.Default
        Catch ex As TIC.SiLabsException
            Cursor = Cursors.Default
            TicMessage.PopupErrorMsgBox("Failed to show MTF Reading", 1000)
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, "Error")
            m_pass = False
            Me.Close()
        End Try
    End Sub

    Public Sub removeMTF()
        'set production mode off on the camera
        Try
            Cursor = Cursors.WaitCursor
            TicMessage.PopupMsgBox("Attempting to remove MTF Reading...", 1000)
            Notify.TicCmdObj.setProductionTestModes(False, False)
            TicMessage.PopupMsgBox("MTF Reading now removed.", 1000)
            Cursor = Cursors.Default
        Catch ex As TIC.SiLabsException
            Cursor = Cursors.Default
            TicMessage.PopupErrorMsgBox("Failed to remove MTF Reading", 1000)
            ' This runs on close, so failing to switch the mode off marks the test as failed even
            ' after Pass was clicked.
            m_pass = False
        End Try
    End Sub

    Private Sub btnPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPass.Click
        m_pass = True
        Me.Close()
    End Sub

    Private Sub btnFail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFail.Click
        m_pass = False
        Me.Close()
    End Sub
End Class
