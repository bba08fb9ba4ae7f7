''' <summary>
''' Lets the user set up the accounting periods for one company and accounting year in a grid, then
''' replace the stored periods with the grid's rows. When the form loads, or when the year box loses
''' focus, RetrievePeriod fills the grid from PeriodDefinition. If no rows are found and the user
''' agrees, LoadGrid builds default rows from the chosen period type and PeriodCount instead.
''' Clicking a row copies it into the edit controls, and btnGridUpdate_Click writes them back to the
''' row whose index is the period number minus one. btnUpdate_Click deletes the year's stored rows
''' and inserts every grid row inside one audit transaction.
''' </summary>
Public Class frmPeriodDefinition
    ''' <summary>
    ''' Field used as the loop counter by both btnUpdate_Click and LoadGrid, so its value after
    ''' either loop is simply the last index reached.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Number of rows LoadGrid builds; txtYear_LostFocus sets it just before calling LoadGrid, to
    ''' 12 or to the count typed for "Others".
    ''' </summary>
    Public PeriodCount As Integer
    Private Sub frmPeriodDefinition_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            dtpStartDate.Format = DateTimePickerFormat.Custom
            dtpStartDate.CustomFormat = frmParent.Dateformat
            dtpEndDate.Format = DateTimePickerFormat.Custom
            dtpEndDate.CustomFormat = frmParent.Dateformat
            ' Both pickers start at the system date shown on the parent form; CDate parses that
            ' label text using the current culture.
            dtpStartDate.Value = CDate(frmParent.lblSysDate.Text)
            dtpEndDate.Value = CDate(frmParent.lblSysDate.Text)
            ' Stored periods are loaded only when the parent's year is something other than the
            ' literal "yyyy"; otherwise the grid stays empty until a year is entered.
            If frmParent.AcctYear <> "yyyy" Then
                txtYear.Text = frmParent.AcctYear
                RetrievePeriod()
                ' The period type is inferred from the stored row count: 12 rows select "12
                ' Months", and any other count, including 0, selects "Others" and shows that
                ' count, so 13 rows show 13. Visibility is set here because
                ' SelectionChangeCommitted does not fire for a selection made in code.
                If dgvPeriods.Rows.Count = 12 Then
                    cmbPeriodType.SelectedItem = "12 Months"
                Else
                    cmbPeriodType.SelectedItem = "Others"
                    txtNoOfPeriods.Text = dgvPeriods.Rows.Count
                    txtNoOfPeriods.Visible = True
                    lblNoOfPeriods.Visible = True
                End If
            End If
            cmbPeriodType.DropDownWidth = 50
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub RetrievePeriod()
        ' The connection is opened outside the Try, so Close runs only if Open succeeded.
        frmParent.DBIndex = 1
        DBCONN.Cx()
        frmParent.Conn.Open()
        Try
            ' Filters on the parent's AcctYear, not on txtYear; txtYear_LostFocus rejects a
            ' different year beforehand. Ordering by PeriodNo puts period n at row n-1, which
            ' btnGridUpdate_Click relies on.
            Call DBCONN.DBSelect("select * from PeriodDefinition where CompanyCode='" & frmParent.CoyCode & "' " &
                                 "and AcctYear=" & frmParent.AcctYear & " order by PeriodNo asc")
            ' Rows are appended without clearing the grid, so callers clear it first when
            ' reloading. Dates are formatted as dd/MMM/yyyy, the same text pattern used by
            ' LoadGrid and btnGridUpdate_Click.
            While frmParent.display.Read
                dgvPeriods.Rows.Add({frmParent.display("PeriodNo"), frmParent.display("Description"), _
                Format(frmParent.display("PeriodStart"), "dd/MMM/yyyy"), _
                 Format(frmParent.display("PeriodEnd"), "dd/MMM/yyyy")})
            End While
        Finally
            frmParent.Conn.Close()
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUpdate.Click
        Dim intYear As Integer
        ' TryParse guards the year that goes into the SQL; unlike txtYear_LostFocus, it does not
        ' require 4 digits.
        If Not Integer.TryParse(txtYear.Text, intYear) Then
            MsgBox("The accounting year must be numeric", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Try
            frmParent.DBIndex = 1
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction()
            DBCONN.DBAudTransactions()
            ' The year's stored rows are replaced wholesale by the grid rows; if any insert or the
            ' audit entry fails, the Catch block rolls back and the old rows remain.
            Call DBCONN.DBAudTransQuery("delete from PeriodDefinition where CompanyCode='" & frmParent.CoyCode & "' and AcctYear=" & intYear.ToString() & "")
            For i = 0 To dgvPeriods.Rows.Count - 1
                ' Values are inserted by position: company, year, period number, description,
                ' start, end. Single quotes in the description are doubled, so a'b is sent as
                ' a''b; dates go in as grid text such as 01/Feb/2024.
                Call DBCONN.DBAudTransQuery("insert into PeriodDefinition values('" & frmParent.CoyCode & "','" & intYear.ToString() & "', " & _
                                            "'" & dgvPeriods.Rows(i).Cells("clmPeriodNo").Value & "', " & _
                                            "'" & dgvPeriods.Rows(i).Cells("clmDesc").Value.replace("'", "''") & "', " & _
                                            "'" & dgvPeriods.Rows(i).Cells("clmStartDate").Value & "','" & _
                                            dgvPeriods.Rows(i).Cells("clmEndDate").Value & "')")
            Next
            Call AuditTransaction("Periods Definition", "Updated Periods Definition", "Updated Periods Definition")
            ' Commit comes after the audit entry, so both belong to the same transaction; Cx2 and
            ' InitialiseAccountPeriods run only after a successful commit.
            frmParent.AudTx.Commit()
            frmParent.AudConn.Close()
            DBCONN.Cx2()
            frmLogin.InitialiseAccountPeriods()
            MsgBox("Periods Dates Defined Successfully", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' The rollback has its own Try so that a failure there is reported and AudConn is
            ' still closed.
            Try
                frmParent.AudTx.Rollback()
            Catch Ex2 As Exception
                MsgBox(Ex2.Message, MsgBoxStyle.Information, Me.Text)
            End Try
            frmParent.AudConn.Close()
        End Try
    End Sub

    Private Sub txtYear_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtYear.LostFocus
        Try
            ' Each check below clears the year box and stops on failure, so the grid is rebuilt
            ' only for a value that passes them all; "99" is numeric but fails the 4-digit check.
            If Not IsNumeric(txtYear.Text) Then
                MsgBox("The accounting year must be numeric", MsgBoxStyle.Information, Me.Text)
                txtYear.Text = ""
                Exit Sub
            End If
            If Len(txtYear.Text) <> 4 Then
                MsgBox("The accounting year must be 4 digits", MsgBoxStyle.Information, Me.Text)
                txtYear.Text = ""
                Exit Sub
            End If
            If frmParent.AcctYear <> "yyyy" And frmParent.AcctYear <> txtYear.Text Then
                MsgBox("The accounting year must be the same with Current Loaded accounting year", MsgBoxStyle.Information, Me.Text)
                txtYear.Text = ""
                Exit Sub
            End If
            ' The period type must be chosen before the year because it decides how many default
            ' rows LoadGrid makes.
            If cmbPeriodType.SelectedItem = "" Then
                MsgBox("Please select period type", MsgBoxStyle.Information, Me.Text)
                txtYear.Text = ""
                Exit Sub
            End If
            If cmbPeriodType.SelectedItem = "Others" And Not IsNumeric(txtNoOfPeriods.Text) Then
                MsgBox("No of periods must be numeric", MsgBoxStyle.Information, Me.Text)
                txtYear.Text = ""
                Exit Sub
            End If
            ' Cleared first because both RetrievePeriod and LoadGrid append rows.
            dgvPeriods.Rows.Clear()
            If frmParent.AcctYear <> "yyyy" Then
                RetrievePeriod()
            End If
            ' Defaults are offered only when no stored rows were found; answering No leaves the
            ' grid empty.
            If dgvPeriods.Rows.Count = 0 Then
                Dim intAns As MsgBoxResult
                intAns = MsgBox("Records not found for Account Year-> " & txtYear.Text & ". Load System Default", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "LOAD PERIODS")
                If intAns = MsgBoxResult.Yes Then
                    If cmbPeriodType.SelectedItem = "12 Months" Then PeriodCount = 12
                    ' CInt converts the count already checked by IsNumeric; a fractional entry
                    ' such as 2.5 is rounded to 2.
                    If cmbPeriodType.SelectedItem = "Others" Then PeriodCount = CInt(txtNoOfPeriods.Text)
                    Call LoadGrid()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub txtYear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtYear.TextChanged

    End Sub

    Private Sub cmbPeriodType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPeriodType.SelectedIndexChanged

    End Sub

    Private Sub cmbPeriodType_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPeriodType.SelectionChangeCommitted
        ' Fires only on a user selection; the period-count box is shown only for "Others".
        If cmbPeriodType.SelectedItem = "Others" Then
            txtNoOfPeriods.Visible = True
            lblNoOfPeriods.Visible = True
        Else
            txtNoOfPeriods.Visible = False
            lblNoOfPeriods.Visible = False
        End If
    End Sub

    Private Sub LoadGrid()
        ' Period numbers run from 1 to PeriodCount, matching the row index plus one used by
        ' btnGridUpdate_Click.
        For i = 1 To PeriodCount
            Dim strPeriodName, strStartDate, strEndDate As String
            strPeriodName = "" : strStartDate = "" : strEndDate = ""
            If cmbPeriodType.SelectedItem = "12 Months" Then
                Select Case i
                    Case 1
                        strStartDate = "01/Jan/" & txtYear.Text : strEndDate = "31/Jan/" & txtYear.Text : strPeriodName = "January"
                    Case 2
                        strStartDate = "01/Feb/" & txtYear.Text
                        ' Any year divisible by 4 gets a 29-day February: 2024 Mod 4 = 0 gives
                        ' 29/Feb/2024, while 2023 gives 28/Feb/2023.
                        If CInt(txtYear.Text) Mod 4 = 0 Then
                            strEndDate = "29/Feb/" & txtYear.Text
                        Else
                            strEndDate = "28/Feb/" & txtYear.Text
                        End If
                        strPeriodName = "February"
                    Case 3
                        strStartDate = "01/Mar/" & txtYear.Text : strEndDate = "31/Mar/" & txtYear.Text : strPeriodName = "March"
                    Case 4
                        strStartDate = "01/Apr/" & txtYear.Text : strEndDate = "30/Apr/" & txtYear.Text : strPeriodName = "April"
                    Case 5
                        strStartDate = "01/May/" & txtYear.Text : strEndDate = "31/May/" & txtYear.Text : strPeriodName = "May"
                    Case 6
                        strStartDate = "01/Jun/" & txtYear.Text : strEndDate = "30/Jun/" & txtYear.Text : strPeriodName = "June"
                    Case 7
                        strStartDate = "01/Jul/" & txtYear.Text : strEndDate = "31/Jul/" & txtYear.Text : strPeriodName = "July"
                    Case 8
                        strStartDate = "01/Aug/" & txtYear.Text : strEndDate = "31/Aug/" & txtYear.Text : strPeriodName = "August"
                    Case 9
                        strStartDate = "01/Sep/" & txtYear.Text : strEndDate = "30/Sep/" & txtYear.Text : strPeriodName = "September"
                    Case 10
                        strStartDate = "01/Oct/" & txtYear.Text : strEndDate = "31/Oct/" & txtYear.Text : strPeriodName = "October"
                    Case 11
                        strStartDate = "01/Nov/" & txtYear.Text : strEndDate = "30/Nov/" & txtYear.Text : strPeriodName = "November"
                    Case 12
                        strStartDate = "01/Dec/" & txtYear.Text : strEndDate = "31/Dec/" & txtYear.Text : strPeriodName = "December"
                End Select
            Else
                ' For "Others", each row starts with a blank name and both dates on 1 January of
                ' the year; the user then sets each row through the edit controls.
                strStartDate = "01/Jan/" & txtYear.Text
                strEndDate = "01/Jan/" & txtYear.Text
            End If
            dgvPeriods.Rows.Add({i, strPeriodName, strStartDate, strEndDate})
        Next
    End Sub


    Private Sub dgvPeriods_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPeriods.CellContentClick
        ' Copies the current row's four cells into the edit controls; the date text in the cells
        ' is converted to DateTime when assigned to the pickers.
        lblPeriodNo.Text = dgvPeriods.Rows(dgvPeriods.CurrentRow.Index).Cells(0).Value
        txtDescription.Text = dgvPeriods.Rows(dgvPeriods.CurrentRow.Index).Cells(1).Value
        dtpStartDate.Value = dgvPeriods.Rows(dgvPeriods.CurrentRow.Index).Cells(2).Value
        dtpEndDate.Value = dgvPeriods.Rows(dgvPeriods.CurrentRow.Index).Cells(3).Value
    End Sub

    Private Sub btnGridUpdate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGridUpdate.Click
        Try
            ' The row index is the period number minus one, so period 3 writes row 2; a blank,
            ' non-numeric or out-of-range number raises an exception that the Catch block shows.
            dgvPeriods.Rows(CInt(lblPeriodNo.Text) - 1).Cells(0).Value = lblPeriodNo.Text
            dgvPeriods.Rows(CInt(lblPeriodNo.Text) - 1).Cells(1).Value = txtDescription.Text
            ' Dates are written back as dd/MMM/yyyy, the same pattern used when rows are loaded or
            ' generated.
            dgvPeriods.Rows(CInt(lblPeriodNo.Text) - 1).Cells(2).Value = Format(dtpStartDate.Value, "dd/MMM/yyyy")
            dgvPeriods.Rows(CInt(lblPeriodNo.Text) - 1).Cells(3).Value = Format(dtpEndDate.Value, "dd/MMM/yyyy")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub txtNoOfPeriods_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNoOfPeriods.TextChanged

    End Sub
End Class
