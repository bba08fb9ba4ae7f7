' Inventory menu form: on load it checks that a base currency is set, then reads the company's
' account years to decide whether the opening-balance item is visible. Every menu handler first
' checks a permission flag on frmParent and shows "Permission Denied" unless the flag equals 1.
' Otherwise it opens a target form's default instance, sets this menu as its owner and shows it.
' Several handlers close the target first and then set a mode property, so one form serves several
' reports. The load code shares frmParent's DBIndex, Conn and display, and calls them in a fixed
' order: set the index, call Cx(), open the connection, query, read, close.
Imports System.Windows.Forms.Form
Partial Public Class frmInventoryMenu
#Region "Inventory Menu Varaiables"
    Public ds As DataSet
    Public ds2 As DataSet
    Dim dr, dr2 As DataRow
#End Region

    Private Sub frmInventoryMenu_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Call formProperties(Me)
            DoubleBuffered = True 'Table repainting problem resolved
            ' An empty BaseCurrencyCode means no base currency has been configured, so the user is
            ' told where to set one and the menu is closed.
            If (frmParent.BaseCurrencyCode = "") Then
                MsgBox("There is no Base Currency set for this System, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                Close()
            End If
            'Check Inventory Entries
            frmParent.DBIndex = 1
            ' DBIndex is assigned before Cx() and the connection is opened before DBSelect, so
            ' this order must be kept when the load steps are edited.
            Cx()
            frmParent.Conn.Open()
            ' The years are sorted ascending and only the first row is read below, so the
            ' comparison is always against the company's earliest account year.
            DBSelect("select AcctYear from PeriodDefinition where CompanyCode='" & frmParent.CoyCode & "' order by AcctYear")
            ' The result is read from frmParent.display after DBSelect. If the company has no
            ' PeriodDefinition rows, Read() is False and mnOpenBalance keeps its designer
            ' visibility.
            If frmParent.display.Read() = True Then
                ' Both sides are compared as strings. For example, if the rows hold years A then
                ' B, the opening-balance item shows only when AcctYear is A and is hidden when it
                ' is B.
                If frmParent.AcctYear = CStr(frmParent.display("AcctYear")) Then
                    mnOpenBalance.Visible = True
                Else
                    mnOpenBalance.Visible = False
                End If
            Else
            End If
            ' This close covers the normal path. The Finally block repeats it only when the
            ' connection is still open, such as after an exception thrown between Open and this
            ' line.
            frmParent.Conn.Close()
        Catch ex As Exception
            ' Any failure during load, including a query error, is only reported. The form stays
            ' open with the menu item in whatever state it had reached.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        Finally
            If frmParent.Conn.State = System.Data.ConnectionState.Open Then
                frmParent.Conn.Close()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Forms opened below have this menu as Owner, so WinForms also closes them when the menu
    ''' closes.
    ''' </summary>
    Private Sub mnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnClose.Click
        Close()
    End Sub
    Private Sub mnStockItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnStockItem.Click
        ' Access is granted only when the flag is exactly 1. Any other value, including 0, is
        ' refused with the same message used by every handler.
        If (frmParent.INVStocksItMgt <> 1) Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            ' Closing the default instance first dismisses any copy that is already open, so
            ' AddItem = "N" is applied before the form is shown again.
            frmStockItem.Close()
            frmStockItem.AddItem = "N"
            ' Setting Owner keeps the child window above this menu and ties its minimize and close
            ' to the menu.
            frmStockItem.Owner = Me
            frmStockItem.Show()
        End If
    End Sub
    Private Sub mnGoodsReceived_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnGoodsReceived.Click
        If (frmParent.INVTrGRN <> 1) Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            ' Unlike the handlers that call Close first, this one shows the existing default
            ' instance as it is. If the form is already open it is reused without resetting
            ' anything.
            frmGoodsReceived.Owner = Me
            frmGoodsReceived.Show()
        End If
    End Sub
    Private Sub mnParameters_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnParameters.Click
        If (frmParent.INVStParam <> 1) Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmSystemParameters.Close()
            ' ModuleName lives on frmParent, not on the target form, so it stays set to
            ' "Inventory" after this form closes, until another caller changes it.
            frmParent.ModuleName = "Inventory"
            frmSystemParameters.Text = "Inventory Parameters Settings"
            frmSystemParameters.Owner = Me
            frmSystemParameters.Show()
        End If
    End Sub
    Private Sub mnOpenBalance_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnOpenBalance.Click
        If (frmParent.INVStockOpBal <> 1) Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockOpenBalances.Owner = Me
            frmStockOpenBalances.Show()
        End If
    End Sub
    Private Sub mnDeliveryNote_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnDeliveryNote.Click
        If (frmParent.INVTrDelNote <> 1) Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmDeliveryNote.Owner = Me
            frmDeliveryNote.Show()
        End If
    End Sub
    Private Sub mStockTransfer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mStockTransfer.Click
        If (frmParent.INVTrStkTrf <> 1) Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockTransfer.Owner = Me
            frmStockTransfer.Show()
        End If
    End Sub
    Private Sub mnEntriesDef_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnEntriesDef.Click
        If (frmParent.INVStEntDef <> 1) Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmEntriesDefinition.Close()
            ' frmStockItem.AddItem is set here too, although the form opened is
            ' frmEntriesDefinition.
            frmStockItem.AddItem = "N"
            ' TransSource marks the entries as inventory entries. The three INVStEntDef flags from
            ' frmParent are copied into EntriesENQ, EntriesDAT and EntriesMOD before Show, so the
            ' form has them when it loads.
            frmEntriesDefinition.TransSource = "INVENTORY"
            frmEntriesDefinition.EntriesENQ = frmParent.INVStEntDefENQ
            frmEntriesDefinition.EntriesDAT = frmParent.INVStEntDefDAT
            frmEntriesDefinition.EntriesMOD = frmParent.INVStEntDefMOD
            frmEntriesDefinition.Owner = Me
            frmEntriesDefinition.Show()
        End If
    End Sub
    Private Sub mnStockIssues_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnStockIssues.Click
        If (frmParent.INVTrSkIssues <> 1) Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockIssue.Owner = Me
            frmStockIssue.Show()
        End If
    End Sub
    Private Sub mnStockTake_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnStockTake.Click
        If (frmParent.INVStockTake <> 1) Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockTake.Owner = Me
            frmStockTake.Show()
        End If
    End Sub
    Private Sub mnListStockBalances_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnListStockBalances.Click
        If (frmParent.INVRptStkBalances <> 1) Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            ' frmStockBalances serves three menu items, and ProgramSource selects the mode: "Stock
            ' Balance" here, "Stock Valuation" and "Stock Statement" below. Closing it first keeps
            ' an open copy in one mode from being reused for another.
            frmStockBalances.Close()
            frmStockBalances.ProgramSource = "Stock Balance"
            frmStockBalances.Owner = Me
            frmStockBalances.Show()
        End If
    End Sub
    Private Sub mnMaxLevel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnMaxLevel.Click
        If (frmParent.INVRptAboveMax <> 1) Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockItemLevels.Close()
            ' frmStockItemLevels is shared by four handlers. LevelType is one of "Maximum Levels",
            ' "Reorder Levels", "Reserve Levels" or "Danger Levels", and each handler closes the
            ' form before setting it.
            frmStockItemLevels.LevelType = "Maximum Levels"
            frmStockItemLevels.Owner = Me
            frmStockItemLevels.Show()
        End If
    End Sub
    Private Sub mnReorderLevel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnReorderLevel.Click
        If (frmParent.INVRptBelowReord <> 1) Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockItemLevels.Close()
            frmStockItemLevels.LevelType = "Reorder Levels"
            frmStockItemLevels.Owner = Me
            frmStockItemLevels.Show()
        End If
    End Sub
    Private Sub mnReserveLevel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnReserveLevel.Click
        If (frmParent.INVRptBelowReserv <> 1) Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockItemLevels.Close()
            frmStockItemLevels.LevelType = "Reserve Levels"
            frmStockItemLevels.Owner = Me
            frmStockItemLevels.Show()
        End If
    End Sub
    Private Sub mnDangerLevels_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnDangerLevels.Click
        If (frmParent.INVRptAboveDanger <> 1) Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockItemLevels.Close()
            frmStockItemLevels.LevelType = "Danger Levels"
            frmStockItemLevels.Owner = Me
            frmStockItemLevels.Show()
        End If
    End Sub
    Private Sub mnEndOfYearWizard_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnEndOfYearWizard.Click
        If (frmParent.INVProcEndYr <> 1) Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            ' The wizard is closed before it is shown, so each menu click restarts it rather than
            ' bringing forward a half-finished run.
            frmNewYearWizard.Close()
            frmNewYearWizard.Owner = Me
            frmNewYearWizard.Show()
        End If
    End Sub
    Private Sub mnStockValuation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnStockValuation.Click
        If (frmParent.INVRptStkVal <> 1) Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            ' This uses the same form as the stock balance list, but it checks its own permission
            ' flag, INVRptStkVal.
            frmStockBalances.Close()
            frmStockBalances.ProgramSource = "Stock Valuation"
            frmStockBalances.Owner = Me
            frmStockBalances.Show()
        End If
    End Sub
    Private Sub mnBarcodeTags_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnBarcodeTags.Click
        If (frmParent.INVPrintBarcodeTags <> 1) Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmBarcodeTags.Close()
            frmBarcodeTags.Owner = Me
            frmBarcodeTags.Show()
        End If
    End Sub
    Private Sub mnEnableBrand_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnEnableBrand.Click
        If (frmParent.INVStEnableBrand <> 1) Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmEnableBrand.Close()
            frmEnableBrand.Owner = Me
            frmEnableBrand.Show()
        End If
    End Sub
    Private Sub mnListStockStatement_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnListStockStatement.Click
        If (frmParent.INVRptStkStatement <> 1) Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockBalances.Close()
            frmStockBalances.ProgramSource = "Stock Statement"
            frmStockBalances.Owner = Me
            frmStockBalances.Show()
        End If
    End Sub
    Private Sub mnStockBalancesLoc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnStockBalancesLoc.Click
        ' This location balance grid is gated by INVRptStkBalances, the same flag as the stock
        ' balance list. Changing that flag affects both menu items.
        If (frmParent.INVRptStkBalances <> 1) Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockBalanceGridInput.Close()
            frmStockBalanceGridInput.Owner = Me
            frmStockBalanceGridInput.Show()
        End If
    End Sub
End Class
