''' <summary>
''' Opens the thumbnail form for one of four media kinds. Each button closes frmMediaThumbMail, sets
''' its MediaSource string, then shows it again. This makes its Load handler run once more and pick
''' titles for the new kind.
''' </summary>
Public Class frmMediaMenu

    Private Sub frmMediaMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error from the shared styling call is shown in a message box titled with this form's
        ' caption rather than ending the program.
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True

        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, Text)
        End Try
    End Sub

    Private Sub btnPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPicture.Click
        frmMediaThumbMail.Close()
        frmMediaThumbMail.MediaSource = "Picture"
        frmMediaThumbMail.Show()
    End Sub

    Private Sub btnAudio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAudio.Click
        frmMediaThumbMail.Close()
        frmMediaThumbMail.MediaSource = "Audio"
        frmMediaThumbMail.Show()
    End Sub

    Private Sub btnVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVideo.Click
        frmMediaThumbMail.Close()
        frmMediaThumbMail.MediaSource = "Video"
        frmMediaThumbMail.Show()
    End Sub

    Private Sub btnDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDocument.Click
        frmMediaThumbMail.Close()
        frmMediaThumbMail.MediaSource = "Document"
        frmMediaThumbMail.Show()
    End Sub
End Class
