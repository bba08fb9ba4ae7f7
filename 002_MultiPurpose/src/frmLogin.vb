' Signs a user in to the chosen company and builds the session state that the rest of the program
' reads from frmParent. ProcessLogin runs the steps in a fixed order. CheckData checks the company
' choice. LoginUsers matches the user and sets their type and permissions. LoadAuthorisations,
' LoadCurrencies and InitialiseAccountPeriods then fill in the authorisation flags, the currency
' data and the accounting year. Each step opens a connection just before its query and closes it
' afterwards, and hands its results on only through frmParent fields.
Partial Public Class frmLogin
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents cmbCompany As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Sets all twenty-two authorisation flags to 0, then sets a flag to 1 for each of the
    ''' company's Authorisations rows whose Operations text matches its name exactly. An operation
    ''' spelled any other way leaves its flag at 0.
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

        ' DBSelect leaves its rows in frmParent.display, which is read below, so Conn must stay
        ' open until the loop ends.
        frmParent.Conn.Open()
        DBSelect("select * from Authorisations where CompanyCode='" & frmParent.CoyCode & "'")
        If frmParent.display.Hasrows Then
            While frmParent.display.Read()
                ' For example, a company with rows "GRN" and "Invoice" ends with AuthGoodsReceived
                ' and AuthInvoices at 1 and the other twenty flags at 0.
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
                ' Becomes 1 once any row is read. This method never sets it back to 0, so with no
                ' rows it keeps whatever value it had before.
                frmParent.AuthorisationCheck = 1
            End While
        End If
        frmParent.Conn.Close()
    End Sub


    ''' <summary>
    ''' ErrorInd is passed ByRef so ProcessLogin sees the "Y". A company must be picked only when
    ''' the list holds other than exactly one item; with a single company, no selection is needed.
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

    ''' <summary>
    ''' Sets ErrorInd to "Y" and leaves the session untouched when the user is refused. Otherwise it
    ''' fills in the user's fields on frmParent and shows the parent's status area.
    ''' </summary>
    Private Sub LoginUsers(ByRef ErrorInd As Object)
        'the company is picked and date is got from here
        frmParent.Conn.Open()
        ' The typed password goes through frmParent.Crypt before the comparison, so the Passwords
        ' column is matched in its encrypted form. Quotes are doubled in the id and the password
        ' so they fit inside the SQL string literals.
        DBSelect("select * from users where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and UserId='" & Replace(txtID.Text, "'", "''") & "' and Passwords='" & Replace(frmParent.Crypt(txtPassword.Text), "'", "''") & "'")
        ' No row covers both an unknown id and a wrong password, so one message answers both. Conn
        ' is closed before leaving.
        If frmParent.display.Read = False Then
            MsgBox("Incorrect User Id or Password", MsgBoxStyle.Information, Text)
            ErrorInd = "Y"
            frmParent.Conn.Close()
            Exit Sub
        End If

        ' While HasDateIssues is "Yes", only Admin and Auditor accounts get through; a plain User
        ' is refused.
        If frmParent.display("UserType") = "User" And frmParent.HasDateIssues = "Yes" Then
            MsgBox("You can only continue if you Login as either an Admin or an Auditor as you currently have date issues in the system", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            frmParent.Conn.Close()
            Exit Sub
        End If

        ' These are copied while the reader still sits on the matched row, so they must come
        ' before the Close below.
        frmParent.Usertype = frmParent.display("UserType")
        frmParent.UserIndexNo = frmParent.display("UserIndexNo")
        frmParent.UserSalesLocation = frmParent.display("UserSalesLocation")
        frmParent.Conn.Close()
        frmParent.UID = txtID.Text
        ' The brand the user is restricted to (frmEnableBrand's BandRestrict row; none or blank: all brands).
        frmParent.Conn.Open()
        ' The trailing & "" turns FirstOrDefault's Nothing, when there is no matching row, into an
        ' empty string. When several rows match, the first one's ItemBrand is kept.
        frmParent.ItemBrandFilter = ParamTable(frmParent.Conn, "select ItemBrand from BandRestrict where CompanyCode=? and UserId=?", frmParent.CoyCode & "", frmParent.UID & "").Rows.Cast(Of DataRow).Select(Function(r) r("ItemBrand") & "").FirstOrDefault() & ""
        frmParent.Conn.Close()
        ' One routine runs for each of the three known user types; any other UserType value runs
        ' none of them.
        If frmParent.Usertype = "Admin" Then Call AdminPermission()
        If frmParent.Usertype = "Auditor" Then Call AuditorPermission()
        If frmParent.Usertype = "User" Then Call UserPermission()
        ' Reached only after both refusal checks have passed, so the buttons and labels become
        ' usable only for a matched user.
        frmParent.lblSysDate.Visible = True : frmParent.PanButtons.Enabled = True
        frmParent.lblCompany.Visible = True : frmParent.lblyear.Visible = True : frmParent.PicYear.Visible = True
        frmParent.lbluser.Visible = True : frmParent.lbluser2.Visible = True
        frmParent.lbluser.Text = UCase(frmParent.UID)
        frmParent.lblCompany.Text = frmParent.CoyName
        frmParent.lblSysDate.Text = Format(Now, "dd/MMM/yyyy")
    End Sub

    ''' <summary>
    ''' Each opening of the window starts with empty entries and the cursor in the user id box.
    ''' </summary>
    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            txtID.Text = ""
            txtPassword.Text = ""
            ' Uses ActiveControl rather than Focus because the form is not yet shown during Load.
            Me.ActiveControl = txtID
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the user id or password box. A refused login keeps the window open with the
    ''' password cleared; a good one sets the user's permissions, the company's base currency and
    ''' its latest accounting year on frmParent, opens the module icons and closes this window.
    ''' </summary>
    Public Sub ProcessLogin()
        ' Stays "" unless CheckData or LoginUsers sets it to "Y".
        Dim ErrorInd As Object = ""
        Try
            CheckData(ErrorInd)
            If ErrorInd = "Y" Then Exit Sub
            frmParent.DBIndex = 1
            DBCONN.Cx()
            LoginUsers(ErrorInd)
            If ErrorInd = "Y" Then
                ' Only the password is cleared, so the user id stays for another try.
                txtPassword.Text = ""
                txtPassword.Focus()
                Exit Sub
            End If
            DBCONN.Cx()
            LoadAuthorisations()
            LoadCurrencies()
            InitialisePaymentModeDataset()
            ' "yyyy" marks that no year has been chosen, so InitialiseAccountPeriods will pick the
            ' company's latest year.
            frmParent.AcctYear = "yyyy"
            frmParent.DBIndex = 1
            DBCONN.Cx2()
            InitialiseAccountPeriods()
            AutoVoucherNo.ModuleVisibility("true")
            ' Reached only when every step above succeeded. An exception in any step goes to the
            ' Catch and leaves this window open.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The company's base currency (SystemParameters) and its currencies (Entries) as
    ''' frmParent.CurrencyDs table "Currencies".
    ''' </summary>
    Private Sub LoadCurrencies()
        ' Uses its own connection from NewConnection(1) rather than frmParent.Conn. The Finally
        ' closes it even when a query throws.
        Dim Conn As Object = NewConnection(1)
        Conn.Open()
        Try
            ' Cleared first, so a company with no BaseCurrency parameter, or with no entry for
            ' that code, ends with all three names empty instead of keeping the previous values.
            frmParent.BaseCurrencyCode = ""
            frmParent.BaseCurrencyName = ""
            frmParent.BaseFloatCurrencyName = ""
            Dim Params As DataTable = ParamTable(Conn, "select ParamValue from SystemParameters where CompanyCode=? " &
                                                 "and ModuleName='System Admin' and FieldName='BaseCurrency'", frmParent.CoyCode & "")
            If Params.Rows.Count > 0 Then frmParent.BaseCurrencyCode = Params.Rows(0)("ParamValue") & ""
            frmParent.CurrencyDs = New DataSet
            frmParent.CurrencyDs.Tables.Add(ParamTableNamed("Currencies", Conn, Nothing, "select * from Entries where CompanyCode=? " &
                                                            "and EntryType='Currency' order by Description", frmParent.CoyCode & ""))
            For Each Row As DataRow In frmParent.CurrencyDs.Tables("Currencies").Rows
                ' If several entries share the base code, the last one in Description order sets
                ' the names.
                If Row("EntryCode") & "" = frmParent.BaseCurrencyCode Then
                    frmParent.BaseCurrencyName = Row("Description") & ""
                    frmParent.BaseFloatCurrencyName = Row("ExtraInfo1") & ""
                End If
            Next
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' After a login or a change of periods (the caller has made Conn2 with Cx2): with no year
    ''' chosen yet ("yyyy") the latest year of PeriodDefinition becomes the accounting year, then
    ''' that year's periods are loaded. AcctYear stays "yyyy" while the company has no periods.
    ''' </summary>
    Public Sub InitialiseAccountPeriods()
        Dim Years As DataTable
        frmParent.Conn2.Open()
        Try
            ' If the query throws, the Finally still closes Conn2 and the exception goes to the
            ' caller.
            Years = ParamTable(frmParent.Conn2, "select distinct AcctYear from PeriodDefinition where CompanyCode=? order by AcctYear desc", frmParent.CoyCode & "")
        Finally
            frmParent.Conn2.Close()
        End Try
        ' The descending order puts the latest year in the first row. A year that was already
        ' chosen is kept as it is, even if PeriodDefinition no longer lists it.
        If Years.Rows.Count = 0 Then
            frmParent.AcctYear = "yyyy"
        ElseIf frmParent.AcctYear & "" = "" Or frmParent.AcctYear & "" = "yyyy" Then
            frmParent.AcctYear = Years.Rows(0)("AcctYear") & ""
        End If
        frmParent.lblyear.Text = frmParent.AcctYear
        ' Periods are loaded only for a real year; with "yyyy" the old PeriodDs and its year dates
        ' stay as they were.
        If frmParent.AcctYear <> "yyyy" Then LoadAccountPeriods()
    End Sub

    ''' <summary>
    ''' Loads the periods of frmParent.AcctYear through Conn2 (made by the caller's Cx2) into
    ''' frmParent.PeriodDs table "PeriodDefinition", and sets StartYearDate and EndYearDate to the
    ''' start of its first and the end of its last period.
    ''' </summary>
    Public Sub LoadAccountPeriods()
        Dim Periods As DataTable
        frmParent.Conn2.Open()
        Try
            Periods = ParamTableNamed("PeriodDefinition", frmParent.Conn2, Nothing, "select * from PeriodDefinition where CompanyCode=? and AcctYear=? order by PeriodNo",
                                      frmParent.CoyCode & "", frmParent.AcctYear & "")
        Finally
            frmParent.Conn2.Close()
        End Try
        ' A fresh DataSet on each call lets the new table be added without clashing with an
        ' earlier "PeriodDefinition" table.
        frmParent.PeriodDs = New DataSet
        frmParent.PeriodDs.Tables.Add(Periods)
        ' With no periods for the year, StartYearDate and EndYearDate keep their earlier values.
        If Periods.Rows.Count > 0 Then
            ' Ordering by PeriodNo makes the first row the earliest period. For periods 1 to 12,
            ' the year runs from period 1's PeriodStart to period 12's PeriodEnd.
            frmParent.StartYearDate = CDate(Periods.Rows(0)("PeriodStart"))
            frmParent.EndYearDate = CDate(Periods.Rows(Periods.Rows.Count - 1)("PeriodEnd"))
        End If
    End Sub

End Class
