''' <summary>
''' Maintains general-ledger accounts in the GLAccounts table for the current company, covering
''' detail accounts (AccountHead='N') and account heads (AccountHead='Y') through two parallel sets
''' of controls. Leaving a code box looks the code up: a missing row offers ADD, an existing row
''' offers DELETE, and editing the name, head, group or currency switches that button to MODIFY. The
''' action button opens an audit transaction and a main transaction, validates, writes, logs an
''' audit entry and commits both, rolling both back on an exception. Head accounts fill the head and
''' summary combos as "Name = Code" text, which handlers parse back into codes kept in form fields.
''' </summary>
Public Class frmGLAccounts
    ''' <summary>
    ''' MyLen and MyPos hold the length and the '=' position used when splitting a "Name = Code"
    ''' combo item into its code.
    ''' </summary>
    Dim MyLen As Integer, i, MyPos
    ''' <summary>
    ''' Form-level state shared between handlers: SumAcctCode and AccountGroup carry the chosen
    ''' head's code and group into the detail save, the ...Old names hold the loaded names for
    ''' change detection, and a caller sets AddItem and AddItemCurrencyCode before the form loads to
    ''' open it in add-only mode with a fixed currency.
    ''' </summary>
    Public SumAcctCode, AccountNameOld, AccountGroup, AccountNameHeadOld, SumAcctCodeHead,AddItem,AddItemCurrencyCode
    ''' <summary>
    ''' Fills the currency combo from the company's Currency entries and both head combos, then sets
    ''' the form up for normal use or, when AddItem is "Y", for adding one account in a fixed
    ''' currency with no lookup.
    ''' </summary>
    Private Sub frmGLAccounts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' A base currency is required; without one the user is told where to set it and the
            ' form is asked to close.
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("No Base Currency Selected, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
            End If

            formProperties(Me)
            Me.DoubleBuffered = True
            ' " None" goes in first so it is the top summary choice for heads;
            ' cmbSumAcct_SelectionChangeCommitted tests for this exact text, leading space
            ' included.
            cmbSumAcct.Items.Add(" None")
            Dim EntriesQuery = " 01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & "and EntryType='Currency' order by Description"
            Dim entriesRs As DataSet = Nothing
            DBCONN.LoadDataset(EntriesQuery, entriesRs, "", "M")
            ' Currency items bind by EntryCode, so SelectedValue is the code that is saved and
            ' compared, while users see Description.
            cmbCurrency.DataSource = entriesRs.Tables(0)
            cmbCurrency.DisplayMember = "Description"
            cmbCurrency.ValueMember = "EntryCode"
            ' In this form DBIndex is set to 2 before each Cx call, and LoadList reads through
            ' frmParent.Conn straight after.
            frmParent.DBIndex = 2
            Cx()
            LoadList()
            ' Add-only mode: the lookup is hidden and the currency is locked to the caller's code,
            ' so the new account can only be created in that currency.
            if AddItem="Y" Then
                btnLookup.Visible=false
                ClearControls()
                cmbCurrency.SelectedValue =AddItemCurrencyCode 
                cmbCurrency.Enabled =false
                LinkLoad.Visible=false
            Else
                btnLookup.Visible=True
                ' Setting an EntryCode that no row holds leaves the currency combo with no
                ' selection.
                cmbCurrency.SelectedValue =""
                cmbCurrency.Enabled =true
                LinkLoad.Visible=true
            End If
            LinkLoad.Visible=False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Reads each head account of the company in name order and adds it as "Name = Code" to both
    ''' the detail head combo and the head summary combo; neither combo is cleared first, so each
    ''' call appends.
    ''' </summary>
    Private Sub LoadList()
        frmParent.Conn.Open()
        DBSelect("select * from GLAccounts where CompanyCode='" & frmParent.CoyCode & "' " & _
                 "and AccountHead='Y' order by AcctName ASC")
        While frmParent.display.Read() = True
            cmbAcctHead.Items.Add(frmParent.display("AcctName") & " = " & frmParent.display("AcctCode"))
            cmbSumAcct.Items.Add(frmParent.display("AcctName") & " = " & frmParent.display("AcctCode"))
        End While
        frmParent.Conn.Close()
    End Sub

    ''' <summary>
    ''' Leaving the account code box looks the account up; an empty box does nothing, so the
    ''' displayed values stay until a code is typed.
    ''' </summary>
    Private Sub txtAcctCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAcctCode.LostFocus
        Try
            If txtAcctCode.Text = "" Then Exit Sub

            ' DBIndex is 2 for Cx and 1 for Cx2, the same pairing used in btnAction_Click.
            frmParent.DBIndex = 2
            Cx()
            frmParent.DBIndex = 1
            Cx2()
            ' Clearing first means a code that is not found leaves blank fields rather than the
            ' previous account's values.
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the detail side to an unloaded state: hides both buttons and empties the name, head,
    ''' group and summary code; the code box is left to callers, and in add-only mode the currency
    ''' fixed at load is kept.
    ''' </summary>
    Private Sub ClearControls()
        btnAction.Visible = False
        btnPeriodSummary.Visible = False
        AccountNameOld = ""
        txtAccountName.Text = ""
        cmbAcctHead.SelectedItem = Nothing
        AccountGroup=""
        SumAcctCode=""
        If AddItem <> "Y" Then
            cmbCurrency.SelectedValue=""
        End If
       
    End Sub
    ''' <summary>
    ''' Loads the detail account named in txtAcctCode and sets the action button from what it finds
    ''' and from the user's flags, then shows the stored name, currency and head.
    ''' </summary>
    Private Sub RetrieveData()
        frmParent.Conn.Open()

        DBSelect("select * from GLAccounts where CompanyCode='" & frmParent.CoyCode & "' " & _
                 "and AccountHead='N' and AcctCode='" & txtAcctCode.Text.Replace("'", "''") & "'")
        ' No such detail account: ADD is offered only when the GLTrAcctMgtManGlAcctsDAT flag
        ' equals 1; otherwise the button stays hidden from ClearControls.
        If frmParent.display.Read() = False Then
            frmParent.Conn.Close()
            If frmParent.GLTrAcctMgtManGlAcctsDAT = 1 Then
                btnAction.Text = "ADD"

                btnAction.Visible = True
            End If
            Exit Sub
        Else
            ' In add-only mode an existing code shows nothing and leaves the button hidden, so
            ' that account cannot be changed or deleted from here.
            If AddItem = "Y" Then
                frmParent.Conn.Close()
                Exit Sub
            End If
            If frmParent.GLTrAcctMgtManGlAcctsENQ <> 1 Then
                frmParent.Conn.Close()
                MsgBox("User not authorised to do GL Enquiry", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            ' A loaded row starts as DELETE; the change handlers later switch it to MODIFY when
            ' the name, head or currency is edited.
            If frmParent.GLTrAcctMgtManGlAcctsMOD = 1 Then
                btnAction.Text = "DELETE"
                btnPeriodSummary.Visible = True
                btnAction.Visible = True
            End If
        End If

        ' AccountNameOld keeps the stored name so txtAccountName_LostFocus can tell whether the
        ' user changed it.
        AccountNameOld = frmParent.display("AcctName")
        txtAccountName.Text = frmParent.display("AcctName")

        cmbCurrency.SelectedValue = frmParent.display("CurrencyCode")
        ' SumAcct holds the head's code; it and AccountGroup are kept in fields because AddData
        ' writes them back on MODIFY.
        SumAcctCode = frmParent.display("SumAcct")
        AccountGroup = frmParent.display("AccountGroup")
        frmParent.Conn.Close()

        ' The first reader is finished with before the head lookup reuses frmParent.Conn.
        frmParent.Conn.Open()

        ' Looks up the head named by SumAcct to build the same "Name = Code" text LoadList added,
        ' so SelectedItem matches an existing item.
        DBSelect("select * from GLAccounts where CompanyCode='" & frmParent.CoyCode & "' " & _
                 "and AccountHead='Y' and AcctCode='" & EscapeQuotes(SumAcctCode) & "'")
        If frmParent.display.Read() = True Then
            cmbAcctHead.SelectedItem = frmParent.display("AcctName") & " = " & frmParent.display("AcctCode")
        Else
            ' With no matching head row, the raw code is shown as text instead; it matches none of
            ' the items LoadList built.
            cmbAcctHead.Text = SumAcctCode
        End If
        frmParent.Conn.Close()
    End Sub
    Private Sub txtAcctCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAcctCode.TextChanged

    End Sub
    ''' <summary>
    ''' Turns Nothing into text by concatenating with "" and doubles single quotes so the value can
    ''' sit inside a quoted SQL literal; for example AB'C becomes AB''C.
    ''' </summary>
    Private Function EscapeQuotes(ByVal value As Object) As String
        Return (value & "").Replace("'", "''")
    End Function
    ''' <summary>
    ''' Runs the chosen ADD, MODIFY or DELETE for a detail account inside two transactions, audit
    ''' first and main second; both commit only after validation, the write and the audit entry
    ''' succeed.
    ''' </summary>
    Private Sub btnAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAction.Click
        Dim ErrorInd

        Try

            'Start Audit Connection
            'Start Audit Trail
            frmParent.DBIndex = 1 'use DATABASE
            ' The audit transaction is begun with DBIndex 1 before the main one with DBIndex 2;
            ' the catch block rolls them back in that same order.
            AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBAudTransactions()


            'Start Transaction
            frmParent.DBIndex = 2
            Cx()
            frmParent.Conn.Open()
            frmParent.Tx = frmParent.Conn.BeginTransaction
            DBTransactions()

            ' Cx2 comes after the main transaction starts; CheckData and the DELETE check in
            ' AddData read through Conn2, outside the main transaction.
            Cx2()

            ErrorInd = ""
            CheckData(ErrorInd)
            ' A failed check calls RollbackOpen and leaves the form as it is, so the user can
            ' correct the entry and press the button again.
            If ErrorInd = "Y" Then RollbackOpen() : Exit Sub

            AddData(ErrorInd)
            If ErrorInd = "Y" Then RollbackOpen() : Exit Sub

            ' The button text picks the audit description; the log line records the code, name,
            ' head and currency as they stand after the write.
            Dim DescString = "", LogString = ""

            If btnAction.Text = "ADD" Then
                DescString = "Created New GL Account"
            End If
            If btnAction.Text = "MODIFY" Then
                DescString = "Modified Existing GL Account"
            End If

            If btnAction.Text = "DELETE" Then
                DescString = "Deleted Existing GL Account"
            End If

            LogString = "AcctCode=" & txtAcctCode.Text & "/AccountName=" & txtAccountName.Text & "/AcctHead=" & cmbAcctHead.SelectedValue _
                & "/Currency=" & cmbCurrency.SelectedValue
            AuditTransaction("GL Account", DescString, LogString)

            ' COMMIT THE TRANSACTION
            frmParent.AudTx.Commit()
            ' The audit transaction has already committed here; if this main commit throws, the
            ' catch still tries to roll back both.
            frmParent.Tx.Commit()

            frmParent.AudConn.Close()
            frmParent.Conn.Close()
            ' Add-only mode hands the new code back through frmParent.ComboBoxReturnedValue and
            ' closes instead of showing a message.
            If AddItem = "Y" Then
                frmParent.ComboBoxReturnedValue = txtAcctCode.Text
                me.Close
                Exit Sub
            End if
            If btnAction.Text = "ADD" Then
                MsgBox("GL Account Added Successfully", MsgBoxStyle.Information, Me.Text)
            End If
            If btnAction.Text = "MODIFY" Then
                MsgBox("GL Account Modified Successfully", MsgBoxStyle.Information, Me.Text)
            End If
            If btnAction.Text = "DELETE" Then
                MsgBox("GL Account Deleted Successfully", MsgBoxStyle.Information, Me.Text)
            End If

            ' Clearing the code as well returns the form to the empty state it had before the
            ' lookup.
            ClearControls()
            txtAcctCode.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' Rollbacks sit in their own Try so a failing rollback only reports its message.
            Try
                frmParent.AudTx.Rollback()
                frmParent.Tx.Rollback()
            Catch ex2 As Exception
                MsgBox(ex2.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Stops at the first failing rule, shows why and sets ErrorInd to "Y": code, name, head and
    ''' currency must be filled, a new code must not already exist as a detail account, and a delete
    ''' must be confirmed with OK.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        Dim MsgBoxAnswer

        If txtAcctCode.Text = "" Then
            MsgBox("GL Account Code cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If txtAccountName.Text = "" Then
            MsgBox("GL Account Name cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        ' An unset selection (Nothing) compares equal to "" under VB's late-bound comparison, so a
        ' cleared combo counts as blank.
        If cmbAcctHead.SelectedItem = "" Then
            MsgBox("Account Head cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If cmbCurrency.SelectedValue = "" Then
            MsgBox("Currency cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        ' Checked again at save time against detail rows only, so a head with the same code does
        ' not block the add.
        If btnAction.Text = "ADD" Then
            frmParent.Conn2.Open()
            DBSelect2("select * from GLAccounts where CompanyCode='" & frmParent.CoyCode & "' " & _
                      "and AcctCode='" & txtAcctCode.Text.Replace("'", "''") & "' and AccountHead='N'")
            If frmParent.display2.Read() = True Then
                MsgBox("Account Code-> " & txtAcctCode.Text & " for year--> " & frmParent.AcctYear & " exists in the database", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                frmParent.Conn2.Close()
                Exit Sub
            End If
            frmParent.Conn2.Close()
        End If

        If btnAction.Text = "DELETE" Then
            ' Cancel (vbCancel) stops the save; OK lets it go on.
            MsgBoxAnswer = MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text)

            If MsgBoxAnswer = vbCancel Then
                ErrorInd = "Y"
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Performs the write for the button's action through DBTransQuery, inside the main transaction
    ''' begun by btnAction_Click; text taken from the form is quote-doubled before it is placed in a
    ''' literal.
    ''' </summary>
    Private Sub AddData(ByRef ErrorInd)
        If btnAction.Text = "ADD" Then
            ' Values go in the order company, code, name, head code, currency, group and head flag
            ' 'N'; being positional, they must match the GLAccounts column order.
            DBTransQuery("insert into GLAccounts values('" & frmParent.CoyCode & "', " & _
                         "'" & txtAcctCode.Text.Replace("'", "''") & "','" & txtAccountName.Text.Replace("'", "''") & "','" & EscapeQuotes(SumAcctCode) & "', " & _
                         "'" & EscapeQuotes(cmbCurrency.SelectedValue) & "','" & EscapeQuotes(AccountGroup) & "','N')")
        End If

        If btnAction.Text = "DELETE" Then
            ' To check whether there are records in GLTransactions
            frmParent.Conn2.Open()
            ' Any GLTransactions row for this account number in the company, in any year, blocks
            ' the delete; the message shows the year of the first row read.
            DBSelect2("select * from GLTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                      "and AccountNumber='" & txtAcctCode.Text.Replace("'", "''") & "'")
            If frmParent.display2.Read() = True Then
                MsgBox("There are existing transactions for Account Code-> " & txtAcctCode.Text & " for year--> " & frmParent.display2("AcctYear") & ". Accounts with General Ledger transaction(s) cannot be deleted", MsgBoxStyle.Critical, Me.Text)
                frmParent.Conn2.Close()
                ErrorInd = "Y"
                Exit Sub
            End If
            frmParent.Conn2.Close()
            DBTransQuery("delete from GLAccounts where CompanyCode='" & frmParent.CoyCode & "' " & _
                         "and AcctCode='" & txtAcctCode.Text.Replace("'", "''") & "' and AccountHead='N'")
        End If

        If btnAction.Text = "MODIFY" Then
            ' MODIFY rewrites name, head, group and currency; company, code and the 'N' flag only
            ' select the row.
            DBTransQuery("update GLAccounts set AcctName='" & txtAccountName.Text.Replace("'", "''") & "', " & _
                         "SumAcct='" & EscapeQuotes(SumAcctCode) & "',AccountGroup='" & EscapeQuotes(AccountGroup) & "', " & _
                         "CurrencyCode='" & EscapeQuotes(cmbCurrency.SelectedValue) & "' where CompanyCode='" & frmParent.CoyCode & "' " & _
                         "and AcctCode='" & txtAcctCode.Text.Replace("'", "''") & "' and AccountHead='N'")
        End If
    End Sub
    Private Sub cmbAcctHead_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAcctHead.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Splits the chosen "Name = Code" item into its code, then reads that head to copy its
    ''' AccountGroup into the detail account. Example: "Cash at Bank = 1000" has length 19 and '='
    ''' at 14, so Right takes 19 - 14 - 1 = 4 characters, "1000".
    ''' </summary>
    Private Sub cmbAcctHead_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAcctHead.SelectionChangeCommitted
        MyLen = Len(cmbAcctHead.SelectedItem)
        ' InStr finds the first '=', so the split assumes the name part holds none.
        MyPos = InStr(cmbAcctHead.SelectedItem, "=")
        SumAcctCode = Microsoft.VisualBasic.Right(cmbAcctHead.SelectedItem, MyLen - MyPos - 1)

        frmParent.DBIndex = 2
        Cx()

        frmParent.Conn.Open()
        DBSelect("select * from GLAccounts where CompanyCode='" & frmParent.CoyCode & "' " & _
                 "and AccountHead='Y' and AcctCode='" & EscapeQuotes(SumAcctCode) & "'")
        If frmParent.display.Read() = True Then
            AccountGroup = frmParent.display("AccountGroup")
        Else
            ' A head missing from the table is refused and the selection cleared, which CheckData
            ' then reports as blank.
            MsgBox("Summary Account does not exist", MsgBoxStyle.Information, Me.Text)
            cmbAcctHead.SelectedItem = Nothing
            Exit Sub
        End If
        frmParent.Conn.Close()
        ' Picking a head on a loaded account turns DELETE into MODIFY; ADD stays ADD.
        If btnAction.Text = "DELETE" Then
            btnAction.Text = "MODIFY"
        End If
    End Sub

    Private Sub cmbCurrency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' The name only counts as changed when it differs from AccountNameOld on leaving the box, so
    ''' typing and then restoring the same name keeps DELETE.
    ''' </summary>
    Private Sub txtAccountName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccountName.LostFocus
        If btnAction.Text = "DELETE" Then
            If txtAccountName.Text <> AccountNameOld Then
                btnAction.Text = "MODIFY"
            End If
        End If
    End Sub

    Private Sub txtAccountName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAccountName.TextChanged
    End Sub


    Private Sub cmbCurrency_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectionChangeCommitted
        ' A committed currency pick on a loaded account means MODIFY.
        If btnAction.Text = "DELETE" Then
            btnAction.Text = "MODIFY"
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        me.Close
    End Sub

    ''' <summary>
    ''' Opens the lookup dialog for users whose GLTrAcctMgtManGlAcctsENQ flag is 1 and, once it
    ''' closes, loads whatever code is then in txtAcctCode.
    ''' </summary>
    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            If frmParent.GLTrAcctMgtManGlAcctsENQ <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If
            ClearControls()

            ' Emptied first, so after the dialog the code box holds only what was entered while it
            ' was open.
            txtAcctCode.Text = ""
            frmGLAccountsLK.Location = New Point(400, 600)

            frmGLAccountsLK.ShowDialog()

            frmParent.DBIndex = 2
            Cx()
            frmParent.DBIndex = 1
            Cx2()
            RetrieveData()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub
    ''' <summary>
    ''' Opens the period summary for the loaded account between frmParent.StartYearDate and
    ''' frmParent.EndYearDate.
    ''' </summary>
    Private Sub btnShowTrans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeriodSummary.Click
        Try
            DisplayPeriodSummary(txtAcctCode.Text, txtAccountName.Text, AccountGroup, cmbCurrency.SelectedValue, cmbCurrency.Text, frmParent.StartYearDate, frmParent.EndYearDate)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Fills frmPeriodSummary with the account's details and a currency list, then shows it
    ''' modally. Each currency combo gets a table holding the account's currency and, when that
    ''' differs from the base currency, the base currency as a second row; both combos start on the
    ''' account's currency. For an account in currency X with base Y, each list is X then Y; for an
    ''' account in Y, each holds Y alone.
    ''' </summary>
    Public Sub DisplayPeriodSummary(ByVal AcctCode, ByVal AcctName, ByVal AcctGroup, ByVal CurrencyCode, ByVal CurrencyName, ByVal StartDate, ByVal EndDate)
        frmPeriodSummary.txtAcctCode.Text = AcctCode
        frmPeriodSummary.txtAccountName.Text = AcctName
        frmPeriodSummary.txtAcctGroup.Text = AcctGroup
        ' Two separate tables rather than one shared, so the two combos on the same form do not
        ' follow one binding position and can be set apart.
        Dim TableCurrency As DataTable = New DataTable        ' add table
        Dim TableCurrency2 As DataTable = New DataTable        ' add table
        Dim ColId As DataColumn = New DataColumn("EntryCode", Type.GetType("System.String"))
        Dim ColId2 As DataColumn = New DataColumn("EntryCode", Type.GetType("System.String"))
        Dim ColDesc As DataColumn = New DataColumn("Description", Type.GetType("System.String"))
        Dim ColDesc2 As DataColumn = New DataColumn("Description", Type.GetType("System.String"))
        TableCurrency.Columns.Add(ColId)            ' add ColId to the Table
        TableCurrency2.Columns.Add(ColId2)            ' add ColId2 to the Table
        TableCurrency.Columns.Add(ColDesc)            ' add ColDesc to the Table
        TableCurrency2.Columns.Add(ColDesc2)            ' add ColDesc2 to the Table

        Dim CurrencySet As New DataSet            ' create DataSet
        Dim CurrencySet2 As New DataSet            ' create DataSet
        CurrencySet.Tables.Add(TableCurrency)         ' add TableCurrency to the DataSet
        CurrencySet2.Tables.Add(TableCurrency2)         ' add TableCurrency2 to the DataSet

        'Clear the Currency ComboBoxes
        frmPeriodSummary.cmbCurrency.DataSource = Nothing
        frmPeriodSummary.cmbCurrency2.DataSource = Nothing

        Dim CurrencyRow As DataRow
        Dim CurrencyRow2 As DataRow

        'Add the account's currency
        CurrencyRow = CurrencySet.Tables(0).Rows.Add()        ' select table and add row
        CurrencyRow2 = CurrencySet2.Tables(0).Rows.Add()       ' select table and add row
        CurrencyRow.Item("EntryCode") = CurrencyCode
        CurrencyRow2.Item("EntryCode") = CurrencyCode
        CurrencyRow.Item("Description") = CurrencyName
        CurrencyRow2.Item("Description") = CurrencyName

        ' The base currency row is added only when it would not repeat the account's own currency.
        If CurrencyCode <> frmParent.BaseCurrencyCode Then
            CurrencyRow = CurrencySet.Tables(0).Rows.Add()        ' select table and add row
            CurrencyRow2 = CurrencySet2.Tables(0).Rows.Add()       ' select table and add row
            CurrencyRow.Item("EntryCode") = frmParent.BaseCurrencyCode
            CurrencyRow2.Item("EntryCode") = frmParent.BaseCurrencyCode
            CurrencyRow.Item("Description") = frmParent.BaseCurrencyName
            CurrencyRow2.Item("Description") = frmParent.BaseCurrencyName
        End If

        frmPeriodSummary.cmbCurrency.DataSource = CurrencySet.Tables(0)         ' fill the Currency ComboBox with the data from DataTable
        frmPeriodSummary.cmbCurrency.DisplayMember = "Description"            ' display the field "Description"
        frmPeriodSummary.cmbCurrency.ValueMember = "EntryCode"              ' field which is used as ID for selecting the items of the ComboBox
        frmPeriodSummary.cmbCurrency2.DataSource = CurrencySet2.Tables(0)         ' fill the Currency ComboBox with the data from DataTable
        frmPeriodSummary.cmbCurrency2.DisplayMember = "Description"            ' display the field "Description"
        frmPeriodSummary.cmbCurrency2.ValueMember = "EntryCode"              ' field which is used as ID for selecting the items of the ComboBox

        ' Selection is set after DataSource, DisplayMember and ValueMember, because SelectedValue
        ' is matched against the EntryCode column.
        frmPeriodSummary.cmbCurrency.SelectedValue = CurrencyCode
        frmPeriodSummary.cmbCurrency2.SelectedValue = CurrencyCode
        frmPeriodSummary.dtpStartDate.Format = DateTimePickerFormat.Custom
        frmPeriodSummary.dtpStartDate.CustomFormat = frmParent.Dateformat
        frmPeriodSummary.dtpEndDate.Format = DateTimePickerFormat.Custom
        frmPeriodSummary.dtpEndDate.CustomFormat = frmParent.Dateformat
        ' Dates come from the caller; btnShowTrans_Click passes frmParent.StartYearDate and
        ' frmParent.EndYearDate.
        frmPeriodSummary.dtpStartDate.Value = StartDate
        frmPeriodSummary.dtpEndDate.Value = EndDate
        frmPeriodSummary.ShowDialog()            ' show the Period Summary Form
    End Sub

    Private Sub btnCloseHead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseHead.Click
        me.Close
    End Sub

    ''' <summary>
    ''' Head side of the form: leaving the head code box looks the head up, doing nothing when the
    ''' box is empty.
    ''' </summary>
    Private Sub txtAcctCodeHead_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAcctCodeHead.LostFocus
        Try
            If txtAcctCodeHead.Text = "" Then Exit Sub

            ClearControlsHead()
            RetrieveDataHead()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtAcctCodeHead_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAcctCodeHead.TextChanged

    End Sub
    ''' <summary>
    ''' Resets the head side controls and its summary code; the head code box is left to callers.
    ''' </summary>
    Private Sub ClearControlsHead()
        btnActionHead.Visible = False
        AccountNameHeadOld = ""
        txtAccountNameHead.Text = ""
        cmbSumAcct.SelectedItem = Nothing
        cmbAcctGroup.SelectedItem = Nothing
        SumAcctCodeHead=""
    End Sub
    ''' <summary>
    ''' Loads the head account with the typed code; no row offers ADD and a row offers DELETE, then
    ''' the stored name, group and summary head are shown, the summary head in the same "Name =
    ''' Code" text LoadList built.
    ''' </summary>
    Private Sub RetrieveDataHead()
        frmParent.DBIndex = 2
        Cx()
        frmParent.Conn.Open()

        DBSelect("select * from GLAccounts where CompanyCode='" & frmParent.CoyCode & "' " & _
                 "and AcctCode='" & txtAcctCodeHead.Text.Replace("'", "''") & "' and AccountHead='Y'")
        If frmParent.display.Read() = False Then
            frmParent.Conn.Close()
            btnActionHead.Text = "ADD"

            btnActionHead.Visible = True
            Exit Sub
        Else
            btnActionHead.Text = "DELETE"
            btnActionHead.Visible = True
        End If

        AccountNameHeadOld = frmParent.display("AcctName")
        txtAccountNameHead.Text = frmParent.display("AcctName")

        SumAcctCodeHead = frmParent.display("SumAcct")

        ' The stored group is matched against cmbAcctGroup's items by value, so a group not among
        ' them leaves the selection cleared by ClearControlsHead.
        cmbAcctGroup.SelectedItem = frmParent.display("AccountGroup")
        frmParent.Conn.Close()

        frmParent.Conn.Open()

        DBSelect("select * from GLAccounts where CompanyCode='" & frmParent.CoyCode & "' " & _
                 "and AccountHead='Y' and AcctCode='" & EscapeQuotes(SumAcctCodeHead) & "'")
        If frmParent.display.Read() = True Then
            cmbSumAcct.SelectedItem = frmParent.display("AcctName") & " = " & frmParent.display("AcctCode")
        Else
            ' A summary code with no head row, such as " None" stored from the summary combo, is
            ' shown as raw text.
            cmbSumAcct.Text = SumAcctCodeHead
        End If
        frmParent.Conn.Close()
    End Sub
    ''' <summary>
    ''' Same two-transaction flow as btnAction_Click, for head accounts; on success it also keeps
    ''' both head combos' item lists in step with the table.
    ''' </summary>
    Private Sub btnActionHead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnActionHead.Click
        Dim ErrorInd
        Try
            'Start Audit Connection
            'Start Audit Trail
            frmParent.DBIndex = 1 'use DATABASE
            AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBAudTransactions()


            'Start Transaction
            frmParent.DBIndex = 2
            Cx()
            frmParent.Conn.Open()
            frmParent.Tx = frmParent.Conn.BeginTransaction
            DBTransactions()

            Cx2()

            ErrorInd = ""
            CheckDataHead(ErrorInd)
            If ErrorInd = "Y" Then RollbackOpen() : Exit Sub

            ' AddDataHead sets no error flag, so only CheckDataHead or an exception stops the
            ' commit.
            AddDataHead()

            Dim DescString = "", LogString = ""

            If btnActionHead.Text = "ADD" Then
                DescString = "Created New GL Account"
            End If
            If btnActionHead.Text = "MODIFY" Then
                DescString = "Modified Existing GL Account"
            End If

            If btnActionHead.Text = "DELETE" Then
                DescString = "Deleted Existing GL Account"
            End If

            LogString = "AcctCode=" & txtAcctCodeHead.Text & "/AccountName=" & txtAccountNameHead.Text & "/SumAcct=" & cmbSumAcct.SelectedValue _
                & "/AcctGroup=" & cmbAcctGroup.SelectedItem
            AuditTransaction("GL Account", DescString, LogString)

            ' COMMIT THE TRANSACTION
            frmParent.AudTx.Commit()
            frmParent.Tx.Commit()

            frmParent.AudConn.Close()
            frmParent.Conn.Close()
            ' Added or deleted heads are reflected in both combos by their exact "Name = Code"
            ' text, so removal only finds the item while the name box still holds the loaded name;
            ' MODIFY leaves the combo texts as they were.
            If btnActionHead.Text = "ADD" Then
                cmbSumAcct.Items.Add(txtAccountNameHead.Text & " = " & txtAcctCodeHead.Text)
                cmbAcctHead.Items.Add(txtAccountNameHead.Text & " = " & txtAcctCodeHead.Text)
            End If
            If btnActionHead.Text = "DELETE" Then
                cmbSumAcct.Items.Remove(txtAccountNameHead.Text & " = " & txtAcctCodeHead.Text)
                cmbAcctHead.Items.Remove(txtAccountNameHead.Text & " = " & txtAcctCodeHead.Text)
            End If

            If btnActionHead.Text = "ADD" Then
                MsgBox("GL Account Head Added Successfully", MsgBoxStyle.Information, Me.Text)
            End If
            If btnActionHead.Text = "MODIFY" Then
                MsgBox("GL Account Head Modified Successfully", MsgBoxStyle.Information, Me.Text)
            End If
            If btnActionHead.Text = "DELETE" Then
                MsgBox("GL Account Head Deleted Successfully", MsgBoxStyle.Information, Me.Text)
            End If

            ClearControlsHead()
            txtAcctCodeHead.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Try
                ' Here the main transaction is rolled back before the audit one.
                frmParent.Tx.Rollback()
                frmParent.AudTx.Rollback()
            Catch ex2 As Exception
                MsgBox(ex2.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Same first-failure rules as CheckData, for heads: code, name, summary head and group are
    ''' required, a new code must not already exist as a head, and a delete must be confirmed.
    ''' </summary>
    Private Sub CheckDataHead(ByRef ErrorInd)
        Dim MsgBoxAnswer

        If txtAcctCodeHead.Text = "" Then
            MsgBox("Account Head Code cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If txtAccountNameHead.Text = "" Then
            MsgBox("Account Head Name cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        ' " None" is a real item, so choosing it passes this check; only no selection fails.
        If cmbSumAcct.SelectedItem = "" Then
            MsgBox("Summary Account cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If cmbAcctGroup.SelectedItem = "" Then
            MsgBox("Account Group must not be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If btnActionHead.Text = "ADD" Then
            frmParent.Conn2.Open()
            DBSelect2("select * from GLAccounts where CompanyCode='" & frmParent.CoyCode & "' " & _
                      "and AccountHead='Y' and AcctCode='" & txtAcctCodeHead.Text.Replace("'", "''") & "'")
            If frmParent.display2.Read() = True Then
                MsgBox("Account Head Code-> " & txtAcctCodeHead.Text & " exists in the database", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                frmParent.Conn2.Close()
                Exit Sub
            End If
            frmParent.Conn2.Close()
        End If

        If btnActionHead.Text = "DELETE" Then
            MsgBoxAnswer = MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text)

            If MsgBoxAnswer = vbCancel Then
                ErrorInd = "Y"
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the head change inside the main transaction; a new head is stored with an empty
    ''' currency and head flag 'Y'.
    ''' </summary>
    Private Sub AddDataHead()
        If btnActionHead.Text = "ADD" Then
            DBTransQuery("insert into GLAccounts values('" & frmParent.CoyCode & "', " & _
                         "'" & txtAcctCodeHead.Text.Replace("'", "''") & "','" & txtAccountNameHead.Text.Replace("'", "''") & "','" & EscapeQuotes(SumAcctCodeHead) & "', " & _
                         "'','" & EscapeQuotes(cmbAcctGroup.SelectedItem) & "','Y')")
        End If

        If btnActionHead.Text = "DELETE" Then
            DBTransQuery("delete from GLAccounts where CompanyCode='" & frmParent.CoyCode & "' " & _
                         "and AcctCode='" & txtAcctCodeHead.Text.Replace("'", "''") & "' and AccountHead='Y'")
        End If

        If btnActionHead.Text = "MODIFY" Then
            DBTransQuery("update GLAccounts set AcctName='" & txtAccountNameHead.Text.Replace("'", "''") & "', " & _
                         "SumAcct='" & EscapeQuotes(SumAcctCodeHead) & "', " & _
                         "AccountGroup='" & EscapeQuotes(cmbAcctGroup.SelectedItem) & "' where CompanyCode='" & frmParent.CoyCode & "' " & _
                         "and AcctCode='" & txtAcctCodeHead.Text.Replace("'", "''") & "' and AccountHead='Y'")

            ' After a head MODIFY, every detail account whose SumAcct is this head's code gets the
            ' head's group, keeping detail groups equal to their head's; heads that point to this
            ' head are not touched.
            DBTransQuery("update GLAccounts set AccountGroup='" & EscapeQuotes(cmbAcctGroup.SelectedItem) & "' " & _
                         "where CompanyCode='" & frmParent.CoyCode & "' and AccountHead='N' " & _
                         "and SumAcct='" & txtAcctCodeHead.Text.Replace("'", "''") & "'")
        End If
    End Sub

    Private Sub cmbSumAcct_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSumAcct.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Turns the chosen summary item into a code: " None" is stored as that text, leading space
    ''' included; any other item is split at its first '=', e.g. "Assets = 1" has length 10 and '='
    ''' at 8, giving 10 - 8 - 1 = 1 character, "1".
    ''' </summary>
    Private Sub cmbSumAcct_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSumAcct.SelectionChangeCommitted
        If cmbSumAcct.SelectedItem = " None" Then
            SumAcctCodeHead=" None"
        Else
            MyLen = Len(cmbSumAcct.SelectedItem)
            MyPos = InStr(cmbSumAcct.SelectedItem, "=")
            SumAcctCodeHead = Microsoft.VisualBasic.Right(cmbSumAcct.SelectedItem, MyLen - MyPos - 1)
        End If
        If btnActionHead.Text = "DELETE" Then
            btnActionHead.Text = "MODIFY"
        End If
    End Sub

    ''' <summary>
    ''' As on the detail side, a name edit switches DELETE to MODIFY only when the text differs from
    ''' AccountNameHeadOld on leaving the box.
    ''' </summary>
    Private Sub txtAccountNameHead_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccountNameHead.LostFocus
        If btnActionHead.Text = "DELETE" Then
            If txtAccountNameHead.Text <> AccountNameHeadOld Then
                btnActionHead.Text = "MODIFY"
            End If
        End If
    End Sub

    Private Sub txtAccountNameHead_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAccountNameHead.TextChanged
    End Sub

    Private Sub cmbAcctGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAcctGroup.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' A committed group pick on a loaded head switches DELETE to MODIFY.
    ''' </summary>
    Private Sub cmbAcctGroup_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAcctGroup.SelectionChangeCommitted
        If btnActionHead.Text = "DELETE" Then
            btnActionHead.Text = "MODIFY"
        End If
    End Sub

    ''' <summary>
    ''' Asks for an .xls or .xlsx file, reads its first sheet through LoadExcel and shows the first
    ''' four cells of each row one message at a time, skipping DBNull cells; each row needs at least
    ''' four columns for row(3) to be read.
    ''' </summary>
    Private Sub LinkLoad_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLoad.LinkClicked
        Dim retryfdExcel As DialogResult
        Dim RsChartofAccts As DataSet
        Dim excelPath = ""
        fdExcel.Title = "Select Excel File"
        ' Filter pairs are label|pattern, giving two choices: *.xls and *.xlsx.
        fdExcel.Filter = "97-2003|*.xls|xlsx|*.xlsx"
        retryfdExcel = fdExcel.ShowDialog
        excelPath = fdExcel.FileName
        If retryfdExcel <> Windows.Forms.DialogResult.Cancel Then
            excelPath = fdExcel.FileName
        End If
        RsChartofAccts = Nothing
        LoadExcel(excelPath, RsChartofAccts)
        For i As Integer = 0 To RsChartofAccts.Tables(0).Rows.Count - 1
            Dim row As DataRow = RsChartofAccts.Tables(0).Rows(i)
            If Not IsDBNull(row(0)) Then
                MsgBox(row(0))
            End If
            If Not IsDBNull(row(1)) Then
                MsgBox(row(1))
            End If
            If Not IsDBNull(row(2)) Then
                MsgBox(row(2))
            End If
            If Not IsDBNull(row(3)) Then
                MsgBox(row(3))
            End If

        Next
    End Sub
    ''' <summary>
    ''' Reads the first sheet of the chosen .xls/.xlsx workbook into ds.Tables(0).
    ''' </summary>
    Private Sub LoadExcel(ByVal Path As Object, ByRef ds As DataSet)
        ' A new DataSet is made on each call, so ds never carries tables from an earlier load.
        ds = New DataSet
        ds.Tables.Add(frmLoadExcel.ReadWorkbook(Path & ""))
    End Sub
End Class
