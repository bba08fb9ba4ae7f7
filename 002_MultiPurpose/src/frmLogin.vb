Partial Public Class frmLogin
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents cmbCompany As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Every flag is reset to 0 before reading, so flags from a previously chosen company never
    ''' carry over. Each Authorisations row for the company then sets the matching flag to 1.
    ''' </summary>
    Sub LoadAuthorisations()
        frmParent.AuthPaymentVoucher = 0
        frmParent.AuthJournalVoucher = 0
        frmParent.AuthGoodsReceived = 0
        frmParent.AuthStockTake = 0
        frmParent.AuthStockItem = 0
        frmParent.AuthGoodsDispatch = 0
        frmParent.AuthInvoices = 0
        frmParent.AuthReceipts = 0
        frmParent.AuthCustomer = 0
        frmParent.AuthGLAccount = 0
        frmParent.AuthBank = 0
        frmParent.AuthCash = 0
        frmParent.AuthStockIssue = 0
        frmParent.AuthStockTransfer = 0
        frmParent.AuthVendor = 0
        frmParent.AuthSupplierInvoice = 0
        frmParent.AuthCreditDebitNote = 0
        frmParent.AuthCashLodgement = 0
        frmParent.AuthPurchaseOrder = 0
        frmParent.AuthStaff = 0
        frmParent.AuthAssetMgt = 0
        frmParent.AuthAssetComponent = 0

        frmParent.Conn.Open()
        DBSelect("select * from Authorisations where CompanyCode='" & frmParent.CoyCode & "'")
        If frmParent.display.Hasrows Then
            While frmParent.display.Read()
                ' Each match is exact string equality against the stored Operations text,
                ' including spacing such as "Debit / Credit Note". A row with any other text sets
                ' no flag.
                If frmParent.display("Operations") = "Payments" Then : frmParent.AuthPaymentVoucher = 1 : End If
                If frmParent.display("Operations") = "JV" Then : frmParent.AuthJournalVoucher = 1 : End If
                If frmParent.display("Operations") = "GRN" Then : frmParent.AuthGoodsReceived = 1 : End If
                If frmParent.display("Operations") = "Stock Take" Then : frmParent.AuthStockTake = 1 : End If
                If frmParent.display("Operations") = "Stock Item" Then : frmParent.AuthStockItem = 1 : End If
                If frmParent.display("Operations") = "GDN" Then : frmParent.AuthGoodsDispatch = 1 : End If
                If frmParent.display("Operations") = "Invoice" Then : frmParent.AuthInvoices = 1 : End If
                If frmParent.display("Operations") = "Receipt" Then : frmParent.AuthReceipts = 1 : End If
                If frmParent.display("Operations") = "Customer" Then : frmParent.AuthCustomer = 1 : End If
                If frmParent.display("Operations") = "GL Account" Then : frmParent.AuthGLAccount = 1 : End If
                If frmParent.display("Operations") = "Bank" Then : frmParent.AuthBank = 1 : End If
                If frmParent.display("Operations") = "Cash" Then : frmParent.AuthCash = 1 : End If
                If frmParent.display("Operations") = "Stock Issue" Then : frmParent.AuthStockIssue = 1 : End If
                If frmParent.display("Operations") = "Stock Transfer" Then : frmParent.AuthStockTransfer = 1 : End If
                If frmParent.display("Operations") = "Vendor" Then : frmParent.AuthVendor = 1 : End If
                If frmParent.display("Operations") = "Supplier Invoice" Then : frmParent.AuthSupplierInvoice = 1 : End If
                If frmParent.display("Operations") = "Debit / Credit Note" Then : frmParent.AuthCreditDebitNote = 1 : End If
                If frmParent.display("Operations") = "Cash Lodgement" Then : frmParent.AuthCashLodgement = 1 : End If
                If frmParent.display("Operations") = "Purchase Order" Then : frmParent.AuthPurchaseOrder = 1 : End If
                If frmParent.display("Operations") = "Staff" Then : frmParent.AuthStaff = 1 : End If
                If frmParent.display("Operations") = "Fixed Asset" Then : frmParent.AuthAssetMgt = 1 : End If
                If frmParent.display("Operations") = "Asset Component" Then : frmParent.AuthAssetComponent = 1 : End If
                ' This is set once any row exists for the company, even if no Operations value
                ' matched.
                frmParent.AuthorisationCheck = 1
            End While
        End If
        frmParent.Conn.Close()
    End Sub


    ''' <summary>
    ''' ErrorInd is only ever set to "Y", so the caller must initialise it. With exactly one company
    ''' in the list, the selection check is skipped.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        Dim ValidInd As Object = 0

        If cmbCompany.Items.Count <> 1 Then
            If cmbCompany.SelectedValue = "" Then
                MsgBox("You Must select a company", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text) : ErrorInd = "Y" : Exit Sub
            End If
        Else

        End If
    End Sub

    Private Sub LoginUsers(ByRef ErrorInd As Object)
        'the company is picked and date is got from here
        frmParent.Conn.Open()
        ' Quotes are doubled so an ID containing an apostrophe stays one SQL literal. The password
        ' is passed through Crypt first, so Passwords must hold the encrypted form, and quotes are
        ' doubled in that result.
        DBSelect("select * from users where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and UserId='" & Replace(txtID.Text, "'", "''") & "' and Passwords='" & Replace(frmParent.Crypt(txtPassword.Text), "'", "''") & "'")
        If frmParent.display.Read = False Then
            MsgBox("Incorrect User Id or Password", MsgBoxStyle.Information, Text)
            ErrorInd = "Y"
            ' Each early exit closes Conn itself, because this routine opened it.
            frmParent.Conn.Close()
            Exit Sub
        End If

        If frmParent.Usertype = "User" And frmParent.HasDateIssues = "Yes" Then
            MsgBox("You can only continue if you Login as either an Admin or an Auditor as you currently have date issues in the system", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            frmParent.Conn.Close()
            Exit Sub
        End If

        ' These fields are read from the current row before Conn is closed.
        frmParent.Usertype = frmParent.display("UserType")
        frmParent.UserIndexNo = frmParent.display("UserIndexNo")
        frmParent.UserSalesLocation = frmParent.display("UserSalesLocation")
        frmParent.Conn.Close()
        frmParent.UID = txtID.Text
        ' The main window's button panel is enabled below for any user type, but only Admin,
        ' Auditor and User get a permission routine.
        If frmParent.Usertype = "Admin" Then Call AdminPermission()
        If frmParent.Usertype = "Auditor" Then Call AuditorPermission()
        If frmParent.Usertype = "User" Then Call UserPermission()
        frmParent.lblSysDate.Visible = True : frmParent.PanButtons.Enabled = True
        frmParent.lblCompany.Visible = True : frmParent.lblyear.Visible = True : frmParent.PicYear.Visible = True
        frmParent.lbluser.Visible = True : frmParent.lbluser2.Visible = True
        frmParent.lbluser.Text = UCase(frmParent.UID)
        frmParent.lblCompany.Text = frmParent.CoyName
        ' Gives a two-digit day, an abbreviated month name from the current culture, and a
        ' four-digit year, separated by slashes.
        frmParent.lblSysDate.Text = Format(Now, "dd/MMM/yyyy")
    End Sub

End Class
