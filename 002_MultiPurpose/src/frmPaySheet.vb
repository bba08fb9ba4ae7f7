Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class frmPaySheet
    ''' <summary>
    ''' Company logo bytes read during Load and copied into every PaySheetHead row. It stays Nothing
    ''' when the company row is missing or has no logo.
    ''' </summary>
    Public Image As Byte()
    Private mytable As Table
    Private mylogin As TableLogOnInfo
    ''' <summary>
    ''' The report object currently shown in the viewer. It is released before a new one is created
    ''' and again when the form closes.
    ''' </summary>
    Private crpt
    ''' <summary>
    ''' Set by the caller. Load tests only for "PaySheet", which fills cmbDept with departments; any
    ''' other value fills it with active staff. btnDisplay also compares it with "PaySlip" to choose
    ''' the message and the transaction filter.
    ''' </summary>
    Public TransSource
    Public PhoneNo
    ''' <summary>
    ''' Months to report on. The list is cleared and rebuilt on each Display click from the period
    ''' chosen in cmbPeriod.
    ''' </summary>
    Public ArrPeriod As New ArrayList

    Private Sub frmPaySheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True

            ' A blank first item leaves the period unchosen. btnDisplay refuses to run while the
            ' period is "".
            cmbPeriod.Items.Add("")
            Dim DSData As DataSet = Nothing
            Dim DisplayMember As Object = "Description", ValueMember As Object = "EntryCode", Sql
            If TransSource = "PaySheet" Then
                Sql = " 01" & "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
                      "and EntryType='Department' order by Description"
                LoadDataset(Sql, DSData, "", "M")
                DisplayMember = "Description"
                ValueMember = "EntryCode"
                lblDept.Text = "Department"
            Else
                Sql = " 04" & "select StaffNo,Surname +' '+ FirstName +' '+ OtherName as StaffName from Staff where CompanyCode='" & frmParent.CoyCode & "' " & _
                      "and StaffStatus='Active' order by Surname"
                LoadDataset(Sql, DSData, "", "M")
                DisplayMember = "StaffName"
                ValueMember = "StaffNo"
                lblDept.Text = "Staff Full Name"
                ' Only staff mode offers the whole-year choice, placed between the blank item and
                ' the months.
                cmbPeriod.Items.Add("All Periods for the Year")
            End If
            If TransSource = "PaySheet" Then
                ' Department mode adds an "All" row before binding. The leading space in its
                ' description places it ahead of department names that begin with letters once the
                ' view is sorted by Description.
                Dim NewRow As DataRow = DSData.Tables(0).Rows.Add
                NewRow("EntryCode") = "All"
                NewRow("Description") = " --All Departments--"
                DSData.Tables(0).DefaultView.Sort = "Description"
            End If
            cmbDept.DataSource = DSData.Tables(0)
            cmbDept.DisplayMember = DisplayMember
            cmbDept.ValueMember = ValueMember
            ' Clearing the selected value forces the user to pick an entry, because btnDisplay
            ' rejects an empty SelectedValue.
            cmbDept.SelectedValue = ""

            cmbPeriod.Items.Add("Jan")
            cmbPeriod.Items.Add("Feb")
            cmbPeriod.Items.Add("Mar")
            cmbPeriod.Items.Add("Apr")
            cmbPeriod.Items.Add("May")
            cmbPeriod.Items.Add("Jun")
            cmbPeriod.Items.Add("Jul")
            cmbPeriod.Items.Add("Aug")
            cmbPeriod.Items.Add("Sep")
            cmbPeriod.Items.Add("Oct")
            cmbPeriod.Items.Add("Nov")
            cmbPeriod.Items.Add("Dec")

            ' DBIndex is set before Cx() and the connection is opened. The query result is then
            ' read through frmParent.display, so Conn must stay open until reading ends.
            frmParent.DBIndex = 1
            Cx()
            frmParent.Conn.Open()
            DBSelect("select CoyPhone,CoyLogo from CoyDetails where CompanyCode='" & frmParent.CoyCode & "'")
            ' Only the first company row is used. If there is none, PhoneNo and Image keep their
            ' previous values.
            If frmParent.display.Read = True Then
                PhoneNo = frmParent.display("CoyPhone")
                ' A null logo converts to "" through ToString, so the byte cast runs only when
                ' logo data is present.
                If frmParent.display("CoyLogo").ToString <> "" Then
                    Image = CType(frmParent.display("CoyLogo"), Byte())
                    Dim Str As New System.IO.MemoryStream(Image)
                    Str.Read(Image, 0, Convert.ToInt32(Str.Length))
                    Str.Close()
                End If
            End If
            frmParent.Conn.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Checks the selections, loads staff, transactions and payroll items in one call, and flattens
    ''' them into PayrollDataset. It then binds a new PaySheetCR to that dataset and shows it in the
    ''' viewer.
    ''' </summary>
    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        Try
            If cmbPeriod.SelectedItem = "" Then
                MsgBox("Period must be selected", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            Dim MesgStr As String = "Department must be selected"
            If TransSource = "PaySlip" Then MesgStr = "Staff must be selected"
            If cmbDept.SelectedValue = "" Then
                MsgBox(MesgStr, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            ArrPeriod.Clear()
            If cmbPeriod.SelectedItem = "All Periods for the Year" Then
                ArrPeriod.Add("Jan")
                ArrPeriod.Add("Feb")
                ArrPeriod.Add("Mar")
                ArrPeriod.Add("Apr")
                ArrPeriod.Add("May")
                ArrPeriod.Add("Jun")
                ArrPeriod.Add("Jul")
                ArrPeriod.Add("Aug")
                ArrPeriod.Add("Sep")
                ArrPeriod.Add("Oct")
                ArrPeriod.Add("Nov")
                ArrPeriod.Add("Dec")
            Else
                ArrPeriod.Add(cmbPeriod.SelectedItem)
            End If

            ' Three statements are joined by ";" and sent in one LoadDataset call. The result
            ' tables follow statement order: 0 is Staff, 1 is StaffTransactions and 2 is
            ' PayrollItem.
            Dim Sql = " 04" & "select * from Staff where CompanyCode='" & frmParent.CoyCode & "'"
            If TransSource = "PaySheet" Then
                ' The synthetic "All" department drops the department filter, so every staff
                ' member of the company is loaded.
                If cmbDept.SelectedValue <> "All" Then
                    Sql &= " and Department='" & cmbDept.SelectedValue & "'"
                End If
            Else
                Sql &= " and StaffNo='" & cmbDept.SelectedValue & "'"
            End If
            Sql &= " order by Surname;"
            Sql &= " 04" & "select * from StaffTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                                "and AcctYear='" & frmParent.AcctYear & "'"
            ' For the whole year there is no PeriodNo filter, so all months of AcctYear arrive
            ' together. The per-period Select calls below split them apart again.
            If cmbPeriod.SelectedItem <> "All Periods for the Year" Then
                Sql &= " and PeriodNo='" & cmbPeriod.SelectedItem & "'"
            End If
            If cmbDept.SelectedValue <> "" Then
                If TransSource = "PaySlip" Then Sql &= " and StaffNo='" & cmbDept.SelectedValue & "'"
            End If
            Sql &= "; " & "04" & "select * from PayrollItem where CompanyCode='" & frmParent.CoyCode & "'"

            Dim DSData As DataSet = Nothing
            LoadDataset(Sql, DSData, "", "M")
            ' Only the transaction table is tested here. Staff members who have no transactions
            ' for a month are skipped later, inside the loop.
            If DSData.Tables(1).Rows.Count = 0 Then
                MsgBox("No record found for parameters selected", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            Dim PayNewDS As DataSet = New PayrollDataset
            Dim PaySheetTable As DataRow = Nothing
            Dim PayHeadTable As DataRow = Nothing
            Dim SelDTParent As DataRow() = Nothing
            Dim DTArrayE() As DataRow = Nothing
            Dim DTArrayD() As DataRow = Nothing
            ProgressBar1.Visible = True
            ' The bar's Maximum is the staff count, and Value is set to the loop index after each
            ' staff member. The last value reached is therefore count - 1.
            ProgressBar1.Maximum = DSData.Tables(0).Rows.Count
            Dim cnt As Integer = 0
            For a As Integer = 0 To DSData.Tables(0).Rows.Count - 1
                PaySheetTable = DSData.Tables(0).Rows(a)
                For b As Integer = 0 To ArrPeriod.Count - 1
                    SelDTParent = DSData.Tables(1).Select("StaffNo='" & PaySheetTable("StaffNo") & "' " & _
                                                          "and PeriodNo='" & ArrPeriod(b).ToString & "' " & _
                                                          "and PayItemType='Payment'", "SerialNo ASC")
                    Dim ER, DR, RowBlnk As Integer
                    ER = SelDTParent.GetUpperBound(0)
                    ' A staff/month pair with no Payment rows is skipped entirely, even if it has
                    ' deductions. No detail or head row is produced for it.
                    If SelDTParent.GetUpperBound(0) < 0 Then Continue For
                    DTArrayE = DSData.Tables(1).Select("StaffNo='" & PaySheetTable("StaffNo") & "' " & _
                                                          "and PeriodNo='" & ArrPeriod(b).ToString & "' " & _
                                                          "and PayItemType='Deduction'", "SerialNo ASC")
                    DR = DTArrayE.GetUpperBound(0)
                    ' RowBlnk is the larger of the two upper bounds, so enough rows exist for both
                    ' columns. For example, 3 payments (ER = 2) and 5 deductions (DR = 4) give
                    ' RowBlnk = 4. Five rows are added, earnings fill rows 0 to 2, deductions fill
                    ' rows 0 to 4, and rows 3 and 4 keep blank earning columns.
                    RowBlnk = ER
                    If DR > ER Then RowBlnk = DR
                    ' cnt is the index of the first row about to be added for this staff/month.
                    ' The two fill loops below address their rows as cnt + m.
                    cnt = PayNewDS.Tables("PaySheet").Rows.Count
                    ' Rows are created first with empty codes and zero amounts. Earnings and
                    ' deductions then share rows side by side, and the shorter list leaves blanks
                    ' rather than null fields.
                    For m As Integer = 0 To RowBlnk
                        PayHeadTable = PayNewDS.Tables("PaySheet").Rows.Add()
                        PayHeadTable.Item("StaffNo") = PaySheetTable("StaffNo")
                        PayHeadTable.Item("PeriodNo") = ArrPeriod(b).ToString
                        PayHeadTable.Item("EarnPayItemCode") = ""
                        PayHeadTable.Item("EarnPayItemDesc") = ""
                        PayHeadTable.Item("EarnAmount") = 0.0
                        PayHeadTable.Item("DedPayItemCode") = ""
                        PayHeadTable.Item("DedPayItemDesc") = ""
                        PayHeadTable.Item("DedAmount") = 0.0
                    Next

                    Dim SumEarn As Object = 0.0, SumDeduction As Object = 0.0
                    For m As Integer = 0 To SelDTParent.GetUpperBound(0)
                        PayHeadTable = PayNewDS.Tables("PaySheet").Rows(cnt + m)
                        Dim DESC As Object = SelDTParent(m)("PayItemCode")
                        ' The description comes from PayrollItem by code. When no item matches,
                        ' the code itself is shown as the description.
                        DTArrayD = DSData.Tables(2).Select("PayItemCode='" & DESC & "'")
                        If DTArrayD.GetUpperBound(0) >= 0 Then DESC = DTArrayD(0).Item("PayItemDesc")
                        PayHeadTable.Item("EarnPayItemCode") = SelDTParent(m)("PayItemCode")
                        PayHeadTable.Item("EarnPayItemDesc") = DESC
                        PayHeadTable.Item("EarnAmount") = SelDTParent(m)("TransAmount")
                        PayHeadTable.Item("PeriodNo") = ArrPeriod(b).ToString
                        ' SumEarn and SumDeduction are Objects, so += is a late-bound numeric
                        ' addition of the TransAmount values.
                        SumEarn += SelDTParent(m)("TransAmount")
                    Next
                    For m As Integer = 0 To DTArrayE.GetUpperBound(0)
                        PayHeadTable = PayNewDS.Tables("PaySheet").Rows(cnt + m)
                        Dim DESC As Object = DTArrayE(m)("PayItemCode")
                        ' Uses the same description lookup as the earnings loop, with the same
                        ' fallback to the code.
                        DTArrayD = DSData.Tables(2).Select("PayItemCode='" & DESC & "'")
                        If DTArrayD.GetUpperBound(0) >= 0 Then DESC = DTArrayD(0).Item("PayItemDesc")
                        PayHeadTable.Item("DedPayItemCode") = DTArrayE(m)("PayItemCode")
                        PayHeadTable.Item("DedPayItemDesc") = DESC
                        PayHeadTable.Item("DedAmount") = DTArrayE(m)("TransAmount")
                        PayHeadTable.Item("PeriodNo") = ArrPeriod(b).ToString
                        SumDeduction += DTArrayE(m)("TransAmount")
                    Next
                    Dim U As String = frmParent.CoyAddress & Environment.NewLine & PhoneNo
                    ' One head row is written per staff/month that has payments. It carries the
                    ' totals and matches its detail rows through StaffNo and PeriodNo.
                    PayHeadTable = PayNewDS.Tables("PaySheetHead").Rows.Add()
                    PayHeadTable.Item("CoyName") = frmParent.CoyName
                    PayHeadTable.Item("Address") = U
                    PayHeadTable.Item("CoyLogo") = Image
                    PayHeadTable.Item("StaffNo") = PaySheetTable("StaffNo")
                    PayHeadTable.Item("FullName") = (PaySheetTable("Surname") & " " & PaySheetTable("FirstName") & " " & PaySheetTable("OtherName"))
                    PayHeadTable.Item("Department") = PaySheetTable("Department")
                    PayHeadTable.Item("Designation") = PaySheetTable("Designation")
                    ' Dates are stored as preformatted text such as "05/Mar/1980" rather than as
                    ' date values.
                    PayHeadTable.Item("DateOfBirth") = Format(PaySheetTable("DateOfBirth"), "dd/MMM/yyyy")
                    PayHeadTable.Item("AppointDate") = Format(PaySheetTable("AppointDate"), "dd/MMM/yyyy")
                    ' Net pay is total earnings minus total deductions. For example, 1500 in
                    ' earnings and 400 in deductions give 1100.
                    PayHeadTable.Item("NetPay") = (SumEarn - SumDeduction)
                    PayHeadTable.Item("PeriodNo") = ArrPeriod(b).ToString
                    PayHeadTable.Item("PeriodLabel") = ("PAYSLIP FOR THE MONTH OF " & ArrPeriod(b).ToString & " ") & frmParent.AcctYear
                    Dim NetPayInWords As Object = ""
                    ' Convert writes the amount in words into NetPayInWords through its reference
                    ' parameter, using the base currency code.
                    NumberToWords.Convert((SumEarn - SumDeduction), NetPayInWords, frmParent.BaseCurrencyCode)
                    PayHeadTable.Item("NetPayInWords") = NetPayInWords
                Next
                ProgressBar1.Value = a
            Next
            ProgressBar1.Visible = False
            ' The previous report is released before the new one is created, so repeated Display
            ' clicks replace the report rather than stack them.
            ReleaseReport(CrystalReportViewer1, crpt)
            crpt = New PaySheetCR
            crpt.SetDataSource(PayNewDS)
            CrystalReportViewer1.ReportSource = crpt
            CrystalReportViewer1.Refresh()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub frmPaySheet_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the last report when the form closes, whichever way it is closed.
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub
End Class
