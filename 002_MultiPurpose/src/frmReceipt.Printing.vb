' Builds a printed receipt. PrintData copies the header fields, company details and grid lines
' into a new GLDataset, then reopens the receipt report form. The shared fields ds and dr are
' reused: dr first holds the single ReceiptHeading row, then each Receipts row in turn. School
' receipts add two lookups on frmParent's connection, switching DBIndex before each Cx call.
Imports System.Data.OleDb
Partial Public Class frmReceipt
    Inherits System.Windows.Forms.Form

#Region "Printing Claim Form"
    Private Sub PrintData()
        Try
            Dim ds1 As DataSet = Nothing
            Dim AmountInWords = ""
            ' CDbl throws on a blank or non-numeric total. The Catch turns that error into a
            ' message box, and no report opens.
            NumberToWords.Convert(CDbl(txtTotalReceiptValue.Text), AmountInWords, cmbCurrency.SelectedValue)
            ds = New GLDataset
            dr = ds.Tables("ReceiptHeading").Rows.Add()
            dr("AmountInWords") = AmountInWords
            dr("CustomerName") = cmbCustomer.Text
            dr("ReceiptNo") = txtReceiptNumber.Text
            dr("CoyName") = frmParent.CoyName
            dr("ReceiptDate") = dtpDate.Text
            dr("HeadDescription") = txtDescription.Text
            dr("TotalReceiptAmount") = CDbl(txtTotalReceiptValue.Text)
            ' Single quotes in the company code are doubled so the value cannot end the SQL string
            ' literal early.
            Dim coyQuery = " 01select * from CoyDetails where CompanyCode='" & Replace(Convert.ToString(frmParent.CoyCode), "'", "''") & "'"
            ' ds1 starts as Nothing and is read straight after this call, so LoadDataset must fill
            ' it. If no company row comes back, address and phone stay unset.
            LoadDataset(coyQuery, ds1, "", "M")
            If ds1.Tables(0).Rows.Count > 0 Then
                Dim tt = ds1.Tables(0).Rows(0)
                Dim addr = tt("CoyAddress")
                Dim phone = tt("CoyPhone")
                If addr = "" Then addr = "N/A"
                If phone = "" Then phone = "N/A"
                dr("CoyAddress") = "Address:      " & addr
                dr("CoyPhone") = "Phone:          " & phone
            End If
            If TransSource = "SCHOOL" Then
                dr("CustomerCode") = cmbCustomer.SelectedValue
                dr("CustomerCodeLabel") = "Student No"
                dr("term") = cmbTerm.SelectedItem
                dr("termLabel") = "Term"
                frmParent.DBIndex = 1
                Cx()
                frmParent.Conn.Open()
                DBCONN.DBSelect("select * from Entries where CompanyCode='" & Replace(Convert.ToString(frmParent.CoyCode), "'", "''") & "' " & _
                                     "and EntryType='Student Class' and EntryCode='" & Replace(Convert.ToString(StudentClass), "'", "''") & "'")
                ' Only the first matching row is read; if nothing matches, the class fields stay
                ' empty.
                If frmParent.display.Read = True Then
                    dr("class") = frmParent.display!Description
                    dr("classLabel") = "Student Class"
                End If
                frmParent.Conn.Close()
                frmParent.DBIndex = 6
                Cx()
                frmParent.Conn.Open()
                DBCONN.DBSelect("select * from InvoiceParameters where CompanyCode='" & Replace(Convert.ToString(frmParent.CoyCode), "'", "''") & "'")
                If frmParent.display.Read = True Then
                    dr("RecFooter") = frmParent.display!RecFooter
                    dr("PageFooter") = frmParent.display!PageFooter
                End If
                frmParent.Conn.Close()
            End If
            If TransSource = "CHURCH" Then
                dr("CustomerCode") = cmbCustomer.SelectedValue
                dr("CustomerCodeLabel") = "Member No"
            End If
            ' The loop stops one row short of the grid count, so the last grid row is left out.
            ' With 4 rows, i runs from 0 to 2 and three Receipts rows are added; with 0 or 1 rows,
            ' none are added.
            For i = 0 To dgvReceipt.Rows.Count - 2
                dr = ds.Tables("Receipts").Rows.Add()
                dr("ReceiptNo") = txtReceiptNumber.Text
                dr("SerialNumber") = dgvReceipt.Rows(i).Cells("clmSN").Value
                dr("Description") = Convert.ToString(dgvReceipt.Rows(i).Cells("clmDesc").Value)
                dr("InvoiceNo") = dgvReceipt.Rows(i).Cells("clmInvoiceNumber").Value
                dr("Amount") = CDbl(dgvReceipt.Rows(i).Cells("clmTotal").Value)
            Next
            ' Closing the default instance first means Show opens a fresh form instead of bringing
            ' forward one built for an earlier receipt.
            frmReceiptRpt.Close()
            frmReceiptRpt.Show()
        Catch ex As Exception
            ' An error between Open and Close in the school branch would leave the shared
            ' connection open, so it is closed here.
            If frmParent.Conn IsNot Nothing AndAlso frmParent.Conn.State <> ConnectionState.Closed Then frmParent.Conn.Close()
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
#End Region

    Private Sub CmbBankCash_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBankCash.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' This is handled on SelectionChangeCommitted so only a user's pick runs it, not the
    ''' SelectedValue reset in LoadReceivingBankComboBox.
    ''' </summary>
    Private Sub CmbBankCash_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBankCash.SelectionChangeCommitted
        Try
            ManagePaymentMode()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub LoadReceivingBankComboBox()
        ' The data source is cleared before PaymentModeAccounts reloads the dataset. DisplayMember
        ' and ValueMember must match that table's column names exactly as they are spelled.
        CmbBankCash.DataSource = Nothing
        LoadDataSets.PaymentModeAccounts("Load", CStr(CmbReceivingMode.SelectedValue), CStr(cmbCurrency.SelectedValue))
        CmbBankCash.DataSource = frmParent.PaymentReceiptAccountDS.Tables(0)
        CmbBankCash.DisplayMember = "AccontName"
        CmbBankCash.ValueMember = "AccontCode"
        CmbBankCash.SelectedValue = ""
    End Sub
End Class
