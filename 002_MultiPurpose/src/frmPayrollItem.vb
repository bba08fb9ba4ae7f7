' Maintains PayrollItem records for the current company: a code typed in or picked through the
' lookup form is read back into the fields, and the toolbar saves or deletes it. VarAction holds
' the state. It is "" when nothing is allowed. It is "ADD" when the code is not on file and the
' user may add. It is "DELETE" when an existing record is loaded and the user may modify it, and
' Save promotes that to "MODIFY" if the fields differ from the *Old snapshot. ManageData opens
' three transactional connections, applies the change as a delete and/or insert, writes an audit
' entry, then commits. With AddItem = "Y" the form only creates items and hands the new code back
' through frmParent.ComboBoxReturnedValue.
Imports System.Data.SqlClient
Public Class frmPayrollItem
    ''' <summary>
    ''' Empty string blocks Save and Delete in tbrButtons_ButtonClick, so every path that clears it
    ''' leaves the form read-only until RetrieveData sets it again.
    ''' </summary>
    Public VarAction
    ''' <summary>
    ''' Compared only to "Y". Then the lookup is hidden, existing codes are neither shown nor
    ''' saveable, and a successful save closes the form.
    ''' </summary>
    Public AddItem
    ''' <summary>
    ''' These three hold the values read by RetrieveData and are compared by ModifyCheck to decide
    ''' whether Save is a real change.
    ''' </summary>
    Public PayItemDescOld
    Public PayItemTypeOld
    Public GLAccountOld

    Private Sub frmPayrollItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)

            Me.DoubleBuffered = True

            FormDesign.ButtonImages("LookUp", btnLookup)

            tbrButtons.ImageList = frmParent.ImageList1

            VarAction = ""

            ' The initial ADD lets a brand-new code be saved straight away; RetrieveData
            ' re-decides it once a code is entered.
            If frmParent.PAYPayrollPayItemDAT = 1 Then          ''''''Add mode is turned on
                VarAction = "ADD"
            End If

            ' Fills frmParent.GLDs, whose first table feeds the GL combo; AcctCode is the value
            ' stored on the payroll item.
            LoadDataSets.GLAccounts(frmParent.BaseCurrencyCode, "Load", "", "Y")

            cmbGLAccount.DataSource = frmParent.GLDs.Tables(0)
            cmbGLAccount.DisplayMember = "AcctName"
            cmbGLAccount.ValueMember = "AcctCode"
            ' Leaves no account chosen, so CheckData refuses to save until one is picked.
            cmbGLAccount.SelectedValue = ""

            If AddItem = "Y" Then
                btnLookup.Visible = False
                ClearControls()
            Else
                btnLookup.Visible = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 64, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Stops at the first failed check, so only one message shows. ErrorInd is left untouched when
    ''' all checks pass, so the caller must reset it first, as ManageData does.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)

        If txtPayItemCode.Text = "" Then
            MsgBox("Pay Item Code cannot be blank", 64, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If txtPayItemDesc.Text = "" Then
            MsgBox("Pay Item Description cannot be blank", 64, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        ' A cleared selection (Nothing) compares equal to "" under VB's loose string comparison,
        ' so it is caught here.
        If cmbPayItemType.SelectedItem = "" Then
            MsgBox("Pay Item Type must be selected", 64, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If cmbGLAccount.SelectedValue = "" Then
            MsgBox("Please select GL Account to Debit / Credit", 64, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Inserts by column position: company, code, description, type, GL account. Single quotes in
    ''' the typed text are doubled so they stay inside the SQL literals. Runs through the StockPost
    ''' transaction opened in ManageData.
    ''' </summary>
    Private Sub AddData()
        DBStockPostTransQuery("insert into PayrollItem values('" & frmParent.CoyCode & "','" & txtPayItemCode.Text.Replace("'", "''") & "', " & _
        "'" & txtPayItemDesc.Text.Replace("'", "''") & "','" & cmbPayItemType.SelectedItem & "','" & cmbGLAccount.SelectedValue & "')")
    End Sub
    ''' <summary>
    ''' Removes the record keyed by company and code. For a modify, AddData re-inserts it right
    ''' after within the same transaction.
    ''' </summary>
    Private Sub DeleteData()
        DBStockPostTransQuery("delete from PayrollItem where CompanyCode='" & frmParent.CoyCode & "' " & _
                  "and PayItemCode='" & txtPayItemCode.Text.Replace("'", "''") & "'")
    End Sub
    ''' <summary>
    ''' The code box is deliberately left alone so the user can keep or retype it. Resetting
    ''' VarAction means nothing can be saved until a retrieval sets a new state.
    ''' </summary>
    Private Sub ClearControls()
        VarAction = ""

        PayItemDescOld = ""
        PayItemTypeOld = ""
        GLAccountOld = ""

        txtPayItemDesc.Text = ""
        cmbPayItemType.SelectedItem = Nothing
        cmbGLAccount.SelectedValue = ""
    End Sub

    ''' <summary>
    ''' Each time focus leaves the code box the form is cleared and reloaded. A blank code returns
    ''' early and keeps whatever state was already there.
    ''' </summary>
    Private Sub txtPayItemCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPayItemCode.LostFocus
        Try
            If txtPayItemCode.Text = "" Then
                Exit Sub
            End If

            Call ClearControls()
            Call RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub txtPayItemCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPayItemCode.TextChanged

    End Sub
    ''' <summary>
    ''' There are four outcomes. Not found: ADD if the user has add permission, else stays "". Found
    ''' in add-only mode: nothing loaded. Found without enquiry permission: message only. Found with
    ''' enquiry permission: fields filled and, if the user may modify, DELETE.
    ''' </summary>
    Private Sub RetrieveData()

        frmParent.DBIndex = 4
        DBCONN.Cx()
        frmParent.Conn.Open()

        DBCONN.DBSelect("select * from PayrollItem where CompanyCode='" & frmParent.CoyCode & "' " & _
                   "and PayItemCode='" & txtPayItemCode.Text.Replace("'", "''") & "'")

        If frmParent.display.Read() = False Then        ''''''''''''''No such record on file

            frmParent.Conn.Close()
            If frmParent.PAYPayrollPayItemDAT = 1 Then          ''''''Add mode is turned on
                VarAction = "ADD"
            End If
            Exit Sub
        Else
            ' VarAction was cleared before this call, so an existing code in add-only mode cannot
            ' be saved over.
            If AddItem = "Y" Then
                frmParent.Conn.Close()
                Exit Sub
            End If

            If frmParent.PAYPayrollPayItemENQ <> 1 Then
                frmParent.Conn.Close()
                MsgBox("User not authorised to do Payroll Item Enquiry", 64, Me.Text)
                Exit Sub
            Else
                If frmParent.PAYPayrollPayItemMOD = 1 Then          ''''''''Update mode is turned on
                    VarAction = "DELETE"
                End If
                txtPayItemDesc.Text = frmParent.display("PayItemDesc")
                cmbPayItemType.SelectedItem = frmParent.display("PayItemType")
                cmbGLAccount.SelectedValue = frmParent.display("GLAccount")
                ' The connection is closed only after all three columns have been read, because
                ' the reader depends on it.
                frmParent.Conn.Close()

                ' The snapshot is taken back from the controls rather than the reader, so
                ' ModifyCheck compares like with like.
                PayItemDescOld = txtPayItemDesc.Text
                PayItemTypeOld = cmbPayItemType.SelectedItem
                GLAccountOld = cmbGLAccount.SelectedValue
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clears everything, shows the lookup modally, then retrieves whatever code txtPayItemCode
    ''' holds once the dialog closes.
    ''' </summary>
    Private Sub btnLookup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            If frmParent.PAYPayrollPayItemENQ <> 1 Then
                MsgBox("User not allowed to perform this operation", 64, "Permission Denied")
                Exit Sub
            End If

            Call ClearControls()
            txtPayItemCode.Text = ""
            frmPayrollItemLK.Location = New Point(400, 600)
            frmPayrollItemLK.ShowDialog()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, 64, Me.Text)
        End Try
    End Sub
    Private Sub tbrButtons_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim ModInd = "N"

        Select Case tbrButtons.Buttons.IndexOf(e.Button)
            ' The first Select only gates Save and Delete. Close passes through regardless of
            ' permissions.
            Case tbrButtons.Buttons.IndexOf(tbrSave), tbrButtons.Buttons.IndexOf(tbrDelete)
                If VarAction = "" Then
                    MsgBox("User does not have Permission to carry out operation", 64, Me.Text)
                    Exit Sub
                End If
        End Select

        Select Case tbrButtons.Buttons.IndexOf(e.Button)
            Case tbrButtons.Buttons.IndexOf(tbrSave)
                ' Example: description changed from "Basic" to "Basic Pay" gives ModInd "Y", so
                ' VarAction becomes MODIFY and ManageData deletes and re-inserts the record. An
                ' unchanged record never reaches ManageData.
                If VarAction = "DELETE" Then    'In case of already existing record, first make check for changes to the record
                    Call ModifyCheck(ModInd)
                    If ModInd = "Y" Then
                        VarAction = "MODIFY"
                    Else
                        MsgBox("There are no changes made to the record, Save operation cancelled", 64, Me.Text)
                        Exit Sub
                    End If
                End If

                Call ManageData()
            Case tbrButtons.Buttons.IndexOf(tbrDelete)
                ' Delete needs a loaded record with modify permission. An ADD state, meaning the
                ' code is not on file, is rejected here.
                If VarAction <> "DELETE" Then   'to ensure user calls the record up before trying to delete it
                    MsgBox("Please call up the record before deleting", 64, Me.Text)
                    Exit Sub
                Else
                    Call ManageData()
                End If
            Case tbrButtons.Buttons.IndexOf(tbrClose)
                Me.Close()
        End Select

    End Sub
    ''' <summary>
    ''' Only ever sets "Y", never back to "N", so the caller must start ModInd at "N".
    ''' </summary>
    Private Sub ModifyCheck(ByRef ModInd)

        If txtPayItemDesc.Text <> PayItemDescOld Then
            ModInd = "Y"
        End If

        If cmbPayItemType.SelectedItem <> PayItemTypeOld Then
            ModInd = "Y"
        End If

        If cmbGLAccount.SelectedValue <> GLAccountOld Then
            ModInd = "Y"
        End If


    End Sub
    Private Sub ManageData()

        Try
            Dim ErrInd = "", Status = ""
            Dim MsgDesc = "", MsgInfo = ""


            ' Validation runs only when data will be written. A delete needs just the code already
            ' loaded.
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                ErrInd = ""
                Call CheckData(ErrInd)
                If ErrInd = "Y" Then
                    Exit Sub
                End If
            End If

            If VarAction = "DELETE" Then
                ' Style 1 is OK/Cancel; only Cancel stops the delete.
                Status = MsgBox("Are you sure you want to delete the Record", 1, Me.Text)
                If Status = MsgBoxResult.Cancel Then
                    Exit Sub
                End If


                'Check if there are pay items resident in the StaffTransactions table
                frmParent.DBIndex = 4
                DBCONN.StockSelectCx()
                frmParent.StockSelectConn.Open()

                DBCONN.DBStockPostSelect("select StaffNo from StaffTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                          "and PayItemCode='" & txtPayItemCode.Text.Replace("'", "''") & "'")

                ' Any row in StaffTransactions for this code blocks the delete. VarAction is
                ' always DELETE here, so the message reads "can not DELETE".
                If frmParent.StockPostdisplay.HasRows = True Then
                    MsgBox("You can not " & VarAction & " a Pay Item Code that is attached to transactions in the system. " _
                           & "To Achieve this, you will need to first delete " & _
                           "all the transactions relating to this Pay Item Code in the system", 64, Me.Text)
                    frmParent.StockSelectConn.Close()
                    Exit Sub
                Else
                    ''Close connection again
                    frmParent.StockSelectConn.Close()
                End If
            End If

            ' The StockPost transaction (DBIndex 4) carries the payroll change, and the Class
            ' (DBIndex 1) and Aud transactions are opened too. All must be open before any
            ' statement runs.
            frmParent.DBIndex = 4
            DBCONN.StockPostCx()

            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction()
            DBCONN.DBStockPostTransactions()

            DBCONN.ClassSelectCx()
            frmParent.DBIndex = 1
            DBCONN.ClassCx()

            frmParent.ClassConn.Open()
            frmParent.ClassTx = frmParent.ClassConn.BeginTransaction()
            DBCONN.DBClassTransactions()

            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction()
            DBCONN.DBAudTransactions()

            ' For MODIFY the delete precedes the insert, so the key is free again; a failing
            ' insert reaches the Catch and rolls the delete back.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                Call DeleteData()
            End If

            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                Call AddData()
            End If

            MsgDesc = ""
            MsgInfo = ""
            If VarAction = "ADD" Then
                MsgDesc = "Created New Payroll Item"
            End If

            If VarAction = "MODIFY" Then
                MsgDesc = "Modified Existing Payroll Item"
            End If

            If VarAction = "DELETE" Then
                MsgDesc = "Deleted Existing Payroll Item"
            End If

            ' Example: "PayItemCode=BAS/PayItemDesc=Basic Pay/PayItemType=…/GLAccount=…", using
            ' the values as they stand on screen when the action is applied.
            MsgInfo = "PayItemCode=" & txtPayItemCode.Text & "/PayItemDesc=" & txtPayItemDesc.Text & "/PayItemType=" & _
                cmbPayItemType.SelectedItem & "/GLAccount=" & cmbGLAccount.SelectedValue

            Call AutoVoucherNo.AuditTransaction("Payroll Item", MsgDesc, MsgInfo)

            ' The three transactions commit one after another in this order, each on its own
            ' connection.
            frmParent.StockTx.Commit()
            frmParent.ClassTx.Commit()
            frmParent.AudTx.Commit()

            frmParent.StockPostConn.Close()
            frmParent.ClassConn.Close()
            frmParent.AudConn.Close()

            ' In add-only mode the new code is returned to the caller instead of a success
            ' message.
            If AddItem = "Y" Then
                frmParent.ComboBoxReturnedValue = txtPayItemCode.Text
                Me.Close()
            Else
                If VarAction = "ADD" Then
                    MsgBox("Pay Item Code-> " & txtPayItemCode.Text & " Added Successfully", 64, Me.Text)
                End If

                If VarAction = "MODIFY" Then
                    MsgBox("Pay Item Code-> " & txtPayItemCode.Text & " Modified Successfully", 64, Me.Text)
                End If

                If VarAction = "DELETE" Then
                    MsgBox("Pay Item Code-> " & txtPayItemCode.Text & " Deleted Successfully", 64, Me.Text)
                End If

                ' After a successful action VarAction is cleared, so a further Save needs the code
                ' to be retrieved again.
                ClearControls()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 64, Me.Text)
            ' Each rollback has its own Try so one failure cannot skip the others. Rollback can
            ' itself throw, for example when the error came before that transaction began, and
            ' that message is shown too.
            Try
                frmParent.StockTx.Rollback()
            Catch exRoll As Exception
                MsgBox(exRoll.Message, 64, Me.Text)
            End Try
            Try
                frmParent.ClassTx.Rollback()
            Catch exRoll As Exception
                MsgBox(exRoll.Message, 64, Me.Text)
            End Try
            Try
                frmParent.AudTx.Rollback()
            Catch exRoll As Exception
                MsgBox(exRoll.Message, 64, Me.Text)
            End Try
            ' All four connections are closed, including the select connection from the delete
            ' check, skipping any that were never created.
            If frmParent.StockSelectConn IsNot Nothing Then frmParent.StockSelectConn.Close()
            If frmParent.StockPostConn IsNot Nothing Then frmParent.StockPostConn.Close()
            If frmParent.ClassConn IsNot Nothing Then frmParent.ClassConn.Close()
            If frmParent.AudConn IsNot Nothing Then frmParent.AudConn.Close()
        End Try
    End Sub
End Class
