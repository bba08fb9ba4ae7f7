' Builds a customer list report for the current company and shows it in the form's Crystal Reports
' viewer. On load, customer rows are fetched by company code and copied into a typed report
' dataset with one numbered line per customer, then bound to the report, and any error is shown in
' a message box. The report object is kept in a field so it can be released when the form closes.
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient

Public Class frmListCustomers
    Private mytable As CrystalDecisions.CrystalReports.Engine.Table
    Private mylogin As CrystalDecisions.Shared.TableLogOnInfo
    ''' <summary>
    ''' Holds the report bound in LoadCustomers; stays Nothing if loading fails before binding, and
    ''' is passed to ReleaseReport on close.
    ''' </summary>
    Private crpt As Object

    Private Sub frmListCustomers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LoadCustomers()
        Catch Excp As Exception
            MsgBox(Excp.Message)
        End Try
    End Sub

    Private Sub frmListCustomers_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub

    Private Sub LoadCustomers()
        Dim dsCompanyList As DataSet
        Dim ds As DataSet
        Dim dr As DataRow = Nothing
        Dim drn As DataRow = Nothing
        Dim I As Integer

        Dim drs() As DataRow = Nothing


        dsCompanyList = Nothing
        ' Single quotes in the company code are doubled so the value stays inside the quoted SQL
        ' literal, and & "" turns Nothing into an empty string; ordering by surname fixes the
        ' report's row order.
        LoadDataset(" 03select * from Customers where CompanyCode='" & Replace(frmParent.CoyCode & "", "'", "''") & "' order by Surname", dsCompanyList, "", "M")

        ds = New ARPDataset

        ' A single header row carries the company name for the report.
        drn = ds.Tables("CoyName").Rows.Add()
        drn("CoyName") = frmParent.CoyName


        ' Serial numbers count from 1 in surname order, so the third customer gets 3.
        Dim intSerialNo As Integer = 1
        For I = 0 To dsCompanyList.Tables(0).Rows.Count - 1
            dr = dsCompanyList.Tables(0).Rows(I)
            drn = ds.Tables("CustomersList").Rows.Add()
            drn("SerialNo") = intSerialNo
            drn("CustomerCode") = dr("CustomerNo")
            ' Name parts are joined with single spaces, so an empty middle part leaves two spaces.
            drn("CustomerName") = dr("Surname") & " " & dr("FirstName") & " " & dr("OtherName")
            drn("CurrencyCode") = dr("CurrencyCode")

            drn("Phone1") = dr("ContactPhone")
            drn("Phone2") = dr("ContactPhone2")

            intSerialNo += 1
        Next

        ' The report is bound only after every row is copied, then the viewer is refreshed to show
        ' it.
        crpt = New CustomerListCR
        crpt.SetDataSource(ds)
        CrystalReportViewer1.ReportSource = crpt
        CrystalReportViewer1.Refresh()

    End Sub
End Class
