Imports System.Data.SqlClient
Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the customer by company code and the number in txtCustomerNo, fills the controls
    ''' from that row, and records each shown value in the *Old fields that ModifyCheck compares
    ''' against on save. It also sets VarAction, which tbrButtons_ButtonClick uses to decide what
    ''' Save and Delete may do. It then fills in the opening balance, the current balance and the
    ''' date of the last transaction.
    ''' </summary>
    Private Sub RetrieveData()
        '*********Code to retrieve and display the imported data***********
        Dim DebitBalance, CreditBalance
        Dim RetrSubAcct1
        Dim ProgDate

        ' This index is set before the connection is built, the same order ManageData follows
        ' before each connection it opens.
        frmParent.DBIndex = 3 'set the index for the database
        Call Cx()   'call the database connection function

        frmParent.Conn.Open() 'open the database connection
        ' Apostrophes in the customer number are doubled so they stay inside the SQL string
        ' literal.
        DBSelect("select * from Customers where CompanyCode='" & frmParent.CoyCode & "' " & "and CustomerNo='" & txtCustomerNo.Text.Replace("'", "''") & "'") 'do the query for the selection

        'Assign variables to the selection

        If frmParent.display.Read = False Then

            ' No stored row means the number is new. VarAction becomes "ADD" only when
            ' ARPRecCustMgtDAT is 1, and otherwise keeps its previous value.
            frmParent.Conn.Close() 'close the connection
            'set default form properties for adding
            If frmParent.ARPRecCustMgtDAT = 1 Then VarAction = "ADD"

        Else
            ' When the form was opened to add a customer for another form, an existing number
            ' loads nothing and VarAction is left unchanged.
            If AddItem = "Y" Then
                frmParent.Conn.Close() 'close the connection
            Else
                ' Users without enquiry permission see a message instead of the record.
                If frmParent.ARPRecCustMgtENQ <> 1 Then
                    frmParent.Conn.Close() 'close the connection
                    MsgBox("User not authorised to do Customers Enquiry", MsgBoxStyle.Information, Me.Text)
                Else
                    ' "DELETE" marks a called-up record. Save later turns it into "MODIFY" only
                    ' when ModifyCheck finds a change, and Delete refuses any other value.
                    If frmParent.ARPRecCustMgtMOD = 1 Then VarAction = "DELETE"
                    RetrGRNAuth = frmParent.display("Authorise")
                    RetrCredtedby = frmParent.display("Credtedby")
                    txtTitle.Text = frmParent.display("Title")
                    txtsurname.Text = frmParent.display("Surname")
                    txtfirst.Text = frmParent.display("FirstName")
                    txtotherName.Text = frmParent.display("OtherName")
                    lblCustomerName.Text = "Customer Name-> " & frmParent.display("Surname") & " " &
                                           frmParent.display("FirstName") & " " & frmParent.display("OtherName")
                    lblCustomerName.Visible = True
                    dtpdob.Value = frmParent.display("DateOfBirth")
                    ' Sex and marital status are matched by SelectedItem. The other lists are
                    ' matched by SelectedValue, the same way ModifyCheck later compares them.
                    cmbsex.SelectedItem = frmParent.display("Sex")
                    cmbMaritalStatus.SelectedItem = frmParent.display("MaritalStatus")
                    cmbReligion.SelectedValue = frmParent.display("Religion")
                    cmbNationality.SelectedValue = frmParent.display("Nationality")
                    cmbState.SelectedValue = frmParent.display("StateOfOrigin")
                    cmbLg.SelectedValue = frmParent.display("LocalGovt")
                    dtpWedAnniversary.Value = frmParent.display("WeddAniversary")
                    cmbColour.SelectedValue = frmParent.display("ColourPref")
                    cmbSize.SelectedValue = frmParent.display("PrefSizes")
                    cmbRating.SelectedValue = frmParent.display("CustomerRating")
                    cmbCurrency.SelectedValue = frmParent.display("CurrencyCode")
                    txtOtherInfo.Text = frmParent.display("OtherInfo")
                    txtHomeAddress.Text = frmParent.display("HomeAddress")
                    txtOfficeAddress.Text = frmParent.display("OfficeAddress")
                    txtphone.Text = frmParent.display("ContactPhone")
                    txtphone2.Text = frmParent.display("ContactPhone2")
                    txtEmail.Text = frmParent.display("Email")
                    txtEmail2.Text = frmParent.display("Email2")
                    txtFax.Text = frmParent.display("Fax")
                    txtBB.Text = frmParent.display("BB")
                    txtFacebook.Text = frmParent.display("Facebook")
                    txtTwitter.Text = frmParent.display("Twitter")

                    RetrSubAcct1 = frmParent.display("SubAcct1")
                    cmbSubAcct1.SelectedValue = frmParent.display("SubAcct1")
                    cmbSubAcct2.SelectedValue = frmParent.display("SubAcct2")
                    cmbCategory.SelectedValue = frmParent.display("CustomerCategory")
                    txtLoyaltyCode.Text = frmParent.display("LoyaltyCode")
                    '*******************END OF MAIN TABLE RETRIEVAL*******************

                    frmParent.Conn.Close() 'close the connection
                    'SET OLD VARIABLES
                    TitleOld = txtTitle.Text
                    ' The snapshot is read back from the controls rather than from the reader, so
                    ' ModifyCheck compares control values with control values. For the pickers
                    ' this means their display Text, not the stored DateTime.
                    surnameOld = txtsurname.Text
                    firstOld = txtfirst.Text
                    otherNameOld = txtotherName.Text
                    dobOld = dtpdob.Text
                    WedAnniversaryOld = dtpWedAnniversary.Text
                    ColourOld = cmbColour.SelectedValue
                    SizeOld = cmbSize.SelectedValue
                    RatingOld = cmbRating.SelectedValue
                    CurrencyOld = cmbCurrency.SelectedValue
                    OtherInfoOld = txtOtherInfo.Text
                    HomeaddressOld = txtHomeAddress.Text
                    OfficeaddressOld = txtOfficeAddress.Text
                    phoneOld = txtphone.Text
                    phone2Old = txtphone2.Text
                    EmailOld = txtEmail.Text
                    Email2Old = txtEmail2.Text
                    FaxOld = txtFax.Text
                    BBOld = txtBB.Text
                    FacebookOld = txtFacebook.Text
                    TwitterOld = txtTwitter.Text
                    SexOld = cmbsex.SelectedItem
                    MaritalStatusOld = cmbMaritalStatus.SelectedItem
                    ReligionOld = cmbReligion.SelectedValue
                    NationalityOld = cmbNationality.SelectedValue
                    StateOld = cmbState.SelectedValue
                    LgOld = cmbLg.SelectedValue
                    SubAcct1Old = cmbSubAcct1.SelectedValue
                    SubAcct2Old = cmbSubAcct2.SelectedValue
                    CategoryOld = cmbCategory.SelectedValue
                    LoyaltyCodeOld = txtLoyaltyCode.Text

                    ' The balance shows "0.00" unless an "Opening Balance" row exists for this
                    ' company, year and customer.
                    txtOpeningBalance.Text = Format(0, "Standard")
                    '******code to retrieve opening balance *******
                    frmParent.Conn.Open() 'open the database connection
                    DBSelect("select TransAmount from CustomerTransactions where CompanyCode='" & frmParent.CoyCode & "' " & "and AcctYear='" & frmParent.AcctYear & "' and CustomerNo='" & txtCustomerNo.Text.Replace("'", "''") & "' " & "and TransSource='Opening Balance'")
                    ' Only the first matching row is read, so a second opening-balance row for the
                    ' year would not be shown.
                    If frmParent.display.Read = True Then txtOpeningBalance.Text = Format(frmParent.display("TransAmount"), "Standard")
                    frmParent.Conn.Close() 'close the connection

                    '************code for current balance
                    DebitBalance = 0
                    ' These sums cover every transaction for the year, the opening balance
                    ' included. Rows marked "S" fall into neither sum.
                    Call GetDbScalar("Select SUM(TransAmount) from CustomerTransactions where CompanyCode='" & frmParent.CoyCode & "' " & "and AcctYear='" & frmParent.AcctYear & "' and CustomerNo='" & txtCustomerNo.Text.Replace("'", "''") & "' " & "and DebitCredit='D'", DebitBalance)
                    CreditBalance = 0
                    Call GetDbScalar("Select SUM(TransAmount) from CustomerTransactions where CompanyCode='" & frmParent.CoyCode & "' " & "and AcctYear='" & frmParent.AcctYear & "' and CustomerNo='" & txtCustomerNo.Text.Replace("'", "''") & "' " & "and DebitCredit='C'", CreditBalance)
                    ' A positive result is a debit balance. For example, debits of 500 and credits
                    ' of 200 show as "300.00".
                    txtCurBalance.Text = Format(DebitBalance - CreditBalance, "Standard")

                    '************CODE FOR DISPLAYING LAST TRANS DATE AS AT*********************
                    ProgDate = frmParent.StartYearDate
                    frmParent.Conn.Open()
                    ' Rows are sorted newest first, so the first row read holds the latest date.
                    ' With no rows, ProgDate keeps the unformatted year start date.
                    DBSelect("select TransDate from CustomerTransactions where CompanyCode='" & frmParent.CoyCode & "' " & "and AcctYear='" & frmParent.AcctYear & "' and CustomerNo='" & txtCustomerNo.Text.Replace("'", "''") & "' order by TransDate desc")
                    If frmParent.display.Read = True Then ProgDate = Format(frmParent.display("TransDate"), "dd/MMM/yyyy")
                    frmParent.Conn.Close()
                    lblCurBalance.Text = "Current Balance As At " & ProgDate

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A future date is caught only when the picker loses focus, and it is replaced with the
    ''' current date and time.
    ''' </summary>
    Private Sub dtpdob_LostFocus(sender As System.Object, e As System.EventArgs) Handles dtpdob.LostFocus
        If dtpdob.Value > Now Then
            'validate the date of entry
            MsgBox("Date Of Birth cannot be greater than Today")
            dtpdob.Value = Now
        Else
        End If
    End Sub

    Private Sub dtpdob_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtpdob.ValueChanged

    End Sub

    ''' <summary>
    ''' The same rule applies to the wedding anniversary: a future date is reset to now when the
    ''' picker loses focus.
    ''' </summary>
    Private Sub dtpWedAnniversary_LostFocus(sender As System.Object, e As System.EventArgs) Handles dtpWedAnniversary.LostFocus
        If dtpWedAnniversary.Value > Now Then
            'validate the date of entry
            MsgBox("Wedding Anniversary Date cannot be greater than Today")
            dtpWedAnniversary.Value = Now
        Else
        End If
    End Sub

    Private Sub dtpWedAnniversary_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dtpWedAnniversary.ValueChanged

    End Sub
End Class
