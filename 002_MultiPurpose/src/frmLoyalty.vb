''' <summary>
''' Customer loyalty: each registered customer's points earned, redeemed and balance
''' (LoyaltyCustomerTrans, as POSSales.GetCustLoyaltyBalance counts them) and the selected
''' customer's point movements.
''' </summary>
Public Class frmLoyalty
    ''' <summary>
    ''' Trans holds every LoyaltyCustomerTrans row of the company, read once in Load; the selection
    ''' handler filters it in memory for each customer, with no further database reads.
    ''' </summary>
    Dim Trans As DataTable
    Dim Balances As DataTable

    Private Sub frmLoyalty_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            lblRule.Text = "Global loyalty rule: " & frmParent.LoyaltyGlobalRule & "   Method: " & frmParent.LoyaltyGlobalRuleMethod & "   Value: " & frmParent.LoyaltyGlobalRuleValue
            LoadDataSets.Customers(frmParent.BaseCurrencyCode, "Load")
            ' Appending "" turns a Nothing company code into an empty string before it is passed
            ' as the parameter.
            Trans = POSSales.SelectTable(3, "select * from LoyaltyCustomerTrans where CompanyCode=?", frmParent.CoyCode & "")
            Balances = New DataTable
            Balances.Columns.Add("CustomerNo") : Balances.Columns.Add("CustomerName")
            Balances.Columns.Add("PointsEarned", GetType(Double)) : Balances.Columns.Add("PointsRedeemed", GetType(Double)) : Balances.Columns.Add("Balance", GetType(Double))
            For Each c As DataRow In frmParent.CustomerDs.Tables(0).Rows
                ' The "New" row is skipped, so it never gets a balance line.
                If c("CustomerNo") & "" = "New" Then Continue For
                ' The code is placed inside a Compute filter string, so single quotes are doubled;
                ' for example, O'Neil becomes O''Neil.
                Dim Code As String = (c("CustomerNo") & "").Replace("'", "''")
                ' Credits are points earned and debits points spent, as GetCustLoyaltyBalance counts.
                Dim Earned As Object = Trans.Compute("SUM(LoyaltyPoint)", "DebitCredit='C' and CustomerNo='" & Code & "'")
                Dim Spent As Object = Trans.Compute("SUM(LoyaltyPoint)", "DebitCredit='D' and CustomerNo='" & Code & "'")
                ' Compute returns DBNull when no row matches, and that is counted as 0; for
                ' example, 120 points credited and none debited gives Got 120, Used 0 and Balance
                ' 120.
                Dim Got As Double = IIf(IsDBNull(Earned), 0, Earned), Used As Double = IIf(IsDBNull(Spent), 0, Spent)
                Balances.Rows.Add(c("CustomerNo"), c("CustName"), Got, Used, Got - Used)
            Next
            dgvCustomers.DataSource = Balances
        Catch ex As Exception
            ' If anything above fails, the message is shown, and the grid stays unbound when the
            ' failure comes before the binding.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFind.TextChanged
        ' TextChanged can fire before Load has built Balances, or after Load failed.
        If Balances Is Nothing Then Exit Sub
        ' Brackets are escaped first, so the brackets added for % and * are not escaped again; for
        ' example, "50%" becomes LIKE '%50[%]%' and matches the percent sign literally.
        Balances.DefaultView.RowFilter = "CustomerName LIKE '%" & txtFind.Text.Replace("'", "''").Replace("[", "[[]").Replace("%", "[%]").Replace("*", "[*]") & "%'"
    End Sub

    Private Sub dgvCustomers_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvCustomers.SelectionChanged
        If Trans Is Nothing OrElse dgvCustomers.CurrentRow Is Nothing Then Exit Sub
        ' A new DataView is used each time, so Trans's own DefaultView is never filtered.
        Dim View As New DataView(Trans)
        ' The customer number comes from the selected Balances row, and its quotes are doubled for
        ' the filter string.
        View.RowFilter = "CustomerNo='" & (dgvCustomers.CurrentRow.Cells("CustomerNo").Value & "").Replace("'", "''") & "'"
        dgvTrans.DataSource = View
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
