''' <summary>
''' Records monthly payroll payments and deductions for staff under a single transaction number,
''' where each grid row holds one staff member, one pay item and one amount. VarAction is the mode
''' that all the handlers share. Load and RetrieveData set it to "ADD" for an unused number or
''' "DELETE" for an existing one, Save changes "DELETE" to "MODIFY", and ClearControls empties it.
''' ManageData validates through CheckData, then opens three connections, each with its own
''' transaction. It deletes, checks the number or inserts rows as the mode requires, writes an audit
''' entry and commits all three. A non-empty mode is only ever set when the parent's
''' PAYPayrollMonthPayDeduct flag equals 1.
''' </summary>
Public Class frmMonthlyPayment


    ''' <summary>
    ''' VarAction holds "", "ADD", "DELETE" or "MODIFY"; Prefix is filled by
    ''' AutoVoucherNo.NextNumber and later passed back to ValidateVoucherNumber.
    ''' </summary>
    Public VarAction, Prefix
    Dim dr As DataRow
    ''' <summary>
    ''' This is the shared loop counter used by the grid loops in CheckData, AddData and ManageData;
    ''' each loop resets it before use.
    ''' </summary>
    Private i As Integer
    Private Sub frmMonthlyPayment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            FormProperties(Me)
            Me.DoubleBuffered = True
            ButtonImages("LookUp", Me.btnLookup)
            dgvMonthlyPayment.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
            tbrButtons.ImageList = frmParent.ImageList1

            ' The mode starts empty, so a user without the permission flag can still view data,
            ' but the toolbar refuses Save and Delete.
            VarAction = ""
            If frmParent.PAYPayrollMonthPayDeduct = 1 Then VarAction = "ADD" 'mdiform

            dtpTransDate.Format = DateTimePickerFormat.Custom
            dtpTransDate.CustomFormat = frmParent.Dateformat
            ' The system date is read from the parent's label text and converted implicitly to a
            ' date.
            dtpTransDate.Value = frmParent.lblSysDate.Text

            'Load Staff Combobox
            Dim TmpStr As Object, TmpDs As DataSet
            ' Only active staff of the current company are listed, and the display name is the
            ' surname, first name and other name joined with spaces.
            TmpStr = " 04select StaffNo,Surname +' '+ FirstName +' '+ OtherName as StaffName from Staff where CompanyCode='" & frmParent.CoyCode & "' and StaffStatus='Active' order by Surname"
            TmpDs = Nothing
            ' LoadDataset fills TmpDs through its ByRef argument, so TmpDs is only read after this
            ' call.
            LoadDataset(TmpStr, TmpDs, "", "M")
            clmStaff.DataSource = TmpDs.Tables(0)
            clmStaff.DisplayMember = "StaffName"
            clmStaff.ValueMember = "StaffNo"

            'Load Payroll Item (Income/Deduction  items)
            LoadDataSets.PayItem("Load", "Y")
            clmPayItem.DataSource = frmParent.PayItemDs.Tables(0)
            clmPayItem.DisplayMember = "PayItemDesc"
            clmPayItem.ValueMember = "PayItemCode"

            ' Proposes the next transaction number into txtTransNo.Text and sets Prefix.
            AutoVoucherNo.NextNumber("LastPayDeductNumber", "PayDeductPrefix", txtTransNo.Text, Prefix)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Sets ErrorInd to "Y" at the first failed check and stops there, and never clears it, so the
    ''' caller must pass an empty flag.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        Dim ErrMsg As String = ""
        If txtTransNo.Text = "" Then
            MsgBox("Transaction No cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y" : Exit Sub
        End If

        If dtpTransDate.Value > Now Then
            MsgBox("Transaction Date cannot be greater than Today")
            ' A future date is replaced with the current time before rejecting, so the user sees a
            ' valid value.
            Me.dtpTransDate.Value = Now : ErrorInd = "Y" : Exit Sub
        End If

        ErrMsg = ""
        ' GetPeriodNo reports through ErrMsg and ErrorInd whether the date fits a period of the
        ' current accounting year.
        PostVouchers.GetPeriodNo(frmParent.AcctYear, dtpTransDate.Text, "0", ErrMsg, ErrorInd)
        If ErrorInd = "Y" Then
            MsgBox(ErrMsg, MsgBoxStyle.Information, Me.Text) : Exit Sub
        End If

        ' Count - 2 skips the grid's trailing new-row placeholder; for example, three filled rows
        ' give a Count of 4, and the loop runs over rows 0 to 2.
        For i = 0 To dgvMonthlyPayment.Rows.Count - 2
            ' An unselected combo cell holds Nothing, which VB's late-bound comparison treats as
            ' equal to "".
            If dgvMonthlyPayment.Rows(i).Cells("clmStaff").Value = "" Then
                MsgBox("Staff must be selected on Row-> " & i + 1, MsgBoxStyle.Information, Me.Text) : ErrorInd = "Y" : Exit Sub
            End If
            If dgvMonthlyPayment.Rows(i).Cells("clmPayItem").Value = "" Then
                MsgBox("Payroll Item must be selected on Row-> " & i + 1, MsgBoxStyle.Information, Me.Text) : ErrorInd = "Y" : Exit Sub
            End If

            ' IsNumeric is checked first so that the CDbl call below cannot throw on text.
            If Not IsNumeric(dgvMonthlyPayment.Rows(i).Cells("clmAmount").Value) Then
                MsgBox("Amount must be numeric on Row-> " & i + 1, MsgBoxStyle.Information, Me.Text) : ErrorInd = "Y" : Exit Sub
            End If

            If CDbl(dgvMonthlyPayment.Rows(i).Cells("clmAmount").Value) <= 0 Then
                MsgBox("Amount must not be less than or equal to zero on Row-> " & i + 1, MsgBoxStyle.Information, Me.Text) : ErrorInd = "Y" : Exit Sub
            End If

        Next

    End Sub
    ''' <summary>
    ''' Inserts one MonthPayDeduct row per grid row by column position, so the order of values must
    ''' match the table's columns. It is only called from ManageData after the StockPost transaction
    ''' has been opened.
    ''' </summary>
    Private Sub AddData()
        'Add Master Data
        For i = 0 To dgvMonthlyPayment.Rows.Count - 2
            DBStockPostTransQuery("insert into MonthPayDeduct values('" & frmParent.CoyCode & "','" & frmParent.AcctYear & "', " & _
                                  "'" & txtTransNo.Text.Replace("'", "''") & "','" & dgvMonthlyPayment.Rows(i).Cells("clmPayItem").Value & "', " & _
                                  "'" & CDbl(dgvMonthlyPayment.Rows(i).Cells("clmAmount").Value) & "','" & _
                                  dtpTransDate.Text & "', " & _
                                  "'" & dgvMonthlyPayment.Rows(i).Cells("clmStaff").Value & "','" & Format(dtpTransDate.Value, "MMM") & "')")
        Next
    End Sub

    ''' <summary>
    ''' Removes every row under the current transaction number; ManageData uses it both for delete
    ''' and, before re-inserting, for modify.
    ''' </summary>
    Private Sub DeleteData()
        DBStockPostTransQuery("delete from MonthPayDeduct where CompanyCode='" & frmParent.CoyCode & "' " & _
                             "and AcctYear='" & frmParent.AcctYear & "' and TransNo='" & txtTransNo.Text.Replace("'", "''") & "'")
    End Sub
    ''' <summary>
    ''' txtTransNo is left untouched so that callers can reload or replace the number themselves.
    ''' </summary>
    Private Sub ClearControls()
        VarAction = ""
        Me.dtpTransDate.Value = frmParent.lblSysDate.Text
        Me.dgvMonthlyPayment.Rows.Clear()
    End Sub

    Private Sub txtTransNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTransNo.LostFocus
        Try
            If txtTransNo.Text = "" Then Exit Sub                       'SUB: RETRIEVE AND DISPLAY DATA
            ' Clearing first stops rows from a previously loaded number from mixing with the newly
            ' retrieved ones.
            ClearControls()
            RetrieveData()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtTransNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTransNo.TextChanged

    End Sub

    ''' <summary>
    ''' No stored rows means a new number, which becomes "ADD" for permitted users. Existing rows
    ''' need the permission flag and become "DELETE", which Save later turns into "MODIFY".
    ''' </summary>
    Private Sub RetrieveData()
        frmParent.DBIndex = 4
        Cx()
        frmParent.Conn.Open()
        DBSelect("select * from MonthPayDeduct where CompanyCode='" & frmParent.CoyCode & "' " & _
                             "and AcctYear='" & frmParent.AcctYear & "' and TransNo='" & txtTransNo.Text.Replace("'", "''") & "'")

        If frmParent.display.HasRows = False Then
            frmParent.Conn.Close()
            If frmParent.PAYPayrollMonthPayDeduct = 1 Then VarAction = "ADD"
        Else
            If frmParent.PAYPayrollMonthPayDeduct <> 1 Then
                frmParent.Conn.Close()
                MsgBox("User not authorised to do Month Payment / Deduction Enquiry", MsgBoxStyle.Information, Text)
                Exit Sub
            End If
            If frmParent.PAYPayrollMonthPayDeduct = 1 Then VarAction = "DELETE"

            While frmParent.display.Read = True
                ' Every row rewrites the date, so the last row read decides the value shown.
                dtpTransDate.Text = Format(frmParent.display("TransDate"), "dd/MMM/yyyy")
                ' The "Standard" format adds thousands separators and two decimals, for example
                ' 1234.5 becomes "1,234.50".
                dgvMonthlyPayment.Rows.Add(frmParent.display("StaffNo"), frmParent.display("PayItemCode"), Format(frmParent.display("TransAmount"), "Standard"))
            End While
            frmParent.Conn.Close()
        End If
    End Sub

    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            If frmParent.PAYPayrollMonthPayDeduct <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If

            ClearControls()
            txtTransNo.Text = ""
            frmMonthlyPaymentLK.Location = New System.Drawing.Point(400, 600)
            frmMonthlyPaymentLK.ShowDialog()
            ' Queries with whatever txtTransNo.Text holds once the lookup dialog has closed; an
            ' empty number returns no rows and the mode becomes "ADD".
            RetrieveData()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try

    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim selectedButton As System.Windows.Forms.ToolBarButton = e.Button
        ' Pushes any cell still being edited into the grid so that the checks and inserts read the
        ' typed values.
        CommitGridEdit(Me)
        If selectedButton.Equals(tbrSave) Or selectedButton.Equals(tbrDelete) Then
            If VarAction = "" Then
                MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        End If

        If selectedButton.Equals(tbrSave) Then
            ' A retrieved record sits in "DELETE" mode; saving it turns it into a modify, which
            ' deletes the stored rows and re-inserts the grid.
            If VarAction = "DELETE" Then VarAction = "MODIFY" 'FROM RETRIEVE
            ManageData()
        End If

        If selectedButton.Equals(tbrDelete) Then
            ' Only a record loaded through RetrieveData is in "DELETE" mode, so a new entry cannot
            ' be deleted.
            If VarAction <> "DELETE" Then
                MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Text) : Exit Sub
            Else
                ManageData()
            End If
        End If

        If selectedButton.Equals(tbrClose) Then Me.Close()
        If selectedButton.Equals(tbrNew) Then
            Try
                ClearControls()
                AutoVoucherNo.NextNumber("LastPayDeductNumber", "PayDeductPrefix", txtTransNo.Text, Prefix)
                ' RetrieveData sets the mode to "ADD" when the proposed number has no stored rows.
                RetrieveData()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If

    End Sub

    Private Sub ManageData()
        Try
            Dim ErrMsg As Object = "", ErrorInd As Object = "", myObject, TmpMsg, Response
            'Add or Modify
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                ErrMsg = ""
                ' CheckData's ByRef flag is ErrMsg here, so "Y" in ErrMsg means validation failed.
                CheckData(ErrMsg)
                If ErrMsg = "Y" Then Exit Sub
            End If

            If VarAction = "DELETE" Then
                Response = MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text)
                If Response = MsgBoxResult.Cancel Then Exit Sub
                'Check of Month end payroll for the payitem has been processed
                frmParent.DBIndex = 4
                ' Before a delete, each grid row's staff number is looked up in StaffTransactions
                ' under this source text; any match stops the delete.
                StockSelectCx()
                For i = 0 To dgvMonthlyPayment.Rows.Count - 2
                    frmParent.StockSelectConn.Open()
                    DBStockPostSelect("select StaffNo from StaffTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                    "and TransSource='Mothly PayDeduct' and StaffNo='" & dgvMonthlyPayment.Rows(i).Cells("clmStaff").Value & "'")
                    If frmParent.StockPostdisplay.HasRows Then
                        MsgBox("You can not " & VarAction & " this transaction as it has been processed as End of Month Payroll " & _
                               ". To Achieve this, you will need to first reverse " & _
                               "all the End of Month Payroll related to this transaction", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    End If
                    frmParent.StockSelectConn.Close()
                Next

            End If


            'Open Connection and Begin Transaction
            frmParent.DBIndex = 4
            ' The StockPost, Class and Aud connections each get their own transaction, and all
            ' three are committed or rolled back together further down.
            StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBStockPostTransactions()

            ClassSelectCx()
            frmParent.DBIndex = 1
            ClassCx()
            frmParent.ClassConn.Open()
            frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
            DBClassTransactions()

            AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBAudTransactions()

            ' For a modify, the old rows are removed inside the same transaction before AddData
            ' writes the edited grid back under the same number.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then DeleteData()

            If VarAction = "ADD" Then
                ErrMsg = ""
                ' Checks the proposed number for a new entry; on "Y", all three transactions are
                ' rolled back and closed before leaving.
                AutoVoucherNo.ValidateVoucherNumber("MonthPayDeduct", "TransNo", txtTransNo.Text, "LastPayDeductNumber", ErrMsg, Prefix, "Y", Me.Text, "Monthly Payments / Deductions", frmParent.MaxVoucherNo, 4, "No")
                If ErrMsg = "Y" Then
                    frmParent.StockTx.Rollback() : frmParent.ClassTx.Rollback() : frmParent.AudTx.Rollback()
                    frmParent.StockPostConn.Close() : frmParent.ClassConn.Close() : frmParent.AudConn.Close()
                    Exit Sub
                End If
            End If

            If VarAction = "ADD" Or VarAction = "MODIFY" Then AddData()

            'Begin Audit-------------------------
            myObject = ""
            TmpMsg = ""
            If VarAction = "ADD" Then myObject = "Created New Monthly Pay/Deduct"
            If VarAction = "MODIFY" Then myObject = "Modified Existing Monthly Pay/Deduct"
            If VarAction = "DELETE" Then myObject = "Deleted Existing Monthly Pay/Deduct"
            ' Slashes in the date become hyphens because "/" separates the fields of the audit
            ' message.
            TmpMsg = "TransNo=" & Me.txtTransNo.Text & "/TransDate=" & Me.dtpTransDate.Text.Replace("/", "-")
            For i = 0 To dgvMonthlyPayment.Rows.Count - 2
                TmpMsg = TmpMsg & "/---Staff Affected--- clmStaffNo=" & dgvMonthlyPayment.Rows(i).Cells("clmStaff").Value & "/PayItem=" & dgvMonthlyPayment.Rows(i).Cells("clmPayItem").Value & _
                        "/Amount=" & dgvMonthlyPayment.Rows(i).Cells("clmAmount").Value
            Next
            ' The audit entry is written before the commits, so it is only saved if the data
            ' change is saved too.
            AuditTransaction("Monthly Pay/Deduct", myObject, TmpMsg)
            'End Audit-------------------------

            frmParent.StockTx.Commit()
            frmParent.ClassTx.Commit()
            frmParent.AudTx.Commit()

            frmParent.StockPostConn.Close()
            frmParent.ClassConn.Close()
            frmParent.AudConn.Close()

            If VarAction = "ADD" Then MsgBox("Monthly Pay/Deduct with Trans No-> " & Me.txtTransNo.Text & " Added Successfully", MsgBoxStyle.Information, Text)
            If VarAction = "MODIFY" Then MsgBox("Monthly Pay/Deduct with Trans No-> " & Me.txtTransNo.Text & " Modified Successfully", MsgBoxStyle.Information, Text)
            If VarAction = "DELETE" Then MsgBox("Monthly Pay/Deduct with Trans No-> " & Me.txtTransNo.Text & " Deleted Successfully", MsgBoxStyle.Information, Text)
            ' Clearing empties the mode, so a further Save needs a fresh retrieve or New.
            ClearControls()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
            ' The nested Try keeps a rollback failure, such as a transaction that was never begun,
            ' from escaping the handler.
            Try
                frmParent.StockTx.Rollback() : frmParent.ClassTx.Rollback() : frmParent.AudTx.Rollback()
            Catch myex As Exception
                MsgBox(myex.Message, MsgBoxStyle.Information, Text)
            End Try

        End Try
    End Sub
End Class
