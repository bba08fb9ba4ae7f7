' Loads one saved sales-type voucher (cash sale, invoice, proforma invoice or sales order) into
' the form and rebuilds its totals. SalesInvTransSource picks the table, and the parent form's
' per-user flags decide whether the voucher may be viewed and which action (ADD or DELETE) the
' form is left in. RetrieveData reads a row with SerialNo 0 as the header, and every other row
' becomes a grid line whose amounts add into the total boxes. The lookup button checks enquiry
' rights, clears the form, opens the lookup dialog and then calls RetrieveData.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Web.UI.WebControls

Partial Public Class frmSalesCustom1
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "Methods"

    ''' <summary>
    ''' Clears the form and reads all rows for txtSalesNumber from the table that matches
    ''' SalesInvTransSource. It returns early, leaving the form empty, when no rows are found or the
    ''' user lacks enquiry rights. VarAction changes only when the matching permission flag equals
    ''' 1; otherwise it keeps its earlier value.
    ''' </summary>
    Private Sub RetrieveData(ByVal RetrieveType As String)
        ClearControls("No")
        SalesDs = Nothing
        ' Each of the four branches has the same shape: no rows means a new voucher (ADD if data
        ' entry is allowed); rows found need enquiry rights, and modify rights switch the form to
        ' DELETE.
        If SalesInvTransSource = "Sales" Then
            strquery = " 03select * from Sales where CompanyCode='" & frmParent.CoyCode & "' " & _
              "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & txtSalesNumber.Text.Replace("'", "''") & "' order by SerialNo asc"
            DBCONN.LoadDataset(strquery, SalesDs, "", "M")
            If SalesDs.Tables(0).Rows.Count <= 0 Then
                If frmParent.POSTrSalesDAT = 1 Then VarAction = "ADD"
                Exit Sub
            Else
                If frmParent.POSTrSalesENQ <> 1 Then
                    MsgBox("User not authorised to do Sales Enquiry", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                If frmParent.POSTrSalesMOD = 1 Then VarAction = "DELETE"
            End If

        End If
        If SalesInvTransSource = "Invoice" Then

            strquery = " 03select * from Invoices where CompanyCode='" & frmParent.CoyCode & "' " & _
           "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & txtSalesNumber.Text.Replace("'", "''") & "' order by SerialNo asc"
            DBCONN.LoadDataset(strquery, SalesDs, "", "M")
            If SalesDs.Tables(0).Rows.Count <= 0 Then
                If frmParent.POSTrInvoiceDAT = 1 Then VarAction = "ADD"
                Exit Sub
            Else
                If frmParent.POSTrInvoiceENQ <> 1 Then
                    MsgBox("User not authorised to do Invoice Enquiry", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                If frmParent.POSTrInvoiceMOD = 1 Then VarAction = "DELETE"
            End If
        End If
        If SalesInvTransSource = "Proforma Invoice" Then
            strquery = " 03select * from ProformaInvoice where CompanyCode='" & frmParent.CoyCode & "' " & _
         "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & txtSalesNumber.Text.Replace("'", "''") & "' order by SerialNo asc"
            DBCONN.LoadDataset(strquery, SalesDs, "", "M")
            If SalesDs.Tables(0).Rows.Count <= 0 Then
                If frmParent.POSTrProformaInvoiceDAT = 1 Then VarAction = "ADD"
                Exit Sub
            Else
                If frmParent.POSTrProformaInvoiceENQ <> 1 Then
                    MsgBox("User not authorised to do Proforma Invoice Enquiry", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                If frmParent.POSTrProformaInvoiceMOD = 1 Then VarAction = "DELETE"
            End If
        End If
        If SalesInvTransSource = "Sales Order" Then
            strquery = " 03select * from SalesOrder where CompanyCode='" & frmParent.CoyCode & "' " & _
          "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & txtSalesNumber.Text.Replace("'", "''") & "' order by SerialNo asc"


            DBCONN.LoadDataset(strquery, SalesDs, "", "M")
            If SalesDs.Tables(0).Rows.Count <= 0 Then
                ' In a single-line If, both statements after Then are conditional, so AttachTo is
                ' reset only when the user can add sales orders.
                If frmParent.POSTrSalesOrderDAT = 1 Then AttachTo = "" : VarAction = "ADD"
                Exit Sub
            Else
                If frmParent.POSTrSalesOrderENQ <> 1 Then
                    MsgBox("User not authorised to do Sales Order Enquiry", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                If frmParent.POSTrSalesOrderMOD = 1 Then VarAction = "DELETE"
            End If
        End If
        ' Retrieving in SalesOrder mode always ends in ADD, even after the permission checks above
        ' set DELETE.
        If RetrieveType = "SalesOrder" Then VarAction = "ADD"
        If SalesInvTransSource = "Sales" Or SalesInvTransSource = "Invoice" Then
            If RetrieveType = "SalesOrder" Then
                txtOrderNo.Visible = True
                lblSalesOrder.Visible = True
            End If
        End If

        dgvSales.Rows.Clear()
        ' The running totals below start from whatever number txtTotalItems and txtDiscount hold
        ' after ClearControls, so those boxes must contain numeric text here or CDbl fails.
        For i = 0 To SalesDs.Tables(0).Rows.Count - 1
            dr = SalesDs.Tables(0).Rows(i)
            ' SerialNo 0 marks the header row that carries voucher-level fields; every other
            ' SerialNo is an item line for the grid.
            If dr.Item("SerialNo") = 0 Then


                ' While the form is in sales-order mode, the customer list is locked so the
                ' customer can't be changed.
                If RetrieveType = "SalesOrder" Then
                    cmbCustomer.Enabled = False
                Else
                    cmbCustomer.Enabled = True

                End If

                If SalesInvTransSource = "Sales Order" Then AttachTo = dr.Item("AttachTo")
                Dim CustomerName As Object = "", UnitOfMeasure As Object = ""
                dtpDate.Value = dr.Item("TransDate")
                txtVAT.Text = Format(dr.Item("VAT"), "Standard")
                txtCommission.Text = Format(dr.Item("Commission"), "Standard")
                UserID = dr.Item("Authorise")

                If SalesInvTransSource = "Sales" Or SalesInvTransSource = "Invoice" Then
                    txtOrderNo.Text = dr.Item("OrderNo")
                End If


                If SalesInvTransSource = "Invoice" Then
                    cmbCustomer.SelectedValue = dr.Item("CustomerCode")
                    txtDescription.Text = dr.Item("ItemDesc")
                    CustomerName = cmbCustomer.Text
                    dtpDueDate.Value = dr.Item("DueDate")
                End If

                If SalesInvTransSource = "Proforma Invoice" Then
                    cmbCustomer.SelectedValue = dr.Item("CustomerCode")
                    CustomerName = cmbCustomer.Text
                    txtDescription.Text = dr.Item("ItemDesc")

                End If

                If SalesInvTransSource = "Sales" Or SalesInvTransSource = "Sales Order" Then
                    ' When ExtVoucherNumber is set, the operation date and customer are not taken
                    ' from the row, so the values already on the form stay in place.
                    If ExtVoucherNumber = "" Then OpDate = Format(dr.Item("OPDateTime"), "dd/MMM/yyyy HH:mm:ss")
                    cmbPaymentMode.SelectedValue = dr.Item("ReceivingMode")
                    PaymentModeSplitStr = dr.Item("PaymentModeStr")
                    ' AnalysePaymentMode runs only when a split payment string was stored; an
                    ' empty string leaves the single ReceivingMode selection as the payment mode.
                    If PaymentModeSplitStr <> "" Then
                        AnalysePaymentMode()
                    End If
                    txtExtraCharge.Text = Format(dr.Item("ExtraCharge"), "Standard")

                    If ExtVoucherNumber = "" Then
                        cmbCustomer.SelectedValue = dr.Item("CustomerCode")
                        CustomerName = cmbCustomer.Text
                    End If

                End If
                PrintCustomerName = CustomerName
            Else
                Dim ItemCode As Object = dr.Item("StockItem")
                Dim UnitOfMeasure As Object = ""
                ' Looks up the stock master for the display description and unit. If no match is
                ' found, the raw code is shown and UnitOfMeasure stays empty, so the quantity and
                ' price descriptions stay blank.
                Dim drStock() As DataRow = frmParent.StockItemDs.Tables(0).Select _
                    ("ItemCode='" & ItemCode.replace("'", "''") & "'")
                If drStock.GetUpperBound(0) >= 0 Then
                    ItemCode = drStock(0).Item("StockDesc")
                    UnitOfMeasure = drStock(0).Item("UnitOfMeasure")
                End If
                Dim Qty As Object = 0, UnitFact As Object = 0, UnitPrice As Object = Format(dr.Item("UnitPrice"), "Standard")
                Dim AltUnitPrice As Object = Format(dr.Item("AltUnitPrice"), "Standard")
                If SalesInvTransSource <> "Proforma Invoice" Then cmbLocation.SelectedValue = dr.Item("SalesLocations")
                Dim Location As Object = "" : Dim AltUnitPriceDesc As Object = ""
                If UnitOfMeasure <> "" Then
                    ' The stored quantity is divided by the bulk factor to get units of the stated
                    ' measure; for example, ItemQty 24 with BulkRetFact 12 and unit "Box" gives
                    ' Qty 2 and Location "2 Box".
                    Qty = dr.Item("ItemQty") / dr.Item("BulkRetFact")
                    Dim sep As Object = " "
                    If CDbl(Qty) > 0 Then Location = CDbl(Qty) & " " & UnitOfMeasure
                    If Location <> "" Then sep = ", "
                    ' With UnitPrice 150 this gives "150.00 Per Box"; both descriptions stay empty
                    ' when Qty is 0 or negative.
                    If CDbl(Qty) > 0 Then AltUnitPriceDesc = UnitPrice & " Per " & UnitOfMeasure
                End If
                Dim pricetobepassed As Object = 0.0
                If SalesInvTransSource <> "Proforma Invoice" Then
                    ' Cost price is carried into the grid only for non-proforma vouchers loaded
                    ' without an external voucher number; otherwise the column stays 0.
                    If ExtVoucherNumber = "" Then
                        pricetobepassed = dr.Item("CostPrice")
                    End If
                End If
                Dim DiscountPercent As Object = 0.0
                ' Stored discount is an amount, converted back to a percentage of the line amount;
                ' for example, Discount 5 on ItemAmount 200 gives 2.5. A zero amount skips the
                ' division and leaves 0.
                If dr.Item("ItemAmount") <> 0 Then DiscountPercent = dr.Item("Discount") * 100 / dr.Item("ItemAmount")
                ' The grid receives the display description and the raw StockItem code side by
                ' side, plus fixed trailing values "1", "0", "0", "0" for the remaining columns.
                dgvSales.Rows.Add(dr.Item("SerialNo"), "Edit", ItemCode, dr.Item("ItemDesc") _
                , Location, AltUnitPriceDesc, Format(dr.Item("ItemAmount"), "Standard"), Qty, Format(dr.Item("UnitPrice"), "Standard") _
                , pricetobepassed, dr.Item("StockItem"), "", DiscountPercent, "1", "0", "0", "0")
                ' Line amounts and discounts add up across the loop, so the header row's position
                ' among the rows does not affect the totals.
                txtTotalItems.Text = CDbl(txtTotalItems.Text) + dr.Item("ItemAmount")
                txtDiscount.Text = CDbl(txtDiscount.Text) + dr.Item("Discount")
            End If

        Next
        txtTotalItems.Text = Format(txtTotalItems.Text, "Standard")
        ' For example, a total of 1,000.00 with a discount of 50.00 gives 950.00. The percentage
        ' boxes below use that 950.00 as their base.
        txtLessDiscount.Text = Format(CDbl(txtTotalItems.Text) - CDbl(txtDiscount.Text), "Standard")
        ' Each percentage is skipped when its base is zero to avoid division by zero, and that box
        ' then keeps the value it had before.
        If CDbl(txtTotalItems.Text) <> 0 Then txtDiscountPer.Text = CDbl(txtDiscount.Text) * 100 / CDbl(txtTotalItems.Text)
        If CDbl(txtLessDiscount.Text) <> 0 Then
            ' For example, VAT 142.50 on 950.00 gives 15; extra charge is expressed the same way.
            txtVATPer.Text = CDbl(txtVAT.Text) * 100 / CDbl(txtLessDiscount.Text)
            txtExtraChargePer.Text = CDbl(txtExtraCharge.Text) * 100 / CDbl(txtLessDiscount.Text)
        End If

        ' When prices do not already include VAT, VAT and extra charge are added on top (950 +
        ' 142.50 + 0 = 1,092.50). Otherwise the net value is the discounted total alone, and extra
        ' charge is left out.
        If frmParent.IncludeVATOnPrices = "No" Then
            txtNetSalesValue.Text = Format(CDbl(txtLessDiscount.Text) + CDbl(txtVAT.Text) + CDbl(txtExtraCharge.Text), "Standard")
        Else
            txtNetSalesValue.Text = Format(CDbl(txtLessDiscount.Text), "Standard")
        End If

        ' A voucher opened through an external voucher number is left read-only by locking the
        ' number box, toolbar and lookup.
        If ExtVoucherNumber <> "" Then DisableControls()
    End Sub
    ''' <summary>
    ''' Reverses DisableControls, making voucher-number entry, the toolbar and the lookup button
    ''' usable again.
    ''' </summary>
    Private Sub EnableControls()
        txtSalesNumber.Enabled = True
        tbrButtons.Enabled = True
        btnLookup.Visible = True
    End Sub

    Private Sub DisableControls()
        txtSalesNumber.Enabled = False
        tbrButtons.Enabled = False
        btnLookup.Visible = False
    End Sub

#End Region

#Region "Control Events"
    ''' <summary>
    ''' Enquiry rights are checked before anything is cleared, so a refused user keeps the form as
    ''' it was.
    ''' </summary>
    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            If SalesInvTransSource = "Sales" Then
                If frmParent.POSTrSalesENQ <> 1 Then MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
            End If
            If SalesInvTransSource = "Invoice" Then
                If frmParent.POSTrInvoiceENQ <> 1 Then MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
            End If
            If SalesInvTransSource = "Proforma Invoice" Then
                If frmParent.POSTrProformaInvoiceENQ <> 1 Then MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
            End If
            If SalesInvTransSource = "Sales Order" Then
                If frmParent.POSTrSalesOrderENQ <> 1 Then MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
            End If

            ' The form and voucher number are emptied before the dialog opens. If the dialog
            ' leaves txtSalesNumber empty, RetrieveData then searches for an empty voucher number.
            ClearControls("Yes")
            txtSalesNumber.Text = ""
            frmPOSQuickEntryLK.Location = New Point(400, 600)

            ' The source is set on frmPOSQuickEntry, not on the lookup form, so the lookup relies
            ' on that form's value to know which table to list.
            frmPOSQuickEntry.SalesInvTransSource = SalesInvTransSource

            ' ShowDialog blocks until the lookup closes, so RetrieveData reads the voucher number
            ' as it stands after the lookup.
            frmPOSQuickEntryLK.ShowDialog()
            RetrieveData("Normal")

        Catch ex As Exception
            ' Any error from the lookup or from loading is shown as a message instead of ending
            ' the program.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
#End Region

End Class
