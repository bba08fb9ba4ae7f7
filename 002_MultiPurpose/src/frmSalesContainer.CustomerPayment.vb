' Looks up customers, spreads a sale-wide discount over the lines and shows how a combined payment
' mode is split on the sales form. Pressing Enter in the barcode or phone box queries Customers
' for the current company code. A match switches the customer type to Registered and selects that
' customer, and a miss shows a message. Both lookups open frmParent.Conn and close it on each
' branch before touching the form. A payment mode containing "/" opens the split dialog, and the
' returned string feeds the analysis label.
Imports System.Data.OleDb
Partial Public Class frmSalesContainer
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region
#Region "ControlEvents-dGV"

    ''' <summary>
    ''' Runs only on Enter. Single quotes in the company code and the typed code are doubled so they
    ''' stay inside the SQL string literals. Only the first matching row is read.
    ''' </summary>
    Private Sub txtCustomerBarcode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustomerBarcode.KeyUp
        If e.KeyCode = Keys.Enter Then
            Dim Sel, CustomerNo
            frmParent.DBIndex = 3
            Cx()                            'open comm to Db
            frmParent.Conn.Open()           'open db conn

            Sel = "select * from Customers where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' and LoyaltyCode='" & Replace(txtCustomerBarcode.Text, "'", "''") & "'"
            DBSelect(Sel)
            If frmParent.display.Read = True Then              'goto first record
                CustomerNo = frmParent.display("CustomerNo")
                ' The connection is closed on each branch before the combo boxes change or the
                ' message box waits, so it is not left open while other handlers run.
                frmParent.Conn.Close()           'close db conn
                cmbCustomerType.SelectedItem = "Registered"
                CustomerTypeSelectedChanged()
                ' The customer is picked only after the type is set to Registered and its handler
                ' has run.
                cmbCustomer.SelectedValue = CustomerNo
            Else
                frmParent.Conn.Close()           'close db conn
                MsgBox("Customer Code not found in the system, Please verify that customer code is correct before making an entry", MsgBoxStyle.Information, Me.Text)
            End If
            ' Runs on both the found and not-found paths.
            CustomerTypeSelectedChanged()
        End If
    End Sub

    Private Sub txtCustomerBarcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustomerBarcode.TextChanged

    End Sub
    Private Sub chkRewardPoints_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRewardPoints.CheckedChanged

    End Sub
    Private Sub dgvSearchItem_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvSearchItem.MouseClick
        ' Shows the item picture only when the setting is exactly "Yes" and a row is current. The
        ' current row's item code is passed.
        If frmParent.POSShowItemImageOnSales = "Yes" AndAlso dgvSearchItem.CurrentRow IsNot Nothing Then frmPictureDisplay.DisplayInfo(dgvSearchItem.Rows(dgvSearchItem.CurrentRow.Index).Cells("clmSearchItemCode").Value)
    End Sub

