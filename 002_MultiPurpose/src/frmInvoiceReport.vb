' Builds either an invoice listing or an outstanding-invoice report for the current company and
' shows it in the form's viewer. RptSource must be set before the form loads: it picks the
' caption, the invoice filter and the report class. LoadInvoiceReport reads invoices and receipts,
' converts amounts with each row's exchange rate, fills an ARPDataset, and binds that dataset to
' the report held in crpt until the form closes.
Imports System.Data.SqlClient
Public Class frmInvoiceReport
    Dim mytable As CrystalDecisions.CrystalReports.Engine.Table
    Dim mylogin As CrystalDecisions.Shared.TableLogOnInfo
    ''' <summary>
    ''' Left untyped so it can hold either report class and call SetDataSource late-bound.
    ''' </summary>
    Dim crpt
    Public RptSource As Object
    Private Sub frmInvoiceReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Only these two exact strings set a caption. Any other value keeps the default
            ' caption and also leaves crpt without a report below.
            If RptSource = "Invoice Report" Then Me.Text = "INVOICE REPORT"
            If RptSource = "Outstanding" Then Me.Text = "OUTSTANDING INVOICE"
            Call LoadInvoiceReport()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub LoadInvoiceReport()
        Dim mystr As Object, drw As DataRow = Nothing, mydataset As DataSet, mydataset2 As DataSet
        Dim drw2 As DataRow = Nothing
        Dim SerialNo As Integer, custname As Object, totalrows As Object
        Dim i As Integer, drwCustomer() As DataRow = Nothing, partpayment As Object, strInvoiceStatus As Object
        Dim tmp As Integer
        ' The invoice query and the receipts query are joined into one command. The loop reads
        ' Tables(0) as invoices, newest TransDate first, and Tables(1) as the company's receipts.
        mystr = " 03select * from Invoices where CompanyCode='" & frmParent.CoyCode & "' " & "and SerialNo=0"
        ' Outstanding keeps all unpaid invoices, whatever their due date.
        If RptSource = "Outstanding" Then mystr = mystr & " and FinishedPayment='N' "
        mystr = mystr & " order by TransDate DESC; "
        mystr = mystr & "03select * from Receipts where CompanyCode='" & frmParent.CoyCode & "' and SerialNo<>0"
        mydataset = Nothing : DBCONN.LoadDataset(mystr, mydataset, "", "M")
        LoadDataSets.Customers(frmParent.BaseCurrencyCode, "LOAD")
        mydataset2 = New ARPDataset
        ' CoyName gets a single row holding the company name.
        drw2 = mydataset2.Tables("CoyName").Rows.Add()
        drw2.Item("CoyName") = frmParent.CoyName
        SerialNo = 1
        totalrows = mydataset.Tables(1).Rows.Count
        ' SerialNo numbers the output rows from 1 in query order, so the newest invoice is number
        ' 1.
        For tmp = 0 To mydataset.Tables(0).Rows.Count - 1
            drw = mydataset.Tables(0).Rows(tmp)
            custname = drw("CustomerCode")
            drwCustomer = frmParent.CustomerDs.Tables(0).Select("CustomerNo='" & drw("CustomerCode") & "'")
            ' If no customer matches, the raw CustomerCode stays as the name.
            If drwCustomer.GetUpperBound(0) >= 0 Then custname = drwCustomer(0).Item("CustName")
            partpayment = 0.0
            ' Sums every receipt whose InvoiceNo matches this voucher, each at its own rate. For
            ' example, receipts of 100 at 1.5 and 50 at 2 give 250.
            drwCustomer = mydataset.Tables(1).Select("InvoiceNo='" & drw("VoucherNumber") & "'")
            For i = 0 To drwCustomer.GetUpperBound(0)
                partpayment = partpayment + (drwCustomer(i)("ItemAmount") * drwCustomer(i)("ExchangeRate"))
            Next
            strInvoiceStatus = "PAID"
            ' Only "N" marks an invoice OWING; any other value counts as PAID.
            If drw("FinishedPayment") = "N" Then strInvoiceStatus = "OWING"
            drw2 = mydataset2.Tables("InvoiceReport").Rows.Add()
            drw2.Item("SerialNo") = SerialNo
            drw2.Item("TransDate") = Format(drw("TransDate"), "dd/MMM/yyyy")
            drw2.Item("DueDate") = Format(drw("DueDate"), "dd/MMM/yyyy")
            drw2.Item("CustomerName") = custname
            drw2.Item("VoucherNumber") = drw("VoucherNumber")
            drw2.Item("TotalInvoiceAmount") = drw("TotalInvoiceAmount") * drw("ExchangeRate")
            drw2.Item("PartPayment") = partpayment
            drw2.Item("InvoiceStatus") = strInvoiceStatus
            drw2.Item("CurrencyCode") = drw("CurrencyCode")
            drw2.Item("CurrencyAmount") = drw("TotalInvoiceAmount")
            ' For example, an invoice of 400 at rate 1.5 is 600, and less the 250 paid it leaves
            ' 350. CurrencyAmount keeps the unconverted 400.
            drw2.Item("InvoiceBalance") = (drw("TotalInvoiceAmount") * drw("ExchangeRate")) - partpayment
            SerialNo = SerialNo + 1
        Next
        If RptSource = "Invoice Report" Then
            crpt = New InvoiceReportCR
            crpt.SetDataSource(mydataset2)
        End If
        If RptSource = "Outstanding" Then
            crpt = New OutstandingInvoiceCR
            crpt.SetDataSource(mydataset2)
        End If
        CrystalReportViewer1.ReportSource = crpt
        CrystalReportViewer1.Refresh()
    End Sub

    Private Sub frmInvoiceReport_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The viewer and the current report go to ReleaseReport once the form has closed.
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub
End Class
