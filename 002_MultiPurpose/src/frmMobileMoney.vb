''' <summary>
''' Records mobile money transfers for the current company and year, and maintains the table of
''' charge bands that sets each transfer's fee. Load fills the charges grid from MobileMoneyCharges
''' and proposes a voucher number. RetrieveData then looks that number up, and its result sets the
''' mode string VarAction, which both the toolbar handler and ManageData read. Leaving the amount
''' box looks up the charge in MobMoneyChargeDS. ManageData opens four connections, each with its
''' own transaction, and then validates, deletes and/or inserts the record, posts GL entries and
''' writes the audit trail before committing. A modify is a delete followed by a re-insert, chosen
''' only when ModifyCheck finds that the screen differs from the *Old snapshot taken at retrieval.
''' </summary>
Public Class frmMobileMoney
    ''' <summary>
    ''' Charge bands for the company, ordered by SN, in table 0 with AmountFrom, AmountTo and
    ''' AmountCharged columns. LoadChargesDS replaces this set on every reload, so the amount lookup
    ''' always uses the last loaded bands.
    ''' </summary>
    Public MobMoneyChargeDS As DataSet
    ''' <summary>
    ''' One loop counter shared by LoadChargesDS, the amount lookup, row validation and the charges
    ''' update. Each loop resets it before use.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Mode string. It is "" when the user may not save or delete, "ADD" for a number not yet on
    ''' file, and "DELETE" for a retrieved record the user may change. Save turns "DELETE" into
    ''' "MODIFY" when edits are found.
    ''' </summary>
    Public VarAction
    Public Prefix
    ''' <summary>
    ''' Set to "Y" when the form was opened on a caller-supplied voucher. RetrieveData then locks
    ''' the form instead of snapshotting it, and the number box's lost-focus lookup is skipped.
    ''' </summary>
    Public ExtVoucherNumber
    ''' <summary>
    ''' Set by the caller before the form loads. Load consumes it once and clears it.
    ''' </summary>
    Public VoucherNo
    Public Authorise
    ''' <summary>
    ''' DateOld through CustAddressOld hold the retrieved record's values as displayed. ModifyCheck
    ''' compares the screen against them to decide whether Save is a real modification.
    ''' </summary>
    Public DateOld
    Public AmountOld
    Public ChargesOld
    Public TotalOld
    Public SendNameOld
    Public RecNameOld
    Public AccountNoOld
    Public BankNameOld
    Public PhoneOld
    Public CustAddressOld

    Private Sub frmMobileMoney_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("No Base Currency Selected, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
            End If
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            FormDesign.ButtonImages("LookUp", btnLookup)
            tbrButtons.ImageList = frmParent.ImageList1

            VarAction = ""
            ' A fresh form starts in ADD mode, for users with the add right, so the generated number can be saved at once.
            If frmParent.ARPRecTrMobMoneyDAT = 1 Then VarAction = "ADD"
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            ' The system date label's text is converted to a date here, and again in
            ' ClearControls, so the picker starts on the system date rather than the machine
            ' clock.
            dtpDate.Value = frmParent.lblSysDate.Text

            LoadChargesDS()

            ' The number is generated before the VoucherNo check, so a caller-supplied number
            ' overwrites whatever the generator placed in the box.
            AutoVoucherNo.NextNumber("LastMobMoneyNumber", "MobMoneyPrefix", txtTransNumber.Text, Prefix)

            ExtVoucherNumber = ""
            ' The number is copied in, then VoucherNo is cleared so it is used only once.
            ' ExtVoucherNumber is raised before RetrieveData, so the record opens locked and
            ' read-only rather than editable.
            If VoucherNo <> "" Then
                txtTransNumber.Text = VoucherNo
                VoucherNo = ""
                ExtVoucherNumber = "Y"
                RetrieveData()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the charges grid from the database. The grid is emptied first so that a reload
    ''' after Update does not append duplicate rows. Amounts use the "Standard" format, which shows
    ''' 1500 as 1,500.00 under a culture with comma grouping and a dot decimal.
    ''' </summary>
    Private Sub LoadChargesDS()
        Dim drowChg As DataRow

        dgvMobMoney.Rows.Clear()

        Dim SQLStr As Object = " 03select * from MobileMoneyCharges where CompanyCode='" & frmParent.CoyCode & "'" &
                               " order by SN"
        MobMoneyChargeDS = Nothing
        DBCONN.LoadDataset(SQLStr, MobMoneyChargeDS, "", "M")

        For i = 0 To MobMoneyChargeDS.Tables(0).Rows.Count - 1
            drowChg = MobMoneyChargeDS.Tables(0).Rows(i)

            dgvMobMoney.Rows.Add(drowChg("SN"), Format(drowChg("AmountFrom"), "Standard"), Format(drowChg("AmountTo"), "Standard"), Format(drowChg("AmountCharged"), "Standard"))

        Next

    End Sub

    ''' <summary>
    ''' Auth stays blank when AuthMobileMoney is 1. Otherwise the current user ID is stored as the
    ''' authoriser as well as the creator. The insert is positional, so the value order must match
    ''' the MobileMoney column order.
    ''' </summary>
    Private Sub AddData()
        Dim Auth
        Auth = ""
        If frmParent.AuthMobileMoney <> 1 Then
            Auth = frmParent.UID
        End If

        ' Text fields double their apostrophes, so a sender named O'Neil is sent as O''Neil and
        ' the literal stays closed. Amount and charges go through CDbl, which relies on CheckData
        ' having proved the amount numeric.
        DBCONN.DBStockPostTransQuery("insert into MobileMoney values('" & frmParent.CoyCode & "', " &
                               "'" & frmParent.AcctYear & "','" & txtTransNumber.Text.Replace("'", "''") & "','" & CDbl(txtAmount.Text) & "', " &
                               "'" & CDbl(txtCharges.Text) & "','" & dtpDate.Text & "','" & txtSendName.Text.Replace("'", "''") & "', " &
                               "'" & txtRecName.Text.Replace("'", "''") & "','" & txtAccountNo.Text.Replace("'", "''") & "', " &
                               "'" & txtBankName.Text.Replace("'", "''") & "','" & txtPhone.Text.Replace("'", "''") & "', " &
                               "'" & txtCustAddress.Text.Replace("'", "''") & "', " &
                               "'" & Auth & "','" & frmParent.UID & "')")

    End Sub
    ''' <summary>
    ''' Removes one record by company, year and voucher number. ManageData uses it for DELETE and as
    ''' the first half of MODIFY, before AddData re-inserts.
    ''' </summary>
    Private Sub DeleteData()
        DBCONN.DBStockPostTransQuery("delete from MobileMoney where CompanyCode='" & frmParent.CoyCode & "' " &
                             "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & txtTransNumber.Text.Replace("'", "''") & "'")
    End Sub
    ''' <summary>
    ''' Stops at the first failed rule, shows why and sets ErrorInd to "Y". ErrorInd is never reset
    ''' to "", so the caller must clear it first.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        Dim LogMessage As String

        If txtTransNumber.Text = "" Then
            MsgBox("Transaction Number cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        ' A future date is refused and the picker is moved to the current time, so the next Save
        ' attempt starts from a valid date.
        If dtpDate.Value > Now Then
            MsgBox("Transaction Date cannot be greater than Today")
            dtpDate.Value = Now
            ErrorInd = "Y"
            Exit Sub
        End If

        LogMessage = ""
        ' The year and date go to GetPeriodNo, which reports through LogMessage and ErrorInd. A
        ' "Y" stops the check here.
        PostVouchers.GetPeriodNo(frmParent.AcctYear, dtpDate.Text, "0", LogMessage, ErrorInd)
        If ErrorInd = "Y" Then
            MsgBox(LogMessage, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ' The three posting accounts are required only when the GL module is on, because only then
        ' does ManageData pass them to the postings.
        If frmParent.ModuleGL = 1 Then
            If frmParent.MobMoneyBankCashAcct = "" Then
                MsgBox("Mobile Money Bank/Cash Account cannot be empty", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If frmParent.MobMoneySalesAcct = "" Then
                MsgBox("Mobile Money Sales Account cannot be empty", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
            If frmParent.MobileMoneyAcct = "" Then
                MsgBox("Mobile Money Account cannot be empty", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
        End If

        If Not IsNumeric(txtAmount.Text) Then
            MsgBox("Amount Transfered must be numeric", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If CDbl(txtAmount.Text) <= 0 Then
            MsgBox("Amount Transfered cannot be less than or equal to zero", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        ' IsNumeric rejects a blank phone number, so a phone number is in effect mandatory.
        If Not IsNumeric(txtPhone.Text) Then
            MsgBox("Phone No must be numeric", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Resets the screen, and also sets VarAction back to "", which blocks Save and Delete. For
    ''' this reason each call to ClearControls is followed by RetrieveData, which sets the mode
    ''' again for the number in the box.
    ''' </summary>
    Private Sub ClearControls()

        VarAction = ""

        txtCustAddress.Text = ""
        Authorise = ""
        dtpDate.Value = frmParent.lblSysDate.Text
        txtAmount.Text = 0
        txtCharges.Text = 0
        txtTotal.Text = 0
        txtSendName.Text = ""
        txtRecName.Text = ""
        txtAccountNo.Text = ""
        txtBankName.Text = ""
        txtPhone.Text = ""
        txtCustAddress.Text = ""

        ClearOldControls()

    End Sub
    Private Sub ClearOldControls()
        CustAddressOld = ""
        DateOld = frmParent.lblSysDate
        AmountOld = 0
        ChargesOld = 0
        TotalOld = 0
        SendNameOld = ""
        RecNameOld = ""
        AccountNoOld = ""
        BankNameOld = ""
        PhoneOld = ""
        CustAddressOld = ""

    End Sub

    ''' <summary>
    ''' Checks the amount and then scans every band. Bands include both ends, and the loop never
    ''' breaks, so where bands overlap the last matching band wins. With bands 1 to 100 charging 5
    ''' and 101 to 500 charging 10, an amount of 250 gives charges 10.00 and total 260.00. An amount
    ''' of 100.50 falls in the gap, gets the message and is reset to 0.
    ''' </summary>
    Private Sub txtAmount_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtAmount.LostFocus
        Dim drowChg As DataRow
        Dim ChargeFound
        Dim Amount As Double

        If Not IsNumeric(txtAmount.Text) Then
            MsgBox("Amount Transfered must be numeric", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If CDbl(txtAmount.Text) <= 0 Then
            MsgBox("Amount Transfered cannot be less than or equal to zero", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ChargeFound = ""
        For i = 0 To MobMoneyChargeDS.Tables(0).Rows.Count - 1
            drowChg = MobMoneyChargeDS.Tables(0).Rows(i)

            Amount = CDbl(txtAmount.Text)

            If Amount >= drowChg("AmountFrom") AndAlso Amount <= drowChg("AmountTo") Then
                txtCharges.Text = (Format(drowChg("AmountCharged"), "Standard"))
                ChargeFound = "Y"
            End If
        Next i

        If ChargeFound = "" Then
            MsgBox("No Charges found for Amount Transfered", MsgBoxStyle.Information, Me.Text)
            txtAmount.Text = 0
            Exit Sub
        End If

        ' The amount is reformatted only after a charge is found, and the total is the sum of the
        ' two formatted boxes.
        txtAmount.Text = Format(txtAmount.Text, "Standard")
        txtTotal.Text = (Format(CDbl(txtAmount.Text) + CDbl(txtCharges.Text), "Standard"))

    End Sub
    Private Sub txtAmount_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtAmount.TextChanged

    End Sub

    ''' <summary>
    ''' Typing a number and leaving the box loads that record, or prepares ADD mode for a new
    ''' number. Clearing first drops the previous record's values and mode.
    ''' </summary>
    Private Sub txtTransNumber_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtTransNumber.LostFocus

        Try
            ' Skipped for a caller-supplied voucher, whose number box is disabled anyway.
            If ExtVoucherNumber <> "" Then Exit Sub

            If txtTransNumber.Text = "" Then
                Exit Sub
            End If

            ClearControls()

            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub txtTransNumber_TextChanged(sender As Object, e As System.EventArgs) Handles txtTransNumber.TextChanged

    End Sub
    ''' <summary>
    ''' Uses the shared Conn and display reader at DBIndex 3. Every exit path closes Conn, and the
    ''' mode it leaves behind decides what Save and Delete may do.
    ''' </summary>
    Private Sub RetrieveData()
        frmParent.DBIndex = 3
        DBCONN.Cx()
        frmParent.Conn.Open()

        DBCONN.DBSelect("select * from MobileMoney where CompanyCode='" & frmParent.CoyCode & "' " &
                             "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & txtTransNumber.Text.Replace("'", "''") & "'")

        ' No row means the number is free. ADD mode is granted only to users with the add right;
        ' otherwise the mode set earlier is kept.
        If frmParent.display.HasRows = False Then
            frmParent.Conn.Close()

            If frmParent.ARPRecTrMobMoneyDAT = 1 Then
                VarAction = "ADD"
            End If
            Exit Sub
        End If

        ' Without the enquiry right the record is not shown.
        If frmParent.ARPRecTrMobMoneyENQ <> 1 Then
            frmParent.Conn.Close()
            MsgBox("User not authorised to do Local Mobile Transfer Enquiry", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ' A found record enters DELETE mode for users with the modify right. Save later promotes
        ' it to MODIFY if anything changed.
        If frmParent.ARPRecTrMobMoneyMOD = 1 Then
            VarAction = "DELETE"
        End If

        If frmParent.display.Read = True Then
            Authorise = frmParent.display("Authorise")
            dtpDate.Value = frmParent.display("TransDate")
            txtAmount.Text = Format(frmParent.display("TransAmount"), "Standard")
            txtCharges.Text = Format(frmParent.display("Charges"), "Standard")
            txtTotal.Text = Format(CDbl(txtAmount.Text) + CDbl(txtCharges.Text), "Standard")
            txtSendName.Text = frmParent.display("SenderName")
            txtRecName.Text = frmParent.display("ReceiverName")
            txtAccountNo.Text = frmParent.display("AcountNo")
            txtBankName.Text = frmParent.display("BankName")
            txtPhone.Text = frmParent.display("PhoneNo")
            txtCustAddress.Text = frmParent.display("CustAddress")

            If ExtVoucherNumber <> "" Then
                DisableControls()
            Else
                ' The snapshot takes the formatted control text, not the raw columns, so an
                ' unchanged screen compares equal in ModifyCheck.
                DateOld = dtpDate.Text
                AmountOld = txtAmount.Text
                ChargesOld = txtCharges.Text
                TotalOld = txtTotal.Text
                SendNameOld = txtSendName.Text
                RecNameOld = txtRecName.Text
                AccountNoOld = txtAccountNo.Text
                BankNameOld = txtBankName.Text
                PhoneOld = txtPhone.Text
                CustAddressOld = txtCustAddress.Text
            End If

        End If
        frmParent.Conn.Close()

    End Sub
    ''' <summary>
    ''' Disabling the whole toolbar also disables its Close button, in addition to Save, Delete and
    ''' New.
    ''' </summary>
    Private Sub DisableControls()
        txtTransNumber.Enabled = False
        tbrButtons.Enabled = False
        btnLookup.Visible = False
    End Sub

    ''' <summary>
    ''' Needs the enquiry right. The form and number box are cleared before the modal lookup, and
    ''' RetrieveData then loads whatever number is in the box once the dialog closes.
    ''' </summary>
    Private Sub btnLookup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLookup.Click
        Try
            If frmParent.ARPRecTrMobMoneyENQ <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If
            ClearControls()

            'set text box to ""
            txtTransNumber.Text = ""
            'prompt the look up screen
            frmMobileMoneyLK.Location = New Point(400, 600)
            frmMobileMoneyLK.ShowDialog()

            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Performs the saved action inside four transactions: GL post, stock post, class and audit.
    ''' DBIndex is set before each connection helper. The MobileMoney insert and delete go through
    ''' the stock transaction. After every step has succeeded, the four are committed one after
    ''' another. Any exception rolls all four back, and a failure during rollback is reported
    ''' separately.
    ''' </summary>
    Private Sub ManageData()
        Dim ErrorInd, LogMessage, EventLogRef, EventLog
        Dim YesNo

        Try

            frmParent.DBIndex = 2
            DBCONN.GLPostCx()
            frmParent.GLPostConn.Open()
            frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
            DBCONN.DBGLPostTransactions()
            DBCONN.GLSelectCx()

            frmParent.DBIndex = 3
            DBCONN.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBCONN.DBStockPostTransactions()
            DBCONN.StockSelectCx()

            DBCONN.ClassSelectCx()
            frmParent.DBIndex = 1
            DBCONN.ClassCx()
            frmParent.ClassConn.Open()
            frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
            DBCONN.DBClassTransactions()

            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()

            ErrorInd = ""
            LogMessage = ""

            ' Validation runs only for ADD and MODIFY. A delete needs no field checks.
            If VarAction = "ADD" Or VarAction = "MODIFY" Then

                ErrorInd = ""
                CheckData(ErrorInd)

                If ErrorInd = "Y" Then Exit Sub

            End If

            ' MODIFY deletes the stored row without asking and re-inserts it below. DELETE asks
            ' first, and Cancel abandons the action before anything is written.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                If VarAction = "DELETE" Then
                    YesNo = MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text)
                    If YesNo = MsgBoxResult.Cancel Then Exit Sub
                End If

                DeleteData()

            End If

            If VarAction = "ADD" Then
                ErrorInd = ""
                ' Only a new number is validated against the MobileMoney VoucherNumber column and
                ' the LastMobMoneyNumber counter. A modified record keeps its existing number.
                AutoVoucherNo.ValidateVoucherNumber("MobileMoney", "VoucherNumber", txtTransNumber.Text, "LastMobMoneyNumber", ErrorInd, Prefix, "Y", Me.Text, "Local Mobile Money", frmParent.MaxVoucherNo, 3, "No")
                If ErrorInd = "Y" Then Exit Sub
            End If

            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                AddData()
            End If

            If frmParent.ModuleGL = 1 Then
                ' When authorisation is required, the GL postings are skipped and control jumps
                ' straight to the audit step.
                If frmParent.AuthMobileMoney = 1 Then GoTo Auth
                ' A fresh dataset is created for each posting run, so postings from a previous
                ' save cannot be carried over.
                InitialisePostings.ds = New DataSet
                InitialisePostings.ds.Tables.Clear()
                InitialisePostings.MobileMoney(VarAction, LogMessage, ErrorInd, txtTransNumber.Text, CDbl(txtAmount.Text), CDbl(txtCharges.Text), dtpDate.Text, frmParent.MobMoneyBankCashAcct, _
                 frmParent.MobMoneySalesAcct, frmParent.MobileMoneyAcct, frmParent.BaseCurrencyCode, 1)

                If ErrorInd = "Y" Then
                    MsgBox(LogMessage, MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If

            End If
Auth:

            'Audit Trail is written to AuditTransactions and History Files
            EventLog = ""
            EventLogRef = ""
            If VarAction = "ADD" Then EventLog = "Created New Mobile Money"
            If VarAction = "MODIFY" Then EventLog = "Modified Existing Mobile Money"
            If VarAction = "DELETE" Then EventLog = "Deleted Existing Mobile Money"
            ' Builds the audit reference from the screen, for example "Trans
            ' No=MM12/Date=.../Amount=1,500.00/Charges=10.00/Total=1,510.00" with the text fields
            ' in between.
            EventLogRef = "Trans No=" & txtTransNumber.Text & "/Date=" & dtpDate.Text & "/SendName=" & txtSendName.Text & "/RecName=" & txtRecName.Text & "/AccountNo=" & txtAccountNo.Text & "/BankName=" & txtBankName.Text & "/Phone=" & txtPhone.Text & "/CustAddress=" & txtCustAddress.Text & "/Amount=" & txtAmount.Text & "/Charges=" & txtCharges.Text & "/Total=" & txtTotal.Text

            AutoVoucherNo.AuditTransaction("Mobile Money", EventLog, EventLogRef)

            frmParent.StockTx.Commit()
            frmParent.GLTx.Commit()
            frmParent.ClassTx.Commit()
            frmParent.AudTx.Commit()

            frmParent.StockPostConn.Close()
            frmParent.GLPostConn.Close()
            frmParent.ClassConn.Close()
            frmParent.AudConn.Close()

            If VarAction = "ADD" Then
                MsgBox("Mobile Money Number-> " & txtTransNumber.Text & " Added Successfully", MsgBoxStyle.Information, Me.Text)
            End If

            If VarAction = "MODIFY" Then
                MsgBox("Mobile Money Number-> " & txtTransNumber.Text & " Modified Successfully", MsgBoxStyle.Information, Me.Text)
            End If

            If VarAction = "DELETE" Then
                MsgBox("Mobile Money Number-> " & txtTransNumber.Text & " Deleted Successfully", MsgBoxStyle.Information, Me.Text)
            End If

            ' Reloading the same number resets the mode. After ADD or MODIFY the record is found
            ' again and returns to DELETE mode. After DELETE it is gone, so ADD mode returns for
            ' users with the add right.
            ClearControls()

            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Try
                frmParent.StockTx.Rollback()
                frmParent.GLTx.Rollback()
                frmParent.ClassTx.Rollback()
                frmParent.AudTx.Rollback()
            Catch excep As Exception
                MsgBox(excep.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Sets ModInd to "Y" on any difference but never back, so the caller starts it at "N". Dates
    ''' are compared as dates and amounts as numbers, so "1,500.00" against "1500" counts as
    ''' unchanged.
    ''' </summary>
    Private Sub ModifyCheck(ByRef ModInd)
        If txtCustAddress.Text <> CustAddressOld Then ModInd = "Y"
        If CDate(dtpDate.Text) <> CDate(DateOld) Then ModInd = "Y"
        If CDbl(txtAmount.Text) <> CDbl(AmountOld) Then ModInd = "Y"
        If CDbl(txtCharges.Text) <> CDbl(ChargesOld) Then ModInd = "Y"
        If CDbl(txtTotal.Text) <> CDbl(TotalOld) Then ModInd = "Y"
        If txtSendName.Text <> SendNameOld Then ModInd = "Y"
        If txtRecName.Text <> RecNameOld Then ModInd = "Y"
        If txtAccountNo.Text <> AccountNoOld Then ModInd = "Y"
        If txtBankName.Text <> BankNameOld Then ModInd = "Y"
        If txtPhone.Text <> PhoneOld Then ModInd = "Y"
        If txtCustAddress.Text <> CustAddressOld Then ModInd = "Y"

    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim ModInd
        ModInd = "N"

        ' An empty mode means RetrieveData granted no right for this record, so both Save and
        ' Delete are refused.
        If e.Button.Equals(tbrSave) Or e.Button.Equals(tbrDelete) Then
            If VarAction = "" Then
                MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        End If

        If e.Button.Equals(tbrSave) Then

            ' Saving a retrieved record is allowed only when something was edited. The mode then
            ' becomes MODIFY, which ManageData treats as delete plus insert. ADD mode goes
            ' straight through.
            If VarAction = "DELETE" Then
                ModifyCheck(ModInd)
                If ModInd = "Y" Then
                    VarAction = "MODIFY"
                Else
                    MsgBox("There are no changes made to the record, Save operation cancelled", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            End If
            ManageData()
            RollbackOpen()

        End If

        If e.Button.Equals(tbrDelete) Then
            ' Delete needs DELETE mode, which only RetrieveData sets, for a found record and a
            ' user with the modify right.
            If VarAction <> "DELETE" Then
                MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            Else
                ManageData()
                RollbackOpen()
            End If
        End If

        If e.Button.Equals(tbrClose) Then
            Me.Close()
        End If

        ' Clears the screen, proposes the next number and then runs RetrieveData so a mode is set
        ' for that number.
        If e.Button.Equals(tbrNew) Then
            Try
                ClearControls()

                'get new number
                AutoVoucherNo.NextNumber("LastMobMoneyNumber", "MobMoneyPrefix", txtTransNumber.Text, Prefix)
                RetrieveData()

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub dgvMobMoney_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMobMoney.CellContentClick

    End Sub

    ''' <summary>
    ''' Applies only when the failing column is a combo box column. An unknown cell value is added
    ''' to that column's items and the exception is suppressed. Any other data error is shown to the
    ''' user.
    ''' </summary>
    Private Sub dgvMobMoney_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvMobMoney.DataError
        Dim val

        If e.Exception.Message = "DataGridViewComboBoxCell value is not valid." Then
            val = dgvMobMoney.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If Not CType(dgvMobMoney.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Contains(val) Then
                CType(dgvMobMoney.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Add(val)
                e.ThrowException = False
            End If
        Else
            MsgBox(e.Exception.Message, MsgBoxStyle.Information, "Data Input Error")
        End If
    End Sub

    ''' <summary>
    ''' Blank cells become 0. From, To and Charges must each be numeric and not negative. The first
    ''' failure cancels leaving the row, marks the cell and resets it to 0. CInt rounds first, so
    ''' -0.4 becomes 0 and passes.
    ''' </summary>
    Private Sub dgvMobMoney_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvMobMoney.RowValidating

        Try
            dgvMobMoney.EndEdit()

            If dgvMobMoney.CurrentRow.Cells("clmFrom").Value = Nothing Then dgvMobMoney.CurrentRow.Cells("clmFrom").Value = 0
            If dgvMobMoney.CurrentRow.Cells("clmTo").Value = Nothing Then dgvMobMoney.CurrentRow.Cells("clmTo").Value = 0
            If dgvMobMoney.CurrentRow.Cells("clmCharges").Value = Nothing Then dgvMobMoney.CurrentRow.Cells("clmCharges").Value = 0

            If Not IsNumeric(dgvMobMoney.CurrentRow.Cells("clmFrom").Value) Then
                MsgBox("The FROM range must be numeric", MsgBoxStyle.Information, Me.Text)
                dgvMobMoney.CurrentRow.Cells("clmFrom").ErrorText = "The FROM range must be numeric"
                e.Cancel = True
                dgvMobMoney.CurrentRow.Cells("clmFrom").Value = 0
                Exit Sub
            End If
            If CInt(dgvMobMoney.CurrentRow.Cells("clmFrom").Value) < 0 Then
                MsgBox("The FROM range must not be less than 0", MsgBoxStyle.Information, Me.Text)
                dgvMobMoney.CurrentRow.Cells("clmFrom").ErrorText = "The FROM range must not be less than 0"
                e.Cancel = True
                dgvMobMoney.CurrentRow.Cells("clmFrom").Value = 0
                Exit Sub
            End If

            If Not IsNumeric(dgvMobMoney.CurrentRow.Cells("clmTo").Value) Then
                MsgBox("The TO range must be numeric", MsgBoxStyle.Information, Me.Text)
                dgvMobMoney.CurrentRow.Cells("clmTo").ErrorText = "The TO range must be numeric"
                e.Cancel = True
                dgvMobMoney.CurrentRow.Cells("clmTo").Value = 0
                Exit Sub
            End If
            If CInt(dgvMobMoney.CurrentRow.Cells("clmTo").Value) < 0 Then
                MsgBox("The TO range must not be less than 0", MsgBoxStyle.Information, Me.Text)
                dgvMobMoney.CurrentRow.Cells("clmTo").ErrorText = "The TO range must not be less than 0"
                e.Cancel = True
                dgvMobMoney.CurrentRow.Cells("clmTo").Value = 0
                Exit Sub
            End If

            If Not IsNumeric(dgvMobMoney.CurrentRow.Cells("clmCharges").Value) Then
                MsgBox("Charges must be numeric", MsgBoxStyle.Information, Me.Text)
                dgvMobMoney.CurrentRow.Cells("clmCharges").ErrorText = "Charges must be numeric"
                e.Cancel = True
                dgvMobMoney.CurrentRow.Cells("clmCharges").Value = 0
                Exit Sub
            End If
            If CInt(dgvMobMoney.CurrentRow.Cells("clmCharges").Value) < 0 Then
                MsgBox("Charges must not be less than 0", MsgBoxStyle.Information, Me.Text)
                dgvMobMoney.CurrentRow.Cells("clmCharges").ErrorText = "Charges must not be less than 0"
                e.Cancel = True
                dgvMobMoney.CurrentRow.Cells("clmCharges").Value = 0
                Exit Sub
            End If

            ' The loop stops at Count - 2 to skip the new-row placeholder, so the real rows are
            ' numbered 1 to n in grid order. btnUpdate saves these serial numbers as SN.
            For i = 0 To dgvMobMoney.Rows.Count - 2
                dgvMobMoney.Rows(i).Cells("clmSN").Value = i + 1
            Next

            dgvMobMoney.CurrentRow.Cells("clmFrom").ErrorText = ""
            dgvMobMoney.CurrentRow.Cells("clmTo").ErrorText = ""
            dgvMobMoney.CurrentRow.Cells("clmCharges").ErrorText = ""

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub dgvMobMoney_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvMobMoney.UserDeletingRow
        Dim Msg, Style, Response
        ' The new-row placeholder is removed without a prompt. For a real band, No is the default
        ' button, and answering No keeps the row.
        If Not (e.Row.IsNewRow) Then
            Msg = "Are you sure you want to Remove Charges Item from List?"
            Style = vbYesNo + vbQuestion + vbDefaultButton2
            Response = MsgBox(Msg, Style)
            If Response = vbNo Then
                e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Needs the set-charges right. Replaces every band of the company in one stock transaction:
    ''' delete all rows, then insert each grid row except the new-row placeholder. A failure rolls
    ''' back, so the old bands stay.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUpdate.Click

        If frmParent.ARPRecTrMobMoneySetCharges <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
            Exit Sub
        End If

        Try

            frmParent.DBIndex = 3
            DBCONN.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBCONN.DBStockPostTransactions()

            'delete set ups
            DBCONN.DBStockPostTransQuery("delete from MobileMoneyCharges where CompanyCode='" & frmParent.CoyCode & "'")

            For i = 0 To dgvMobMoney.Rows.Count - 2
                DBCONN.DBStockPostTransQuery("insert into MobileMoneyCharges values('" & frmParent.CoyCode & "', " &
                                             "'" & dgvMobMoney.Rows(i).Cells("clmSN").Value & "', " &
                                             "'" & CDbl(dgvMobMoney.Rows(i).Cells("clmFrom").Value) & "', " &
                                             "'" & CDbl(dgvMobMoney.Rows(i).Cells("clmTo").Value) & "', " &
                                             "'" & CDbl(dgvMobMoney.Rows(i).Cells("clmCharges").Value) & "')")

            Next

            frmParent.StockTx.Commit()
            frmParent.StockPostConn.Close()

            MsgBox("Mobile Money Charges Updated Successfully")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Try
                frmParent.StockTx.Rollback()
            Catch excep As Exception
                MsgBox(excep.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try

        ' Reloads in every case, whether the update succeeded or failed, so the grid and
        ' MobMoneyChargeDS show what is actually stored, and later amount lookups use those bands.
        Try
            LoadChargesDS()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub

End Class
