' Shows sales activity for the current accounting year when the form appears, then acts as a menu
' hub for inventory and point-of-sale screens. The Shown handler loads the year's sales and works
' out the current period through GetPeriodNo. It lists that period's transactions in dgvMonth,
' lists today's in dgvToday, and totals every period for chtDailySales. Each menu handler opens
' its target form, owned by this one, only when the matching permission flag on frmParent equals
' 1, and shows a "Permission Denied" message otherwise. Several handlers close the target first
' and set properties such as LevelType or ProgramSource, so one form serves several reports.
Partial Public Class frmPOSMenu
    Inherits System.Windows.Forms.Form

#Region "Chart Form Load"
    ''' <summary>
    ''' Runs once per display of the form and does all data loading in one pass: year sales, the
    ''' current period, the period grid and today grid, then one chart row per period. Any exception
    ''' is shown as a message and stops the remaining steps, so the grids or chart may be only
    ''' partly filled.
    ''' </summary>
    Private Sub frmPOSMenu_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim DebitAmount, CreditAmount, StartDate, EndDate As Object
        Dim dstSale As DataSet
        Dim dstYear As Object
        Dim NewRow, rowPeriod As DataRow
        Dim Newdt As DataTable
        Dim intCt, intCt2 As Integer
        Dim dcTransMonth As DataColumn
        Dim MyCriteria As Object
        Dim dstPeriod As DataSet
        Dim sDateTo, PeriodNo As Object
        Dim salesRows() As DataRow
        Dim strPeriodMsg As String
        Dim strYearClose As Object
        Dim DtColSales As DataColumn

        Try

            ' The prefix before the select text is part of the criteria string handed to
            ' LoadDataset. Only rows with SerialNo=0 for this company and year are kept, within
            ' the year's start and end dates; those dates are formatted yyyy/MM/dd and then passed
            ' through AutoVoucherNo.ConvertDate.
            MyCriteria = " 03" & "select * from SalesTransactions where CompanyCode='" & frmParent.CoyCode & "' " & "and AcctYear='" & frmParent.AcctYear & "' and SerialNo=0 " & _
                        "and TransDate>= " & AutoVoucherNo.ConvertDate(Format(CDate(frmParent.StartYearDate), "yyyy/MM/dd")) & " " & _
                        "and TransDate<= " & AutoVoucherNo.ConvertDate(Format(CDate(frmParent.EndYearDate), "yyyy/MM/dd")) & ""
            dstSale = Nothing
            LoadDataset(MyCriteria, dstSale, "", "M")
            ' The period lookup date defaults to the system date shown on the parent form.
            sDateTo = frmParent.lblSysDate.Text
            If frmAccountYear.LatestYear <> "" Then
                ' When an older year than the latest is open, the lookup date becomes 31/Dec of
                ' that year, so GetPeriodNo lands on the year's final period rather than on a date
                ' outside it.
                If frmParent.AcctYear <> frmAccountYear.LatestYear Then
                    sDateTo = "31/Dec/" & frmParent.AcctYear
                End If
            End If
            'Check Period State
            PeriodNo = 0 : strPeriodMsg = "" : strYearClose = ""
            ' PeriodNo, strPeriodMsg and strYearClose are filled by reference. A closed year ("Y")
            ' shows the message and leaves before anything is loaded into the grids or the chart.
            GetPeriodNo(frmParent.AcctYear, sDateTo, PeriodNo, strPeriodMsg, strYearClose)
            If strYearClose = "Y" Then
                MsgBox(strPeriodMsg, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            'Get Dates
            StartDate = "" : EndDate = ""
            ' Periods are ordered by PeriodNo so the chart rows built further down follow period
            ' order.
            MyCriteria = " 01" & "select * from PeriodDefinition where CompanyCode='" & frmParent.CoyCode & "' " & "and AcctYear=" & frmParent.AcctYear & " order by PeriodNo"
            dstPeriod = Nothing
            LoadDataset(MyCriteria, dstPeriod, "", "M")
            salesRows = Nothing
            ' The current period is found in memory by comparing PeriodNo as text. If no row
            ' matches, StartDate and EndDate stay empty strings when the sales filter is built.
            salesRows = dstPeriod.Tables(0).Select("PeriodNo='" & PeriodNo & "'")
            If salesRows.GetUpperBound(0) >= 0 Then
                StartDate = Format(salesRows(0).Item("PeriodStart"), "yyyy/MM/dd")
                EndDate = Format(salesRows(0).Item("PeriodEnd"), "yyyy/MM/dd")
            End If
            ' Filters the already loaded year sales down to the current period, sorted by date,
            ' without another database query.
            salesRows = dstSale.Tables(0).Select("TransDate>=" & AutoVoucherNo.ConvertDate(StartDate) & " and TransDate<=" & AutoVoucherNo.ConvertDate(EndDate) & "", "TransDate ASC")
            For intCt = 0 To salesRows.GetUpperBound(0)
                ' The amount is formatted "Standard", giving thousands separators and two
                ' decimals, e.g. 1234.5 shows as 1,234.50.
                DebitAmount = salesRows(intCt).Item("ItemAmount")

                dgvMonth.Rows.Add(Format(salesRows(intCt).Item("TransDate"), "dd/MMM/yyyy"), salesRows(intCt).Item("VoucherNumber"), _
                                      Format(DebitAmount, "Standard"), salesRows(intCt).Item("TransSource"))

                ' Both sides are compared as dd/MMM/yyyy strings, so the time of day is ignored
                ' and only transactions on the system date reach dgvToday.
                If Format(salesRows(intCt).Item("TransDate"), "dd/MMM/yyyy") = Format(CDate(frmParent.lblSysDate.Text), "dd/MMM/yyyy") Then
                    dgvToday.Rows.Add(Format(salesRows(intCt).Item("TransDate"), "dd/MMM/yyyy"), salesRows(intCt).Item("VoucherNumber"), _
                          Format(DebitAmount, "Standard"), salesRows(intCt).Item("TransSource"))
                End If

            Next


            ' Chart source table: one text label and one Double total per period.
            Newdt = New DataTable()

            dcTransMonth = New DataColumn("MonthName", Type.GetType("System.String"))
            DtColSales = New DataColumn("TransAmount", Type.GetType("System.Double"))
            Newdt.Columns.Add(dcTransMonth)
            Newdt.Columns.Add(DtColSales)

            dstYear = New DataSet
            dstYear.Tables.Add(Newdt)
            ' CreditAmount is reset for each period and accumulates the ItemAmount of every sale
            ' inside that period's start and end dates. For example, a period holding sales of 100
            ' and 250.5 gives a row whose label is the three-letter month of PeriodStart and whose
            ' TransAmount is 350.5. A period with no sales still gets a row with a total of 0.
            For intCt = 0 To dstPeriod.Tables(0).Rows.Count - 1

                rowPeriod = dstPeriod.Tables(0).Rows(intCt)
                CreditAmount = 0
                salesRows = dstSale.Tables(0).Select("TransDate>=" & AutoVoucherNo.ConvertDate(Format(rowPeriod.Item("PeriodStart"), "yyyy/MM/dd")) & " and TransDate<=" & AutoVoucherNo.ConvertDate(Format(rowPeriod.Item("PeriodEnd"), "yyyy/MM/dd")) & "")
                For intCt2 = 0 To salesRows.GetUpperBound(0)
                    ' CreditAmount is an Object, so this addition is late-bound on whatever type
                    ' ItemAmount holds.
                    CreditAmount = CreditAmount + salesRows(intCt2).Item("ItemAmount")
                Next

                NewRow = dstYear.Tables(0).Rows.Add()
                NewRow.Item("MonthName") = Format(rowPeriod.Item("PeriodStart"), "MMM")
                NewRow.Item("TransAmount") = CreditAmount

            Next

            ' Binding happens only after every period row is added, so the chart receives the
            ' complete table.
            chtDailySales.DataSource = dstYear.Tables(0)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Unlike most handlers, this one does not close the quick entry form first, so an instance
    ''' that is already open is shown again as it is.
    ''' </summary>
    Private Sub mnQuickEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnQuickEntry.Click
        If frmParent.POSStDefaultPOS <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmPOSQuickDefaultEntry.Owner = Me
            frmPOSQuickDefaultEntry.Show()
        End If
    End Sub

    ''' <summary>
    ''' The form is closed before it is shown so that the next reference to the default instance
    ''' builds a fresh one and its load logic runs again.
    ''' </summary>
    Private Sub mnManagePriceList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnManagePriceList.Click
        If frmParent.POSTrManPriceList <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmManagePriceList.Close()
            frmManagePriceList.Owner = Me
            frmManagePriceList.Show()
        End If
    End Sub

    ''' <summary>
    ''' The same wizard is also reached from the inventory menu under a different permission flag;
    ''' either flag alone is enough.
    ''' </summary>
    Private Sub mnEndOfYearWizard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnEndOfYearWizard.Click
        If frmParent.POSProcEndYear <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmNewYearWizard.Close()
            frmNewYearWizard.Owner = Me
            frmNewYearWizard.Show()
        End If
    End Sub

    ''' <summary>
    ''' Configures the entries definition screen for the INVENTORY source and passes on the enquiry,
    ''' data and modify flags from frmParent. It also resets AddItem on frmStockItem.
    ''' </summary>
    Private Sub DfffToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DfffToolStripMenuItem.Click
        If frmParent.INVStEntDef <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmEntriesDefinition.Close()
            frmStockItem.AddItem = "N"
            frmEntriesDefinition.TransSource = "INVENTORY"
            frmEntriesDefinition.EntriesENQ = frmParent.INVStEntDefENQ
            frmEntriesDefinition.EntriesDAT = frmParent.INVStEntDefDAT
            frmEntriesDefinition.EntriesMOD = frmParent.INVStEntDefMOD
            frmEntriesDefinition.Owner = Me
            frmEntriesDefinition.Show()
        End If
    End Sub

    ''' <summary>
    ''' Sets ModuleName on frmParent and the window caption before showing, so the shared parameters
    ''' form is opened in its inventory role.
    ''' </summary>
    Private Sub InventoryParametersToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InventoryParametersToolStripMenuItem1.Click
        If frmParent.INVStParam <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmSystemParameters.Close()
            frmParent.ModuleName = "Inventory"
            frmSystemParameters.Text = "Inventory Parameters Settings"
            frmSystemParameters.Owner = Me
            frmSystemParameters.Show()
        End If
    End Sub
    ''' <summary>
    ''' AddItem is set to "N" after the close, so the new instance starts with that value.
    ''' </summary>
    Private Sub StockItemManagementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockItemManagementToolStripMenuItem.Click
        If frmParent.INVStocksItMgt <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockItem.Close()
            frmStockItem.AddItem = "N"
            frmStockItem.Owner = Me
            frmStockItem.Show()
        End If
    End Sub

    ''' <summary>
    ''' No close beforehand, so an already open balances form keeps its current state.
    ''' </summary>
    Private Sub mnOpenBalance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnOpenBalance.Click
        If frmParent.INVStockOpBal <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockOpenBalances.Owner = Me
            frmStockOpenBalances.Show()
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the other transaction screens: a permission check, then show without
    ''' resetting the form.
    ''' </summary>
    Private Sub GoodsReceivedNoteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoodsReceivedNoteToolStripMenuItem.Click
        If frmParent.INVTrGRN <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmGoodsReceived.Owner = Me
            frmGoodsReceived.Show()
        End If
    End Sub

    Private Sub StockIssuesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockIssuesToolStripMenuItem.Click
        If frmParent.INVTrSkIssues <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockIssue.Owner = Me
            frmStockIssue.Show()
        End If
    End Sub

    Private Sub StockTransferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockTransferToolStripMenuItem.Click
        If frmParent.INVTrStkTrf <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockTransfer.Owner = Me
            frmStockTransfer.Show()
        End If
    End Sub

    Private Sub DeliveryNoteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeliveryNoteToolStripMenuItem.Click
        If frmParent.INVTrDelNote <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmDeliveryNote.Owner = Me
            frmDeliveryNote.Show()
        End If
    End Sub
    ''' <summary>
    ''' Inventory-side entry to the same year-end wizard used by the point-of-sale menu.
    ''' </summary>
    Private Sub RunEndOfYearWizardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunEndOfYearWizardToolStripMenuItem.Click
        If frmParent.INVProcEndYr <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmNewYearWizard.Close()
            frmNewYearWizard.Owner = Me
            frmNewYearWizard.Show()
        End If
    End Sub

    ''' <summary>
    ''' The four level reports share frmStockItemLevels; the LevelType string chosen here selects
    ''' which report it shows. The close first makes sure the new value is picked up by a new
    ''' instance.
    ''' </summary>
    Private Sub ItemsAboveMaximumLevelsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemsAboveMaximumLevelsToolStripMenuItem.Click
        If frmParent.INVRptAboveMax <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockItemLevels.Close()
            frmStockItemLevels.LevelType = "Maximum Levels"
            frmStockItemLevels.Owner = Me
            frmStockItemLevels.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same shared form, opened for the reorder report.
    ''' </summary>
    Private Sub ItemsBelowReOrderLevelsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemsBelowReOrderLevelsToolStripMenuItem.Click
        If frmParent.INVRptBelowReord <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockItemLevels.Close()
            frmStockItemLevels.LevelType = "Reorder Levels"
            frmStockItemLevels.Owner = Me
            frmStockItemLevels.Show()
        End If
    End Sub
    ''' <summary>
    ''' Same shared form, opened for the reserve report.
    ''' </summary>
    Private Sub ItemsBelowReserveLevelToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemsBelowReserveLevelToolStripMenuItem.Click
        If frmParent.INVRptBelowReserv <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockItemLevels.Close()
            frmStockItemLevels.LevelType = "Reserve Levels"
            frmStockItemLevels.Owner = Me
            frmStockItemLevels.Show()
        End If
    End Sub
    ''' <summary>
    ''' Same shared form, opened for the danger report; access depends on the INVRptAboveDanger
    ''' flag.
    ''' </summary>
    Private Sub ItemsBelowDangerLevelsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ItemsBelowDangerLevelsToolStripMenuItem.Click
        If frmParent.INVRptAboveDanger <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockItemLevels.Close()
            frmStockItemLevels.LevelType = "Danger Levels"
            frmStockItemLevels.Owner = Me
            frmStockItemLevels.Show()
        End If
    End Sub

    ''' <summary>
    ''' frmStockBalances serves both the balance and the valuation reports; ProgramSource decides
    ''' which one it runs.
    ''' </summary>
    Private Sub ListStockBalancesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListStockBalancesToolStripMenuItem.Click
        If frmParent.INVRptStkBalances <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockBalances.Close()
            frmStockBalances.ProgramSource = "Stock Balance"
            frmStockBalances.Owner = Me
            frmStockBalances.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same form as the balances list, switched to valuation through ProgramSource.
    ''' </summary>
    Private Sub StockValuationReportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StockValuationReportToolStripMenuItem.Click
        If frmParent.INVRptStkVal <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStockBalances.Close()
            frmStockBalances.ProgramSource = "Stock Valuation"
            frmStockBalances.Owner = Me
            frmStockBalances.Show()
        End If
    End Sub
    ''' <summary>
    ''' Closed and reopened so the tag printing screen starts from a fresh instance each time.
    ''' </summary>
    Private Sub mnBarcodeTags_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnBarcodeTags.Click
        If frmParent.INVPrintBarcodeTags <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmBarcodeTags.Close()
            frmBarcodeTags.Owner = Me
            frmBarcodeTags.Show()
        End If
    End Sub
    ''' <summary>
    ''' Shown without closing, so an open settings window is simply brought back.
    ''' </summary>
    Private Sub mnDisplayPoleSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnDisplayPoleSettings.Click
        If frmParent.POSStDisplayPoleSet <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmDisplayPoleSet.Owner = Me
            frmDisplayPoleSet.Show()
        End If
    End Sub
    ''' <summary>
    ''' Configures the shared sales report form for the summary: its caption, its ReportSource and
    ''' Excluded set to "No", all applied to a fresh instance after the close.
    ''' </summary>
    Private Sub mnSalesSummary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnSalesSummary.Click
        If frmParent.POSRptSalesSum <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmSalesReport.Close()
            frmSalesReport.Text = "SALES SUMMARY"
            frmSalesReport.ReportSource = "Sales Summary"
            frmSalesReport.Excluded = "No"
            frmSalesReport.Owner = Me
            frmSalesReport.Show()
        End If
    End Sub
End Class
