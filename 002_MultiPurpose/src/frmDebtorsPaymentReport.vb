''' <summary>
''' Lets the user pick a reporting period, then reads the company's receipts in that range and its
''' customers, and shows them through DebtorsPaymentRptCR. SelectDateRange fills the date pickers
''' from cmbPeriod. LoadPayments reads the pickers, copies each receipt into an ARPDataset with a
''' running serial number and customer name, and binds a new report. The crpt field holds the
''' current report across calls and is released before each new report and when the form closes. On
''' load the period is set to Today and a first report loads silently.
''' </summary>
Public Class frmDebtorsPaymentReport
    Dim mytable As CrystalDecisions.CrystalReports.Engine.Table
    Dim mylogin As CrystalDecisions.Shared.TableLogOnInfo
    ''' <summary>
    ''' Holds the report bound to the viewer, or Nothing before the first load that finds receipts;
    ''' typed Object, so SetDataSource is called late-bound.
    ''' </summary>
    Dim crpt As Object
    Private Sub frmDebtorsPaymentReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Both pickers use the date format from frmParent, which also sets the text of the
            ' report heading built from dtpStartDate.Text and dtpEndDate.Text.
            dtpStartDate.Format = DateTimePickerFormat.Custom
            dtpStartDate.CustomFormat = frmParent.Dateformat
            dtpEndDate.Format = DateTimePickerFormat.Custom
            dtpEndDate.CustomFormat = frmParent.Dateformat

            ' Setting the selection in code does not raise SelectionChangeCommitted, so
            ' SelectDateRange must be called explicitly next.
            cmbPeriod.SelectedItem = "Today"
            Call SelectDateRange(cmbPeriod.SelectedItem)
            ' An empty source string means an empty range shows no message, unlike the Display
            ' button.
            Call LoadPayments("")

            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub SelectDateRange(ByVal PeriodStr As Object)
        Dim CurrentDate As Object
        Dim NoDaysOfWeek As Integer
        Dim GetLastMonthDate As Date
        Dim GetLastMonth As Integer
        Dim MonthStr As Object

        ' The pickers are disabled by default and only Date Range enables them; an unmatched
        ' period leaves them disabled with their previous values.
        dtpStartDate.Enabled = False
        dtpEndDate.Enabled = False
        CurrentDate = Date.Now

        Select Case PeriodStr
            Case "Date Range"
                dtpStartDate.Enabled = True
                dtpEndDate.Enabled = True
                dtpStartDate.Enabled = True
                dtpEndDate.Enabled = True
            Case "Last 7 Days"
                ' Values are assigned as dd/MMM/yyyy strings and converted back to Date, which
                ' drops the time of day. For example, run on the 15th, Last 7 Days spans the 8th
                ' to the 15th.
                dtpStartDate.Value = Format(Now.AddDays(-7), "dd/MMM/yyyy")
                dtpEndDate.Value = Format(Now, "dd/MMM/yyyy")
            Case "Last Month"
                ' The month and day count come from last month, but the year is always AcctYear.
                ' For example, run in March, the month is 2 and the end day is
                ' DaysInMonth(AcctYear, 2), either 28 or 29. Run in January, the month is 12 of
                ' AcctYear.
                GetLastMonth = Date.Now.AddMonths(-1).Month
                NoDaysOfWeek = Date.DaysInMonth(CInt(frmParent.AcctYear), GetLastMonth)
                GetLastMonthDate = DateAdd("m", -1, Now)
                MonthStr = Format(GetLastMonthDate, "MMM")
                dtpStartDate.Value = "01/" & MonthStr & "/" & frmParent.AcctYear
                dtpEndDate.Value = NoDaysOfWeek & "/" & MonthStr & "/" & frmParent.AcctYear
            Case "This Month"
                MonthStr = Format(Now, "MMM")
                dtpStartDate.Value = "01/" & MonthStr & "/" & frmParent.AcctYear
                dtpEndDate.Value = Format(Now, "dd/MMM/yyyy")
            Case "This Year"
                ' This Year takes the accounting-year bounds from frmParent rather than the
                ' calendar year.
                dtpStartDate.Value = frmParent.StartYearDate
                dtpEndDate.Value = frmParent.EndYearDate
            Case "Today"
                dtpStartDate.Value = Format(Now, "dd/MMM/yyyy")
                dtpEndDate.Value = Format(Now, "dd/MMM/yyyy")
            Case "Yesterday"
                dtpStartDate.Value = Format(Now.AddDays(-1), "dd/MMM/yyyy")
                dtpEndDate.Value = Format(Now.AddDays(-1), "dd/MMM/yyyy")
        End Select

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmDebtorsPaymentReport_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub
    Private Sub LoadPayments(ByVal RecordSource As Object)
        Dim SRec As DataRow = Nothing
        Dim DLRec As DataRow = Nothing
        Dim SourceDS, DSDubtors As DataSet
        Dim i As Integer
        Dim DRows() As DataRow = Nothing
        Dim SrialNo As Integer
        Dim Ssql As Object

        ' Reads only receipts with SerialNo 0 for the current company in the inclusive picker
        ' range, with quotes doubled in the company code. The loop reads table 0 as receipts and
        ' table 1 as customers, so the order of the two statements must stay.
        Ssql = " 03select * from Receipts where CompanyCode='" & Replace(frmParent.CoyCode & "", "'", "''") & "' and SerialNo=0 " & _
               "and TransDate>= " & ConvertDate(Format(dtpStartDate.Value, "yyyy/MM/dd")) & " " & _
               "and TransDate<= " & ConvertDate(Format(dtpEndDate.Value, "yyyy/MM/dd")) & _
               " order by TransDate; " & _
               "03select * from Customers where CompanyCode='" & Replace(frmParent.CoyCode & "", "'", "''") & "'"
        SourceDS = Nothing
        LoadDataset(Ssql, SourceDS, "", "M")

        DSDubtors = New ARPDataset

        ' A single heading row carries the company name and the period text for the report.
        DLRec = DSDubtors.Tables("CoyName").Rows.Add()
        DLRec("CoyName") = frmParent.CoyName
        DLRec("OtherInfo") = "Debtors Payment Report from " & dtpStartDate.Text & " To " & dtpEndDate.Text
        SrialNo = 1

        ' With no receipts, a Display click shows a message and returns. From the load event
        ' nothing happens. In both cases the viewer keeps its earlier report.
        If SourceDS.Tables(0).Rows.Count = 0 Then
            If RecordSource = "BUTTON" Then
                MsgBox("No Transaction for for date selected")
                Exit Sub
            End If
        Else
            ' SerialNo is a running number in TransDate order starting at 1, unrelated to the
            ' source SerialNo column; for example, three receipts get 1, 2 and 3.
            For i = 0 To SourceDS.Tables(0).Rows.Count - 1
                SRec = SourceDS.Tables(0).Rows(i)
                DLRec = DSDubtors.Tables("DebtorsPayment").Rows.Add()
                DLRec("SerialNo") = SrialNo
                DLRec("TransDate") = Format(SRec("TransDate"), "dd/MMM/yyyy")
                DLRec("VoucherNumber") = SRec("VoucherNumber")
                ' GetUpperBound(0) is -1 when no customer matches, and the customer code is then
                ' shown as the name.
                DRows = SourceDS.Tables(1).Select("CustomerNo= '" & Replace(SRec("CustomerCode") & "", "'", "''") & "'")
                If DRows.GetUpperBound(0) >= 0 Then
                    DLRec("CustomerName") = DRows(0)("Surname") & " " & DRows(0)("FirstName") & " " & DRows(0)("OtherName")
                Else
                    DLRec("CustomerName") = SRec("CustomerCode")
                End If
                DLRec("CustomerCode") = SRec("CustomerCode")
                DLRec("ItemAmount") = SRec("ItemAmount")
                SrialNo = SrialNo + 1
            Next
            'Send Report to Report Viewer
            ReleaseReport(CrystalReportViewer1, crpt)
            crpt = New DebtorsPaymentRptCR
            crpt.SetDataSource(DSDubtors)
            CrystalReportViewer1.ReportSource = crpt
            CrystalReportViewer1.Refresh()
        End If

    End Sub

    Private Sub cmbPeriod_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPeriod.SelectionChangeCommitted
        ' Only user choices raise this event. The pickers change, but the report reloads only when
        ' Display is clicked.
        Call SelectDateRange(cmbPeriod.SelectedItem)
    End Sub

    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        Try
            ' BUTTON turns on the no-data message. Any exception, such as one from the query, is
            ' shown in a message box.
            Call LoadPayments("BUTTON")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
End Class
