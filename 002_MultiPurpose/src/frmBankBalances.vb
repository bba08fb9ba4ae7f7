''' <summary>
''' Shows each bank's opening and closing balance for a chosen date, both in the grid and in a
''' GLDataset. On load, the date picker is set to the system date. Changing the picker's value
''' raises ValueChanged, which does all the work. ValueChanged loads banks, opening-balance
''' transactions and currency entries in one batch. It then matches currency and opening amounts in
''' memory and queries debit and credit totals per bank. Its results are left in the public fields
''' BankDs and ds2.
''' </summary>
Public Class frmBankBalances

    ''' <summary>
    ''' Holds the last loaded batch with tables in query order: banks, opening-balance transactions
    ''' for the year, then currency entries.
    ''' </summary>
    Public BankDs As DataSet
    ''' <summary>
    ''' Rebuilt on every date change with one CompanyName row and one GlTransactions row per bank.
    ''' </summary>
    Public ds2 As DataSet
    Dim dr As DataRow
    Dim dr2
    ''' <summary>
    ''' Loop counters shared at form level and reused by ValueChanged.
    ''' </summary>
    Dim i, j As Integer

    Private Sub frmBankBalances_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            dtpBalanceDate.Format = DateTimePickerFormat.Custom
            dtpBalanceDate.CustomFormat = frmParent.Dateformat
            ' Assigning Value converts the label text to a date, and if it differs from the
            ' current value ValueChanged fires here so balances load at once. Text that will not
            ' convert throws and is reported by the message box.
            dtpBalanceDate.Value = frmParent.lblSysDate.Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub dtpBalanceDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpBalanceDate.ValueChanged
        Dim ds As DataSet
        Dim rows() As DataRow
        Dim strsql As Object
        strsql = " 02Select * from GLBanks where CompanyCode='" & frmParent.CoyCode & "'; " & _
                 "02Select * from GLTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                 "and AcctYear='" & frmParent.AcctYear & "' and TransSource='Opening Balance'; " & _
                 "01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
                 "and EntryType='Currency'"
        ds = Nothing
        ' The table indexes used below rely on the order of the three queries in strsql.
        DBCONN.LoadDataset(strsql, ds, "", "M")
        BankDs = ds
        '-- Check if any data was returned.
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("There are no banks registered in the system")
            Exit Sub
        End If

        Dim Balance, OpeningBal, Dr1, Cr1, Currency, TotalDr, TotalCr As Object
        frmParent.DBIndex = 2
        dgvBank.Rows.Clear()
        '-- Create the Dataset object to hold Finance data.
        ds2 = New GLDataset
        dr2 = ds2.Tables("CompanyName").Rows.Add()    'Add records to CompanyName table
        dr2("CoyName") = frmParent.CoyName            'Add company name
        '-- Add the data into the grid control
        ProgressBar1.Visible = True
        ProgressBar1.Maximum = ds.Tables(0).Rows.Count

        rows = Nothing
        For i = 0 To ds.Tables(0).Rows.Count - 1
            dr = ds.Tables(0).Rows(i)
            OpeningBal = 0 : Balance = 0 : Dr1 = 0 : Cr1 = 0 : Currency = ""

            'Get Currency
            rows = ds.Tables(2).Select("EntryCode='" & QuoteText(dr("CurrencyCode")) & "'")
            For j = 0 To rows.GetUpperBound(0)
                Currency = rows(j)("Description")
                Exit For
            Next j
            'Get Opening Balance and Debit
            rows = ds.Tables(1).Select("AccountNumber='" & QuoteText(dr("GLAccountCode")) & "' " & _
                                        "and CurrencyCode='" & QuoteText(dr("CurrencyCode")) & "' and DebitCredit='D'")
            For j = 0 To rows.GetUpperBound(0)
                Dr1 = rows(j)("TransAmount")
                Exit For
            Next j
            'Get Credit
            rows = ds.Tables(1).Select("AccountNumber='" & QuoteText(dr("GLAccountCode")) & "' " & _
                                         "and CurrencyCode='" & QuoteText(dr("CurrencyCode")) & "' and DebitCredit='C'")
            For j = 0 To rows.GetUpperBound(0)
                Cr1 = rows(j)("TransAmount")
                Exit For
            Next j

            ' Reset for each bank before the scalar query fills it.
            TotalDr = 0
            'Get total debits up to the date
            strsql = "Select SUM(TransAmount) from GLTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                      "and AcctYear='" & frmParent.AcctYear & "' and AccountNumber='" & QuoteText(dr("GLAccountCode")) & "' " & _
                      "and CurrencyCode='" & QuoteText(dr("CurrencyCode")) & "' and DebitCredit='D' " & _
                      "and TransDate>=" & ConvertDate(Format(CDate(frmParent.StartYearDate), "yyyy/MM/dd")) & " " & _
                      "and TransDate<=" & ConvertDate(Format(dtpBalanceDate.Value, "yyyy/MM/dd")) & ""
            DBCONN.GetDbScalar(strsql, TotalDr)
            TotalCr = 0
            'Get total credits up to the date
            strsql = "Select SUM(TransAmount) from GLTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                        "and AcctYear='" & frmParent.AcctYear & "' and AccountNumber='" & QuoteText(dr("GLAccountCode")) & "' " & _
                        "and CurrencyCode='" & QuoteText(dr("CurrencyCode")) & "' and DebitCredit='C' " & _
                        "and TransDate>=" & ConvertDate(Format(CDate(frmParent.StartYearDate), "yyyy/MM/dd")) & " " & _
                        "and TransDate<=" & ConvertDate(Format(dtpBalanceDate.Value, "yyyy/MM/dd")) & ""
            DBCONN.GetDbScalar(strsql, TotalCr)
            ' With an opening debit of 500 and credit of 200 this gives 300. Totals of 1,200 debit
            ' and 450 credit give a closing balance of 750.
            OpeningBal = Dr1 - Cr1  'Opening Balance
            Balance = TotalDr - TotalCr  'Closing Balance

            '-- Add the data to the FInance Dataset
            dr2 = ds2.Tables("GlTransactions").Rows.Add()
            dr2("AccountNo") = dr("BankCode")           'Add Bank Code
            dr2("AccountName") = dr("BankName")         'Add Bank Name
            dr2("CurrencyName") = Currency              'Add Currency
            dr2("OpeningBalance") = OpeningBal          'Add Opening Balance
            dr2("ClosingBalance") = Balance             'Add Closing Balance
            ' The grid gets the Standard-formatted text, so 750 shows as 750.00, while ds2 keeps
            ' the unformatted values.
            dgvBank.Rows.Add(dr("BankCode"), dr("BankName"), Currency, Format(OpeningBal, "Standard"), Format(Balance, "Standard"))
            ProgressBar1.Value = i
        Next i

        ProgressBar1.Visible = False
    End Sub

    Private Function QuoteText(ByVal value As Object) As String
        ' Doubles single quotes so that a value like O'Neil stays inside its quoted literal, both
        ' in DataTable.Select filters and in SQL text. Convert.ToString turns Nothing or DBNull
        ' into an empty string.
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub dgvBank_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvBank.CellContentClick

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
    End Sub

End Class
