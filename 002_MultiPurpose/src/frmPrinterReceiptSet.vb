' Loads and saves printer, receipt and invoice settings held in two places: a
' ReceiptPrinterSettings table reached through this form's own OleDb connection, and a per-company
' InvoiceSettings row reached through frmParent's shared connection and helpers. Loading fills the
' printer list and then calls RetrieveData, which uses RestoreDefault when no receipt row exists.
' Saving replaces both records by delete-then-insert and stores the header and footer pictures as
' Base64 JPEG text. The InvoiceSettings writes run inside frmParent.AudTx, while the receipt table
' is written on the separate connection, so a rollback of AudTx leaves the receipt row as already
' written.
Imports System.Data.OleDb
Public Class frmPrinterReceiptSet
    ''' <summary>
    ''' The connection and command are shared by RetrieveData and btnSave_Click, and each use
    ''' assigns new instances to them.
    ''' </summary>
    Dim data As OleDbConnection
    Dim data2
    Dim strquery As String
    Dim AccessTabledata As OleDbCommand
    Dim tabledata2
    Dim databasedisplay As OleDbDataReader

    Private Sub frmPrinterReceiptSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
            Dim Printer As String = ""
            ' The blank first entry lets a saved empty printer name, which RestoreDefault uses,
            ' match a list item.
            cmbRecPrinter.Items.Add("")
            For Each Printer In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                'Fill the list with available printers.
                cmbRecPrinter.Items.Add(Printer)
            Next
            ' RetrieveData runs inside this Try, so a database error during load shows a message
            ' and the form stays open.
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    Private Sub RetrieveData()
        data = New OleDbConnection(frmParent.SystemQueryString)
        data.Open()
        strquery = "select * from ReceiptPrinterSettings"
        AccessTabledata = New OleDbCommand(strquery, data)
        databasedisplay = AccessTabledata.ExecuteReader
        ' Only the first row is read; saving deletes every row before inserting one, so the table
        ' holds a single row.
        If databasedisplay.Read Then
            cmbRecFormat.SelectedItem = databasedisplay.Item("SalesRecFormat")
            cmbRecPrinter.SelectedItem = databasedisplay.Item("RecPrinter")
            cmbPrintOnSave.SelectedItem = databasedisplay.Item("PrintOnSave")
            txtRecFooter.Text = databasedisplay.Item("RecFooter")
        Else
            ' RestoreDefault also resets the invoice controls, and a matching InvoiceSettings row
            ' read below then overwrites them.
            RestoreDefault()
        End If
        data.Close()
        '---------------------------------------------------------
        frmParent.DBIndex = 1
        Cx()
        frmParent.Conn.Open()
        ' SqlText doubles apostrophes so the company code stays inside the quoted literal, for
        ' example O'Neil becomes O''Neil.
        DBSelect("select * from InvoiceSettings where CompanyCode='" & SqlText(frmParent.CoyCode) & "'")
        If frmParent.display.Read = True Then
            cmbInvFormat.SelectedItem = frmParent.display("InvoiceFormat")
            cmbProInvFormat.SelectedItem = frmParent.display("ProformaInvoiceFormat")
            txtInvFooter.Text = frmParent.display("InvoiceFooter")
            txtProInvFooter.Text = frmParent.display("ProformaInvoiceFooter")
            txtTopAddr.Text = frmParent.display("TopAddr")
            txtBranch1.Text = frmParent.display("Branch1")
            txtBranch2.Text = frmParent.display("Branch2")
            txtBranch3.Text = frmParent.display("Branch3")
            cmbDelFormat.SelectedItem = frmParent.display("DeliveryNoteFormat")
            ' A null column gives "" from ToString and shows the placeholder, and bad Base64 or
            ' image data lands in the Catch with the same result.
            Try
                If frmParent.display("HeaderImage").ToString <> "" Then
                    Dim bytes() As Byte
                    bytes = Convert.FromBase64String(frmParent.display("HeaderImage").ToString)
                    ' The stream is left open because an Image created by FromStream needs its
                    ' stream for as long as the image is in use.
                    Dim ms As New System.IO.MemoryStream(bytes)
                    With PicHeader
                        .Image = Image.FromStream(ms)
                        .SizeMode = PictureBoxSizeMode.CenterImage
                        .BorderStyle = BorderStyle.Fixed3D
                    End With
                Else
                    PicHeader.Image = frmParent.PicNoImage.Image
                End If
            Catch ex As Exception
                PicHeader.Image = frmParent.PicNoImage.Image
            End Try
            Try
                If frmParent.display("FooterImage").ToString <> "" Then
                    Dim bytes() As Byte
                    bytes = Convert.FromBase64String(frmParent.display("FooterImage").ToString)
                    Dim ms As New System.IO.MemoryStream(bytes)
                    With PicFooter
                        .Image = Image.FromStream(ms)
                        .SizeMode = PictureBoxSizeMode.CenterImage
                        .BorderStyle = BorderStyle.Fixed3D
                    End With
                Else
                    PicFooter.Image = frmParent.PicNoImage.Image
                End If
            Catch ex As Exception
                PicFooter.Image = frmParent.PicNoImage.Image
            End Try
        End If
        frmParent.Conn.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' The transaction is begun before DBAudTransactions and both DBAudTransQuery calls and
            ' is committed only after all of them succeed.
            frmParent.DBIndex = 1
            AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBAudTransactions()
            ' A missing picture leaves its stream empty, and ToBase64String of zero bytes is "",
            ' which the load path shows as the placeholder. The placeholder image itself is not
            ' Nothing, so it is saved as real JPEG data.
            Dim ms As New System.IO.MemoryStream
            Dim ms2 As New System.IO.MemoryStream
            If PicHeader.Image IsNot Nothing Then
                ' Pictures are re-encoded as JPEG whatever their source format, so the stored text
                ' always decodes to JPEG.
                PicHeader.Image.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
            End If
            If PicFooter.Image IsNot Nothing Then
                PicFooter.Image.Save(ms2, System.Drawing.Imaging.ImageFormat.Jpeg)
            End If
            Dim bytes As Byte() = ms.ToArray
            Dim bytes2 As Byte() = ms2.ToArray
            Dim strHead As String = System.Convert.ToBase64String(bytes)
            Dim strFoot As String = System.Convert.ToBase64String(bytes2)
            data = New OleDbConnection(frmParent.SystemQueryString)
            data.Open()
            AccessTabledata = New OleDbCommand("delete from ReceiptPrinterSettings", data)
            AccessTabledata.ExecuteNonQuery()
            data.Close()
            data.Open()
            ' OleDb binds ? parameters by position, so these must follow the table's column order:
            ' format, printer, print-on-save, footer. Convert.ToString turns an unselected combo
            ' into "".
            strquery = "insert into ReceiptPrinterSettings values (?, ?, ?, ?)"
            AccessTabledata = New OleDbCommand(strquery, data)
            AccessTabledata.Parameters.AddWithValue("?", Convert.ToString(cmbRecFormat.SelectedItem))
            AccessTabledata.Parameters.AddWithValue("?", Convert.ToString(cmbRecPrinter.SelectedItem))
            AccessTabledata.Parameters.AddWithValue("?", Convert.ToString(cmbPrintOnSave.SelectedItem))
            AccessTabledata.Parameters.AddWithValue("?", txtRecFooter.Text)
            AccessTabledata.ExecuteNonQuery()
            data.Close()
            '-------------------------------------------------------------------------------------
            DBAudTransQuery("delete from InvoiceSettings where CompanyCode='" & SqlText(frmParent.CoyCode) & "'")
            DBAudTransQuery("insert into InvoiceSettings values('" & SqlText(frmParent.CoyCode) & "','" & SqlText(cmbInvFormat.SelectedItem) & "', " & "'" & SqlText(txtInvFooter.Text) & "','" & SqlText(cmbProInvFormat.SelectedItem) & "', " & "'" & SqlText(txtProInvFooter.Text) & "','" & SqlText(strHead) & "','" & SqlText(strFoot) & "', " & "'" & SqlText(txtTopAddr.Text) & "','" & SqlText(txtBranch1.Text) & "', " & "'" & SqlText(txtBranch2.Text) & "','" & SqlText(txtBranch3.Text) & "', " & "'" & SqlText(cmbDelFormat.SelectedItem) & "')")
            ' Copying the receipt values into frmParent lets them take effect without reloading
            ' from the table.
            frmParent.PrintOnSave = cmbPrintOnSave.SelectedItem
            frmParent.SalesReceiptFormat = cmbRecFormat.SelectedItem
            frmParent.ReceiptPrinter = cmbRecPrinter.SelectedItem
            frmParent.ReceiptFooter = txtRecFooter.Text
            frmParent.AudTx.Commit()
            frmParent.AudConn.Close()
            MsgBox("Printer / Receipt settings updated successfully", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' Rollback can itself throw, for example when the failure came before
            ' BeginTransaction, so it has its own Try.
            Try
                frmParent.AudTx.Rollback()
            Catch ex2 As Exception
                MsgBox(ex2.Message, MsgBoxStyle.Information, Me.Text)
            End Try
            If data IsNot Nothing Then data.Close()
            If frmParent.AudConn IsNot Nothing Then frmParent.AudConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Convert.ToString gives "" for Nothing, and each apostrophe is doubled, so Joe's becomes
    ''' Joe''s.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function
    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        Try
            RestoreDefault()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Only the controls are reset; nothing reaches the database until Save is clicked.
    ''' </summary>
    Private Sub RestoreDefault()
        cmbRecFormat.SelectedItem = "Standard POS 58(48) X 3276"
        cmbRecPrinter.SelectedItem = ""
        cmbPrintOnSave.SelectedItem = "Use Selected POS Receipt Printer"
        txtRecFooter.Text = "Thank you for patronising us"
        cmbInvFormat.SelectedItem = "Standard"
        txtInvFooter.Text = "Thank you for patronising us"
        cmbProInvFormat.SelectedItem = "Standard"
        txtProInvFooter.Text = "Thank you for patronising us"
        PicHeader.Image = frmParent.PicNoImage.Image
        PicFooter.Image = frmParent.PicNoImage.Image
        txtTopAddr.Text = ""
        txtBranch1.Text = ""
        txtBranch2.Text = ""
        txtBranch3.Text = ""
        cmbReceiptFormat.SelectedItem = "Standard"
        cmbDelFormat.SelectedItem = "Format 1"
    End Sub
    ''' <summary>
    ''' Any result other than Cancel loads the chosen file into the header picture, which
    ''' ImageResize then replaces with a resized copy.
    ''' </summary>
    Private Sub PicHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicHeader.Click
        Dim file As Object = ""
        fdimage.Title = "Select Picture 1 Image"
        fdimage.Filter = "jpegs|*.jpg|gifs|*.gif|Bitmaps|*.bmp"
        Dim intResult As Integer
        intResult = fdimage.ShowDialog
        file = fdimage.FileName
        If intResult <> DialogResult.Cancel Then
            file = fdimage.FileName
            Dim myfilesize As Integer
            myfilesize = CInt(GetFileSize(file))
            ' Image.FromFile keeps the file locked while the image exists; ImageResize disposes
            ' this image, which releases the file.
            PicHeader.Image = System.Drawing.Image.FromFile(file)
            ImageResize(PicHeader)
        End If
    End Sub
    Private Function GetFileSize(ByVal MyFilePath As String) As Long
        Dim MyFile As New IO.FileInfo(MyFilePath)
        GetFileSize = MyFile.Length
    End Function
    ''' <summary>
    ''' Stretches the picture to fill a fixed 242 by 190 bitmap without keeping its aspect ratio, so
    ''' an 800 by 600 photo is squeezed horizontally more than vertically. The old image is disposed
    ''' only after the box shows the new one, so the box never refers to a disposed image.
    ''' </summary>
    Private Sub ImageResize(ByVal PicPictureBox As PictureBox)
        Dim img As Bitmap
        Dim NewC As Bitmap
        Dim g As Graphics
        Dim PercentImageReduced As Single = Single.Parse("1")
        img = New Bitmap(PicPictureBox.Image)
        NewC = New Bitmap(242, 190)
        g = Graphics.FromImage(NewC)
        ' The drawing is 243 by 191, one pixel larger than the canvas, and the extra row and
        ' column are clipped.
        g.DrawImage(img, 0, 0, NewC.Width + 1, NewC.Height + 1)
        g.Dispose()
        img.Dispose()
        Dim original As Image = PicPictureBox.Image
        PicPictureBox.Image = NewC
        original.Dispose()
    End Sub

    ''' <summary>
    ''' Works like PicHeader_Click, but for the footer picture.
    ''' </summary>
    Private Sub PicFooter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFooter.Click
        Dim file As Object = ""
        fdimage.Title = "Select Picture 2 Image"
        fdimage.Filter = "jpegs|*.jpg|gifs|*.gif|Bitmaps|*.bmp"
        Dim intResult As Integer
        intResult = fdimage.ShowDialog
        file = fdimage.FileName
        If intResult <> DialogResult.Cancel Then
            file = fdimage.FileName
            Dim myfilesize As Integer
            myfilesize = CInt(GetFileSize(file))
            PicFooter.Image = System.Drawing.Image.FromFile(file)
            ImageResize(PicFooter)
        End If
    End Sub


End Class
