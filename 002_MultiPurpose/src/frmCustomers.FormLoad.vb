Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens in ADD mode (with ARPRecCustMgtDAT) on the next customer number. Opened by
    ''' LoadDataSets.Customers with AddItem "Y", the currency is the caller's and cannot change.
    ''' </summary>
    Private Sub frmCustomers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' A base currency is required because ClearControls falls back to it as the default
            ' customer currency.
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("No Base Currency Selected, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
            End If
            formProperties(Me)
            Me.DoubleBuffered = True
            ButtonImages("LookUp", btnLookup)
            ButtonImages("Search", btnDisplay)
            tbrButtons.ImageList = frmParent.ImageList1

            ' An empty TranSource defaults to "ARP". Only "POS" switches EntriesDAT to the
            ' point-of-sale right.
            If TranSource & "" = "" Then TranSource = "ARP"
            ' New codes added from the combo boxes need the entries right of the module that
            ' opened the screen.
            EntriesDAT = frmParent.ARPStEntDefDAT
            If TranSource = "POS" Then EntriesDAT = frmParent.POSStEntDefDAT

            ' All four pickers display dates in frmParent.Dateformat.
            For Each Picker As DateTimePicker In New DateTimePicker() {dtpdob, dtpWedAnniversary, dtpStartDate, dtpEndDate}
                Picker.Format = DateTimePickerFormat.Custom
                Picker.CustomFormat = frmParent.Dateformat
            Next
            ' The start and end pickers default to the accounting year. When no year start is set,
            ' both use the system date.
            If frmParent.StartYearDate & "" <> "" Then
                dtpStartDate.Value = CDate(frmParent.StartYearDate)
                dtpEndDate.Value = CDate(frmParent.EndYearDate)
            Else
                dtpStartDate.Value = CDate(frmParent.lblSysDate.Text)
                dtpEndDate.Value = CDate(frmParent.lblSysDate.Text)
            End If

            ' Each call fills a frmParent dataset that is bound below. Loading must come first
            ' because BindEntries reads the first table of each.
            LoadDataSets.Religion("Load", TranSource, EntriesDAT)
            LoadDataSets.Nationality("Load", TranSource, EntriesDAT)
            LoadDataSets.State("Load", TranSource, EntriesDAT)
            LoadDataSets.LG("Load", TranSource, EntriesDAT)
            LoadDataSets.Colour("Load", TranSource, EntriesDAT)
            LoadDataSets.Size("Load", TranSource, EntriesDAT)
            LoadDataSets.Rating("Load", TranSource, EntriesDAT)
            LoadDataSets.Category("Load", TranSource, EntriesDAT)
            BindEntries(cmbReligion, frmParent.ReligionDS)
            BindEntries(cmbNationality, frmParent.NationalityDs)
            BindEntries(cmbState, frmParent.StateDS)
            BindEntries(cmbLg, frmParent.LGDS)
            BindEntries(cmbColour, frmParent.ColourDS)
            BindEntries(cmbSize, frmParent.SizeDS)
            BindEntries(cmbRating, frmParent.RatingDS)
            BindEntries(cmbCategory, frmParent.CategoryDS)

            Dim Currencies As DataTable = PostVouchers.PostQuery(1, "select EntryCode,Description from Entries where CompanyCode=? and EntryType='Currency' order by Description", frmParent.CoyCode & "")
            cmbCurrency.DataSource = Currencies
            cmbCurrency.DisplayMember = "Description"
            cmbCurrency.ValueMember = "EntryCode"

            ' The sub-account lists must be bound before ClearControls, which sets their
            ' SelectedValue to "".
            LoadSubAccounts()

            ' ClearControls resets VarAction and the currency choice. Only afterwards is the
            ' currency combo locked for callers using AddItem "Y".
            ClearControls()
            If AddItem = "Y" Then cmbCurrency.Enabled = False
            AutoVoucherNo.NextNumber("LastCustomerNumber", "CustomerPrefix", txtCustomerNo.Text, prefix)
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The first table of each dataset must have Description and EntryCode columns: the combo shows
    ''' the description and holds the code.
    ''' </summary>
    Private Sub BindEntries(ByVal cbo As ComboBox, ByVal ds As DataSet)
        cbo.DataSource = ds.Tables(0)
        cbo.DisplayMember = "Description"
        cbo.ValueMember = "EntryCode"
    End Sub

    ''' <summary>
    ''' The two customer sub accounts are GL accounts (not account heads) whose codes start with
    ''' the ARP parameters ARPCustomerSubAcct1Pref and ARPCustomerSubAcct2Pref; an empty prefix
    ''' lists every account. Each list starts with a blank row.
    ''' </summary>
    Private Sub LoadSubAccounts()
        ' The prefixes come from database 1 and the accounts from database 2. Each connection is
        ' closed as soon as its table is read.
        Dim Conn As Object = NewConnection(1)
        Conn.Open()
        Dim Params As DataTable = ParamTable(Conn, "select FieldName,ParamValue from SystemParameters where CompanyCode=? and ModuleName=? " & _
                                             "and (FieldName=? or FieldName=?)", frmParent.CoyCode & "", "ARP", "ARPCustomerSubAcct1Pref", "ARPCustomerSubAcct2Pref")
        Conn.Close()
        Dim Prefix1 As String = "", Prefix2 As String = ""
        ' If a parameter appears in more than one row, the last row read wins. A missing parameter
        ' leaves its prefix empty.
        For Each Row As DataRow In Params.Rows
            If Row("FieldName") & "" = "ARPCustomerSubAcct1Pref" Then Prefix1 = Row("ParamValue") & ""
            If Row("FieldName") & "" = "ARPCustomerSubAcct2Pref" Then Prefix2 = Row("ParamValue") & ""
        Next

        Conn = NewConnection(2)
        Conn.Open()
        Dim Accounts As DataTable = ParamTable(Conn, "select AcctCode,AcctName from GLAccounts where CompanyCode=? and AccountHead=? order by AcctName", _
                                               frmParent.CoyCode & "", "N")
        Conn.Close()

        SubAcctDs = New DataSet
        SubAcctDs.Tables.Add(SubAccountList(Accounts, Prefix1, "SubAcct1"))
        SubAcctDs.Tables.Add(SubAccountList(Accounts, Prefix2, "SubAcct2"))
        cmbSubAcct1.DataSource = SubAcctDs.Tables("SubAcct1")
        cmbSubAcct1.DisplayMember = "AcctName"
        cmbSubAcct1.ValueMember = "AcctCode"
        cmbSubAcct2.DataSource = SubAcctDs.Tables("SubAcct2")
        cmbSubAcct2.DisplayMember = "AcctName"
        cmbSubAcct2.ValueMember = "AcctCode"
    End Sub

    ''' <summary>
    ''' Clone copies only the columns. The blank row is added positionally with AcctCode "" and
    ''' AcctName " ", giving a SelectedValue of "" a row to select. Matching rows keep the name
    ''' order of the query; for example, prefix "4" keeps codes 4010 and 40 but drops 5010.
    ''' </summary>
    Private Function SubAccountList(ByVal Accounts As DataTable, ByVal AcctPrefix As String, ByVal TableName As String) As DataTable
        Dim List As DataTable = Accounts.Clone()
        List.TableName = TableName
        List.Rows.Add("", " ")
        For Each Row As DataRow In Accounts.Rows
            If (Row("AcctCode") & "").StartsWith(AcctPrefix) Then List.ImportRow(Row)
        Next
        Return List
    End Function

    ''' <summary>
    ''' Sets CustSupp to "Y" at the first missing required field and says which one.
    ''' </summary>
    Private Sub CheckData(ByRef CustSupp)
        ' The checks run in this order and stop at the first failure. CustSupp is only ever set
        ' here, never cleared.
        If txtCustomerNo.Text = "" Then
            MsgBox("Customer Code cannot be blank", MsgBoxStyle.Information, Me.Text)
            CustSupp = "Y"
            Exit Sub
        End If
        If txtsurname.Text = "" Then
            MsgBox("Surname cannot be blank", MsgBoxStyle.Information, Me.Text)
            CustSupp = "Y"
            Exit Sub
        End If
        If cmbCurrency.SelectedValue & "" = "" Then
            MsgBox("Currency must be selected", MsgBoxStyle.Information, Me.Text)
            CustSupp = "Y"
            Exit Sub
        End If
        ' Date of birth is compared with Now, so the current date itself is allowed.
        If dtpdob.Value > Now Then
            MsgBox("Date Of Birth cannot be greater than Today", MsgBoxStyle.Information, Me.Text)
            CustSupp = "Y"
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Writes the customer inside ManageData's stock transaction. With customer authorisation on
    ''' (AuthCustomer = 1) a new customer waits in Customers2 until frmAuthorisationTrans approves
    ''' it; otherwise it goes to Customers, authorised by the current user.
    ''' </summary>
    Private Sub AddData()
        Dim TableName As String = "Customers"
        Dim Authorised As Object = frmParent.UID & ""
        Dim CreatedBy As Object = frmParent.UID & ""
        ' Only a new customer with authorisation on goes to Customers2, with an empty Authorise
        ' value.
        If VarAction = "ADD" And frmParent.AuthCustomer = 1 Then
            TableName = "Customers2"
            Authorised = ""
        End If
        ' When modifying, the authoriser and creator held in RetrGRNAuth and RetrCredtedby are
        ' kept, so an edit does not re-stamp them with the current user.
        If VarAction = "MODIFY" Then
            Authorised = RetrGRNAuth & ""
            CreatedBy = RetrCredtedby & ""
        End If

        ' Values are matched to columns by position, so a new column needs its placeholder and
        ' value at the same place. Dates are stored as dd/MMM/yyyy text, and unselected combos
        ' give "".
        PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "insert into " & TableName & "(CompanyCode,CustomerNo,Title,Surname,FirstName,OtherName," & _
            "DateOfBirth,Sex,MaritalStatus,Religion,Nationality,StateOfOrigin,LocalGovt,WeddAniversary,ColourPref,PrefSizes,CustomerRating," & _
            "CurrencyCode,OtherInfo,HomeAddress,OfficeAddress,ContactPhone,ContactPhone2,Email,Email2,Fax,BB,Facebook,Twitter,Authorise,Credtedby," & _
            "SubAcct1,SubAcct2,CustomerCategory,LoyaltyCode) values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)", _
            frmParent.CoyCode & "", txtCustomerNo.Text, txtTitle.Text, txtsurname.Text, txtfirst.Text, txtotherName.Text, _
            Format(dtpdob.Value, "dd/MMM/yyyy"), cmbsex.SelectedItem & "", cmbMaritalStatus.SelectedItem & "", cmbReligion.SelectedValue & "", _
            cmbNationality.SelectedValue & "", cmbState.SelectedValue & "", cmbLg.SelectedValue & "", Format(dtpWedAnniversary.Value, "dd/MMM/yyyy"), _
            cmbColour.SelectedValue & "", cmbSize.SelectedValue & "", cmbRating.SelectedValue & "", cmbCurrency.SelectedValue & "", _
            txtOtherInfo.Text, txtHomeAddress.Text, txtOfficeAddress.Text, txtphone.Text, txtphone2.Text, txtEmail.Text, txtEmail2.Text, _
            txtFax.Text, txtBB.Text, txtFacebook.Text, txtTwitter.Text, Authorised, CreatedBy, _
            cmbSubAcct1.SelectedValue & "", cmbSubAcct2.SelectedValue & "", cmbCategory.SelectedValue & "", txtLoyaltyCode.Text)
    End Sub

    ''' <summary>
    ''' Deletes only from Customers, not Customers2, inside the stock transaction ManageData opened.
    ''' </summary>
    Private Sub DeleteData()
        PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "delete from Customers where CompanyCode=? and CustomerNo=?", _
                              frmParent.CoyCode & "", txtCustomerNo.Text)
    End Sub

    ''' <summary>
    ''' Empties every field (the customer number stays) and forgets the loaded record, so VarAction
    ''' is "" until RetrieveData sets it again.
    ''' </summary>
    Private Sub ClearControls()
        ' An empty VarAction means no record is loaded, so AddData treats it as neither ADD nor
        ' MODIFY.
        VarAction = ""
        RetrGRNAuth = ""
        RetrCredtedby = ""
        txtTitle.Text = ""
        txtsurname.Text = ""
        txtfirst.Text = ""
        txtotherName.Text = ""
        ' Both date pickers fall back to the system date.
        dtpdob.Value = CDate(frmParent.lblSysDate.Text)
        dtpWedAnniversary.Value = CDate(frmParent.lblSysDate.Text)
        cmbsex.SelectedItem = Nothing
        cmbMaritalStatus.SelectedItem = Nothing
        cmbReligion.SelectedValue = ""
        cmbNationality.SelectedValue = ""
        cmbState.SelectedValue = ""
        cmbLg.SelectedValue = ""
        cmbColour.SelectedValue = ""
        cmbSize.SelectedValue = ""
        cmbRating.SelectedValue = ""
        cmbCategory.SelectedValue = ""
        ' For the sub accounts, "" selects the blank row that SubAccountList put first.
        cmbSubAcct1.SelectedValue = ""
        cmbSubAcct2.SelectedValue = ""
        ' A caller using AddItem with a currency fixes that currency. Otherwise the base currency
        ' is used.
        If AddItem = "Y" And AddItemCurrencyCode & "" <> "" Then
            cmbCurrency.SelectedValue = AddItemCurrencyCode
        Else
            cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode
        End If
        txtOtherInfo.Text = ""
        txtHomeAddress.Text = ""
        txtOfficeAddress.Text = ""
        txtphone.Text = ""
        txtphone2.Text = ""
        txtEmail.Text = ""
        txtEmail2.Text = ""
        txtFax.Text = ""
        txtBB.Text = ""
        txtFacebook.Text = ""
        txtTwitter.Text = ""
        txtLoyaltyCode.Text = ""
        ' Both balances show 0.00 until a customer is loaded.
        txtOpeningBalance.Text = Format(0, "Standard")
        txtCurBalance.Text = Format(0, "Standard")
        lblCurBalance.Text = "Current Balance"
        lblCustomerName.Visible = False
        LinkPrint.Visible = False
        dgvCustomer.Rows.Clear()
        ClearOldControls()
    End Sub

    ''' <summary>
    ''' The old-value copies are emptied so that nothing from the previously loaded customer remains
    ''' in them.
    ''' </summary>
    Private Sub ClearOldControls()
        TitleOld = "" : surnameOld = "" : firstOld = "" : otherNameOld = ""
        dobOld = "" : WedAnniversaryOld = "" : OtherInfoOld = ""
        HomeaddressOld = "" : OfficeaddressOld = "" : phoneOld = "" : phone2Old = ""
        EmailOld = "" : Email2Old = "" : FaxOld = "" : BBOld = "" : FacebookOld = "" : TwitterOld = ""
        ColourOld = "" : SizeOld = "" : RatingOld = "" : CurrencyOld = ""
        SexOld = "" : MaritalStatusOld = "" : ReligionOld = "" : NationalityOld = "" : StateOld = ""
        LgOld = "" : SubAcct1Old = "" : SubAcct2Old = "" : CategoryOld = "" : LoyaltyCodeOld = ""
    End Sub

End Class
