' Stand-in for Silicon Labs' CP210xSetIDs.exe, which TIC's frmEEPROM starts to write the camera's
' USB ids into the EEPROM of its CP210x USB bridge. This window shows the ids the camera must end
' up with (the ids Eeprom.isUSBState checks for); it programs no device.

''' <summary>
''' Window listing the vendor and product ids that the vendor's tool would write.
''' </summary>
Public Class SetIDs
    Inherits Form

    Private Const VENDOR_ID As String = "0x0FD3"
    Private Const PRODUCT_ID As String = "0x0100"

    Private WithEvents closeButton As New Button

    Public Sub New()
        Text = "CP210x Set IDs (stand-in)"
        ClientSize = New Size(320, 130)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        StartPosition = FormStartPosition.CenterScreen

        Dim info As New Label
        info.SetBounds(12, 12, 296, 70)
        info.Text = "Ids for the CP210x EEPROM:" & vbCrLf & vbCrLf & _
            "Vendor ID:  " & VENDOR_ID & vbCrLf & _
            "Product ID: " & PRODUCT_ID
        Controls.Add(info)

        closeButton.SetBounds(232, 92, 76, 26)
        closeButton.Text = "Close"
        Controls.Add(closeButton)
        CancelButton = closeButton
    End Sub

    Private Sub closeButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles closeButton.Click
        Close()
    End Sub

    Public Shared Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New SetIDs)
    End Sub
End Class
