''' <summary>
''' Customers who owe money at a date: CustomerTransactions debits less credits, largest first.
''' </summary>
Public Class frmDebtorsList

    Private Sub frmDebtorsList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormDesign.formProperties(Me)
        dtpDate.Format = DateTimePickerFormat.Custom
        dtpDate.CustomFormat = frmParent.Dateformat
        dtpDate.Value = frmParent.lblSysDate.Text
        DisplayDebtors()
    End Sub

    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        DisplayDebtors()
    End Sub

    Private Sub DisplayDebtors()
        Try
            LoadDataSets.Customers(frmParent.BaseCurrencyCode, "Load")
            ' Every transaction of the company is read once, and each customer's rows are picked
            ' out in memory by the Select below; customers come from frmParent.CustomerDs.
            Dim Trans As DataTable = POSSales.SelectTable(3, "select CustomerNo,TransDate,DebitCredit,TransAmount from CustomerTransactions where CompanyCode=?", frmParent.CoyCode & "")
            Dim Debtors As New DataTable
            Debtors.Columns.Add("CustomerNo") : Debtors.Columns.Add("CustomerName") : Debtors.Columns.Add("Phone") : Debtors.Columns.Add("Balance", GetType(Double))
            Dim AsAt As Date = dtpDate.Value.Date
            Dim Total As Double = 0
            For Each c As DataRow In frmParent.CustomerDs.Tables(0).Rows
                ' Rows whose CustomerNo is "New" are skipped.
                If c("CustomerNo") & "" = "New" Then Continue For
                Dim Balance As Double = 0
                For Each t As DataRow In Trans.Select("CustomerNo='" & (c("CustomerNo") & "").Replace("'", "''") & "'")
                    ' Rows with an unreadable TransDate, or dated after the chosen date, are left
                    ' out, so the balance is as at that date.
                    If Not IsDate(t("TransDate")) OrElse CDate(t("TransDate")).Date > AsAt Then Continue For
                    ' Debits add and all other rows subtract, e.g. debits 500 and 120 with a
                    ' credit of 200 give 420.
                    If t("DebitCredit") & "" = "D" Then Balance += Val(t("TransAmount") & "") Else Balance -= Val(t("TransAmount") & "")
                Next
                ' Only balances above zero after rounding to 2 places are listed; the total adds
                ' the unrounded balance.
                If Math.Round(Balance, 2) > 0 Then Debtors.Rows.Add(c("CustomerNo"), c("CustName"), c("ContactPhone"), Math.Round(Balance, 2)) : Total += Balance
            Next
            ' The grid binds to the table's DefaultView, so this sort shows the largest debtor
            ' first.
            Debtors.DefaultView.Sort = "Balance DESC"
            dgvDebtors.DataSource = Debtors
            lblTotal.Text = "Total Outstanding: " & Format(Total, "Standard")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
