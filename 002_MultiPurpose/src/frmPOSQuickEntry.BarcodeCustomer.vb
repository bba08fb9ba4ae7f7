' Handles the quick-entry sales screen: scanning a barcode into the sales grid, checking the
' tender and working out change, opening the line-entry dialog, and showing or hiding customer and
' loyalty controls. AddItemViaBarcode reads one stock row through the frmParent connection and the
' frmParent.display reader, then either updates the matching rows of dgvSales or appends a new
' one. The connection has to be opened before DBSelect and is closed on both outcomes.
' CalculateItemTotal runs after each change to the grid, from both the barcode path and the
' add-line dialog. Customer-type and transaction-source checks decide which controls are visible,
' and the transaction-source checks come last so they override the customer-type settings.
Partial Public Class frmPOSQuickEntry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the scanned UPC for the current company and adds one unit of that item to the sale,
    ''' or reports that the barcode is unknown.
    ''' </summary>
    Private Sub AddItemViaBarcode()
        Dim InsertStatement, ItemUnitofMeasure As Object
        Dim CurrentNetQty As Object
        Dim DisplayQty, DisplayPrice As Object
        Dim Qty, UnitPrice, TotalPrice, CostPrice As Object
        Dim Ch As Object
        Dim Discount As Object
        Dim DiscountAllowed As Object

        'Check if item code exist
        frmParent.DBIndex = 3
        ' DBIndex is set to 3 before Cx runs, and Conn is opened before DBSelect fills
        ' frmParent.display.
        DBCONN.Cx()
        frmParent.Conn.Open()

        ' Single quotes in the barcode are doubled so the value stays inside the SQL literal, for
        ' example A'1 becomes A''1.
        InsertStatement = "select * from StockItems where CompanyCode='" & frmParent.CoyCode & "' " & "and UPC='" & txtBarcode.Text.Replace("'", "''") & "'"

        ' The brand condition is added only when a brand filter is set, so an empty filter
        ' searches every brand.
        If frmParent.ItemBrandFilter <> "" Then
            InsertStatement = InsertStatement & " and ItemBrand='" & frmParent.ItemBrandFilter & "'"
        End If


        DBCONN.DBSelect(InsertStatement)

        ' Only the first matching stock row is read, even if several rows share the UPC.
        If frmParent.display.Read = True Then

            If frmParent.POSShowItemImageOnSales = "Yes" Then
                frmPictureDisplay.DisplayInfo(frmParent.display.Item("ItemCode"))
            End If

            ItemUnitofMeasure = "Unit Of Measure"
            ' Whenever the item has an alternative unit, each scan counts one alternative unit
            ' rather than one base unit.
            If frmParent.display.Item("AltUnitOfMeasure") <> "" Then
                ItemUnitofMeasure = "Alternative Unit Of Measure"
            End If

            Ch = "No"
            'Loop through screen to figure out whether the selected Item Code exist in screen
            For i = 0 To dgvSales.Rows.Count - 1
                ' No Exit For follows a match, so every grid row carrying this item code gets the
                ' increment, and Ch becomes Yes if any row matches.
                If frmParent.display.Item("ItemCode") = dgvSales.Rows(i).Cells("clmStockItemCode").Value Then
                    Ch = "Yes"

                    TotalPrice = ""

                    If ItemUnitofMeasure = "Unit Of Measure" Then
                        ' One scan adds one base unit, and the display quantity and price text are
                        ' rebuilt from the new count.
                        dgvSales.Rows(i).Cells("clmQty").Value = CDbl(dgvSales.Rows(i).Cells("clmQty").Value) + 1

                        TotalPrice = frmParent.display.Item("UnitPrice")

                        dgvSales.Rows(i).Cells("clmScreenQty").Value = dgvSales.Rows(i).Cells("clmQty").Value & " " & frmParent.display.Item("UnitOfMeasure")

                        dgvSales.Rows(i).Cells("clmScreenPrice").Value = Format(frmParent.display.Item("UnitPrice"), "Standard") & " Per " & frmParent.display.Item("UnitOfMeasure")

                    End If

                    If ItemUnitofMeasure = "Alternative Unit Of Measure" Then
                        ' The alternative quantity is kept separately in clmAltQty, so clmQty is
                        ' left unchanged here.
                        dgvSales.Rows(i).Cells("clmAltQty").Value = CDbl(dgvSales.Rows(i).Cells("clmAltQty").Value) + 1
                        TotalPrice = frmParent.display.Item("AltUnitPrice")

                        dgvSales.Rows(i).Cells("clmScreenQty").Value = dgvSales.Rows(i).Cells("clmAltQty").Value & " " & frmParent.display.Item("AltUnitOfMeasure")

                        dgvSales.Rows(i).Cells("clmScreenPrice").Value = Format(frmParent.display.Item("AltUnitPrice"), "Standard") & " Per " & frmParent.display.Item("AltUnitOfMeasure")
                    End If

                    ' The row total grows by one unit's price per scan, for example a total of
                    ' 10.00 plus an alternative price of 2.50 gives 12.50.
                    dgvSales.Rows(i).Cells("clmTotal").Value = CDbl(dgvSales.Rows(i).Cells("clmTotal").Value) + CDbl(TotalPrice)
                    ' Cost is recomputed from both quantities, for example 3 base units at 1.20
                    ' plus 2 alternative units at 5.00 gives 13.60.
                    dgvSales.Rows(i).Cells("clmCostPrice").Value = (CDbl(dgvSales.Rows(i).Cells("clmQty").Value) * CDbl(frmParent.display.Item("UnitCostPrice"))) + (CDbl(dgvSales.Rows(i).Cells("clmAltQty").Value) * CDbl(frmParent.display.Item("AltUnitCostPrice")))
                End If
            Next

            If Ch = "No" Then

                'Check if the grid is empty so as to remove the dummy added earlier and clear the row.
                If dgvSales.Rows.Count = 1 Then
                    ' A lone row with an empty item code is the placeholder row, so it is cleared
                    ' and the scanned item becomes the first real row.
                    If dgvSales.Rows(0).Cells("clmStockItemCode").Value = "" Then
                        dgvSales.Rows.Clear()
                    End If

                End If

                ' Only one of Qty and CurrentNetQty is set to 1 below, which unit applies decides
                ' which one, so a new line holds either a base or an alternative quantity and the
                ' other stays 0.
                Qty = 0
                CurrentNetQty = 0
                UnitPrice = 0.0
                CostPrice = 0.0
                DisplayQty = ""
                DisplayPrice = ""

                If ItemUnitofMeasure = "Unit Of Measure" Then
                    Qty = 1
                    UnitPrice = frmParent.display.Item("UnitPrice")
                    CostPrice = frmParent.display.Item("UnitCostPrice")
                    DisplayQty = Qty & " " & frmParent.display.Item("UnitOfMeasure")
                    DisplayPrice = Format(frmParent.display.Item("UnitPrice"), "Standard") & " Per " & frmParent.display.Item("UnitOfMeasure")
                End If

                If ItemUnitofMeasure = "Alternative Unit Of Measure" Then
                    CurrentNetQty = 1
                    UnitPrice = frmParent.display.Item("AltUnitPrice")
                    CostPrice = frmParent.display.Item("AltUnitCostPrice")
                    DisplayQty = CurrentNetQty & " " & frmParent.display.Item("AltUnitOfMeasure")
                    DisplayPrice = Format(frmParent.display.Item("AltUnitPrice"), "Standard") & " Per " & frmParent.display.Item("AltUnitOfMeasure")
                End If

                'Get Discounts
                Discount = 0.0
                DiscountAllowed = 0.0

                If frmParent.LoyaltyGlobalRule = "Yes" Then
                    If frmParent.LoyaltyGlobalRuleMethod = "Percentage of Net Sales Value" AndAlso dgvSales.Rows.Count > 0 Then
                        ' The global loyalty percentage of the current net sales value is spread
                        ' evenly over the existing rows, for example 5% of 200.00 across 4 rows
                        ' gives 2.50. After the placeholder row is cleared the count is 0, and the
                        ' discount stays 0.
                        Discount = (CDbl(frmParent.LoyaltyGlobalRuleValue) / 100) * CDbl(txtNetSalesValue.Text) / dgvSales.Rows.Count
                    End If
                End If

                ' The values are positional and must follow the grid's column order. The first
                ' value is the row count before the add, so after a clear the first item is
                ' numbered 0. Both the base and the alternative unit price are stored whichever
                ' unit was chosen.
                dgvSales.Rows.Add(dgvSales.Rows.Count, "Edit", frmParent.display.Item("StockDesc"), DisplayQty, DisplayPrice, UnitPrice, Qty, CurrentNetQty, Format(frmParent.display.Item("UnitPrice"), "Standard"), Format(frmParent.display.Item("AltUnitPrice"), "Standard"),
            frmParent.display.Item("BulkRetFactor"), Format(CostPrice, "Standard"), frmParent.display.Item("ItemCode"), "", Discount, frmParent.display.Item("DiscountRate"))

                End If

                ' The connection is closed before the totals are recalculated from the updated
                ' grid.
                frmParent.Conn.Close()

                CalculateItemTotal()

        Else
            ' When no stock row matches, the connection is closed before the message and nothing
            ' is added to the grid.
            frmParent.Conn.Close()
            MsgBox("Barcode not found in the system, you can attached a Barcode to your preferred Stock Item in the Stock Management module", vbInformation, Me.Text)
            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' When the field is left, a tender that is not numeric, or is below the net sales value, is
    ''' reset to the net value and the change is set to 0.
    ''' </summary>
    Private Sub txtTender_LostFocus(sender As Object, e As EventArgs) Handles txtTender.LostFocus
        If IsNumeric(txtTender.Text) = False Then
            MsgBox("Tender must be numeric", vbInformation, Me.Text)
            txtTender.Text = txtNetSalesValue.Text
            txtChange.Text = 0
            Exit Sub
        End If
        If CDbl(txtTender.Text) < CDbl(txtNetSalesValue.Text) Then
            MsgBox("Tender must not be less than total item amount")
            txtTender.Text = txtNetSalesValue.Text
            txtChange.Text = 0
            Exit Sub
        End If

        ' Standard format adds two decimals and group separators, and the subtraction that follows
        ' turns both text values back into numbers.
        txtTender.Text = Format(txtTender.Text, "Standard")
        ' Change is worked out from the formatted text. For example, a tender of 50.00 and a net
        ' sales value of 42.50 give 7.50.
        txtChange.Text = Format(txtTender.Text - txtNetSalesValue.Text, "standard")

    End Sub

    Private Sub txtTender_TextChanged(sender As Object, e As EventArgs) Handles txtTender.TextChanged

    End Sub


    Private Sub LinkAdd_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkAdd.LinkClicked
        AddLineClicked()

    End Sub

    ''' <summary>
    ''' Sets the dialog's shared fields before showing it as a modal. When the grid holds only the
    ''' placeholder row, the dialog edits row 0 instead of adding a row. Totals are recalculated
    ''' after the dialog closes.
    ''' </summary>
    Private Sub AddLineClicked()

        frmPOSQuickEntryGrid.AddlineClicked = "Y"
        frmPOSQuickEntryGrid.EditMode = "add"
        If dgvSales.Rows.Count = 1 Then
            If dgvSales.Rows(0).Cells("clmStockItemCode").Value = "" Then
                frmPOSQuickEntryGrid.EditMode = "edit"
                frmPOSQuickEntryGrid.RowIndex = 0
            End If
        End If

        frmPOSQuickEntryGrid.ShowDialog()
        CalculateItemTotal()
    End Sub

    Private Sub cmbCustomerType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCustomerType.SelectedIndexChanged
        CustomerTypeSelectedChanged()
    End Sub

    ''' <summary>
    ''' Starts from the defaults: description hidden and set to POS SALES, payment mode shown. The
    ''' customer-type and transaction-source branches then change these.
    ''' </summary>
    Private Sub CustomerTypeSelectedChanged()

        lblDescription.Visible = False
        txtDescription.Visible = False
        lblPaymentMode.Visible = True
        cmbPaymentMode.Visible = True
        txtDescription.Text = "POS SALES"

        If cmbCustomerType.SelectedItem = "Registered" Then
            txtCustomer.Visible = False
            cmbCustomer.Visible = True
            lblCustomer.Visible = True
            lblPhone.Visible = True
            txtPhone.Visible = True


            ' Loyalty controls appear only for registered customers when the global loyalty rule
            ' is on and the source is Sales.
            If frmParent.LoyaltyGlobalRule = "Yes" And SalesInvTransSource = "Sales" Then
                lblLoyaltyPoints.Visible = True
                lblTotalPoints.Visible = True
                txtLoyaltyPoints.Visible = True
                txtTotalPoints.Visible = True
                chkRewardPoints.Visible = True
                lblTotalRewardPoints.Visible = True
                txtTotalRewardPoints.Visible = True
            Else
                lblLoyaltyPoints.Visible = False
                lblTotalPoints.Visible = False
                txtLoyaltyPoints.Visible = False
                txtTotalPoints.Visible = False
                chkRewardPoints.Visible = False
                lblTotalRewardPoints.Visible = False
                txtTotalRewardPoints.Visible = False
            End If

            Dim NetCritera As Object
            'Get Loyalty Points Balance
            NetCritera = 0.0
            ' NetCritera starts at 0 and is shown in txtLoyaltyPoints afterwards, so if the call
            ' leaves it unchanged the field reads 0.
            POSSales.GetCustLoyaltyBalance(cmbCustomer.SelectedValue, cmbCustomerType.SelectedItem, NetCritera)

            txtLoyaltyPoints.Text = NetCritera

        Else
            txtCustomer.Visible = True
            cmbCustomer.Visible = False
            lblCustomer.Visible = True
            lblLoyaltyPoints.Visible = False
            txtLoyaltyPoints.Visible = False
            lblTotalPoints.Visible = False
            txtTotalPoints.Visible = False
            chkRewardPoints.Visible = False
            lblTotalRewardPoints.Visible = False
            txtTotalRewardPoints.Visible = False
            lblPhone.Visible = False
            txtPhone.Visible = False
        End If

        ' An invoice hides the customer-type choice and payment mode, clears the description for
        ' the user to type, and always shows the phone fields.
        If SalesInvTransSource = "Invoice" Then
            lblCustomerType.Visible = False
            cmbCustomerType.Visible = False
            lblDescription.Visible = True
            txtDescription.Visible = True
            lblPaymentMode.Visible = False
            cmbPaymentMode.Visible = False
            txtDescription.Text = ""
            GroupBox1.Visible = False
            lblPhone.Visible = True
            txtPhone.Visible = True
        End If

        ' A proforma invoice keeps the customer-type choice but, like an invoice, hides payment
        ' mode and GroupBox1.
        If SalesInvTransSource = "Proforma Invoice" Then
            lblDescription.Visible = True
            txtDescription.Visible = True
            lblPaymentMode.Visible = False
            cmbPaymentMode.Visible = False
            txtDescription.Text = ""
            GroupBox1.Visible = False
        End If

    End Sub

    Private Sub cmbCustomer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCustomer.SelectedIndexChanged

    End Sub

    Private Sub cmbCustomer_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbCustomer.SelectionChangeCommitted
        Dim CurrentCustomerCode
        Dim NetCritera As Object

        ' Choosing New runs AutoAddCodes.Customers. A non-empty CurrentCustomerCode coming back is
        ' shown as a message, and the loyalty lookup below is skipped.
        If cmbCustomer.SelectedValue = "New" Then
            CurrentCustomerCode = ""

            ' Each receivables customer flag is raised to 1 only when the matching POS flag is 1,
            ' and a flag that is already 1 is never lowered.
            If frmParent.POSTrCustMgtENQ = 1 Then
                frmParent.ARPRecCustMgtENQ = 1
            End If
            If frmParent.POSTrCustMgtDAT = 1 Then
                frmParent.ARPRecCustMgtDAT = 1
            End If
            If frmParent.POSTrCustMgtMOD = 1 Then
                frmParent.ARPRecCustMgtMOD = 1
            End If

            AutoAddCodes.Customers(cmbCustomer, CurrentCustomerCode, frmParent.BaseCurrencyCode)

            If CurrentCustomerCode <> "" Then
                MsgBox(CurrentCustomerCode, vbInformation, Me.Text)
                Exit Sub
            End If
        End If

        'Get Loyalty Points Balance
        NetCritera = 0.0
        ' The balance is looked up again for whichever customer is now selected, including after a
        ' New customer was added without a message.
        POSSales.GetCustLoyaltyBalance(cmbCustomer.SelectedValue, cmbCustomerType.SelectedItem, NetCritera)

        txtLoyaltyPoints.Text = NetCritera

    End Sub

    Private Sub cmbServiceMan_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbServiceMan.SelectedIndexChanged

    End Sub

    Private Sub cmbServiceMan_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbServiceMan.SelectionChangeCommitted
        Dim CurrentSrvManCode

        ' Choosing New runs AutoAddCodes.SalesServiceMan with the POS source, and a non-empty
        ' CurrentSrvManCode coming back is shown as a message.
        If cmbServiceMan.SelectedValue = "New" Then
            CurrentSrvManCode = ""
            AutoAddCodes.SalesServiceMan(cmbServiceMan, CurrentSrvManCode, "POS", frmParent.POSStEntDefDAT)
            If CurrentSrvManCode <> "" Then
                MsgBox(CurrentSrvManCode, vbInformation, Me.Text)
                Exit Sub
            End If
        End If

    End Sub

    Private Sub txtChange_TextChanged(sender As Object, e As EventArgs) Handles txtChange.TextChanged
        ' The text is compared as a number. A change of zero or less unticks and disables
        ' chkChange, and a positive change only enables it again without ticking it.
        If txtChange.Text <= 0 Then
            chkChange.Checked = False
            chkChange.Enabled = False
        Else
            chkChange.Enabled = True
        End If
    End Sub

    Private Sub txtSearchItem_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSearchItem.KeyPress
        ' Control keys such as Backspace set edited to False, and printable characters set it to
        ' True.
        If Char.IsControl(e.KeyChar) Then
            edited = False
        Else
            edited = True
        End If

    End Sub

    Private Sub txtSearchItem_Enter(sender As Object, e As EventArgs) Handles txtSearchItem.Enter
        ' Entering the box clears it, so each search starts from empty text.
        txtSearchItem.Clear()
    End Sub
End Class
