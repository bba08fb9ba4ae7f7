' Lists the stock items whose current balance at a chosen location is past a configured stock
' level, and shows them in a Crystal report. The caller sets LevelType before the form loads, and
' Load uses it for the window title and fills the location combo from Entries rows. On Display,
' one batched query returns the stock items, filtered on the matching level column, together with
' the year's stock transactions. Each item's balance is worked out from those transactions, and
' items that pass the level test are copied into an InventoryDataset that feeds a new
' StockReportCR held in crpt.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class frmStockItemLevels
    Dim mytable As Table
    Dim mylogin As TableLogOnInfo

    ''' <summary>
    ''' Holds the report currently bound to the viewer, so it can be handed to ReleaseReport before
    ''' it is replaced or when the form closes.
    ''' </summary>
    Dim crpt
    ''' <summary>
    ''' Must be one of the four strings compared below; any other value leaves the title unchanged,
    ''' adds no level filter to the query and lets every item through the level test.
    ''' </summary>
    Public LevelType

    Private Sub frmStockItemLevels_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dsCombo As DataSet, sqlCombo
        Try
            If LevelType = "Maximum Levels" Then Me.Text = "List of Items Above Maximum Levels"
            If LevelType = "Reorder Levels" Then Me.Text = "List of Items Below Reorder Levels"
            If LevelType = "Reserve Levels" Then Me.Text = "List of Items Below Reserve Levels"
            If LevelType = "Danger Levels" Then Me.Text = "List of Items Above Danger Levels"

            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True

            sqlCombo = " 01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
                       "and EntryType='Stock Locations' order by Description asc"
            dsCombo = Nothing : DBCONN.LoadDataset(sqlCombo, dsCombo, "", "M")
            cmbLocation.DataSource = dsCombo.Tables(0)
            ' The combo shows each location's Description, while SelectedValue yields its
            ' EntryCode, which btnDisplay_Click passes to GetStockBalance.
            cmbLocation.DisplayMember = "Description" : cmbLocation.ValueMember = "EntryCode"
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmStockItemLevels_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ReleaseReport(CrystalReportViewer1, crpt)
    End Sub


    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        Dim dsStockReport As DataSet, sqlSR
        Dim dsTLabel As DataSet
        Dim i As Integer, Balance
        Dim drSR As DataRow, drTLabel As DataRow
        Dim drStock() As DataRow, drStockTrans() As DataRow
        Dim TransQty, LevelQty, RepLabel

        Try
            ' A balance cannot be computed without a location, so the report stops here when none
            ' is selected.
            If cmbLocation.SelectedValue = "" Then
                MsgBox("Stock Locations must be selected", vbInformation, Me.Text) : Exit Sub
            End If

            RepLabel = ""
            sqlSR = " 03select * from StockItems where CompanyCode='" & frmParent.CoyCode & "' " & _
                     "and UnitOfMeasure<>'' and RemoveFromReport='No'"


            ' Each level type both restricts the query to items with a positive value in its own
            ' level column and sets the heading that is later placed in the report.
            If LevelType = "Maximum Levels" Then sqlSR = sqlSR & " and MaximumLevel>0" : RepLabel = "List of Items Above Maximum Levels"
            If LevelType = "Reorder Levels" Then sqlSR = sqlSR & " and ReorderLevel>0" : RepLabel = "List of Items Below Reorder Levels"
            If LevelType = "Reserve Levels" Then sqlSR = sqlSR & " and ReserveLevel>0" : RepLabel = "List of Items Below Reserve Levels"
            If LevelType = "Danger Levels" Then sqlSR = sqlSR & " and DangerLevel>0" : RepLabel = "List of Items Above Danger Levels"

            sqlSR = sqlSR & " order by StockDesc; "


            ' This second statement is appended to the same command, so its rows come back as
            ' Tables(1); only transactions of the current accounting year are loaded for the
            ' balance calculation.
            sqlSR = sqlSR & "03Select * from StockTransactions where CompanyCode='" & frmParent.CoyCode & "' " & _
                            "and AcctYear='" & frmParent.AcctYear & "'"

            dsStockReport = Nothing : DBCONN.LoadDataset(sqlSR, dsStockReport, "", "M")
            If dsStockReport.Tables(0).Rows.Count = 0 Then
                MsgBox("No record found", vbInformation, Me.Text) : Exit Sub
            End If
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' Create Dataset
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dsTLabel = New InventoryDataset
            ProgressBar1.Visible = True : ProgressBar1.Maximum = dsStockReport.Tables(0).Rows.Count
            drStock = Nothing : drStockTrans = Nothing
            drSR = Nothing : drTLabel = Nothing
            For i = 0 To dsStockReport.Tables(0).Rows.Count - 1
                drSR = dsStockReport.Tables(0).Rows(i)
                'Calc stock qty here
                Balance = 0
                ' Balance is reset to 0 for every item and then filled by GetStockBalance from the
                ' loaded transactions, as of today's date, for the selected location.
                GetStockBalance(dsStockReport.Tables(1), Format(Now, "yyyy/MM/dd"), cmbLocation.SelectedValue, drSR("ItemCode"), Balance)

                LevelQty = 0 : TransQty = 0
                If LevelType = "Maximum Levels" Then LevelQty = drSR("MaximumLevel")
                If LevelType = "Reorder Levels" Then LevelQty = drSR("ReorderLevel")
                If LevelType = "Reserve Levels" Then LevelQty = drSR("ReserveLevel")
                If LevelType = "Danger Levels" Then LevelQty = drSR("DangerLevel")


                Dim Display As Object = ""
                ' The code compares balances against the level scaled by BulkRetFactor when an
                ' alternate unit exists; for example, a ReorderLevel of 3 with a factor of 12
                ' gives a TransQty of 36.
                If drSR("AltUnitOfMeasure") <> "" Then
                    TransQty = LevelQty * drSR("BulkRetFactor")
                    Display = LevelQty & " " & drSR("UnitOfMeasure")
                Else
                    TransQty = LevelQty
                    Display = LevelQty & " " & drSR("UnitOfMeasure")
                End If
                ' Maximum Levels keeps only balances above the level, while the other three types
                ' keep only balances below it; for example, a balance of 25 against a TransQty of
                ' 36 is kept for Reorder Levels and skipped for Maximum Levels.
                If LevelType = "Maximum Levels" And Balance <= TransQty Then Continue For
                If LevelType = "Reorder Levels" And Balance >= TransQty Then Continue For
                If LevelType = "Reserve Levels" And Balance >= TransQty Then Continue For
                If LevelType = "Danger Levels" And Balance >= TransQty Then Continue For

                Dim BalDisplay As Object = ""
                If drSR("AltUnitOfMeasure") = "" Then
                    BalDisplay = Balance & "  " & drSR("UnitOfMeasure")
                Else
                    ' Integer division and Mod split the balance into main and alternate units, so
                    ' 25 with a factor of 12 shows as 2 of the main unit and 1 of the alternate
                    ' unit.
                    BalDisplay = Balance \ drSR("BulkRetFactor") & " " & drSR("UnitOfMeasure") & " , " & _
                                 Balance Mod drSR("BulkRetFactor") & " " & drSR("AltUnitOfMeasure")
                End If

                drTLabel = dsTLabel.Tables("StockReport").Rows.Add
                drTLabel("ItemCode") = drSR("ItemCode")
                drTLabel("StockDesc") = drSR("StockDesc")
                drTLabel("ItemType") = drSR("ItemType")
                drTLabel("StockBalance") = BalDisplay
                drTLabel("LevelValue") = Display


                ProgressBar1.Value = i
            Next
            ProgressBar1.Visible = False
            ' A single CompanyName row carries the company name, the heading and the level type
            ' for the report header.
            drTLabel = dsTLabel.Tables("CompanyName").Rows.Add               'Update Company Name
            drTLabel("CoyName") = frmParent.CoyName
            drTLabel("ReportHeading") = RepLabel
            drTLabel("LevelLabel") = LevelType

            ' The previous report is passed to ReleaseReport before crpt is reassigned, so
            ' repeated clicks on Display do not leave earlier report objects bound to the viewer.
            ReleaseReport(CrystalReportViewer1, crpt)
            crpt = New StockReportCR
            crpt.SetDataSource(dsTLabel)
            CrystalReportViewer1.ReportSource = crpt : CrystalReportViewer1.Refresh()
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, Me.Text)
        End Try
    End Sub
End Class
