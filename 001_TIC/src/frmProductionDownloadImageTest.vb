Imports TicControlLibrary
Imports Utilities.Test

''' <summary>
''' Operator screen for the visual check of the picture stored at location 2. Read Pass after the
''' form closes; with no control box, it closes only via PASS, FAIL or a failed download.
''' </summary>
Public Class frmProductionDownloadImageTest
    Inherits System.Windows.Forms.Form

    Private m_pass As Boolean

    '    Note : Image + button for download image and take another image
    '           -----------------------------------------------------------------------------------
    '10       Upload an image from the camera, evaluate the results and enter PASS / FAIL for Visual Verification

    Private Sub frmFinalTestDownloadImage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The verdict buttons stay disabled until a picture is on screen, so no result can be
        ' entered without seeing the image.
        btnPass.Enabled = False
        btnFail.Enabled = False
    End Sub

    ''' <summary>
    ''' False unless PASS was clicked, because m_pass starts False and every other exit sets it
    ''' False.
    ''' </summary>
    ReadOnly Property Pass()
        Get
            Return m_pass
        End Get
    End Property

    Private Sub btnFail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFail.Click
        m_pass = False
        Me.Close()
    End Sub

    Private Sub btnPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPass.Click
        m_pass = True
        Me.Close()
    End Sub

    '-----------------------------------------------------------------------------------------------------
    ' Function : btnDownload_Click
    '-----------------------------------------------------------------------------------------------------
    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        ' Set Local Variables        
        Dim newImage As ImageThumbnail
        Dim newMenu As ThumbMenu

        Try
            ' Set the cursor
            Cursor.Current = Cursors.WaitCursor

            ' Location 2 is read, so at least two stored pictures are needed; fewer fails the test
            ' and closes the form.
            If Notify.TicCmdObj.getnumPics >= 2 Then

                ' Get the picture at location 2 from the camera
                newImage = New ImageThumbnail(Notify.TicCmdObj.getPicture(2), False)
                newMenu = New ThumbMenu(newImage, True)

                ' load and add the image to the control
                picBox.Image = newImage.getImage.ImageforDisplay
                picBox.ContextMenu = newMenu
                newImage.Selected = True
                Cursor.Current = Cursors.Default

                btnPass.Enabled = True
                btnFail.Enabled = True
            Else
                MsgBox("No picture at location 2- Test Failed.", MsgBoxStyle.Exclamation, "Download Test")
                m_pass = False
                Me.Close()
            End If
            ' Catch any exceptions
        Catch ex As SiLabsException
            ' Only SiLabsException is caught here; any other exception leaves the form open with
            ' the wait cursor.
            Cursor.Current = Cursors.Default
            MsgBox(ex.ToString, MsgBoxStyle.OKOnly Or MsgBoxStyle.Exclamation, "Error")
            m_pass = False
            Me.Close()
        End Try
    End Sub

End Class
