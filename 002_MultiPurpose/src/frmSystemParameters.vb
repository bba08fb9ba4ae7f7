''' <summary>
''' Lets the user view and edit one company's parameters for the current module in a grid, then
''' saves them back under an audited transaction. On load, the form caches GL accounts and, for the
''' school module, academic sessions into datasets, then LoadGrid reads the SystemParameters rows
''' into the grid with a gold header row before each new group. While reading, AddComboBoxItems
''' swaps the value cell for a combo cell whose choices come either from fixed lists or from those
''' cached datasets. Editing is checked row by row for numeric fields. The Save button opens the
''' audit connection and transaction, lets UpdateParameter write every grid row, records an audit
''' entry, commits, and then asks the matching module menu to reload its parameters.
''' </summary>
Public Class frmSystemParameters
    ''' <summary>
    ''' Cached GL accounts (code, name, currency) for this company; the account combo lists are
    ''' filtered from it in memory.
    ''' </summary>
    Public ComboboxDs As DataSet
    ''' <summary>
    ''' Academic sessions from Entries; filled only when ModuleSchool is 1 and read by the
    ''' AcademicSession combo.
    ''' </summary>
    Public AccSessionDs As DataSet
    Public dr As DataRow
    ''' <summary>
    ''' Shared loop counter, also used as the loop variable in AddComboBoxItems and UpdateParameter.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' The company's base currency, copied at load; only accounts in this currency are offered in
    ''' the account combos.
    ''' </summary>
    Public CurrencyCode
    Private Sub frmInventoryParameters_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
            tbrButtons.ImageList = frmParent.ImageList1
            dgvParameters.AlternatingRowsDefaultCellStyle.BackColor = Color.White
            dgvParameters.AlternatingRowsDefaultCellStyle.SelectionBackColor = Color.Gray
            dgvParameters.RowsDefaultCellStyle.SelectionBackColor = Color.Gray
            dgvParameters.BackgroundColor = Color.White
            dgvParameters.ForeColor = Color.Black
            CurrencyCode = frmParent.BaseCurrencyCode
            ' DBIndex is set before each LoadDataset call and set back to 1 before Cx, so the grid
            ' query in LoadGrid runs with index 1 in effect.
            frmParent.DBIndex = 2
            DBCONN.LoadDataset("select AcctCode,AcctName,CurrencyCode from GLAccounts where CompanyCode='" & Replace(frmParent.CoyCode & "", "'", "''") & "' order by AcctName asc", ComboboxDs, "GLAccounts", "S")
            If frmParent.ModuleSchool = 1 Then
                frmParent.DBIndex = 1
                DBCONN.LoadDataset("select * from Entries where CompanyCode='" & Replace(frmParent.CoyCode & "", "'", "''") & "' " & "and EntryType='Academic Session' order by Description asc", AccSessionDs, "Entries", "S")
            End If
            frmParent.DBIndex = 1
            Call DBCONN.Cx()
            LoadGrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Try
                ' The rollback is in its own Try because no audit transaction may have been
                ' started during load, so the call can fail on its own.
                frmParent.AudTx.Rollback()
            Catch ex1 As Exception
                MsgBox(ex1.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try
    End Sub
    Private Sub LoadGrid()
        ' Index holds the GroupIndexNo of the previous parameter row, and RowCount is the grid
        ' index of the next row to be added, which assumes the grid starts empty.
        Dim Index = 0, RowCount = 0
        Call frmParent.Conn.Open()
        Try
        DBCONN.DBSelect("select * from SystemParameters where CompanyCode='" & Replace(frmParent.CoyCode & "", "'", "''") & "' " & "and ModuleName='" & Replace(frmParent.ModuleName & "", "'", "''") & "' order by GroupIndexNo")
        While frmParent.display.Read = True
            ' A header row is added whenever the group number changes. For example, rows with
            ' groups 1, 1, 2 give header, param, param, header, param: five grid rows. Since Index
            ' starts at 0, the first group gets a header unless its number is 0.
            If Index <> frmParent.display("GroupIndexNo") Then
                ' Header rows carry only the group name, an empty field name and numeric flag "N",
                ' so the numeric check never fires on them.
                dgvParameters.Rows.Add(frmParent.display("GroupName"), "", "", "N")
                dgvParameters.Rows(RowCount).Cells("clmDesc").Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvParameters.Rows(RowCount).Cells("clmDesc").Style.BackColor = Color.Gold
                dgvParameters.Rows(RowCount).Cells("clmDesc").Style.SelectionBackColor = Color.Gold
                dgvParameters.Rows(RowCount).Cells("clmDesc").Style.SelectionForeColor = Color.Black
                dgvParameters.Rows(RowCount).Cells("clmValue").ReadOnly = True
                RowCount += 1
            End If
            ' Values are passed by position into the description, value, field-name and
            ' numeric-flag columns, the same columns that UpdateParameter and RowValidating read
            ' back by name.
            dgvParameters.Rows.Add(frmParent.display("Description"), frmParent.display("ParamValue"), frmParent.display("FieldName"), frmParent.display("NumericCheck"))
            Dim cellValue
            Select Case frmParent.display("ControlType")
                Case "ComboBox"
                    ' AddComboBoxItems takes this by reference and can rewrite a stored code into
                    ' the "Name = Code" text used by the combo items, so the value is assigned
                    ' only after the cell is replaced.
                    cellValue = frmParent.display("ParamValue")
                    AddComboBoxItems(RowCount, cellValue)
                    dgvParameters.Item("clmValue", RowCount).Value = cellValue
                Case "CheckBox"
                    ' The cell must be replaced before its value is set. Otherwise the value would
                    ' go into the plain text cell that is about to be discarded.
                    dgvParameters.Rows(RowCount).Cells("clmValue") = New DataGridViewCheckBoxCell()
                    dgvParameters.Item("clmValue", RowCount).Value = frmParent.display("ParamValue")
            End Select
            ' Mono's cell collection inserts a cell set in place instead of replacing the old one,
            ' which then sits under the next column; it is dropped so each column keeps its value.
            While dgvParameters.Rows(RowCount).Cells.Count > dgvParameters.Columns.Count
                dgvParameters.Rows(RowCount).Cells.RemoveAt(dgvParameters.Columns("clmValue").Index + 1)
            End While
            RowCount += 1
            ' This is updated after the row is added, so the next record is compared against this
            ' record's group.
            Index = frmParent.display("GroupIndexNo")
        End While
        Finally
        ' The reader and connection are closed in Finally so that a failure while filling the grid
        ' doesn't leave them open for the next query.
        If frmParent.display IsNot Nothing Then frmParent.display.Close()
        frmParent.Conn.Close()
        End Try
    End Sub
    'http://www.codeproject.com/KB/database/DataGridView_ComboBoxes.aspx - combo data binding example
    Private Sub AddComboBoxItems(ByVal GridRowIndex, ByRef ComboValue)
        ' Every test reads FieldName from the shared reader, so this method only works while
        ' LoadGrid has the reader positioned on the row being added.
        If frmParent.display("FieldName") = "StockValueMethod" Then
            Dim ComboBox As New DataGridViewComboBoxCell
            ' Fixed-choice fields only swap in a combo cell and keep the stored ParamValue
            ' unchanged. A stored value that matches none of these strings makes the grid raise
            ' its DataError event, which is handled below.
            ComboBox.Items.AddRange("", "FIFO", "LIFO", "Weighted Average") 'use the constructor of the combobox template created above
            dgvParameters.Item("clmValue", GridRowIndex) = ComboBox 'this template is then set to the column in the row to be edited
        End If
        If frmParent.display("FieldName") = "PostSales" Or frmParent.display("FieldName") = "POSPostSales" Then
            Dim ComboBox As New DataGridViewComboBoxCell
            ComboBox.Items.AddRange("Yes", "No")
            dgvParameters.Item("clmValue", GridRowIndex) = ComboBox
        End If
        If frmParent.display("FieldName") = "VATAccount" Or frmParent.display("FieldName") = "CommissionAccount" Or frmParent.display("FieldName") = "ReceivablesAccount" Or _
            frmParent.display("FieldName") = "CostOfSalesAccount" Or frmParent.display("FieldName") = "ChurchTitheGLAccount" Or frmParent.display("FieldName") = "ChurchVowsGLAccount" Or _
            frmParent.display("FieldName") = "ChurchDonationGLAccount" Or frmParent.display("FieldName") = "ChurchVowsReceivables" Or frmParent.display("FieldName") = "DepreciationAccount" Or _
            frmParent.display("FieldName") = "MobMoneyBankCashAcct" Or frmParent.display("FieldName") = "MobMoneySalesAcct" Or frmParent.display("FieldName") = "MobileMoneyAcct" Or _
            frmParent.display("FieldName") = "POSSalesGLAccount" Or frmParent.display("FieldName") = "POSVATAccount" Or frmParent.display("FieldName") = "POSCommissionAccount" Or _
            frmParent.display("FieldName") = "POSCreditNoteAccount" Or frmParent.display("FieldName") = "POSDebitNoteAccount" Or frmParent.display("FieldName") = "WBSalesGLAccount" Or _
            frmParent.display("FieldName") = "WBCustDiscountDebitGLAccount" Or frmParent.display("FieldName") = "WBCustDiscountCreditGLAccount" Or frmParent.display("FieldName") = "WBReceivablesAccount" Or _
            frmParent.display("FieldName") = "WBCostOfSalesAccount" Or frmParent.display("FieldName") = "POSReceivablesAccount" Or frmParent.display("FieldName") = "POSCostOfSalesAccount" Or _
            frmParent.display("FieldName") = "RetainedEarningsAccount" Then
            Dim cellValue = frmParent.display("FieldName")
            Dim ComboBox As New DataGridViewComboBoxCell
            Dim dr() As DataRow
            ' Account items are built as "AcctName = AcctCode" so UpdateParameter can pull the
            ' code back out of whichever item the user picks.
            dr = ComboboxDs.Tables("GLAccounts").Select("CurrencyCode='" & Replace(CurrencyCode & "", "'", "''") & "'")
            For i = 0 To dr.GetUpperBound(0)
                ComboBox.Items.Add(dr(i)("AcctName") & " = " & dr(i)("AcctCode"))
            Next
            dgvParameters.Item("clmValue", GridRowIndex) = ComboBox
            ' This maps the stored code to its display text. For example, stored "1000" with
            ' account "Cash" in the base currency becomes "Cash = 1000". If nothing matches, such
            ' as an account in another currency, ComboValue keeps the raw code.
            dr = ComboboxDs.Tables("GLAccounts").Select("CurrencyCode='" & Replace(CurrencyCode & "", "'", "''") & "' and AcctCode='" & Replace(ComboValue & "", "'", "''") & "'")
            If dr.GetUpperBound(0) >= 0 Then ComboValue = dr(0)("AcctName") & " = " & dr(0)("AcctCode")
        End If
        If frmParent.display("FieldName") = "SalesStockDeliver" Then
            Dim ComboBox As New DataGridViewComboBoxCell
            ComboBox.Items.AddRange("Yes", "No", "Prompt")
            dgvParameters.Item("clmValue", GridRowIndex) = ComboBox
        End If
        If frmParent.display("FieldName") = "AcademicSession" Then
            Dim ComboBox As New DataGridViewComboBoxCell
            ' Unlike the accounts, sessions are not filtered. Each one becomes "Description =
            ' EntryCode", and the row variable here is the form-level dr field.
            For i = 0 To AccSessionDs.Tables("Entries").Rows.Count - 1
                dr = AccSessionDs.Tables("Entries").Rows(i)
                ComboBox.Items.Add(dr("Description") & " = " & dr("EntryCode"))
            Next
            dgvParameters.Item("clmValue", GridRowIndex) = ComboBox
            Dim mydr() As DataRow
            mydr = AccSessionDs.Tables("Entries").Select("EntryCode='" & Replace(ComboValue & "", "'", "''") & "'")
            ' Only the first session with a matching EntryCode is used, because the loop exits
            ' after one pass. With no match, the stored code is left as it is.
            For i = 0 To mydr.GetUpperBound(0)
                ComboValue = mydr(i)("Description") & " = " & mydr(i)("EntryCode")
                Exit For
            Next
        End If
        If frmParent.display("FieldName") = "ResultFormat" Then
            Dim ComboBox As New DataGridViewComboBoxCell
            ComboBox.Items.AddRange("Standard", "Greenland")
            dgvParameters.Item("clmValue", GridRowIndex) = ComboBox
        End If
        If frmParent.display("FieldName") = "PostStudentInvRec" Then
            Dim ComboBox As New DataGridViewComboBoxCell
            ComboBox.Items.AddRange("Yes", "No")
            dgvParameters.Item("clmValue", GridRowIndex) = ComboBox
        End If
        If frmParent.display("FieldName") = "AutoDepreciationDay" Then
            Dim ComboBox As New DataGridViewComboBoxCell
            ' Only days 01 to 28 are offered, as two-digit strings, so a stored value must also
            ' have two digits to match an item.
            ComboBox.Items.AddRange("01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28")
            dgvParameters.Item("clmValue", GridRowIndex) = ComboBox
        End If
        If frmParent.display("FieldName") = "DepreciationStarts" Then
            Dim ComboBox As New DataGridViewComboBoxCell
            ComboBox.Items.AddRange("Following Month After Purchase", "Month of Purchase")
            dgvParameters.Item("clmValue", GridRowIndex) = ComboBox
        End If
        If frmParent.display("FieldName") = "DepreciationMethod" Then
            Dim ComboBox As New DataGridViewComboBoxCell
            ComboBox.Items.AddRange("Straight Line", "Reducing Balance")
            dgvParameters.Item("clmValue", GridRowIndex) = ComboBox
        End If
        If frmParent.display("FieldName") = "PrintOnSave" Then
            Dim ComboBox As New DataGridViewComboBoxCell
            ComboBox.Items.AddRange("Disable", "Use Selected POS Receipt Printer", "Use Default Printer", "Select Printer Before Print")
            dgvParameters.Item("clmValue", GridRowIndex) = ComboBox
        End If
        If frmParent.display("FieldName") = "SalesReceiptFormat" Then
            Dim ComboBox As New DataGridViewComboBoxCell
            ComboBox.Items.AddRange("Standard A4 Paper", "Standard POS 58(48) X 3276", "Standard POS 72 X 297 mm", "Custom POS 58(48) X 3276", "CUSTOM EATERY SMALL", "Style 1 80mm")
            dgvParameters.Item("clmValue", GridRowIndex) = ComboBox
        End If
        If frmParent.display("FieldName") = "StockValuationCalculateUsing" Then
            Dim ComboBox As New DataGridViewComboBoxCell
            ComboBox.Items.AddRange("Cost Price", "Selling Price")
            dgvParameters.Item("clmValue", GridRowIndex) = ComboBox
        End If
        If frmParent.display("FieldName") = "ServiceManVisible" Then
            Dim ComboBox As New DataGridViewComboBoxCell
            ComboBox.Items.AddRange("Yes", "No")
            dgvParameters.Item("clmValue", GridRowIndex) = ComboBox
        End If
        If frmParent.display("FieldName") = "POSPosSalesWindow" Then
            Dim ComboBox As New DataGridViewComboBoxCell
            ComboBox.Items.AddRange("Classic", "Touch Screen", "Custom 1", "Container Count")
            dgvParameters.Item("clmValue", GridRowIndex) = ComboBox
        End If
        If frmParent.display("FieldName") = "POSIncludeUnitOfMeasureOnReceipt" Then
            Dim ComboBox As New DataGridViewComboBoxCell
            ComboBox.Items.AddRange("Yes", "No")
            dgvParameters.Item("clmValue", GridRowIndex) = ComboBox
        End If
        ' These four flags share the same Yes/No list. They are tested together only to avoid
        ' repeating the block.
        If frmParent.display("FieldName") = "POSRestrictictPriceMofication" Or frmParent.display("FieldName") = "POSShowItemImageOnSales" Or _
            frmParent.display("FieldName") = "POSAllowNegativeStockOnSales" Or frmParent.display("FieldName") = "POSDeliverItemsOnSales" Then
            Dim ComboBox As New DataGridViewComboBoxCell
            ComboBox.Items.AddRange("Yes", "No")
            dgvParameters.Item("clmValue", GridRowIndex) = ComboBox
        End If
        If frmParent.display("FieldName") = "POSIncludeVATOnPrices" Or frmParent.display("FieldName") = "POSLoyaltyGlobalRule" Then
            Dim ComboBox As New DataGridViewComboBoxCell
            ComboBox.Items.AddRange("Yes", "No")
            dgvParameters.Item("clmValue", GridRowIndex) = ComboBox
        End If
        If frmParent.display("FieldName") = "POSLoyaltyGlobalRuleMethod" Then
            Dim ComboBox As New DataGridViewComboBoxCell
            ComboBox.Items.AddRange("", "Percentage of Net Sales Value")
            dgvParameters.Item("clmValue", GridRowIndex) = ComboBox
        End If
        If frmParent.display("FieldName") = "POSDisableTransDate" Then
            Dim ComboBox As New DataGridViewComboBoxCell
            ' The stored value must match one of these labels exactly, including the bracketed
            ' qualifiers.
            ComboBox.Items.AddRange("All Transactions(Allow Admin Only)", "All Transactions", "Only Sales", "Only Sales(Allow Admin Only)", "No (Dont Disable)")
            dgvParameters.Item("clmValue", GridRowIndex) = ComboBox
        End If
    End Sub
    ''' <summary>
    ''' Called only from the Save handler, after the audit transaction is begun and before it is
    ''' committed, so every row's update commits or rolls back together.
    ''' </summary>
    Private Sub UpdateParameter()
        Dim cellValue As String, StringSplitter()
        ' Every grid row is written, including group header rows, and the description text is
        ' saved along with the value.
        For i = 0 To CInt(dgvParameters.Rows.Count - 1)
            'This Logic is to address the fact that a variable with an '=' sign is appended to the cellvalue when an item is selected from the dropdown list
            cellValue = dgvParameters.Rows(i).Cells("clmValue").Value & ""
            ' Combo items look like "Name = Code", and only the part after the last "=" is
            ' stored. Example: "Cash = 1000" is saved as "1000".
            If TypeOf dgvParameters.Rows(i).Cells("clmValue") Is DataGridViewComboBoxCell AndAlso cellValue.Contains("=") Then
                ' Taking the last piece keeps the code even if a name itself contains "=". For
                ' example, "A = B = 1000" splits into three parts and saves "1000".
                StringSplitter = cellValue.Split("=")
                ' Check-box cells don't take this branch, so an edited Boolean is saved as its
                ' string form, such as "True" or "False".
                cellValue = Trim(StringSplitter(StringSplitter.GetUpperBound(0)).ToString)
            End If
            DBCONN.DBAudTransQuery("update SystemParameters set ParamValue='" & Replace(cellValue, "'", "''") & "', " & _
            "Description='" & Replace(dgvParameters.Rows(i).Cells("clmDesc").Value & "", "'", "''") & "' " & _
            "where CompanyCode='" & Replace(frmParent.CoyCode & "", "'", "''") & "' and FieldName='" & Replace(dgvParameters.Rows(i).Cells("clmFieldName").Value & "", "'", "''") & "' " & _
            "and ModuleName='" & Replace(frmParent.ModuleName & "", "'", "''") & "'")
        Next
    End Sub
    Private Sub dgvParameters_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvParameters.CellContentClick
    End Sub
    'To catch any exception from the dataGrid's WinForm Data-bound mode. The exception that is caught by th sub is when a user is to edit 
    'a ReadOnly Cell by Pressing Delete Button on a cell which is already Empty. This allows the user the safety of changing the values any cell
    'without crashing the App when a ReadOnly cell is pressed delete button to clear its contents
    Private Sub dgvParameters_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvParameters.DataError
        ' The handler acts only on this exact grid message, which is raised when a combo cell's
        ' value is not one of its items. Any other data error is shown to the user.
        If e.Exception.Message = "DataGridViewComboBoxCell value is not valid." Then
            Dim value = dgvParameters.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            Try
                ' Adding the unknown value to the column's items and setting ThrowException to
                ' False lets the grid show the cell without raising the error again.
                If Not DirectCast(dgvParameters.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Contains(value) Then
                    DirectCast(dgvParameters.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Add(value)
                    e.ThrowException = False
                End If
            Catch ex As Exception
                ' If adding the value fails, the fallback adds an empty item instead. Errors from
                ' this attempt are swallowed so the handler itself never throws.
                Try
                    If Not DirectCast(dgvParameters.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Contains(value) Then
                        DirectCast(dgvParameters.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Add("")
                        e.ThrowException = False
                    End If
                Catch ex1 As Exception
                End Try
            End Try
        Else
            MsgBox(e.Exception.Message, MsgBoxStyle.Information, "Data Input Error")
        End If
    End Sub
    'check that a numeric entry is made where the numeric column is set to 'Y'
    Private Sub dgvParameters_RowValidating(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles dgvParameters.RowValidating
        Try
            ' Editing is ended first so the value checked below is the one just typed, not the
            ' value from before the edit.
            dgvParameters.EndEdit()
            ' The check uses CurrentRow, not e.RowIndex, so it applies to the row that currently
            ' has focus.
            If dgvParameters.CurrentRow.Cells("clmNumeric").Value = "Y" Then
                ' An empty numeric value becomes 0, so leaving the cell blank passes the check.
                If dgvParameters.CurrentRow.Cells("clmValue").Value = Nothing Then dgvParameters.CurrentRow.Cells("clmValue").Value = 0
                If Not IsNumeric(dgvParameters.CurrentRow.Cells("clmValue").Value) Then
                    MsgBox("The value to be entered must be numeric", MsgBoxStyle.Information, Me.Text)
                    dgvParameters.CurrentRow.Cells("clmValue").ErrorText = "The value to be entered must be numeric"
                    ' Cancelling keeps focus on the row until a numeric value is entered.
                    e.Cancel = True
                    Exit Sub
                Else
                    dgvParameters.CurrentRow.Cells("clmValue").ErrorText = ""
                    ' Accepted input is stored as a Double. For example, typing "12" gives 12.0,
                    ' which UpdateParameter later writes out through string concatenation.
                    dgvParameters.CurrentRow.Cells("clmValue").Value = CDbl(dgvParameters.CurrentRow.Cells("clmValue").Value)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub tbrButtons_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim tbClicked As ToolBarButton
        tbClicked = e.Button
        ' This runs before either button is checked, so it also runs when Close is clicked.
        AutoVoucherNo.CommitGridEdit(Me)
        If tbClicked.Equals(tbrSave) Then
            Try
                frmParent.DBIndex = 1
                ' The order matters: the audit connection is prepared and opened, the transaction
                ' is begun, and DBAudTransactions runs before any update is issued through it.
                Call DBCONN.AudCx()
                frmParent.AudConn.Open()
                frmParent.AudTx = frmParent.AudConn.BeginTransaction
                Call DBCONN.DBAudTransactions()
                UpdateParameter()
                Dim Narration, Remark
                Narration = "Updated " & frmParent.ModuleName & " Parameters"
                Remark = "Updated " & frmParent.ModuleName & " Parameters"
                ' The audit entry is recorded inside the same transaction, so it is committed or
                ' rolled back together with the parameter updates.
                Call AutoVoucherNo.AuditTransaction("System Parameters", Narration, Remark)
                'Auditing Section
                frmParent.AudTx.Commit()
                Call frmParent.AudConn.Close()
                MsgBox(frmParent.ModuleName & " Parameters Updated Successfully", MsgBoxStyle.Information, Me.Text)
                'Reset the Base Currency
                Select Case frmParent.ModuleName
                    ' Only these four module names trigger a reload of the cached parameters.
                    ' Saving for any other module changes only the database.
                    Case "GL"
                        frmGLMenu.SetGLParameters()
                    Case "POS"
                        frmPOSMenu.SetPOSParameters()
                    Case "ARP"
                        frmARPMenu.LoadParameters()
                    Case "WeightBridge"
                        frmWeightBridgeMenu.SetWeightBridgeParameters()
                End Select
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
                Try
                    ' The rollback has its own Try because the failure may have happened before
                    ' the transaction existed, in which case rolling back would throw as well.
                    frmParent.AudTx.Rollback()
                Catch ex1 As Exception
                    MsgBox(ex1.Message, MsgBoxStyle.Information, Me.Text)
                End Try
                ' The connection is closed here because the success path closes it only after the
                ' commit.
                If frmParent.AudConn IsNot Nothing Then frmParent.AudConn.Close()
            End Try
        End If
        If tbClicked.Equals(tbrClose) Then
            Me.Close()
        End If
    End Sub
End Class
