' Fills the authorisation grid dgvAuthorise with pending staff, fixed asset, asset component,
' payment, journal voucher, goods received and stock take records for the company in
' frmParent.CoyCode, and for goods received and stock takes also for the year in
' frmParent.AcctYear. Each loader that queries directly builds SQL with values passed through
' EscapeQuotes, fills a DataSet through DBCONN.LoadDataset, and appends one unticked row per
' record: date, number, amount, type label and a slash-separated key=value description. Payments
' and journal vouchers go through LoadVouchers instead. The direct loaders never clear the grid,
' so calling one twice lists its records twice.
Partial Public Class frmAuthorisationTrans
    Inherits System.Windows.Forms.Form

    Friend WithEvents lvwAuthorise As System.Windows.Forms.ListView

    ''' <summary>
    ''' Late-bound loop counters shared by every loader; LoadGRN222 and LoadStockTake222 use i for
    ''' header rows and j for line rows at the same time.
    ''' </summary>
    Dim i, j As Object

    ''' <summary>
    ''' Doubles each single quote so the value stays inside a quoted SQL or DataTable.Select
    ''' literal, so ab'c becomes ab''c; Convert.ToString turns Nothing into an empty string.
    ''' </summary>
    Private Shared Function EscapeQuotes(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    Private Sub LoadStaff()
        Dim dsdeposits As DataSet
        Dim lnrow, lndetailrow As DataRow
        Dim sSql, sdesc
        sSql = " 04select * from Staff2 where CompanyCode='" & EscapeQuotes(frmParent.CoyCode) & "'"
        ' dsdeposits is Nothing here and Tables(0) is read right after the call, so the loop
        ' depends on LoadDataset assigning the DataSet through its argument.
        dsdeposits = Nothing
        DBCONN.LoadDataset(sSql, dsdeposits, "", "M")
        lnrow = Nothing
        lndetailrow = Nothing
        For i = 0 To dsdeposits.Tables(0).Rows.Count - 1
            lnrow = dsdeposits.Tables(0).Rows(i)
            sdesc = "StaffNo=" & lnrow.Item("StaffNo") & "/Staff Full Name=" & lnrow.Item("Title") & " " & lnrow.Item("Surname") & " " & lnrow.Item("FirstName") & " " & _
            lnrow.Item("OtherName") & "/dob=" & lnrow.Item("DateOfBirth") & "/sex=" & lnrow.Item("Sex") & "/MaritalStat=" & lnrow.Item("MaritalStatus") & "/Religion=" & lnrow.Item("Religion") & "/Nationality=" & lnrow.Item("Nationality") & "/State=" & lnrow.Item("StateOfOrigin") & _
            "/Lg=" & lnrow.Item("LocalGovt") & "/AppointDate=" & lnrow.Item("AppointDate") & "/ConfStatus=" & lnrow.Item("ConfStatus") & "/ConfDate=" & lnrow.Item("ConfDate") & "/ProbPeriod=" & lnrow.Item("ProbPeriod") & _
            "/Dept=" & lnrow.Item("Department") & "/Designation=" & lnrow.Item("Designation") & _
            "/AttachSpriviRix=" & lnrow.Item("AttachSpriviRix") & _
            "/OtherInfo=" & lnrow.Item("OtherInfo") & _
            "/HomeAddr=" & lnrow.Item("HomeAddress") & _
            "/OfficeAddr=" & lnrow.Item("OfficeAddress") & _
            "/phone1=" & lnrow.Item("ContactPhone") & "/phone2=" & lnrow.Item("ContactPhone2") & _
            "/Email1=" & lnrow.Item("Email") & "/Email2=" & lnrow.Item("Email2") & "/Fax=" & lnrow.Item("Fax") & _
            "/BB=" & lnrow.Item("BB") & "/Facebook=" & lnrow.Item("Facebook") & "/Twitter=" & lnrow.Item("Twitter")
            If lnrow.Item("AttachSpriviRix") = "Yes" Then sdesc = sdesc & "/SalaryLevel" & lnrow.Item("AttachSpriviRix")
            ' Staff rows get no date and a fixed 0.0 amount, so the description is the only place
            ' the record's fields appear.
            dgvAuthorise.Rows.Add(False, "", lnrow.Item("StaffNo"), 0.0, "Staff", sdesc)
        Next i
    End Sub

    Private Sub LoadFixedAsset()
        Dim dsdeposits As DataSet
        Dim lnrow, lndetailrow As DataRow
        Dim sSql, sdesc
        sSql = " 03select * from FixedAsset2 where CompanyCode='" & EscapeQuotes(frmParent.CoyCode) & "'"
        dsdeposits = Nothing
        DBCONN.LoadDataset(sSql, dsdeposits, "", "M")
        lnrow = Nothing
        lndetailrow = Nothing
        For i = 0 To dsdeposits.Tables(0).Rows.Count - 1
            lnrow = dsdeposits.Tables(0).Rows(i)
            sdesc = "AssetNo=" & lnrow.Item("AssetNumber") & "/Asset Desc=" & lnrow.Item("AssetDesc") & "/AssetClass=" & lnrow.Item("AssetClass") & "/AssetDate=" & Format$(lnrow.Item("TransDate"), "dd/MMM/yyyy") & "/CostOfPurchase=" & lnrow.Item("CostOfPurchase") & "/FALedger=" & lnrow.Item("FALedger") & _
            "/AccumLedger=" & lnrow.Item("AccumLedger") & "/AssetStatus=" & lnrow.Item("AssetStatus") & "/FullDetails=" & lnrow.Item("AssetFullDetails")
            dgvAuthorise.Rows.Add(False, Format$(lnrow.Item("TransDate"), "dd/MMM/yyyy"), lnrow.Item("AssetNumber"), lnrow.Item("CostOfPurchase"), "Fixed Asset", sdesc)
        Next i
    End Sub

    Private Sub LoadFAComponent()
        Dim dsdeposits As DataSet
        Dim lnrow As DataRow
        Dim sSql, sdesc
        sSql = " 03select * from FAComponent2 where CompanyCode='" & EscapeQuotes(frmParent.CoyCode) & "'"
        dsdeposits = Nothing
        DBCONN.LoadDataset(sSql, dsdeposits, "", "M")
        lnrow = Nothing
        For i = 0 To dsdeposits.Tables(0).Rows.Count - 1
            lnrow = dsdeposits.Tables(0).Rows(i)
            ' The description shows CompCost in the Standard format, with thousands separators and
            ' two decimals, so 12500 shows as 12,500.00, while the grid's amount column gets the
            ' raw ComponentCost.
            sdesc = "Component No=" & lnrow.Item("ComponentNumber") & "/Comp Desc=" & lnrow.Item("ComponentDesc") & "/Comp Date=" & Format$(lnrow.Item("TransDate"), "dd/MMM/yyyy") & "/CompCost=" & Format$(lnrow.Item("ComponentCost"), "Standard") & "/DepLife=" & lnrow.Item("DepLife") & _
            "/CurrentNBV=" & "/AssetNumber=" & lnrow.Item("AssetNumber")
            dgvAuthorise.Rows.Add(False, Format$(lnrow.Item("TransDate"), "dd/MMM/yyyy"), lnrow.Item("ComponentNumber"), lnrow.Item("ComponentCost"), "Asset Component", sdesc)
        Next i
    End Sub

    Private Sub LoadPayments222()
        ' Only this loader names an amount field (TotalAmountPaid) and adds no extra filter
        ' clause.
        LoadVouchers(2, "Payments2", "Payments", "TotalAmountPaid", "")
    End Sub

    Private Sub LoadJV222()
        ' A journal voucher awaiting authorisation stays in JournalVoucher with Authorise empty.
        LoadVouchers(2, "JournalVoucher", "Journal Voucher", "", " and Authorise=''")
    End Sub

    Private Sub LoadGRN222()
        Dim dsdeposits As DataSet
        Dim lnrow As DataRow, lndetailrow() As DataRow
        Dim sSql, sdesc
        ' One command returns two tables for the current company and year: Tables(0) holds voucher
        ' headers (SerialNo=0) ordered by date, and Tables(1) holds line items (SerialNo<>0)
        ' ordered by SerialNo.
        sSql = " 03select * from GoodsReceived2 where CompanyCode='" & EscapeQuotes(frmParent.CoyCode) & "' " & _
            "and AcctYear='" & EscapeQuotes(frmParent.AcctYear) & "' and SerialNo=0 order by TransDate asc; " & _
              "03select * from GoodsReceived2 where CompanyCode='" & EscapeQuotes(frmParent.CoyCode) & "' " & _
            "and AcctYear='" & EscapeQuotes(frmParent.AcctYear) & "' and SerialNo<>0 order by SerialNo"
        dsdeposits = Nothing
        DBCONN.LoadDataset(sSql, dsdeposits, "", "M")
        lnrow = Nothing
        lndetailrow = Nothing
        For i = 0 To dsdeposits.Tables(0).Rows.Count - 1
            lnrow = dsdeposits.Tables(0).Rows(i)
            sdesc = "Voucher Number=" & lnrow.Item("VoucherNumber") & "/Voucher Date=" & Format$(lnrow.Item("TransDate"), "dd/MMM/yyyy") & "/Desc=" & lnrow.Item("ItemDesc") & ""
            ' Picks this voucher's lines from the second table; the number is escaped because the
            ' Select filter also uses quoted literals. With no match the array is empty,
            ' GetUpperBound(0) is -1, and only the header text remains.
            lndetailrow = dsdeposits.Tables(1).Select("VoucherNumber='" & EscapeQuotes(lnrow.Item("VoucherNumber")) & "'")
            For j = 0 To lndetailrow.GetUpperBound(0)
                ' ItemQty is split into whole bulk units and a remainder: with ItemQty 27 and
                ' BulkRetFact 12, UnitQty is 27 \ 12 = 2 and AltUnitQty is 27 Mod 12 = 3.
                ' BulkRetFact must be non-zero, and both operators bind tighter than &.
                sdesc = sdesc & "/---Items Created--- StockItemCode=" & lndetailrow(j).Item("StockItem") & "/Location=" & lndetailrow(j).Item("StockLocations") & "/UnitQty=" & lndetailrow(j).Item("ItemQty") \ lndetailrow(j).Item("BulkRetFact") & "/AltUnitQty=" & lndetailrow(j).Item("ItemQty") Mod lndetailrow(j).Item("BulkRetFact") & "/ReceivedAmount=" & lndetailrow(j).Item("ItemAmount")
            Next j
            dgvAuthorise.Rows.Add(False, Format$(lnrow.Item("TransDate"), "dd/MMM/yyyy"), lnrow.Item("VoucherNumber"), "", "Goods Received", sdesc)
        Next i
    End Sub

    Private Sub LoadStockTake222()
        Dim dsdeposits As DataSet
        Dim lnrow As DataRow, lndetailrow() As DataRow
        Dim sSql, sdesc
        ' Uses the same header and line split as LoadGRN222, but the location comes from the
        ' header rather than from each line.
        sSql = " 03select * from StockTake2 where CompanyCode='" & EscapeQuotes(frmParent.CoyCode) & "' " & _
            "and AcctYear='" & EscapeQuotes(frmParent.AcctYear) & "' and SerialNo=0 order by TransDate asc; " & _
               "03select * from StockTake2 where CompanyCode='" & EscapeQuotes(frmParent.CoyCode) & "' " & _
            "and AcctYear='" & EscapeQuotes(frmParent.AcctYear) & "' and SerialNo<>0 order by SerialNo"
        dsdeposits = Nothing
        DBCONN.LoadDataset(sSql, dsdeposits, "", "M")
        lnrow = Nothing
        lndetailrow = Nothing

        For i = 0 To dsdeposits.Tables(0).Rows.Count - 1
            lnrow = dsdeposits.Tables(0).Rows(i)
            sdesc = "Voucher Number=" & lnrow.Item("VoucherNumber") & "/LocationCode=" & lnrow.Item("StockLocations") & "/Voucher Date=" & Format$(lnrow.Item("TransDate"), "dd/MMM/yyyy") & "/Desc=" & lnrow.Item("ItemDesc")
            lndetailrow = dsdeposits.Tables(1).Select("VoucherNumber='" & EscapeQuotes(lnrow.Item("VoucherNumber")) & "'")
            For j = 0 To lndetailrow.GetUpperBound(0)
                sdesc = sdesc & "/---Items Created--- StockItemCode=" & lndetailrow(j).Item("StockItem") & "/UnitQty=" & lndetailrow(j).Item("ItemQty") \ lndetailrow(j).Item("BulkRetFact") & "/AltUnitQty=" & lndetailrow(j).Item("ItemQty") Mod lndetailrow(j).Item("BulkRetFact") & "/StockValue=" & lndetailrow(j).Item("ItemAmount")
            Next j
            dgvAuthorise.Rows.Add(False, Format$(lnrow.Item("TransDate"), "dd/MMM/yyyy"), lnrow.Item("VoucherNumber"), "", "Stock Take", sdesc)
        Next i

    End Sub


    ''' <summary>
    ''' Clears the focused item's check mark, then passes the texts of sub-items 3 and 1 to
    ''' TransTypeCheck. Any exception, including the one raised when no item has focus, is shown in
    ''' a message box titled with the form's caption.
    ''' </summary>
    Private Sub lvwAuthorise_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Try
            lvwAuthorise.FocusedItem.Checked = False
            TransTypeCheck(lvwAuthorise.FocusedItem.SubItems.Item(3).Text, lvwAuthorise.FocusedItem.SubItems.Item(1).Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub lvwAuthorise_SelectedIndexChanged(sender As Object, e As System.EventArgs)

    End Sub
End Class
