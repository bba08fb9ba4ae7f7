Partial Public Class frmmembers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds, modifies or deletes the member on screen: the Members row and its groups and
    ''' departments (church database 5), the member number counter and the audit entry, each in
    ''' its own transaction, all committed only when every step succeeded. A member with
    ''' transactions cannot be deleted.
    ''' </summary>
    Private Sub ManageData()
        ' CheckInd starts empty, so only CheckData or ValidateVoucherNumber setting "Y" counts as
        ' failure.
        Dim CheckInd As Object = ""
        Dim Action As Object = "", Details As Object = ""
        If VarAction = "ADD" Or VarAction = "MODIFY" Then
            CheckData(CheckInd)
            If CheckInd = "Y" Then Exit Sub
        End If
        If VarAction = "DELETE" Then
            If MsgBox("Are you sure you want to delete the Record", vbOKCancel, Me.Text) = vbCancel Then Exit Sub
            frmParent.DBIndex = 5
            ' The transaction count is read before any connection or transaction below is opened;
            ' a non-zero count ends the delete with only the message.
            Dim Count As Object = PostVouchers.PostQuery(5, "select count(*) from MemberTransactions where CompanyCode=? and MemberNo=?", _
                                                         frmParent.CoyCode & "", txtMemberNo.Text).Rows(0)(0)
            If Val(Count & "") > 0 Then
                MsgBox("You can not DELETE a Member with transactions in the system. To Achieve this, you will need to first delete " & _
                       "all the transactions relating to this member in the system", vbInformation, Me.Text)
                Exit Sub
            End If
        End If
        Try
            ' Three transactions are opened: the church database 5 for the member rows, the system
            ' database 1 and the audit database, in that order.
            frmParent.DBIndex = 5
            StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBStockPostTransactions()

            ClassSelectCx()
            frmParent.DBIndex = 1
            ClassCx()
            frmParent.ClassConn.Open()
            frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
            DBClassTransactions()

            AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBAudTransactions()

            ' A modify is a delete followed by AddData, inside the same transactions.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then DeleteData()
            If VarAction = "ADD" Then
                ' On ADD the number is checked against Members and the LastMemberNo counter. A "Y"
                ' result throws OperationCanceledException, so the Catch rolls everything back
                ' without a second message.
                AutoVoucherNo.ValidateVoucherNumber("Members", "MemberNo", txtMemberNo.Text, "LastMemberNo", CheckInd, Memberfix, "N", Me.Text, "Member", 0, 5, "No")
                If CheckInd = "Y" Then Throw New OperationCanceledException()
            End If
            If VarAction = "ADD" Or VarAction = "MODIFY" Then AddData()

            If VarAction = "ADD" Then Action = "Created New Member"
            If VarAction = "MODIFY" Then Action = "Modified Existing Member"
            If VarAction = "DELETE" Then Action = "Deleted Existing Member"
            ' The details are built from the screen, so a DELETE records the values that were on
            ' screen when it ran.
            Details = "MemberNo=" & txtMemberNo.Text & "/Member Full Name=" & txtTitle.Text & " " & txtsurname.Text & " " & txtfirst.Text & " " & txtotherName.Text & _
                      "/dob=" & dtpdob.Text & "/sex=" & cmbsex.SelectedItem & "/MaritalStat=" & cmbMaritalStatus.SelectedItem & _
                      "/Nationality=" & cmbNationality.SelectedValue & "/State=" & cmbState.SelectedValue & "/Lg=" & cmbLg.SelectedValue & _
                      "/Address=" & txtaddress.Text & "/phone1=" & txtphone.Text & "/phone2=" & txtphone2.Text & "/Email1=" & txtEmail.Text & _
                      "/Email2=" & txtEmail2.Text & "/Fax=" & txtFax.Text & "/MembershipDate=" & dtpMembershipDate.Text & "/BornAgain=" & cmbBornAgain.SelectedItem
            AutoVoucherNo.AuditTransaction("Members", Action, Details)

            ' Commits run church, system, audit in that order, each on its own connection, and
            ' only after every step above has succeeded.
            frmParent.StockTx.Commit()
            frmParent.ClassTx.Commit()
            frmParent.AudTx.Commit()
            frmParent.StockPostConn.Close()
            frmParent.ClassConn.Close()
            frmParent.AudConn.Close()

            ' The message box takes the focus, and txtMemberNo's LostFocus reloads the member and
            ' resets VarAction, so the action done is kept first.
            Dim Done As Object = VarAction
            If Done = "ADD" Then MsgBox("Member No-> " & txtMemberNo.Text & " Added Successfully", vbInformation, Me.Text)
            If Done = "MODIFY" Then MsgBox("Member No-> " & txtMemberNo.Text & " Modified Successfully", vbInformation, Me.Text)
            If Done = "DELETE" Then MsgBox("Member No-> " & txtMemberNo.Text & " Deleted Successfully", vbInformation, Me.Text)
            ' The screen is cleared and reloaded after the messages.
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            ' ValidateVoucherNumber has shown its own message.
            If Not TypeOf ex Is OperationCanceledException Then MsgBox(ex.Message, vbInformation, Me.Text)
            ' Rollback and close errors are caught here and shown as a separate message, so they
            ' do not escape ManageData.
            Try
                frmParent.StockTx.Rollback()
                frmParent.ClassTx.Rollback()
                frmParent.AudTx.Rollback()
                frmParent.StockPostConn.Close()
                frmParent.ClassConn.Close()
                frmParent.AudConn.Close()
            Catch ex2 As Exception
                MsgBox(ex2.Message, vbInformation, Me.Text)
            End Try
        End Try
    End Sub

    Private Sub btnFinDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinDisplay.Click
        Try
            DisplayFinancialStatement()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The member's statement for the chosen dates: an opening balance line, then one line per
    ''' MemberTransactions row with a running balance (debits raise it, credits lower it).
    ''' </summary>
    Private Sub DisplayFinancialStatement()
        Dim ds As DataSet, OpnBalance As Double, Balance As Double, DebitAmt, CreditAmt As Double
        If txtMemberNo.Text = "" Then
            MsgBox("Member No cannot be empty")
            Exit Sub
        End If
        ' In ADD mode the number on screen is not yet a saved member, so there is no statement to
        ' show.
        If VarAction = "ADD" Then
            MsgBox("Member No not found")
            Exit Sub
        End If
        If dtpFinEndDate.Value < dtpFinStartDate.Value Then
            MsgBox("End Transaction Date must not be lower than Start Transaction Date")
            Exit Sub
        End If
        ds = New DataSet
        ' Passing .Date drops the time of day, and both ends are inclusive, so a single-day range
        ' picks up that whole day's rows.
        ds.Tables.Add(PostVouchers.PostQuery(5, "select * from MemberTransactions where CompanyCode=? and MemberNo=? and TransDate>=? and TransDate<=? order by TransDate", _
                                             frmParent.CoyCode & "", txtMemberNo.Text, dtpFinStartDate.Value.Date, dtpFinEndDate.Value.Date))
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("There are no transactions for the selected range")
            Exit Sub
        End If
        dgvFinStatement.Rows.Clear()
        OpnBalance = 0
        ' OpnBalance starts at 0 and is then set by GetOpeningBalance from the retrieved data,
        ' before the loop adds the rows.
        GetOpeningBalance(ds, OpnBalance)
        Balance = OpnBalance
        dgvFinStatement.Rows.Add(dtpFinStartDate.Text, "", "Opening Balance", "", "", Format(Balance, "Standard"))
        ProgressBar1.Visible = True
        ProgressBar1.Maximum = ds.Tables(0).Rows.Count
        For i = 0 To ds.Tables(0).Rows.Count - 1
            dr = ds.Tables(0).Rows(i)
            DebitAmt = 0 : CreditAmt = 0
            ' Only "D" and "C" rows move the balance; any other code shows zeros. From an opening
            ' 100, a D of 50 then a C of 30 show 150 and then 120.
            If dr("DebitCredit") = "D" Then DebitAmt = dr("TransAmount")
            If dr("DebitCredit") = "C" Then CreditAmt = dr("TransAmount")
            Balance = Balance + DebitAmt - CreditAmt
            dgvFinStatement.Rows.Add(Format(dr("TransDate"), "dd/MMM/yyyy"), dr("VoucherNumber"), dr("TransSource"), _
                                     Format(DebitAmt, "Standard"), Format(CreditAmt, "Standard"), Format(Balance, "Standard"))
            ' The bar stops at Count - 1, and it is hidden once the loop ends.
            ProgressBar1.Value = i
        Next
        ProgressBar1.Visible = False
    End Sub

End Class
