''' <summary>
''' Maintains the bank account records in the GLBanks table for the current company, keyed by bank
''' code. Entering a code, either by leaving the code box or through the lookup dialog, clears the
''' form and reads that row: a missing row offers ADD to users with add rights, and a found row
''' fills the fields and offers DELETE to users with modify rights. Editing a loaded field while the
''' button reads DELETE turns it into MODIFY, so the button caption is the shared state that decides
''' which statement AddData runs and which audit message is written. The button click opens an audit
''' transaction and a main transaction, validates, writes, records the audit entry and then commits
''' both. With AddItem set to "Y", the form adds a bank under a fixed currency and passes the new
''' code back through frmParent.ComboBoxReturnedValue.
''' </summary>
Public Class frmBankMgt
    ''' <summary>
    ''' The ...Old fields hold the values as loaded, for the change handlers to compare against.
    ''' AddItem and AddItemCurrencyCode are read during Load, so they must be set before the form is
    ''' shown.
    ''' </summary>
    Public BankNameOld, BankAcctNoOld, BankAddressOld, AccountOffNameOld, COTRateOld, CaptionOld, AddItem, AddItemCurrencyCode
    Private Sub frmBankMgt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' The base currency is the default currency selection in ClearControls and Load, so
            ' the form cannot work without one.
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("No Base Currency Selected, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
            End If

            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True

            Dim ds As DataSet
            Dim sql
            ' Currencies come from the company's Entries rows of type Currency, sorted by
            ' description. The combo shows Description and returns EntryCode as its value.
            sql = " " & _
                  "01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
                   "and EntryType='Currency' order by Description"
            ds = Nothing
            DBCONN.LoadDataset(sql, ds, "", "M")
            cmbCurrency.DataSource = ds.Tables(0)
            cmbCurrency.DisplayMember = "Description"
            cmbCurrency.ValueMember = "EntryCode"

            ' In add-item mode the lookup is hidden and the currency is fixed to the requested
            ' code, so any bank created here belongs to that currency. Otherwise the form starts
            ' on the base currency and the user may change it.
            If AddItem = "Y" Then
                btnLookup.Visible = False
                ClearControls()
                cmbCurrency.SelectedValue = AddItemCurrencyCode
                cmbCurrency.Enabled = False
            Else
                btnLookup.Visible = True
                cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode
                cmbCurrency.Enabled = True
            End If

            ' The GL account list depends on the currency chosen just above, so it must be loaded
            ' after the currency is set.
            LoadList()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text) : Exit Sub
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the GL account combo with asset accounts for the selected currency.
    ''' LoadDataSets.GLAccounts is called first, and frmParent.GLDs is read straight after it. The
    ''' data source is cleared before the rebind, and the selection is set to "" so that no account
    ''' is preselected.
    ''' </summary>
    Private Sub LoadList()
        cmbGlAccount.DataSource = Nothing
        LoadDataSets.GLAccounts(cmbCurrency.SelectedValue, "Load", "Assets", "N")
        cmbGlAccount.DataSource = frmParent.GLDs.Tables(0)
        cmbGlAccount.DisplayMember = "AcctName"
        cmbGlAccount.ValueMember = "AcctCode"
        cmbGlAccount.SelectedValue = ""
    End Sub

    Private Sub cmbCurrency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Accounts are listed per currency, so a committed currency change reloads them and drops any
    ''' earlier account choice. It also counts as an edit of a loaded record.
    ''' </summary>
    Private Sub cmbCurrency_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectionChangeCommitted
        LoadList()
        cmbGlAccount.SelectedValue = ""
        If btnAction.Text = "DELETE" Then
            btnAction.Text = "MODIFY"
        End If
    End Sub

    ''' <summary>
    ''' A blank code does nothing. Otherwise DBIndex is set to 2 before Cx and to 1 before Cx2, the
    ''' same order used in RetrieveData, so each call sees its own index.
    ''' </summary>
    Private Sub txtBankCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBankCode.LostFocus
        Try
            If txtBankCode.Text = "" Then
                Exit Sub
            End If

            frmParent.DBIndex = 2
            DBCONN.Cx()
            frmParent.DBIndex = 1
            DBCONN.Cx2()

            ' The form is cleared first so that nothing from a previously loaded bank stays on
            ' screen when the new code is not found.
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, Nothing) : Exit Sub
        End Try
    End Sub

    Private Sub txtBankCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBankCode.TextChanged

    End Sub

    ''' <summary>
    ''' Resets every input and its ...Old snapshot, and hides the action button until RetrieveData
    ''' decides the mode. The currency is reset only outside add-item mode, because in that mode it
    ''' is locked to the requested code.
    ''' </summary>
    Private Sub ClearControls()
        btnAction.Visible = False
        BankNameOld = ""
        txtBankName.Text = ""
        cmbCaption.SelectedItem = Nothing
        BankAcctNoOld = ""
        txtBankAcctNo.Text = ""
        BankAddressOld = ""
        txtBankAddress.Text = ""
        COTRateOld = 0
        txtCOTRate.Text = 0
        cmbAcctType.SelectedItem = Nothing
        cmbGlAccount.SelectedValue = ""
        If AddItem <> "Y" Then
            cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode
        End If
        AccountOffNameOld = ""
        txtAccountOffName.Text = ""
    End Sub

    ''' <summary>
    ''' Reads the GLBanks row for the company and the code in txtBankCode through frmParent.display.
    ''' Single quotes in the code are doubled, so a value such as O'B stays part of the literal.
    ''' </summary>
    Private Sub RetrieveData()
        frmParent.DBIndex = 2
        DBCONN.Cx()
        frmParent.DBIndex = 1
        DBCONN.Cx2()

        frmParent.Conn.Open()
        DBCONN.DBSelect("select * from GLBanks where CompanyCode='" & frmParent.CoyCode & "' " & _
                         "and BankCode='" & txtBankCode.Text.Replace("'", "''") & "'")
        ' No row was found. ADD is offered only when GLBnBanlMgtDAT is 1; otherwise the button
        ' stays as the caller's ClearControls left it, hidden.
        If frmParent.display.Read = False Then
            frmParent.Conn.Close()
            If frmParent.GLBnBanlMgtDAT = 1 Then
                btnAction.Text = "ADD"
                btnAction.Visible = True
            End If

        Else  'BANK CODE DOES EXIST
            ' In add-item mode an existing code is not loaded, and no action is offered for it.
            If AddItem = "Y" Then
                frmParent.Conn.Close()
            Else

                ' Enquiry rights are needed to see an existing bank. The connection is closed
                ' before returning so that it is not left open.
                If frmParent.GLBnBanlMgtENQ <> 1 Then
                    frmParent.Conn.Close()
                    MsgBox("User not authorised to do GL Enquiry", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                If frmParent.GLBnBanlMgtMOD = 1 Then
                    btnAction.Text = "DELETE"
                    btnAction.Visible = True
                End If
                ' The currency is set and the accounts reloaded before GLAccountCode is selected.
                ' If this order were reversed, the account might not be in the list and the
                ' selection would not take.
                cmbCurrency.SelectedValue = frmParent.display("CurrencyCode")
                LoadList()
                ' Each ...Old value is the snapshot that the LostFocus, TextChanged and
                ' SelectionChangeCommitted handlers compare against to switch DELETE to MODIFY.
                BankNameOld = frmParent.display("BankName")
                txtBankName.Text = frmParent.display("BankName")
                BankAcctNoOld = frmParent.display("BankAcctNo")
                txtBankAcctNo.Text = frmParent.display("BankAcctNo")
                BankAddressOld = frmParent.display("BankAddress")
                txtBankAddress.Text = frmParent.display("BankAddress")
                cmbAcctType.SelectedItem = frmParent.display("AccountType")
                COTRateOld = frmParent.display("COTRate")
                txtCOTRate.Text = frmParent.display("COTRate")
                AccountOffNameOld = frmParent.display("AccountOfficerName")
                txtAccountOffName.Text = frmParent.display("AccountOfficerName")
                cmbGlAccount.SelectedValue = frmParent.display("GLAccountCode")
                CaptionOld = frmParent.display("TransRefCaption")
                cmbCaption.SelectedItem = frmParent.display("TransRefCaption")
                ' The connection is closed only after every column has been read, because the
                ' reader needs it open.
                frmParent.Conn.Close()

            End If
        End If
    End Sub

    ''' <summary>
    ''' The audit connection and transaction are opened with DBIndex 1, then the main ones with
    ''' DBIndex 2. The write and the audit entry both happen before either transaction commits, so a
    ''' failure at any step leaves both open to be rolled back in the Catch.
    ''' </summary>
    Private Sub btnAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAction.Click
        Try

            frmParent.DBIndex = 1
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()

            frmParent.DBIndex = 2
            DBCONN.Cx()
            frmParent.Conn.Open()
            frmParent.Tx = frmParent.Conn.BeginTransaction
            DBCONN.DBTransactions()
            DBCONN.Cx2()

            Dim ErrorInd As Object
            ErrorInd = ""
            CheckData(ErrorInd)
            ' A failed check or a cancelled delete ends the click through RollbackOpen, before
            ' AddData has written anything.
            If ErrorInd = "Y" Then RollbackOpen() : Exit Sub

            AddData()

            Dim AudMessage As Object
            Dim AudRecord As Object
            AudMessage = ""
            AudRecord = ""
            ' The audit message follows the caption that AddData just acted on.
            If btnAction.Text = "ADD" Then
                AudMessage = "Created New Bank"
            End If
            If btnAction.Text = "MODIFY" Then
                AudMessage = "Modified Existing Bank"
            End If
            If btnAction.Text = "DELETE" Then
                AudMessage = "Deleted Existing Bank"
            End If
            ' The audit record lists the form's values as Key=Value pairs joined by "/", for
            ' example "BankCode=B1/Bank Name=First/...".
            AudRecord = "BankCode=" & txtBankCode.Text & _
                            "/Bank Name=" & txtBankName.Text & _
                            "/BankAcctNo=" & txtBankAcctNo.Text & _
                            "/BankAddress=" & txtBankAddress.Text & _
                            "/AcctType=" & cmbAcctType.SelectedItem & _
                            "/COTRate=" & txtCOTRate.Text & _
                            "/GlAccount=" & cmbGlAccount.SelectedValue & _
                            "/CurrencyCode=" & cmbCurrency.SelectedValue & _
                            "/AcctOfficerName=" & txtAccountOffName.Text & _
                            "/TransRefCaption=" & cmbCaption.SelectedItem
            AutoVoucherNo.AuditTransaction("Banks", AudMessage, AudRecord)

            ' The main transaction commits before the audit transaction, and both connections are
            ' then closed.
            frmParent.Tx.Commit()
            frmParent.AudTx.Commit()
            frmParent.Conn.Close()
            frmParent.AudConn.Close()
            ' In add-item mode the new code is handed back and the form closes. Otherwise a
            ' confirmation is shown and the form is cleared for the next bank.
            If AddItem = "Y" Then
                frmParent.ComboBoxReturnedValue = txtBankCode.Text
                Me.Close() : Exit Sub
            Else
                If btnAction.Text = "ADD" Then MsgBox("Bank Account Added Successfully", MsgBoxStyle.Information, Me.Text)
                If btnAction.Text = "MODIFY" Then MsgBox("Bank Account Modified Successfully", MsgBoxStyle.Information, Me.Text)
                If btnAction.Text = "DELETE" Then MsgBox("Bank Account Deleted Successfully", MsgBoxStyle.Information, Me.Text)
                ClearControls()
                txtBankCode.Text = ""
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' The rollbacks sit in their own Try so that an error while rolling back is reported
            ' instead of escaping the handler.
            Try
                frmParent.Tx.Rollback()
                frmParent.AudTx.Rollback()

            Catch ex1 As Exception
                MsgBox(ex1.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Runs the checks in order and stops at the first failure, showing its message and setting
    ''' ErrorInd to "Y", which the caller tests. The COT rate must lie between 0 and 100 inclusive:
    ''' 12.5 passes, while -1 and 100.01 fail.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        If txtBankCode.Text = "" Then
            MsgBox("Bank Code cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If txtBankName.Text = "" Then
            MsgBox("Bank Name cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If cmbAcctType.SelectedItem = "" Then
            MsgBox("Account Type cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If cmbGlAccount.SelectedValue = "" Then
            MsgBox("GL Account must be selected", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If cmbCurrency.SelectedValue = "" Then
            MsgBox("Currency must be selected", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        ' The numeric test comes before the CDbl calls below, so those conversions only see text
        ' that IsNumeric accepts.
        If Not IsNumeric(txtCOTRate.Text) Then
            MsgBox("COT Rate must be numeric", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If CDbl(txtCOTRate.Text) < 0 Then
            MsgBox("COT Rate cannot be less than zero", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If CDbl(txtCOTRate.Text) > 100 Then
            MsgBox("COT Rate cannot be greater than 100", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If cmbCaption.SelectedItem = "" Then
            MsgBox("Transaction Reference Caption must be selected", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        ' The duplicate check for ADD uses Conn2 and display2, which leaves the main connection
        ' and its open transaction untouched.
        If btnAction.Text = "ADD" Then
            frmParent.Conn2.Open()
            DBCONN.DBSelect2("select * from GLBanks where CompanyCode='" & frmParent.CoyCode & "' " & _
                            "and BankCode='" & txtBankCode.Text.Replace("'", "''") & "'")
            If frmParent.display2.Read = True Then
                MsgBox("Bank Code-> " & txtBankCode.Text & " exists in the database", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                frmParent.Conn2.Close() : Exit Sub
            End If
            frmParent.Conn2.Close()
        End If

        ' A delete needs confirmation. Choosing Cancel is treated like a failed check, so nothing
        ' is written.
        If btnAction.Text = "DELETE" Then  'Action for data deletion
            Dim response
            response = MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text)
            If response = MsgBoxResult.Cancel Then
                ErrorInd = "Y"
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the one statement that matches the button caption, through DBTransQuery inside the main
    ''' transaction.
    ''' </summary>
    Private Sub AddData()
        If btnAction.Text = "ADD" Then
            ' The insert names no columns, so its values must follow the table's column order:
            ' company, code, name, account number, address, type, GL account, currency, officer,
            ' COT rate, UID twice, and caption.
            DBCONN.DBTransQuery("insert into GLBanks values('" & frmParent.CoyCode & "','" & txtBankCode.Text.Replace("'", "''") & "', " & _
                                "'" & txtBankName.Text.Replace("'", "''") & "','" & txtBankAcctNo.Text.Replace("'", "''") & "','" & txtBankAddress.Text.Replace("'", "''") & "', " & _
                                "'" & cmbAcctType.SelectedItem & "','" & cmbGlAccount.SelectedValue & "','" & cmbCurrency.SelectedValue & "', " & _
                                "'" & txtAccountOffName.Text.Replace("'", "''") & "','" & CDbl(txtCOTRate.Text) & "','" & frmParent.UID & "','" & frmParent.UID & "','" & cmbCaption.SelectedItem & "')")
        End If

        If btnAction.Text = "DELETE" Then
            DBCONN.DBTransQuery("delete from GLBanks where CompanyCode='" & frmParent.CoyCode & "' " & _
                                "and BankCode='" & txtBankCode.Text.Replace("'", "''") & "'")
        End If

        If btnAction.Text = "MODIFY" Then
            ' The update never changes CompanyCode or BankCode, because they identify the row.
            DBCONN.DBTransQuery("update GLBanks set BankName='" & txtBankName.Text.Replace("'", "''") & "', " & _
                                "BankAcctNo='" & txtBankAcctNo.Text.Replace("'", "''") & "',BankAddress='" & txtBankAddress.Text.Replace("'", "''") & "', " & _
                                "AccountType='" & cmbAcctType.SelectedItem & "',AccountOfficerName='" & txtAccountOffName.Text.Replace("'", "''") & "', " & _
                                "GLAccountCode='" & cmbGlAccount.SelectedValue & "',CurrencyCode='" & cmbCurrency.SelectedValue & "', " & _
                                "COTRate='" & CDbl(txtCOTRate.Text) & "',TransRefCaption='" & cmbCaption.SelectedItem & "' " & _
                                "where CompanyCode='" & frmParent.CoyCode & "' and BankCode='" & txtBankCode.Text.Replace("'", "''") & "'")
        End If
    End Sub

    ''' <summary>
    ''' This handler and the similar ones below act only when the caption reads DELETE, so an ADD
    ''' caption is never changed. Typing the original value back does not restore DELETE.
    ''' </summary>
    Private Sub txtBankName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBankName.LostFocus
        If btnAction.Text = "DELETE" Then
            If txtBankName.Text <> BankNameOld Then
                btnAction.Text = "MODIFY"
            End If
        End If
    End Sub

    Private Sub txtBankName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBankName.TextChanged

    End Sub

    Private Sub txtBankAcctNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBankAcctNo.LostFocus
        If btnAction.Text = "DELETE" Then
            If txtBankAcctNo.Text <> BankAcctNoOld Then
                btnAction.Text = "MODIFY"
            End If
        End If
    End Sub

    Private Sub txtBankAcctNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBankAcctNo.TextChanged

    End Sub

    Private Sub txtBankAddress_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBankAddress.LostFocus
        If btnAction.Text = "DELETE" Then
            If txtBankAddress.Text <> BankAddressOld Then
                btnAction.Text = "MODIFY"
            End If
        End If
    End Sub

    Private Sub txtBankAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBankAddress.TextChanged

    End Sub

    Private Sub cmbAcctType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAcctType.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' A committed account-type choice switches to MODIFY without comparing it to the loaded value.
    ''' </summary>
    Private Sub cmbAcctType_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAcctType.SelectionChangeCommitted
        If btnAction.Text = "DELETE" Then
            btnAction.Text = "MODIFY"
        End If
    End Sub

    Private Sub cmbGlAccount_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGlAccount.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Choosing the "New" entry calls AutoAddCodes.GLAccounts to add an asset account in the
    ''' selected currency. A non-empty ErrorInd carries the error text, and in that case the caption
    ''' is left unchanged.
    ''' </summary>
    Private Sub cmbGlAccount_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGlAccount.SelectionChangeCommitted
        If cmbGlAccount.SelectedValue = "New" Then
            Dim ErrorInd
            ErrorInd = ""
            AutoAddCodes.GLAccounts(cmbGlAccount, ErrorInd, cmbCurrency.SelectedValue, "Assets", "")
            If ErrorInd <> "" Then
                MsgBox(ErrorInd, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        End If

        If btnAction.Text = "DELETE" Then
            btnAction.Text = "MODIFY"
        End If
    End Sub

    Private Sub txtAccountOffName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccountOffName.LostFocus

    End Sub

    ''' <summary>
    ''' Unlike the other text boxes, the officer name is compared on every keystroke rather than
    ''' when the box loses focus.
    ''' </summary>
    Private Sub txtAccountOffName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAccountOffName.TextChanged
        If btnAction.Text = "DELETE" Then
            If txtAccountOffName.Text <> AccountOffNameOld Then
                btnAction.Text = "MODIFY"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The lookup needs enquiry rights. After the modal dialog closes, RetrieveData uses whatever
    ''' txtBankCode then holds; if it is still empty, the query looks up an empty code.
    ''' </summary>
    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            If frmParent.GLBnBanlMgtENQ <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
            End If

            ClearControls()
            txtBankCode.Text = ""
            frmBankMgtLK.Location = New Point(400, 600)
            frmBankMgtLK.ShowDialog()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text) : Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Non-numeric text is left as typed, and CheckData rejects it later. Numeric text is
    ''' reformatted with "Standard", so 5 becomes 5.00, before it is compared with the loaded rate.
    ''' </summary>
    Private Sub txtCOTRate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCOTRate.LostFocus
        If Not IsNumeric(txtCOTRate.Text) Then
            Exit Sub
        End If

        txtCOTRate.Text = Format(txtCOTRate.Text, "Standard")

        If btnAction.Text = "DELETE" Then
            If txtCOTRate.Text <> COTRateOld Then
                btnAction.Text = "MODIFY"
            End If
        End If
    End Sub

    Private Sub txtCOTRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCOTRate.TextChanged

    End Sub

    Private Sub cmbCaption_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCaption.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The caption is compared with the loaded value, so choosing the same caption again keeps
    ''' DELETE.
    ''' </summary>
    Private Sub cmbCaption_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCaption.SelectionChangeCommitted
        If btnAction.Text = "DELETE" Then
            If cmbCaption.SelectedItem <> CaptionOld Then
                btnAction.Text = "MODIFY"
            End If
        End If
    End Sub
End Class
