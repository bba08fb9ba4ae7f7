' Receipt printer stand-in: instead of a printer, each printed report is written as text to
' <folder>/<printer name>.txt (folder: RECEIPT_PRINTER_DIR, default /tmp/receipt-printer), one
' block per print job with the rows of every table of the report's data source. It is meant to be
' called by the Crystal Reports stand-in's PrintToPrinter (ReportDocument.PrintToPrinter), which
' the sales windows use to print receipts; include this file in that project to use it.
Imports System.Collections.Generic
Imports System.Data
Imports System.IO
Imports System.Text

Public NotInheritable Class ReceiptPrinter
    Public Shared Sub Print(ByVal PrinterName As String, ByVal DataSource As Object, ByVal Copies As Integer)
        Dim Folder As String = Environment.GetEnvironmentVariable("RECEIPT_PRINTER_DIR")
        If String.IsNullOrEmpty(Folder) Then Folder = "/tmp/receipt-printer"
        Directory.CreateDirectory(Folder)
        Dim Name As String = If(String.IsNullOrEmpty(PrinterName), "default", PrinterName)
        For Each Bad As Char In Path.GetInvalidFileNameChars()
            Name = Name.Replace(Bad, "_"c)
        Next
        Dim Job As New StringBuilder()
        Job.AppendLine("==== print job " & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & ", copies " & Math.Max(1, Copies))
        Dim Tables As New List(Of DataTable)
        If TypeOf DataSource Is DataSet Then
            For Each t As DataTable In CType(DataSource, DataSet).Tables
                Tables.Add(t)
            Next
        ElseIf TypeOf DataSource Is DataTable Then
            Tables.Add(CType(DataSource, DataTable))
        End If
        For Each t As DataTable In Tables
            If t.Rows.Count = 0 Then Continue For
            Job.AppendLine("-- " & t.TableName)
            For Each r As DataRow In t.Rows
                Dim Cells As New List(Of String)
                For Each c As DataColumn In t.Columns
                    If TypeOf r(c) Is Byte() OrElse IsDBNull(r(c)) OrElse r(c).ToString() = "" Then Continue For
                    Cells.Add(c.ColumnName & "=" & r(c).ToString().Replace(Environment.NewLine, " / "))
                Next
                Job.AppendLine(String.Join("; ", Cells))
            Next
        Next
        File.AppendAllText(Path.Combine(Folder, Name & ".txt"), Job.ToString())
    End Sub
End Class
