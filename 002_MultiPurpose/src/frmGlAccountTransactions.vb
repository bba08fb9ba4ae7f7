' Lists the general-ledger transactions of one account in a grid, with a running balance, and
' builds a matching report dataset. When the form is shown, FetchTransactions runs strquery
' through LoadDataset into ds. It fills ds2, a GLDataset, with a company header row and one
' GlTransactions row per grid row. The caller must set strquery, TransInfo, TransStartDate,
' OpeningDate and PeriodSource before showing the form. Print opens frmGlAccountTransactionsRpt,
' and double-clicking a row passes that row's source and voucher number to TransTypeCheck.
Option Strict Off
Imports System.Windows.Forms
Public Class frmGlAccountTransactions
    Public ds As Data.DataSet
    Public ds2 'AS CLASS OF GLDATASET
    Dim dr As Data.DataRow
    Dim dr2
    Dim i As Integer
    Dim j
    Dim k
    ''' <summary>
    ''' Set by the caller: TransInfo is the header text, PeriodSource "No" adds an opening-balance
    ''' row, and TransStartDate decides whether that row gets a computed amount.
    ''' </summary>
    Public TransInfo
    Public strquery
    Public TransStartDate
    Public OpeningDate
    Public PeriodSource

    Private Sub frmGlAccountTransactions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
            lblinfo.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub frmGlAccountTransactions_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            Dim ErrorInd As Object = ""
            FetchTransactions(ErrorInd)
            If ErrorInd = "Y" Then
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub FetchTransactions(ByRef ErrorInd)
        frmParent.DBIndex = 2
        ds = Nothing
        ' ds is cleared so LoadDataset fills a new one. Table 0 holds the listed transactions, and
        ' GetOpeningBalance sums table 1.
        LoadDataset(strquery, ds, "", "M")
        ds2 = New GLDataset
        dr2 = ds2.Tables("CompanyName").Rows.Add
        dr2("CoyName") = frmParent.CoyName
        dr2("OtherInfo") = TransInfo
        dr2("Currency") = lblcurrency.Text

        lblinfo.Text = TransInfo
        ProgressBar1.Visible = True
        ProgressBar1.Maximum = ds.Tables(0).Rows.Count
        Dim OpeningBalance As Object = 0.0
        Dim TransDesc As Object = ""
        Dim TransSerialNo As Object = ""
        Dim RunningBal As Object = 0.0
        Dim Debits As Object = 0.0
        Dim Credits As Object = 0.0
        If PeriodSource = "No" Then
            ' If the start date is before the parent's StartYearDate, OpeningBalance stays 0, but
            ' the opening row is still added.
            If CDate(TransStartDate) >= frmParent.StartYearDate Then
                GetOpeningBalance(OpeningBalance)
            End If
            RunningBal = RunningBal + OpeningBalance
            dr2 = ds2.Tables("GlTransactions").Rows.Add
            dr2("TransDate") = OpeningDate
            dr2("PostedDate") = OpeningDate
            dr2("VoucherNo") = ""
            dr2("SN") = 0
            dr2("ItemDesc") = "Opening Balance"
            dr2("TransSource") = "Opening Balance"
            ' A negative opening balance keeps its sign in the Credits column. For example, table
            ' 1 debits of 500 and credits of 800 give -300. That shows as credits -300.00, and the
            ' running balance starts at -300.
            If OpeningBalance < 0 Then
                dr2("Credits") = OpeningBalance
                dr2("Debits") = 0.0
                Credits = Format(OpeningBalance, "Standard")
                Debits = 0.0
            Else
                dr2("Credits") = 0.0
                dr2("Debits") = OpeningBalance
                Debits = Format(OpeningBalance, "Standard")
                Credits = 0.0
            End If
            dr2("Balance") = RunningBal
            dgvGlAcctTrans.Rows.Add(OpeningDate, OpeningDate, "", 0, "Opening Balance", "Opening Balance", Debits, Credits, Format(RunningBal, "Standard"))
        End If
        
        For i = 0 To ds.Tables(0).Rows.Count - 1
            dr = ds.Tables(0).Rows(i)
            ' Rows sourced as "Opening Balance" are skipped entirely. They add no grid or report
            ' row and leave the running balance unchanged, but the progress bar still advances.
            If dr("TransSource") = "Opening Balance" Then
                GoTo GetNext
            End If
            dr2 = ds2.Tables("GlTransactions").Rows.Add
            ' The report copy stores dates as yyyy/MM/dd text, while the grid shows dd/MMM/yyyy.
            dr2("TransDate") = Format(dr("TransDate"), "yyyy/MM/dd")
            dr2("PostedDate") = Format(dr("PostedDate"), "yyyy/MM/dd")
            dr2("VoucherNo") = dr("VoucherNo")
            dr2("SN") = dr("SerialNumber")
            dr2("ItemDesc") = dr("ItemDesc")
            dr2("TransSource") = dr("TransSource")
            ' Debits add to the balance and credits subtract. Continuing the example, a debit of
            ' 100 moves -300 to -200. A row flagged neither D nor C gets no amount and keeps the
            ' previous balance.
            If dr("DebitCredit") = "D" Then
                dr2("Debits") = dr("TransAmount")
                RunningBal = RunningBal + dr("TransAmount")
            End If
            If dr("DebitCredit") = "C" Then
                dr2("Credits") = dr("TransAmount")
                RunningBal = RunningBal - dr("TransAmount")
            End If
            dr2("Balance") = RunningBal

            ' These are reset on each row so the grid shows 0 in the column that does not apply.
            Debits = 0.0
            Credits = 0.0
            If dr("DebitCredit") = "D" Then
                Debits = Format(dr("TransAmount"), "Standard")
            End If
            If dr("DebitCredit") = "C" Then
                Credits = Format(dr("TransAmount"), "Standard")
            End If

            dgvGlAcctTrans.Rows.Add(Format(dr("TransDate"), "dd/MMM/yyyy"), Format(dr("PostedDate"), "dd/MMM/yyyy"), dr("VoucherNo"), dr("SerialNumber"), dr("ItemDesc"), dr("TransSource"), Debits, Credits, Format(RunningBal, "Standard"))
