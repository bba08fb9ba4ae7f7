' Builds a mobile money transaction report for the current company and accounting year over a
' chosen date range and user, and shows it in a Crystal Reports viewer. Loading the form applies
' the parent's date format to both pickers, sets them to today, and fills the user list with the
' company's users plus an "ALL" entry. Display queries MobileMoney, copies each row into the
' MobMoneyReport table of a new ARPDataset with an added total, adds one CompanyName row for the
' header, then binds a new MobMoneyReportCR to that dataset. The report held in crpt is released
' before each new one is made and when the form closes.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class frmMobileMoneyReport
    ''' <summary>
    ''' ds keeps the last query result, while ds2 is the dataset the report is bound to.
    ''' </summary>
    Public ds As DataSet
    Public ds2 As DataSet
    Private dr As DataRow
    Private dr2 As DataRow
    Dim mytable As Table
    Dim mylogin As TableLogOnInfo
    ''' <summary>
    ''' Untyped, so the SetDataSource call on it is resolved at run time; it holds the report
    ''' currently shown.
    ''' </summary>
    Dim crpt
    Dim i As Integer

    Private Sub frmMobileMoneyReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True

            dtpStartDate.Format = DateTimePickerFormat.Custom
            dtpStartDate.CustomFormat = frmParent.Dateformat
            dtpEndDate.Format = DateTimePickerFormat.Custom
            dtpEndDate.CustomFormat = frmParent.Dateformat

            ' Formatting Now as a date-only string and converting it back drops the time, so both
            ' pickers start at midnight today.
            dtpStartDate.Value = CDate(Format(Now, "dd/MMM/yyyy"))
            dtpEndDate.Value = CDate(Format(Now, "dd/MMM/yyyy"))

            Dim sSQL = " 01select * from users where CompanyCode='" & Replace(CStr(frmParent.CoyCode), "'", "''") & "' order by UserName"
            Dim ds As DataSet = Nothing
            DBCONN.LoadDataset(sSQL, ds, "", "M")
            ' Extra row for "no user filter"; the leading space in its name makes the UserName
            ' sort put it first, e.g. " ALL" before "Ann".
            Dim dr As DataRow = ds.Tables(0).Rows.Add
            dr("UserId") = "ALL"
            dr("UserName") = " ALL"
            ds.Tables(0).DefaultView.Sort = "UserName"
            CmbUser.DataSource = ds.Tables(0)
            CmbUser.DisplayMember = "UserName"
            CmbUser.ValueMember = "UserId"
            CmbUser.SelectedValue = "ALL"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmMobileMoneyReport_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub

    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        Try
            If dtpStartDate.Value > dtpEndDate.Value Then
                MsgBox("Start Date cannot be greater than the End Date", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            Dim rptInfo = "Mobile Money Report using dates between-> " & Format(dtpStartDate.Value, "dd/MM/yyyy") & _
                " and " & Format(dtpEndDate.Value, "dd/MM/yyyy")

            Dim sSQL = " 03select * from MobileMoney where CompanyCode='" & Replace(CStr(frmParent.CoyCode), "'", "''") & "' " & _
                        "and AcctYear='" & Replace(CStr(frmParent.AcctYear), "'", "''") & "' " & _
                        "and TransDate>= " & ConvertDate(Format(dtpStartDate.Value, "yyyy/MM/dd")) & " " & _
                        "and TransDate<= " & ConvertDate(Format(dtpEndDate.Value, "yyyy/MM/dd")) & ""

            ' "ALL" adds no user condition; any other selection limits rows to that UserID.
            If CmbUser.SelectedValue <> "ALL" Then
                sSQL &= " and UserID='" & Replace(CStr(CmbUser.SelectedValue), "'", "''") & "'"
            End If
            sSQL &= " order by TransDate,VoucherNumber"

            Dim ds As DataSet = Nothing
            DBCONN.LoadDataset(sSQL, ds, "", "M")

            Me.ds = ds

            ' Leaving here skips the viewer steps, so any report already displayed stays on
            ' screen.
            If Me.ds.Tables(0).Rows.Count() = 0 Then
                MsgBox("No record found for parameters selected " & frmParent.AcctYear, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            Me.ds2 = New ARPDataset

            ProgressBar1.Visible = True
            ' The loop sets Value from 0 up to Count - 1, so it stays within this Maximum.
            ProgressBar1.Maximum = Me.ds.Tables(0).Rows.Count
            For i = 0 To Me.ds.Tables(0).Rows.Count - 1
                dr = Me.ds.Tables(0).Rows(i)
                dr2 = ds2.Tables("MobMoneyReport").Rows.Add
                dr2("TransDate") = dr("TransDate")
                dr2("VoucherNumber") = dr("VoucherNumber")
                dr2("SenderName") = dr("SenderName")
                dr2("ReceiverName") = dr("ReceiverName")
                dr2("AcountNo") = dr("AcountNo")
                dr2("BankName") = dr("BankName")
                dr2("PhoneNo") = dr("PhoneNo")
                dr2("TransAmount") = dr("TransAmount")
                dr2("Charges") = dr("Charges")
                ' Derived column, e.g. TransAmount 1000 and Charges 15 give TotalAmount 1015.
                dr2("TotalAmount") = dr("TransAmount") + dr("Charges")
                ProgressBar1.Value = i
            Next
            ProgressBar1.Visible = False
            ' A single row supplies the company name and the date-range caption for the report
            ' header.
            dr2 = ds2.Tables("CompanyName").Rows.Add
            dr2("CoyName") = frmParent.CoyName
            dr2("OtherInfo") = rptInfo

            ' The previous report is released before a new one replaces it, so repeated Display
            ' clicks do not leave earlier reports held.
            ReleaseReport(CrystalReportViewer1, crpt)
            crpt = New MobMoneyReportCR
            crpt.SetDataSource(ds2)
            CrystalReportViewer1.ReportSource = crpt
            CrystalReportViewer1.Refresh()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

End Class
