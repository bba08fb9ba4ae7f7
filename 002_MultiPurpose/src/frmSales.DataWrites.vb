Partial Public Class frmSales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TransType picks the branch in AddData, AddItems and DeleteData: "Sales" or "Invoice", and
    ''' any other value makes all three do nothing. AddData sets OpDate each time it runs.
    ''' </summary>
    Public Authorise, TransType, OpDate As Object

    ''' <summary>
    ''' Writes one header row with SerialNo '0', then AddItems writes one row per grid line into the
    ''' same table under the same VoucherNumber. Header and lines are told apart only by SerialNo.
    ''' </summary>
    Private Sub AddData(ByVal CustomerValue As Object)
        OpDate = Format(Now, "dd/MMM/yyyy HH:mm:ss")
        If TransType = "Sales" Then
            Dim Auth As Object = ""
            ' Authorise is left empty when AuthSales equals 1. Otherwise it holds the current user
            ' ID.
            If frmParent.AuthSales <> 1 Then Auth = frmParent.UID
            ' Text values pass through SqlText or Replace, so their single quotes are doubled.
            ' Numeric boxes go through CDbl, which throws on empty or non-numeric text before the
            ' insert is sent. For example, a blank discount stops the header and every line from
            ' being written. SalesServiceMan and PaymentModeStr are stored as empty strings.
            DBCONN.DBStockPostTransQuery("insert into Sales(CompanyCode,AcctYear,VoucherNumber,SerialNo,CurrencyCode,ExchangeRate, TotalAmountReceived,ReceivingMode,ReceivingCode,ChequeNumber,TransDate,CustomerType,CustomerCode, CustAddress,ItemDesc,SalesMan,Authorise,Discount,VAT,Commission,SalesServiceMan,OPDateTime,PaymentModeStr) values('" & _
            frmParent.CoyCode & "', " & "'" & frmParent.AcctYear & "','" & txtSalesNumber.Text.Replace("'", "''") & "','0','" & SqlText(cmbCurrency.SelectedValue) & "','" & CDbl(txtExchangeRate.Text) & "', " & "'" & CDbl(txtTotalSalesValue.Text) & "','" & SqlText(CmbReceivingMode.SelectedValue) & "','" & SqlText(CmbBankCash.SelectedValue) & "', " & "'" & txtChequeNumber.Text.Replace("'", "''") & "','" & SqlText(dtpDate.Text) & "','" & SqlText(cmbCustomerType.SelectedItem) & "', " & "'" & SqlText(CustomerValue) & "','" & txtCustAddress.Text.Replace("'", "''") & "','" & _
            txtDescription.Text.Replace("'", "''") & "', " & "'" & SqlText(cmbSalesMan.SelectedValue) & "','" & SqlText(Auth) & "','" & CDbl(txtDiscount.Text) & "', " & "'" & CDbl(txtVAT.Text) & "','" & CDbl(txtCommission.Text) & "','','" & OpDate & "','')")
            ' Lines are written only after the header insert call has returned.
            AddItems()
        End If
        If TransType = "Invoice" Then
            Dim Auth As Object = ""
            ' As for sales, Authorise is empty only when AuthInvoices equals 1.
            If frmParent.AuthInvoices <> 1 Then Auth = frmParent.UID
            ' Invoices have no receiving mode, bank, cheque or address columns. FinishedPayment
            ' starts as 'N'.
            DBCONN.DBStockPostTransQuery("insert into " & InvoiceTable() & "(CompanyCode,AcctYear,VoucherNumber,SerialNo,CurrencyCode,ExchangeRate, TotalInvoiceAmount,TransDate,CustomerCode,ItemDesc,SalesMan,Authorise,Discount,VAT, Commission,FinishedPayment) values('" & _
            frmParent.CoyCode & "', " & "'" & frmParent.AcctYear & "','" & txtSalesNumber.Text.Replace("'", "''") & "','0','" & SqlText(cmbCurrency.SelectedValue) & "','" & CDbl(txtExchangeRate.Text) & "', " & "'" & CDbl(txtTotalSalesValue.Text) & "','" & SqlText(dtpDate.Text) & "','" & SqlText(CustomerValue) & "', " & "'" & _
           txtDescription.Text.Replace("'", "''") & "','" & SqlText(cmbSalesMan.SelectedValue) & "','" & SqlText(Auth) & "', " & "'" & CDbl(txtDiscount.Text) & "','" & CDbl(txtVAT.Text) & "','" & CDbl(txtCommission.Text) & "','N')")
            AddItems()
        End If
    End Sub

    Private Sub AddItems()
        ' Count - 2 leaves out the grid's trailing new-row entry. With 3 rows, rows 0 and 1 are
        ' written.
        For i = 0 To dgvSales.Rows.Count - 2
            ' The quantity is stored in alternate units. For example, 2 units with BulkRetFact 12
            ' plus 5 loose units gives 29. This is the same formula DeliverItems checks against
            ' stock.
            Dim QtyVal As Integer = ((CInt(dgvSales.Rows(i).Cells("clmUnitQty").Value) * CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value)) + CInt(dgvSales.Rows(i).Cells("clmAltUnitQty").Value))
            If TransType = "Sales" Then
                ' Each sales line takes its own timestamp when it is inserted, so it can differ
                ' from the header's OpDate.
                Dim OPDateTime As String = Format(Now, "dd/MMM/yyyy HH:mm:ss")
                ' LoyaltyPoint and DiscountRate are always written as '0'.
                DBCONN.DBStockPostTransQuery("insert into Sales(CompanyCode,AcctYear,VoucherNumber,SerialNo,StockItem,SalesLocations, ItemQty,UnitPrice,AltUnitPrice,ItemAmount,BulkRetFact,OPDateTime,LoyaltyPoint,DiscountRate) values('" & frmParent.CoyCode & "','" & frmParent.AcctYear & "', " & "'" & txtSalesNumber.Text.Replace("'", "''") & "','" & SqlText(dgvSales.Rows(i).Cells("clmSN").Value) & "','" & SqlText(dgvSales.Rows(i).Cells("clmStockItem").Value) & "', " & "'" & SqlText(dgvSales.Rows(i).Cells("clmLocation").Value) & "', " & "'" & QtyVal & "','" & CDbl(dgvSales.Rows(i).Cells("clmUnitSellPrice").Value) & "', " & "'" & CDbl(dgvSales.Rows(i).Cells("clmAltUnitSellPrice").Value) & "','" & CDbl(dgvSales.Rows(i).Cells("clmTotal").Value) & "', " & "'" & CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value) & "','" & OPDateTime & "','0','0')")
            End If
            If TransType = "Invoice" Then
                ' Invoice lines carry no OPDateTime, and CostPrice and DiscountRate are written as
                ' '0'.
                DBCONN.DBStockPostTransQuery("insert into " & InvoiceTable() & "(CompanyCode,AcctYear,VoucherNumber,SerialNo,StockItem,SalesLocations, ItemQty,UnitPrice,AltUnitPrice,ItemAmount,BulkRetFact,CostPrice,DiscountRate) values('" & frmParent.CoyCode & "','" & frmParent.AcctYear & "', " & "'" & txtSalesNumber.Text.Replace("'", "''") & "','" & SqlText(dgvSales.Rows(i).Cells("clmSN").Value) & "', " & "'" & SqlText(dgvSales.Rows(i).Cells("clmStockItem").Value) & "','" & SqlText(dgvSales.Rows(i).Cells("clmLocation").Value) & "', " & "'" & QtyVal & "','" & CDbl(dgvSales.Rows(i).Cells("clmUnitSellPrice").Value) & "', " & "'" & CDbl(dgvSales.Rows(i).Cells("clmAltUnitSellPrice").Value) & "','" & CDbl(dgvSales.Rows(i).Cells("clmTotal").Value) & "', " & "'" & CInt(dgvSales.Rows(i).Cells("clmBulkRetFact").Value) & "','0','0')")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rows are matched on company, year and voucher number, so the header and all its lines are
    ''' removed together.
    ''' </summary>
    Private Sub DeleteData()
        If TransType = "Sales" Then
            DBCONN.DBStockPostTransQuery("delete from Sales where CompanyCode='" & frmParent.CoyCode & "' " & "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & txtSalesNumber.Text.Replace("'", "''") & "'")
        End If
        If TransType = "Invoice" Then
            DBCONN.DBStockPostTransQuery("delete from Invoices where CompanyCode='" & frmParent.CoyCode & "' " & "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & txtSalesNumber.Text.Replace("'", "''") & "'")
        End If
    End Sub

    Private Function SqlText(ByVal value As Object) As String
        ' Concatenating with "" turns Nothing or DBNull into an empty string, so an unselected
        ' combo gives '' instead of throwing.
        Dim text As String = "" & value
        ' Quotes are doubled so the value stays inside the SQL literal. For example, O'Neil
        ' becomes O''Neil.
        Return text.Replace("'", "''")
    End Function

End Class
