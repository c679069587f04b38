' Launches an external EEPROM programming tool while the application stays off the camera. Load
' disconnects any active camera connection and disables the notifier's USB listener, and Closed
' re-enables it and reconnects, so the two handlers bracket the form's lifetime.
Imports TIC
Imports TicThreading
Imports TicControlLibrary

Namespace Global.CameraControl
    Partial Public Class frmEEPROM

        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

        End Sub

        Private Sub frmEEPROM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

            ' Trying to disconnect the App from the camera
            If ConnectionState.CurrentState = ConnectionState.State.connected Then
                GuiFactory.getInstance.getNotifier.disconnect()

            End If

            ' Disable USB listener, to avoid error with this form
            GuiFactory.getInstance.getNotifier.EnableUSBListener = False

        End Sub

        Private Sub frmEEPROM_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

            Try
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                ' The listener is re-enabled before connecting, which restores what the Load
                ' handler switched off.
                GuiFactory.getInstance.getNotifier.EnableUSBListener = True
                GuiFactory.getInstance.getNotifier.connect(True)

                System.Windows.Forms.Cursor.Current = Cursors.Default
            Catch Exc As Exception
                ' Any failure while reconnecting also resets the cursor and shows a generic USB
                ' error instead of escaping the Closed handler.
                System.Windows.Forms.Cursor.Current = Cursors.Default
                MsgBox("USB Error", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error")
            End Try

        End Sub

        Private Sub btnEEPROMProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEEPROMProgram.Click
            Try

                ' With Wait set to False, the click returns at once and the tool runs on its own.
                ' A missing executable surfaces as FileNotFoundException.
                Shell("CP210xSetIDs.exe", AppWinStyle.NormalFocus, False, -1)

            Catch ex As System.IO.FileNotFoundException

                MsgBox("EEPROM Programmer", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "File not Found")
            End Try
        End Sub

    End Class
End Namespace
