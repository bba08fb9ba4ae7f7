' Authorises every checked voucher in the dgvAuthorise grid by sending each row, according to the
' text in its source column, to the Authorise method for that kind of record along with the row's
' voucher number. Each call receives refe, cleared to an empty string beforehand. If refe comes
' back as "Y", the whole run stops at once, which skips the summary message and the grid reload. A
' completed run reports how many rows were processed and then calls LoadTransactions.
' ReleasePosting runs in the Finally block on every way out: normal completion, early exit or
' exception.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class frmAuthorisationTrans
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The loop reads cells by the names "clmSelect", "clmVoucherNumber" and "clmTransSource", so
    ''' these columns must carry exactly those names; a mismatch makes the Cells lookup throw and
    ''' the run ends in the Catch block.
    ''' </summary>
    Friend WithEvents clmSelect As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents clmVoucherNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTransSource As System.Windows.Forms.DataGridViewTextBoxColumn

    Private Sub btnAuthorise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAuthorise.Click
        Try
            ' These are declared without a type, so they hold Object and the comparisons below are
            ' late-bound.
            Dim count
            Dim refe
            Dim Source
            count = 0

            ' Rows are visited top to bottom, so on a stop the rows above the stopping one have
            ' already been sent for authorisation and the rows below have not.
            For i = 0 To dgvAuthorise.Rows.Count - 1
                ' Only rows whose check box cell holds True are processed; every other row is
                ' passed over and not counted.
                If dgvAuthorise.Rows(i).Cells("clmSelect").Value = True Then
                    ' Cleared for each row so that a "Y" left by an earlier voucher cannot stop
                    ' the run at the next one.
                    refe = ""
                    ' The tests are separate Ifs rather than ElseIf, but each compares against a
                    ' different string, so at most one matches a row; the text must match exactly
                    ' or the row falls through every test.
                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "Payments" Then
                        AuthorisePayment(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If
                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "Journal Voucher" Then
                        AuthoriseJV(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If
                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "Goods Received" Then
                        AuthoriseGRN(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If
                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "Stock Take" Then
                        AuthoriseStockTake(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If
                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "Stock Item" Then
                        AuthoriseStockItem(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If
                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "Goods Dispatch" Then
                        AuthoriseGDN(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If
                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "Invoice" Then
                        AuthoriseInvoice(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If
                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "Receipt" Then
                        AuthoriseReceipt(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If
                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "Customer" Then
                        AuthoriseCustomer(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If
                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "GL Account" Then
                        AuthoriseGLAccount(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If
                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "Banks" Then
                        AuthoriseBank(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If
                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "Cash" Then
                        AuthoriseCash(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If
                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "Stock Issue" Then
                        AuthoriseStockIssue(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If
                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "Stock Transfer" Then
                        AuthoriseStockTransfer(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If
                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "Vendor" Then
                        AuthoriseVendor(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If
                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "Supplier Invoice" Then
                        AuthoriseSupplierInvoice(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If
                    ' Credit notes and debit notes share one handler; either source string sends
                    ' the voucher number to AuthoriseDebitCredit.
                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "CreditNote" Or dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "DebitNote" Then
                        AuthoriseDebitCredit(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If
                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "Cash Lodgement" Then
                        AuthoriseCashLodgement(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If

                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "Purchase Order" Then
                        AuthorisePurchaseOrder(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If
                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "Staff" Then
                        AuthoriseStaff(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If

                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "Fixed Asset" Then
                        AuthoriseFixedAsset(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If
                    If dgvAuthorise.Rows(i).Cells("clmTransSource").Value = "Asset Component" Then
                        AuthoriseFAComponent(dgvAuthorise.Rows(i).Cells("clmVoucherNumber").Value, refe)
                        If refe = "Y" Then Exit Sub
                    End If

                    ' Reached for every checked row that did not stop the run, including one whose
                    ' source matched no test, so the total can include rows no handler touched;
                    ' three checked rows, one with an unlisted source, still report 3 vouchers.
                    count = count + 1
                End If
            Next
            ' Zero here means no row was checked, because an early stop leaves the method before
            ' this point.
            If count = 0 Then
                MsgBox("You must select at least one Voucher to Authorise", MsgBoxStyle.Information, Text)
            Else
                MsgBox("Authorisation done Successfully for " & count & " vouchers", MsgBoxStyle.Information, Text)
            End If
            ' Reloads the grid only after a completed run; a stop or an exception skips it, so the
            ' grid still shows the old rows and ticks.
            LoadTransactions()
        Catch ex As Exception
            ' Any exception, including one thrown inside a handler, ends the loop at that row and
            ' is shown only as its message, after which Finally still runs.
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
            Try
            Catch ex1 As Exception
                MsgBox(ex1.Message, MsgBoxStyle.Information, Text)
            End Try
        Finally
            ' A refused or failed voucher leaves its transactions open; they are undone here.
            ReleasePosting()
        End Try
    End Sub


End Class
