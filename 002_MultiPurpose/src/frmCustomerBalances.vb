''' <summary>
''' Shows the customer balances frmCustomers' LinkCustomerBalances built in its ds (ARPDataset
''' CustomerBalances: code, name, currency and balance, debits less credits).
''' </summary>
Public Class frmCustomerBalances

    Private Sub frmCustomerBalances_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
            lblCoyName.Text = frmParent.CoyName & ""
            lblHeading.Text = "Customer Balances As At " & frmParent.lblSysDate.Text
            Dim ds As DataSet = frmCustomers.ds
            If ds Is Nothing Then Exit Sub
            dgvBalances.DataSource = ds.Tables("CustomerBalances")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
