Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class frmPayProcess
    Public Payds As DataSet
    Public AcctDs As DataSet
    ''' <summary>
    ''' Form-level loop counters. PostToGLTransactions also uses i, and it is called only after the
    ''' staff loop in btnProcess_Click has finished with it.
    ''' </summary>
    Dim i, j As Integer
    ''' <summary>
    ''' These rows are shared across methods. btnProcess_Click declares a local MonDr array that
    ''' hides the field, so inside that method the field is reached only as Me.MonDr.
    ''' </summary>
    Dim dr, GlDr, MonDr As DataRow
    ''' <summary>
    ''' Set by CheckData from the chosen bank or cash account's GLAccountCode, and read by
    ''' PostToGLTransactions for the net-pay credit. CheckData must therefore run first.
    ''' </summary>
    Public PayingBankGLAccount

    ''' <summary>
    ''' The date picker uses the parent's date format and starts at the parent's system date. The
    ''' payment mode list starts with nothing selected, so the bank or cash list stays empty until a
    ''' mode is committed.
    ''' </summary>
    Private Sub frmPayProcess_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            dtpDate.Value = frmParent.lblSysDate.Text
            CmbPaymentMode.DataSource = frmParent.PaymentModeDatatable
            CmbPaymentMode.DisplayMember = "PaymentDesc"
            CmbPaymentMode.ValueMember = "PaymentCode"
            CmbPaymentMode.SelectedValue = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the monthly payroll for the selected period. It validates the form, loads staff and pay
    ''' data, and rebuilds StaffTransactions for every eligible staff member. It adds up each pay
    ''' item's amount across all staff and posts those totals to the GL when the GL module is on. It
    ''' writes an audit entry and then commits the three transactions together.
    ''' </summary>
    Private Sub btnProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcess.Click
        Dim ProcessDs As DataSet
        Dim ErrorInd, SelectQuery
        Try
            ' CheckData stops at the first failed rule, shows its own message and sets ErrorInd to
            ' "Y". Nothing has been opened or written yet at this point.
            ErrorInd = ""
            CheckData(ErrorInd)
            If ErrorInd = "Y" Then
                Exit Sub
            End If
            ' Five queries go into one DataSet. The code below reads the results by position in
            ' this order: 0 active staff, 1 salary level items, 2 this period's MonthPayDeduct
            ' rows, 3 PayrollItem definitions, 4 each staff member's own pay items.
            SelectQuery = " 04select StaffNo,Surname +' '+ FirstName +' '+ OtherName as StaffName,AttachSpriviRix,SalaryLevel, AppointDate" & _
                          " from Staff where CompanyCode='" & frmParent.CoyCode & "' and StaffStatus='Active'; " & _
                          "04select * from SalaryLevel where CompanyCode='" & frmParent.CoyCode & "'; " & _
                          "04select * from MonthPayDeduct where CompanyCode='" & frmParent.CoyCode & "' " & _
                               "and AcctYear='" & frmParent.AcctYear & "' and TransMonth='" & cmbPeriod.SelectedItem & "'; " & _
                          "04select * from PayrollItem where CompanyCode='" & frmParent.CoyCode & "'; " & _
                          "04select * from StaffPayItems where CompanyCode='" & frmParent.CoyCode & "'"
            ProcessDs = Nothing
            LoadDataset(SelectQuery, ProcessDs, "", "M")

            ' Each of the three stores gets its own connection and transaction. DBIndex is set
            ' before each setup call, and all three are committed together at the end or rolled
            ' back together.
            frmParent.DBIndex = 2
            GLPostCx()
            frmParent.GLPostConn.Open()
            frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
            DBGLPostTransactions()
            GLSelectCx()

            frmParent.DBIndex = 1
            AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBAudTransactions()

            frmParent.DBIndex = 4
            StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBStockPostTransactions()

            Dim ItemDr() As DataRow = Nothing, MonDr() As DataRow = Nothing
            GlDr = Nothing
            ' Holds the next sequence number for the current staff member. Deduction rows continue
            ' numbering from the count of pay item rows written before them.
            Dim map As Integer = 0
            ' Create an instance of a DataTable.
            Dim GLPostDt As DataTable = New DataTable()
            ' GLPostDt gathers one row per pay item code, summed across all staff. RowIndex stores
            ' the row's own position, so a Select by code leads straight to Rows(RowIndex).
            Dim PayItemCol As DataColumn = New DataColumn("RowIndex", Type.GetType("System.Int32"))
            Dim PayCodeCol As DataColumn = New DataColumn("PayItemCode", Type.GetType("System.String"))
            Dim PayItemTypeCol As DataColumn = New DataColumn("PayItemType", Type.GetType("System.String"))
            Dim GLCodeCol As DataColumn = New DataColumn("GLAccount", Type.GetType("System.String"))
            Dim AmtCol As DataColumn = New DataColumn("TotalAmount", Type.GetType("System.Double"))

            GLPostDt.Columns.Add(PayItemCol)
            GLPostDt.Columns.Add(AmtCol)
            GLPostDt.Columns.Add(PayCodeCol)
            GLPostDt.Columns.Add(PayItemTypeCol)
            GLPostDt.Columns.Add(GLCodeCol)
            ' rowCount always equals the number of rows in GLPostDt. Rows are only ever appended,
            ' so it is also the next row's position.
            Dim rowCount As Integer = 0
            Dim StaffProcessed As Integer = 0
            ' Clears any earlier run for this period inside the open transaction, so processing
            ' the same period again replaces the old rows instead of adding to them.
            DBStockPostTransQuery("delete from StaffTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                                  "and AcctYear='" & frmParent.AcctYear & "' and PeriodNo='" & cmbPeriod.SelectedItem & "'")

            ProgressBar1.Maximum = ProcessDs.Tables(0).Rows.Count
            For i = 0 To ProcessDs.Tables(0).Rows.Count - 1
                dr = ProcessDs.Tables(0).Rows(i)
                Dim ProcessInd = "No"
                ' The date is built as day/month/year from the period number; for example, period
                ' 3 gives "01/3/" followed by the year. CDate reads it using the current culture's
                ' date order.
                Dim FirstDayOfMonth As String = "01/" & cmbPeriod.SelectedItem & "/" & frmParent.AcctYear
                ' Staff appointed after the first day of the month get no rows and are not counted
                ' in StaffProcessed.
                If dr.Item("AppointDate") > CDate(FirstDayOfMonth) Then
                Else
                    ' Reset for each staff member, so every member's sequence starts again.
                    map = 0
                    'if Attach Salary level
                    If dr.Item("AttachSpriviRix") = "Yes" Then
                        'select all the salary level items into StaffTransactions table
                        ItemDr = ProcessDs.Tables(1).Select("SalaryLevelCode='" & dr.Item("SalaryLevel") & "'")
                        For j = 0 To ItemDr.GetUpperBound(0)
                            Dim PayItemType As Object = "", GLAccount As Object = ""
                            ' The pay item's type and GL account come from PayrollItem. If the
                            ' code is not defined there, both stay "", and such a row is later
                            ' posted as a credit.
                            MonDr = ProcessDs.Tables(3).Select("PayItemCode='" & ItemDr(j).Item("PayItemCode") & "'")
                            If MonDr.GetUpperBound(0) >= 0 Then
                                PayItemType = MonDr(0).Item("PayItemType")
                                GLAccount = MonDr(0).Item("GLAccount")
                            End If
                            DBStockPostTransQuery("insert into StaffTransactions values('" & frmParent.CoyCode & "', " & _
                                                  "'" & frmParent.AcctYear & "','" & cmbPeriod.SelectedItem & "','" & _
                                                  dr.Item("StaffNo") & "'," & j + 1 & ", " & "'" & PayItemType & "','" & _
                                                  ItemDr(j).Item("PayItemCode") & "','" & (ItemDr(j).Item("AnualAmount") / 12) & "', " & _
                                                  "'Payroll Item','" & dtpDate.Text & "')")
                            ProcessInd = "Yes"
                            ' Adds this amount to the running total for the pay item, or starts a
                            ' new total row the first time the code is seen.
                            MonDr = GLPostDt.Select("PayItemCode='" & ItemDr(j).Item("PayItemCode") & "'")
                            If MonDr.GetUpperBound(0) >= 0 Then
                                GlDr = GLPostDt.Rows(MonDr(0).Item("RowIndex"))
                                GlDr.Item("TotalAmount") += (ItemDr(j).Item("AnualAmount") / 12)
                            Else
                                GlDr = GLPostDt.Rows.Add()
                                GlDr.Item("RowIndex") = rowCount
                                GlDr.Item("PayItemCode") = ItemDr(j).Item("PayItemCode")
                                GlDr.Item("PayItemType") = PayItemType
                                GlDr.Item("GLAccount") = GLAccount
                                GlDr.Item("TotalAmount") = (ItemDr(j).Item("AnualAmount") / 12)
                                rowCount = rowCount + 1
                            End If
                            ' After the loop, map equals the number of items written for this
                            ' staff member.
                            map = j + 1
                        Next
                    Else
                        'select all the staff pay items into StaffTransactions table
                        ItemDr = ProcessDs.Tables(4).Select("StaffNo='" & dr.Item("StaffNo") & "'")
                        For j = 0 To ItemDr.GetUpperBound(0)
                            Dim PayItemType As Object = "", GLAccount As Object = ""
                            MonDr = ProcessDs.Tables(3).Select("PayItemCode='" & ItemDr(j).Item("PayItemCode") & "'")
                            If MonDr.GetUpperBound(0) >= 0 Then
                                PayItemType = MonDr(0).Item("PayItemType")
                                GLAccount = MonDr(0).Item("GLAccount")
                            End If
                            DBStockPostTransQuery("insert into StaffTransactions values('" & frmParent.CoyCode & "', " & _
                                                  "'" & frmParent.AcctYear & "','" & cmbPeriod.SelectedItem & "','" & _
                                                  dr.Item("StaffNo") & "'," & j + 1 & ", " & "'" & PayItemType & "','" & _
                                                  ItemDr(j).Item("PayItemCode") & "','" & (ItemDr(j).Item("AnualAmount") / 12) & "', " & _
                                                  "'Payroll Item','" & dtpDate.Text & "')")
                            ProcessInd = "Yes"
                            MonDr = GLPostDt.Select("PayItemCode='" & ItemDr(j).Item("PayItemCode") & "'")
                            If MonDr.GetUpperBound(0) >= 0 Then
                                GlDr = GLPostDt.Rows(MonDr(0).Item("RowIndex"))
                                GlDr.Item("TotalAmount") += (ItemDr(j).Item("AnualAmount") / 12)
                            Else
                                GlDr = GLPostDt.Rows.Add()
                                GlDr.Item("RowIndex") = rowCount
                                GlDr.Item("PayItemCode") = ItemDr(j).Item("PayItemCode")
                                GlDr.Item("PayItemType") = PayItemType
                                GlDr.Item("GLAccount") = GLAccount
                                GlDr.Item("TotalAmount") = (ItemDr(j).Item("AnualAmount") / 12)
                                rowCount = rowCount + 1
                            End If
                            map = j + 1
                        Next
                    End If

                    'select all the pay deduction frm MonPayDeduct 
                    For j = 0 To ProcessDs.Tables(3).Rows.Count - 1
                        Me.MonDr = ProcessDs.Tables(3).Rows(j)
                        Dim ValOfCol As Object = 0.0
                        Dim TotalAmount1 As Object = Nothing
                        ' Compute returns DBNull when no rows match. ValOfCol then stays 0 and the
                        ' item is skipped by the check below.
                        TotalAmount1 = ProcessDs.Tables(2).Compute("SUM(TransAmount)", "PayItemCode='" & Me.MonDr.Item("PayItemCode") & "' " & _
                                                             "and StaffNo='" & dr.Item("StaffNo") & "'")

                        If Not IsDBNull(TotalAmount1) Then
                            ValOfCol = CDbl(TotalAmount1)
                        End If
                        If ValOfCol = 0 Then
                            Continue For
                        End If
                        Dim PayItemType As Object = "", GLAccount As Object = ""
                        ' Looks the code up again in the same PayrollItem table and takes the
                        ' first match for its type and GL account.
                        MonDr = ProcessDs.Tables(3).Select("PayItemCode='" & Me.MonDr.Item("PayItemCode") & "'")
                        If MonDr.GetUpperBound(0) >= 0 Then
                            PayItemType = MonDr(0).Item("PayItemType")
                            GLAccount = MonDr(0).Item("GLAccount")
                        End If
                        ' These rows are labelled 'Mothly PayDeduct' and carry the summed amount
                        ' without dividing by 12. The sequence number comes from map, which goes
                        ' up by one after each row written.
                        DBStockPostTransQuery("insert into StaffTransactions values('" & frmParent.CoyCode & "', " & _
                                              "'" & frmParent.AcctYear & "','" & cmbPeriod.SelectedItem & "','" & _
                                              dr.Item("StaffNo") & "'," & map & ", " & "'" & PayItemType & "','" & _
                                              Me.MonDr.Item("PayItemCode") & "','" & ValOfCol & "', " & _
                                              "'Mothly PayDeduct','" & dtpDate.Text & "')")
                        ProcessInd = "Yes"
                        ' Adds to the same GLPostDt totals as the pay items, so a code that
                        ' appears both as a pay item and here is posted as one line.
                        MonDr = GLPostDt.Select("PayItemCode='" & Me.MonDr.Item("PayItemCode") & "'")
                        If MonDr.GetUpperBound(0) >= 0 Then
                            GlDr = GLPostDt.Rows(MonDr(0).Item("RowIndex"))
                            GlDr.Item("TotalAmount") += (ValOfCol)
                        Else
                            GlDr = GLPostDt.Rows.Add()
                            GlDr.Item("RowIndex") = rowCount
                            GlDr.Item("PayItemCode") = Me.MonDr.Item("PayItemCode")
                            GlDr.Item("PayItemType") = PayItemType
                            GlDr.Item("GLAccount") = GLAccount
                            GlDr.Item("TotalAmount") = ValOfCol
                            rowCount = rowCount + 1
                        End If
                        map = map + 1
                    Next
                    ' Counts every staff member who passed the appointment-date check, even one
                    ' for whom no rows were written.
                    StaffProcessed += 1
                End If
                ProgressBar1.Value = i
            Next
            ProgressBar1.Visible = False
            ' With the GL module off, nothing goes to the GL; StaffTransactions and the audit
            ' entry are still committed.
            If frmParent.ModuleGL = 1 Then
                ErrorInd = ""
                PostToGLTransactions(GLPostDt, ErrorInd)
                If ErrorInd = "Y" Then
                    ' Nothing of the run is kept when a GL line is refused.
                    frmParent.GLTx.Rollback() : frmParent.AudTx.Rollback() : frmParent.StockTx.Rollback()
                    frmParent.GLPostConn.Close() : frmParent.AudConn.Close() : frmParent.StockPostConn.Close()
                    Exit Sub
                End If
            End If

            Dim AuditNarr = "Payroll Monthly Processing"
            ' Processed Staff here is the number of active staff rows loaded, including those
            ' skipped by appointment date. The closing message uses StaffProcessed instead.
            Dim SourceCode = "Year=" & frmParent.AcctYear & "/Month=" & cmbPeriod.SelectedItem & "/Processed Staff=" & ProcessDs.Tables(0).Rows.Count
            AuditTransaction("Payroll Monthly Processing", AuditNarr, SourceCode)

            ' Commits happen only after every insert, the GL posting and the audit write have
            ' succeeded.
            frmParent.GLTx.Commit()
            frmParent.AudTx.Commit()
            frmParent.StockTx.Commit()
            frmParent.GLPostConn.Close()
            frmParent.AudConn.Close()
            frmParent.StockPostConn.Close()

            MsgBox("Payroll Processed successfully for " & StaffProcessed & " Staff", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' Rollbacks sit in their own Try because an error can happen before all three
            ' transactions are started, and a rollback can fail as well.
            Try
                frmParent.GLTx.Rollback()
                frmParent.StockTx.Rollback()
                frmParent.AudTx.Rollback()
            Catch ex1 As Exception
                MsgBox(ex1.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the GL postings for this payroll period. It writes one line per summed pay item,
    ''' then one credit to the paying account for net pay. Failures are reported through ErrorInd;
    ''' the caller then rolls everything back.
    ''' </summary>
    Private Sub PostToGLTransactions(ByVal GLPostDt As DataTable, ByRef ErrorInd As Object)
        Dim DrOrCrInd = "", NarrDesc, NarrSource, GlAccountInd
        ' The same "PAY/period/year" key is built in btnReverse_Click to find and delete these
        ' postings.
        NarrSource = "PAY/" & cmbPeriod.SelectedItem & "/" & frmParent.AcctYear
        NarrDesc = ""
        GlAccountInd = ""

        ' Removes earlier postings with this source before posting, so running the period again
        ' does not double the GL lines.
        GLDebitCreditDelete(frmParent.CoyCode, frmParent.AcctYear, NarrSource, "Payroll Salaries")
        For i = 0 To GLPostDt.Rows.Count - 1
            dr = GLPostDt.Rows(i)
            ' Only type "Payment" is debited. Every other type, including "Deduction" and the ""
            ' given to codes missing from PayrollItem, is credited.
            If dr.Item("PayItemType") = "Payment" Then
                DrOrCrInd = "D"
            Else
                DrOrCrInd = "C"
            End If
            NarrDesc = "GL Postings to PayItem Code-> " & dr.Item("PayItemCode") & " for period-> " & cmbPeriod.SelectedItem
            ' The loop index is passed as the line number. On error, GlAccountInd holds the
            ' message that is shown.
            GLDebitCredit(frmParent.CoyCode, frmParent.AcctYear, NarrSource, dr.Item("GLAccount"), i, "", _
                            dr.Item("TotalAmount"), dtpDate.Text, DrOrCrInd, NarrDesc, "Payroll Salaries", frmParent.BaseCurrencyCode, 1, GlAccountInd, ErrorInd, Format(Now, "dd/MMM/yyyy"))
            If ErrorInd = "Y" Then
                MsgBox(GlAccountInd, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        Next
        'post payment and deduction total into payment mode account
        Dim TotalPayInc As Object = 0.0, TotalDeduction As Object = 0.0, Dtotal As Object = Nothing, Ctotal As Object = Nothing, TotalPay As Object
        ' Compute gives DBNull when no row has this type, so the totals stay 0.0.
        Dtotal = GLPostDt.Compute("SUM(TotalAmount)", "PayItemType='Payment'")
        If Not IsDBNull(Dtotal) Then
            TotalPayInc = CDbl(Dtotal)
        End If
        Ctotal = GLPostDt.Compute("SUM(TotalAmount)", "PayItemType='Deduction'")
        If Not IsDBNull(Ctotal) Then
            TotalDeduction = CDbl(Ctotal)
        End If
        ' Net pay is payments minus deductions. For example, 10000 in payments and 1500 in
        ' deductions credits 8500 to the paying account, which balances the 10000 debit against
        ' 1500 + 8500 in credits.
        TotalPay = TotalPayInc - (TotalDeduction)
        NarrDesc = "GL Postings through payment mode-> " & CmbPaymentMode.Text & " for period-> " & cmbPeriod.SelectedItem
        ' Uses GLPostDt.Rows.Count as the line number so this line follows the item lines. Only
        ' this line carries the cheque number.
        GLDebitCredit(frmParent.CoyCode, frmParent.AcctYear, NarrSource, PayingBankGLAccount, GLPostDt.Rows.Count, txtChequeNumber.Text, _
                       TotalPay, dtpDate.Text, "C", NarrDesc, "Payroll Salaries", frmParent.BaseCurrencyCode, 1, GlAccountInd, ErrorInd, Format(Now, "dd/MMM/yyyy"))
        If ErrorInd = "Y" Then
            MsgBox(GlAccountInd, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
    End Sub

    Private Sub CmbPaymentMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbPaymentMode.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Loads the bank or cash accounts for the committed payment mode into the second list.
    ''' Clearing DataSource first lets the list be bound again, and the empty SelectedValue makes
    ''' the user choose an account.
    ''' </summary>
    Private Sub CmbPaymentMode_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbPaymentMode.SelectionChangeCommitted
        Try
            CmbBankCash.DataSource = Nothing
            LoadDataSets.PaymentModeAccounts("Load", CmbPaymentMode.SelectedValue, frmParent.BaseCurrencyCode)
            CmbBankCash.DataSource = frmParent.PaymentReceiptAccountDS.Tables(0)
            CmbBankCash.DisplayMember = "AccontName"
            CmbBankCash.ValueMember = "AccontCode"
            CmbBankCash.SelectedValue = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the period, then the voucher date, then the date against the accounting year. Payment
    ''' fields are checked only when the GL module is on. Passing the checks also sets
    ''' PayingBankGLAccount.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        Dim dr As Object, ErrMsg As String
        ErrorInd = ""
        If cmbPeriod.SelectedItem = "" Then
            MsgBox("Period must be selected", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        ' A future voucher date is rejected and the picker is reset to now.
        If dtpDate.Value > Now() Then
            MsgBox("Payroll Voucher Date cannot be greater than Today")
            dtpDate.Value = Now()
            ErrorInd = "Y"
            Exit Sub
        End If
        ErrMsg = ""
        ' GetPeriodNo reports a problem with the date through ErrMsg and ErrorInd; that message is
        ' shown as-is.
        GetPeriodNo(frmParent.AcctYear, dtpDate.Text, "0", ErrMsg, ErrorInd)
        If ErrorInd = "Y" Then
            MsgBox(ErrMsg, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If frmParent.ModuleGL = 1 Then
            If CmbPaymentMode.SelectedValue = "" Then
                MsgBox("Payment Mode must be selected", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If CmbPaymentMode.SelectedValue = "" Then
                MsgBox("Paying Mode must be selected", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If

            ' The cheque box must be filled only when it is visible. Visibility is set in
            ' CmbBankCash_SelectionChangeCommitted from the account's TransRefCaption.
            If txtChequeNumber.Visible = True And txtChequeNumber.Text = "" Then
                MsgBox(lblChequeNumber.Text & " cannot be blank", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If CmbBankCash.SelectedValue = "" Then
                MsgBox("Paying " & CmbPaymentMode.Text & " Account must be selected", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            dr = Nothing
            ' Finds the chosen account in the list loaded for the payment mode, to get the GL code
            ' that net pay is credited to.
            dr = frmParent.PaymentReceiptAccountDS.Tables(0).Select("AccontCode='" & CmbBankCash.SelectedValue & "'")
            If dr.GetUpperBound(0) < 0 Then
                MsgBox("There is no GL Code registered for Payment Account Code-> " & CmbBankCash.SelectedValue, MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            PayingBankGLAccount = dr(0)("GLAccountCode")

        End If
    End Sub

    ''' <summary>
    ''' Undoes a period's payroll. Inside the same three transactions it deletes that period's
    ''' StaffTransactions and the GL postings under the "PAY/period/year" source, writes an audit
    ''' entry and commits. CheckData is not called, so only a selected period is needed.
    ''' </summary>
    Private Sub btnReverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReverse.Click
        Try
            If cmbPeriod.SelectedItem = "" Then
                MsgBox("Period must be selected", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            frmParent.DBIndex = 2
            GLPostCx()
            frmParent.GLPostConn.Open()
            frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
            DBGLPostTransactions()
            GLSelectCx()

            frmParent.DBIndex = 1
            AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBAudTransactions()

            frmParent.DBIndex = 4
            StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBStockPostTransactions()

            DBStockPostTransQuery("delete from StaffTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                                  "and AcctYear='" & frmParent.AcctYear & "' and PeriodNo='" & cmbPeriod.SelectedItem & "'")
            Dim GLNarrSource
            GLNarrSource = "PAY/" & cmbPeriod.SelectedItem & "/" & frmParent.AcctYear
            ' This source string must match the one built in PostToGLTransactions, or nothing is
            ' found to delete.
            GLDebitCreditDelete(frmParent.CoyCode, frmParent.AcctYear, GLNarrSource, "Payroll Salaries")


            'Reverse to audit table
            Dim SourceCode, AuditNarr
            AuditNarr = "Reversed Payroll Monthly Processing"
            SourceCode = "Year=" & frmParent.AcctYear & "/Month=" & cmbPeriod.SelectedItem
            AuditTransaction("Payroll Monthly Processing", AuditNarr, SourceCode)

            frmParent.GLTx.Commit()
            frmParent.AudTx.Commit()
            frmParent.StockTx.Commit()
            frmParent.GLPostConn.Close()
            frmParent.AudConn.Close()
            frmParent.StockPostConn.Close()

            MsgBox("Payroll Reversed for period " & cmbPeriod.SelectedItem & " successfully", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' As in btnProcess_Click, each rollback is guarded because a transaction may not have
            ' been started when the error happened.
            Try
                frmParent.GLTx.Rollback()
                frmParent.StockTx.Rollback()
                frmParent.AudTx.Rollback()
            Catch ex1 As Exception
                MsgBox(ex1.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try
    End Sub


    Private Sub CmbBankCash_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBankCash.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Shows the reference field only when the chosen account has a TransRefCaption other than "No
    ''' Caption" or empty, and uses that caption as the field's label.
    ''' </summary>
    Private Sub CmbBankCash_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBankCash.SelectionChangeCommitted
        If CmbPaymentMode.SelectedValue = "" Then
            MsgBox("Payment mode must be selected")
            Exit Sub
        End If
        Dim ChequeNoCaption = ""
        Dim dr As Object = Nothing
        dr = frmParent.PaymentReceiptAccountDS.Tables(0).Select("AccontCode='" & CmbBankCash.SelectedValue & "'")
        If dr.GetUpperBound(0) >= 0 Then
            ChequeNoCaption = dr(0)("TransRefCaption")
        End If
        If ChequeNoCaption = "No Caption" Or ChequeNoCaption = "" Then
            lblChequeNumber.Visible = False
            txtChequeNumber.Visible = False
        Else
            lblChequeNumber.Visible = True
            txtChequeNumber.Visible = True
            lblChequeNumber.Text = ChequeNoCaption
        End If
        ' Relabels the account list with the chosen payment mode's name.
        lblBankCash.Text = "Paying " & CmbPaymentMode.Text

    End Sub
End Class
