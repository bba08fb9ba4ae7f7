''' <summary>
''' Shows audit entries from the GlStatement table in the dgvAudit grid. Entries are limited to the
''' parent form's company and a date range, and optionally to memo text. On load, both pickers take
''' the parent's date format and system date, and the first search runs. The Search button re-runs
''' it after checking the range order. ConstructString builds a separate multi-statement query over
''' a fixed list of temporary tables for the same range.
''' </summary>
Public Class frmAuditing
    Public AudVoucherNumber, AudYear, AudDate As Object

    Private Sub frmAuditing_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call FormDesign.formProperties(Me)
            Me.DoubleBuffered = True ' set DOUBLE BUFFERING to minimize SCROLLBAR control BLINKING

            dtpStartDate.Format = DateTimePickerFormat.Custom
            dtpStartDate.CustomFormat = frmParent.Dateformat
            dtpEndDate.Format = DateTimePickerFormat.Custom
            dtpEndDate.CustomFormat = frmParent.Dateformat
            ' Both pickers start on the same day, so the initial search covers only that day.
            dtpStartDate.Value = CDate(frmParent.lblSysDate.Text)
            dtpEndDate.Value = CDate(frmParent.lblSysDate.Text)
            ' Any error raised by the search is caught below and shown with the form caption as
            ' title.
            Call SearchData()

        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, Text)
        End Try
    End Sub

    Private Sub SearchData()
        Dim FetchSQLStr, MemoIncludes, QueryStr As Object
        Dim rsAudit As DataSet
        QueryStr = " 01" & "select * from GlStatement where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and OpDate>= " & ConvertDate(Format$(dtpStartDate.Value, "yyyy/MM/dd"))
        ' Single quotes in the memo text are doubled so the text stays inside the SQL string
        ' literal. An empty box adds no memo filter.
        If txtMemo.Text <> "" Then QueryStr = QueryStr & " and TransMemo LIKE '%" & txtMemo.Text.Replace("'", "''") & "%'"
        ' The end bound is the last second of the end day, so entries stamped during that day are
        ' included. The # delimiters form a date literal unless DBType is MSSQL, which gets a
        ' quoted string instead.
        MemoIncludes = " and OpDate<= #" & Format(dtpEndDate.Value, "yyyy/MM/dd") & " 23:59:59#" & _
        " order by OpDate"
        If frmParent.DBType = "MSSQL" Then MemoIncludes = " and OpDate<= '" & Format$(dtpEndDate.Value, "yyyy/MM/dd") & " 23:59:59'" & _
       " order by OpDate"
        FetchSQLStr = QueryStr & MemoIncludes
        rsAudit = Nothing
        DBCONN.LoadDataset(FetchSQLStr, rsAudit, "", "M")
        ' Clearing DataSource first detaches the previous table before the new one is bound.
        dgvAudit.DataSource = Nothing
        dgvAudit.DataSource = rsAudit.Tables(0)

    End Sub
    Private Sub ConstructString(ByRef strquery As String)
        Dim strstring As New ArrayList
        Dim ResultArray As New ArrayList
        strstring.Add("TempCashLodgement")
        strstring.Add("TempGLAccounts")
        strstring.Add("TempGLBanks")
        strstring.Add("TempJournalVoucher")
        strstring.Add("TempPayments")
        strstring.Add("TempCustomers")
        strstring.Add("TempDeliveryNote")
        strstring.Add("TempGoodsReceived")
        strstring.Add("TempStockIssue")
        strstring.Add("TempInvoices")
        strstring.Add("TempReceipts")
        strstring.Add("TempSales")
        strstring.Add("TempStockItems")
        strstring.Add("TempStockTransfer")
        strstring.Add("TempSupplierInvoice")
        strstring.Add("TempVendors")
        strstring.Add("TempStudentInvoice")
        strstring.Add("TempStudentReceipt")
        strstring.Add("TempStudents")
        strstring.Add("TempParents")
        ' Each table adds one query with a leading "; " separator, so all of them join into one
        ' batch string.
        For i As Integer = 0 To strstring.Count - 1
            strquery = strquery & "; 01" & "select UserId,TransSource,OpMode,SystemName,OpDate,AudVoucher," & _
            "AudYear from " & strstring(i).ToString & " where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and OpDate>= " & ConvertDate(Format$(dtpStartDate.Value, "yyyy/MM/dd")) & " " & _
            "and OpDate<= " & ConvertDate(Format$(dtpEndDate.Value, "yyyy/MM/dd") & " 23:59:59") & " " & _
            " order by OpDate"
        Next
        ' When strquery starts empty, this drops the first separator's semicolon.
        strquery = strquery.Remove(0, 1)
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Equal dates pass as a one-day search. Only an end date before the start is rejected.
        If CDate(dtpEndDate.Value) < CDate(dtpStartDate.Value) Then
            MsgBox("End Date must not be lower than Start Date")
            Exit Sub
        End If
        Call SearchData()
    End Sub

    Private Sub dgvAudit_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAudit.CellContentClick

    End Sub

    Private Sub dgvAudit_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvAudit.MouseDoubleClick

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
