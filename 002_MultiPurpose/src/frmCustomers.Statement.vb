' Builds a customer statement for a chosen date range and handles the form's lookup and toolbar
' actions. btnDisplay_Click sends two queries in one batch: ds.Tables(0) receives the customer's
' rows from the year start up to the day before the statement start, and ds.Tables(1) receives the
' rows inside the range. GetOpeningBalance reduces table 0 to one signed balance. The loop over
' table 1 then carries a running balance, writing each line to the grid and, through
' ADDToPrintDataset, to ds2 for the printed report. ds must be loaded before GetOpeningBalance
' runs, and ds2 must be created before any ADDToPrintDataset call.
Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form

    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            ' Only an enquiry flag of exactly 1 allows the lookup; any other value stops before
            ' the form is cleared.
            If frmParent.ARPRecCustMgtENQ <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If

            ClearControls()
            txtCustomerNo.Text = ""
            frmCustomersLK.Location = New Point(400, 600)
            ' The lookup is modal, so RetrieveData runs only after the dialog has closed.
            frmCustomersLK.ShowDialog()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        Try
            If txtCustomerNo.Text = "" Then MsgBox("Customer Code cannot be empty") : Exit Sub
            ' A VarAction of "ADD" is treated here as meaning the entered customer code has no
            ' saved record.
            If VarAction = "ADD" Then
                MsgBox("Customer Code not found") : Exit Sub
            ElseIf dtpEndDate.Value < dtpStartDate.Value Then
                MsgBox("End Transaction Date must not be lower than Start Transaction Date") : Exit Sub

            End If
            frmParent.DBIndex = 3
            Dim TransStartDate As Object
            Dim CheckLast As Object
            TransStartDate = ""
            CheckLast = ""
            ' Sets the bounds for the opening-balance query. If the start is the tenth day of the
            ' year, table 0 covers days one to nine. If the start is on or before the year start,
            ' both bounds are the year start, so table 0 holds only that day's rows.
            If CDate(dtpStartDate.Text) > frmParent.StartYearDate Then
                TransStartDate = Format(CDate(frmParent.StartYearDate), "yyyy/MM/dd")

                CheckLast = Format(DateAdd("d", -1, CDate(dtpStartDate.Text)), "yyyy/MM/dd")
            Else
                TransStartDate = Format(CDate(frmParent.StartYearDate), "yyyy/MM/dd")

                CheckLast = Format(CDate(frmParent.StartYearDate), "yyyy/MM/dd")
            End If

            Dim LoadQry As Object
            ' The customer number has its single quotes doubled before it goes into the SQL text.
            ' Both statements share one batch, and later code reads their results by position:
            ' index 0 for the opening range and index 1 for the statement range.
            LoadQry = " 03select * from CustomerTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                                 "and AcctYear='" & frmParent.AcctYear & "' and CustomerNo='" & txtCustomerNo.Text.Replace("'", "''") & "' " & _
                                 "and TransDate>= " & AutoVoucherNo.ConvertDate(TransStartDate) & " " & _
                                 "and TransDate<= " & AutoVoucherNo.ConvertDate(CheckLast) & " order by TransDate; " & _
                                  "03select * from CustomerTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                                  "and AcctYear='" & frmParent.AcctYear & "' and CustomerNo='" & txtCustomerNo.Text.Replace("'", "''") & "' " & _
                                  "and TransDate>= " & AutoVoucherNo.ConvertDate(Format(dtpStartDate.Value, "yyyy/MM/dd")) & " " & _
                                  "and TransDate<= " & AutoVoucherNo.ConvertDate(Format(dtpEndDate.Value, "yyyy/MM/dd")) & " order by TransDate"

            ds = Nothing
            DBCONN.LoadDataset(LoadQry, ds, "", "M")


            ds2 = New ARPDataset
            dgvCustomer.Rows.Clear()

            ' Clearing both report tables keeps a fresh dataset to one header row and this run's
            ' lines only.
            ds2.Tables("CompanyName").Rows.Clear()
            ds2.Tables("CustomerTransactions").Rows.Clear()

            'For Report
            Dim dr2 = ds2.Tables("CompanyName").Rows.Add()
            ' The single header row for the report. Its totals are filled in after the transaction
            ' loop.
            dr2("CoyName") = frmParent.CoyName
            dr2("OtherInfo") = "Customer Statement between " & dtpStartDate.Text & " and " & dtpEndDate.Text
            dr2("CustomerName") = "Customer Name-> " & txtsurname.Text & " " & txtfirst.Text & " " & txtotherName.Text
            dr2("Periods") = "Period-> From " & dtpStartDate.Text & " To " & dtpEndDate.Text

            'Grid printing
            Dim TransDate As Object = ""
            Dim OpeningBalance As Object
            Dim CreditAmount As Object
            Dim DebitAmount As Object
            Dim CurBalance As Object
            Dim TotalBalance As Object

            ' The opening line is dated the day before the start when the start is after the year
            ' start; otherwise it shows the start date itself.
            If CDate(dtpStartDate.Text) > frmParent.StartYearDate Then
                TransDate = Format(DateAdd("d", -1, CDate(dtpStartDate.Text)), "dd/MMM/yyyy")
            Else
                TransDate = dtpStartDate.Text
            End If
            CurBalance = ""
            OpeningBalance = 0.0
            DebitAmount = ""
            CreditAmount = ""
            TotalBalance = 0.0
            ' Unlike the check at the query bounds, this uses >=, so a start exactly on the year
            ' start still gets a balance, filtered inside GetOpeningBalance. A start before the
            ' year start leaves the opening balance at 0.
            If CDate(dtpStartDate.Text) >= frmParent.StartYearDate Then
                GetOpeningBalance(OpeningBalance)
            End If
            TotalBalance += OpeningBalance

            dgvCustomer.Rows.Add("", "", "", "", "", "", "")
            ' Spacer rows pass 0 for the amounts because ADDToPrintDataset runs CDbl on them, and
            ' CDbl fails on an empty string.
            ADDToPrintDataset("", "", "", "", 0, 0, "")

            ' Positive balances are debits and negative ones credits, shown as a magnitude. For
            ' example, -250 becomes "250.00 CR" with a credit of 250.00 and a debit of 0.00.
            If OpeningBalance < 0 Then
                CurBalance = Format(OpeningBalance * (-1), "Standard") & " " & "CR"
                CreditAmount = Format(OpeningBalance * (-1), "Standard")
                DebitAmount = Format(0, "Standard")
            Else
                CurBalance = Format(OpeningBalance, "Standard") & " " & "DR"
                DebitAmount = Format(OpeningBalance, "Standard")
                CreditAmount = Format(0, "Standard")
            End If
            dgvCustomer.Rows.Add(TransDate, "", "Opening Balance", "", DebitAmount, CreditAmount, CurBalance)
            ADDToPrintDataset(TransDate, "", "Opening Balance", "", DebitAmount, CreditAmount, CurBalance)

            dgvCustomer.Rows.Add("", "", "", "", "", "", "")
            ADDToPrintDataset("", "", "", "", 0, 0, "")

            ProgressBar1.Visible = True
            ' The bar is sized to every row of table 1, including any skipped Opening Balance
            ' rows, because the value is set from the loop index.
            ProgressBar1.Maximum = ds.Tables(1).Rows.Count

            Dim LastDebitTotal As Object = 0.0
            Dim LastCreditTotal As Object = 0.0
            For i = 0 To ds.Tables(1).Rows.Count - 1
                dr = ds.Tables(1).Rows(i)
                ' Opening Balance rows are never added in this loop, so the running balance can
                ' include them only through OpeningBalance.
                If dr("TransSource") <> "Opening Balance" Then
                    Dim DebitAmt As Object = 0.0
                    Dim CreditAmt As Object = 0.0
                    Dim Rbal As Object = 0.0
                    ' D adds to the balance and the debit total, and C subtracts and adds to the
                    ' credit total. S fills both columns with the same amount, so the balance is
                    ' unchanged and neither total moves. For example, 100 DR followed by C 40
                    ' gives 60 DR, and a following S 30 stays at 60 DR.
                    If dr("DebitCredit") = "D" Then
                        DebitAmt = dr("TransAmount")
                        LastDebitTotal = LastDebitTotal + dr("TransAmount")
                    End If
                    If dr("DebitCredit") = "C" Then
                        CreditAmt = dr("TransAmount")
                        LastCreditTotal = LastCreditTotal + dr("TransAmount")
                    End If
                    If dr("DebitCredit") = "S" Then
                        CreditAmt = dr("TransAmount")
                        DebitAmt = dr("TransAmount")
                    End If
                    TotalBalance = TotalBalance + DebitAmt
                    TotalBalance = TotalBalance - CreditAmt
                    If TotalBalance < 0 Then
                        CurBalance = Format(TotalBalance * (-1), "Standard") & " " & "CR"
                    Else
                        CurBalance = Format(TotalBalance, "Standard") & " " & "DR"
                    End If

                    dgvCustomer.Rows.Add(Format(dr("TransDate"), "dd/MMM/yyyy"), dr("VoucherNumber"), dr("TransSource"), dr("ScreenQty"), Format(DebitAmt, "Standard"), Format(CreditAmt, "Standard"), CurBalance)
                    ADDToPrintDataset(Format(dr("TransDate"), "dd/MMM/yyyy"), dr("VoucherNumber"), dr("TransSource"), dr("ScreenQty"), Format(DebitAmt, "Standard"), Format(CreditAmt, "Standard"), CurBalance)
                End If

                ProgressBar1.Value = i

            Next
            ' CurBalance holds the last running balance, or the opening balance string if no
            ' period row was listed. The debit and credit totals cover only the listed period rows
            ' and exclude the opening balance.
            dr2("TotalCustBalance") = CurBalance
            dr2("TotalDebit") = LastDebitTotal
            dr2("TotalCredit") = LastCreditTotal
            ProgressBar1.Visible = False
            LinkPrint.Visible = True
            lblCustomerName.Visible = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Returns the result through the ByRef argument as debit minus credit, so a positive result
    ''' means DR. It reads ds.Tables(0), which btnDisplay_Click must have loaded first.
    ''' </summary>
    Private Sub GetOpeningBalance(ByRef OpeningBalance)
        Dim varDebitYTD = Nothing
        Dim varCreditYTD = Nothing
        Dim DebitYTD As Object = 0.0
        Dim CreditYTD As Object = 0.0

        ' When the statement starts on the year start, that day's other rows are listed in the
        ' period, so only the opening balance rows count here.
        Dim SourceFilter As String = ""
        If CDate(dtpStartDate.Text) = frmParent.StartYearDate Then SourceFilter = " and TransSource='Opening Balance'"
        varDebitYTD = ds.Tables(0).Compute("SUM(TransAmount)", "DebitCredit='D'" & SourceFilter)
        varCreditYTD = ds.Tables(0).Compute("SUM(TransAmount)", "DebitCredit='C'" & SourceFilter)


        ' DataTable.Compute returns DBNull when no row matches the filter, so a side with no rows
        ' stays 0.
        If Not IsDBNull(varDebitYTD) Then DebitYTD = CDbl(varDebitYTD)
        If Not IsDBNull(varCreditYTD) Then CreditYTD = CDbl(varCreditYTD)

        OpeningBalance = DebitYTD - CreditYTD

    End Sub

    ''' <summary>
    ''' Appends one line to ds2's CustomerTransactions table for the report. Amounts must be numbers
    ''' or numeric strings, such as the "Standard"-formatted values the callers pass, because they
    ''' go through CDbl.
    ''' </summary>
    Private Sub ADDToPrintDataset(ByVal TransDate As Object, ByVal VoucherNo As Object, ByVal TransSource As Object, ByVal Qty As Object, ByVal DebitAmount As Object, ByVal CreditAmount As Object, ByVal CurBalance As Object)
        Dim dr = ds2.Tables("CustomerTransactions").Rows.Add()
        dr("SN") = ds2.Tables("CustomerTransactions").Rows.Count + 1
        ' Spacer rows pass an empty date, which leaves TransDate unset instead of storing a blank
        ' string.
        If TransDate <> "" Then dr("TransDate") = TransDate
        dr("VoucherNumber") = VoucherNo
        dr("TransSource") = TransSource
        dr("ScreenQty") = Qty
        dr("DebitAmount") = CDbl(DebitAmount)
        dr("CreditAmount") = CDbl(CreditAmount)
        dr("RunningBalance") = CurBalance

    End Sub

    Private Sub dgvCustomer_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCustomer.CellContentClick

    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim ClickedItem As ToolBarButton = e.Button
        Dim ModifyFlag As Object = "N"
        ' Save and Delete are refused when VarAction is empty.
        If ClickedItem.Equals(tbrSave) Or ClickedItem.Equals(tbrDelete) Then
            If VarAction = "" Then
                MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Text)
                Exit Sub
            End If
        End If

        If ClickedItem.Equals(tbrSave) Then
            ' A record that has been called up (VarAction "DELETE") is saved as a modification
            ' only if ModifyCheck reports changes; otherwise the save is cancelled.
            If VarAction = "DELETE" Then
                ModifyCheck(ModifyFlag)
                If ModifyFlag = "Y" Then
                    VarAction = "MODIFY"
                Else
                    MsgBox("There are no changes made to the record, Save operation cancelled", MsgBoxStyle.Information, Text)
                    Exit Sub
                End If
            End If
            ManageData()
            RollbackOpen()
        End If

        If ClickedItem.Equals(tbrDelete) Then
            ' Delete is accepted only when a record has been called up, which this code marks with
            ' a VarAction of "DELETE".
            If VarAction <> "DELETE" Then
                MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Text)
                Exit Sub
            End If
            ManageData()
            RollbackOpen()
        End If
        If ClickedItem.Equals(tbrClose) Then Me.Close()
        If ClickedItem.Equals(tbrNew) Then
            Try
                ClearControls()
                ' NextNumber is given txtCustomerNo.Text and prefix to produce the next customer
                ' number; RetrieveData then runs for that number.
                AutoVoucherNo.NextNumber("LastCustomerNumber", "CustomerPrefix", txtCustomerNo.Text, prefix)
                RetrieveData()

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub dgvCustomer_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvCustomer.MouseDoubleClick
        Try
            ' Passes the double-clicked row's source and voucher number to TransTypeCheck. Any
            ' exception, including one raised when no row is current, is shown in a message box.
            AutoVoucherNo.TransTypeCheck(dgvCustomer.CurrentRow.Cells("clmTransSource").Value, dgvCustomer.CurrentRow.Cells("clmVoucherNo").Value)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as the toolbar New action except that it does not call RetrieveData
    ''' afterwards.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ClearControls()
            AutoVoucherNo.NextNumber("LastCustomerNumber", "CustomerPrefix", txtCustomerNo.Text, prefix)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
