Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmSalesReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ds is replaced by the dataset that DisplayCustomerByProductsView loads. ds2 holds the pivot
    ''' table and the company header table that the report is bound to.
    ''' </summary>
    Public ds As DataSet
    Public ds2 As DataSet
    Public dr, dr2, dr3 As DataRow
    ''' <summary>
    ''' crpt is the report currently in the viewer. It is released before each new report and again
    ''' when the form closes.
    ''' </summary>
    Public crpt As Object
    ''' <summary>
    ''' Set this before the form loads. Load compares it with "Sales Report", "Sales Summary" and
    ''' "Sales Analysis" to choose which controls are shown.
    ''' </summary>
    Public ReportSource As String = "Sales Report"
    Public Excluded As String = "No"
    ''' <summary>
    ''' The columns are added in the constructor, so the table already has its shape before anything
    ''' fills it or the analysis link binds it.
    ''' </summary>
    Public SaleAnalysisDt As New DataTable
    ''' <summary>
    ''' "Y" only while Load runs. Setting cmbCustomerType during Load fires CustomerTypeChanged,
    ''' which does nothing until Load clears this flag and calls it once at the end.
    ''' </summary>
    Dim PageLoad As String = ""

    Public Sub New()
        InitializeComponent()
        SaleAnalysisDt.Columns.Add("Description", GetType(String))
        SaleAnalysisDt.Columns.Add("NumericValue", GetType(String))
    End Sub

    Private Sub frmSalesReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            PageLoad = "Y"
            dtpStartDate.Format = DateTimePickerFormat.Custom
            dtpStartDate.CustomFormat = frmParent.Dateformat
            dtpEndDate.Format = DateTimePickerFormat.Custom
            dtpEndDate.CustomFormat = frmParent.Dateformat
            ' Both dates start at the system date shown on the parent form, not at the machine
            ' clock.
            dtpStartDate.Value = frmParent.lblSysDate.Text
            dtpEndDate.Value = frmParent.lblSysDate.Text

            ' These loads must come before the binding below, because they fill the parent
            ' datasets that the combos read.
            LoadDataSets.StockItem("Load", "Y", "", "No")
            LoadDataSets.StockLocation("Load", "Y")
            LoadDataSets.SalesMan("Load")
            LoadDataSets.SalesServiceMan("Load", "POS", frmParent.POSStEntDefDAT)
            LoadDataSets.POSPaymentMode()
            LoadDataSets.Customers(frmParent.BaseCurrencyCode, "Load")

            ' BindCombo binds a copy of each table, so the start and end combos of a range keep
            ' separate selections even though they share a source.
            BindCombo(CmbStartStockItem, frmParent.StockItemDs.Tables(0), "StockDesc", "ItemCode")
            BindCombo(CmbEndStockItem, frmParent.StockItemDs.Tables(0), "StockDesc", "ItemCode")
            BindCombo(cmbStartLocation, frmParent.StockLocationDs.Tables(0), "Description", "EntryCode")
            BindCombo(cmbEndLocation, frmParent.StockLocationDs.Tables(0), "Description", "EntryCode")
            BindCombo(cmbStartSaleMan, UsersTable(), "Description", "EntryCode")
            BindCombo(cmbEndSaleMan, UsersTable(), "Description", "EntryCode")
            BindCombo(cmbCashier, UsersTable(), "Description", "EntryCode")
            BindCombo(cmbStartServiceMan, frmParent.SalesServiceManDS.Tables(0), "Description", "EntryCode")
            BindCombo(cmbEndServiceMan, frmParent.SalesServiceManDS.Tables(0), "Description", "EntryCode")
            BindCombo(cmbPaymentMode, frmParent.POSPaymentModeDS.Tables(0), "Description", "EntryCode")
            ' The customer table is copied so the parent's dataset is left unchanged. Its "New"
            ' row becomes an empty code with a one-space name, so it passes BindCombo's filter and
            ' serves as the blank choice.
            Dim CustDt As DataTable = frmParent.CustomerDs.Tables(0).Copy
            For Each r As DataRow In CustDt.Select("CustomerNo='New'")
                r("CustomerNo") = "" : r("CustName") = " "
            Next
            BindCombo(cmbStartCustomer, CustDt, "CustName", "CustomerNo")
            BindCombo(cmbEndCustomer, CustDt.Copy, "CustName", "CustomerNo")

            cmbCustomerType.SelectedItem = "Both"
            cmbTransSource.SelectedItem = ""
            ' Setting the period fires cmbPeriod_SelectedIndexChanged, which sets both dates to
            ' today and disables the pickers.
            cmbPeriod.SelectedItem = "Today"

            ' The sales report picks its layout; summary and analysis pick one cashier instead of a
            ' sales man range.
            lblFormat.Visible = (ReportSource = "Sales Report")
            cmbFormat.Visible = (ReportSource = "Sales Report")
            If ReportSource = "Sales Report" Then cmbFormat.SelectedItem = "Format A"
            lblCashier.Visible = (ReportSource = "Sales Summary" Or ReportSource = "Sales Analysis")
            cmbCashier.Visible = lblCashier.Visible
            Label16.Visible = Not lblCashier.Visible
            cmbStartSaleMan.Visible = Not lblCashier.Visible
            cmbEndSaleMan.Visible = Not lblCashier.Visible
            Dim ShowServiceMan As Boolean = (frmParent.SalesServiceManValue = "Yes")
            lblServiceMan.Visible = ShowServiceMan : lblStartServiceMan.Visible = ShowServiceMan : lblEndServiceMan.Visible = ShowServiceMan
            cmbStartServiceMan.Visible = ShowServiceMan : cmbEndServiceMan.Visible = ShowServiceMan
            ' The flag must be cleared before the call below, or CustomerTypeChanged would return
            ' at once and leave every customer control as designed.
            PageLoad = ""
            CustomerTypeChanged()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub BindCombo(ByVal cmb As ComboBox, ByVal dt As DataTable, ByVal DisplayField As String, ByVal ValueField As String)
        Dim view As New DataView(dt.Copy)
        ' The filter drops any "New" row. The sort is on the shown text. Setting SelectedValue to
        ' "" selects the blank row where a table has one, as the customer and user tables do.
        view.RowFilter = ValueField & "<>'New'"
        view.Sort = DisplayField
        cmb.DataSource = view
        cmb.DisplayMember = DisplayField
        cmb.ValueMember = ValueField
        cmb.SelectedValue = ""
    End Sub

    ''' <summary>
    ''' Sales headers keep the user ID of the cashier in SalesMan, so the cashier and sales man
    ''' ranges list the users, with a blank row for "all".
    ''' </summary>
    Private Function UsersTable() As DataTable
        Dim Users As DataTable = PostVouchers.PostQuery(1, "select distinct UserID from Users where CompanyCode=?", frmParent.CoyCode & "")
        Dim dt As New DataTable
        dt.Columns.Add("EntryCode") : dt.Columns.Add("Description")
        ' This blank row, with an empty code and a space as its text, is what BindCombo's empty
        ' SelectedValue lands on. Each user ID then serves as both code and text.
        dt.Rows.Add("", " ")
        For Each r As DataRow In Users.Rows
            dt.Rows.Add(r("UserID") & "", r("UserID") & "")
        Next
        Return dt
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmSalesReport_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub

    Private Sub cmbCustomerType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomerType.SelectedIndexChanged
        CustomerTypeChanged()
    End Sub

    Private Sub cmbCustomerType_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCustomerType.SelectionChangeCommitted
        CustomerTypeChanged()
    End Sub

    ''' <summary>
    ''' Regular customers are typed names, registered ones are picked from the list; "Both" takes
    ''' no customer range.
    ''' </summary>
    Private Sub CustomerTypeChanged()
        ' While Load is still running, the visibility settings below would act on a half-built
        ' form, so they wait for Load's own call.
        If PageLoad = "Y" Then Exit Sub
        Dim CustType As String = cmbCustomerType.SelectedItem & ""
        txtStartCustomer.Visible = (CustType = "Regular")
        txtEndCustomer.Visible = (CustType = "Regular")
        cmbStartCustomer.Visible = (CustType = "Registered")
        cmbEndCustomer.Visible = (CustType = "Registered")
        lblCustomer.Visible = (CustType <> "Both")
        Label14.Visible = (CustType <> "Both")
        ' Hiding a pair also clears it, so a customer range of the other type is never left in
        ' hidden controls.
        If CustType <> "Registered" Then cmbStartCustomer.SelectedValue = "" : cmbEndCustomer.SelectedValue = ""
        If CustType <> "Regular" Then txtStartCustomer.Text = "" : txtEndCustomer.Text = ""
    End Sub

    Private Sub cmbPeriod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPeriod.SelectedIndexChanged
        ' Dates come from the parent's system date. For example, with today as 15 March, "Last
        ' Month" gives 1 Feb to the last day of Feb, and "Last 7 Days" gives 9 to 15 March. "Date
        ' Range" and any other item leave the dates as they are.
        Dim Today As Date = CDate(frmParent.lblSysDate.Text).Date
        Select Case cmbPeriod.SelectedItem & ""
            Case "Today"
                dtpStartDate.Value = Today : dtpEndDate.Value = Today
            Case "Yesterday"
                dtpStartDate.Value = Today.AddDays(-1) : dtpEndDate.Value = Today.AddDays(-1)
            Case "Last 7 Days"
                dtpStartDate.Value = Today.AddDays(-6) : dtpEndDate.Value = Today
            Case "This Month"
                dtpStartDate.Value = New Date(Today.Year, Today.Month, 1) : dtpEndDate.Value = Today
            Case "Last Month"
                Dim FirstOfMonth As New Date(Today.Year, Today.Month, 1)
                dtpStartDate.Value = FirstOfMonth.AddMonths(-1) : dtpEndDate.Value = FirstOfMonth.AddDays(-1)
            Case "This Year"
                dtpStartDate.Value = New Date(Today.Year, 1, 1) : dtpEndDate.Value = Today
        End Select
        ' Only "Date Range" lets the user pick the dates.
        dtpStartDate.Enabled = (cmbPeriod.SelectedItem & "" = "Date Range")
        dtpEndDate.Enabled = dtpStartDate.Enabled
    End Sub

    ''' <summary>
    ''' Shows the totals the last sales report worked out (sales, cash, credit, receipts, expenses,
    ''' profit and each payment mode) in a small list.
    ''' </summary>
    Private Sub LinkAnalysis_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkAnalysis.LinkClicked
        ' A new modal form is built on every click and bound straight to SaleAnalysisDt, so it
        ' shows whatever rows that table holds at the time.
        Dim frm As New Form
        frm.Text = "Sales Analysis"
        frm.Size = New Size(420, 480)
        frm.StartPosition = FormStartPosition.CenterParent
        Dim grid As New DataGridView
        grid.Dock = DockStyle.Fill
        grid.ReadOnly = True
        grid.AllowUserToAddRows = False
        grid.RowHeadersVisible = False
        grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        grid.DataSource = SaleAnalysisDt
        frm.Controls.Add(grid)
        frm.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' "By Customer - Products View": one row per customer and one column per product holding the
    ''' quantity sold, then the customer's total amount. sqlstr selects the headers and Vard the
    ''' item lines of the same filter.
    ''' </summary>
    Private Sub DisplayCustomerByProductsView(ByVal sqlstr As Object, ByVal Vard As Object, ByVal Var As Object)
        Dim ViewDs As DataSet = Nothing
        ' The header and line queries are joined with a semicolon into one load. The code then
        ' expects headers by date in Tables(0) and lines by SerialNo in Tables(1).
        DBCONN.LoadDataset(sqlstr & " order by TransDate;" & Vard & " order by SerialNo", ViewDs, "", "M")
        ds = ViewDs
        If ViewDs.Tables(0).Rows.Count = 0 Then
            MsgBox("No record found for parameters selected " & frmParent.AcctYear, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            Exit Sub
        End If
        Dim Pivot As New DataTable("CustomerByProducts")
        Pivot.Columns.Add("Customer", GetType(String))
        Dim Products As New List(Of String)
        ' Columns are keyed by product name, not code. Two codes with the same description share
        ' one column, and a code missing from the stock list uses the code itself. After sorting,
        ' the columns come in alphabetical order.
        For Each LineRow As DataRow In ViewDs.Tables(1).Rows
            Dim Product As String = ProductName(LineRow("StockItem") & "")
            If Not Products.Contains(Product) Then Products.Add(Product)
        Next
        Products.Sort()
        For Each Product As String In Products
            Pivot.Columns.Add(Product, GetType(Double))
        Next
        Pivot.Columns.Add("Total Amount", GetType(Double))
        Dim CustomerRows As New Dictionary(Of String, DataRow)
        For Each HeadRow As DataRow In ViewDs.Tables(0).Rows
            Dim Customer As String = CustomerName(HeadRow)
            Dim Lines() As DataRow = ViewDs.Tables(1).Select("VoucherNumber='" & SqlText(HeadRow("VoucherNumber")) & "' and TransSource='" & SqlText(HeadRow("TransSource")) & "'")
            ' A header with no lines is skipped, so a customer gets a row only for vouchers that
            ' have item lines.
            If Lines.Length = 0 Then Continue For
            Dim PivotRow As DataRow = Nothing
            ' Rows are keyed by the shown name. Registered customers with the same name, or
            ' walk-ins who typed the same name, share one row.
            If Not CustomerRows.TryGetValue(Customer, PivotRow) Then
                PivotRow = Pivot.Rows.Add()
                PivotRow("Customer") = Customer
                For Each Product As String In Products
                    PivotRow(Product) = 0.0
                Next
                PivotRow("Total Amount") = 0.0
                CustomerRows.Add(Customer, PivotRow)
            End If
            For Each LineRow As DataRow In Lines
                Dim Product As String = ProductName(LineRow("StockItem") & "")
                ' For example, two Rice lines with quantities 2 and 3 and amounts 500 and 750 give
                ' Rice 5 and Total Amount 1250. Val turns a blank quantity or amount into 0.
                PivotRow(Product) = CDbl(PivotRow(Product)) + Val(LineRow("ItemQty") & "")
                PivotRow("Total Amount") = CDbl(PivotRow("Total Amount")) + Val(LineRow("ItemAmount") & "")
            Next
        Next
        ds2 = New DataSet
        ds2.Tables.Add(Pivot)
        ' A second table, CompanyName, carries the company name and the Var text as OtherInfo for
        ' the report header.
        Dim Head As DataTable = ds2.Tables.Add("CompanyName")
        Head.Columns.Add("CoyName") : Head.Columns.Add("OtherInfo")
        Head.Rows.Add(frmParent.CoyName, Var)
        ' The previous report is released before the new one takes its place in the viewer.
        ReleaseReport(CrystalReportViewer1, crpt)
        crpt = New ReportDocument
        crpt.SetDataSource(ds2)
        CrystalReportViewer1.ReportSource = crpt
        CrystalReportViewer1.Refresh()
    End Sub

    Private Function ProductName(ByVal ItemCode As String) As String
        Dim Found() As DataRow = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & SqlText(ItemCode) & "'")
        ' If the code has several matches, the first description is used.
        If Found.Length > 0 Then Return Found(0)("StockDesc") & ""
        Return ItemCode
    End Function

    Private Function CustomerName(ByVal HeadRow As DataRow) As String
        Dim Code As String = HeadRow("CustomerCode") & ""
        ' A registered customer is shown by their name in the customer list. Any other type, or a
        ' registered code with no match, is shown by its stored code.
        If HeadRow("CustomerType") & "" = "Registered" Then
            Dim Found() As DataRow = frmParent.CustomerDs.Tables(0).Select("CustomerNo='" & SqlText(Code) & "'")
            If Found.Length > 0 Then Return Found(0)("CustName") & ""
        End If
        Return Code
    End Function

End Class
