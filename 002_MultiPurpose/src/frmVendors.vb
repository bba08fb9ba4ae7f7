''' <summary>
''' Vendors (suppliers) of the payables side: code, name, currency and contact details in the
''' Vendors table. Opened by LoadDataSets.Vendors with AddItem "Y", it adds one vendor in
''' AddItemCurrencyCode, hands its code back in frmParent.ComboBoxReturnedValue and closes.
''' With vendor authorisation on (AuthVendor = 1) a new vendor waits in Vendors2.
''' </summary>
Public Class frmVendors
    ''' <summary>
    ''' When AddItem is "Y", the form adds exactly one vendor for a calling lookup.
    ''' AddItemCurrencyCode fixes that vendor's currency.
    ''' </summary>
    Public AddItem, AddItemCurrencyCode As Object
    ''' <summary>
    ''' VarAction decides what Save and Delete do. It is "" when the user may do nothing, "ADD" for
    ''' a code not yet stored, "DELETE" once a stored vendor is loaded with modify rights, and
    ''' "MODIFY" only while an edited vendor is being saved. Prefix is filled by
    ''' AutoVoucherNo.NextNumber and checked again when a new vendor is saved.
    ''' </summary>
    Public VarAction, Prefix As Object
    ''' <summary>
    ''' These hold the values as loaded, so Modified can tell whether anything was edited. They are
    ''' "" when no vendor is loaded.
    ''' </summary>
    Dim VendorNameOld, CurrencyOld, ContactPersonOld, AddressOld, PhoneOld, EmailOld As Object
    ''' <summary>
    ''' Approval and creator of the loaded vendor. A modify writes them back unchanged.
    ''' </summary>
    Dim RetrAuthorise, RetrCreatedBy As Object

    Private Sub frmVendors_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("No Base Currency Selected, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
            End If
            formProperties(Me)
            Me.DoubleBuffered = True
            tbrButtons.ImageList = frmParent.ImageList1
            ' Currencies come from the Entries rows of type Currency. The combo shows each
            ' Description and returns its EntryCode.
            Dim Currencies As DataTable = PostVouchers.PostQuery(1, "select EntryCode,Description from Entries where CompanyCode=? and EntryType='Currency' order by Description", frmParent.CoyCode & "")
            cmbCurrency.DataSource = Currencies
            cmbCurrency.DisplayMember = "Description"
            cmbCurrency.ValueMember = "EntryCode"
            ' In add-item mode the caller's currency, set in ClearControls, cannot be changed.
            If AddItem = "Y" Then cmbCurrency.Enabled = False
            LoadVendorList()
            ClearControls()
            ' NextNumber proposes the next vendor code in txtVendorNo. RetrieveData then finds no
            ' vendor under that code and sets the screen to ADD.
            AutoVoucherNo.NextNumber("LastVendorNumber", "VendorPrefix", txtVendorNo.Text, Prefix)
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub LoadVendorList()
        dgvVendors.Rows.Clear()
        ' Without enquiry rights the grid stays empty.
        If frmParent.ARPPayVendorsMgtENQ <> 1 Then Exit Sub
        Dim Conn As Object = NewConnection(3)
        Conn.Open()
        Dim Vendors As DataTable = ParamTable(Conn, "select VendorNo,VendorName,CurrencyCode from Vendors where CompanyCode=? order by VendorName", frmParent.CoyCode & "")
        Conn.Close()
        For Each Row As DataRow In Vendors.Rows
            dgvVendors.Rows.Add(Row("VendorNo") & "", Row("VendorName") & "", Row("CurrencyCode") & "")
        Next
    End Sub

    ''' <summary>
    ''' Empties the fields (the code stays); VarAction is "" until RetrieveData sets it.
    ''' </summary>
    Private Sub ClearControls()
        VarAction = ""
        RetrAuthorise = "" : RetrCreatedBy = ""
        txtVendorName.Text = ""
        ' The caller's currency wins in add-item mode. Otherwise a new vendor defaults to the base
        ' currency.
        If AddItem = "Y" And AddItemCurrencyCode & "" <> "" Then
            cmbCurrency.SelectedValue = AddItemCurrencyCode
        Else
            cmbCurrency.SelectedValue = frmParent.BaseCurrencyCode
        End If
        txtContactPerson.Text = ""
        txtAddress.Text = ""
        txtPhone.Text = ""
        txtEmail.Text = ""
        txtBalance.Text = Format(0, "Standard")
        VendorNameOld = "" : CurrencyOld = "" : ContactPersonOld = "" : AddressOld = "" : PhoneOld = "" : EmailOld = ""
    End Sub

    ''' <summary>
    ''' Loads the vendor in txtVendorNo with its balance (credits less debits in
    ''' VendorTransactions this year). With none stored the screen is for adding.
    ''' </summary>
    Private Sub RetrieveData()
        ' A blank code loads nothing and leaves VarAction "", so Save and Delete are refused.
        If txtVendorNo.Text = "" Then Exit Sub
        Dim Conn As Object = NewConnection(3)
        Conn.Open()
        Dim Rows As DataTable = ParamTable(Conn, "select * from Vendors where CompanyCode=? and VendorNo=?", frmParent.CoyCode & "", txtVendorNo.Text)
        Dim Trans As DataTable = ParamTable(Conn, "select DebitCredit,TransAmount from VendorTransactions where CompanyCode=? and AcctYear=? and VendorNo=?", _
                                            frmParent.CoyCode & "", frmParent.AcctYear & "", txtVendorNo.Text)
        Conn.Close()
        If Rows.Rows.Count = 0 Then
            ' A code with no vendor behind it becomes an ADD only for users with the add right.
            ' Otherwise VarAction stays "".
            If frmParent.ARPPayVendorsMgtDAT = 1 Then VarAction = "ADD"
            Exit Sub
        End If
        ' In add-item mode an existing code is not loaded and VarAction stays "", so that vendor
        ' cannot be changed from here.
        If AddItem = "Y" Then Exit Sub
        If frmParent.ARPPayVendorsMgtENQ <> 1 Then
            MsgBox("User not authorised to do Vendors Enquiry", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' "DELETE" marks a loaded vendor that may be both deleted and modified. Save turns it into
        ' MODIFY only when something changed.
        If frmParent.ARPPayVendorsMgtMOD = 1 Then VarAction = "DELETE"
        Dim Row As DataRow = Rows.Rows(0)
        txtVendorName.Text = Row("VendorName") & ""
        cmbCurrency.SelectedValue = Row("CurrencyCode") & ""
        txtContactPerson.Text = Row("ContactPerson") & ""
        txtAddress.Text = Row("Address") & ""
        txtPhone.Text = Row("ContactPhone") & ""
        txtEmail.Text = Row("Email") & ""
        RetrAuthorise = Row("Authorise") & ""
        RetrCreatedBy = Row("Credtedby") & ""
        Dim Balance As Double = 0
        ' Only this account year counts. Credits add and every other code subtracts, so credits of
        ' 500 and a debit of 200 show 300.00.
        For Each T As DataRow In Trans.Rows
            If T("DebitCredit") & "" = "C" Then Balance += Val(T("TransAmount") & "") Else Balance -= Val(T("TransAmount") & "")
        Next
        txtBalance.Text = Format(Balance, "Standard")
        ' The snapshot is taken after filling the controls. The currency is read back from the
        ' combo, so Modified compares like with like.
        VendorNameOld = txtVendorName.Text : CurrencyOld = cmbCurrency.SelectedValue & ""
        ContactPersonOld = txtContactPerson.Text : AddressOld = txtAddress.Text
        PhoneOld = txtPhone.Text : EmailOld = txtEmail.Text
    End Sub

    ''' <summary>
    ''' Fields are compared as text, so even a change in spaces counts. The balance is not compared.
    ''' </summary>
    Private Function Modified() As Boolean
        Return txtVendorName.Text <> VendorNameOld & "" Or cmbCurrency.SelectedValue & "" <> CurrencyOld & "" Or _
               txtContactPerson.Text <> ContactPersonOld & "" Or txtAddress.Text <> AddressOld & "" Or _
               txtPhone.Text <> PhoneOld & "" Or txtEmail.Text <> EmailOld & ""
    End Function

    ''' <summary>
    ''' Only the first failed rule is shown. ErrorInd becomes "Y" and is otherwise left as the
    ''' caller set it.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        Dim Msg As String = ""
        If txtVendorNo.Text = "" Then
            Msg = "Vendor Code cannot be blank"
        ElseIf txtVendorName.Text = "" Then
            Msg = "Vendor Name cannot be blank"
        ElseIf cmbCurrency.SelectedValue & "" = "" Then
            Msg = "Currency must be selected"
        End If
        If Msg <> "" Then
            MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        End If
    End Sub

    ''' <summary>
    ''' A vendor with supplier invoices or vendor transactions cannot be deleted.
    ''' </summary>
    Private Function HasTransactions() As Boolean
        ' VendorTransactions is searched first. SupplierInvoice is searched only when no
        ' transaction was found.
        Dim Conn As Object = NewConnection(3)
        Conn.Open()
        Dim Found As DataTable = ParamTable(Conn, "select VendorNo from VendorTransactions where CompanyCode=? and VendorNo=?", frmParent.CoyCode & "", txtVendorNo.Text)
        If Found.Rows.Count = 0 Then Found = ParamTable(Conn, "select VendorNo from SupplierInvoice where CompanyCode=? and VendorNo=?", frmParent.CoyCode & "", txtVendorNo.Text)
        Conn.Close()
        Return Found.Rows.Count > 0
    End Function

    Private Sub ManageData()
        Dim ErrorInd As Object = ""
        ' Validation only applies to adds and modifies. A delete checks for confirmation and
        ' existing transactions instead.
        If VarAction = "ADD" Or VarAction = "MODIFY" Then
            CheckData(ErrorInd)
            If ErrorInd = "Y" Then Exit Sub
        End If
        If VarAction = "DELETE" Then
            ' These exits come before any connection is opened, so there is nothing to roll back.
            If MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Cancel Then Exit Sub
            If HasTransactions() Then
                MsgBox("You can not DELETE a Vendor with transactions in the system. To Achieve this, you will need to first delete " & _
                       "all the transactions relating to this Vendor in the system", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        End If
        Try
            ' DBIndex is set to 3 before the stock-post connection is built and to 1 before the
            ' class and audit connections. These steps must keep this order. All three
            ' transactions are open before any write.
            frmParent.DBIndex = 3
            DBCONN.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBCONN.DBStockPostTransactions()
            frmParent.DBIndex = 1
            DBCONN.ClassCx()
            frmParent.ClassConn.Open()
            frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
            DBCONN.DBClassTransactions()
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()

            If VarAction = "ADD" Then
                ' The proposed code is checked again inside the transaction before a new vendor is
                ' inserted. A failure rolls back all three transactions.
                AutoVoucherNo.ValidateVoucherNumber("Vendors", "VendorNo", txtVendorNo.Text, "LastVendorNumber", ErrorInd, Prefix, "N", Me.Text, "Vendors", frmParent.MaxCustSuppNo, 3, "Yes")
                If ErrorInd = "Y" Then
                    RollbackOpen()
                    Exit Sub
                End If
            End If
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                ' A modify deletes the stored row and inserts it again in the same transaction. If
                ' the insert fails, the rollback restores the original row.
                PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "delete from Vendors where CompanyCode=? and VendorNo=?", frmParent.CoyCode & "", txtVendorNo.Text)
            End If
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                Dim TableName As String = "Vendors"
                Dim Authorised As Object = frmParent.UID & "", CreatedBy As Object = frmParent.UID & ""
                ' When vendor authorisation is on, a new vendor goes into Vendors2 with an empty
                ' Authorise and is kept out of Vendors. A modify keeps the loaded approver and
                ' creator.
                If VarAction = "ADD" And frmParent.AuthVendor = 1 Then TableName = "Vendors2" : Authorised = ""
                If VarAction = "MODIFY" Then Authorised = RetrAuthorise : CreatedBy = RetrCreatedBy
                PostVouchers.PostExec(frmParent.StockPostConn, frmParent.StockTx, "insert into " & TableName & "(CompanyCode,VendorNo,VendorName,CurrencyCode," & _
                                      "ContactPerson,Address,ContactPhone,Email,Authorise,Credtedby) values(?,?,?,?,?,?,?,?,?,?)", frmParent.CoyCode & "", _
                                      txtVendorNo.Text, txtVendorName.Text, cmbCurrency.SelectedValue & "", txtContactPerson.Text, txtAddress.Text, _
                                      txtPhone.Text, txtEmail.Text, Authorised, CreatedBy)
            End If
            Dim Operation As String = "Created New Vendor"
            If VarAction = "MODIFY" Then Operation = "Modified Existing Vendor"
            If VarAction = "DELETE" Then Operation = "Deleted Existing Vendor"
            ' The audit line holds the code and all field values. For a delete these are the
            ' values still shown on screen.
            AutoVoucherNo.AuditTransaction("Vendors", Operation, "VendorCode=" & txtVendorNo.Text & "/Name=" & txtVendorName.Text & "/Currency=" & cmbCurrency.SelectedValue & _
                                           "/ContactPerson=" & txtContactPerson.Text & "/Address=" & txtAddress.Text & "/Phone=" & txtPhone.Text & "/Email=" & txtEmail.Text)
            ' Nothing is kept until all three transactions commit. An exception before this point
            ' reaches the Catch and RollbackOpen.
            CommitAll()

            ' In add-item mode the new code is handed back through
            ' frmParent.ComboBoxReturnedValue, and the form closes without a message or reload.
            If AddItem = "Y" Then
                frmParent.ComboBoxReturnedValue = txtVendorNo.Text
                Me.Close()
                Exit Sub
            End If
            If VarAction = "ADD" Then MsgBox("Vendor Code-> " & txtVendorNo.Text & " Added Successfully", MsgBoxStyle.Information, Me.Text)
            If VarAction = "MODIFY" Then MsgBox("Vendor Code-> " & txtVendorNo.Text & " Modified Successfully", MsgBoxStyle.Information, Me.Text)
            If VarAction = "DELETE" Then MsgBox("Vendor Code-> " & txtVendorNo.Text & " Deleted Successfully", MsgBoxStyle.Information, Me.Text)
            ' After a save, the grid is refreshed and the same code is reloaded. A deleted code
            ' therefore reopens as a new ADD, and a saved vendor reopens as DELETE.
            LoadVendorList()
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            RollbackOpen()
        End Try
    End Sub

    ''' <summary>
    ''' Commits the stock, class and audit transactions and closes their connections; a save that
    ''' stops ends them through RollbackOpen instead.
    ''' </summary>
    Private Sub CommitAll()
        frmParent.StockTx.Commit()
        frmParent.ClassTx.Commit()
        frmParent.AudTx.Commit()
        frmParent.StockPostConn.Close()
        frmParent.ClassConn.Close()
        frmParent.AudConn.Close()
    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Try
            If e.Button.Equals(tbrSave) Or e.Button.Equals(tbrDelete) Then
                ' VarAction "" means the loaded code allows no action for this user.
                If VarAction = "" Then
                    MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            End If
            If e.Button.Equals(tbrSave) Then
                ' A loaded vendor reaches Save as "DELETE". It is saved as a modify only if a
                ' field differs from the snapshot.
                If VarAction = "DELETE" Then
                    If Not Modified() Then
                        MsgBox("There are no changes made to the record, Save operation cancelled", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    End If
                    VarAction = "MODIFY"
                End If
                ManageData()
            End If
            If e.Button.Equals(tbrDelete) Then
                ' Delete works only on a loaded vendor. It does not work on a new code or in the
                ' middle of a modify.
                If VarAction <> "DELETE" Then
                    MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                ManageData()
            End If
            If e.Button.Equals(tbrClose) Then Me.Close()
            ' New clears the fields, proposes the next vendor number, and sets the add state
            ' through RetrieveData.
            If e.Button.Equals(tbrNew) Then
                ClearControls()
                AutoVoucherNo.NextNumber("LastVendorNumber", "VendorPrefix", txtVendorNo.Text, Prefix)
                RetrieveData()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub txtVendorNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVendorNo.LostFocus
        Try
            If txtVendorNo.Text = "" Then Exit Sub
            ' Leaving the code box reloads the screen for whatever code was typed. This resets
            ' VarAction and discards unsaved edits.
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub dgvVendors_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvVendors.MouseDoubleClick
        Try
            If dgvVendors.CurrentRow Is Nothing Then Exit Sub
            ' A double-click loads the chosen vendor the same way as typing its code.
            txtVendorNo.Text = dgvVendors.CurrentRow.Cells("clmVendorNo").Value & ""
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
End Class
