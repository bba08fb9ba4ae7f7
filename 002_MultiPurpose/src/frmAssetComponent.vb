''' <summary>
''' Fixed asset components: a part added to a registered asset (FAComponent). Its cost goes to the
''' asset's FATransactions as 'Components' and is depreciated over the asset class's life from the
''' component date (FADepreciations), through frmAssetMgt's public FA routines.
''' </summary>
Public Class frmAssetComponent
    ''' <summary>
    ''' Holds the accounting period of the component date. CheckData sets it through GetPeriodNo
    ''' after resetting it to 0, and ManageData posts it with the FATransactions line.
    ''' </summary>
    Public PeriodNo As Integer
    ''' <summary>
    ''' Holds the depreciation life of the asset's class as ShowAsset last read it, or 0 when the
    ''' asset or class is missing. It is stored in FAComponent.DepLife and passed to
    ''' AddToFADepreciations.
    ''' </summary>
    Public FADepLife As Integer
    ''' <summary>
    ''' VarAction is the screen mode: blank (no right), ADD (new number), DELETE (record called up
    ''' with the modify right) or MODIFY (set at save when something changed). The Old fields hold
    ''' the values as called up, which ModifyCheck compares against.
    ''' </summary>
    Public VarAction, Prefix, AssetNumberOld, DescriptionOld, DateOld, CompCostOld

    Private Sub frmAssetComponent_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("No Base Currency Selected, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
            End If

            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            FormDesign.ButtonImages("LookUp", btnLookup)
            FormDesign.ButtonImages("LookUp", btnAssetLookup)
            tbrButtons.ImageList = frmParent.ImageList1

            VarAction = ""
            ' Add mode is granted only with the DAT right. Otherwise Save and Delete are refused
            ' until a record is called up.
            If frmParent.FAFixedAssetAssetComponentDAT = 1 Then VarAction = "ADD"

            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            ' The system date label text is converted to a Date for the picker.
            dtpDate.Value = frmParent.lblSysDate.Text

            ' Proposes the next number from the LastFACompNumber counter and FACompPrefix.
            ' ManageData validates it again before an ADD.
            AutoVoucherNo.NextNumber("LastFACompNumber", "FACompPrefix", txtCompNumber.Text, Prefix)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub ClearControls()
        ' Clearing VarAction makes the next RetrieveData decide the mode afresh. txtCompNumber is
        ' left as it is, so a reload of the same number can follow.
        VarAction = ""
        txtAssetNumber.Text = ""
        txtAssetDesc.Text = ""
        txtDescription.Text = ""
        dtpDate.Value = frmParent.lblSysDate.Text
        txtCompCost.Text = 0
        AssetNumberOld = ""
        DescriptionOld = ""
        DateOld = frmParent.lblSysDate.Text
        CompCostOld = 0
    End Sub

    Private Sub txtCompNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompNumber.LostFocus
        Try
            ' A blank number leaves the screen untouched. Any other value clears the fields and
            ' calls the record up again, even if the number is unchanged.
            If txtCompNumber.Text = "" Then Exit Sub
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtAssetNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAssetNumber.LostFocus
        Try
            ShowAsset()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the asset of txtAssetNumber: its description into txtAssetDesc and its class's
    ''' depreciation life into FADepLife. Returns the asset's row, or Nothing when it is not found.
    ''' </summary>
    Private Function ShowAsset() As DataRow
        ' These are reset first, so a blank or unknown asset leaves an empty description and a
        ' life of 0.
        txtAssetDesc.Text = ""
        FADepLife = 0
        If txtAssetNumber.Text = "" Then Return Nothing
        Dim Conn As Object = DBCONN.NewConnection(3)
        Conn.Open()
        Try
            Dim Asset As DataTable = PublicFunctions.ParamTable(Conn, "select * from FixedAsset where CompanyCode=? and AssetNumber=?", frmParent.CoyCode & "", txtAssetNumber.Text)
            If Asset.Rows.Count = 0 Then Return Nothing
            txtAssetDesc.Text = Asset.Rows(0)("AssetDesc") & ""
            Dim AssetClass As DataTable = PublicFunctions.ParamTable(Conn, "select DepLife from AssetClass where CompanyCode=? and AssetCode=?", frmParent.CoyCode & "", Asset.Rows(0)("AssetClass") & "")
            ' Val gives 0 for a blank DepLife, and CInt rounds a fraction: '5' gives 5 and '4.5'
            ' gives 4.
            If AssetClass.Rows.Count > 0 Then FADepLife = CInt(Val(AssetClass.Rows(0)("DepLife") & ""))
            Return Asset.Rows(0)
        Finally
            ' The Finally closes the connection on the early Return paths too.
            Conn.Close()
        End Try
    End Function

    Private Sub RetrieveData()
        Dim Conn As Object = DBCONN.NewConnection(3)
        Dim Comp As DataTable
        Conn.Open()
        Try
            Comp = PublicFunctions.ParamTable(Conn, "select * from FAComponent where CompanyCode=? and ComponentNumber=?", frmParent.CoyCode & "", txtCompNumber.Text)
        Finally
            ' The connection is closed before any message box or control update.
            Conn.Close()
        End Try
        ' No row means a new number. The mode becomes ADD only with the DAT right; otherwise
        ' VarAction stays blank from ClearControls.
        If Comp.Rows.Count = 0 Then
            If frmParent.FAFixedAssetAssetComponentDAT = 1 Then VarAction = "ADD"
            Exit Sub
        End If
        ' Without the ENQ right the record is not shown and VarAction stays blank, so Save and
        ' Delete are refused.
        If frmParent.FAFixedAssetAssetComponentENQ <> 1 Then
            MsgBox("User not authorised to do Asset Component Enquiry", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' 'DELETE' marks a called-up record, and Save later turns it into MODIFY if anything
        ' changed. Without the MOD right the record is view-only.
        If frmParent.FAFixedAssetAssetComponentMOD = 1 Then VarAction = "DELETE"

        Dim dr As DataRow = Comp.Rows(0)
        txtAssetNumber.Text = dr("AssetNumber") & ""
        txtDescription.Text = dr("ComponentDesc") & ""
        dtpDate.Value = dr("TransDate")
        ' The 'Standard' format adds thousands separators and two decimals. For example, 1500
        ' shows as 1,500.00 in a culture using comma and point.
        txtCompCost.Text = Format(dr("ComponentCost"), "Standard")
        ShowAsset()

        ' The snapshot is taken after formatting and ShowAsset, so an untouched screen compares
        ' equal in ModifyCheck.
        AssetNumberOld = txtAssetNumber.Text
        DescriptionOld = txtDescription.Text
        DateOld = dtpDate.Text
        CompCostOld = txtCompCost.Text
    End Sub

    ''' <summary>
    ''' Sets ErrorInd to 'Y' at the first failing check and stops, so the caller must start it
    ''' blank. The checks run in this order: number, asset, status, description, date, period, then
    ''' cost.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        Dim str As Object = ""
        If txtCompNumber.Text = "" Then
            MsgBox("Component Number cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y" : Exit Sub
        End If
        ' This also refreshes FADepLife, so a save stores the class life as it is now rather than
        ' as it was when the record was called up.
        Dim Asset As DataRow = ShowAsset()
        If Asset Is Nothing Then
            MsgBox("Asset Number-> " & txtAssetNumber.Text & " does not exist in the database", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y" : Exit Sub
        End If
        If Asset("AssetStatus") & "" = "Disposed" Then
            MsgBox("A component cannot be added to a Disposed Fixed Asset", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y" : Exit Sub
        End If
        If txtDescription.Text = "" Then
            MsgBox("Component Description cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y" : Exit Sub
        End If
        ' The date is compared with Now, time included. A rejected date is reset to the current
        ' date and time.
        If dtpDate.Value > Now Then
            MsgBox("Component Date cannot be greater than Today")
            dtpDate.Value = Now
            ErrorInd = "Y" : Exit Sub
        End If
        PeriodNo = 0
        ' GetPeriodNo fills PeriodNo for the accounting year, or returns 'Y' with its message in
        ' str when the date has no period.
        PostVouchers.GetPeriodNo(frmParent.AcctYear, dtpDate.Text, PeriodNo, str, ErrorInd)
        If ErrorInd = "Y" Then
            MsgBox(str, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' Formatted text such as '1,500.00' passes IsNumeric and converts with CDbl.
        If Not IsNumeric(txtCompCost.Text) Then
            MsgBox("Component Cost must be numeric", MsgBoxStyle.Information, Me.Text)
            txtCompCost.Text = 0
            ErrorInd = "Y" : Exit Sub
        End If
        If CDbl(txtCompCost.Text) <= 0 Then
            MsgBox("Component Cost must be an amount GREATER THAN 0", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y" : Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Only ever sets ModInd to 'Y'. The caller starts it at 'N', so one differing field is enough
    ''' to count as a change.
    ''' </summary>
    Private Sub ModifyCheck(ByRef ModInd)
        If txtAssetNumber.Text <> AssetNumberOld Then ModInd = "Y"
        If txtDescription.Text <> DescriptionOld Then ModInd = "Y"
        ' Dates are compared as Date values, so a change of display format alone does not count as
        ' a change.
        If CDate(dtpDate.Text) <> CDate(DateOld) Then ModInd = "Y"
        ' Commas are removed first because Val stops at the first comma. Val('1,500.00') is 1, so
        ' '1,500.00' and '1,900.00' would look the same; after Replace they give 1500 and 1900.
        If Val(Replace(txtCompCost.Text, ",", "")) <> Val(Replace(CompCostOld & "", ",", "")) Then ModInd = "Y"
    End Sub

    Private Sub txtCompCost_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompCost.LostFocus
        ' Non-numeric text is left as typed for CheckData to reject.
        If IsNumeric(txtCompCost.Text) Then txtCompCost.Text = Format(CDbl(txtCompCost.Text), "Standard")
    End Sub

    Private Sub btnLookup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            If frmParent.FAFixedAssetAssetComponentENQ <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If
            ' The screen and number are cleared before the modal lookup. RetrieveData runs only if
            ' the number box is no longer blank once the lookup closes.
            ClearControls()
            txtCompNumber.Text = ""
            frmAssetComponentLK.Location = New System.Drawing.Point(400, 600)
            frmAssetComponentLK.ShowDialog()
            If txtCompNumber.Text <> "" Then RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnAssetLookup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAssetLookup.Click
        Try
            frmAssetMgtLK.Location = New System.Drawing.Point(400, 600)
            ' TransLoc tells the shared asset lookup it was opened from this screen. ShowAsset
            ' then reads whatever asset number the box holds.
            frmAssetMgtLK.TransLoc = "Component"
            frmAssetMgtLK.ShowDialog()
            ShowAsset()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim ButtonClicked As ToolBarButton = e.Button
        Dim ModInd = "N"
        ' Save and Delete both need a mode. A blank VarAction means the user lacks the right for
        ' this record.
        If ButtonClicked.Equals(tbrSave) Or ButtonClicked.Equals(tbrDelete) Then
            If VarAction = "" Then
                MsgBox("User does not have Permission to carry out operation", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        End If
        If ButtonClicked.Equals(tbrSave) Then
            ' A called-up record is saved as a MODIFY only when ModifyCheck finds a change. An ADD
            ' goes straight to ManageData.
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
        End If
        If ButtonClicked.Equals(tbrDelete) Then
            ' Only a called-up record (mode DELETE) can be deleted; ADD and MODIFY modes are
            ' refused here.
            If VarAction <> "DELETE" Then
                MsgBox("Please call up the record before deleting", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ManageData()
        End If
        If ButtonClicked.Equals(tbrClose) Then Me.Close()
        ' New clears the screen, proposes the next number and lets RetrieveData set ADD if that
        ' number is free.
        If ButtonClicked.Equals(tbrNew) Then
            Try
                ClearControls()
                AutoVoucherNo.NextNumber("LastFACompNumber", "FACompPrefix", txtCompNumber.Text, Prefix)
                RetrieveData()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' One transaction on the FA database: the FAComponent row with its 'Components' schedule and
    ''' FATransactions line (a MODIFY removes the old ones first), the number counter and the audit
    ''' line. Any failure rolls all back.
    ''' </summary>
    Private Sub ManageData()
        Dim Errors, Action, Details
        Try
            Errors = ""
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                ' Validation runs for ADD and MODIFY only. A delete skips it and asks for
                ' confirmation instead.
                CheckData(Errors)
                If Errors = "Y" Then Exit Sub
            End If
            If VarAction = "DELETE" Then
                If MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Cancel Then Exit Sub
            End If

            ' DBIndex is set before each group of connection helpers: 3 for the posting connection
            ' and its select helpers, 1 for the class and audit connections.
            frmParent.DBIndex = 3
            DBCONN.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction()
            DBCONN.DBStockPostTransactions()
            DBCONN.StockSelectCx()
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

            ' A MODIFY is a delete followed by a fresh insert. The schedule and transaction lines
            ' are removed under AssetNumberOld, so a component moved to another asset leaves
            ' nothing on the first.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then
                DBCONN.NewCommand("delete from FAComponent where CompanyCode=? and ComponentNumber=?", frmParent.StockPostConn, frmParent.StockTx,
                                  frmParent.CoyCode & "", txtCompNumber.Text).ExecuteNonQuery()
                frmAssetMgt.DeleteFADepreciations(AssetNumberOld, txtCompNumber.Text, "Components")
                frmAssetMgt.DeleteFATransactions(AssetNumberOld, txtCompNumber.Text, "Components")
            End If
            If VarAction = "ADD" Then
                Errors = ""
                ' The proposed number is checked inside the transaction before an ADD. On failure
                ' all three transactions are rolled back and the connections closed without
                ' saving.
                AutoVoucherNo.ValidateVoucherNumber("FAComponent", "ComponentNumber", txtCompNumber.Text, "LastFACompNumber", Errors, Prefix, "N", Me.Text, "Asset Component", frmParent.MaxVoucherNo, 3, "No")
                If Errors = "Y" Then
                    frmParent.StockTx.Rollback() : frmParent.ClassTx.Rollback() : frmParent.AudTx.Rollback()
                    frmParent.StockPostConn.Close() : frmParent.ClassConn.Close() : frmParent.AudConn.Close()
                    Exit Sub
                End If
            End If
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                ' The row stores FADepLife as ShowAsset last read it during CheckData.
                DBCONN.NewCommand("insert into FAComponent(CompanyCode,ComponentNumber,AssetNumber,ComponentDesc,TransDate,ComponentCost,DepLife) values(?,?,?,?,?,?,?)",
                                  frmParent.StockPostConn, frmParent.StockTx, frmParent.CoyCode & "", txtCompNumber.Text, txtAssetNumber.Text,
                                  txtDescription.Text, CDate(dtpDate.Text), CDbl(txtCompCost.Text), FADepLife).ExecuteNonQuery()
                ' Depreciation runs from the component date over FADepLife for the full cost. The
                ' FATransactions line takes PeriodNo from CheckData with the 'D' flag.
                frmAssetMgt.AddToFADepreciations(FADepLife, txtAssetNumber.Text, txtCompNumber.Text, dtpDate.Text, "Components", CDbl(txtCompCost.Text))
                frmAssetMgt.AddToFATransactions(txtAssetNumber.Text, txtCompNumber.Text, "Components", PeriodNo, dtpDate.Text, CDbl(txtCompCost.Text), "D")
            End If

            Action = ""
            If VarAction = "ADD" Then Action = "Created New Asset Component"
            If VarAction = "MODIFY" Then Action = "Modified Existing Asset Component"
            If VarAction = "DELETE" Then Action = "Deleted Existing Asset Component"
            ' Audit details are taken from the screen, so a delete records the values as called
            ' up.
            Details = "ComponentNo=" & txtCompNumber.Text & "/AssetNo=" & txtAssetNumber.Text & "/Component Desc=" & txtDescription.Text & _
                      "/ComponentDate=" & dtpDate.Text & "/ComponentCost=" & txtCompCost.Text
            AutoVoucherNo.AuditTransaction("Asset Component", Action, Details)

            ' Commits come only after every write has run, and the success messages come after the
            ' connections close.
            frmParent.StockTx.Commit()
            frmParent.ClassTx.Commit()
            frmParent.AudTx.Commit()
            frmParent.StockPostConn.Close()
            frmParent.ClassConn.Close()
            frmParent.AudConn.Close()

            ' The action is read once: a message box moving the focus may call the record up again.
            Select Case VarAction
                Case "ADD" : MsgBox("Asset Component Number-> " & txtCompNumber.Text & " Added Successfully", MsgBoxStyle.Information, Me.Text)
                Case "MODIFY" : MsgBox("Asset Component Number-> " & txtCompNumber.Text & " Modified Successfully", MsgBoxStyle.Information, Me.Text)
                Case "DELETE" : MsgBox("Asset Component Number-> " & txtCompNumber.Text & " Deleted Successfully", MsgBoxStyle.Information, Me.Text)
            End Select

            ' The same number is called up again. After ADD or MODIFY the saved record reloads;
            ' after DELETE the number is free and the screen returns to ADD mode if allowed.
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' A failure before a transaction was begun can make Rollback throw. The inner Try
            ' reports that second error instead of letting it escape.
            Try
                frmParent.StockTx.Rollback()
                frmParent.ClassTx.Rollback()
                frmParent.AudTx.Rollback()
            Catch exp As Exception
                MsgBox(exp.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try
    End Sub
End Class
