Imports System.Data.OleDb
''' <summary>
''' Sends a text message to the ticked customers through the SMS gateway account of SMSSettings
''' (AutoVoucherNo.SendSMS). A message the gateway does not accept ("Text100") goes to SMSLog for
''' later sending, as after a sale.
''' </summary>
Public Class frmSendSMS
    ''' <summary>
    ''' These are the current company's SMSSettings rows, read once in Load. btnSend uses the first
    ''' row as the gateway account and stays disabled when there is none.
    ''' </summary>
    Dim Settings As DataTable

    Private Sub frmSendSMS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Settings = POSSales.SelectTable(1, "select * from SMSSettings where CompanyCode=?", frmParent.CoyCode & "")
            If Settings.Rows.Count = 0 Then
                lblStatus.Text = "No SMS gateway account: set it in SMS Settings first."
                btnSend.Enabled = False
            Else
                txtMessage.Text = Settings.Rows(0)("DefaultSalesMessage") & ""
            End If
            LoadDataSets.Customers(frmParent.BaseCurrencyCode, "Load")
            Dim Recipients As New DataTable
            ' A Boolean Send column makes the bound grid show a tick box; rows start False, so
            ' CBool in btnSend_Click never meets a null.
            Recipients.Columns.Add("Send", GetType(Boolean)) : Recipients.Columns.Add("CustomerNo") : Recipients.Columns.Add("CustomerName") : Recipients.Columns.Add("Phone")
            For Each c As DataRow In frmParent.CustomerDs.Tables(0).Rows
                ' The customer row numbered "New" and customers without a contact phone are left
                ' out, so every listed row has a number to send to.
                If c("CustomerNo") & "" = "New" OrElse c("ContactPhone") & "" = "" Then Continue For
                Recipients.Rows.Add(False, c("CustomerNo"), c("CustName"), c("ContactPhone"))
            Next
            dgvCustomers.DataSource = Recipients
            ' Only the Send column stays editable.
            For Each Col As DataGridViewColumn In dgvCustomers.Columns
                Col.ReadOnly = (Col.Name <> "Send")
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub chkAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        For Each Row As DataGridViewRow In dgvCustomers.Rows
            Row.Cells("Send").Value = chkAll.Checked
        Next
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        ' EndEdit commits a tick box still in edit; otherwise the last click might not yet be in
        ' the cell value read below.
        dgvCustomers.EndEdit()
        If txtMessage.Text.Trim = "" Then MsgBox("Message cannot be blank", MsgBoxStyle.Information, Me.Text) : Exit Sub
        Dim Account As DataRow = Settings.Rows(0)
        Dim Sent, Queued As Integer
        For Each Row As DataGridViewRow In dgvCustomers.Rows
            If Not CBool(Row.Cells("Send").Value) Then Continue For
            Dim msg As String = ""
            Try
                ' An exception from SendSMS becomes msg, so a failed call is queued just like a
                ' refused one.
                AutoVoucherNo.SendSMS(msg, Account("ClientID") & "", Row.Cells("Phone").Value & "", Account("Password") & "", Account("Sender") & "", txtMessage.Text)
            Catch ex As Exception
                msg = ex.Message
            End Try
            ' Only the exact reply "Text100" counts as sent. Any other reply is written to SMSLog
            ' with the account details needed to send it again.
            If msg = "Text100" Then
                Sent += 1
            Else
                Dim SystemConn As New OleDbConnection(frmParent.SystemQueryString)
                SystemConn.Open()
                ' OleDb binds ? markers by position, so the five values must follow SMSLog's
                ' column order; the @ names play no part in matching.
                Dim SystemComm As New OleDbCommand("insert into SMSLog values (?, ?, ?, ?, ?)", SystemConn)
                SystemComm.Parameters.AddWithValue("@Message", txtMessage.Text)
                SystemComm.Parameters.AddWithValue("@PhoneNo", Row.Cells("Phone").Value & "")
                SystemComm.Parameters.AddWithValue("@ClientID", Account("ClientID") & "")
                SystemComm.Parameters.AddWithValue("@Password", Account("Password") & "")
                SystemComm.Parameters.AddWithValue("@Sender", Account("Sender") & "")
                SystemComm.ExecuteNonQuery()
                SystemConn.Close()
                Queued += 1
            End If
        Next
        ' The two counters cover every ticked row, one way or the other.
        lblStatus.Text = Sent & " message(s) sent, " & Queued & " scheduled for later sending."
        MsgBox(lblStatus.Text, MsgBoxStyle.Information, Me.Text)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
