''' <summary>
''' A Windows form for keeping fixed-asset records. It loads asset classes and GL ledgers into combo
''' boxes, proposes the next asset number, and looks up an asset to show its cost, components,
''' depreciation and net book value. VarAction carries the mode between handlers: ADD when the
''' number is not found and the user may enter data; DELETE when an asset is loaded and may be
''' changed, which becomes MODIFY on save if a field differs; Disposed for disposed assets.
''' ManageData opens three transactions, validates through CheckData and RestrictModification,
''' rewrites the asset row, its depreciation schedule and its "New Asset" transaction, audits the
''' change, and then commits or rolls back all three. The *Old fields hold what RetrieveData read so
''' that later checks can see what the user changed.
''' </summary>
Public Class frmAssetMgt
    Dim i As Integer
    ''' <summary>
    ''' Set by CheckData from the purchase date through GetPeriodNo. ManageData later uses it for
    ''' the "New Asset" FATransactions row, so CheckData must run before that insert.
    ''' </summary>
    Public PeriodNo As Integer
    ''' <summary>
    ''' Set by CheckData from the selected class's DepLife column. AddToFADepreciations writes one
    ''' monthly row for each unit of it.
    ''' </summary>
    Public FADepLife As Integer
    ''' <summary>
    ''' VarAction holds one of "", ADD, DELETE, MODIFY or Disposed. Prefix is filled by NextNumber
    ''' and passed again to ValidateVoucherNumber at save time. The *Old fields are the snapshot
    ''' that ModifyCheck and RestrictModification compare against.
    ''' </summary>
    Public VarAction, Prefix, DescriptionOld, DateOld, AssetClassOld, DetailsOld, CostOfPurchaseOld, FALedgerOld, AccumLedgerOld

    Private Sub frmAssetMgt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("No Base Currency Selected, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
            End If

            PostDepreciationsVariables()
            If frmParent.ModuleGL = 1 Then
                If frmParent.DepreciationAccount = "" Then
                    MsgBox("Please Select Depreciation Account, to select Depreciation Account, goto Settings >> Asset Parameters", MsgBoxStyle.Information, Me.Text)
                    Me.Close()
                End If
            End If

            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            FormDesign.ButtonImages("LookUp", btnLookup)
            tbrButtons.ImageList = frmParent.ImageList1

            VarAction = ""
            ' With data-entry rights the form starts in ADD mode, so the proposed number can be
            ' saved without a lookup first.
            If frmParent.FAFixedAssetAssetMgtDAT = 1 Then
                VarAction = "ADD"
            End If

            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            ' The system date label's text is converted implicitly to a date for the picker.
            dtpDate.Value = frmParent.lblSysDate.Text
            LoadList()

            ' Prefix is kept in the form field because ValidateVoucherNumber needs the same prefix
            ' when an ADD is saved.
            AutoVoucherNo.NextNumber("LastFANumber", "FAPrefix", txtAssetNumber.Text, Prefix)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub
    ''' <summary>
    ''' The FA ledger combo binds to the shared GLDs table, but the accumulated-depreciation combo
    ''' gets its own DataSet. If both combos were bound to one table, they would share a single
    ''' position in the form's binding context and change selection together.
    ''' </summary>
    Private Sub LoadList()
        Dim ds As DataSet
        LoadDataSets.AssetClass("Load")
        CmbAssetClass.DataSource = frmParent.AssetClassDs.Tables(0)
        CmbAssetClass.DisplayMember = "Description"
        CmbAssetClass.ValueMember = "AssetCode"
        ' No item has an empty value, so setting it to "" leaves the combo with nothing selected.
        ' CheckData relies on this to catch a missing class.
        CmbAssetClass.SelectedValue = ""

        lblFALedger.Visible = False
        cmbFALedger.Visible = False
        lblAccumLedger.Visible = False
        cmbAccumLedger.Visible = False

        ' The ledger controls exist for GL-linked companies only. CheckData likewise demands both
        ' ledgers only when ModuleGL is 1.
        If frmParent.ModuleGL = 1 Then
            lblFALedger.Visible = True
            cmbFALedger.Visible = True
            lblAccumLedger.Visible = True
            cmbAccumLedger.Visible = True
            LoadDataSets.GLAccounts(frmParent.BaseCurrencyCode, "Load", "Assets", "N")
            ' ds is still Nothing here. LoadOtherComboBoxes creates it through its ByRef parameter
            ' before Tables(0) is read below.
            LoadOtherComboBoxes(ds)

            cmbFALedger.DataSource = frmParent.GLDs.Tables(0)
            cmbFALedger.DisplayMember = "AcctName"
            cmbFALedger.ValueMember = "AcctCode"

            cmbAccumLedger.DataSource = ds.Tables(0)
            cmbAccumLedger.DisplayMember = "AcctName"
            cmbAccumLedger.ValueMember = "AcctCode"

            cmbFALedger.SelectedValue = ""
            cmbAccumLedger.SelectedValue = ""
        End If
    End Sub
    ''' <summary>
    ''' Builds a new DataSet of the company's Assets-group accounts in the base currency, then
    ''' appends a "New" row that the selection handlers treat as a request to add an account.
    ''' Sorting the default view, which is what a combo bound to the table shows, puts the added row
    ''' among the names instead of after them.
    ''' </summary>
    Private Sub LoadOtherComboBoxes(ByRef ds As DataSet)
        Dim ro As DataRow
        ds = New DataSet
        DBCONN.LoadDataset(" 02select AcctCode,AcctName from GLAccounts where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and AccountGroup='Assets' and CurrencyCode='" & frmParent.BaseCurrencyCode & "' order by AcctName asc", ds, "", "M")
        ro = ds.Tables(0).Rows.Add()
        ro("AcctCode") = "New"
        ro("AcctName") = " --New GL Account--"
        ds.Tables(0).DefaultView.Sort = "AcctName"
    End Sub
    ''' <summary>
    ''' VarAction goes back to "" so neither save nor delete acts as ADD or on a loaded record until
    ''' RetrieveData sets the mode again. The asset number box is deliberately left alone.
    ''' </summary>
    Private Sub ClearControls()
        VarAction = ""
        txtStatus.Text = ""
        txtDescription.Text = ""
        txtDetails.Text = ""
        dtpDate.Value = frmParent.lblSysDate.Text
        CmbAssetClass.SelectedValue = ""
        cmbFALedger.SelectedValue = ""
        cmbAccumLedger.SelectedValue = ""
        txtCostOfPurchase.Text = 0
        txtComponents.Text = 0
        txtDepreciation.Text = 0
        txtRevaluation.Text = 0
        txtNBV.Text = 0
        ClearOldControls()
    End Sub
    ''' <summary>
    ''' DateOld and CostOfPurchaseOld get convertible values rather than empty strings, so the CDate
    ''' and CDbl comparisons in ModifyCheck and RestrictModification do not fail on a cleared form.
    ''' </summary>
    Private Sub ClearOldControls()
        DescriptionOld = ""
        DateOld = frmParent.lblSysDate.Text
        AssetClassOld = ""
        DetailsOld = ""
        CostOfPurchaseOld = 0
        FALedgerOld = ""
        AccumLedgerOld = ""

    End Sub
    Private Sub dtpDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.LostFocus
        Try
            ' A purchase date in the future is replaced with the current date and time. CheckData
            ' repeats this test at save time in case focus never left the picker.
            If dtpDate.Value > Now Then
                MsgBox("Date of Purchase cannot be greater than Today")
                dtpDate.Value = Now
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    Private Sub dtpDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged

    End Sub
    ''' <summary>
    ''' The insert has no column list, so the values must stay in the FixedAsset column order:
    ''' company, number, description, details, class, date, cost, FA ledger, accumulated ledger,
    ''' status. Every added or modified row is written with status Available.
    ''' </summary>
    Private Sub AddData()
        DBCONN.DBStockPostTransQuery("insert into FixedAsset values('" & frmParent.CoyCode & "', " & "'" & SqlText(txtAssetNumber.Text) & "','" & txtDescription.Text.Replace("'", "''") & "', " & _
        "'" & txtDetails.Text.Replace("'", "''") & "','" & CmbAssetClass.SelectedValue & "', " & "'" & dtpDate.Text & "','" & CDbl(txtCostOfPurchase.Text) & "','" & cmbFALedger.SelectedValue & "', " & "'" & cmbAccumLedger.SelectedValue & "','Available')")
    End Sub
    Private Sub DeleteData()
        ' MODIFY uses this too: the row is removed here and re-inserted by AddData in the same
        ' transaction.
        DBCONN.DBStockPostTransQuery("delete from FixedAsset where CompanyCode='" & frmParent.CoyCode & "' " & "and AssetNumber='" & SqlText(txtAssetNumber.Text) & "'")
    End Sub
    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal. For example,
    ''' Owner's becomes Owner''s.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return CStr(value).Replace("'", "''")
    End Function
    ''' <summary>
    ''' Stops at the first failing rule and sets ErrorInd to "Y". On success it leaves ErrorInd
    ''' untouched, so the caller must pass in "". It also sets PeriodNo and FADepLife, and it reads
    ''' through StockSelectConn, which ManageData has just built, so it only works from inside
    ''' ManageData.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        Dim str As String
        If txtAssetNumber.Text = "" Then
            MsgBox("Asset Number cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If dtpDate.Value > Now Then
            MsgBox("Date of Purchase cannot be greater than Today")
            dtpDate.Value = Now
            ErrorInd = "Y"
            Exit Sub
        End If

        str = ""
        PeriodNo = 0
        ' Maps the purchase date to a period of the current accounting year. A date outside that
        ' year comes back as an error message in str.
        PostVouchers.GetPeriodNo(frmParent.AcctYear, dtpDate.Text, PeriodNo, str, ErrorInd)
        If ErrorInd = "Y" Then
            MsgBox(str, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        If CmbAssetClass.SelectedValue = "" Then
            MsgBox("Asset Class must be selected", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        'checking that the Asset Class exists
        frmParent.StockSelectConn.Open()
        DBCONN.DBStockPostSelect("select * from AssetClass where CompanyCode='" & frmParent.CoyCode & "' " & "and AssetCode='" & CmbAssetClass.SelectedValue & "'")
        If frmParent.StockPostdisplay.Read = False Then
            MsgBox("Asset Class does not exist in the database", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            frmParent.StockSelectConn.Close()
            Exit Sub
        Else
            FADepLife = frmParent.StockPostdisplay("DepLife")
            frmParent.StockSelectConn.Close()
        End If

        If txtDescription.Text = "" Then
            MsgBox("Asset Description cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        ElseIf Not IsNumeric(txtCostOfPurchase.Text) Then
            MsgBox("Cost of Purchase must be numeric", MsgBoxStyle.Information, Me.Text)
            txtCostOfPurchase.Text = 0
            ErrorInd = "Y"
            Exit Sub
        ElseIf txtCostOfPurchase.Text <= 0 Then
            MsgBox("Cost Of Purchase must be an amount GREATER THAN 0", MsgBoxStyle.Information, Me.Text)
            txtCostOfPurchase.Text = 0
            ErrorInd = "Y"
            Exit Sub
        End If

        If frmParent.ModuleGL = 1 Then
            If cmbFALedger.SelectedValue = "" Then
                MsgBox("Fixed Asset Leadger must be selected", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            ElseIf cmbAccumLedger.SelectedValue = "" Then
                MsgBox("Accumulated Depreciation Ledger must be selected", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If
        End If

    End Sub
    ''' <summary>
    ''' A valid cost is reformatted with "Standard", giving thousands separators and two decimals
    ''' (1500 becomes "1,500.00"). Later CDbl calls and the IsNumeric check accept that form back.
    ''' </summary>
    Private Sub txtCostOfPurchase_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCostOfPurchase.LostFocus
        If Not IsNumeric(txtCostOfPurchase.Text) Then
            MsgBox("Cost Of Purchase must be numeric", MsgBoxStyle.Information, Me.Text)
            txtCostOfPurchase.Text = 0
        Else
            If txtCostOfPurchase.Text <= 0 Then
                MsgBox("Cost Of Purchase must be an amount GREATER THAN 0")
                txtCostOfPurchase.Text = 0
            Else
                txtCostOfPurchase.Text = Format(txtCostOfPurchase.Text, "Standard")
            End If
        End If
    End Sub
    Private Sub txtCostOfPurchase_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCostOfPurchase.TextChanged
    End Sub
    Private Sub CmbAssetClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAssetClass.SelectedIndexChanged

    End Sub
    Private Sub CmbAssetClass_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAssetClass.SelectionChangeCommitted
        Dim str
        ' Picking the "New" entry opens the automatic add for asset classes. Any error comes back
        ' as text in str and is shown.
        If CmbAssetClass.SelectedValue = "New" Then
            str = ""
            AutoAddCodes.AssetClass(CmbAssetClass, str)
            If str <> "" Then MsgBox(str, MsgBoxStyle.Information, Me.Text) Else Exit Sub
        End If
    End Sub
    Private Sub cmbFALedger_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFALedger.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Choosing "New" adds a GL account through AutoAddCodes. The accumulated-depreciation list is
    ''' then rebuilt so the new account appears there as well, and its earlier selection, saved in
    ''' Index, is put back.
    ''' </summary>
    Private Sub cmbFALedger_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFALedger.SelectionChangeCommitted
        Dim str, Index, ds
        If cmbFALedger.SelectedValue = "New" Then
            Index = cmbAccumLedger.SelectedValue
            ' SelectedValue is Nothing when no item is selected. Using "" instead makes the
            ' restore below leave the combo empty rather than fail.
            If Index = Nothing Then Index = ""

            str = ""
            AutoAddCodes.GLAccounts(cmbFALedger, str, frmParent.BaseCurrencyCode, "Assets", "")
            ' If the add reports an error, the accumulated list is not rebuilt.
            If str <> "" Then MsgBox(str, MsgBoxStyle.Information, Me.Text) : Exit Sub

            ds = Nothing
            LoadOtherComboBoxes(ds)
            cmbAccumLedger.DataSource = ds.Tables(0)
            cmbAccumLedger.DisplayMember = "AcctName"
            cmbAccumLedger.ValueMember = "AcctCode"
            cmbAccumLedger.SelectedValue = Index
        End If
    End Sub
    Private Sub cmbAccumLedger_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAccumLedger.SelectedIndexChanged

    End Sub
    Private Sub cmbAccumLedger_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAccumLedger.SelectionChangeCommitted
        Dim ds, Index
        If cmbAccumLedger.SelectedValue = "New" Then
            Index = cmbFALedger.SelectedValue
            If Index = Nothing Then Index = ""

            ' Adding an account from here needs the GL account data-entry right. Without it, the
            ' "New" entry is cleared so it is not left selected.
            If frmParent.GLTrAcctMgtManGlAcctsDAT <> 1 Then
                MsgBox("User not authorised to do Data Entry")
                cmbAccumLedger.SelectedValue = ""
                Exit Sub
            End If
            frmParent.ComboBoxReturnedValue = ""
            ' Closing the default instance first means the dialog is shown as a fresh form
            ' carrying the add-item settings set below. It hands back the new account code through
            ' frmParent.ComboBoxReturnedValue.
            frmGLAccounts.Close()
            frmGLAccounts.AddItem = "Y"
            frmGLAccounts.AddItemCurrencyCode = frmParent.BaseCurrencyCode
            frmGLAccounts.ShowDialog()

            ds = Nothing
            LoadOtherComboBoxes(ds)
            cmbAccumLedger.DataSource = ds.Tables(0)
            cmbAccumLedger.DisplayMember = "AcctName"
            cmbAccumLedger.ValueMember = "AcctCode"
            cmbAccumLedger.SelectedValue = Index

            ' Selects the account the dialog reported. If nothing was added, the value is "" and
            ' no item is selected. The shared value is then cleared so a later dialog cannot reuse
            ' it.
            cmbAccumLedger.SelectedValue = frmParent.ComboBoxReturnedValue
            frmParent.ComboBoxReturnedValue = ""

            ' The FA ledger list is reloaded into the shared GLDs so the new account can be picked
            ' there too. Its previous selection is then restored from Index.
            LoadDataSets.GLAccounts(frmParent.BaseCurrencyCode, "Load", "Assets", "N")
            cmbFALedger.DataSource = frmParent.GLDs.Tables(0)
            cmbFALedger.DisplayMember = "AcctName"
            cmbFALedger.ValueMember = "AcctCode"
            cmbFALedger.SelectedValue = Index
        End If
    End Sub
    ''' <summary>
    ''' Looks up the asset by company and number. When no row is found, only the mode changes, to
    ''' ADD if permitted, and the fields stay as they were. When a row is found, the fields and the
    ''' *Old snapshot are filled, then component and depreciation totals are summed from
    ''' FATransactions to give the net book value.
    ''' </summary>
    Private Sub RetrieveData()
        Dim AssetNo, Depreciations, Components

        frmParent.DBIndex = 3
        DBCONN.Cx()
        frmParent.Conn.Open()
        DBCONN.DBSelect("select * from FixedAsset where CompanyCode='" & frmParent.CoyCode & "' " & "and AssetNumber='" & SqlText(txtAssetNumber.Text) & "'")
        If frmParent.display.Read = False Then
            frmParent.Conn.Close()
            If frmParent.FAFixedAssetAssetMgtDAT = 1 Then
                VarAction = "ADD"
            End If
            Exit Sub
        ElseIf frmParent.FAFixedAssetAssetMgtENQ <> 1 Then
            frmParent.Conn.Close()
            MsgBox("User not authorised to do Fixed Asset Enquiry", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ' DELETE here means a loaded asset that may be changed or removed; the save button turns
        ' it into MODIFY. A Disposed status overrides it, and no operation is then allowed.
        If frmParent.FAFixedAssetAssetMgtMOD = 1 Then VarAction = "DELETE"
        If frmParent.display("AssetStatus") = "Disposed" Then VarAction = "Disposed"

        txtStatus.Text = frmParent.display("AssetStatus")
        txtDescription.Text = frmParent.display("AssetDesc")
        txtDetails.Text = frmParent.display("AssetFullDetails")
        CmbAssetClass.SelectedValue = frmParent.display("AssetClass")
        dtpDate.Value = frmParent.display("TransDate")
        txtCostOfPurchase.Text = Format(frmParent.display("CostOfPurchase"), "Standard")
        cmbFALedger.SelectedValue = frmParent.display("FALedger")
        cmbAccumLedger.SelectedValue = frmParent.display("AccumLedger")
        frmParent.Conn.Close()

        ' The snapshot is taken from the controls after formatting, so ModifyCheck compares values
        ' in the same form the user sees.
        DescriptionOld = txtDescription.Text
        DateOld = dtpDate.Text
        AssetClassOld = CmbAssetClass.SelectedValue
        DetailsOld = txtDetails.Text
        CostOfPurchaseOld = txtCostOfPurchase.Text
        FALedgerOld = cmbFALedger.SelectedValue
        AccumLedgerOld = cmbAccumLedger.SelectedValue

        'Getting components
        frmParent.DBIndex = 3
        Components = 0
        AssetNo = "Select SUM(TransAmount) from FATransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and AssetNumber='" & SqlText(txtAssetNumber.Text) & "' and TransSource='Components'"
        DBCONN.GetDbScalar(AssetNo, Components)
        txtComponents.Text = Format(Components, "Standard")

        'Getting Depreciations
        Depreciations = 0
        AssetNo = "Select SUM(TransAmount) from FATransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and AssetNumber='" & SqlText(txtAssetNumber.Text) & "' and TransSource='Depreciations'"
        DBCONN.GetDbScalar(AssetNo, Depreciations)
        txtDepreciation.Text = Format(Depreciations, "Standard")
        ' Net book value is cost plus components minus depreciation. For example, 10,000.00 +
        ' 2,000.00 − 3,000.00 gives 9,000.00.
        txtNBV.Text = Format(CDbl(txtCostOfPurchase.Text) + Components - Depreciations, "Standard")

    End Sub
    Private Sub DisableControls()
        txtAssetNumber.Enabled = False
        tbrButtons.Enabled = False
        btnLookup.Visible = False
    End Sub
    Private Sub EnableControls()
        txtAssetNumber.Enabled = True
        tbrButtons.Enabled = True
    End Sub
    ''' <summary>
    ''' RetrieveData reads txtAssetNumber after the lookup dialog closes, so the chosen number must
    ''' be in that box by then. If it is empty, nothing is found and the form falls back to ADD mode
    ''' where permitted.
    ''' </summary>
    Private Sub btnLookup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            If frmParent.FAFixedAssetAssetMgtENQ <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If
            ClearControls()
            txtAssetNumber.Text = ""
            frmAssetMgtLK.Location = New System.Drawing.Point(400, 600)
            frmAssetMgtLK.TransLoc = "Fixed Asset"
            frmAssetMgtLK.ShowDialog()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Save is refused for a Disposed asset and turns a loaded record (DELETE) into MODIFY only
    ''' when ModifyCheck finds a change; ADD goes straight through. Delete needs a loaded record.
    ''' New clears the form, takes the next number and calls RetrieveData to set the mode.
    ''' </summary>
    Private Sub tbrButtons_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim Answer
        Dim ButtonClicked As ToolBarButton = e.Button
        Dim ModInd = "N"

        If ButtonClicked.Equals(tbrSave) Then
            If VarAction = "Disposed" Then
                MsgBox("No operation can be performed on a Disposed Fixed Asset", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            ElseIf VarAction = "DELETE" Then
                ' ModInd starts at "N" and only ModifyCheck can raise it, so an unchanged record
                ' never reaches ManageData as MODIFY.
                ModifyCheck(ModInd)
                If ModInd = "Y" Then
                    VarAction = "MODIFY"
                Else
                    MsgBox("There are no changes made to the record, Save operation cancelled", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            End If
            ManageData()
        End If
        If ButtonClicked.Equals(tbrDelete) Then
            If VarAction = "Disposed" Then
                MsgBox("No operation can be performed on a Disposed Fixed Asset", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            ElseIf VarAction <> "DELETE" Then
                MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            Else
                ManageData()
            End If
        End If
        If ButtonClicked.Equals(tbrClose) Then Me.Close()
        If ButtonClicked.Equals(tbrNew) Then
            Try
                ClearControls()
                AutoVoucherNo.NextNumber("LastFANumber", "FAPrefix", txtAssetNumber.Text, Prefix)
                RetrieveData()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Sets ModInd to "Y" on any difference from the snapshot and never resets it. Dates are
    ''' compared as dates and cost as a number, so "1500" and "1,500.00" count as equal.
    ''' </summary>
    Private Sub ModifyCheck(ByRef ModInd)
        If txtDescription.Text <> DescriptionOld Then ModInd = "Y"
        If txtDetails.Text <> DetailsOld Then ModInd = "Y"
        If CDate(dtpDate.Text) <> CDate(DateOld) Then ModInd = "Y"
        If CmbAssetClass.SelectedValue <> AssetClassOld Then ModInd = "Y"
        If CDbl(txtCostOfPurchase.Text) <> CDbl(CostOfPurchaseOld) Then ModInd = "Y"
        If cmbFALedger.SelectedValue <> FALedgerOld Then ModInd = "Y"
        If cmbAccumLedger.SelectedValue <> AccumLedgerOld Then ModInd = "Y"
    End Sub
    Private Sub ManageData()
        Dim Answer, Modified, TransType, ErrorMessage
        Try
            'Creating Connections
            frmParent.DBIndex = 3
            ' The stock-post, class and audit connections each get their own transaction. The
            ' select connections built alongside are the ones CheckData and RestrictModification
            ' read through.
            DBCONN.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction()
            DBCONN.DBStockPostTransactions()

            'SelectConnection
            DBCONN.StockSelectCx()
            DBCONN.ClassSelectCx()

            'Classes
            frmParent.DBIndex = 1
            DBCONN.ClassCx()
            frmParent.ClassConn.Open()
            frmParent.ClassTx = frmParent.ClassConn.BeginTransaction()
            DBCONN.DBClassTransactions()

            'Audit
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction()
            DBCONN.DBAudTransactions()

            Dim Errors

            Errors = ""
            ErrorMessage = ""

            'checking for Modification
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                'checking if all fields are input

                Errors = ""
                ' Validation runs before any write, and it also fills PeriodNo and FADepLife,
                ' which the inserts below need.
                CheckData(Errors)
                If Errors = "Y" Then CancelManageData() : Exit Sub
            End If

            'Delete of Asset in FixedAsset
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                If VarAction = "DELETE" Then
                    Answer = MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text)
                    If Answer = vbCancel Then CancelManageData() : Exit Sub
                End If
                ' A non-empty message means other transactions or other years block the change, so
                ' everything is rolled back.
                RestrictModification(ErrorMessage)
                If ErrorMessage <> "" Then MsgBox(ErrorMessage, MsgBoxStyle.Information, Me.Text) : CancelManageData() : Exit Sub
                DeleteData()
                DeleteFADepreciations(txtAssetNumber.Text, txtAssetNumber.Text, "New Asset")
                DeleteFATransactions(txtAssetNumber.Text, txtAssetNumber.Text, "New Asset")
            End If

            'Checking for Existing Asset Number
            If VarAction = "ADD" Then
                Errors = ""
                ' For ADD only, this checks the proposed number against FixedAsset.AssetNumber
                ' using the LastFANumber counter and Prefix. A clash is reported through Errors.
                AutoVoucherNo.ValidateVoucherNumber("FixedAsset", "AssetNumber", txtAssetNumber.Text, "LastFANumber", Errors, Prefix, "N", Me.Text, "Fixed Asset", frmParent.MaxVoucherNo, 3, "No")
                If Errors = "Y" Then CancelManageData() : Exit Sub
            End If

            ' Adding Assets into Fixed_Assets
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                AddData()
                ' The schedule length comes from the class's DepLife, and the cost is posted as a
                ' debit "New Asset" entry in the period CheckData found.
                AddToFADepreciations(FADepLife, txtAssetNumber.Text, txtAssetNumber.Text, dtpDate.Text, "New Asset", CDbl(txtCostOfPurchase.Text))
                AddToFATransactions(txtAssetNumber.Text, txtAssetNumber.Text, "New Asset", PeriodNo, dtpDate.Text, CDbl(txtCostOfPurchase.Text), "D")
            End If

            Modified = ""
            TransType = ""
            If VarAction = "ADD" Then Modified = "Created New Fixed Asset"
            If VarAction = "MODIFY" Then Modified = "Modified Existing Fixed Asset"
            If VarAction = "DELETE" Then Modified = "Deleted Existing Fixed Asset"
            ' The audit text records every field as it stands on the form, including the computed
            ' totals.
            TransType = "AssetNo=" & txtAssetNumber.Text & "/Asset Desc=" & txtDescription.Text & _
                        "/AssetClass=" & CmbAssetClass.SelectedValue & "/AssetDate=" & dtpDate.Text & "/CostOfPurchase=" & _
                        txtCostOfPurchase.Text & "/Components=" & txtComponents.Text & "/Depreciation=" & txtDepreciation.Text & _
                        "/Revaluation" & txtRevaluation.Text & "/NBV=" & txtNBV.Text & "/FALedger=" & cmbFALedger.SelectedValue & _
                        "/AccumLedger=" & cmbAccumLedger.SelectedValue & "/AssetStatus=" & txtStatus.Text & "/FullDetails=" & txtDetails.Text

            AutoVoucherNo.AuditTransaction("Fixed Asset", Modified, TransType)

            'commit changes to the database
            frmParent.StockTx.Commit()
            frmParent.ClassTx.Commit()
            frmParent.AudTx.Commit()
            frmParent.StockPostConn.Close()
            frmParent.ClassConn.Close()
            frmParent.AudConn.Close()

            If VarAction = "ADD" Then MsgBox("Fixed Asset Number-> " & txtAssetNumber.Text & " Added Successfully", MsgBoxStyle.Information, Me.Text)
            If VarAction = "MODIFY" Then MsgBox("Fixed Asset Number-> " & txtAssetNumber.Text & " Modified Successfully", MsgBoxStyle.Information, Me.Text)
            If VarAction = "DELETE" Then MsgBox("Fixed Asset Number-> " & txtAssetNumber.Text & " Deleted Successfully", MsgBoxStyle.Information, Me.Text)

            ' ClearControls keeps the asset number, so RetrieveData reloads it. After ADD or
            ' MODIFY the record comes back in loaded mode; after DELETE it is not found and the
            ' form returns to ADD mode.
            ClearControls()
            RetrieveData()
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' Rollback errors are caught and shown here instead of escaping the handler.
            Try
                frmParent.StockTx.Rollback()
                frmParent.ClassTx.Rollback()
                frmParent.AudTx.Rollback()
            Catch exp As Exception
                MsgBox(exp.Message, MsgBoxStyle.Information, Me.Text)
            End Try
            Exit Sub
        End Try
    End Sub
    ''' <summary>Rolls back and closes what ManageData opened when it stops before saving.</summary>
    Private Sub CancelManageData()
        ' Every early exit in ManageData happens after all three transactions exist, so each
        ' rollback and close here has an open object to act on.
        frmParent.StockTx.Rollback() : frmParent.ClassTx.Rollback() : frmParent.AudTx.Rollback()
        frmParent.StockPostConn.Close() : frmParent.ClassConn.Close() : frmParent.AudConn.Close()
    End Sub
    ''' <summary>
    ''' Writes one row per month for DepLife months, starting in the purchase month or in the next
    ''' one when DepreciationStarts says so. For example, cost 12,000 over 24 months gives 500 per
    ''' row on the straight-line method. On reducing balance the first row is round(12000/24) = 500,
    ''' leaving 11,500, and the second is round(11500/24, 2) = 479.17. A DepLife of 0 writes no
    ''' rows.
    ''' </summary>
    Public Sub AddToFADepreciations(ByVal DepLife, ByVal AssetNo, ByVal VoucherNo, ByVal TransDate, ByVal TransSource, ByVal TransAmount)
        Dim DepAmount As Object = 0, pno As Object = 0, yno As Object = ""
        If DepLife <> 0 Then DepAmount = CDbl(TransAmount) / DepLife
        Dim BookValue As Double = CDbl(TransAmount)
        If frmParent.DepreciationStarts = "Following Month After Purchase" Then
            pno = DatePart("m", CDate(TransDate)) + 1
        Else
            pno = DatePart("m", CDate(TransDate))
        End If
        yno = DatePart("yyyy", CDate(TransDate))
        ' With the following-month option, a purchase in month 12 gives month 13, which rolls over
        ' to month 1 of the next year.
        If pno > 12 Then pno = 1 : yno += 1
        ' The loop counter is the form-level field i, so its value changes with each call.
        For i = 1 To DepLife
            ' Reducing Balance (the FA parameter DepreciationMethod) takes one life's share of the value
            ' still left each month; Straight Line takes the same share of the cost every month.
            If frmParent.DepreciationMethod = "Reducing Balance" Then DepAmount = Math.Round(BookValue / DepLife, 2) : BookValue -= DepAmount
            DBCONN.DBStockPostTransQuery("insert into FADepreciations values('" & frmParent.CoyCode & "', " & "'" & SqlText(AssetNo) & "','" & yno & "','" & _
            pno & "','" & DepAmount & "', " & "'" & SqlText(VoucherNo) & "','" & SqlText(TransSource) & "')")
            pno += 1
            If pno > 12 Then pno = 1 : yno += 1
        Next
    End Sub
    ''' <summary>
    ''' ManageData passes the asset number as the voucher number and "New Asset" as the source,
    ''' which matches exactly the rows AddToFADepreciations wrote for that asset.
    ''' </summary>
    Public Sub DeleteFADepreciations(ByVal AssetNo, ByVal VoucherNo, ByVal TransSource)
        DBCONN.DBStockPostTransQuery("delete from FADepreciations where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and AssetNumber='" & SqlText(AssetNo) & "' and VoucherNumber='" & SqlText(VoucherNo) & "' and TransSource='" & SqlText(TransSource) & "'")
    End Sub
    Public Sub AddToFATransactions(ByVal AssetNo, ByVal VoucherNo, ByVal TransSource, ByVal PeriodNo, ByVal TransDate, ByVal TransAmount, ByVal DebitCredit)
        ' Positional insert: company, accounting year, asset, voucher, source, period, date,
        ' amount, debit/credit flag. The year is frmParent.AcctYear, not one derived from
        ' TransDate.
        DBCONN.DBStockPostTransQuery("insert into FATransactions values('" & frmParent.CoyCode & "','" & frmParent.AcctYear & "', " & "'" & _
        SqlText(AssetNo) & "','" & SqlText(VoucherNo) & "','" & SqlText(TransSource) & "','" & PeriodNo & "', " & "'" & TransDate & "','" & TransAmount & "','" & DebitCredit & "')")
    End Sub
    Public Sub DeleteFATransactions(ByVal AssetNo, ByVal VoucherNo, ByVal TransSource)
        DBCONN.DBStockPostTransQuery("delete from FATransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and AssetNumber='" & SqlText(AssetNo) & "' and VoucherNumber='" & SqlText(VoucherNo) & "' and TransSource='" & SqlText(TransSource) & "'")
    End Sub
    ''' <summary>
    ''' Sets msg to a reason text when the change must be refused and leaves it "" otherwise. There
    ''' are two checks: any FATransactions source other than "New Asset" or "Depreciations" blocks
    ''' the change outright; otherwise a changed date or cost is blocked when the asset has rows in
    ''' any accounting year other than the calendar year of the original purchase date.
    ''' </summary>
    Private Sub RestrictModification(ByRef msg)
        Dim AcctYear, PeriodNo, str

        'Checking for any transaction which is not the original transaction that created the Asset.
        'Once other transactions have occured on the asset, (other than Depreciations) you can't modify anymore 
        'in Fixed Asset Management
        frmParent.StockSelectConn.Open()
        DBCONN.DBStockPostSelect("select TransSource from FATransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and AssetNumber='" & SqlText(txtAssetNumber.Text) & "' and TransSource<>'New Asset' and TransSource<>'Depreciations'")
        If frmParent.StockPostdisplay.Read = True Then
            ' Only the first blocking source found is named. The user has to remove it and try
            ' again.
            msg = "you cannot " & VarAction & " a Fixed Asset with " & frmParent.StockPostdisplay("TransSource") & _
            ". Please " & "delete " & frmParent.StockPostdisplay("TransSource") & " with Asset Number-> " & txtAssetNumber.Text & _
            " before " & "you continue with " & VarAction & " operation"
            frmParent.StockSelectConn.Close()
            Exit Sub
        Else
            frmParent.StockSelectConn.Close()
            'If ther are any transactions in any year other than the effective year, and if user had modified the purchase 
            'cost or Purchase Date to be in year other than the effective year we cannot modify.
            If CDate(dtpDate.Text) <> CDate(DateOld) Or CDbl(txtCostOfPurchase.Text) <> CDbl(CostOfPurchaseOld) Then 'user wants to modify Date or Cost of purchase
                'Checking for any transactions in eny other use year..
                Dim Yearno, Period, errno
                ' Rows are compared against the four-digit calendar year of the original purchase
                ' date, not the current accounting year.
                Yearno = Format(CDate(DateOld), "yyyy")
                Period = 0
                errno = ""
                PostVouchers.GetPeriodNo(frmParent.AcctYear, DateOld, Period, msg, errno)
                ' If the old date has no period in the current accounting year, msg already holds
                ' GetPeriodNo's text. That is enough to make ManageData cancel the save.
                If errno = "Y" Then MsgBox(msg, MsgBoxStyle.Information, Me.Text) : Exit Sub
                frmParent.StockSelectConn.Open()
                DBCONN.DBStockPostSelect("select AcctYear from FATransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                           "and AssetNumber='" & SqlText(txtAssetNumber.Text) & "' and AcctYear<>'" & Yearno & "'")
                If frmParent.StockPostdisplay.Read = True Then
                    msg = "Asset Number-> " & txtAssetNumber.Text & " exist in Accounting Year other than " & frmParent.AcctYear & _
                                       ". " & "You cannot " & VarAction & " the cost when there are transactions in accountting year other " & _
                                       "than " & Yearno & " or choose a date that does not fall into previous Purchase Date Accounting Year"
                    frmParent.StockSelectConn.Close()
                    Exit Sub
                Else
                    frmParent.StockSelectConn.Close()
                End If
            End If
        End If
    End Sub
End Class
