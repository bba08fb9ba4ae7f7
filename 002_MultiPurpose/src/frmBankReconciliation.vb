' Lets the user pick a bank and a date range, then lists that bank's transactions for the current
' company and accounting year in a grid with a reconciled checkbox. Loading the form fills the
' bank combo. Committing a bank choice runs FetchTransactions, which fills the grid and enables
' Update and Print only when rows were found. Update writes every row's checkbox back inside a GL
' posting transaction paired with an audit transaction. Print sums the bank's GL account for the
' range, fills ds2 with an opening balance, one line per unreconciled transaction and a closing
' balance, then shows the report form.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class frmBankReconciliation
    ''' <summary>
    ''' Filled by FetchTransactions; the Load handler declares its own local BankDs, so the bank
    ''' list never lands in this field.
    ''' </summary>
    Public BankDs As DataSet
    ''' <summary>
    ''' Replaced with a new GLDataset by both FetchTransactions and Print; Print fills its
    ''' CompanyName and BankReconciliation tables before showing the report.
    ''' </summary>
    Public ds2 As DataSet
    ''' <summary>
    ''' dr, dr2 and i are class-level and reused as the row and counter of each loop below.
    ''' </summary>
    Dim dr As DataRow
    Dim dr2
    Dim i, j As Integer

    Private Sub frmBankReconciliation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sql
        Dim BankDs As DataSet

        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True

            Me.dgvBank.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None

            Me.dtpStartDate.Format = DateTimePickerFormat.Custom
            Me.dtpStartDate.CustomFormat = frmParent.Dateformat
            Me.dtpEndDate.Format = DateTimePickerFormat.Custom
            Me.dtpEndDate.CustomFormat = frmParent.Dateformat
            ' The range defaults to the accounting year's start and end dates.
            Me.dtpStartDate.Value = frmParent.StartYearDate
            Me.dtpEndDate.Value = frmParent.EndYearDate


            'load Banks Combo
            sql = " 02select * from GLBanks where CompanyCode='" & frmParent.CoyCode & "' order by BankName"
            BankDs = Nothing
            ' LoadDataset fills BankDs from the query; Tables(0) is read straight after, so a
            ' failed load ends in the Catch below.
            DBCONN.LoadDataset(sql, BankDs, "", "M")
            Me.cmbBank.DataSource = BankDs.Tables(0)
            Me.cmbBank.DisplayMember = "BankName"
            Me.cmbBank.ValueMember = "BankCode"
            ' Clears the initial selection so no bank appears chosen until the user picks one.
            Me.cmbBank.SelectedValue = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub cmbBank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBank.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only for a user choice, not for the DataSource binding or the
    ''' SelectedValue set in Load, so nothing is fetched while the form loads.
    ''' </summary>
    Private Sub cmbBank_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBank.SelectionChangeCommitted
        Dim ErrorInd

        Try
            ' Both buttons stay disabled if the fetch finds nothing or throws, so Update and Print
            ' never run without a successful fetch.
            Me.btnPrint.Enabled = False
            Me.btnUpdate.Enabled = False
            ErrorInd = ""
            FetchTransactions(ErrorInd, Me.cmbBank.SelectedValue)
            If ErrorInd = "Y" Then
                Exit Sub
            Else
                Me.btnPrint.Enabled = True
                Me.btnUpdate.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Sets ErrorInd to "Y" only when no rows match; otherwise the caller's value is left as is.
    ''' The query excludes opening-balance rows, includes both end dates and sorts by date.
    ''' </summary>
    Public Sub FetchTransactions(ByRef ErrorInd, ByVal BankCode)
        Dim sql
        Dim Reconciled
        ds2 = New GLDataset

        sql = " 02Select * from BankTransactions where CompanyCode='" & frmParent.CoyCode & "' and AcctYear='" & frmParent.AcctYear & "' " _
        & "and BankCode='" & SqlText(BankCode) & "' and TransDate>=" & ConvertDate(Format(Me.dtpStartDate.Value, "yyyy/MM/dd")) & " " _
        & "and TransSource<>'Opening Balance' and TransDate<=" & ConvertDate(Format(Me.dtpEndDate.Value, "yyyy/MM/dd")) & " order by TransDate"


        BankDs = Nothing
        DBCONN.LoadDataset(sql, BankDs, "", "M")


        ' Returns before the grid is cleared, so rows from the earlier fetch remain on screen.
        If BankDs.Tables(0).Rows.Count = 0 Then
            MsgBox("Transaction Not Found")
            ErrorInd = "Y"
            Exit Sub
        End If
        Me.dgvBank.Rows.Clear()
        Me.ProgressBar1.Visible = True
        Me.ProgressBar1.Maximum = BankDs.Tables(0).Rows.Count

        For i = 0 To BankDs.Tables(0).Rows.Count - 1
            dr = BankDs.Tables(0).Rows(i)
            Reconciled = False
            ' The Reconciled column is compared as text; only the value "True" ticks the box.
            If dr("Reconciled") = "True" Then
                Reconciled = True
            End If
            ' Values must follow the grid's column order. "Standard" adds thousands separators and
            ' two decimals, so 1234.5 shows as 1,234.50.
            Me.dgvBank.Rows.Add(Format(dr("TransDate"), "dd/MMM/yyyy"), dr("VoucherNo"), dr("ChequeNumber"), dr("TransSource"), Format(dr("Deposits"), "Standard"), Format(dr("Withdrawals"), "Standard"), Reconciled)
            Me.ProgressBar1.Value = i
        Next
        Me.ProgressBar1.Visible = False

    End Sub

    Private Sub dgvBank_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBank.CellContentClick

    End Sub

    Private Sub dgvBank_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvBank.DoubleClick
        Try
            ' Passes the current row's source and voucher number to AutoVoucherNo.TransTypeCheck;
            ' a double-click with no current row ends in the Catch.
            AutoVoucherNo.TransTypeCheck(Me.dgvBank.CurrentRow.Cells("clmSource").Value, Me.dgvBank.CurrentRow.Cells("clmVoucherNo").Value)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim Reconciled
        Dim Field
        Dim NewVawlue


        Try
            ' DBIndex is set before each connection builder runs; the audit transaction is opened
            ' first, then the GL posting transaction.
            frmParent.DBIndex = 1
            AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBAudTransactions()

            frmParent.DBIndex = 2
            GLPostCx()
            frmParent.GLPostConn.Open()
            frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
            DBGLPostTransactions()


            Me.ProgressBar1.Visible = True
            Me.ProgressBar1.Maximum = Me.dgvBank.Rows.Count
            For i = 0 To Me.dgvBank.Rows.Count - 1
                Reconciled = "False"
                If Me.dgvBank.Rows(i).Cells("clmReconcile").Value = True Then
                    Reconciled = "True"
                End If
                ' A row is matched by company, year, bank, date, voucher number and source; the
                ' date is parsed back from the grid's display text with CDate. Every bank
                ' transaction sharing all six values gets the same flag.
                DBGLPostTransQuery("update BankTransactions set Reconciled='" & Reconciled & "' " _
                & "where CompanyCode='" & frmParent.CoyCode & "' and AcctYear='" & frmParent.AcctYear & "' " _
                & "and BankCode='" & SqlText(Me.cmbBank.SelectedValue) & "' " _
                & "and TransDate=" & ConvertDate(Format(CDate(Me.dgvBank.Rows(i).Cells("clmDate").Value), "yyyy/MM/dd")) & " " _
                & "and VoucherNo='" & SqlText(Me.dgvBank.Rows(i).Cells("clmVoucherNo").Value) & "' " _
                & "and TransSource='" & SqlText(Me.dgvBank.Rows(i).Cells("clmSource").Value) & "'")

                Me.ProgressBar1.Value = i
            Next
            Me.ProgressBar1.Visible = False

            NewVawlue = "Updated Bank Reconciliation"
            Field = ""

            Field = "Bank Reconciliation Update"

            ' The audit entry is written inside the audit transaction so it commits together with
            ' the updates.
            AutoVoucherNo.AuditTransaction("Bank Reconciliation", NewVawlue, Field)
            frmParent.GLTx.Commit()
            frmParent.AudTx.Commit()
            frmParent.GLPostConn.Close()
            frmParent.AudConn.Close()

            MsgBox("Bank Reconciliation Updated successfully", MsgBoxStyle.Information, Me.Text)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' Each rollback has its own Try, so a failure rolling back the GL transaction still
            ' lets the audit rollback run.
            Try
                frmParent.GLTx.Rollback()
            Catch ex2 As Exception
                MsgBox(ex2.Message, MsgBoxStyle.Information, Me.Text)
            End Try
            Try
                frmParent.AudTx.Rollback()
            Catch ex2 As Exception
                MsgBox(ex2.Message, MsgBoxStyle.Information, Me.Text)
            End Try
            If frmParent.GLPostConn IsNot Nothing Then frmParent.GLPostConn.Close()
            If frmParent.AudConn IsNot Nothing Then frmParent.AudConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the reconciliation statement in ds2 and then opens the report form.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim sql
        Dim BankAccount
        Dim Currency
        Dim BankReconDs As DataSet
        Dim tablename

        Dim AccountBalance
        Dim CrBalance
        Dim DrBalance
        Dim RollBackCode
        Dim RollBackDesc
        Dim RollBackAmount
        Dim TotalRollBackDebit
        Dim TotalRollBackCredit


        Try
            BankAccount = ""
            Currency = ""
            RollBackDesc = ""
            RollBackCode = 0
            TotalRollBackDebit = 0.0
            TotalRollBackCredit = 0.0

            'PERFORM CHECKS
            frmParent.DBIndex = 2
            ' With DBIndex 2, Cx prepares frmParent.Conn; the Finally closes it even if the read
            ' throws.
            DBCONN.Cx()
            frmParent.Conn.Open()
            Try
                DBSelect("select * from GLBanks where CompanyCode='" & frmParent.CoyCode & "' and BankCode='" & SqlText(Me.cmbBank.SelectedValue) & "'")
                If frmParent.display.Read Then
                    BankAccount = frmParent.display("GLAccountCode")
                    Currency = frmParent.display("CurrencyCode")

                End If
            Finally
                frmParent.Conn.Close()
            End Try


            ' Both checks exit before any report data is built.
            If BankAccount = "" Then
                MsgBox("There is no GL Account attached to Bank " & Me.cmbBank.Text, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            If Currency = "" Then
                MsgBox("There is no Cuurency Code attached to Bank " & Me.cmbBank.Text, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If


            sql = "select * from BankTransactions where CompanyCode='" & frmParent.CoyCode & "' " _
                & "and AcctYear='" & frmParent.AcctYear & "' " _
                & "and BankCode='" & SqlText(Me.cmbBank.SelectedValue) & "' and Reconciled='False' and TransSource<>'Opening Balance' " _
                & "and TransDate>= " & ConvertDate(Format(Me.dtpStartDate.Value, "yyyy/MM/dd")) & " and TransDate<= " & ConvertDate(Format(Me.dtpEndDate.Value, "yyyy/MM/dd")) & ""

            tablename = "BankTransactions"

            BankReconDs = Nothing

            ' The table is named so it can be read by name below; only unreconciled, non-opening
            ' rows within the range are loaded.
            DBCONN.LoadDataset(sql, BankReconDs, tablename, "S")

            If BankReconDs.Tables("BankTransactions").Rows.Count = 0 Then
                MsgBox("There are no Unreconcilled Bank Transaction for the date range selected", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            'PREPARE REPORT
            ds2 = New GLDataset

            dr = ds2.Tables("CompanyName").Rows.Add
            dr("CoyName") = frmParent.CoyName
            dr("OtherInfo") = "Bank  Reconcilliation  Statement  for  " & Me.cmbBank.Text & "  with Bank Code  " & Me.cmbBank.SelectedValue & "  between  " & Me.dtpStartDate.Text & "  and  " & Me.dtpEndDate.Text
            dr("Currency") = Currency

            ' prepare for totals
            Me.ProgressBar1.Visible = True
            Me.ProgressBar1.Maximum = BankReconDs.Tables("BankTransactions").Rows.Count
            ' The cash-book balance is the account's debits minus its credits over the range, e.g.
            ' 10,000 debits and 4,000 credits give 6,000.
            DrBalance = 0.0

            'Get Bank Account Balance first
            sql = "Select SUM(TransAmount) from GLTransactions where CompanyCode='" & frmParent.CoyCode & "' " _
            & "and AcctYear='" & frmParent.AcctYear & "' and AccountNumber='" & SqlText(BankAccount) & "' " _
            & "and CurrencyCode='" & SqlText(Currency) & "' and DebitCredit='D' " _
            & "and TransDate>= " & ConvertDate(Format(Me.dtpStartDate.Value, "yyyy/MM/dd")) & " and TransDate<= " & ConvertDate(Format(Me.dtpEndDate.Value, "yyyy/MM/dd")) & ""

            GetDbScalar(sql, DrBalance)

            CrBalance = 0.0
            sql = "Select SUM(TransAmount) from GLTransactions where CompanyCode='" & frmParent.CoyCode & "' " _
             & "and AcctYear='" & frmParent.AcctYear & "' and AccountNumber='" & SqlText(BankAccount) & "' " _
             & "and CurrencyCode='" & SqlText(Currency) & "' and DebitCredit='C' " _
             & "and TransDate>= " & ConvertDate(Format(Me.dtpStartDate.Value, "yyyy/MM/dd")) & " and TransDate<= " & ConvertDate(Format(Me.dtpEndDate.Value, "yyyy/MM/dd")) & ""

            GetDbScalar(sql, CrBalance)

            dr2 = ds2.Tables("BankReconciliation").Rows.Add
            dr2("SystemBalance") = DrBalance - CrBalance
            dr2("GroupHead") = "Balance As Per Cash Book"
            dr2("GroupCode") = RollBackCode

            ' A withdrawal becomes code 1 and a deposit code 2; if both are positive the deposit
            ' values win. With neither, the amount is 0 and the description and code carry over
            ' from the previous row.
            For i = 0 To BankReconDs.Tables("BankTransactions").Rows.Count - 1
                dr = BankReconDs.Tables("BankTransactions").Rows(i)
                RollBackAmount = 0

                If dr("Withdrawals") > 0 Then
                    RollBackAmount = dr("Withdrawals")
                    RollBackDesc = "Add Unpresented Cheques"
                    RollBackCode = 1
                    TotalRollBackDebit = TotalRollBackDebit + dr("Withdrawals")
                End If
                If dr("Deposits") > 0 Then
                    RollBackAmount = dr("Deposits")
                    RollBackDesc = "Less Uncredited Cheques"
                    RollBackCode = 2
                    TotalRollBackCredit = TotalRollBackCredit + dr("Deposits")
                End If
                dr2 = ds2.Tables("BankReconciliation").Rows.Add
                dr2("VoucherNumber") = dr("VoucherNo")
                dr2("TransAmount") = RollBackAmount
                dr2("TransDate") = Format(dr("TransDate"), "yyyy/MM/dd")
                dr2("ChequeNumber") = dr("ChequeNumber")
                dr2("GroupHead") = RollBackDesc
                dr2("GroupCode") = RollBackCode
                Me.ProgressBar1.Value = i
            Next

            Me.ProgressBar1.Visible = False
            AccountBalance = DrBalance - CrBalance
            dr2 = ds2.Tables("BankReconciliation").Rows.Add
            ' Closing balance is the cash-book balance plus unpresented withdrawals minus
            ' uncredited deposits: 6,000 + 1,500 − 2,000 = 5,500.
            dr2("SystemBalance") = AccountBalance + TotalRollBackDebit - TotalRollBackCredit
            dr2("GroupHead") = "Balance As Per Bank Statement"
            dr2("GroupCode") = 3

            ' Closing first makes Show reopen the report form afresh even if it is already open.
            frmBankReconciliationRpt.Close()
            frmBankReconciliationRpt.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Function SqlText(ByVal value As Object) As String
        ' Doubles each single quote for use inside SQL literals, so Bank's becomes Bank''s;
        ' Nothing becomes an empty string.
        Return Convert.ToString(value).Replace("'", "''")
    End Function
End Class
