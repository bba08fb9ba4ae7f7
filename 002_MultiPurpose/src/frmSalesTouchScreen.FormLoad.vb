Partial Public Class frmSalesTouchScreen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed to POSSales.LoadPrintSettings at load time, together with the form's other print
    ''' fields.
    ''' </summary>
    Dim TopAddr, Branch1, Branch2, Branch3 As Object

    Private Sub frmSalesTouchScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Without a base currency the form closes at once, and Exit Sub stops the rest of Load
            ' from running after Close.
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("There is no Base Currency set for this System, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information, Me.Text)
                Me.Close()
                Exit Sub
            End If
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            ' Appending "" makes Nothing count as empty, so a source already set by the caller is
            ' kept and an unset one becomes "Sales".
            If SalesInvTransSource & "" = "" Then SalesInvTransSource = "Sales"
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            ' The date stays editable unless POSDisableTransDate is exactly "Yes".
            dtpDate.Enabled = (frmParent.POSDisableTransDate & "" <> "Yes")
            POSSales.LoadPrintSettings(PhoneNo, Image, InvHeaderImage, InvFooterImage, InvoiceFormat, InvoiceFooter, ProformaInvoiceFormat, ProformaInvoiceFooter, TopAddr, Branch1, Branch2, Branch3)
            POSSales.LoadDisplayPole(EnableDisplayPole, PortName, BaudRate, PortParity, DataBit, StopBit, showError, EnableCharacterRestriction, NoOfCharacter, EnableNumericOnly, AmountPrefix, NoofLines)
            LoadDataSets.StockItem("Load", "Y", "", "No")
            LoadDataSets.StockItemSubGroup("Load")
            lblExtraCharge.Text = frmParent.POSExtraChargeLabel & ""
            ' The extra-charge label and both of its text boxes are shown only when a label text
            ' is configured.
            lblExtraCharge.Visible = (frmParent.POSExtraChargeLabel & "" <> "")
            txtExtraCharge.Visible = lblExtraCharge.Visible : txtExtraChargePer.Visible = lblExtraCharge.Visible
            ' The service man controls appear only when SalesServiceManValue is "Yes".
            lblServiceMan.Visible = (frmParent.SalesServiceManValue & "" = "Yes")
            cmbServiceMan.Visible = lblServiceMan.Visible
            ' Add mode is set before the lists are bound and the controls cleared. The next sales
            ' number is then requested using the POS last-number and prefix settings.
            EditMode = "add"
            LoadList()
            ClearControls()
            AutoVoucherNo.NextNumber("POSLastSalesNumber", "POSSalesPrefix", txtSalesNumber.Text, Prefix)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub frmSalesTouchScreen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The picture form is hidden only when item images are enabled for POS sales.
        If frmParent.POSShowItemImageOnSales = "Yes" Then frmPictureDisplay.Hide()
    End Sub

    ''' <summary>
    ''' Reloads the location, service man, payment mode and customer lists.
    ''' </summary>
    Private Sub LoadList()
        LoadDataSets.StockLocation("Load", "Y")
        LoadDataSets.SalesServiceMan("Load", "POS", frmParent.POSStEntDefDAT)
        LoadDataSets.POSPaymentMode()
        LoadDataSets.Customers(frmParent.BaseCurrencyCode, "Load")
        ' Each combo reads the first table of a frmParent dataset after the four LoadDataSets
        ' calls. It shows the description (or customer name) and keeps the code as its value.
        cmbLocation.DataSource = frmParent.StockLocationDs.Tables(0)
        cmbLocation.DisplayMember = "Description"
        cmbLocation.ValueMember = "EntryCode"
        cmbServiceMan.DataSource = frmParent.SalesServiceManDS.Tables(0)
        cmbServiceMan.DisplayMember = "Description"
        cmbServiceMan.ValueMember = "EntryCode"
        cmbPaymentMode.DataSource = frmParent.POSPaymentModeDS.Tables(0)
        cmbPaymentMode.DisplayMember = "Description"
        cmbPaymentMode.ValueMember = "EntryCode"
        cmbCustomer.DataSource = frmParent.CustomerDs.Tables(0)
        cmbCustomer.DisplayMember = "CustName"
        cmbCustomer.ValueMember = "CustomerNo"
        ' Each combo is set to the value "" rather than being left on its first row.
        cmbLocation.SelectedValue = ""
        cmbServiceMan.SelectedValue = ""
        cmbPaymentMode.SelectedValue = ""
        cmbCustomer.SelectedValue = ""
    End Sub

    ''' <summary>
    ''' Sales orders not yet used up by a sale, with a blank row for none.
    ''' </summary>
    Private Sub LoadSalesOrder()
        ' Only orders for the current company and year with SerialNo=0 and an empty or null
        ' AttachTo are listed.
        Dim Orders As DataTable = POSSales.SelectTable(3, "select VoucherNumber from SalesOrder where CompanyCode=? and AcctYear=? and SerialNo=0 and (AttachTo='' or AttachTo is null) order by VoucherNumber", frmParent.CoyCode & "", frmParent.AcctYear & "")
        ' The blank row is inserted first, so selecting "" means no sales order.
        Dim Blank As DataRow = Orders.NewRow()
        Blank("VoucherNumber") = ""
        Orders.Rows.InsertAt(Blank, 0)
        cmbSalesOrder.DataSource = Orders
        cmbSalesOrder.DisplayMember = "VoucherNumber"
        cmbSalesOrder.ValueMember = "VoucherNumber"
        cmbSalesOrder.SelectedValue = ""
    End Sub

    ''' <summary>
    ''' Quick-sale defaults (QuickPOS: walk-in customer name, location, description, payment mode),
    ''' with this machine's default location from logs/dloc.txt first.
    ''' </summary>
    Private Sub QuickPOS()
        Dim Defaults As DataTable = POSSales.SelectTable(3, "select * from QuickPOS where CompanyCode=?", frmParent.CoyCode & "")
        ' Rows are read by position: column 1 names the setting and column 2 holds its value.
        ' Unknown names are ignored, and a later row for the same name overrides an earlier one.
        For Each r As DataRow In Defaults.Rows
            Dim Value As String = r(2) & ""
            Select Case r(1) & ""
                Case "Customer"
                    cmbCustomerType.SelectedItem = "Regular"
                    ' The customer type is switched and its handler run before the name is
                    ' written, so the handler cannot overwrite the name afterwards.
                    CustomerTypeSelectedChanged()
                    txtCustomer.Text = Value
                Case "Locations" : cmbLocation.SelectedValue = Value
                Case "Description" : txtDescription.Text = Value
                Case "PaymentMode" : cmbPaymentMode.SelectedValue = Value
            End Select
        Next
        ' The file is read after the table defaults, so a non-empty location in it overrides the
        ' Locations row. Whitespace is trimmed, and an empty file changes nothing.
        Dim LocFile As String = Application.StartupPath & "/logs/dloc.txt"
        If System.IO.File.Exists(LocFile) Then
            Dim Loc As String = System.IO.File.ReadAllText(LocFile).Trim()
            If Loc <> "" Then cmbLocation.SelectedValue = Loc
        End If
    End Sub

End Class
