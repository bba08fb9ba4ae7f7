Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

Public Class frmExcludeSales
    ''' <summary>
    ''' Holds a new GLDataset on each load; the grid itself is filled from the local dataset in
    ''' FetchTransactions.
    ''' </summary>
    Public ds2 As DataSet
    Dim dr As DataRow
    Dim dr2
    ''' <summary>
    ''' Loop counters shared by FetchTransactions and btnUpdate_Click rather than declared per loop.
    ''' </summary>
    Dim i, j As Integer
    
    Private Sub frmExcludeSales_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
            dgvExclude.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
            FetchTransactions()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Sub FetchTransactions()
        Dim dr2 As Object
        ds2 = New GLDataset
        Dim ds As DataSet = Nothing
        ' Three queries run in one call, and their tables are read by position: 0 holds the header
        ' rows (SerialNo=0) for the company and year, newest first; 1 holds the saved exclusion
        ' flags; 2 holds the item lines (SerialNo<>0).
        LoadDataset(" 03Select * from GoodsReceived where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 order by TransDate DESC; " & _
            "03Select * from SalesExclude where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmParent.AcctYear & "'; " & _
            "03Select * from GoodsReceived where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmParent.AcctYear & "' and SerialNo<>0", ds, "", "M")
        ' With no header rows the grid is left as it was and nothing is cleared.
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Transaction Not Found")
            Exit Sub
        Else
            dgvExclude.Rows.Clear()
            For i = 0 To ds.Tables(0).Rows.Count - 1
                dr = ds.Tables(0).Rows(i)
                Dim excl = False
                dr2 = Nothing
                ' Looks up any saved flag for this voucher; when none exists, excl stays False, so
                ' new vouchers show unticked.
                dr2 = ds.Tables(1).Select("VoucherNumber='" & dr("VoucherNumber") & "'")
                If dr2.GetUpperBound(0) >= 0 Then
                    If dr2(0)("Excluded") = "Yes" Then
                        excl = True
                    Else
                        excl = False
                    End If
                End If
                Dim transamount As Double = 0
                ' Adds up every item line of the voucher, e.g. amounts 300 and 200 give 500, shown
                ' as 500.00 with 25.00 (500/20) in the last column.
                dr2 = ds.Tables(2).Select("VoucherNumber='" & dr("VoucherNumber") & "'")
                For j = 0 To dr2.GetUpperBound(0)
                    transamount += dr2(j)("ItemAmount")
                Next
                With dgvExclude
                    .Rows.Add(excl, Format(dr("TransDate"), "dd/MMM/yyyy"), dr("VoucherNumber"), Format(transamount, "Standard"), Format(transamount / 20, "Standard"))
                End With
            Next
        End If
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Try
            ' Opens the audit transaction and then the stock posting transaction;
            ' frmParent.DBIndex is set before each connection helper is called.
            frmParent.DBIndex = 1 : AudCx()
            frmParent.AudConn.Open() : frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBAudTransactions()
            frmParent.DBIndex = 3 : StockPostCx()
            frmParent.StockPostConn.Open() : frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBStockPostTransactions()
            ' Saving replaces every SalesExclude row for the company and year, so each grid row is
            ' written back, and unticked rows are stored as "No".
            DBStockPostTransQuery("delete from SalesExclude where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and AcctYear='" & frmParent.AcctYear & "'")

            For i = 0 To dgvExclude.Rows.Count - 1
                Dim exclude = "No"
                If dgvExclude.Rows(i).Cells("clmExcluded").Value = True Then
                    exclude = "Yes"
                End If
                ' The date goes in as the grid's dd/MMM/yyyy text, and CDbl turns the "Standard"
                ' amount text back into a number, e.g. "1,250.00" becomes 1250.
                DBStockPostTransQuery("insert into SalesExclude values('" & frmParent.CoyCode & "', " & _
                    "'" & frmParent.AcctYear & "','" & exclude & "', " & _
                    "'" & dgvExclude.Rows(i).Cells("clmDate").Value & "', " & _
                    "'" & dgvExclude.Rows(i).Cells("clmVoucherNo").Value & "', " & _
                    "'" & CDbl(dgvExclude.Rows(i).Cells("clmTransAmount").Value) & "', " & _
                    "'" & CDbl(dgvExclude.Rows(i).Cells("clmVAT").Value) & "')")
            Next

            Dim evtdesc = "Updated Sales Exclusion"
            Dim remarks = ""
            remarks = "Sales Exclusion Update"
            AuditTransaction("Sales Exclusion", evtdesc, remarks)

            ' Both commits happen only after all deletes, inserts and the audit entry have
            ' succeeded.
            frmParent.StockTx.Commit() : frmParent.AudTx.Commit()
            frmParent.StockPostConn.Close() : frmParent.AudConn.Close()

            MsgBox("Sales Exclude Updated successfully", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Try
                ' Any failure rolls back both transactions; if the rollback itself fails, that
                ' error is shown as well, and Finally still closes whichever connections exist.
                frmParent.StockTx.Rollback() : frmParent.AudTx.Rollback()
            Catch ex2 As Exception
                MsgBox(ex2.Message, MsgBoxStyle.Information, Me.Text)
            Finally
                If frmParent.AudConn IsNot Nothing Then frmParent.AudConn.Close()
                If frmParent.StockPostConn IsNot Nothing Then frmParent.StockPostConn.Close()
            End Try
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