#End Region
#Region "Procedures"
    ''' <summary>
    ''' Each row gets the average rounded to cents, and the first row absorbs the rounding gap. For
    ''' example, a discount of 10 over 3 rows gives an average of 3.33. Diff is 9.99 - 10 = -0.01,
    ''' so row 0 gets 3.34 and the others 3.33, which sums to exactly 10.
    ''' </summary>
    Private Sub ShareEqualDiscountOnItems()                     ' shares the overal discount on all items equally
        Dim AvePerRow As Double
        AvePerRow = Math.Round(txtDiscount.Text / dgvSales.Rows.Count, 2)
        Dim Diff As Double
        Diff = Math.Round(AvePerRow * dgvSales.Rows.Count, 2) - txtDiscount.Text

        Dim ChangeDisc As Double
        For i = 0 To dgvSales.Rows.Count - 1
            ChangeDisc = AvePerRow
            If i = 0 Then
                ChangeDisc = AvePerRow - Diff
            End If
            ' The amount is stored as a percentage of the line total, e.g. 3.33 on a total of 50
            ' gives 6.66. A zero total gets a rate of 0.
            dgvSales.Rows(i).Cells("clmDiscountRate").Value = If(CDbl(dgvSales.Rows(i).Cells("clmTotal").Value) = 0, 0, (ChangeDisc / CDbl(dgvSales.Rows(i).Cells("clmTotal").Value)) * 100)
        Next
    End Sub
#End Region

    Private Sub txtDiscountPer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDiscountPer.TextChanged

    End Sub

    Private Sub txtDiscount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDiscount.TextChanged

    End Sub

    Private Sub cmdPaymentMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPaymentMode.SelectedIndexChanged

    End Sub
    Private Sub cmdPaymentMode_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPaymentMode.SelectionChangeCommitted
        ' The old analysis is hidden and the split cleared first, so a plain mode leaves nothing
        ' stale behind.
        grpPaymentModeAnalysis.Visible = False
        PaymentModeSplitStr = ""
        ' Only combined modes, marked by "/", open the split dialog. It reads the total from and
        ' leaves the split in frmPOSQuickEntry, so both are handed across here.
        If cmbPaymentMode.SelectedValue.Contains("/") Then
            frmPOSQuickEntry.txtNetSalesValue.Text = txtNetSalesValue.Text
            frmPaymentModeSplit.PaymentMode = cmbPaymentMode.SelectedValue
            frmPaymentModeSplit.ShowDialog()
            ' The split is read back from frmPOSQuickEntry, not from the dialog. If it comes back
            ' empty, no analysis is shown.
            PaymentModeSplitStr = frmPOSQuickEntry.PaymentModeSplitStr
        End If
        If PaymentModeSplitStr <> "" Then AnalysePaymentMode()          ' payment mode has benn split, show its correct proportion
    End Sub
#Region "Procedures"
    ''' <summary>
    ''' Pairs the two mode names from "A/B" with the two amounts from "x=y" by position. For
    ''' example, "Cash/Card" with "30=70" shows "Cash -&gt; 30.00" and "Card -&gt; 70.00", separated
    ''' by a blank line. Both strings need at least two parts, or indexing the second part fails.
    ''' The amounts must convert to Double.
    ''' </summary>
    Private Sub AnalysePaymentMode()                    ' analyses the payment mode and split
        Dim SplitPMode = cmbPaymentMode.SelectedValue.Split("/"), SplitStr() As Object
        Dim PMode, PMode0 As Object
        SplitStr = PaymentModeSplitStr.Split("=")
        PMode0 = Format(CDbl(Trim(SplitStr(0).ToString)), "Standard")
        PMode = Format(CDbl(Trim(SplitStr(1).ToString)), "Standard")
        Dim PModeSplit0 As Object = Trim(SplitPMode(0).ToString)
        Dim PModeSplit1 As Object = Trim(SplitPMode(1).ToString)
        lblPaymentModeAnalysis.Text = PModeSplit0 & " -> " & PMode0 & Environment.NewLine & Environment.NewLine & PModeSplit1 & " -> " & PMode
        grpPaymentModeAnalysis.Visible = True
    End Sub

#End Region

    ''' <summary>
    ''' Works the same as the barcode lookup but matches the text against ContactPhone. Quotes are
    ''' doubled the same way, and the connection is closed on both branches.
    ''' </summary>
    Private Sub txtPhone_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPhone.KeyUp
        If e.KeyCode = Keys.Enter Then
            Dim Sel, CustomerNo
            frmParent.DBIndex = 3
            Cx()                            'open comm to Db
            frmParent.Conn.Open()           'open db conn

            Sel = "select * from Customers where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' and ContactPhone='" & Replace(txtPhone.Text, "'", "''") & "'"
            DBSelect(Sel)
            If frmParent.display.Read = True Then              'goto first record
                CustomerNo = frmParent.display("CustomerNo")
                frmParent.Conn.Close()           'close db conn
                cmbCustomerType.SelectedItem = "Registered"
                CustomerTypeSelectedChanged()
                cmbCustomer.SelectedValue = CustomerNo
            Else
                frmParent.Conn.Close()           'close db conn
                MsgBox("Customer Contact Phone No not found in the system, Please verify that customer Contact Phone No is correct before making an entry", MsgBoxStyle.Information, Me.Text)
            End If
            CustomerTypeSelectedChanged()
        End If
    End Sub

    Private Sub txtPhone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPhone.TextChanged

    End Sub

    Private Sub cmbSalesOrder_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSalesOrder.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Reloads the form from the chosen sales order. Any exception from RetrieveData is shown as a
    ''' message instead of escaping the event handler.
    ''' </summary>
    Private Sub cmbSalesOrder_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSalesOrder.SelectionChangeCommitted
        Try
            RetrieveData("SalesOrder")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub

End Class
