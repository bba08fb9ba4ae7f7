''' <summary>
''' Shows the customer statement frmCustomers' btnDisplay built in its ds2 (ARPDataset): the
''' CompanyName row as heading and totals, and the CustomerTransactions rows as the lines.
''' </summary>
Public Class frmCustomerStatement

    Private Sub frmCustomerStatement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
            ' ds2 is read from the frmCustomers instance; it is Nothing until a statement has been
            ' built, which leaves this form empty.
            Dim ds As DataSet = frmCustomers.ds2
            If ds Is Nothing Then Exit Sub
            ' Only the first CompanyName row is used. An empty table leaves the labels as
            ' designed.
            If ds.Tables("CompanyName").Rows.Count > 0 Then
                Dim Head As DataRow = ds.Tables("CompanyName").Rows(0)
                lblCoyName.Text = Head("CoyName") & ""
                lblHeading.Text = Head("OtherInfo") & ""
                lblCustomer.Text = Head("CustomerName") & ""
                ' The debit and credit totals are read with Val and formatted, while the balance
                ' is shown as stored.
                lblTotals.Text = "Total Debit: " & Format(Val(Head("TotalDebit") & ""), "Standard") & _
                                 "     Total Credit: " & Format(Val(Head("TotalCredit") & ""), "Standard") & _
                                 "     Balance: " & Head("TotalCustBalance")
            End If
            dgvStatement.DataSource = ds.Tables("CustomerTransactions")
            ' SN is hidden only when the bound table has that column.
            If dgvStatement.Columns.Contains("SN") Then dgvStatement.Columns("SN").Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
