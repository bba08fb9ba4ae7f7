' Handles the pay-item grid and the photo pickers on the staff management form. Each pay-item row
' is checked so that its annual amount is numeric, with a blank stored as 0, and the serial
' numbers are then rewritten. Picking a salary level clears the grid and refills it from the
' SalaryLevel table for the current company, but the "New" choice first goes to AutoAddCodes. Each
' of the three picture boxes uses the shared fdimage dialog, rejects files over 51200 bytes, loads
' the image and swaps it for a fixed 242x190 copy.
Imports System.IO

Partial Public Class frmStaffMgt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One dialog serves all three picture boxes, so each click handler sets the title and filter
    ''' again before showing it.
    ''' </summary>
    Friend WithEvents fdimage As System.Windows.Forms.OpenFileDialog

#Region "Pay Items"
    Private Sub dgvPayItems_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvPayItems.RowValidating
        Try
            ' Commits the pending cell edit, so the checks below read the value just typed and not
            ' the old one.
            dgvPayItems.EndEdit()
            ' A blank annual amount is stored as 0, so an empty cell passes the numeric check.
            If dgvPayItems.CurrentRow.Cells("clmAnualAmount").Value = Nothing Then
                dgvPayItems.CurrentRow.Cells("clmAnualAmount").Value = 0
            End If
            If IsNumeric(dgvPayItems.CurrentRow.Cells("clmAnualAmount").Value) = False Then
                MsgBox("Anual Amount must be Numeric", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                dgvPayItems.CurrentRow.Cells("clmAnualAmount").ErrorText = "Anual Amount must be Numeric"
                ' Cancelling keeps the user on this row until the amount is numeric.
                e.Cancel = True
                Exit Sub
            End If
            ' Clears any error marker left by an earlier failed check on this row.
            dgvPayItems.CurrentRow.Cells("clmAnualAmount").ErrorText = ""
            CalculateItemTotal()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Only renumbers clmSN from 1. Count - 2 leaves out the last row, which is the new-row
    ''' placeholder when the grid allows adding rows. For example, 4 rows give the serials 1, 2 and
    ''' 3.
    ''' </summary>
    Private Sub CalculateItemTotal()

        For i = 0 To dgvPayItems.Rows.Count - 2
            dgvPayItems.Rows(i).Cells("clmSN").Value = i + 1
        Next

    End Sub

    ''' <summary>
    ''' Renumbers after a deletion so the serial numbers have no gaps.
    ''' </summary>
    Private Sub dgvPayItems_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvPayItems.UserDeletedRow
        CalculateItemTotal()
    End Sub

    Private Sub dgvPayItems_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvPayItems.UserDeletingRow
        ' The empty new-row placeholder is removed without asking.
        If e.Row.IsNewRow = False Then
            Dim message, title As Object
            Dim myValue As Object
            ' Set prompt.
            message = "Are you sure you want to Remove Pay Item from List?"
            ' Passed as the MsgBox style argument; the answer is then compared against
            ' MsgBoxResult.No.
            title = 292
            ' Display message.
            myValue = MsgBox(message, title)
            If myValue = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub
#End Region


    Private Sub cmbSalaryLevel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSalaryLevel.SelectedIndexChanged
    End Sub

    Private Sub cmbSalaryLevel_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSalaryLevel.SelectionChangeCommitted
        ' "New" is a choice in the list, not a real level code; AutoAddCodes.SalaryLevel gets the
        ' combo box, and a non-empty ErrMsg ends the handler.
        If cmbSalaryLevel.SelectedValue = "New" Then
            Dim ErrMsg As Object = ""
            AutoAddCodes.SalaryLevel(cmbSalaryLevel, ErrMsg, "")
            If ErrMsg <> "" Then
                MsgBox(ErrMsg, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        End If
        ' An empty selection leaves the grid as it is.
        If cmbSalaryLevel.SelectedValue <> "" Then
            dgvPayItems.Rows.Clear()
            ' DBIndex is set, then Cx is called, then the connection is opened, in that order.
            frmParent.DBIndex = 4
            Cx()
            frmParent.Conn.Open()
            Try
            ' Apostrophes are doubled so the company and level codes stay inside their SQL string
            ' literals; rows come back in SerialNo order.
            DBSelect("select * from SalaryLevel where CompanyCode='" & Replace(frmParent.CoyCode & "", "'", "''") & "' " & "and SalaryLevelCode='" & Replace(cmbSalaryLevel.SelectedValue & "", "'", "''") & "' order by SerialNo asc")
            While frmParent.display.Read
                With dgvPayItems.Rows
                    ' The values go in the order SerialNo, PayItemCode, AnualAmount, so the grid's
                    ' column order must match.
                    .Add(New Object() {frmParent.display("SerialNo"), frmParent.display("PayItemCode"), frmParent.display("AnualAmount")})
                End With
            End While
            Finally
                ' The Finally block closes the connection even when the query or the reading
                ' throws.
                frmParent.Conn.Close()
            End Try
        End If
    End Sub
#Region "Images Load"

    Private Sub PicPicture1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPicture1.Click
        Dim MyValue As Integer
        Dim MyFilePath As Object = ""
        fdimage.Title = "Select Picture 1 Image"
        fdimage.Filter = "jpegs|*.jpg|gifs|*.gif|Bitmaps|*.bmp"
        MyValue = fdimage.ShowDialog
        MyFilePath = fdimage.FileName
        If Not MyValue = Windows.Forms.DialogResult.Cancel Then
            MyFilePath = fdimage.FileName
            Dim MyFileSize As Integer = GetFileSize(MyFilePath)
            ' 51200 is 50 × 1024 bytes, which matches the 50kb message; a file of exactly 51200
            ' bytes is accepted.
            If MyFileSize > 51200 Then
                MsgBox("Picture 1 Size must not be greater than 50kb", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ' Image.FromFile keeps the file locked until the image is disposed, and ImageResize
            ' does that disposal.
            PicPicture1.Image = Image.FromFile(MyFilePath)
            ImageResize(PicPicture1)
        End If
    End Sub

    Private Sub PicPicture2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPicture2.Click
        Dim MyValue As Integer
        Dim MyFilePath As Object = ""
        fdimage.Title = "Select Picture 2 Image"
        fdimage.Filter = "jpegs|*.jpg|gifs|*.gif|Bitmaps|*.bmp"
        MyValue = fdimage.ShowDialog
        MyFilePath = fdimage.FileName
        If Not MyValue = Windows.Forms.DialogResult.Cancel Then
            MyFilePath = fdimage.FileName
            Dim MyFileSize As Integer = GetFileSize(MyFilePath)
            If MyFileSize > 51200 Then
                MsgBox("Picture 2 Size must not be greater than 50kb", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            PicPicture2.Image = Image.FromFile(MyFilePath)
            ImageResize(PicPicture2)
        End If
    End Sub

    Private Sub picSignature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSignature.Click
        Dim MyValue As Integer
        Dim MyFilePath As Object = ""
        fdimage.Title = "Select Signature Image"
        fdimage.Filter = "jpegs|*.jpg|gifs|*.gif|Bitmaps|*.bmp"
        MyValue = fdimage.ShowDialog
        MyFilePath = fdimage.FileName
        If Not MyValue = Windows.Forms.DialogResult.Cancel Then
            MyFilePath = fdimage.FileName
            Dim MyFileSize As Integer = GetFileSize(MyFilePath)
            If MyFileSize > 51200 Then
                MsgBox("Signature Size must not be greater than 50kb", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            picSignature.Image = Image.FromFile(MyFilePath)
            ImageResize(picSignature)
        End If
    End Sub

    ''' <summary>
    ''' FileInfo.Length gives the size in bytes and throws if the file does not exist.
    ''' </summary>
    Private Function GetFileSize(ByVal MyFilePath As String) As Long
        Dim MyFile As FileInfo
        MyFile = New FileInfo(MyFilePath)
        Return MyFile.Length
    End Function

    ''' <summary>
    ''' Always draws into a fixed 242x190 bitmap, so images with a different aspect ratio are
    ''' stretched.
    ''' </summary>
    Private Sub ImageResize(ByVal PicPictureBox As PictureBox)
        Dim Scalefactor As Single = Single.Parse("1")
        Dim oldImage As Image = PicPictureBox.Image
        ' Drawing from a copy lets the original image be disposed afterwards.
        Dim myBitmap As Bitmap = New Bitmap(PicPictureBox.Image)
        Dim myThumbnail As Bitmap = New Bitmap(242, 190)
        Dim myGraphic As Graphics = Graphics.FromImage(myThumbnail)
        myGraphic.DrawImage(myBitmap, 0, 0, myThumbnail.Width + 1, myThumbnail.Height + 1)
        myGraphic.Dispose()
        myBitmap.Dispose()
        PicPictureBox.Image = myThumbnail
        ' The old image is disposed only after the thumbnail has been assigned, so the box never
        ' holds a disposed image; this also frees the file lock taken by Image.FromFile.
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub


#End Region

End Class
