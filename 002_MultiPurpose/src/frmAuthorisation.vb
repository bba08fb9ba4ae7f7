' Lets the user choose which operations need authorisation for the current company, shown as 22
' check boxes under the first root node of TreeView1. On load it reads the company's
' Authorisations rows through frmParent.Conn and ticks the child node that matches each row's
' Operations text. On update it deletes all of the company's rows and inserts one row per ticked
' node inside a transaction on AudConn. It then writes an audit entry, commits, and reloads the
' authorisations through frmLogin.LoadAuthorisations. The child-index-to-text mapping in the load
' handler and in InsertAuthorisation must match, or a saved operation would come back under a
' different check box.
Imports System.Data.OleDb
Public Class frmAuthorisation

    Private Sub frmAuthorisation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            DoubleBuffered = True
            ' DBIndex is set to 1 before Cx, as in btnUpdate_Click, so Conn is built for the same
            ' system database that the update writes to.
            frmParent.DBIndex = 1
            DBCONN.Cx()
            frmParent.Conn.Open()
            ' Single quotes in the company code are doubled so the value stays inside the SQL
            ' string literal.
            DBCONN.DBSelect("select * from Authorisations where CompanyCode='" & Replace(CStr(frmParent.CoyCode), "'", "''") & "'")
            ' Each row ticks at most one node, for example "GDN" ticks child 5. Unknown texts tick
            ' nothing, and duplicates just tick the same node again. The loop never unticks, so
            ' nodes without a row keep their designer state.
            Do While frmParent.display.Read
                If frmParent.display("Operations") = "Payments" Then TreeView1.Nodes.Item(0).Nodes.Item(0).Checked = True
                If frmParent.display("Operations") = "JV" Then TreeView1.Nodes.Item(0).Nodes.Item(1).Checked = True
                If frmParent.display("Operations") = "GRN" Then TreeView1.Nodes.Item(0).Nodes.Item(2).Checked = True
                If frmParent.display("Operations") = "Stock Take" Then TreeView1.Nodes.Item(0).Nodes.Item(3).Checked = True
                If frmParent.display("Operations") = "Stock Item" Then TreeView1.Nodes.Item(0).Nodes.Item(4).Checked = True
                If frmParent.display("Operations") = "GDN" Then TreeView1.Nodes.Item(0).Nodes.Item(5).Checked = True
                If frmParent.display("Operations") = "Invoice" Then TreeView1.Nodes.Item(0).Nodes.Item(6).Checked = True
                If frmParent.display("Operations") = "Receipt" Then TreeView1.Nodes.Item(0).Nodes.Item(7).Checked = True
                If frmParent.display("Operations") = "Customer" Then TreeView1.Nodes.Item(0).Nodes.Item(8).Checked = True
                If frmParent.display("Operations") = "GL Account" Then TreeView1.Nodes.Item(0).Nodes.Item(9).Checked = True
                If frmParent.display("Operations") = "Bank" Then TreeView1.Nodes.Item(0).Nodes.Item(10).Checked = True
                If frmParent.display("Operations") = "Cash" Then TreeView1.Nodes.Item(0).Nodes.Item(11).Checked = True
                If frmParent.display("Operations") = "Stock Issue" Then TreeView1.Nodes.Item(0).Nodes.Item(12).Checked = True
                If frmParent.display("Operations") = "Stock Transfer" Then TreeView1.Nodes.Item(0).Nodes.Item(13).Checked = True
                If frmParent.display("Operations") = "Vendor" Then TreeView1.Nodes.Item(0).Nodes.Item(14).Checked = True
                If frmParent.display("Operations") = "Supplier Invoice" Then TreeView1.Nodes.Item(0).Nodes.Item(15).Checked = True
                If frmParent.display("Operations") = "Debit / Credit Note" Then TreeView1.Nodes.Item(0).Nodes.Item(16).Checked = True
                If frmParent.display("Operations") = "Cash Lodgement" Then TreeView1.Nodes.Item(0).Nodes.Item(17).Checked = True
                If frmParent.display("Operations") = "Purchase Order" Then TreeView1.Nodes.Item(0).Nodes.Item(18).Checked = True
                If frmParent.display("Operations") = "Staff" Then TreeView1.Nodes.Item(0).Nodes.Item(19).Checked = True
                If frmParent.display("Operations") = "Fixed Asset" Then TreeView1.Nodes.Item(0).Nodes.Item(20).Checked = True
                If frmParent.display("Operations") = "Asset Component" Then TreeView1.Nodes.Item(0).Nodes.Item(21).Checked = True
            Loop
            frmParent.Conn.Close()
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, Text)
            ' The reader and the connection are closed only if they are still open, so a failure
            ' partway through does not leave Conn open for the next Open call.
            If frmParent.display IsNot Nothing AndAlso Not frmParent.display.IsClosed Then frmParent.display.Close()
            If frmParent.Conn.State <> System.Data.ConnectionState.Closed Then frmParent.Conn.Close()
        End Try
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Try
            frmParent.DBIndex = 1
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            ' The delete, the inserts and the audit call all run before Commit, so an exception
            ' anywhere rolls back and the company's previous rows remain.
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()
            ' Replace-all rather than diff: an unticked node simply gets no row, and if nothing is
            ' ticked the company ends up with no rows at all.
            DBCONN.DBAudTransQuery("delete from Authorisations where ComPanyCode='" & Replace(CStr(frmParent.CoyCode), "'", "''") & "'")
            Call InsertAuthorisation()
            Dim AuditPurpose, TransactionDetails
            ' Both audit strings end up as the same text; the empty assignment is overwritten on
            ' the next line.
            AuditPurpose = "Updated Authorisation Setup" : TransactionDetails = ""
            TransactionDetails = "Updated Authorisation Setup"
            AutoVoucherNo.AuditTransaction("Authorisation Setup", AuditPurpose, TransactionDetails)
            frmParent.AudTx.Commit()
            frmParent.AudConn.Close()
            DBCONN.Cx2()
            ' LoadAuthorisations reads through Conn, so Conn is made for the system database.
            frmParent.DBIndex = 1
            DBCONN.Cx()
            ' The authorisations are reloaded so the running session sees the new setup without
            ' logging in again.
            frmLogin.LoadAuthorisations()
            MsgBox("Authorisation Updated Successfully", MsgBoxStyle.Information, Text)
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, Text)
            ' Rollback has its own Try because it can fail too, for instance when the exception
            ' came before BeginTransaction. Its message is shown and the connection is still
            ' closed afterwards.
            Try
                frmParent.AudTx.Rollback()
            Catch ex1 As Exception
                MsgBox(ex1.Message, vbInformation, Text)
            End Try
            If frmParent.AudConn.State <> System.Data.ConnectionState.Closed Then frmParent.AudConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Maps each child index to its operation text, mirroring the load handler. For example, child
    ''' 16 becomes "Debit / Credit Note". The first root node needs at least 22 children; with
    ''' fewer, Item throws and the caller rolls back.
    ''' </summary>
    Private Sub InsertAuthorisation()
        If TreeView1.Nodes.Item(0).Nodes.Item(0).Checked = True Then Call AddAuthorisation("Payments")
        If TreeView1.Nodes.Item(0).Nodes.Item(1).Checked = True Then Call AddAuthorisation("JV")
        If TreeView1.Nodes.Item(0).Nodes.Item(2).Checked = True Then Call AddAuthorisation("GRN")
        If TreeView1.Nodes.Item(0).Nodes.Item(3).Checked = True Then Call AddAuthorisation("Stock Take")
        If TreeView1.Nodes.Item(0).Nodes.Item(4).Checked = True Then Call AddAuthorisation("Stock Item")
        If TreeView1.Nodes.Item(0).Nodes.Item(5).Checked = True Then Call AddAuthorisation("GDN")
        If TreeView1.Nodes.Item(0).Nodes.Item(6).Checked = True Then Call AddAuthorisation("Invoice")
        If TreeView1.Nodes.Item(0).Nodes.Item(7).Checked = True Then Call AddAuthorisation("Receipt")
        If TreeView1.Nodes.Item(0).Nodes.Item(8).Checked = True Then Call AddAuthorisation("Customer")
        If TreeView1.Nodes.Item(0).Nodes.Item(9).Checked = True Then Call AddAuthorisation("GL Account")
        If TreeView1.Nodes.Item(0).Nodes.Item(10).Checked = True Then Call AddAuthorisation("Bank")
        If TreeView1.Nodes.Item(0).Nodes.Item(11).Checked = True Then Call AddAuthorisation("Cash")
        If TreeView1.Nodes.Item(0).Nodes.Item(12).Checked = True Then Call AddAuthorisation("Stock Issue")
        If TreeView1.Nodes.Item(0).Nodes.Item(13).Checked = True Then Call AddAuthorisation("Stock Transfer")
        If TreeView1.Nodes.Item(0).Nodes.Item(14).Checked = True Then Call AddAuthorisation("Vendor")
        If TreeView1.Nodes.Item(0).Nodes.Item(15).Checked = True Then Call AddAuthorisation("Supplier Invoice")
        If TreeView1.Nodes.Item(0).Nodes.Item(16).Checked = True Then Call AddAuthorisation("Debit / Credit Note")
        If TreeView1.Nodes.Item(0).Nodes.Item(17).Checked = True Then Call AddAuthorisation("Cash Lodgement")
        If TreeView1.Nodes.Item(0).Nodes.Item(18).Checked = True Then Call AddAuthorisation("Purchase Order")
        If TreeView1.Nodes.Item(0).Nodes.Item(19).Checked = True Then Call AddAuthorisation("Staff")
        If TreeView1.Nodes.Item(0).Nodes.Item(20).Checked = True Then Call AddAuthorisation("Fixed Asset")
        If TreeView1.Nodes.Item(0).Nodes.Item(21).Checked = True Then Call AddAuthorisation("Asset Component")
    End Sub
    ''' <summary>
    ''' Operations is untyped and is concatenated without quote doubling. Its values come only from
    ''' InsertAuthorisation's fixed strings, none of which contain a quote. The insert has no column
    ''' list, so it depends on the table having the company code first and the operation second.
    ''' </summary>
    Private Sub AddAuthorisation(ByVal Operations)
        DBCONN.DBAudTransQuery("insert into Authorisations values('" & Replace(CStr(frmParent.CoyCode), "'", "''") & "','" & Operations & "')")
    End Sub

End Class
