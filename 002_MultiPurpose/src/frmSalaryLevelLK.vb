''' <summary>
''' Shows the current company's salary levels in a grid and hands the picked code back to
''' frmSalaryLevel. On load it builds the query and fills the grid through SearchSalaryLevel, which
''' uses the shared frmParent connection and reader. A double-click copies the chosen code and
''' closes the form.
''' </summary>
Public Class frmSalaryLevelLK

    Private Sub frmSalaryLevelLK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True

            frmParent.DBIndex = 4
            DBCONN.Cx()

            Dim strQuery As Object
            ' Single quotes in the company code are doubled so the value stays inside the SQL
            ' literal, e.g. O'Neil becomes O''Neil.
            strQuery = "select distinct(SalaryLevelCode),SalaryLevelDesc from SalaryLevel where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' order by SalaryLevelDesc ASC"

            SearchSalaryLevel(strQuery)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    Private Sub SearchSalaryLevel(ByVal Strquery)
        Dim cmbData()
        ' The connection opened here is closed in Finally even if the query or read throws.
        frmParent.Conn.Open()
        Try
        DBCONN.DBSelect(Strquery)

        With dgvPayItem
            ' Clearing first keeps a repeated call from appending duplicate rows.
            .Rows.Clear()

            Do While frmParent.display.Read
                ' The code goes into column 0, which the double-click handler reads back.
                cmbData = {frmParent.display("SalaryLevelCode"), frmParent.display("SalaryLevelDesc")}
                dgvPayItem.Rows.Add(cmbData)
            Loop
        End With
        Finally
        frmParent.Conn.Close()
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub dgvPayItem_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPayItem.CellContentClick

    End Sub

    Private Sub dgvPayItem_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvPayItem.MouseDoubleClick
        ' With no current row there is nothing to copy, so the form stays open.
        If dgvPayItem.CurrentRow Is Nothing Then Exit Sub
        frmSalaryLevel.txtSalaryLevelCode.Text = dgvPayItem.CurrentRow.Cells(0).Value
        Me.Close()
    End Sub
End Class
