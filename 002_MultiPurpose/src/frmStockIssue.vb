' Records stock issues as a header (voucher number, date, description, issue-to) plus grid lines
' of item, location, bulk quantity and alternative-unit quantity. VarAction holds the form's mode
' across every handler: "ADD" for a new voucher, "DELETE" once a saved voucher is retrieved by a
' user with modify rights, "MODIFY" when a Save finds changes, and empty when the user lacks
' permission. RetrieveData fills the grid and keeps copies in the *Old fields and Arr lists, which
' ModifyCheck compares against. ManageData runs a save or delete inside three transactions (stock
' posting, class log, audit), calls CheckData, DeleteData, AddData and InitialisePostings in that
' order, and commits all three or rolls them back.
Imports System.Data.SqlClient

Public Class frmStockIssue
    Public StockDs As DataSet
    ''' <summary>
    ''' Shared loop counter used by most methods here; no method relies on its value after its own
    ''' loop.
    ''' </summary>
    Dim i As Integer, j
    ''' <summary>
    ''' Untyped form-level state: VarAction is the mode string; Prefix is filled by NextNumber;
    ''' ExtVoucherNumber is "Y" when the voucher came in through VoucherNo; RetrGRNAuth and
    ''' RetrCredtedby keep the retrieved header's authoriser and creator for re-insertion; the *Old
    ''' fields keep retrieved header values for ModifyCheck.
    ''' </summary>
    Public VarAction, Prefix, ExtVoucherNumber, VoucherNo, RetrGRNAuth, RetrCredtedby, DescriptionOld, DateOld, IssueToOld
    ''' <summary>
    ''' Snapshot lists filled by RetrieveData, one entry per saved line in SerialNo order, so
    ''' ModifyCheck can compare grid row i with entry i.
    ''' </summary>
    Public ArrSN As New ArrayList
    Public ArrItem As New ArrayList
    Public ArrLocations As New ArrayList
    Public ArrBulkQty As New ArrayList
    Public ArrRetailQty As New ArrayList

    Private Sub frmStockIssue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Starts the mode as empty, so Save and Delete are refused unless the add permission
            ' flag below sets "ADD".
            FormDesign.formProperties(Me)
            DoubleBuffered = True
            FormDesign.ButtonImages("LookUp", btnLookup)
            tbrButtons.ImageList = frmParent.ImageList1
            VarAction = ""

            If frmParent.INVTrSkIssuesDAT = 1 Then
                VarAction = "ADD"
            End If
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            ' The date picker starts at the system date shown on the parent form and may be locked
            ' by DisableTransDate for this transaction type.
            dtpDate.Value = frmParent.lblSysDate.Text
            dtpDate.Enabled = DisableTransDate("Stock Issue")
            ' The item and location combo columns bind to shared datasets on frmParent; the values
            ' stored in the grid are ItemCode and EntryCode, not the shown descriptions.
            LoadDataSets.StockItem("Load", "Y", "Y", "No")
            LoadDataSets.StockLocation("Load", "Y")
            clmStockItem.DataSource = frmParent.StockItemDs.Tables(0)
            clmStockItem.DisplayMember = "StockDesc"
            clmStockItem.ValueMember = "ItemCode"

            clmLocation.DataSource = frmParent.StockLocationDs.Tables(0)
            clmLocation.DisplayMember = "Description"
            clmLocation.ValueMember = "EntryCode"
            ' Fills the voucher box with the next issue number and sets Prefix before any external
            ' voucher number can replace it.
            NextNumber("LastIssueNumber", "IssuePrefix", txtVoucherNumber.Text, Prefix)
            ExtVoucherNumber = ""
            ' A caller that sets VoucherNo before showing the form opens that voucher directly;
            ' VoucherNo is cleared so it is not reused, and ExtVoucherNumber makes RetrieveData
            ' lock the voucher box and toolbar and makes the voucher box's LostFocus skip
            ' reloading.
            If Not VoucherNo = "" Then
                txtVoucherNumber.Text = VoucherNo
                VoucherNo = ""
                ExtVoucherNumber = "Y"
                RetrieveData()
                Return
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
            Return
        End Try

    End Sub

    Private Sub dgvStockIssue_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStockIssue.CellContentClick

    End Sub

    ''' <summary>
    ''' A saved code that is not in the combo list raises this error; adding the value to an
    ''' unbound column's items lets the row show instead of failing (a bound column's cannot
    ''' change, so there it is only passed over). Other data errors are only reported.
    ''' </summary>
    Private Sub dgvStockIssue_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvStockIssue.DataError

        If e.Exception.Message = "DataGridViewComboBoxCell value is not valid." Then

            ' The raw value is read from the cell because the combo could not display it.
            Dim value As Object = dgvStockIssue.Rows(e.RowIndex). _
                              Cells(e.ColumnIndex).Value

            If Not _
            CType(dgvStockIssue.Columns(e.ColumnIndex), DataGridViewComboBoxColumn). _
                Items.Contains(value) Then

                If CType(dgvStockIssue.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).DataSource Is Nothing Then CType(dgvStockIssue.Columns(e.ColumnIndex), DataGridViewComboBoxColumn). _
                    Items.Add(value)
                e.ThrowException = False
            End If

        Else
            MsgBox(e.Exception.Message, MsgBoxStyle.Information, "Data Input Error")
        End If
    End Sub

    ''' <summary>
    ''' Each edit wires the commit handler to the editing combo shown (Mono shows a new one per
    ''' cell); removing it first keeps a reused combo from stacking a second handler.
    ''' </summary>
    Private Sub dgvStockIssue_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvStockIssue.EditingControlShowing
        If dgvStockIssue.CurrentCell.ColumnIndex = 1 Then
            Dim sourceClass As ComboBox = TryCast(e.Control, ComboBox)
            If sourceClass IsNot Nothing Then
                RemoveHandler sourceClass.SelectionChangeCommitted, AddressOf clmStockItem_SelectionChangeCommitted

                AddHandler sourceClass.SelectionChangeCommitted, AddressOf clmStockItem_SelectionChangeCommitted

            End If
        End If

        If dgvStockIssue.CurrentCell.ColumnIndex = 2 Then
            Dim sourceYear As ComboBox = TryCast(e.Control, ComboBox)
            If sourceYear IsNot Nothing Then
                RemoveHandler sourceYear.SelectionChangeCommitted, AddressOf clmLocation_SelectionChangeCommitted

                AddHandler sourceYear.SelectionChangeCommitted, AddressOf clmLocation_SelectionChangeCommitted
            End If
        End If
    End Sub

    Private Sub clmStockItem_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)
        ' Runs once per edit: the handler removes itself at the end, and EditingControlShowing
        ' attaches it again for the next edit.
        If dgvStockIssue.CurrentCell.ColumnIndex = 1 Then
            Dim class1ComboBox As ComboBox = TryCast(sender, ComboBox)
            If class1ComboBox Is Nothing Then
                Return
            End If
            If Not class1ComboBox.SelectedValue = "" Then
                ' The "New" entry lets the user create a stock item from the grid; AutoAddCodes
                ' returns a message on failure and, on success, leaves the new code in
                ' frmParent.ComboBoxReturnedValue.
                If class1ComboBox.SelectedValue = "New" Then
                    Dim Msg = ""
                    AutoAddCodes.StockItem(class1ComboBox, Msg, "Grid", "Y")
                    If Not Msg = "" Then
                        MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
                        Return
                    Else
                        ' Rebinding both the column and the open combo to the refreshed table lets
                        ' the new item be selected; without it the new code would not be in the
                        ' list and would raise a DataError.
                        clmStockItem.DataSource = frmParent.StockItemDs.Tables(0)
                        clmStockItem.DisplayMember = "StockDesc"
                        clmStockItem.ValueMember = "ItemCode"
                        class1ComboBox.DataSource = frmParent.StockItemDs.Tables(0)
                        class1ComboBox.SelectedValue = frmParent.ComboBoxReturnedValue
                        ' An empty selection after rebinding leaves the handler attached for
                        ' another attempt in the same edit.
                        If class1ComboBox.SelectedValue = "" Then
                            Return
                        End If
                    End If
                End If
            End If
            RemoveHandler class1ComboBox.SelectionChangeCommitted, AddressOf clmStockItem_SelectionChangeCommitted

        End If
    End Sub

    Private Sub clmLocation_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)
        ' Same flow as the stock item handler, for locations, passing frmParent.INVStEntDefDAT to
        ' the auto-add routine.
        If dgvStockIssue.CurrentCell.ColumnIndex = 2 Then
            Dim class1ComboBox As ComboBox = TryCast(sender, ComboBox)
            If class1ComboBox Is Nothing Then
                Return
            End If
            If Not class1ComboBox.SelectedValue = "" Then
                If class1ComboBox.SelectedValue = "New" Then
                    Dim Msg = ""
                    AutoAddCodes.StockLocation(class1ComboBox, Msg, "Grid", frmParent.INVStEntDefDAT)
                    If Not Msg = "" Then
                        MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
                        Return
                    Else
                        clmLocation.DataSource = frmParent.StockLocationDs.Tables(0)
                        clmLocation.DisplayMember = "Description"
                        clmLocation.ValueMember = "EntryCode"
                        class1ComboBox.DataSource = frmParent.StockLocationDs.Tables(0)
                        class1ComboBox.SelectedValue = frmParent.ComboBoxReturnedValue
                        If class1ComboBox.SelectedValue = "" Then
                            Return
                        End If
                    End If
                End If
            End If
            RemoveHandler class1ComboBox.SelectionChangeCommitted, AddressOf clmLocation_SelectionChangeCommitted
        End If
    End Sub

    Private Sub dgvStockIssue_RowValidating(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles dgvStockIssue.RowValidating
        Try
            ' Commits the cell being edited so the checks below see the typed value instead of the
            ' previous one.
            dgvStockIssue.EndEdit()
            ' Empty quantity cells become 0, so a row with only one of the two quantities filled
            ' still passes the numeric checks.
            If dgvStockIssue.CurrentRow.Cells("clmUnitQty").Value = Nothing Then dgvStockIssue.CurrentRow.Cells("clmUnitQty").Value = 0
            If dgvStockIssue.CurrentRow.Cells("clmAltUnitQty").Value = Nothing Then dgvStockIssue.CurrentRow.Cells("clmAltUnitQty").Value = 0

            If Not IsNumeric(dgvStockIssue.CurrentRow.Cells("clmUnitQty").Value) Then
                MsgBox("Quantity must be numeric", MsgBoxStyle.Information, Text)
                dgvStockIssue.CurrentRow.Cells("clmUnitQty").ErrorText = "Quantity must be numeric"
                ' Cancelling keeps focus on the row until the quantity is corrected.
                e.Cancel = True
                Return
            End If
            If Not IsNumeric(dgvStockIssue.CurrentRow.Cells("clmAltUnitQty").Value) Then
                MsgBox("Alternative Unit of measure Quantity must be numeric", MsgBoxStyle.Information, Text)
                dgvStockIssue.CurrentRow.Cells("clmAltUnitQty").ErrorText = "Alternative Unit of measure Quantity must be numeric"
                e.Cancel = True
                Return
            End If

            dgvStockIssue.CurrentRow.Cells("clmUnitQty").ErrorText = ""
            dgvStockIssue.CurrentRow.Cells("clmAltUnitQty").ErrorText = ""
            ' Renumbers serial numbers after every accepted row so they stay 1..n in grid order.
            UpdateGrid()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgvStockIssue_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvStockIssue.UserDeletedRow
        UpdateGrid()
    End Sub

    Private Sub dgvStockIssue_UserDeletingRow(ByVal sender As Object, ByVal e As DataGridViewRowCancelEventArgs) Handles dgvStockIssue.UserDeletingRow
        ' The uncommitted new row is passed over; any other row needs a Yes, and the default
        ' button is No, so pressing Enter keeps the row.
        If Not e.Row.IsNewRow Then

            Dim Msg, Answer, Style
            Msg = "Are you sure you want to Remove Stock Issue Item from List?"
            Style = vbYesNo + vbQuestion + vbDefaultButton2
            Answer = MsgBox(Msg, Style)
            If Answer = vbNo Then e.Cancel = True
        End If
    End Sub

    Private Sub UpdateGrid()
        ' Rows.Count - 2 leaves out the grid's trailing new-row placeholder, a rule every loop in
        ' this form follows; with three item rows the SN values become 1, 2, 3.
        For i = 0 To dgvStockIssue.Rows.Count - 2
            dgvStockIssue.Rows(i).Cells("clmSN").Value = i + 1
        Next
    End Sub

    ''' <summary>
    ''' Writes the header row with SerialNo '0' and then one row per grid line; RetrieveData relies
    ''' on SerialNo 0 to tell the header from the items.
    ''' </summary>
    Private Sub AddData()

        Dim Authoriser, Credtedby, TableName
        Authoriser = frmParent.UID
        TableName = "StockIssue"
        Credtedby = frmParent.UID

        If Not frmParent.AuthStockIssue = 1 Then
            Authoriser = frmParent.UID
        End If
        ' With authorisation turned on, rows go to StockIssue2: a new issue gets a blank
        ' authoriser, while a modified one keeps the authoriser and creator read at retrieval.
        ' Without it, StockIssue is used with the current user as both.
        If VarAction = "ADD" Then
            If frmParent.AuthStockIssue = 1 Then
                TableName = "StockIssue2"
                Authoriser = ""
                Credtedby = frmParent.UID
            End If
        Else
            If frmParent.AuthStockIssue = 1 Then
                TableName = "StockIssue2"
                Authoriser = RetrGRNAuth
                Credtedby = RetrCredtedby
            End If
        End If

        ' Quotes in the free-text fields are doubled so they do not end the SQL string literal.
        DBStockPostTransQuery("insert into " & TableName & "(CompanyCode,AcctYear,VoucherNumber,SerialNo,TransDate, " & _
                           "ItemDesc,Authorise,Credtedby,IssueTo) values('" & frmParent.CoyCode & "','" & frmParent.AcctYear & "', " & _
                           "'" & txtVoucherNumber.Text.Replace("'", "''") & "','0','" & dtpDate.Text & "','" & txtDescription.Text.Replace("'", "''") & "', " & _
                           "'" & Authoriser & "','" & Credtedby & "','" & txtIssueTo.Text.Replace("'", "''") & "')")

        AddItems(TableName)
    End Sub

    ''' <summary>
    ''' Writes one row per grid line, with SerialNo taken from the renumbered clmSN cell.
    ''' </summary>
    Private Sub AddItems(ByVal TableName)
        Dim PackQty
        For i = 0 To dgvStockIssue.Rows.Count - 2

            ' Stores the quantity in alternative units: UnitQty 2 with factor 12 and AltUnitQty 5
            ' gives 2*12+5 = 29, and RetrieveData splits 29 back into 2 and 5.
            PackQty = CDbl(dgvStockIssue.Rows(i).Cells("clmUnitQty").Value) * CInt(dgvStockIssue.Rows(i).Cells("clmBulkRetFact").Value) + CInt(dgvStockIssue.Rows(i).Cells("clmAltUnitQty").Value)

            DBStockPostTransQuery("insert into " & TableName & "(CompanyCode,AcctYear,VoucherNumber,SerialNo,StockLocations, " & _
                                  "StockItem,ItemQty,BulkRetFact) values('" & frmParent.CoyCode & "','" & frmParent.AcctYear & "', " & _
                                  "'" & txtVoucherNumber.Text.Replace("'", "''") & "','" & dgvStockIssue.Rows(i).Cells("clmSN").Value & "', " & _
                                  "'" & dgvStockIssue.Rows(i).Cells("clmLocation").Value & "','" & dgvStockIssue.Rows(i).Cells("clmStockItem").Value & "', " & _
                                  "'" & PackQty & "','" & CInt(dgvStockIssue.Rows(i).Cells("clmBulkRetFact").Value) & "')")

        Next
    End Sub


    ''' <summary>
    ''' Deletes the voucher from both tables so a modify can re-insert it wherever AddData sends it,
    ''' whichever table it was saved to before.
    ''' </summary>
    Private Sub DeleteData()
        DBStockPostTransQuery("delete from StockIssue where CompanyCode='" & frmParent.CoyCode & "' " & _
                              "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & txtVoucherNumber.Text.Replace("'", "''") & "'")

        DBStockPostTransQuery("delete from StockIssue2 where CompanyCode='" & frmParent.CoyCode & "' " & _
                                  "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & txtVoucherNumber.Text.Replace("'", "''") & "'")



    End Sub

    ''' <summary>
    ''' Sets ErrorInd to "Y" and shows a message at the first failed rule, so only one problem is
    ''' reported per save attempt; an empty ErrorInd means every check passed.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        If txtVoucherNumber.Text = "" Then
            MsgBox("Issue Number cannot be blank", MsgBoxStyle.Information, Text)
            ErrorInd = "Y"
            Return
        End If
        ' Repeats the date picker's LostFocus check because the picker may never have lost focus
        ' before Save.
        If dtpDate.Value > Now Then

            MsgBox("Issue Date cannot be greater than Today")
            dtpDate.Value = Now
            ErrorInd = "Y"
            Return
        End If
        Dim Msg As String = ""
        ' GetPeriodNo sets ErrorInd and Msg when the date does not map to a period of the current
        ' accounting year.
        GetPeriodNo(frmParent.AcctYear, dtpDate.Text, "0", Msg, ErrorInd)
        If ErrorInd = "Y" Then
            MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
            Return
        End If

        If txtDescription.Text = "" Then
            MsgBox("Description field cannot be blank", MsgBoxStyle.Information, Text)
            ErrorInd = "Y"
            Return
        End If
        If txtIssueTo.Text = "" Then
            MsgBox("Issue To field cannot be blank", MsgBoxStyle.Information, Text)
            ErrorInd = "Y"
            Return
        End If
        ' Count - 2 below zero means only the new-row placeholder is present.
        If dgvStockIssue.Rows.Count - 2 < 0 Then
            MsgBox("There must be at least one item for Stock Issue", MsgBoxStyle.Information, Text)
            ErrorInd = "Y"
            Return
        End If
        Dim StrSql
        frmParent.DBIndex = 3
        StrSql = " 03Select * from StockTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                 "and AcctYear='" & frmParent.AcctYear & "'"
        Dim StkIsDs As DataSet = Nothing
        ' Loads all of this company's stock transactions for the year once, for the balance checks
        ' inside the loop.
        LoadDataset(StrSql, StkIsDs, "", "M")
        Dim ItemQty

        For i = 0 To dgvStockIssue.Rows.Count - 2

            If Not IsNumeric(dgvStockIssue.Rows(i).Cells("clmUnitQty").Value) Then
                MsgBox("Quantity must be numeric on Row-> " & i + 1, MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Return
            End If

            If CDbl(dgvStockIssue.Rows(i).Cells("clmUnitQty").Value) < 0 Then
                MsgBox("Unit of measure Quantity must not be less than zero on Row-> " & i + 1, MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Return
            End If

            If Not IsNumeric(dgvStockIssue.Rows(i).Cells("clmAltUnitQty").Value) Then
                MsgBox("Alternative Unit of measure Quantity on Row-> " & i + 1 & " must be numeric", MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Return
            End If

            If CInt(dgvStockIssue.Rows(i).Cells("clmAltUnitQty").Value) < 0 Then
                MsgBox("Alternative unit of measure Quantity must not be less than zero on Row-> " & i + 1, MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Return
            End If

            ' A row needs a non-zero amount in at least one of the two units.
            If CDbl(dgvStockIssue.Rows(i).Cells("clmUnitQty").Value) = 0 And CInt(dgvStockIssue.Rows(i).Cells("clmAltUnitQty").Value) = 0 Then
                MsgBox("Zero Quantity cannot be received on Row-> " & i + 1, MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Return
            End If

            If dgvStockIssue.Rows(i).Cells("clmStockItem").Value = "" Then
                MsgBox("Stock Item on Row-> " & i + 1 & " must not be blank", MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Return
            End If
            Dim sf As DataRow()
            ' The factor is refreshed from the item master before it is used, so a line whose item
            ' was changed in the grid uses the new item's factor.
            sf = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & dgvStockIssue.Rows(i).Cells("clmStockItem").Value & "'")
            If sf.GetUpperBound(0) >= 0 Then
                dgvStockIssue.Rows(i).Cells("clmBulkRetFact").Value = sf(0)("BulkRetFactor")
            End If
            ' Total in alternative units, computed as in AddItems, and checked against the stock
            ' balance below.
            ItemQty = CDbl(dgvStockIssue.Rows(i).Cells("clmUnitQty").Value) * CInt(dgvStockIssue.Rows(i).Cells("clmBulkRetFact").Value) + CInt(dgvStockIssue.Rows(i).Cells("clmAltUnitQty").Value)

            'check for negative stock balance here
            Msg = ""
            Dim Dt As DataTable = Nothing
            ' The retrieved rows are passed only when modifying; on add no existing voucher rows
            ' are given.
            If VarAction = "MODIFY" Then
                Dt = StockDs.Tables(0)
            End If
            AutoVoucherNo.CheckNegativeBalance(Format(CDate(dtpDate.Text), "yyyy/MM/dd"), VarAction, Msg, StkIsDs.Tables(0), dgvStockIssue.Rows(i).Cells("clmLocation").Value, dgvStockIssue.Rows(i).Cells("clmStockItem").Value, ItemQty, Dt, "StockItem", "ItemQty")
            If Not Msg = "" Then
                MsgBox(Msg, MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Return
            End If
            ' The alternative quantity must be a remainder below the factor: with factor 12, an
            ' AltUnitQty of 12 is refused and should be entered as one more bulk unit.
            If CInt(dgvStockIssue.Rows(i).Cells("clmAltUnitQty").Value) >= CInt(dgvStockIssue.Rows(i).Cells("clmBulkRetFact").Value) Then
                MsgBox("Alternative Unit of measure Quantity cannot be Greater than or Equal to No of equivalent unit of measure quantity on Row-> " & i + 1, MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Return
            End If

            If dgvStockIssue.Rows(i).Cells("clmLocation").Value = "" Then
                MsgBox("Issue Location on Row-> " & i + 1 & " must not be blank", MsgBoxStyle.Information, Text)
                ErrorInd = "Y"
                Return
            End If


        Next
    End Sub
    ''' <summary>
    ''' Clearing VarAction means the following RetrieveData decides the mode again from permissions
    ''' and whether the voucher exists.
    ''' </summary>
    Private Sub ClearControls()
        VarAction = ""
        dtpDate.Value = frmParent.lblSysDate.Text
        txtDescription.Text = ""
        txtIssueTo.Text = ""
        ClearOldControls()
        dgvStockIssue.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Resets the snapshot used by ModifyCheck; DateOld goes back to the system date to match the
    ''' reset picker.
    ''' </summary>
    Private Sub ClearOldControls()
        DescriptionOld = ""
        DateOld = frmParent.lblSysDate.Text
        IssueToOld = ""
        ArrItem.Clear()
        ArrLocations.Clear()
        ArrBulkQty.Clear()
        ArrRetailQty.Clear()
    End Sub

    ''' <summary>
    ''' Reads every row of the voucher in the box, header first because SerialNo 0 sorts first; with
    ''' no rows the voucher counts as new.
    ''' </summary>
    Private Sub RetrieveData()
        Dim StrSql
        StrSql = " 03select * from StockIssue where CompanyCode='" & frmParent.CoyCode & "' " & _
               "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & txtVoucherNumber.Text.Replace("'", "''") & "' order by SerialNo asc"
        LoadDataset(StrSql, StockDs, "", "M")
        If StockDs.Tables(0).Rows.Count > 0 Then
            ' Without enquiry permission the lookup stops here and VarAction keeps its value.
            If frmParent.INVTrSkIssuesENQ <> 1 Then
                MsgBox("User not authorised to do Enquiry on Stock Issue", MsgBoxStyle.Information, Text)
                Return
            End If

            ' "DELETE" here marks a retrieved record that may be changed or deleted; a Save later
            ' becomes "MODIFY" only if ModifyCheck finds differences.
            If frmParent.INVTrSkIssuesMOD = 1 Then VarAction = "DELETE"

            Dim Rw As DataRow = Nothing
            For i = 0 To StockDs.Tables(0).Rows.Count - 1
                Rw = StockDs.Tables(0).Rows(i)
                If Rw("SerialNo") = 0 Then
                    RetrGRNAuth = Rw("Authorise")
                    RetrCredtedby = Rw("Credtedby")
                    DescriptionOld = Rw("ItemDesc")
                    txtDescription.Text = Rw("ItemDesc")
                    ' DateOld is formatted as dd/MMM/yyyy so ModifyCheck can compare it with
                    ' dtpDate.Text.
                    DateOld = Format(Rw("TransDate"), "dd/MMM/yyyy")
                    dtpDate.Value = CDate(Rw("TransDate"))
                    txtIssueTo.Text = Rw("IssueTo")
                Else
                    Dim Bulk, Retail
                    ' Splits the stored total back into units: 29 with factor 12 gives Bulk 2 and
                    ' Retail 5; 24 gives Retail 0, and Bulk is then taken from plain division, 24
                    ' / 12 = 2.
                    Bulk = Rw("ItemQty") \ Rw("BulkRetFact")
                    Retail = Rw("ItemQty") Mod Rw("BulkRetFact")
                    If Retail = 0 Then
                        Bulk = Rw("ItemQty") / Rw("BulkRetFact")
                    End If
                    dgvStockIssue.Rows.Add(Rw("SerialNo"), Rw("StockItem"), _
                                           Rw("StockLocations"), Bulk, Retail)
                    ArrSN.Add(Rw("SerialNo"))
                    ArrItem.Add(Rw("StockItem"))
                    ArrLocations.Add(Rw("StockLocations"))
                    ArrBulkQty.Add(Bulk)
                    ArrRetailQty.Add(Retail)
                End If
            Next
            ' A voucher opened from outside is shown read-only: the voucher box and toolbar are
            ' locked and lookup is hidden.
            If Not ExtVoucherNumber = "" Then
                DisableControls()
            End If
        Else
            'Add
            If frmParent.INVTrSkIssuesDAT = 1 Then VarAction = "ADD"
        End If
    End Sub

    Private Sub DisableControls()
        txtVoucherNumber.Enabled = False
        tbrButtons.Enabled = False
        btnLookup.Visible = False
    End Sub

    Private Sub txtVoucherNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVoucherNumber.LostFocus
        Try
            ' For an externally opened voucher, leaving the box does not reload it.
            If Not ExtVoucherNumber = "" Then Return
            If txtVoucherNumber.Text = "" Then
                Return
            End If
            ' Any other voucher number reloads the form, so typing a new number and tabbing away
            ' switches records and discards unsaved grid edits.
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message)
            Return
        End Try
    End Sub

    Private Sub txtVoucherNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVoucherNumber.TextChanged

    End Sub

    Private Sub dtpDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.LostFocus
        Try
            ' Moves a future date back to the current time straight away; CheckData repeats the
            ' check on save.
            If dtpDate.Value > Now Then

                MsgBox("Stock Issue Date cannot be greater than Today")
                dtpDate.Value = Now
                Return
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged

    End Sub

    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            ' Lookup needs enquiry permission; the form is cleared and the voucher box blanked
            ' before the dialog opens.
            If Not frmParent.INVTrSkIssuesENQ = 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Return
            End If
            ClearControls()
            txtVoucherNumber.Text = ""
            frmStockIssueLK.Location = New System.Drawing.Point(400, 600)
            frmStockIssueLK.ShowDialog()
            ' Loads whatever voucher number is in the box once the dialog closes; an empty box
            ' loads nothing.
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub

    Private Sub PrintData()

    End Sub

    ''' <summary>
    ''' Both the check and every write share the open transactions, so a failure at any step before
    ''' the commits can roll back the stock, log and audit changes together.
    ''' </summary>
    Private Sub ManageData()
        Try
            frmParent.DBIndex = 3
            DBCONN.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBCONN.DBStockPostTransactions()
            DBCONN.StockSelectCx()
            DBCONN.ClassSelectCx()
            frmParent.DBIndex = 1
            DBCONN.ClassCx() 'For Logging of Transactions
            frmParent.ClassConn.Open()
            frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
            DBCONN.DBClassTransactions()
            DBCONN.AudCx() 'For Logging of Audit Trail
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()
            Dim ErrorInd = ""
            Dim Msg = ""
            ' Only adds and modifies are validated; a delete goes straight to confirmation.
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                ErrorInd = ""
                CheckData(ErrorInd)
                If ErrorInd = "Y" Then RollbackOpen() : Return
            End If

            ' A modify deletes the saved rows first, and AddData then re-inserts the header and
            ' lines from the grid.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                If VarAction = "DELETE" Then
                    Dim Response1
                    Response1 = MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Text)
                    If Response1 = vbCancel Then  ' User chooses Cancel.
                        RollbackOpen() : Return
                    End If
                End If
                DeleteData()
            End If

            If VarAction = "ADD" Then
                ' Update NextNumber to Table
                ErrorInd = ""
                ' For a new voucher, ValidateVoucherNumber checks the number against StockIssue
                ' and updates LastIssueNumber inside the same transaction.
                ValidateVoucherNumber("StockIssue", "VoucherNumber", txtVoucherNumber.Text, "LastIssueNumber", ErrorInd, Prefix, "Y", Text, "Stock Issue", frmParent.MaxVoucherNo, 3, "Yes")
                If ErrorInd = "Y" Then
                    RollbackOpen() : Return
                End If

            End If
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                AddData()
                ' A new issue under authorisation is not posted, so no posting lines are built for
                ' it; every other add or modify copies the grid lines, with totals in alternative
                ' units, for InitialisePostings.
                If Not (VarAction = "ADD" And frmParent.AuthStockIssue = 1) Then
                    'Add items to dataset for Auto Posting of Transactions
                    InitialisePostings.ds = New DataSet
                    InitialisePostings.ds.Tables.Clear()
                    Dim Tbl As New DataTable("StockIssue")


                    Tbl.Columns.Add("SN")
                    Tbl.Columns.Add("StockItem")
                    Tbl.Columns.Add("ItemLocation")
                    Tbl.Columns.Add("ItemQty")
                    Tbl.Columns.Add("BulkRetFact")


                    InitialisePostings.ds.Tables.Add(Tbl)
                    For i = 0 To dgvStockIssue.Rows.Count - 2
                        Dim row = InitialisePostings.ds.Tables("StockIssue").Rows.Add()
                        row("SN") = dgvStockIssue.Rows(i).Cells("clmSN").Value
                        row("StockItem") = dgvStockIssue.Rows(i).Cells("clmStockItem").Value
                        row("ItemLocation") = dgvStockIssue.Rows(i).Cells("clmLocation").Value
                        row("ItemQty") = CDbl(dgvStockIssue.Rows(i).Cells("clmUnitQty").Value) * CInt(dgvStockIssue.Rows(i).Cells("clmBulkRetFact").Value) + CInt(dgvStockIssue.Rows(i).Cells("clmAltUnitQty").Value)
                        row("BulkRetFact") = CInt(dgvStockIssue.Rows(i).Cells("clmBulkRetFact").Value)
                    Next
                End If
            End If
            ' Posting is skipped under the same condition; a delete also reaches this call,
            ' passing VarAction so InitialisePostings can tell the cases apart.
            If Not (VarAction = "ADD" And frmParent.AuthStockIssue = 1) Then
                InitialisePostings.StockIssue(VarAction, Msg, ErrorInd, txtVoucherNumber.Text, dtpDate.Text)
                If ErrorInd = "Y" Then
                    MsgBox(Msg, MsgBoxStyle.Information, Text)
                    RollbackOpen() : Return
                End If
            End If

            Dim AuditAction = ""
            Dim Remarks = ""
            If VarAction = "ADD" Then
                AuditAction = "Created New Stock Issue"
            End If
            If VarAction = "MODIFY" Then
                AuditAction = "Modified Existing Stock Issue"
            End If

            If VarAction = "DELETE" Then
                AuditAction = "Deleted Existing Stock Issue"
            End If

            ' The audit remark lists the header values and each grid line, so the entry records
            ' what the voucher held when the action ran.
            Remarks = "Issue No=" & txtVoucherNumber.Text & "/IssueTo=" & txtIssueTo.Text & "/Issue Date=" & dtpDate.Text & "/Desc=" & txtDescription.Text
            For i = 0 To dgvStockIssue.Rows.Count - 2
                Remarks = Remarks & "/---Items Created--- " & _
                                "StockItemCode=" & dgvStockIssue.Rows(i).Cells("clmStockItem").Value & _
                                "/Location=" & dgvStockIssue.Rows(i).Cells("clmLocation").Value & _
                                "/UnitQty=" & dgvStockIssue.Rows(i).Cells("clmUnitQty").Value & _
                                "/AltUnitQty=" & dgvStockIssue.Rows(i).Cells("clmAltUnitQty").Value
            Next

            AuditTransaction("Stock Issue", AuditAction, Remarks)
            'Commit transactions
            frmParent.StockTx.Commit()
            frmParent.ClassTx.Commit()
            frmParent.AudTx.Commit()
            frmParent.StockPostConn.Close()
            frmParent.ClassConn.Close()
            frmParent.AudConn.Close()


            If VarAction = "ADD" Then
                MsgBox("Stock Issue with Voucher-> " & txtVoucherNumber.Text & " Added Successfully", MsgBoxStyle.Information, Text)
            End If
            If VarAction = "MODIFY" Then
                MsgBox("Stock Issue with Voucher-> " & txtVoucherNumber.Text & " Modified Successfully", MsgBoxStyle.Information, Text)
            End If
            If VarAction = "DELETE" Then
                MsgBox("Stock Issue with Voucher-> " & txtVoucherNumber.Text & " Deleted Successfully", MsgBoxStyle.Information, Text)
            End If
            ' Clears the form and reloads the same voucher number: after add or modify the saved
            ' record comes back in "DELETE" mode; after a delete no rows are found and the form
            ' switches to add if permitted.
            ClearControls()
            RetrieveData()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
            ' Each rollback is tried in order; if one throws, the later ones in this block are not
            ' reached, and the error is shown.
            Try
                frmParent.StockTx.Rollback()
                frmParent.ClassTx.Rollback()
                frmParent.AudTx.Rollback()
            Catch exRollback As Exception
                MsgBox(exRollback.Message, MsgBoxStyle.Information, Text)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Sets ModInd to "Y" if any header field or grid line differs from the retrieved snapshot;
    ''' ModInd is left as passed in when nothing differs.
    ''' </summary>
    Private Sub ModifyCheck(ByRef ModInd)

        If Not txtDescription.Text = DescriptionOld Then
            ModInd = "Y"
        End If

        If Not dtpDate.Text = DateOld Then
            ModInd = "Y"
        End If
        If Not txtIssueTo.Text = IssueToOld Then
            ModInd = "Y"
        End If

        ' A different line count is a change; with equal counts lines are compared by position, so
        ' reordering rows also counts as a change.
        If Not dgvStockIssue.Rows.Count - 1 = ArrItem.Count Then
            ModInd = "Y"
        Else
            For i = 0 To dgvStockIssue.Rows.Count - 2
                If Not dgvStockIssue.Rows(i).Cells("clmStockItem").Value = ArrItem(i).ToString Then
                    ModInd = "Y"
                End If
                If Not dgvStockIssue.Rows(i).Cells("clmLocation").Value = ArrLocations(i).ToString Then
                    ModInd = "Y"
                End If
                If Not CDbl(dgvStockIssue.Rows(i).Cells("clmUnitQty").Value) = CDbl(ArrBulkQty(i).ToString) Then
                    ModInd = "Y"
                End If
                If Not CInt(dgvStockIssue.Rows(i).Cells("clmAltUnitQty").Value) = CDbl((ArrRetailQty(i).ToString)) Then
                    ModInd = "Y"
                End If
            Next
        End If

    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim buttonclick As ToolBarButton = e.Button
        Dim ModInd = "N"

        ' Commits any pending grid edit so the checks below see the last typed value.
        CommitGridEdit(Me)

        If buttonclick.Equals(tbrSave) Or buttonclick.Equals(tbrDelete) Then
            ' An empty mode means the user lacked the needed permission when the record was
            ' loaded.
            If VarAction = "" Then
                MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Text)
                Return
            End If
        End If

        If buttonclick.Equals(tbrSave) Then
            'Go Save Data if Add Or Modify Set "MODIFY"

            If VarAction = "DELETE" Then
                ModifyCheck(ModInd)
                If ModInd = "Y" Then
                    VarAction = "MODIFY"
                Else
                    MsgBox("There are no changes made to the record, Save operation cancelled", MsgBoxStyle.Information, Text)
                    Return
                End If
            End If
            ManageData()
        End If

        If buttonclick.Equals(tbrDelete) Then
            'GO Delete
            If Not VarAction = "DELETE" Then
                MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Text)
                Return
            Else
                ManageData()
            End If
        End If

        If buttonclick.Equals(tbrPrint) Then
            'GO Print
            If VarAction = "ADD" Then
                MsgBox("record not in Database for print, please save record before printing", MsgBoxStyle.Information, Text)
                Return
            End If
            If VarAction = "DELETE" Then
                ModifyCheck(ModInd)
                If ModInd = "Y" Then
                    MsgBox("Changes made to record, Please save record before printing", MsgBoxStyle.Information, Text)
                    Return
                End If
            End If
            If VarAction = "MODIFY" Then
                MsgBox("Please save record before printing", MsgBoxStyle.Information, Text)
                Return
            End If

            PrintData()

        End If
        If buttonclick.Equals(tbrClose) Then
            Close()
        End If

        If buttonclick.Equals(tbrNew) Then
            'Go Add New Record
            Try
                ' Clears the form, takes the next issue number and looks it up; since it does not
                ' exist yet, RetrieveData sets "ADD" when the user has add permission.
                ClearControls()
                NextNumber("LastIssueNumber", "IssuePrefix", txtVoucherNumber.Text, Prefix)
                RetrieveData()
            Catch ex As Exception
                MsgBox(ex.Message)
                Return
            End Try
        End If
    End Sub
End Class