GetNext:
            ' The bar's maximum is the row count, so its last value is count minus one.
            ProgressBar1.Value = i
        Next
        ProgressBar1.Visible = False
    End Sub

    Private Sub GetOpeningBalance(ByRef OpeningBalance)
        Dim TotalDebits As Object = Nothing
        Dim TotalCredits As Object = Nothing
        Dim PrevDebits As Object = 0.0
        Dim PrevCredits As Object = 0.0
        ' Compute returns DBNull when no row matches the filter, so the guards below leave that
        ' side at 0.
        TotalDebits = ds.Tables(1).Compute("SUM(TransAmount)", "DebitCredit='D'")
        TotalCredits = ds.Tables(1).Compute("SUM(TransAmount)", "DebitCredit='C'")
        If Not IsDBNull(TotalDebits) Then
            PrevDebits = CDbl(TotalDebits)
        End If
        If Not IsDBNull(TotalCredits) Then
            PrevCredits = CDbl(TotalCredits)
        End If
        OpeningBalance = PrevDebits - PrevCredits
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub dgvGlAcctTrans_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvGlAcctTrans.CellContentClick

    End Sub

    Private Sub dgvGlAcctTrans_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvGlAcctTrans.CellDoubleClick
        ' A row index of -1 is the column header, which has no transaction to open.
        If e.RowIndex < 0 Then Exit Sub
        TransTypeCheck(dgvGlAcctTrans.Rows(e.RowIndex).Cells("clmSource").Value, dgvGlAcctTrans.Rows(e.RowIndex).Cells("clmVoucherNo").Value)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Closing the default instance first means Show creates a new report form, so it is
        ' rebuilt instead of reusing an open one.
        My.Forms.frmGlAccountTransactionsRpt.Close()
        My.Forms.frmGlAccountTransactionsRpt.Show()
    End Sub
End Class
