' Loads a member's opening balance and activity history from the database and opens the source
' voucher behind a statement row. GetOpeningBalance sums the member's debit and credit
' transactions dated before the statement start date. It returns debit minus credit through its
' ByRef parameter. The display button checks its inputs and queries activities in the chosen date
' range. It then fills the activities grid while a progress bar runs. Double-clicking a statement
' row passes that row's source and voucher number to AutoVoucherNo.TransTypeCheck.
Imports System.Data.sqlclient
Partial Public Class frmmembers
    Inherits System.Windows.Forms.Form

    Private Sub GetOpeningBalance(ByVal ds As DataSet, ByRef OpeningBalance As Double)
        Dim OpeningDebit, OpeningCredit
        Dim StartDate = Format(CDate(frmParent.StartYearDate), "yyyy/MM/dd")
        Dim EndDate = Format(DateAdd("d", -1, CDate(dtpFinStartDate.Text)), "yyyy/MM/dd")
        frmParent.DBIndex = 5
        OpeningDebit = 0
        ' Only transactions dated strictly before the statement start date count. Apostrophes in
        ' the member number are doubled so the SQL string literal stays intact.
        DBCONN.GetDbScalar("Select SUM(TransAmount) from MemberTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                           "and MemberNo='" & txtMemberNo.Text.Replace("'", "''") & "' and DebitCredit='D' " & _
                           "and TransDate< " & AutoVoucherNo.ConvertDate(Format(dtpFinStartDate.Value, "yyyy/MM/dd")) & "", OpeningDebit)
        OpeningCredit = 0
        DBCONN.GetDbScalar("Select SUM(TransAmount) from MemberTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                           "and MemberNo='" & txtMemberNo.Text.Replace("'", "''") & "' and DebitCredit='C' " & _
                           "and TransDate< " & AutoVoucherNo.ConvertDate(Format(dtpFinStartDate.Value, "yyyy/MM/dd")) & "", OpeningCredit)
        ' A positive result means debits exceed credits. For example, debits of 500 and credits of
        ' 200 give an opening balance of 300.
        OpeningBalance = OpeningDebit - OpeningCredit
    End Sub

    Private Sub btnActivityDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivityDisplay.Click
        Dim ds As DataSet
        Dim rows() As DataRow
        If txtMemberNo.Text = "" Then
            MsgBox("Member No cannot be empty")
            Exit Sub
        End If
        ' In ADD mode the member is treated as not yet existing, so no query runs.
        If VarAction = "ADD" Then
            MsgBox("Member No not found")
            Exit Sub
        End If
        If dtpActEndDate.Value < dtpActStartDate.Value Then
            MsgBox("End Activity Date must not be lower than Start Activity Date")
            Exit Sub
        End If
        ' Both ends of the date range are inclusive, and rows come back in date order.
        Dim SelectStr = " 05" & "select * from MemberActivities where CompanyCode='" & frmParent.CoyCode & "' " & _
                        "and MemberNo='" & txtMemberNo.Text.Replace("'", "''") & "' and ActivityDate>= " & AutoVoucherNo.ConvertDate(Format(dtpActStartDate.Value, "yyyy/MM/dd")) & " " & _
                        "and ActivityDate<= " & AutoVoucherNo.ConvertDate(Format(dtpActEndDate.Value, "yyyy/MM/dd")) & _
                        " order by ActivityDate"
        ds = Nothing
        DBCONN.LoadDataset(SelectStr, ds, "", "M")
        ' The grid is cleared only after rows are found, so an empty range leaves the earlier
        ' results on screen.
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("There are no activities for the selected range")
            Exit Sub
        End If
        dgvActivities.Rows.Clear()
        ProgressBar2.Visible = True
        ProgressBar2.Maximum = ds.Tables(0).Rows.Count
        rows = Nothing
        For i = 0 To ds.Tables(0).Rows.Count - 1
            dr = ds.Tables(0).Rows(i)
            dgvActivities.Rows.Add(Format(dr("ActivityDate"), "dd/MMM/yyyy"), dr("ActivityType"), dr("ActivityDescription"))
            ProgressBar2.Value = i
        Next
        ProgressBar2.Visible = False
    End Sub


    Private Sub dgvFinStatement_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFinStatement.CellContentClick

    End Sub

    Private Sub dgvFinStatement_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvFinStatement.MouseDoubleClick
        Try
            ' Any failure, such as having no current row, is caught and shown as an information
            ' message.
            AutoVoucherNo.TransTypeCheck(dgvFinStatement.CurrentRow.Cells("clmTransSource").Value, dgvFinStatement.CurrentRow.Cells("clmVoucherNo").Value)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub dgvActivities_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvActivities.CellContentClick

    End Sub


End Class
