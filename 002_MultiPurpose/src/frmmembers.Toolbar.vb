' Handles the member form's picture choice, date checks, record lookup and toolbar actions. A
' chosen picture is size-checked, loaded, then redrawn onto a fixed 242 by 190 bitmap that
' replaces it. Save and Delete both depend on VarAction. Saving a called-up record ("DELETE")
' first runs ModifyCheck against the *Old snapshot values and the ArrGroup and ArrDept lists, and
' goes on as "MODIFY" only when something changed. Lookup and New both clear the controls before
' RetrieveData reloads the form.
Imports System.IO
Imports System.Data.OleDb

Partial Public Class frmmembers
    Inherits System.Windows.Forms.Form

    'Transaction Declarations

    Private Sub PicMembers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicMembers.Click
        Dim GetFile As Integer
        Dim FName = ""
        fdimage.Title = "Select Item's Image"
        fdimage.Filter = "jpegs|*.jpg|gifs|*.gif|Bitmaps|*.bmp"

        GetFile = fdimage.ShowDialog()
        FName = fdimage.FileName
        ' ShowDialog returns a DialogResult, and 2 is DialogResult.Cancel, so any other result
        ' goes ahead with the chosen file.
        If GetFile <> 2 Then
            FName = fdimage.FileName
            Dim size As Integer
            size = GetFileSize(FName)
            ' 51200 bytes is 50 × 1024, matching the 50kb message. For example, a 51,201-byte file
            ' is rejected and the current picture stays.
            If size > 51200 Then
                MsgBox("Picture Size must not be greater than 50kb", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            PicMembers.Image = Bitmap.FromFile(FName)

            ' ImageResize replaces the image just loaded, so the box always ends up holding the
            ' fixed-size copy.
            ImageResize()
        End If

    End Sub

    Private Function GetFileSize(ByVal MyFilePath As String) As Long
        Dim MyFileinfo As New System.IO.FileInfo(MyFilePath)
        ' FileInfo.Length is the file size in bytes, which is the unit the 51200 limit uses.
        GetFileSize = MyFileinfo.Length
    End Function

    Private Sub ImageResize()
        Dim BitMap As Bitmap
        Dim NewImage As Bitmap
        Dim NewBmpDraw As Graphics
        Dim Rate As Single = Single.Parse(1)
        ' Copies the displayed image into an independent bitmap so the original can be disposed
        ' after the swap.
        BitMap = New Bitmap(PicMembers.Image)
        NewImage = New Bitmap(242, 190)
        NewBmpDraw = Graphics.FromImage(NewImage)
        ' Stretches the whole source over the canvas regardless of aspect ratio. For example, a
        ' 484x190 picture is squashed to half its width. The extra pixel falls outside the canvas.
        NewBmpDraw.DrawImage(BitMap, 0, 0, NewImage.Width + 1, NewImage.Height + 1)
        NewBmpDraw.Dispose()
        BitMap.Dispose()
        ' Swaps first and disposes afterwards, so the PictureBox never holds a disposed image.
        ' Disposing the image loaded by Bitmap.FromFile also releases its hold on the file.
        Dim OldImage As Image = PicMembers.Image
        PicMembers.Image = NewImage
        If OldImage IsNot Nothing Then OldImage.Dispose()
    End Sub


    Private Sub dtpdob_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpdob.LostFocus
        Try
            ' Compares the full date and time with Now, so today's date passes. A future value is
            ' reset to the current moment.
            If dtpdob.Value > Now Then
                MsgBox("Date Of Birth cannot be greater than Today")
                dtpdob.Value = Now
                Exit Sub
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)

        End Try


    End Sub
    Private Sub dtpdob_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpdob.ValueChanged
    End Sub
    Private Sub dtpMembershipDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpMembershipDate.LostFocus
        Try
            ' Same rule as the date of birth: a future membership date is reset to now.
            If dtpMembershipDate.Value > Now Then
                MsgBox("Membership Date cannot be greater than Today")
                dtpMembershipDate.Value = Now
                Exit Sub
            End If

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)

        End Try


    End Sub
    Private Sub dtpMembershipDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpMembershipDate.ValueChanged

    End Sub

    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            ' Only a value of exactly 1 grants enquiry permission. Any other value stops the
            ' lookup before anything is cleared.
            If frmParent.ChurchRecordsMembMgtENQ <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If

            Call ClearControls()
            txtMemberNo.Text = ""

            frmMembersLK.Location = New Point(400, 600)
            ' ShowDialog is modal, so RetrieveData runs only after the lookup form closes.
            frmMembersLK.ShowDialog()
            Call RetrieveData()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)

        End Try

    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim b As ToolBarButton = e.Button
        ' MODIND starts at "N" because ModifyCheck only ever sets it to "Y".
        Dim MODIND = "N"
        If b.Equals(tbrSave) Or b.Equals(tbrDelete) Then
            ' An empty VarAction blocks both Save and Delete.
            If VarAction = "" Then
                MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        End If
        If b.Equals(tbrSave) Then
            ' "DELETE" marks a called-up record. Saving it becomes a "MODIFY" only when
            ' ModifyCheck finds a change. Any other non-empty VarAction goes straight to
            ' ManageData.
            If VarAction = "DELETE" Then
                Call ModifyCheck(MODIND)
                If MODIND = "Y" Then VarAction = "MODIFY" Else MsgBox("There are no changes made to the record, Save operation cancelled", MsgBoxStyle.Information, Me.Text) : Exit Sub
            End If
            Call ManageData()
        End If

        If b.Equals(tbrDelete) Then
            If VarAction = "Past" Then MsgBox("No operation can be performed on a past student", MsgBoxStyle.Information, Me.Text) : Exit Sub
            ' Deleting needs VarAction "DELETE", and a "Past" record is turned away first with its
            ' own message.
            If VarAction <> "DELETE" Then MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Me.Text) : Exit Sub
            Call ManageData()
        End If
        If b.Equals(tbrClose) Then
            Me.Close()
        End If
        If b.Equals(tbrNew) Then
            Try
                Call ClearControls()
                ' The controls are cleared before NextNumber receives txtMemberNo.Text.
                Call AutoVoucherNo.NextNumber("LastMemberNo", "MemberPrefix", txtMemberNo.Text, Memberfix)
                Call RetrieveData()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Sets ModInd to "Y" on any difference and never resets it, so the caller must start it at
    ''' "N".
    ''' </summary>
    Private Sub ModifyCheck(ByRef ModInd)
        If txtTitle.Text <> TitleOld Then ModInd = "Y"
        If txtsurname.Text <> surnameOld Then ModInd = "Y"
        If txtfirst.Text <> firstOld Then ModInd = "Y"
        If txtotherName.Text <> otherNameOld Then ModInd = "Y"
        If dtpdob.Text <> dobOld Then ModInd = "Y"
        If cmbsex.SelectedItem <> SexOld Then ModInd = "Y"
        If cmbMaritalStatus.SelectedItem <> MaritalStatusOld Then ModInd = "Y"
        If cmbNationality.SelectedValue <> NationalityOld Then ModInd = "Y"
        If cmbState.SelectedValue <> StateOld Then ModInd = "Y"
        If cmbLg.SelectedValue <> LgOld Then ModInd = "Y"
        If txtaddress.Text <> addressOld Then ModInd = "Y"
        If txtphone.Text <> phoneOld Then ModInd = "Y"
        If txtphone2.Text <> phone2Old Then ModInd = "Y"
        If txtEmail.Text <> EmailOld Then ModInd = "Y"
        If txtEmail2.Text <> Email2Old Then ModInd = "Y"
        If txtFax.Text <> FaxOld Then ModInd = "Y"
        If dtpMembershipDate.Text <> MembershipDateOld Then ModInd = "Y"
        If cmbBornAgain.SelectedItem <> BornAgainOld Then ModInd = "Y"


        'Group
        If lvwGroup.Items.Count <> ArrGroup.Count Then
            ModInd = "Y"
            Exit Sub
        End If

        ' A count mismatch exits early. Equal counts also keep ArrGroup(i) and ArrDept(i) in range
        ' in the loops below, which run once per list item.
        If lvwDept.Items.Count <> ArrDept.Count Then
            ModInd = "Y"
            Exit Sub
        End If


        ' Lists are compared by position, so the same entries in a new order count as a change.
        ' For example, A,B against B,A sets "Y".
        i = 0
        For Each item In lvwGroup.Items
            If String.Format(item.SubItems(0).Text) <> ArrGroup(i).ToString Then
                ModInd = "Y"
            End If
            i = i + 1
        Next


        i = 0
        For Each item In lvwDept.Items
            If String.Format(item.SubItems(0).Text) <> ArrDept(i).ToString Then
                ModInd = "Y"
            End If
            i = i + 1
        Next

    End Sub
   
End Class
