' The form collects invoice line items in a grid and, on save, writes one invoice per student in
' ArrStudentNo, using the class and term the caller sets in the public fields. When the parent's
' PostStudentInvRec setting is "Yes", load widens the layout and binds a receivables combo and a
' per-row sales account column to GL account lists; otherwise both are hidden. Row validation
' computes each line amount and calls CalculateTotals, which renumbers rows and sums the total.
' Saving runs CheckData first, then for each student opens audit, main and GL transactions,
' allocates a free invoice number, inserts header and item rows, runs postings and commits all
' three.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Public Class frmStudentInvoiceItems
    ''' <summary>
    ''' i and j are class-level loop counters. CalculateTotals, CheckData and the save loop all
    ''' reuse i, and the save loop uses j for the current student.
    ''' </summary>
    Dim i, j As Integer
    ''' <summary>
    ''' Base-currency GL accounts bound to clmSalesAcct, plus a blank row and a "New" row. It is
    ''' rebuilt on load and again after a new account is added from the grid.
    ''' </summary>
    Public GLAccountDs As DataSet
    ''' <summary>
    ''' StudentClass and StudentTerm go into every invoice header, posting and activity record.
    ''' StudentClassName is only used in the success message. ClearScreen resets all three to "".
    ''' </summary>
    Public StudentClass As Object
    Public StudentClassName As Object
    Public StudentTerm As Object
    ''' <summary>
    ''' One invoice is generated per entry. ArrStudentName is read at the same index j during
    ''' posting, so it must hold at least as many entries, in matching order.
    ''' </summary>
    Public ArrStudentNo As New ArrayList
    Public ArrStudentName As New ArrayList
    Private Sub frmStudentInvoiceItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call formProperties(Me)
            Me.DoubleBuffered = True
            tbrButtons.ImageList = frmParent.ImageList1
            ' Both pickers use the parent's date format, so the Text values written into the SQL
            ' and passed to GetPeriodNo follow that format.
            dtpInvoiceDate.Format = DateTimePickerFormat.Custom
            dtpInvoiceDate.CustomFormat = frmParent.Dateformat
            dtpDueDate.Format = DateTimePickerFormat.Custom
            dtpDueDate.CustomFormat = frmParent.Dateformat
            dgvInvoice.Rows.Clear()
            ' Only the exact value "Yes" turns on GL posting. Each branch sets its own form width
            ' and control positions to suit the columns it shows.
            If frmParent.PostStudentInvRec = "Yes" Then
                Me.Size = New Size(845, 530)
                dgvInvoice.Size = New Size(816, 358)
                txtInvoiceAmount.Location = New Point(673, 463)
                lblInvoiceAmount.Location = New Point(565, 466)
                CmbReceivables.Visible = True
                lblReceivables.Visible = True
                clmSalesAcct.Visible = True
                Call LoadDataSets.GLAccounts(frmParent.BaseCurrencyCode, "Load", "", "N")
                Dim strglcode As Object = " 02select AcctCode,AcctName,CurrencyCode from GLAccounts where CompanyCode='" & frmParent.CoyCode & "' and CurrencyCode='" & frmParent.BaseCurrencyCode & "' order by AcctName asc"
                Dim ds As DataSet = Nothing
                Call DBCONN.LoadDataset(strglcode, ds, "", "M")
                GLAccountDs = ds
                Dim myRow As DataRow
                ' Two extra rows are appended. One has an empty code and a single-space name, so
                ' it sorts first as the blank choice. The other has code "New" and a name with a
                ' leading space, so it sorts directly after the blank row and ahead of real
                ' account names.
                myRow = GLAccountDs.Tables(0).Rows.Add
                myRow("AcctCode") = ""
                myRow("AcctName") = " "

                myRow = GLAccountDs.Tables(0).Rows.Add

                myRow("AcctCode") = "New"
                myRow("AcctName") = " --New GL Account--"
                GLAccountDs.Tables(0).DefaultView.Sort = "AcctName"
                CmbReceivables.DataSource = Nothing
                clmSalesAcct.DataSource = Nothing
                ' The receivables combo binds to the parent's GLDs table, not to GLAccountDs, so
                ' the grid column and the combo draw on different tables.
                CmbReceivables.DataSource = frmParent.GLDs.Tables(0)
                CmbReceivables.DisplayMember = "AcctName"
                CmbReceivables.ValueMember = "AcctCode"
                clmSalesAcct.DataSource = GLAccountDs.Tables(0)
                clmSalesAcct.DisplayMember = "AcctName"
                clmSalesAcct.ValueMember = "AcctCode"
                ' Starting on "" leaves no receivables account chosen, so CheckData will insist on
                ' one before saving.
                CmbReceivables.SelectedValue = ""
            Else
                Me.Size = New Size(595, 530)
                dgvInvoice.Size = New Size(551, 358)
                txtInvoiceAmount.Location = New Point(419, 460)
                lblInvoiceAmount.Location = New Point(311, 463)
                CmbReceivables.Visible = False
                lblReceivables.Visible = False
                clmSalesAcct.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub

    Private Sub dgvInvoice_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvInvoice.CellContentClick

    End Sub

    Private Sub dgvInvoice_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvInvoice.DataError
        ' The framework message is matched word for word. An unlisted combo value is added to the
        ' items only for unbound columns. For bound columns such as clmSalesAcct, the error is
        ' simply suppressed and the value stays. Any other grid error is shown to the user.
        If e.Exception.Message = "DataGridViewComboBoxCell value is not valid." Then
            Dim value As Object = Me.dgvInvoice.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If Not CType(Me.dgvInvoice.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Contains(value) Then
                If CType(Me.dgvInvoice.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).DataSource Is Nothing Then CType(Me.dgvInvoice.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Add(value)
                e.ThrowException = False
            End If
        Else
            MsgBox(e.Exception.Message, MsgBoxStyle.Information, "Data Input Error")
        End If
    End Sub

    Private Sub dgvInvoice_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvInvoice.EditingControlShowing
        ' Index 2 is clmSalesAcct, going by the column order in AddRange. Each edit wires the
        ' commit handler to the editing combo shown (Mono shows a new one per cell); removing it
        ' first keeps a reused combo from stacking a second handler.
        If (Me.dgvInvoice.CurrentCell.ColumnIndex = 2) Then
            Dim cmb As ComboBox = TryCast(e.Control, ComboBox)
            If (Not cmb Is Nothing) Then
                RemoveHandler cmb.SelectionChangeCommitted, AddressOf clmSalesAcct_SelectionChangeCommitted
                AddHandler cmb.SelectionChangeCommitted, AddressOf clmSalesAcct_SelectionChangeCommitted
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles a committed pick in the sales account editing combo. A real account code detaches
    ''' the handler. "New" opens the GL account dialog, reloads the list and selects the account the
    ''' dialog returns.
    ''' </summary>
    Private Sub clmSalesAcct_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
        If (Me.dgvInvoice.CurrentCell.ColumnIndex = 2) Then
            Dim cbo As ComboBox = TryCast(sender, ComboBox)
            If (cbo Is Nothing) Then
                Return
            End If
            ' With late binding, a Nothing SelectedValue compares equal to "", so a blank pick
            ' skips straight to detaching the handler.
            If cbo.SelectedValue <> "" Then
                If cbo.SelectedValue = "New" Then
                    ' Adding accounts needs the parent's GL account data-entry flag to be exactly
                    ' 1. Otherwise the cell falls back to the blank row.
                    If frmParent.GLTrAcctMgtManGlAcctsDAT <> 1 Then
                        MsgBox("User not authorised to do Data Entry", MsgBoxStyle.Information, Me.Text)
                        cbo.SelectedValue = ""
                        Return
                    End If
                    ' ComboBoxReturnedValue is read once the dialog returns. Clearing it first
                    ' stops a code left from an earlier dialog from being selected.
                    frmParent.ComboBoxReturnedValue = ""
                    frmGLAccounts.Close()
                    frmGLAccounts.AddItem = "Y"
                    frmGLAccounts.AddItemCurrencyCode = frmParent.BaseCurrencyCode
                    frmGLAccounts.ShowDialog()
                    ' The same base-currency query as on load is rerun, so an account added in the
                    ' dialog shows up in the list.
                    Dim strglcode As Object = " 02select AcctCode,AcctName,CurrencyCode from GLAccounts where CompanyCode='" & frmParent.CoyCode & "' and CurrencyCode='" & frmParent.BaseCurrencyCode & "' order by AcctName asc"
                    Dim ds1 As DataSet = Nothing
                    Call DBCONN.LoadDataset(strglcode, ds1, "", "M")
                    GLAccountDs = ds1
                    Dim myRow As DataRow
                    myRow = GLAccountDs.Tables(0).Rows.Add
                    myRow("AcctCode") = ""
                    myRow("AcctName") = " "

                    myRow = GLAccountDs.Tables(0).Rows.Add

                    myRow("AcctCode") = "New"
                    myRow("AcctName") = " --New GL Account--"
                    GLAccountDs.Tables(0).DefaultView.Sort = "AcctName"
                    clmSalesAcct.DataSource = GLAccountDs.Tables(0)
                    clmSalesAcct.DisplayMember = "AcctName"
                    clmSalesAcct.ValueMember = "AcctCode"
                    ' The editing combo is rebound as well as the column, so the cell being edited
                    ' can select the new code straight away.
                    cbo.DataSource = GLAccountDs.Tables(0)
                    cbo.SelectedValue = frmParent.ComboBoxReturnedValue
                    ' Returning here keeps this handler on the combo, so the next pick on the
                    ' same combo is still handled.
                    If cbo.SelectedValue = "" Then Return
                End If
            End If
            ' Once a pick is complete the handler is removed. EditingControlShowing attaches it
            ' again the next time a sales account cell is edited.
            RemoveHandler cbo.SelectionChangeCommitted, AddressOf clmSalesAcct_SelectionChangeCommitted
        End If
    End Sub

    Private Sub dgvInvoice_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvInvoice.RowValidating
        Try
            ' EndEdit commits any text still in the editor, so the checks below read the typed
            ' values.
            dgvInvoice.EndEdit()
            ' An empty quantity or unit cost becomes 0, so a row with only a description validates
            ' with an amount of 0.
            If dgvInvoice.CurrentRow.Cells("clmQty").Value = Nothing Then dgvInvoice.CurrentRow.Cells("clmQty").Value = 0
            If dgvInvoice.CurrentRow.Cells("clmUnitCost").Value = Nothing Then dgvInvoice.CurrentRow.Cells("clmUnitCost").Value = 0


            ' A non-numeric value is blanked and e.Cancel keeps focus on the row until it is
            ' corrected.
            If Not IsNumeric(dgvInvoice.CurrentRow.Cells("clmQty").Value) Then
                dgvInvoice.CurrentRow.Cells("clmQty").Value = ""
                MsgBox("Item Quantity must be numeric")
                dgvInvoice.CurrentRow.Cells("clmQty").ErrorText = "Item Quantity must be numeric"
                e.Cancel = True
                Exit Sub
            End If
            If Not IsNumeric(dgvInvoice.CurrentRow.Cells("clmUnitCost").Value) Then
                dgvInvoice.CurrentRow.Cells("clmUnitCost").Value = ""
                MsgBox("Item Unit Cost must be numeric")
                dgvInvoice.CurrentRow.Cells("clmUnitCost").ErrorText = "Item Unit Cost must be numeric"
                e.Cancel = True
                Exit Sub
            End If
            ' Amount is quantity times unit cost in "Standard" format. For example, 3 and 1250.5
            ' give "3,751.50". Quantity and unit cost are then stored as formatted text too, such
            ' as "3.00", and later code converts them back with CDbl.
            dgvInvoice.CurrentRow.Cells("clmAmount").Value = Format(CDbl(dgvInvoice.CurrentRow.Cells("clmQty").Value) * CDbl(dgvInvoice.CurrentRow.Cells("clmUnitCost").Value), "Standard")
            dgvInvoice.CurrentRow.Cells("clmQty").Value = Format(dgvInvoice.CurrentRow.Cells("clmQty").Value, "Standard")
            dgvInvoice.CurrentRow.Cells("clmUnitCost").Value = Format(dgvInvoice.CurrentRow.Cells("clmUnitCost").Value, "Standard")
            dgvInvoice.CurrentRow.Cells("clmAmount").Value = Format(dgvInvoice.CurrentRow.Cells("clmAmount").Value, "Standard")
            dgvInvoice.CurrentRow.Cells("clmDesc").ErrorText = ""
            dgvInvoice.CurrentRow.Cells("clmQty").ErrorText = ""
            dgvInvoice.CurrentRow.Cells("clmUnitCost").ErrorText = ""

            ' Totals and serial numbers are refreshed after every validated row.
            Call CalculateTotals()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgvInvoice_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvInvoice.UserDeletedRow
        Call CalculateTotals()
    End Sub

    Private Sub dgvInvoice_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvInvoice.UserDeletingRow
        Dim strmsg As Object
        Dim InputFromMsg As Object
        If e.Row.IsNewRow = False Then
            strmsg = "Are you sure you want to Remove Invoice Item from List?"
            ' 292 is vbYesNo + vbQuestion + vbDefaultButton2, so No is the default button and
            ' answering No keeps the row.
            InputFromMsg = MsgBox(strmsg, 292)
            If InputFromMsg = vbNo Then e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Loops only to Count - 2 so the grid's trailing new-entry row is left out. Each counted row
    ''' gets clmSN = position + 1, and the saved item SN values come from here. Amounts are summed
    ''' from their formatted text. For example, "3,751.50" and "200.00" give "3,951.50".
    ''' </summary>
    Private Sub CalculateTotals()
        txtInvoiceAmount.Text = 0
        For i = 0 To dgvInvoice.Rows.Count - 2
            dgvInvoice.Rows(i).Cells("clmSN").Value = i + 1
            txtInvoiceAmount.Text = CDbl(txtInvoiceAmount.Text) + CDbl(dgvInvoice.Rows(i).Cells("clmAmount").Value)
        Next
        txtInvoiceAmount.Text = Format(txtInvoiceAmount.Text, "Standard")
    End Sub

    Private Sub txtSalesTax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Call CalculateTotals()

    End Sub

    Private Sub txtSalesTax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' ErrorInd is passed by reference and set to "Y" at the first failed check. The caller must
    ''' clear it beforehand and treat anything other than "Y" as passing.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        ' A count of 1 or less means only the new-entry row exists, so there are no items.
        If (dgvInvoice.Rows.Count - 2) < 0 Then
            MsgBox("There are no items in the Invoice List", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        ' A future invoice date is reset to now, and the save is still refused.
        If dtpInvoiceDate.Value > Now Then
            MsgBox("Invoice Date cannot be greater than Today")
            dtpInvoiceDate.Value = Now
            ErrorInd = "Y"
            Exit Sub
        End If
        Dim Reason As String

        Reason = ""
        For i = 0 To dgvInvoice.Rows.Count - 2
            If frmParent.PostStudentInvRec = "Yes" Then
                If CmbReceivables.SelectedValue = "" Then
                    MsgBox("Please select Receivables Account to Debit", MsgBoxStyle.Information, Me.Text)
                    ErrorInd = "Y"
                    Exit Sub
                End If
                ' A cell never edited holds Nothing, which equals "" here, so it is reported as
                ' blank.
                If dgvInvoice.Rows(i).Cells("clmSalesAcct").Value = "" Then
                    MsgBox("Sales Account to Credit on Row-> " & (i + 1) & " must not be blank", MsgBoxStyle.Information, Me.Text)
                    ErrorInd = "Y"
                    Exit Sub
                End If
            End If
            If dgvInvoice.Rows(i).Cells("clmDesc").Value = "" Then
                MsgBox("Item Description on Row-> " & (i + 1) & " must not be blank", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
        Next
        If frmParent.PostStudentInvRec = "Yes" Then
            ' The period check runs only when posting to GL. GetPeriodNo receives the invoice date
            ' text and the account year, and the Reason it fills in is shown when ErrorInd comes
            ' back "Y".
            Call GetPeriodNo(frmParent.AcctYear, dtpInvoiceDate.Text, "0", Reason, ErrorInd)
            If ErrorInd = "Y" Then
                MsgBox(Reason, MsgBoxStyle.Information, Me.Text)
            Else
            End If
        Else
        End If
    End Sub
    ''' <summary>
    ''' Resets the grid, the student list, the class and term fields and the total after a
    ''' successful save.
    ''' </summary>
    Private Sub ClearScreen()
        dgvInvoice.Rows.Clear()
        ArrStudentNo.Clear()
        StudentClass = ""
        StudentClassName = ""
        StudentTerm = ""
        txtInvoiceAmount.Text = 0
    End Sub

    Private Sub CmbReceivables_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbReceivables.SelectedIndexChanged

    End Sub

    Private Sub CmbReceivables_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbReceivables.SelectionChangeCommitted
        ' Choosing "New" hands the combo to AutoAddCodes.GLAccounts. A non-empty Result it returns
        ' is shown as a message.
        If CmbReceivables.SelectedValue = "New" Then
            Dim Result As Object = ""
            Call AutoAddCodes.GLAccounts(CmbReceivables, Result, frmParent.BaseCurrencyCode, "", "")
            If Result <> "" Then
                MsgBox(Result, MsgBoxStyle.Information, Me.Text)
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces the grid with the company's stored item list, ordered by SN. The sales account is
    ''' left blank and each amount is Qty times UnitCost.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            dgvInvoice.Rows.Clear()
            ' Throughout this form, each connection helper is called right after DBIndex is set: 6
            ' before the main connection, 2 before GL, 1 before audit.
            frmParent.DBIndex = 6
            Call DBCONN.Cx()
            frmParent.Conn.Open()
            Dim Str As Object
            Str = "select * from InvoiceListFormat where CompanyCode='" & frmParent.CoyCode & "' order by SN"
            Call DBSelect(Str)
            ' Rows are added until Read returns False. The array order (SN, description, sales
            ' account, quantity, unit cost, amount) puts the sales account at index 2.
            Do Until frmParent.display.Read() <> True
                dgvInvoice.Rows.Add(New Object() {frmParent.display.Item("SN"), frmParent.display.Item("ItemDesc"), "", Format(frmParent.display.Item("Qty"), "Standard"), Format(frmParent.display.Item("UnitCost"), "Standard"), Format(frmParent.display.Item("Qty") * frmParent.display.Item("UnitCost"), "Standard")})
            Loop
            frmParent.Conn.Close()
            ' CalculateTotals renumbers SN from 1, whatever SN values were stored.
            Call CalculateTotals()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        ' Any in-progress cell edit is committed first, so the button acts on the grid as it
        ' appears.
        Call CommitGridEdit(Me)
        Dim Sqlstring, ErrorInd, InvoiceNo, sqlstring2 As Object

        Dim LastInvNo As Integer

        Dim TransHdr, Description, StudentReadCount As Object
        Dim newRow As DataRow
        Dim prefix As Object
        With e.Button
            If .Equals(tbrSave) Then
                ' Saving needs the school invoice permission flag to be exactly 1.
                If frmParent.SchoolSchoolInvoiceDAT <> 1 Then
                    MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                    Exit Sub
                End If
                ErrorInd = ""
                Call CheckData(ErrorInd)
                If ErrorInd = "Y" Then Exit Sub
                frmParent.DBIndex = 6
                ' Conn2 is prepared once, before the loop, and opened and closed around each
                ' invoice-number lookup. It runs outside the three transactions.
                Call DBCONN.Cx2()
                frmParent.DBIndex = 2
                Call DBCONN.GLSelectCx()
                sqlstring2 = ""
                StudentReadCount = 0
                Try
                    For j = 0 To ArrStudentNo.Count - 1
                        '********************************************
                        'Carry out Audit Transactions First
                        frmParent.DBIndex = 1
                        ' Each student gets a fresh audit transaction, then main, then GL, and all
                        ' three are committed together at the end of the iteration.
                        Call AudCx()
                        frmParent.AudConn.Open()
                        frmParent.AudTx = frmParent.AudConn.BeginTransaction
                        Call DBAudTransactions()

                        frmParent.DBIndex = 6
                        Call Cx()
                        frmParent.Conn.Open()
                        frmParent.Tx = frmParent.Conn.BeginTransaction
                        Call DBTransactions()
                        frmParent.DBIndex = 2
                        Call GLPostCx()
                        frmParent.GLPostConn.Open()
                        frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
                        Call DBGLPostTransactions()
                        InvoiceNo = ""
                        LastInvNo = 0
                        prefix = ""

                        ' Without an InvoiceParameters row for the company, the three open
                        ' transactions are rolled back and the save stops.
                        frmParent.Conn2.Open()
                        sqlstring2 = "select * from InvoiceParameters where CompanyCode='" & frmParent.CoyCode & "'"
                        Call DBSelect2(sqlstring2)
                        If frmParent.display2.Read() = True Then
                            LastInvNo = frmParent.display2.Item("LastInvNo")
                            prefix = frmParent.display2.Item("InvPrefix")
                            frmParent.Conn2.Close()
                        Else
                            MsgBox("There are no records in the Invoice Parameter Table", MsgBoxStyle.Information, Me.Text)
                            frmParent.Conn2.Close()
                            frmParent.AudTx.Rollback() : frmParent.Tx.Rollback() : frmParent.GLTx.Rollback()
                            frmParent.AudConn.Close() : frmParent.Conn.Close() : frmParent.GLPostConn.Close()
                            Exit Sub
                        End If
                        ' The number is LastInvNo + 1, zero-padded to eight digits after the
                        ' prefix. For example, prefix "INV" with 41 gives "INV00000042". If that
                        ' number already exists, the counter is advanced on Conn2, outside the
                        ' transactions, and the next number is tried.
                        Do
                            LastInvNo = LastInvNo + 1
                            InvoiceNo = prefix & (LastInvNo.ToString("D8"))
                            frmParent.Conn2.Open()
                            sqlstring2 = "select * from StudentInvoice where CompanyCode='" & frmParent.CoyCode & "' " & _
                            "and InvoiceNo='" & Replace(Convert.ToString(InvoiceNo), "'", "''") & "'"
                            Call DBSelect2(sqlstring2)
                            If frmParent.display2.Read() = True Then
                                With frmParent.tabledata
                                    .CommandText = "update InvoiceParameters set LastInvNo='" & LastInvNo & "' " & _
                                                    "where CompanyCode='" & frmParent.CoyCode & "'"
                                    .ExecuteNonQuery()
                                End With
                                frmParent.Conn2.Close()
                            Else
                                Exit Do
                            End If
                        Loop
                        frmParent.Conn2.Close()
                        ' The final counter is written inside the main transaction, so it commits
                        ' or rolls back with this invoice.
                        Call DBTransQuery("update InvoiceParameters set LastInvNo='" & LastInvNo & "' " & _
                                    "where CompanyCode='" & frmParent.CoyCode & "'")

                        ' The header row carries SN '0', the fixed description 'Student Invoice'
                        ' and the grid total. The item rows inserted below carry the grid SN
                        ' values.
                        Call DBTransQuery("insert into StudentInvoice(CompanyCode,FinishedPayment,InvoiceNo, StudentNo,SudentClass,Term,AcademicSession,SN,ItemDesc,InvoiceDate,DueDate, TransAmount) values('" & frmParent.CoyCode & "','N','" & Replace(Convert.ToString(InvoiceNo), "'", "''") & "', " & _
                                     "'" & Replace(Convert.ToString(ArrStudentNo(j)), "'", "''") & "','" & Replace(Convert.ToString(StudentClass), "'", "''") & "','" & Replace(Convert.ToString(StudentTerm), "'", "''") & "', " & _
                                     "'" & Replace(Convert.ToString(frmParent.AcademicSession), "'", "''") & "','0','Student Invoice','" & Replace(dtpInvoiceDate.Text, "'", "''") & "', " & _
                                     "'" & Replace(dtpDueDate.Text, "'", "''") & "','" & CDbl(txtInvoiceAmount.Text) & "')")
                        ' A fresh dataset is built for each student. It carries every item's sales
                        ' account and amount to InitialisePostings.StudentInvoice.
                        InitialisePostings.ds = New DataSet
                        InitialisePostings.ds.Tables.Clear()
                        Dim dt As New DataTable("StudentInvoice")
                        dt.Columns.Add("SN")
                        dt.Columns.Add("ItemDesc")
                        dt.Columns.Add("SalesAcct")
                        dt.Columns.Add("ItemAmount")
                        InitialisePostings.ds.Tables.Add(dt)
                        For i = 0 To dgvInvoice.Rows.Count - 2
                            Call DBTransQuery("insert into StudentInvoice(CompanyCode,InvoiceNo,SN,ItemDesc, Qty,UnitCost,TransAmount) values('" & frmParent.CoyCode & "','" & Replace(Convert.ToString(InvoiceNo), "'", "''") & "', " & _
                                     "'" & CInt(dgvInvoice.Rows(i).Cells("clmSN").Value) & "','" & Replace(Convert.ToString(dgvInvoice.Rows(i).Cells("clmDesc").Value), "'", "''") & "', " & _
                                     "'" & CDbl(dgvInvoice.Rows(i).Cells("clmQty").Value) & "', " & _
                                     "'" & CDbl(dgvInvoice.Rows(i).Cells("clmUnitCost").Value) & "', " & _
                                     "'" & CDbl(dgvInvoice.Rows(i).Cells("clmAmount").Value) & "')")
                            newRow = InitialisePostings.ds.Tables("StudentInvoice").Rows.Add
                            newRow("SN") = dgvInvoice.Rows(i).Cells("clmSN").Value
                            newRow("ItemDesc") = dgvInvoice.Rows(i).Cells("clmDesc").Value.Replace("'", "''")
                            newRow("SalesAcct") = dgvInvoice.Rows(i).Cells("clmSalesAcct").Value
                            newRow("ItemAmount") = CDbl(dgvInvoice.Rows(i).Cells("clmAmount").Value)
                        Next i
                        'Audit Student Activity Transaction
                        Call StudentActivities("ADD", ArrStudentNo(j).ToString, dtpInvoiceDate.Text, frmParent.AcademicSession, StudentClass, StudentTerm, "Sudent Invoice", "Student Invoice", InvoiceNo)
                        ErrorInd = ""
                        Sqlstring = ""
                        ' Postings receive the total, the date, the student, the base currency
                        ' with rate 1.0, the posting flag and the receivables code. An ErrorInd of
                        ' "Y" returns its message in Sqlstring and rolls back all three
                        ' transactions.
                        Call InitialisePostings.StudentInvoice("ADD", Sqlstring, ErrorInd, InvoiceNo, "Student Invoice", CDbl(txtInvoiceAmount.Text), dtpInvoiceDate.Text, ArrStudentNo(j).ToString, ArrStudentName(j).ToString, frmParent.AcademicSession, StudentClass, StudentTerm, frmParent.BaseCurrencyCode, 1.0, frmParent.PostStudentInvRec, CmbReceivables.SelectedValue)
                        If ErrorInd = "Y" Then
                            MsgBox(Sqlstring, MsgBoxStyle.Information, Me.Text)
                            frmParent.AudTx.Rollback() : frmParent.Tx.Rollback() : frmParent.GLTx.Rollback()
                            frmParent.AudConn.Close() : frmParent.Conn.Close() : frmParent.GLPostConn.Close()
                            Exit Sub
                        End If
                        ' Counts the students whose invoices got past posting. The final message
                        ' reports this count.
                        StudentReadCount = StudentReadCount + 1

                        '***************************************************
                        '***************************************************
                        'Student Invoice Transaction Audit
                        Description = "Created Student Invoice"
                        TransHdr = ""
                        ' The audit text joins the dates, the receivables code and every item's
                        ' fields, separated by "/".
                        TransHdr = "InvoiceDate=" & dtpInvoiceDate.Text & "/DueDate=" & dtpDueDate.Text & "/Receivables=" & CmbReceivables.SelectedValue
                        For i = 0 To dgvInvoice.Rows.Count - 2
                            TransHdr = TransHdr & "/---Items Created--- Desc=" & dgvInvoice.Rows(i).Cells("clmDesc").Value & "/SalesAcct=" & dgvInvoice.Rows(i).Cells("clmSalesAcct").Value & "/Qty=" & dgvInvoice.Rows(i).Cells("clmQty").Value & "/UnitCost=" & dgvInvoice.Rows(i).Cells("clmUnitCost").Value & "/Amount=" & dgvInvoice.Rows(i).Cells("clmAmount").Value
                        Next
                        Call AuditTransaction("Student Invoice", Description, TransHdr)
                        '****************************************************
                        frmParent.AudTx.Commit()
                        frmParent.Tx.Commit()
                        frmParent.GLTx.Commit()
                        frmParent.AudConn.Close()
                        frmParent.Conn.Close()
                        frmParent.GLPostConn.Close()
                    Next
                    ' Reached only after every student is committed. The screen is then cleared
                    ' and the form closed.
                    MsgBox("Invoice generated Successfully for " & StudentReadCount & " Student(s) in Class -> " & StudentClassName & ", Term -> " & StudentTerm, MsgBoxStyle.Information, Me.Text)
                    Call ClearScreen()
                    Me.Close()
                Catch ex As Exception
                    MsgBox(ex.Message)
                    ' A rollback failure is reported rather than rethrown. Conn2 is closed and
                    ' RollbackOpen runs afterwards in either case.
                    Try
                        ' Only the current student's audit, main and GL work is rolled back here.
                        ' Earlier students are already committed.
                        frmParent.Tx.Rollback()
                        frmParent.GLTx.Rollback()
                    Catch ex2 As Exception
                        MsgBox(ex2.Message, MsgBoxStyle.Information, Me.Text)
                    End Try
                    frmParent.Conn2.Close() : RollbackOpen()
                End Try
            End If
            ' Close exits without saving anything.
            If .Equals(tbrClose) Then
                Me.Close()
            End If
        End With
    End Sub


End Class
