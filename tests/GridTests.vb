Imports MultiPurpose

' Voucher grids under Mono (FormDesign.GridBehaviour): the journal voucher's grid driven as the screen drives
' it: the current cell set, the cell edited through its editing control, then another row made current.
<Collection("Program")>
Public Class GridTests

    ''' <summary>Logs in and opens the journal voucher from the GL menu.</summary>
    Private Shared Function JournalVoucher() As frmJournalVoucher
        LoggedIn()
        Click(Forms.frmParent.PicGL)
        Forms.frmGLMenu.mnJournalVoucher.PerformClick()
        Assert.Empty(Messages)
        Forms.frmJournalVoucher.dgvJV.Focus()
        Return Forms.frmJournalVoucher
    End Function

    ''' <summary>Logs in with one stock item, A001 at 100, and opens the sales form from the ARP menu; an item picked
    ''' on it is taken 3 times.</summary>
    Private Shared Function SalesForm() As frmSales
        LoggedIn()
        Rows("logs/DBAdmin.mdb", "insert into StockItems(CompanyCode,ItemCode,StockDesc,ItemType,ItemGroup,ItemSubGroup,UnitOfMeasure,AltUnitOfMeasure," &
             "BulkRetFactor,UnitPrice,AltUnitPrice,UnitCostPrice,AltUnitCostPrice,UnitPrice2) values('01','A001','Apple Juice','Merchandise','GEN','GEN','PACK','',1,100,0,60,0,0)")
        Click(Forms.frmParent.PicActRecPay)
        Forms.frmARPMenu.mnSales.PerformClick()
        Dialogs("frmChooseItemQty") = Sub(d)
                                          DirectCast(d, frmChooseItemQty).txtUnitQty.Text = "3"
                                          Click(DirectCast(d, frmChooseItemQty).btnOK)
                                      End Sub
        Forms.frmSales.dgvSales.Focus()
        Return Forms.frmSales
    End Function

    ''' <summary>Makes a cell current and types Text into its editing box (an amount).</summary>
    Private Shared Sub Type(ByVal Grid As DataGridView, ByVal Row As Integer, ByVal Column As String, ByVal Text As String)
        Grid.CurrentCell = Grid.Rows(Row).Cells(Column)
        Grid.BeginEdit(True)
        Grid.EditingControl.Text = Text
    End Sub

    ''' <summary>Makes a drop-down cell current, opens it and picks the item whose value is Value.</summary>
    Private Shared Function Pick(ByVal Grid As DataGridView, ByVal Row As Integer, ByVal Column As String, ByVal Value As String) As ComboBox
        Grid.CurrentCell = Grid.Rows(Row).Cells(Column)
        Grid.BeginEdit(True)
        Dim Box = DirectCast(Grid.EditingControl, ComboBox)
        Box.SelectedValue = Value
        Raise(Box, "OnSelectionChangeCommitted", EventArgs.Empty)
        Return Box
    End Function

    ''' <summary>Makes another cell current, as a click or Tab does, and lets the window handle what follows.</summary>
    Private Shared Sub MoveTo(ByVal Grid As DataGridView, ByVal Row As Integer, ByVal Column As String)
        Grid.CurrentCell = Grid.Rows(Row).Cells(Column)
        Application.DoEvents()
    End Sub

    ' Leaving a row raises RowValidating: the voucher's totals follow a changed line.
    <Fact>
    Public Sub LeavingAChangedRowUpdatesTheTotals()
        Run(Sub()
                Dim f = JournalVoucher()
                Type(f.dgvJV, 0, "clmDebit", "100")
                MoveTo(f.dgvJV, 0, "clmCredit")
                Type(f.dgvJV, 0, "clmDebit", "150")
                MoveTo(f.dgvJV, 1, "clmDebit")
                Assert.Equal({"150.00", "0.00"}, {f.txtTotalDebits.Text, f.txtTotalCredits.Text})
                Assert.Empty(Messages)
            End Sub)
    End Sub

    ' A drop-down cell keeps the code of the account picked, and shows its name.
    <Fact>
    Public Sub ADropDownCellKeepsTheAccountCode()
        Run(Sub()
                Dim f = JournalVoucher()
                Type(f.dgvJV, 0, "clmDebit", "100")
                MoveTo(f.dgvJV, 0, "clmCredit")
                Pick(f.dgvJV, 1, "clmGlAccount", "6402")
                MoveTo(f.dgvJV, 1, "clmDebit")
                Assert.Equal("6402", f.dgvJV.Rows(1).Cells("clmGlAccount").Value)
                Assert.Equal("RENT EXPENSE", f.dgvJV.Rows(1).Cells("clmGlAccount").FormattedValue)
            End Sub)
    End Sub

    ' The first row, there before the column got its list in Load, offers the accounts too.
    <Fact>
    Public Sub TheFirstRowOffersTheAccounts()
        Run(Sub()
                Dim f = JournalVoucher()
                Dim Box = Pick(f.dgvJV, 0, "clmGlAccount", "6402")
                Assert.True(Box.Items.Count > 2)
                Assert.Equal("RENT EXPENSE", Box.Text)
            End Sub)
    End Sub

    ' Leaving a new line whose credit is still empty does not end the program (UserDeletedRow follows there).
    <Fact>
    Public Sub LeavingANewLineWithAnEmptyAmount()
        Run(Sub()
                Dim f = JournalVoucher()
                Type(f.dgvJV, 0, "clmDebit", "100")
                MoveTo(f.dgvJV, 0, "clmCredit")
                Assert.Equal(2, f.dgvJV.Rows.Count)
                Assert.Equal("100.00", f.txtTotalDebits.Text)
                Assert.Empty(Messages)
            End Sub)
    End Sub

    ' After one line's drop-down was opened and left unpicked, "--New GL Account--" on the next line opens the
    '    account entry, and the account added there is the one picked.
    <Fact>
    Public Sub ANewAccountFromTheNextLine()
        Run(Sub()
                Dim f = JournalVoucher()
                f.dgvJV.CurrentCell = f.dgvJV.Rows(0).Cells("clmGlAccount")
                f.dgvJV.BeginEdit(True)
                Type(f.dgvJV, 0, "clmDebit", "100")
                MoveTo(f.dgvJV, 1, "clmDebit")
                Dialogs("frmGLAccounts") = Sub(d)
                                               Dim a = DirectCast(d, frmGLAccounts)
                                               a.txtAcctCode.Text = "6699"
                                               Raise(a.txtAcctCode, "OnLostFocus", EventArgs.Empty)
                                               a.txtAccountName.Text = "Staff Welfare"
                                               Commit(a.cmbAcctHead, a.cmbAcctHead.Items.Cast(Of Object).First(Function(x) CStr(x).EndsWith(" = 67")))
                                               Click(a.btnAction)
                                           End Sub
                Assert.Equal("6699", Pick(f.dgvJV, 1, "clmGlAccount", "New").SelectedValue)
            End Sub)
    End Sub

    ' On the full sales form, an item picked on the new line after another line's drop-down was left unpicked
    '    asks its quantity and fills its line.
    <Fact>
    Public Sub AnItemPickedOnTheSalesFormFillsItsLine()
        Run(Sub()
                Dim g = SalesForm().dgvSales
                g.CurrentCell = g.Rows(0).Cells("clmStockItem")
                g.BeginEdit(True)
                MoveTo(g, 0, "clmLocation")
                Dim Line = g.NewRowIndex
                Pick(g, Line, "clmStockItem", "A001")
                Assert.Equal({"3 PACK", "300.00"}, {g.Rows(Line).Cells("clmQty").Value, g.Rows(Line).Cells("clmTotal").Value})
            End Sub)
    End Sub

    ' The Delete key on a sales line selected by its header asks first: No keeps the line, Yes removes it
    '     and the total follows.
    <Fact>
    Public Sub TheDeleteKeyAsksBeforeItRemovesALine()
        Run(Sub()
                Dim f = SalesForm(), g = f.dgvSales
                Pick(g, 0, "clmStockItem", "A001")
                MoveTo(g, 1, "clmStockItem")
                Assert.Equal("300.00", f.txtTotalItems.Text)
                Dim Delete = Sub(Answer As MsgBoxResult)
                                 g.EndEdit()
                                 g.ClearSelection()
                                 g.Rows(0).Selected = True
                                 Replies.Enqueue(Answer)
                                 Raise(g, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                             End Sub
                Delete(MsgBoxResult.No)
                Assert.Equal({"Are you sure you want to Remove Sales Item from List?"}, Messages.ToArray())
                Assert.Equal("A001", g.Rows(0).Cells("clmStockItem").Value)
                Messages.Clear()
                Delete(MsgBoxResult.Yes)
                Assert.Equal({"Are you sure you want to Remove Sales Item from List?"}, Messages.ToArray())
                Assert.Equal({1, "0.00"}, {g.Rows.Count, f.txtTotalItems.Text})
            End Sub)
    End Sub

    ' Going back up from the untouched new line raises no check on it.
    <Fact>
    Public Sub GoingBackUpFromTheNewLine()
        Run(Sub()
                Dim f = JournalVoucher()
                Type(f.dgvJV, 0, "clmDebit", "100")
                MoveTo(f.dgvJV, 0, "clmCredit")
                MoveTo(f.dgvJV, 1, "clmDebit")
                MoveTo(f.dgvJV, 0, "clmGlAccount")
                Application.DoEvents()
                Assert.Empty(Messages)
                Assert.Equal(0, f.dgvJV.CurrentCell.RowIndex)
            End Sub)
    End Sub

    ' A line's drop-down opened and left unpicked keeps its account empty, not the one picked on the line before.
    <Fact>
    Public Sub AnUnpickedDropDownLeavesTheAccountEmpty()
        Run(Sub()
                Dim f = JournalVoucher()
                Pick(f.dgvJV, 0, "clmGlAccount", "6402")
                Type(f.dgvJV, 0, "clmDebit", "100")
                MoveTo(f.dgvJV, 0, "clmCredit")
                f.dgvJV.CurrentCell = f.dgvJV.Rows(1).Cells("clmGlAccount")
                f.dgvJV.BeginEdit(True)
                MoveTo(f.dgvJV, 1, "clmDebit")
                Assert.Equal("", Convert.ToString(f.dgvJV.Rows(1).Cells("clmGlAccount").Value))
            End Sub)
    End Sub

    ' On the stock issue, "--New Stock Item--" picked on the next line, after line 1's drop-down was opened
    '    and left unpicked, opens the stock item entry.
    <Fact>
    Public Sub ANewStockItemFromTheStockIssuesNextLine()
        Run(Sub()
                LoggedIn()
                Click(Forms.frmParent.PicInventory)
                Forms.frmInventoryMenu.mnStockIssues.PerformClick()
                Dim g = Forms.frmStockIssue.dgvStockIssue
                g.Focus()
                g.CurrentCell = g.Rows(0).Cells("clmStockItem")
                g.BeginEdit(True)
                MoveTo(g, 0, "clmLocation")
                Dialogs("frmStockItem") = Sub(d)
                                              Messages.Add("Stock item entry")
                                              d.Close()
                                          End Sub
                Pick(g, g.NewRowIndex, "clmStockItem", "New")
                Assert.Equal({"Stock item entry"}, Messages.ToArray())
            End Sub)
    End Sub

End Class
