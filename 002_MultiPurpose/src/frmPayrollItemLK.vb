''' <summary>
''' Loads the current company's payroll items into a grid when the form opens and, on a
''' double-click, copies the selected row's code into frmPayrollItem's code box and closes. Data
''' flows through frmParent's shared connection and reader. Load sets DBIndex and calls Cx before
''' querying, then SearchPayItem opens the connection, runs DBSelect and reads frmParent.display row
''' by row.
''' </summary>
Public Class frmPayrollItemLK

    Private Sub frmPayrollItemLK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me) : Me.DoubleBuffered = True

            frmParent.DBIndex = 4
            Cx()

            ' Single quotes in the company code are doubled, so a code such as O'B stays inside
            ' one SQL string literal.
            Dim strquery As Object = "select PayItemCode,PayItemDesc, PayItemType from PayrollItem where CompanyCode='" & Replace(CStr(frmParent.CoyCode), "'", "''") & "' order by PayItemDesc ASC"
            SearchPayItem(strquery)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub SearchPayItem(ByVal Strquery As Object)
        ' Finally closes the shared connection even when DBSelect or a read throws. Clearing the
        ' grid first stops rows piling up if this runs again.
        frmParent.Conn.Open()
        Try
            DBSelect(Strquery)
            Me.dgvPayItem.Rows.Clear()
            Do While frmParent.display.Read
                Me.dgvPayItem.Rows.Add(New Object() {frmParent.display("PayItemCode"), frmParent.display("PayItemDesc"), frmParent.display("PayItemType")})
            Loop
        Finally
            frmParent.Conn.Close()
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub dgvPayItem_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPayItem.CellContentClick

    End Sub

    Private Sub dgvPayItem_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvPayItem.MouseDoubleClick
        ' With no current row there is nothing to copy. Cell 0 holds PayItemCode.
        If dgvPayItem.CurrentRow Is Nothing Then Exit Sub
        frmPayrollItem.txtPayItemCode.Text = dgvPayItem.CurrentRow.Cells.Item(0).Value
        Me.Close()
    End Sub
End Class
