''' <summary>
''' Shows albums or collections, depending on the MediaSource string set by the menu before showing.
''' Only "Picture" gives the album wording; any other value gives the collection wording. The add
''' link passes the same MediaSource on to frmMediaManage in "ADD" mode.
''' </summary>
Public Class frmMediaThumbMail
    ''' <summary>
    ''' Untyped field, so the string comparisons below also run when it is unset. For example,
    ''' "Audio" or Nothing both give "Display Collections".
    ''' </summary>
    Public MediaSource

    Private Sub frmMediaThumbMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If MediaSource = "Picture" Then
                Text = "Display Albums"
                lblAdd.Text = "Add Album"
            Else
                Text = "Display Collections"
                lblAdd.Text = "Add Collection"
            End If
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, Text)
        End Try
    End Sub

    Private Sub Pic1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim mypic As PictureBox = sender
        mypic.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub Pic1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim mypic As PictureBox = sender
        mypic.BorderStyle = BorderStyle.Fixed3D
    End Sub
    Private Sub RemoveControls()
        ' Each pass removes PictureBoxes from the same collection it enumerates. The outer loop
        ' checks again afterward and repeats until none remain.
        Do
            For Each ctl As Control In Me.Controls
                If TypeOf ctl Is PictureBox Then
                    Me.Controls.Remove(ctl)
                End If
            Next ctl
        Loop While Me.Controls.OfType(Of PictureBox)().Any()
    End Sub

    Private Sub lblAdd_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblAdd.LinkClicked
        ' Closed before its fields and caption are set, so that its Load runs again with the new
        ' mode and source.
        frmMediaManage.Close()
        If MediaSource = "Picture" Then
            frmMediaManage.Text = "Album Management"
        Else
            frmMediaManage.Text = "Collection Management"
        End If

        frmMediaManage.AddMod = "ADD"
        frmMediaManage.MediaSource = MediaSource
        frmMediaManage.Show()
    End Sub
End Class
