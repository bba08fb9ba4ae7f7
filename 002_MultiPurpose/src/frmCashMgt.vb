''' <summary>
''' Cash accounts (GLCash): code, name, currency, the GL account they post to and the caption of
''' their transaction reference, in the pattern of frmBankMgt. With AddItem "Y" (from
''' LoadDataSets) a saved code is handed back through frmParent.ComboBoxReturnedValue.
''' </summary>
Public Class frmCashMgt
    ''' <summary>
    ''' AddItemCurrencyCode is the currency the caller fixes when AddItem is "Y"; the currency combo
    ''' is set to it and locked.
    ''' </summary>
    Public AddItem, AddItemCurrencyCode
    ''' <summary>
    ''' These hold the record exactly as RetrieveData read it. FieldChanged compares the controls
    ''' against them to decide whether DELETE becomes MODIFY, and ClearControls empties them for the
    ''' next code.
    ''' </summary>
    Dim CashNameOld, GlAccountOld, CurrencyOld, CaptionOld
    ''' <summary>
    ''' True while RetrieveData fills the controls, so the TextChanged raised by filling txtCashName
    ''' is not taken as a user edit.
    ''' </summary>
    Dim Loading As Boolean

    Private Sub frmCashMgt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Without a base currency the non-AddItem default for cmbCurrency would be empty, so
            ' the form closes before any control is bound.
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("No Base Currency Selected, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
                Exit Sub
            End If
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            ' Currencies are the company's Entries rows of type "Currency": EntryCode is stored
            ' and Description is shown. Appending "" turns a Nothing company code into an empty
            ' string for the query.
            cmbCurrency.DataSource = PostQuery(1, "select EntryCode,Description from Entries where CompanyCode=? and EntryType=? order by Description", frmParent.CoyCode & "", "Currency")
            cmbCurrency.DisplayMember = "Description"
            cmbCurrency.ValueMember = "EntryCode"
            ' In AddItem mode the caller's currency is locked, so any code handed back belongs to
            ' that currency.
            If AddItem = "Y" Then
                cmbCurrency.SelectedValue = AddItemCurrencyCode
                cmbCurrency.Enabled = False
            Else
                cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode
                cmbCurrency.Enabled = True
            End If
            ' LoadList must follow the currency choice, because it filters the GL accounts by
            ' cmbCurrency.SelectedValue.
            LoadList()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Refills cmbGlAccount with the asset accounts of the selected currency.
    ''' LoadDataSets.GLAccounts fills frmParent.GLDs, and its first table becomes the list.
    ''' </summary>
    Private Sub LoadList()
        cmbGlAccount.DataSource = Nothing
        LoadDataSets.GLAccounts(cmbCurrency.SelectedValue, "Load", "Assets", "N")
        cmbGlAccount.DataSource = frmParent.GLDs.Tables(0)
        cmbGlAccount.DisplayMember = "AcctName"
        cmbGlAccount.ValueMember = "AcctCode"
        ' Selecting "" leaves no account chosen, so CheckData blocks a save until one is picked.
        cmbGlAccount.SelectedValue = ""
    End Sub

    ''' <summary>
    ''' Resets the form for a newly typed code. btnAction stays hidden until RetrieveData decides
    ''' between ADD and DELETE, and a locked AddItem currency is left alone.
    ''' </summary>
    Private Sub ClearControls()
        btnAction.Visible = False
        txtCashName.Text = ""
        cmbCaption.SelectedItem = Nothing
        cmbGlAccount.SelectedValue = ""
        If AddItem <> "Y" Then cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode
        CashNameOld = "" : GlAccountOld = "" : CurrencyOld = "" : CaptionOld = ""
    End Sub

    ''' <summary>
    ''' Every time the box loses focus with a non-empty code, the form is cleared and the record is
    ''' read again, so unsaved edits are discarded.
    ''' </summary>
    Private Sub txtCashCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCashCode.LostFocus
        Try
            If txtCashCode.Text = "" Then Exit Sub
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' An unknown code offers ADD when GLBnCashMgtDAT is 1. A found code is shown only with
    ''' GLBnCashMgtENQ = 1, and offers DELETE (later MODIFY) only with GLBnCashMgtMOD = 1.
    ''' </summary>
    Private Sub RetrieveData()
        Dim Rows As DataTable = PostQuery(2, "select * from GLCash where CompanyCode=? and CashCode=?", frmParent.CoyCode & "", txtCashCode.Text)
        If Rows.Rows.Count = 0 Then
            If frmParent.GLBnCashMgtDAT = 1 Then
                btnAction.Text = "ADD"
                btnAction.Visible = True
            End If
            Exit Sub
        End If
        ' In AddItem mode an existing code is neither shown nor offered, since the button stays
        ' hidden.
        If AddItem = "Y" Then Exit Sub
        If frmParent.GLBnCashMgtENQ <> 1 Then
            MsgBox("User not authorised to do Cash Account Enquiry", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If frmParent.GLBnCashMgtMOD = 1 Then
            btnAction.Text = "DELETE"
            btnAction.Visible = True
        End If
        Dim r As DataRow = Rows.Rows(0)
        Loading = True
        cmbCurrency.SelectedValue = r("CurrencyCode") & ""
        LoadList()
        txtCashName.Text = r("CashName") & ""
        cmbGlAccount.SelectedValue = r("GLAccountCode") & ""
        cmbCaption.SelectedItem = r("TransRefCaption") & ""
        CashNameOld = txtCashName.Text : GlAccountOld = r("GLAccountCode") & ""
        CurrencyOld = r("CurrencyCode") & "" : CaptionOld = r("TransRefCaption") & ""
        Loading = False
    End Sub

    ''' <summary>
    ''' A loaded record (DELETE) becomes MODIFY once any field differs from what was read.
    ''' </summary>
    Private Sub FieldChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCashName.TextChanged, cmbGlAccount.SelectionChangeCommitted, cmbCaption.SelectionChangeCommitted
        ' Only a loaded record (DELETE) can turn into MODIFY; ADD stays ADD. Once MODIFY is set,
        ' typing the old value back does not restore DELETE.
        If Loading Or btnAction.Text <> "DELETE" Then Exit Sub
        ' The & "" turns a Nothing selection into "", so it compares against the string Old
        ' values. For example, changing the name from "Petty Cash" to "Petty Cash 2" makes the
        ' action MODIFY.
        If txtCashName.Text <> CashNameOld Or cmbGlAccount.SelectedValue & "" <> GlAccountOld Or cmbCaption.SelectedItem & "" <> CaptionOld Then btnAction.Text = "MODIFY"
    End Sub

    ''' <summary>
    ''' A new currency reloads the accounts and clears the GL selection. A loaded record becomes
    ''' MODIFY without a comparison against CurrencyOld.
    ''' </summary>
    Private Sub cmbCurrency_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectionChangeCommitted
        LoadList()
        If btnAction.Text = "DELETE" Then btnAction.Text = "MODIFY"
    End Sub

    ''' <summary>
    ''' Stops at the first failing check, shows only that message and sets the caller's ErrorInd to
    ''' "Y". A DELETE must also pass every field check and then be confirmed.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        Dim Msg As String = ""
        If txtCashCode.Text = "" Then Msg = "Cash Code cannot be blank"
        If Msg = "" And txtCashName.Text = "" Then Msg = "Cash Account Name cannot be blank"
        If Msg = "" And cmbCurrency.SelectedValue & "" = "" Then Msg = "Currency must be selected"
        If Msg = "" And (cmbGlAccount.SelectedValue & "" = "" Or cmbGlAccount.SelectedValue & "" = "New") Then Msg = "GL Account must be selected"
        If Msg = "" And cmbCaption.SelectedItem & "" = "" Then Msg = "Transaction Reference Caption must be selected"
        If Msg <> "" Then
            MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If btnAction.Text = "DELETE" Then
            If MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Cancel Then ErrorInd = "Y"
        End If
    End Sub

    Private Sub btnAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAction.Click
        Try
            Dim ErrorInd As Object = ""
            CheckData(ErrorInd)
            If ErrorInd = "Y" Then Exit Sub

            ' The audit connection (DBIndex 1) and the main one (DBIndex 2) are each opened with
            ' their own transaction. The GLCash change and the audit entry therefore commit or
            ' roll back together.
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

            ' The action is whatever btnAction shows, as set by RetrieveData, FieldChanged or a
            ' currency change.
            Select Case btnAction.Text
                Case "ADD"
                    PostExec(frmParent.Conn, frmParent.Tx, "insert into GLCash(CompanyCode,CashCode,CashName,GLAccountCode,CurrencyCode,TransRefCaption) values(?,?,?,?,?,?)", _
                             frmParent.CoyCode & "", txtCashCode.Text, txtCashName.Text, cmbGlAccount.SelectedValue & "", cmbCurrency.SelectedValue & "", cmbCaption.SelectedItem & "")
                Case "MODIFY"
                    PostExec(frmParent.Conn, frmParent.Tx, "update GLCash set CashName=?,GLAccountCode=?,CurrencyCode=?,TransRefCaption=? where CompanyCode=? and CashCode=?", _
                             txtCashName.Text, cmbGlAccount.SelectedValue & "", cmbCurrency.SelectedValue & "", cmbCaption.SelectedItem & "", frmParent.CoyCode & "", txtCashCode.Text)
                Case "DELETE"
                    PostExec(frmParent.Conn, frmParent.Tx, "delete from GLCash where CompanyCode=? and CashCode=?", frmParent.CoyCode & "", txtCashCode.Text)
            End Select

            ' The audit entry is written inside the open transactions and lists the saved values
            ' joined by "/".
            Dim AudMessage As String = PostAuditMessage(btnAction.Text, "Cash Account")
            AutoVoucherNo.AuditTransaction("Cash Accounts", AudMessage, "CashCode=" & txtCashCode.Text & "/Cash Name=" & txtCashName.Text & _
                                           "/GlAccount=" & cmbGlAccount.SelectedValue & "/CurrencyCode=" & cmbCurrency.SelectedValue & "/TransRefCaption=" & cmbCaption.SelectedItem)
            ' The main transaction commits before the audit one, and both connections are closed
            ' only after both commits.
            frmParent.Tx.Commit()
            frmParent.AudTx.Commit()
            frmParent.Conn.Close()
            frmParent.AudConn.Close()

            ' In AddItem mode the saved code goes back through ComboBoxReturnedValue and the form
            ' closes without a message.
            If AddItem = "Y" Then
                frmParent.ComboBoxReturnedValue = txtCashCode.Text
                Me.Close()
                Exit Sub
            End If
            Dim Done As String = "Added"
            If btnAction.Text = "MODIFY" Then Done = "Modified"
            If btnAction.Text = "DELETE" Then Done = "Deleted"
            MsgBox("Cash Account " & Done & " Successfully", MsgBoxStyle.Information, Me.Text)
            ClearControls()
            txtCashCode.Text = ""
        Catch ex As Exception
            ' Any failure from opening onward rolls back both transactions. An error from the
            ' rollback itself is shown separately.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Try
                frmParent.Tx.Rollback()
                frmParent.AudTx.Rollback()
            Catch ex1 As Exception
                MsgBox(ex1.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
