Imports System.Drawing.Printing
''' <summary>
''' The printable loading permit / weight bill of one WeightBill row (operations database 3) of the
''' current year, shown after frmGenerateWeightBill saves it or prints it: the company heading and
''' logo, then the permit, customer, vehicle, material, weights and amount. A row whose loaded
''' weight is still 0 is a loading permit; once weighed it is a weight bill. Print sends the sheet
''' as shown to the printer, the receipt printer when one is set.
''' </summary>
Public Class frmWeightBillPrintForm
    ''' <summary>
    ''' The permit number ShowBill looks up. Load reads it, so it has to be set before the form is
    ''' shown, and it goes into the query as text through &amp; "".
    ''' </summary>
    Public LoadingPermitNo As Object

    ''' <summary>
    ''' Any exception from formProperties or ShowBill ends up in a message box and leaves the form
    ''' open, with whatever labels ShowBill had already filled.
    ''' </summary>
    Private Sub frmWeightBillPrintForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            ShowBill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub ShowBill()
        ' Connection to the operations database, held as Object so its calls are late-bound; the
        ' Finally below closes it even when a query throws.
        Dim Conn As Object = NewConnection(3)
        Conn.Open()
        Dim Bill As DataTable, Customer As DataTable, Material As DataTable
        Try
            ' The three ? placeholders are positional and filled in order; & "" turns Nothing or
            ' DBNull into an empty string before binding.
            Bill = ParamTable(Conn, "select * from WeightBill where CompanyCode=? and AcctYear=? and LoadingPermitNumber=?", _
                              frmParent.CoyCode & "", frmParent.AcctYear & "", LoadingPermitNo & "")
            ' When no bill is found, only lblDetails changes and the other labels keep their
            ' designer text; Exit Sub still runs the Finally, so the connection is closed.
            If Bill.Rows.Count = 0 Then
                lblDetails.Text = "Loading Permit Number-> " & LoadingPermitNo & " not found"
                Exit Sub
            End If
            Customer = ParamTable(Conn, "select Surname,FirstName,OtherName from Customers where CompanyCode=? and CustomerNo=?", _
                                  frmParent.CoyCode & "", Bill.Rows(0)("CustomerCode") & "")
            Material = ParamTable(Conn, "select StockDesc,UnitOfMeasure from StockItems where CompanyCode=? and ItemCode=?", _
                                  frmParent.CoyCode & "", Bill.Rows(0)("MaterialCode") & "")
        Finally
            Conn.Close()
        End Try

        Dim Row As DataRow = Bill.Rows(0)
        ' Both names fall back to their codes. When a Customers row is found, the name becomes
        ' "Surname FirstName OtherName (code)", and Trim removes only the outer spaces: surname X,
        ' first name Y, an empty other name and code C01 give "X Y (C01)".
        Dim CustName As String = Row("CustomerCode") & ""
        If Customer.Rows.Count > 0 Then CustName = Trim(Customer.Rows(0)("Surname") & " " & Customer.Rows(0)("FirstName") & " " & Customer.Rows(0)("OtherName")) & " (" & CustName & ")"
        Dim MatName As String = Row("MaterialCode") & ""
        If Material.Rows.Count > 0 Then MatName = Material.Rows(0)("StockDesc") & ""

        lblCompany.Text = frmParent.CoyName & ""
        lblAddress.Text = ""
        ' Heading details come from a second connection to the system database 1, separate from
        ' the bill's; they are read only after the bill lookup has succeeded.
        Dim SysConn As Object = NewConnection(1)
        SysConn.Open()
        Try
            Dim Coy As DataTable = ParamTable(SysConn, "select * from CoyDetails where CompanyCode=?", frmParent.CoyCode & "")
            If Coy.Rows.Count > 0 Then
                lblAddress.Text = Coy.Rows(0)("CoyAddress") & "   " & Coy.Rows(0)("CoyPhone")
                ' Only a non-empty byte array is decoded. A decode failure is swallowed, so a bad
                ' logo leaves PicLogo as it was and the rest of the bill still shows.
                If Not IsDBNull(Coy.Rows(0)("CoyLogo")) AndAlso TypeOf Coy.Rows(0)("CoyLogo") Is Byte() AndAlso CType(Coy.Rows(0)("CoyLogo"), Byte()).Length > 0 Then
                    Try
                        PicLogo.Image = Image.FromStream(New System.IO.MemoryStream(CType(Coy.Rows(0)("CoyLogo"), Byte())))
                    Catch
                    End Try
                End If
            End If
        Finally
            SysConn.Close()
        End Try

        ' The title and the weighed lines further down both depend on this test of LoadWeight.
        If CInt(Row("LoadWeight")) = 0 Then lblTitle.Text = "LOADING PERMIT" Else lblTitle.Text = "WEIGHT BILL"
        Dim Lines As New System.Text.StringBuilder
        Lines.AppendLine("Loading Permit No : " & Row("LoadingPermitNumber"))
        Lines.AppendLine("Loading Permit Date: " & Format(Row("LoadingPermitDate"), "dd/MMM/yyyy"))
        Lines.AppendLine("Customer          : " & CustName)
        Lines.AppendLine("Vehicle           : " & Row("VehicleCode"))
        Lines.AppendLine("Material          : " & MatName)
        ' "#,##0" groups thousands and rounds off the decimals, so 12345.6 shows as "12,346 Kg".
        Lines.AppendLine("Initial Weight    : " & Format(Row("InitialWeight"), "#,##0") & " Kg")
        If CInt(Row("LoadWeight")) <> 0 Then
            Lines.AppendLine("Weight Bill Date  : " & Format(Row("WeightBillDate"), "dd/MMM/yyyy"))
            Lines.AppendLine("Loaded Weight     : " & Format(Row("LoadWeight"), "#,##0") & " Kg")
            Lines.AppendLine("Net Weight        : " & Format(Row("NetWeight"), "#,##0") & " Kg")
            ' "Standard" gives thousand separators and two decimals, so a price of 1500 shows as
            ' "1,500.00" followed by the currency code.
            Lines.AppendLine("Unit Price        : " & Format(Row("UnitPrice"), "Standard") & " " & Row("CurrencyCode") & " per 1000 Kg")
            Lines.AppendLine("Amount            : " & Format(Row("NetWeightBill"), "Standard") & " " & Row("CurrencyCode"))
        End If
        Lines.AppendLine("Issued By         : " & Row("Credtedby"))
        lblDetails.Text = Lines.ToString()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            ' The printer is changed only when ReceiptPrinter is non-empty; otherwise
            ' PrintDocument1 keeps the printer its PrinterSettings already name.
            If frmParent.ReceiptPrinter & "" <> "" Then PrintDocument1.PrinterSettings.PrinterName = frmParent.ReceiptPrinter
            ' Print raises PrintPage for each page before it returns, and an error from the
            ' printer reaches the Catch below.
            PrintDocument1.Print()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The bitmap is pnlBill's size in pixels. DrawImage with a point places it at the top-left
        ' of the margins without scaling it to fit them.
        Dim Sheet As New Bitmap(pnlBill.Width, pnlBill.Height)
        pnlBill.DrawToBitmap(Sheet, New Rectangle(0, 0, pnlBill.Width, pnlBill.Height))
        ' Mono draws the panel alone, without the logo and labels on it.
        For Each Part As Control In pnlBill.Controls
            ' Bounds are relative to pnlBill, so each child lands where it sits on screen;
            ' children are drawn in Controls order, so a later one covers an earlier one where
            ' they overlap.
            Part.DrawToBitmap(Sheet, Part.Bounds)
        Next
        e.Graphics.DrawImage(Sheet, e.MarginBounds.Left, e.MarginBounds.Top)
        ' The sheet is always a single page.
        e.HasMorePages = False
    End Sub
End Class
