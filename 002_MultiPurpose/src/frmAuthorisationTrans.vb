' Fills the dgvAuthorise grid with goods dispatches, invoices, receipts and customers, one grid
' row per record. Each loader builds a query filtered by frmParent.CoyCode (and, for the three
' voucher kinds, frmParent.AcctYear), passes it to LoadDataset, then walks the first result table.
' For vouchers the query holds two statements: rows with SerialNo 0 act as headers in Tables(0),
' while rows with any other SerialNo come back in Tables(1) and are matched to their header by
' VoucherNumber as item details. Every grid row gets the same six cells: False, a date, a key, an
' amount, a type label and a slash-separated detail string.
Partial Public Class frmAuthorisationTrans
    Inherits System.Windows.Forms.Form

    Friend WithEvents dgvAuthorise As System.Windows.Forms.DataGridView

#Region "Load Transactions"
    
    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted literal, both in the SQL text
    ''' and in DataTable.Select filter expressions; for example O'Neil becomes O''Neil.
    ''' Convert.ToString turns Nothing or DBNull into an empty string, so a missing value yields an
    ''' empty literal rather than an error.
    ''' </summary>
    Private Function QuoteSql(ByVal value As Object) As String
        Return Replace(Convert.ToString(value), "'", "''")
    End Function

    Private Sub LoadGDN()
        Dim row As DataRow
        Dim DS As DataSet
        Dim DitemRow As DataRow
        Dim ItemRow() As DataRow
        Dim sSql, sSqlD, Str
        Dim VoucherNumber As String
        Dim Indx As Integer

        ' Both statements go in one string separated by a semicolon, and the loop below reads them
        ' as Tables(0) and Tables(1) in that order. Headers are sorted by TransDate, so grid rows
        ' appear oldest first; items are sorted by SerialNo, so they are appended in serial order.
        sSql = " 03select * from GoodsDispatch2 where CompanyCode='" & QuoteSql(frmParent.CoyCode) & "' " & _
        "and AcctYear='" & QuoteSql(frmParent.AcctYear) & "' and SerialNo=0 order by TransDate asc; " & _
        "03select * from GoodsDispatch2 where CompanyCode='" & QuoteSql(frmParent.CoyCode) & "' " & _
        "and AcctYear='" & QuoteSql(frmParent.AcctYear) & "' and SerialNo<>0 order by SerialNo"
        DS = Nothing
        LoadDataset(sSql, DS, "", "M")

        row = Nothing
        ItemRow = Nothing
        DitemRow = Nothing

        ' An empty header table adds no grid rows.
        For i = 0 To DS.Tables(0).Rows.Count - 1
            row = DS.Tables(0).Rows(i)

            ' The detail string joins field=value pairs with slashes. The value of
            ' LocationCustomer is used twice: once as a value, and once as the label in front of
            ' LocationCustomer2.
            Str = "Voucher Number=" & row("VoucherNumber") & "/Voucher Date=" & Format(row("TransDate"), "dd/MMM/yyyy") & "/SendingLocation=" & row("SendingLocation") & "/" & _
            "Locatin or Customer=" & row("LocationCustomer") & "/" & row("LocationCustomer") & "=" & row("LocationCustomer2") & "/" & _
            "From=" & row("DestFrom") & "/SendingAddress=" & row("SendingAddress") & "/DispatchOfficer=" & row("DispatchOfficer") & "/" & _
            "Transporter=" & row("Transporter") & "/TruckRegNo=" & row("TruckRegNo") & "/" & _
            "To=" & row("DestTo") & "/ReceivingAddress=" & row("ReceivingAddress") & "/DispatchTo=" & row("DispatchTo")

            ' Select returns an empty array when a voucher has no items. GetUpperBound(0) is then
            ' -1, so the loop adds nothing.
            ItemRow = DS.Tables(1).Select("VoucherNumber='" & QuoteSql(row("VoucherNumber")) & "'")
            For j = 0 To ItemRow.GetUpperBound(0)
                Str = Str & "/---Items Created--- " & "StockItemCodeCode=" & ItemRow(j)("StockItemCode") & "/Qty=" & ItemRow(j)("Qty")
            Next

            ' The amount cell is fixed at 0.0 for dispatches because no value is read or summed
            ' here.
            dgvAuthorise.Rows.Add(False, Format(row("TransDate"), "dd/MMM/yyyy"), row("VoucherNumber"), 0.0, "Goods Dispatch", Str)
        Next
    End Sub

    Private Sub LoadInvoice()
        Dim row As DataRow
        Dim DS As DataSet
        Dim DitemRow As DataRow
        Dim ItemRow() As DataRow
        Dim sSql, sSqlD, Str
        Dim VoucherNumber As String
        Dim Indx As Integer

        sSql = " 03select * from Invoices2 where CompanyCode='" & QuoteSql(frmParent.CoyCode) & "' " & _
        "and AcctYear='" & QuoteSql(frmParent.AcctYear) & "' and SerialNo=0 order by TransDate asc; " & _
        "03select * from Invoices2 where CompanyCode='" & QuoteSql(frmParent.CoyCode) & "' " & _
        "and AcctYear='" & QuoteSql(frmParent.AcctYear) & "' and SerialNo<>0 order by SerialNo"
        DS = Nothing
        LoadDataset(sSql, DS, "", "M")

        row = Nothing
        ItemRow = Nothing
        DitemRow = Nothing

        For i = 0 To DS.Tables(0).Rows.Count - 1
            row = DS.Tables(0).Rows(i)


            ' The header row supplies the invoice total; items are only listed, never added up.
            Str = "Voucher Number=" & row("VoucherNumber") & "/Currency Code=" & row("CurrencyCode") & "/ExchangeRate=" & row("ExchangeRate") & "/Voucher Date=" & Format(row("TransDate"), "dd/MMM/yyyy") & "/Desc=" & row("ItemDesc") & "/Customer=" & _
            row("CustomerCode") & "/TotalSalesValue=" & row("TotalInvoiceAmount")

            ItemRow = DS.Tables(1).Select("VoucherNumber='" & QuoteSql(row("VoucherNumber")) & "'")
            For j = 0 To ItemRow.GetUpperBound(0)
                Str = Str & "/---Items Created--- " & "StockItemCode=" & ItemRow(j)("StockItem") & "/Location=" & ItemRow(j)("SalesLocations") & "/Qty=" & ItemRow(j)("ItemQty") & "/Price=" & ItemRow(j)("UnitPrice") & "/Total=" & ItemRow(j)("ItemAmount")
            Next

            ' The amount cell repeats TotalInvoiceAmount from the header. If the items summed to a
            ' different figure, it would not show here.
            dgvAuthorise.Rows.Add(False, Format(row("TransDate"), "dd/MMM/yyyy"), row("VoucherNumber"), row("TotalInvoiceAmount"), "Invoice", Str)
        Next
    End Sub

    Private Sub LoadReceipt()
        Dim row As DataRow
        Dim DS As DataSet
        Dim DitemRow As DataRow
        Dim ItemRow() As DataRow
        Dim sSql, sSqlD, Str
        Dim VoucherNumber As String
        Dim Indx, TotalRecAmount, ItemLoggedValue

        sSql = " 03select * from Receipts2 where CompanyCode='" & QuoteSql(frmParent.CoyCode) & "' " & _
        "and AcctYear='" & QuoteSql(frmParent.AcctYear) & "' and SerialNo=0 order by TransDate asc; " & _
        "03select * from Receipts2 where CompanyCode='" & QuoteSql(frmParent.CoyCode) & "' " & _
        "and AcctYear='" & QuoteSql(frmParent.AcctYear) & "' and SerialNo<>0 order by SerialNo"
        DS = Nothing
        LoadDataset(sSql, DS, "", "M")

        row = Nothing
        ItemRow = Nothing
        DitemRow = Nothing

        For i = 0 To DS.Tables(0).Rows.Count - 1
            row = DS.Tables(0).Rows(i)

            ' Both accumulators are reset for each voucher. Item text is collected separately so
            ' the summed total can be written into Str before the item list.
            TotalRecAmount = 0.0
            ItemLoggedValue = ""

            ItemRow = DS.Tables(1).Select("VoucherNumber='" & QuoteSql(row("VoucherNumber")) & "'")
            For j = 0 To ItemRow.GetUpperBound(0)
                ' InvNo is read from the header row, not the item row, so every item line of a
                ' voucher repeats the same invoice number.
                ItemLoggedValue = ItemLoggedValue & "/---Items Created--- " & "Desc=" & ItemRow(j)("ItemDesc") & _
                "/InvNo=" & row("InvoiceNo") & "/" & _
                "ItemGlAccount=" & ItemRow(j)("ItemGlAccount") & "/Total=" & ItemRow(j)("ItemAmount")

                ' For example, two items with ItemAmount 100 and 50 give TotalRecAmount 150. That
                ' figure appears both as TotalRecValue in the text and in the amount cell.
                TotalRecAmount = TotalRecAmount + ItemRow(j)("ItemAmount")
            Next

            Str = "Voucher Number=" & row("VoucherNumber") & "/Currency Code=" & row("CurrencyCode") & "/ExchangeRate=" & row("ExchangeRate") & "/Voucher Date=" & Format(row("TransDate"), "dd/MMM/yyyy") & "/Desc=" & row("ItemDesc") & "/CustomerCode=" & _
            row("CustomerCode") & "/ReceivingMode=" & row("ReceivingMode") & "/ReceivingBankCash=" & row("ReceivingCode") & "/" & _
            "TotalRecValue=" & TotalRecAmount

            Str = Str & ItemLoggedValue
            ' Unlike invoices, the amount cell here is the computed item sum rather than a stored
            ' header total.
            dgvAuthorise.Rows.Add(False, Format(row("TransDate"), "dd/MMM/yyyy"), row("VoucherNumber"), TotalRecAmount, "Receipt", Str)
        Next
    End Sub

    Private Sub LoadCustomer()
        Dim row As DataRow
        Dim DS As DataSet
        Dim DitemRow As DataRow
        Dim sSql, sSqlD, Str
        Dim VoucherNumber As String
        Dim Indx As Integer

        ' Customers are filtered by company only, with no AcctYear or SerialNo condition. There is
        ' a single statement, so only Tables(0) is read.
        sSql = " 03select * from Customers2 where CompanyCode='" & QuoteSql(frmParent.CoyCode) & "'"
        DS = Nothing
        LoadDataset(sSql, DS, "", "M")


        row = Nothing
        DitemRow = Nothing

        For i = 0 To DS.Tables(0).Rows.Count - 1
            row = DS.Tables(0).Rows(i)

            ' Name parts are joined with single spaces, so an empty part such as OtherName leaves
            ' a double or trailing space.
            Str = "CustomerCode=" & row("CustomerNo") & "/Customer Full Name=" & row("Title") & " " & _
            row("Surname") & " " & row("FirstName") & " " & row("OtherName") & "/" & _
            "dob=" & row("DateOfBirth") & "/" & _
            "sex=" & row("Sex") & "/" & _
            "MaritalStat=" & row("MaritalStatus") & "/" & _
            "Religion=" & row("Religion") & "/" & _
            "Nationality=" & row("Nationality") & "/" & _
            "State=" & row("StateOfOrigin") & "/" & _
            "Lg=" & row("LocalGovt") & "/" & _
            "WedAnnr=" & row("WeddAniversary") & "/" & _
            "Colour=" & row("ColourPref") & "/" & _
            "PrefferedSize=" & row("PrefSizes") & "/" & _
            "Rating=" & row("CustomerRating") & "/" & _
            "Currency=" & row("CurrencyCode") & "/" & _
            "OtherInfo=" & row("OtherInfo") & "/" & _
            "HomeAddr=" & row("HomeAddress") & "/" & _
            "OfficeAddr=" & row("OfficeAddress") & "/" & _
            "phone1=" & row("ContactPhone") & "/" & _
            "phone2=" & row("ContactPhone2") & "/" & _
            "Email1=" & row("Email") & "/" & _
            "Email2=" & row("Email2") & "/" & _
            "Fax=" & row("Fax") & "/" & _
            "BB=" & row("BB") & "/" & _
            "Facebook=" & row("Facebook") & "/" & _
            "Twitter=" & row("Twitter")

            ' Customers have no transaction date or value, so the date cell is empty, the amount
            ' is 0.0, and CustomerNo takes the place of the voucher number.
            dgvAuthorise.Rows.Add(False, "", row("CustomerNo"), 0.0, "Customer", Str)
        Next
    End Sub


#End Region

End Class
