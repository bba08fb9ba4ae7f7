' Menu click handlers that check a permission flag on frmParent before opening a POS or inventory
' screen owned by this menu form. A flag of exactly 1 grants access; any other value shows a
' Permission Denied message and opens nothing. When access is granted, the target form is closed,
' given its settings, owned by this form and shown, in that order.
Partial Public Class frmPOSMenu
    Inherits System.Windows.Forms.Form

#Region "POS MODULES"
    Private Sub mnSummaryByDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSummaryByDate.Click
        If frmParent.POSRptSalesSumByDates <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            ' Close comes first, so a copy that is already open is shut before it is set up for
            ' this summary and shown again.
            frmSalesReport.Close()
            frmSalesReport.Text = "Sales Summary By Dates"
            frmSalesReport.ReportSource = "Sales Summary By Dates"
            frmSalesReport.Excluded = "No"
            frmSalesReport.Owner = Me
            frmSalesReport.Show()
        End If
    End Sub

    Private Sub mnSimpleReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSimpleReceipt.Click
        ' The simple and standard receipt entries both check this same POSTrReceipt flag, so one
        ' permission governs both.
        If frmParent.POSTrReceipt <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmPOSReceipt.Close()
            frmPOSReceipt.Owner = Me
            frmPOSReceipt.Show()
        End If
    End Sub

    Private Sub mnStandardReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnStandardReceipt.Click
        If frmParent.POSTrReceipt <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmReceipt.Close()
            ' Unlike the simple receipt, this form is opened with a TransSource of POS and its own
            ' caption.
            frmReceipt.TransSource = "POS"
            frmReceipt.Text = "POS Receipt Management"
            frmReceipt.Owner = Me
            frmReceipt.Show()
        End If
    End Sub

    Private Sub mnStockBalancesLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnStockBalancesLoc.Click
        ' Stock balances are checked against the inventory flag INVRptStkBalances rather than a
        ' POS flag.
        If frmParent.INVRptStkBalances <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockBalanceGridInput.Close()
            frmStockBalanceGridInput.Owner = Me
            frmStockBalanceGridInput.Show()
        End If
    End Sub

    Private Sub mnReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnReceipt.Click
    End Sub

#End Region

End Class
