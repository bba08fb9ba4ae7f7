''' <summary>
''' Lets the user pick a reporting period, then builds a one-row VAT analysis from purchase, sales
''' and excluded-sales tables and shows it in a Crystal Reports viewer. Load formats both date
''' pickers and applies the "Today" period, and changing the period combo reruns SelectDateRange.
''' The display button reads both pickers, loads four result tables into ds, sums them and writes
''' the figures into ds2, then binds a new report held in crpt. crpt is released before each new
''' report is bound and again when the form closes.
''' </summary>
Public Class frmPOSVATReport
    ''' <summary>
    ''' i and j are form-level counters, used only by the display routine's nested voucher loop.
    ''' </summary>
    Dim i, j As Integer
    Public ds As DataSet
    Public ds2 As DataSet
    Dim dr As DataRow
    Dim dr2 As DataRow
    Dim mytable As CrystalDecisions.CrystalReports.Engine.Table
    Dim mylogin As CrystalDecisions.Shared.TableLogOnInfo
    ''' <summary>
    ''' Holds the report bound to the viewer, so it can be released before it is replaced or when
    ''' the form closes.
    ''' </summary>
    Dim crpt As Object
    Private Sub frmPOSVATReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            DoubleBuffered = True

            dtpStartDate.Format = DateTimePickerFormat.Custom
            dtpStartDate.CustomFormat = frmParent.Dateformat
            dtpEndDate.Format = DateTimePickerFormat.Custom
            dtpEndDate.CustomFormat = frmParent.Dateformat

            cmbPeriod.SelectedItem = "Today"
            ' The period is applied directly here, so the pickers hold today's date as soon as the
            ' form opens.
            SelectDateRange(cmbPeriod.SelectedItem)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub
    Private Sub SelectDateRange(ByVal PeriodStr As Object)
        ' Both pickers are locked first and only "Date Range" unlocks them. An unmatched period
        ' leaves them locked with their previous values.
        dtpStartDate.Enabled = False
        dtpEndDate.Enabled = False
        Dim NewDate As Object = Now
        Dim days As Integer
        Dim yDate As Date
        Dim sMonth As Object
        Select Case PeriodStr
            Case "Date Range"
                dtpStartDate.Enabled = True
                dtpEndDate.Enabled = True
                dtpStartDate.Enabled = True
                dtpEndDate.Enabled = True
            Case "Last 7 Days"
                dtpStartDate.Value = Format(Now.AddDays(-7), "dd/MMM/yyyy")
                dtpEndDate.Value = Format(Now, "dd/MMM/yyyy")
            Case "Last Month"
                ' The month length is taken in frmParent.AcctYear, so a leap-year February ends on
                ' the 29th.
                days = Date.DaysInMonth(CInt(frmParent.AcctYear), DateAdd("m", -1, Now).Month)
                yDate = DateAdd("m", -1, Now)
                sMonth = Format(yDate, "MMM")

                dtpStartDate.Value = "01/" & sMonth & "/" & frmParent.AcctYear
                dtpEndDate.Value = days & "/" & sMonth & "/" & frmParent.AcctYear
            Case "This Month"
                sMonth = Format(Now, "MMM")
                ' Runs from the 1st of the current month in AcctYear through today.
                dtpStartDate.Value = "01/" & sMonth & "/" & frmParent.AcctYear
                dtpEndDate.Value = Format(Now, "dd/MMM/yyyy")

            Case "This Year"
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
        Close()
    End Sub

    Private Sub frmPOSVATReport_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub

    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        Try
            If dtpStartDate.Value > dtpEndDate.Value Then
                MsgBox("Start Date cannot be greater than the End Date", 64 + MsgBoxStyle.OkOnly, Text)
                Exit Sub
            End If
            Dim OtherInfo As Object = "VAT Analysis Report " & _
                "using dates between" & _
                "-> " & Format(dtpStartDate.Value, "dd/MMM/yyyy") & _
                " and " & Format(dtpEndDate.Value, "dd/MMM/yyyy")

            Dim dsReport As DataSet = Nothing
            Dim sql As Object
            ' The four semicolon-separated queries become ds.Tables(0) to (3) in this order:
            ' in-range purchase voucher numbers (SerialNo=0), every purchase detail line of the
            ' year, in-range sales headers, and in-range excluded sales. Detail lines carry no
            ' date filter and are matched to the in-range vouchers below.
            sql = " 03select distinct(VoucherNumber) from GoodsReceived where CompanyCode='" & frmParent.CoyCode & "' " & _
            " and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 " & _
            "and TransDate>= " & ConvertDate(Format(dtpStartDate.Value, "yyyy/MM/dd")) & " " & _
            "and TransDate<= " & ConvertDate(Format(dtpEndDate.Value, "yyyy/MM/dd")) & "; " & _
            "03select VoucherNumber,ItemAmount from GoodsReceived where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmParent.AcctYear & "' and SerialNo<>0; " & _
            "03select * from SalesTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 " & _
            "and TransDate>= " & ConvertDate(Format(dtpStartDate.Value, "yyyy/MM/dd")) & " " & _
            "and TransDate<= " & ConvertDate(Format(dtpEndDate.Value, "yyyy/MM/dd")) & "; " & _
            "03select * from SalesExclude where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AcctYear='" & frmParent.AcctYear & "' and Excluded='Yes' " & _
            "and TransDate>= " & ConvertDate(Format(dtpStartDate.Value, "yyyy/MM/dd")) & " " & _
            "and TransDate<= " & ConvertDate(Format(dtpEndDate.Value, "yyyy/MM/dd")) & ""
            LoadDataset(sql, ds, "", "M")

            Dim sumItemAmount As Object = Nothing
            Dim sumGrandAmount As Object = Nothing
            Dim sumVAT As Object = Nothing
            Dim sumVATFL As Object = Nothing
            Dim TotalPurchaseAmount As Object = 0.0
            Dim SalesVATBalance As Object = 0.0
            Dim TotalSalesBalance As Object = 0.0
            Dim TotalExcludedAmount As Object = 0.0
            Dim TotalSalesVAT As Object = 0.0

            ' Compute returns DBNull for an empty table, so each total stays 0.0 unless its sum is
            ' non-null. sumItemAmount holds the sales VAT and sumVAT holds the excluded
            ' TransAmount.
            sumItemAmount = ds.Tables(2).Compute("SUM(VAT)", "")
            sumGrandAmount = ds.Tables(2).Compute("SUM(ItemAmount)", "")
            sumVAT = ds.Tables(3).Compute("SUM(TransAmount)", "")
            sumVATFL = ds.Tables(3).Compute("SUM(VAT)", "")
            If Not IsDBNull(sumItemAmount) Then
                SalesVATBalance = CDbl(sumItemAmount)
            End If
            If Not IsDBNull(sumGrandAmount) Then
                TotalSalesBalance = CDbl(sumGrandAmount)
            End If

            If Not IsDBNull(sumVAT) Then
                TotalExcludedAmount = CDbl(sumVAT)
            End If
            If Not IsDBNull(sumVATFL) Then
                TotalSalesVAT = CDbl(sumVATFL)
            End If
            Dim drV As DataRow() = Nothing
            ' Adds the ItemAmount of every detail line of each in-range voucher. A voucher with
            ' lines of 100 and 50 adds 150. When nothing matches, Select returns an empty array,
            ' GetUpperBound is -1 and the inner loop is skipped.
            For i = 0 To ds.Tables(0).Rows.Count - 1
                dr = ds.Tables(0).Rows(i)
                drV = ds.Tables(1).Select("VoucherNumber= '" & dr("VoucherNumber") & "'")

                For j = 0 To drV.GetUpperBound(0)
                    TotalPurchaseAmount = TotalPurchaseAmount + drV(j)("ItemAmount")
                Next

            Next

            ' The excluded sales amount is taken off the purchase total before VAT is derived.
            TotalPurchaseAmount = TotalPurchaseAmount - TotalExcludedAmount
            ds2 = New ARPDataset
            dr2 = ds2.Tables("VATAnalysisReport").Rows.Add
            dr2("CoyName") = frmParent.CoyName
            dr2("OtherInfo") = OtherInfo
            ' Purchase VAT is one twentieth of the net purchase total, so 1,200 gives 60.
            dr2("PurchaseVAT") = TotalPurchaseAmount / 20
            dr2("TotalPurchaseAmount") = TotalPurchaseAmount

            dr2("SalesVATBalance") = SalesVATBalance
            dr2("TotalSalesBalance") = TotalSalesBalance
            ' Sales without VAT is the ItemAmount sum minus the VAT sum, so 600 minus 100 gives
            ' 500.
            dr2("TotalSalesNoVAT") = (TotalSalesBalance - SalesVATBalance)

            ' Reads back the values just stored in the row. It is negative when sales VAT exceeds
            ' purchase VAT: 60 minus 100 gives -40.
            dr2("TotalVATToBePaid") = dr2("PurchaseVAT") - dr2("SalesVATBalance")
            ' The previous report is freed before a new one takes its place in the viewer.
            ReleaseReport(CrystalReportViewer1, crpt)
            crpt = New POSVATReportCR
            crpt.SetDataSource(ds2)
            CrystalReportViewer1.ReportSource = crpt
            CrystalReportViewer1.Refresh()
        Catch ex As Exception
            ' Any error while querying, summing or binding ends the routine here with a message.
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    Private Sub cmbPeriod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPeriod.SelectedIndexChanged
        SelectDateRange(cmbPeriod.SelectedItem)
    End Sub
End Class
