''' <summary>
''' Shows the stock items that frmStockItem put in its ds (table StockItems) and saves them as a
''' comma-separated file that Excel opens.
''' </summary>
Public Class frmExportStockItems
    Private Sub frmExportStockItems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            ' The grid shows frmStockItem's own StockItems table, not a copy, so that form must
            ' have filled its ds first; any failure here ends in the message below.
            dgvStockItems.DataSource = frmStockItem.ds.Tables("StockItems")
            lblCount.Text = frmStockItem.ds.Tables("StockItems").Rows.Count & " Stock Item(s)"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Try
            Dim Items As DataTable = frmStockItem.ds.Tables("StockItems")
            sfdExport.Filter = "CSV (Comma delimited)|*.csv"
            sfdExport.FileName = "StockItems.csv"
            ' Cancelling the save dialog leaves without writing anything.
            If sfdExport.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim Sb As New System.Text.StringBuilder
            Dim Cells As New List(Of String)
            ' The first CSV line holds the column names, passed through CsvText like the data.
            For Each Col As DataColumn In Items.Columns
                Cells.Add(CsvText(Col.ColumnName))
            Next
            Sb.AppendLine(String.Join(",", Cells))
            For Each Rw As DataRow In Items.Rows
                ' One list is reused for every row, so it is emptied before the row's cells are
                ' added.
                Cells.Clear()
                For Each Col As DataColumn In Items.Columns
                    ' Appending "" turns DBNull into an empty cell and any other value into its
                    ' string form.
                    Cells.Add(CsvText(Rw(Col) & ""))
                Next
                Sb.AppendLine(String.Join(",", Cells))
            Next
            ' The whole text is built in memory and written at once, replacing any file of that
            ' name.
            System.IO.File.WriteAllText(sfdExport.FileName, Sb.ToString)
            MsgBox(Items.Rows.Count & " Stock Item(s) exported to " & sfdExport.FileName, MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Quotes a value that holds a comma, quote or line break, doubling its quotes.
    ''' </summary>
    Private Function CsvText(ByVal Value As String) As String
        ' A value with no comma, quote, CR or LF passes unchanged; Widget, 5" has a comma and a
        ' quote, so it becomes "Widget, 5""" with the inner quote doubled.
        If Value.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return Value
        Return """" & Value.Replace("""", """""") & """"
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
