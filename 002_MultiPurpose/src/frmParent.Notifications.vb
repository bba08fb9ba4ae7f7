' Raises tray balloon notifications for stock items that are close to expiry or whose balance at a
' stock location crosses one of the item's configured levels. CheckForNotifications first loads
' four result sets in turn: stock items and the year's stock transactions over one connection
' string, then stock locations and the expiry-window parameter over another. Each load opens the
' shared Threaddata connection before Fill and closes it in a Finally. It then walks each item,
' checks its expiry once, and checks its balance at every location against the level fields. Every
' balloon is followed by a Thread.Sleep, so the calling thread is held for the whole run of
' notifications.
Imports System.Data.OleDb
Partial Public Class frmParent
    Inherits System.Windows.Forms.Form

    Private Sub CheckForNotifications()
        Threaddata = New OleDbConnection(ConnStringInd3)
        strquery = "select * from StockItems where CompanyCode=? and UnitOfMeasure<>'' order by StockDesc"
        Dim da As OleDbDataAdapter = New OleDbDataAdapter(strquery, Threaddata)
        ' OleDb binds ? placeholders by position, not by name, so the AddWithValue calls must
        ' follow the order of the ? marks; & "" turns a Nothing CoyCode into an empty string.
        da.SelectCommand.Parameters.AddWithValue("@CompanyCode", CoyCode & "")
        Dim MyCommandBuilder As OleDbCommandBuilder
        ' The connection is opened before Fill so it stays open for the fill and is closed in the
        ' Finally even if Fill throws.
        Threaddata.Open()
        Dim ds As DataSet = New DataSet()
        MyCommandBuilder = New OleDbCommandBuilder(da)
        Try
            da.Fill(ds, "StockItems")
        Finally
            Threaddata.Close()
        End Try

        ' Reuses the same connection object and connection string; only the query and adapter
        ' change.
        strquery = "Select * from StockTransactions where CompanyCode=? and AcctYear=?"
        da = New OleDbDataAdapter(strquery, Threaddata)
        da.SelectCommand.Parameters.AddWithValue("@CompanyCode", CoyCode & "")
        da.SelectCommand.Parameters.AddWithValue("@AcctYear", AcctYear & "")
        Threaddata.Open()
        Dim DS5 As DataSet = New DataSet
        MyCommandBuilder = New OleDbCommandBuilder(da)
        Try
            da.Fill(DS5, "StockTransactions")
        Finally
            Threaddata.Close()
        End Try

        ' Locations and the system parameter come from the ConnStringInd1 database, so a new
        ' connection replaces the previous one.
        Threaddata = New OleDbConnection(ConnStringInd1)
        strquery = "select * from Entries where CompanyCode=? " & _
                                       "and EntryType='Stock Locations' order by Description"
        da = New OleDbDataAdapter(strquery, Threaddata)
        da.SelectCommand.Parameters.AddWithValue("@CompanyCode", CoyCode & "")
        Threaddata.Open()
        Dim DS4 As DataSet = New DataSet
        MyCommandBuilder = New OleDbCommandBuilder(da)
        Try
            da.Fill(DS4, "Locations")
        Finally
            Threaddata.Close()
        End Try

        Threaddata = New OleDbConnection(ConnStringInd1)
        strquery = "select * from SystemParameters where CompanyCode=? " & _
                                      "and ModuleName='Inventory' and FieldName='ExpiringItemsInDays'"
        da = New OleDbDataAdapter(strquery, Threaddata)
        da.SelectCommand.Parameters.AddWithValue("@CompanyCode", CoyCode & "")
        Threaddata.Open()
        Dim daysds As DataSet = New DataSet
        MyCommandBuilder = New OleDbCommandBuilder(da)
        Try
            da.Fill(daysds)
        Finally
            Threaddata.Close()
        End Try

        ' Requires at least one matching ExpiringItemsInDays row; with none, Rows(0) throws before
        ' any item is checked.
        Dim dayroww As DataRow = daysds.Tables(0).Rows(0)
        Dim Days As Integer = dayroww.Item("ParamValue")

        ' The early exit comes only after all four loads, so an empty item list still needs the
        ' parameter row above.
        If ds.Tables(0).Rows.Count = 0 Then
            Exit Sub
        End If
        Dim DatExpiry As Date
        Dim DaysLeft As Integer
        Dim balanceQty
        Dim row As DataRow = Nothing
        Dim row1 As DataRow = Nothing
        Dim row2 As DataRow = Nothing
        Dim i As Integer
        Dim j As Integer

        For j = 0 To ds.Tables("StockItems").Rows.Count - 1
            row = ds.Tables("StockItems").Rows(j)
            DatExpiry = row.Item("ExpiryDate")
            Dim ElapsedTime As TimeSpan
            ElapsedTime = DatExpiry.Subtract(Date.Now)
            ' Assigning TotalDays to an Integer rounds it: 29.4 days gives 29, and an item that
            ' has already expired gives a negative value, which is always below a positive
            ' threshold.
            DaysLeft = ElapsedTime.TotalDays
            ' With Days = 30, an item 29 days from expiry is reported and one 30 days away is not.
            If DaysLeft < Days Then
                NotifyIcon1.BalloonTipTitle = NotificationTitle
                NotifyIcon1.BalloonTipText = "Stock Item Code-> " & row.Item("ItemCode") & " with Description-> " & _
                            row.Item("StockDesc") & " will expire in the next " & DaysLeft & " days'"
                NotifyIcon1.ShowBalloonTip(15000)
                ' ShowBalloonTip replaces any balloon on screen, so the sleep keeps this one
                ' visible before the next is shown.
                Threading.Thread.Sleep(20000)
            End If
            For i = 0 To DS4.Tables("Locations").Rows.Count - 1
                row1 = DS4.Tables("Locations").Rows(i)
                balanceQty = 0
                ' balanceQty is reset to 0 for each location and passed in with the transactions,
                ' today's date, the location code and the item code; the value it holds afterwards
                ' is used as the bulk quantity.
                AutoVoucherNo.GetStockBalance(DS5.Tables("StockTransactions"), Format(Now, "yyyy/MM/dd"),
                                                row1.Item("EntryCode"), row.Item("ItemCode"), balanceQty)
                ' Integer division truncates to whole bulk units: a balance of 250 with a
                ' BulkRetFactor of 12 gives 20.
                Dim Retail As Integer = balanceQty \ row.Item("BulkRetFactor")
                ' A level of 0 means the check is skipped. The Retail <> 0 guard also keeps a zero
                ' balance from being reported as below the level. With a reorder level of 25,
                ' Retail 20 is reported.
                If row.Item("ReorderLevel") <> 0 Then
                    If Retail <> 0 Then
                        If Retail <= row.Item("ReorderLevel") Then
                            NotifyIcon1.BalloonTipTitle = NotificationTitle
                            NotifyIcon1.BalloonTipText = "Stock Item Code-> " & row.Item("ItemCode") & " with Description-> " & _
                            row.Item("StockDesc") & " is below or equal to Reorder Level for Stock Location-> " & row1.Item("Description")
                            NotifyIcon1.ShowBalloonTip(15000)
                            Threading.Thread.Sleep(15000)
                        End If
                    End If
                End If
                ' Unlike the lower-bound checks, this one has no Retail guard: with a maximum of
                ' 20, Retail 20 is reported because the test is inclusive.
                If row.Item("MaximumLevel") <> 0 Then
                    If Retail >= row.Item("MaximumLevel") Then
                        NotifyIcon1.BalloonTipTitle = NotificationTitle
                        NotifyIcon1.BalloonTipText = "Stock Item Code-> " & row.Item("ItemCode") & " with Description-> " & _
                            row.Item("StockDesc") & " is Above or equal to Maximum Level for Stock Location-> " & row1.Item("Description")
                        NotifyIcon1.ShowBalloonTip(15000)
                        Threading.Thread.Sleep(15000)
                    End If
                End If
                ' Same pattern as the reorder check, compared against the reserve level.
                If row.Item("ReserveLevel") <> 0 Then
                    If Retail <> 0 Then
                        If Retail <= row.Item("ReserveLevel") Then
                            NotifyIcon1.BalloonTipTitle = NotificationTitle
                            NotifyIcon1.BalloonTipText = "Stock Item Code-> " & row.Item("ItemCode") & " with Description-> " & _
                            row.Item("StockDesc") & " is below or equal to Reserve Level for Stock Location-> " & row1.Item("Description")
                            NotifyIcon1.ShowBalloonTip(15000)
                            Threading.Thread.Sleep(15000)
                        End If
                    End If
                End If
                ' Same pattern again for the danger level. One location can raise several balloons
                ' in a row, each costing a 15-second sleep.
                If row.Item("DangerLevel") <> 0 Then
                    If Retail <> 0 Then
                        If Retail <= row.Item("DangerLevel") Then
                            NotifyIcon1.BalloonTipTitle = NotificationTitle
                            NotifyIcon1.BalloonTipText = "Stock Item Code-> " & row.Item("ItemCode") & " with Description-> " & _
                            row.Item("StockDesc") & " is below or equal to Danger Level for Stock Location-> " & row1.Item("Description")
                            NotifyIcon1.ShowBalloonTip(15000)
                            Threading.Thread.Sleep(15000)
                        End If
                    End If
                End If
            Next i
        Next j
    End Sub
End Class
