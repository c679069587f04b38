Imports System.ComponentModel
Imports System.IO
Imports System.Text
Public Class frmViewLog

    'Variables
    Dim firstLoad As Boolean = True
    ''' <summary>
    ''' The file name is joined to gui.WorkingDir with a backslash, so WorkingDir must not end with
    ''' one.
    ''' </summary>
    Const LOG_FILE As String = "log.txt"
    Private LocRM As System.Resources.ResourceManager = New System.Resources.ResourceManager("TIC.LanguageStrings", GetType(gui).Assembly) ' Added for localisation

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.ContextMenu = logMenu
    End Sub

    Public Sub showLog()
        txtLog.Font = New Font("Courier New", 12.0F, FontStyle.Regular)
        Try
            ' A missing file is handled here (Mono raises IOException for it, FileNotFoundException
            ' is one). Any other error from LoadFile reaches the caller.
            txtLog.LoadFile(gui.WorkingDir & "\" & LOG_FILE, RichTextBoxStreamType.PlainText)
        Catch ex As System.IO.IOException
            'if log file can't be found create one and open it.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' createLog runs before the second LoadFile, which re-reads the same path.
            Log.createLog()
            txtLog.LoadFile(gui.WorkingDir & "\" & LOG_FILE, RichTextBoxStreamType.PlainText)
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub frmViewLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'perform translation
        mItmSave.Text = LocRM.GetString("mnuFileSaveAs")
        mItmClear.Text = LocRM.GetString("mItmClear")

        showLog()
    End Sub

    Private Sub mItmClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmClear.Click
        ' The form reloads straight after clearing, so the window shows the emptied file rather
        ' than the old text.
        Log.clear()
        showLog()
        Me.Refresh()
    End Sub

    Private Sub txtLog_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLog.MouseUp
        System.Windows.Forms.Cursor.Current = Cursors.Arrow
        If e.Button = MouseButtons.Right Then
            ' The point is relative to txtLog, so the menu opens where the right click happened.
            logMenu.Show(txtLog, New Point(e.X, e.Y))
        End If
    End Sub

    Private Sub txtLog_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLog.GotFocus
        ' The log is reread every time the text box gains focus, so entries written while the
        ' window was open appear.
        showLog()
        Me.Refresh()
    End Sub

    Private Sub mItmSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mItmSave.Click
        'set file filter

        Dim saveDialog As New SaveFileDialog
        saveDialog.RestoreDirectory = True
        saveDialog.AddExtension = True
        saveDialog.Title = LocRM.GetString("SaveLog")
        saveDialog.Filter = LocRM.GetString("TextFileFormat") & " (*.txt)|*.txt" ' Added RM to this one seems to looks better on english systems.

        If saveDialog.ShowDialog = DialogResult.OK Then
            ' Saves the text as currently loaded, without formatting. Entries written since the
            ' last reload are left out.
            txtLog.SaveFile(saveDialog.FileName, RichTextBoxStreamType.PlainText)
        End If
    End Sub

    Private Sub frmEngineering_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Closing only hides the form, so the same instance is reused and its controls stay alive.
        e.Cancel = True
        Me.Hide()
    End Sub

    Private Sub frmEngineering_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.VisibleChanged
        ' Load already shows the log on the first display, so the first visibility change skips
        ' the reload.
        If Me.Visible = True And firstLoad = False Then
            'could change log to pick up a change event and forget this code.
            showLog()
            Me.Refresh()
        End If
        If firstLoad = True Then
            firstLoad = False
        End If
    End Sub
End Class
