''' <summary>
''' Sales and invoices whose items were not delivered on sale (DeliverItems not "Yes") and that no
''' delivery note (DeliveryNote.SalesVoucherNumber) covers yet.
''' </summary>
Public Class frmUndeliveredSales

    ''' <summary>
    ''' The pickers are set from the text of frmParent.lblSysDate, so the screen opens on the system
    ''' date rather than the PC clock, in the frmParent.Dateformat layout.
    ''' </summary>
    Private Sub frmUndeliveredSales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormDesign.formProperties(Me)
        For Each Picker As DateTimePicker In New DateTimePicker() {dtpStartDate, dtpEndDate}
            Picker.Format = DateTimePickerFormat.Custom
            Picker.CustomFormat = frmParent.Dateformat
            Picker.Value = frmParent.lblSysDate.Text
        Next
        ' The range starts on 1 January of the end date's year, so the first list covers the year
        ' to date.
        dtpStartDate.Value = New Date(dtpEndDate.Value.Year, 1, 1)
        DisplaySales()
    End Sub

    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        DisplaySales()
    End Sub

    Private Sub DisplaySales()
        Try
            If dtpStartDate.Value.Date > dtpEndDate.Value.Date Then MsgBox("Start Date cannot be greater than the End Date", MsgBoxStyle.Information, Me.Text) : Exit Sub
            Dim Delivered As New List(Of String)
            ' Voucher numbers that a delivery note already covers in this company and year. They
            ' are matched as plain strings, so a number counts as covered whether it came from
            ' Sales or from Invoices.
            For Each r As DataRow In POSSales.SelectTable(3, "select SalesVoucherNumber from DeliveryNote where CompanyCode=? and AcctYear=?", frmParent.CoyCode & "", frmParent.AcctYear & "").Rows
                Delivered.Add(r(0) & "")
            Next
            Dim Result As New DataTable
            Result.Columns.Add("TransSource") : Result.Columns.Add("VoucherNumber") : Result.Columns.Add("TransDate") : Result.Columns.Add("Customer") : Result.Columns.Add("Amount", GetType(Double))
            ' Each pair names a table and the column that supplies its amount: TotalAmountReceived
            ' for Sales and TotalInvoiceAmount for Invoices.
            For Each Source As String() In New String()() {New String() {"Sales", "TotalAmountReceived"}, New String() {"Invoices", "TotalInvoiceAmount"}}
                ' Only rows with SerialNo 0 are read from each table.
                Dim Heads As DataTable = POSSales.SelectTable(3, "select * from " & Source(0) & " where CompanyCode=? and AcctYear=? and SerialNo=0", frmParent.CoyCode & "", frmParent.AcctYear & "")
                For Each h As DataRow In Heads.Rows
                    If h("DeliverItems") & "" = "Yes" OrElse Delivered.Contains(h("VoucherNumber") & "") Then Continue For
                    ' A row whose TransDate is not a date is dropped here, so it cannot stop CDate
                    ' on the next line.
                    If Not IsDate(h("TransDate")) Then Continue For
                    Dim d As Date = CDate(h("TransDate")).Date
                    ' Both ends are compared on .Date, so the range includes the start and end
                    ' days whatever their time parts.
                    If d < dtpStartDate.Value.Date Or d > dtpEndDate.Value.Date Then Continue For
                    ' Val turns a blank or non-numeric amount into 0, so the typed Double column
                    ' still accepts the row.
                    Result.Rows.Add(Source(0), h("VoucherNumber"), Format(d, "dd/MMM/yyyy"), h("CustomerCode"), Val(h(Source(1)) & ""))
                Next
            Next
            dgvSales.DataSource = Result
            lblTotal.Text = Result.Rows.Count & " undelivered sale(s)"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
