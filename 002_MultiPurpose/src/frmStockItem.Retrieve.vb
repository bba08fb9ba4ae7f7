' Loads one stock item for the current company and item code into the form, sets the form's action
' from the user's permission flags, and lets the user choose and shrink a picture for the item.
' RetrieveData opens the shared parent connection, queries through DBCONN, and reads the row from
' frmParent.display. It fills the controls, then copies the shown values into the ...Old fields as
' a snapshot of what was loaded. The picture is stored as a Base64 string. PicStocks_Click loads a
' file from disk, checks it against a 50 KB limit and hands it to ImageResize, which redraws it at
' 242 by 190.
Imports System.IO

Partial Public Class frmStockItem
    Inherits System.Windows.Forms.Form

    Private Sub RetrieveData()
        ' Tag keeps the code that was actually looked up, apart from any later edits to the text
        ' box.
        txtItemCode.Tag = txtItemCode.Text
        frmParent.DBIndex = 3
        DBCONN.Cx()

        frmParent.Conn.Open()
        ' On any failure the outer handler closes the connection and rethrows; each early Exit Sub
        ' closes it itself first.
        Try
        ' Single quotes are doubled in both values so a code such as O'Neil stays inside its SQL
        ' string literal.
        DBCONN.DBSelect("select * from StockItems where CompanyCode='" & Replace(CStr(frmParent.CoyCode), "'", "''") & "' and ItemCode='" & txtItemCode.Text.Replace("'", "''") & "'")
        ' No matching row means a new item: with data-entry rights (flag 1) the action becomes
        ' ADD, and the opening balance tab is shown either way.
        If frmParent.display.Read = False Then
            frmParent.Conn.Close()
            If frmParent.INVStocksItMgtDAT = 1 Then
                VarAction = "ADD"
            End If
            tabOpeningBalance.Visible = True
            Exit Sub
        End If
        ' The row exists, but in add mode its values are not loaded over the form.
        If AddItem = "Y" Then
            frmParent.Conn.Close()
            Exit Sub
        End If
        ' Viewing an existing item needs enquiry rights; without them the user gets a message and
        ' nothing is shown.
        If frmParent.INVStocksItMgtENQ <> 1 Then
            frmParent.Conn.Close()
            MsgBox("User not authorised to do Stock Item Enquiry", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        If frmParent.INVStocksItMgtMOD = 1 Then
            VarAction = "DELETE"
        End If
        RetrGRNAuth = frmParent.display("Authorise")
        RetrCredtedby = frmParent.display("Credtedby")
        txtDesc.Text = frmParent.display("StockDesc")
        txtUPC.Text = frmParent.display("UPC")
        ' The flag is stored as text; only "Yes" ticks the box.
        If frmParent.display("RemoveFromReport") = "Yes" Then
            chkRemove.Checked = 1
        Else
            chkRemove.Checked = 0
        End If
        txtUnit.Text = frmParent.display("UnitOfMeasure")
        txtAltUnit.Text = frmParent.display("AltUnitOfMeasure")
        txtBulkRetFactor.Text = frmParent.display("BulkRetFactor")
        txtReorder.Text = frmParent.display("ReorderLevel")
        txtReserve.Text = frmParent.display("ReserveLevel")
        txtDanger.Text = frmParent.display("DangerLevel")
        txtMaximum.Text = frmParent.display("MaximumLevel")
        txtDiscountRate.Text = frmParent.display("DiscountRate")
        Dim ItemGroup = frmParent.display("ItemGroup")
        Dim ItemSubGroup = frmParent.display("ItemSubGroup")
        Dim ItemBrand = frmParent.display("ItemBrand")
        cmbItemGroup.SelectedValue = frmParent.display("ItemGroup")
        cmbItemSubGroup.SelectedValue = frmParent.display("ItemSubGroup")
        cmbBrand.SelectedValue = frmParent.display("ItemBrand")
        ' "Standard" gives separators and two decimals, so 1234.5 shows as 1,234.50.
        txtUnitPrice.Text = Format(frmParent.display("UnitPrice"), "Standard")
        txtUnitPrice2.Text = Format(frmParent.display("UnitPrice2"), "Standard")
        txtBulkQty.Text = Format(frmParent.display("BulkQty"), "Standard")
        txtUnitCostPrice.Text = Format(frmParent.display("UnitCostPrice"), "Standard")
        txtAltUnitPrice.Text = Format(frmParent.display("AltUnitPrice"), "Standard")
        txtAltUnitCostPrice.Text = Format(frmParent.display("AltUnitCostPrice"), "Standard")
        dtpManDate.Value = frmParent.display("ManufactureDate")
        dtpExpDate.Value = frmParent.display("ExpiryDate")
        ' The snapshot is taken from the controls after formatting, so UnitPriceold holds
        ' "1,234.50" rather than the raw stored number.
        descOld = txtDesc.Text
        UPCOld = txtUPC.Text
        If chkRemove.Checked Then
            RemoveOld = "Yes"
        Else
            RemoveOld = "No"
        End If
        UnitOld = txtUnit.Text
        AltUnitOld = txtAltUnit.Text
        BulkRetFactorOld = txtBulkRetFactor.Text
        ReorderOld = txtReorder.Text
        ReserveOld = txtReserve.Text
        DangerOld = txtDanger.Text
        MaximumOld = txtMaximum.Text
        DiscountRateOld = txtDiscountRate.Text
        ItemGroupOld = cmbItemGroup.SelectedValue
        ItemSubGroupOld = cmbItemSubGroup.SelectedValue
        ItemBrandOld = cmbBrand.SelectedValue
        UnitPriceold = txtUnitPrice.Text
        UnitPrice2old = txtUnitPrice2.Text
        BulkQtyold = txtBulkQty.Text
        UnitCostPriceold = txtUnitCostPrice.Text
        AltUnitPriceOld = txtAltUnitPrice.Text
        AltUnitCostPriceOld = txtAltUnitCostPrice.Text
        ' Dates are kept as the pickers' display text, not their DateTime values.
        ManDateOld = dtpManDate.Text
        ExpDateOld = dtpExpDate.Text
        Call DisplayAltUnitParameters()

        Try
            ' An empty string, bad Base64 or bytes that are not an image all end with the parent's
            ' no-image placeholder.
            If frmParent.display("ImageString").ToString <> "" Then
                Dim imageBytes() As Byte
                imageBytes = Convert.FromBase64String(frmParent.display("ImageString").ToString)
                Dim ms As New MemoryStream(imageBytes)
                With PicStocks
                    .Image = System.Drawing.Bitmap.FromStream(ms)
                    .SizeMode = PictureBoxSizeMode.CenterImage
                    .BorderStyle = BorderStyle.Fixed3D
                End With
            Else
                PicStocks.Image = frmParent.PicNoImage.Image
            End If
        Catch ex As Exception
            PicStocks.Image = frmParent.PicNoImage.Image
        End Try

        frmParent.Conn.Close()
        Catch
            frmParent.Conn.Close()
            Throw
        End Try
    End Sub
    Private Sub PicStocks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicStocks.Click
        Dim fbSelected As Integer
        Dim CheckSize As Integer
        Dim fbPath = ""
        fdimage.Title = "Select Item's Image"
        fdimage.Filter = "jpegs|*.jpg|gifs|*.gif|Bitmaps|*.bmp"
        fbSelected = fdimage.ShowDialog()
        fbPath = fdimage.FileName
        ' ShowDialog returns a DialogResult, where 2 is Cancel; any other result goes on with the
        ' chosen file.
        If fbSelected <> 2 Then
            fbPath = fdimage.FileName
            CheckSize = GetFileSize(fbPath)
            ' 51200 bytes is 50 × 1024, so a file of exactly 50 KB is still accepted.
            If CheckSize > 51200 Then
                MsgBox("Picture Size must not be greater than 50kb", MsgBoxStyle.Information, Me.Text)
            Else
                ' Dispose runs only after ImageResize has copied the picture into a new bitmap, so
                ' the box never keeps the disposed file image.
                Dim loadedImage As Image = Image.FromFile(fbPath)
                PicStocks.Image = loadedImage
                Call ImageResize()
                loadedImage.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the size in bytes; the caller stores it in an Integer.
    ''' </summary>
    Private Function GetFileSize(ByVal MyFilePath As String) As Long
        Dim MyFile As New FileInfo(MyFilePath)
        Dim FileSizeInBytes As Long = MyFile.Length
        Return FileSizeInBytes
    End Function
    Private Sub ImageResize()
        Dim TrdB As Single = System.Single.Parse("1")
        Dim bmp As New Bitmap(PicStocks.Image)
        ' Target size is fixed, so the aspect ratio is not kept; an 800×600 picture is squeezed to
        ' 242×190.
        Dim trImage As New Bitmap(242, 190)
        Dim grpBits As Graphics = Graphics.FromImage(trImage)
        ' Drawing one pixel past each edge makes the scaled image reach the right and bottom
        ' borders.
        grpBits.DrawImage(bmp, 0, 0, trImage.Width + 1, trImage.Height + 1)
        grpBits.Dispose()
        bmp.Dispose()
        PicStocks.Image = trImage
    End Sub
End Class
