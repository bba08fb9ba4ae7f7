' Handles the customer form's code combos, statement link and balances link. Choosing "New" in the
' size, rating or category combo passes that combo to a matching AutoAddCodes routine and shows
' any message left in Val. The balances link loads the company's customers and current-year
' transactions in one call, sums each customer's debits and credits in memory, writes one row per
' customer into the shared ds dataset, then reopens the balances form.
Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form

    Private Sub cmbSize_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSize.SelectionChangeCommitted
        'Add Size Codes autamatically
        If cmbSize.SelectedValue = "New" Then
            Dim Val = ""
            AutoAddCodes.Size(cmbSize, Val, TranSource, EntriesDAT)
            ' Val starts empty, so a message box appears only when the call leaves text in it.
            If Val <> "" Then
                MsgBox(Val, vbInformation, Me.Text)
            End If
        Else

        End If
    End Sub

    Private Sub cmbRating_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRating.SelectedIndexChanged

    End Sub

    Private Sub cmbRating_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRating.SelectionChangeCommitted
        'Add Rating Codes autamatically
        If cmbRating.SelectedValue = "New" Then
            Dim Val = ""
            AutoAddCodes.Rating(cmbRating, Val, TranSource, EntriesDAT)
            If Val <> "" Then
                MsgBox(Val, vbInformation, Me.Text)
            End If
        Else

        End If
    End Sub

    Private Sub LinkPrint_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkPrint.LinkClicked
        'Customer Statement
        frmCustomerStatement.Close()
        frmCustomerStatement.Show()
    End Sub

    Private Sub LinkCustomerBalances_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkCustomerBalances.Click
        Try
            'Customer Balances
            Dim SQLCommand
            Dim dsData As DataSet = Nothing
            Dim dr As DataRow = Nothing
            Dim drCustomers As DataRow = Nothing
            Dim Debit, Credit As Object
            Dim DRBalance, CRBalance As Object

            ' Single quotes in the company code and year are doubled before being placed inside
            ' the quoted literals. Customers are read from Tables(0) and transactions from
            ' Tables(1), so the order of the two selects matters.
            SQLCommand = " 03" & _
              "select CustomerNo,CurrencyCode,Surname +' '+ FirstName +' '+ OtherName as CustName " & _
              "from Customers where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' " & _
              "order by Surname; " & _
              "03" & _
              "select * from CustomerTransactions where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' and AcctYear='" & Replace(frmParent.AcctYear, "'", "''") & "'"
            DBCONN.LoadDataset(SQLCommand, dsData, "", "M")

            Debit = Nothing
            Credit = Nothing
            CRBalance = 0.0
            DRBalance = 0.0

            'Initialize the data set
            ds = New ARPDataset

            For I As Integer = 0 To dsData.Tables(0).Rows.Count - 1
                dr = dsData.Tables(0).Rows(I)
                ' Reset for each customer, so a customer with no transactions does not inherit the
                ' previous customer's totals.
                CRBalance = 0.0
                ' Compute returns DBNull when no rows match, and the IsDBNull check turns that
                ' into zero. Debits are summed into CRBalance and credits into DRBalance.
                Debit = dsData.Tables(1).Compute("SUM(TransAmount)", "CustomerNo='" & dr("CustomerNo") & "' " & _
                                                 "and DebitCredit='D'")
                If Not IsDBNull(Debit) Then CRBalance = CDbl(Debit)
                DRBalance = 0.0
                Credit = dsData.Tables(1).Compute("SUM(TransAmount)", "CustomerNo='" & dr("CustomerNo") & "' " & _
                                                 "and DebitCredit='C'")
                If Not IsDBNull(Credit) Then DRBalance = CDbl(Credit)
                'Populate the report
                drCustomers = ds.Tables("CustomerBalances").Rows.Add()
                drCustomers("Codes") = dr("CustomerNo")
                drCustomers("Names") = dr("CustName")
                drCustomers("CurrencyCode") = dr("CurrencyCode")
                ' Balance is debits minus credits: 500 debited and 200 credited gives 300, while
                ' 100 debited and 250 credited gives -150.
                drCustomers("CustSupBalance") = CRBalance - DRBalance
            Next
            frmCustomerBalances.Close()
            frmCustomerBalances.Show()
        Catch ex As Exception
            ' Any failure before the form is shown is reported here, and the balances form is not
            ' reopened.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmbCategory_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCategory.SelectionChangeCommitted
        'Add Category Codes autamatically
        If cmbCategory.SelectedValue = "New" Then
            ' Same pattern as the size and rating combos, using the category routine.
            Dim Val = ""
            AutoAddCodes.Category(cmbCategory, Val, TranSource, EntriesDAT)
            If Val <> "" Then
                MsgBox(Val, vbInformation, Me.Text)
            End If
        Else

        End If
    End Sub
End Class
