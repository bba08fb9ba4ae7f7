''' <summary>
''' Load, save and delete for the users screen, and the permission tree builders that frmusers.vb
''' does not hold. The tree's first root is system administration; every other module root is
''' added only when its module is licensed, and its position is kept in the matching *Index field
''' (0 = module absent), which RetrivePermissions and AdminGlPermission read.
''' </summary>
Partial Public Class frmusers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fixed assets gets a root but no index field, so its position is not recorded, though it
    ''' still counts towards every index taken after it.
    ''' </summary>
    Public GLIndex, ARPIndex, InventoryIndex, PayrollIndex, POSIndex, ChurchIndex, SchoolIndex, WeightBridgeIndex, AuthIndex As Integer
    ''' <summary>
    ''' "ADD" after ClearControls and "MODIFY" after a grid row is picked; btnSave_Click chooses
    ''' insert or update from it, and btnDelete_Click runs only in "MODIFY".
    ''' </summary>
    Dim VarAction As String = "ADD"

    ''' <summary>
    ''' BuildTree must run before ClearControls, because ClearControls unchecks the tree's nodes;
    ''' any exception skips the remaining steps and only shows its message.
    ''' </summary>
    Private Sub frmusers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            BuildTree()
            LoadUsers()
            ClearControls()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub BuildTree()
        ' Clearing the nodes and zeroing every index lets a rebuild start fresh, so an unlicensed
        ' module keeps 0, which cannot be a real module's position because position 0 always holds
        ' the administration root.
        TreeView1.Nodes.Clear()
        GLIndex = 0 : ARPIndex = 0 : InventoryIndex = 0 : PayrollIndex = 0 : POSIndex = 0
        ChurchIndex = 0 : SchoolIndex = 0 : WeightBridgeIndex = 0 : AuthIndex = 0
        AdminNode()
        ' Nodes.Count is read before the root is added, so it equals the position that root takes;
        ' with GL and ARP licensed, admin is 0, GLIndex is 1 and ARPIndex is 2.
        If frmParent.ModuleGL = 1 Then GLIndex = TreeView1.Nodes.Count : GLNode()
        If frmParent.ModuleARP = 1 Then ARPIndex = TreeView1.Nodes.Count : ARPNode()
        If frmParent.ModuleINV = 1 Then InventoryIndex = TreeView1.Nodes.Count : InventoryNode()
        ' With GL, ARP, inventory, fixed assets and payroll licensed, the roots sit at 0 to 5 and
        ' PayrollIndex is 5, one past the unrecorded fixed-assets root at 4.
        If frmParent.ModuleFA = 1 Then FANode()
        If frmParent.ModulePAYROLL = 1 Then PayrollIndex = TreeView1.Nodes.Count : PayrollNode()
        If frmParent.ModulePOS = 1 Then POSIndex = TreeView1.Nodes.Count : POSNode()
        If frmParent.ModuleChurch = 1 Then ChurchIndex = TreeView1.Nodes.Count : ChurchNode()
        If frmParent.ModuleSchool = 1 Then SchoolIndex = TreeView1.Nodes.Count : SchoolNode()
        If frmParent.ModuleWeightBridge = 1 Then WeightBridgeIndex = TreeView1.Nodes.Count : WeightBridgeNode()
        ' The authorisation root is added on every build and comes last, so AuthIndex is at least
        ' 1, even with no module licensed.
        AuthIndex = TreeView1.Nodes.Count : AuthNode()
        TreeView1.SelectedNode = Nothing
    End Sub

    ''' <summary>
    ''' A Nothing parent adds a root. Returning the node lets the builders keep it as the parent of
    ''' the next level.
    ''' </summary>
    Private Function AddNode(ByVal Parent As TreeNode, ByVal Text As String) As TreeNode
        Dim Node As New TreeNode(Text)
        If Parent Is Nothing Then
            TreeView1.Nodes.Add(Node)
        Else
            Parent.Nodes.Add(Node)
        End If
        Return Node
    End Function

    ''' <summary>
    ''' The enquiry, data entry and modification children, at positions 0, 1 and 2.
    ''' </summary>
    Private Sub AddAccess(ByVal Parent As TreeNode)
        AddNode(Parent, "Enquiries")
        AddNode(Parent, "Data Entry")
        AddNode(Parent, "Modification")
    End Sub

    ''' <summary>
    ''' Each builder adds one root with its subtree and then collapses it, so the tree opens with
    ''' every module folded.
    ''' </summary>
    Private Sub AdminNode()
        Dim n0 As TreeNode = AddNode(Nothing, "SYSTEM ADMINISTRATION")
        Dim n1, n2, n3 As TreeNode
        n1 = AddNode(n0, "File")
        n2 = AddNode(n1, "Users and Permissions")
        ' AddAccess runs before "List Users" is added, so the three access children hold positions
        ' 0 to 2 and "List Users" is child 3.
        AddAccess(n2)
        n3 = AddNode(n2, "List Users")
        n2 = AddNode(n1, "Entries Definition")
        AddAccess(n2)
        n3 = AddNode(n2, "List Entries")
        n2 = AddNode(n1, "Base Currency")
        n2 = AddNode(n1, "Auditing")
        n2 = AddNode(n1, "Authorisation")
        n3 = AddNode(n2, "Authorisation Setup")
        n3 = AddNode(n2, "Authorise Transactions")
        n2 = AddNode(n1, "Backup and Restore")
        n3 = AddNode(n2, "Backup")
        n3 = AddNode(n2, "Restore")
        n2 = AddNode(n1, "Company Details")
        n2 = AddNode(n1, "Utility")
        n0.Collapse()
    End Sub

    ''' <summary>
    ''' GL places its access children at two depths: under second-level items such as the vouchers,
    ''' and one level deeper under "Manage GL Accounts".
    ''' </summary>
    Private Sub GLNode()
        Dim n0 As TreeNode = AddNode(Nothing, "GENERAL LEDGER")
        Dim n1, n2, n3 As TreeNode
        n1 = AddNode(n0, "Settings")
        n2 = AddNode(n1, "Entries Definition")
        AddAccess(n2)
        n2 = AddNode(n1, "GL Parameters")
        n2 = AddNode(n1, "Period Definition")
        n2 = AddNode(n1, "Configure Financial Statements")
        n1 = AddNode(n0, "Transactions")
        n2 = AddNode(n1, "Account Management")
        n3 = AddNode(n2, "Manage GL Accounts")
        AddAccess(n3)
        n3 = AddNode(n2, "Enter Opening Balances")
        n2 = AddNode(n1, "Payment Voucher")
        AddAccess(n2)
        n2 = AddNode(n1, "Receipt Voucher")
        AddAccess(n2)
        n2 = AddNode(n1, "Journal Voucher")
        AddAccess(n2)
        n2 = AddNode(n1, "Close Voucher")
        AddAccess(n2)
        n2 = AddNode(n1, "Reversal Voucher")
        AddAccess(n2)
        n2 = AddNode(n1, "Cost Objects")
        AddAccess(n2)
        n1 = AddNode(n0, "Bank Operations")
        n2 = AddNode(n1, "Bank Management")
        AddAccess(n2)
        n2 = AddNode(n1, "Cash Management")
        AddAccess(n2)
        n2 = AddNode(n1, "Bank Overdraft Balances")
        n2 = AddNode(n1, "COT / VAT / Interest")
        n2 = AddNode(n1, "Bank Reconciliation")
        n1 = AddNode(n0, "Processing")
        n2 = AddNode(n1, "Generate Accounts")
        n2 = AddNode(n1, "Run End Of Year Wizard")
        n1 = AddNode(n0, "Reports")
        n2 = AddNode(n1, "Account Reports")
        n3 = AddNode(n2, "Chart of Accounts")
        n3 = AddNode(n2, "List Account Balances")
        n3 = AddNode(n2, "List Opening Balances")
        n3 = AddNode(n2, "General Ledger")
        n3 = AddNode(n2, "Journal Entry History")
        n2 = AddNode(n1, "Financial Statements")
        n3 = AddNode(n2, "Trial Balance")
        n3 = AddNode(n2, "Profit and Loss")
        n3 = AddNode(n2, "Balance Sheet")
        n3 = AddNode(n2, "Cash Flow")
        n3 = AddNode(n2, "Five Year Review")
        n3 = AddNode(n2, "Value Added")
        n2 = AddNode(n1, "Bank Reports")
        n3 = AddNode(n2, "List Bank Transactions")
        n3 = AddNode(n2, "List Bank Balances")
        n0.Collapse()
    End Sub

    Private Sub ARPNode()
        Dim n0 As TreeNode = AddNode(Nothing, "ACCOUNTS RECEIVABLE / PAYABLE")
        Dim n1, n2, n3, n4 As TreeNode
        n1 = AddNode(n0, "Settings")
        n2 = AddNode(n1, "Entries Definition")
        AddAccess(n2)
        n2 = AddNode(n1, "ARP Parameters")
        n1 = AddNode(n0, "Accounts Receivable")
        n2 = AddNode(n1, "Customer Management")
        AddAccess(n2)
        n2 = AddNode(n1, "Customer Opening Balances")
        n2 = AddNode(n1, "Customer Transactions")
        n3 = AddNode(n2, "Invoices")
        AddAccess(n3)
        n3 = AddNode(n2, "Receipts")
        AddAccess(n3)
        n3 = AddNode(n2, "Sales")
        AddAccess(n3)
        n3 = AddNode(n2, "Debit Note")
        AddAccess(n3)
        n3 = AddNode(n2, "Credit Note")
        AddAccess(n3)
        n3 = AddNode(n2, "Proforma Invoice")
        AddAccess(n3)
        n3 = AddNode(n2, "Mobile Money Transactions")
        AddAccess(n3)
        ' "Set Charges" is added after AddAccess, so it becomes the fourth child of "Mobile Money
        ' Transactions", following the three access children.
        n4 = AddNode(n3, "Set Charges")
        n3 = AddNode(n2, "Direct Customer Deposit")
        AddAccess(n3)
        n2 = AddNode(n1, "Manage Price List")
        n2 = AddNode(n1, "Reports")
        n3 = AddNode(n2, "Sales Reports")
        n3 = AddNode(n2, "Mobile Money Reports")
        n3 = AddNode(n2, "Customer Transactions Listing")
        n2 = AddNode(n1, "Repost Customer Transactions to GL")
        n1 = AddNode(n0, "Accounts Payable")
        n2 = AddNode(n1, "Vendor Management")
        AddAccess(n2)
        n2 = AddNode(n1, "Vendor Opening Balances")
        n2 = AddNode(n1, "Vendor Transactions")
        n3 = AddNode(n2, "Vendor Payments")
        AddAccess(n3)
        n3 = AddNode(n2, "Supplier Invoices")
        AddAccess(n3)
        n3 = AddNode(n2, "Purchase Orders")
        AddAccess(n3)
        n2 = AddNode(n1, "Reports")
        n3 = AddNode(n2, "Vendor Transactions Listing")
        n0.Collapse()
    End Sub

    ''' <summary>
    ''' Every school item sits at most two levels below the root, so no third-level variable is
    ''' needed.
    ''' </summary>
    Private Sub SchoolNode()
        Dim n0 As TreeNode = AddNode(Nothing, "SCHOOL")
        Dim n1, n2 As TreeNode
        n1 = AddNode(n0, "Settings")
        n2 = AddNode(n1, "Entries Definition")
        AddAccess(n2)
        n2 = AddNode(n1, "School Parameters")
        n2 = AddNode(n1, "Grade Management")
        n2 = AddNode(n1, "Invoice and Receipt Settings")
        n2 = AddNode(n1, "Time Table Management")
        n2 = AddNode(n1, "Link School UID with City Council UID")
        n1 = AddNode(n0, "School")
        n2 = AddNode(n1, "Student Management")
        AddAccess(n2)
        n2 = AddNode(n1, "Parent Management")
        AddAccess(n2)
        n2 = AddNode(n1, "Student Scores")
        n2 = AddNode(n1, "Generate Results")
        n2 = AddNode(n1, "Promotions")
        n2 = AddNode(n1, "Post Invoices")
        AddAccess(n2)
        n2 = AddNode(n1, "Post Receipts")
        AddAccess(n2)
        n2 = AddNode(n1, "Generate Prefect List")
        n2 = AddNode(n1, "Graduate / Stop Admission")
        n2 = AddNode(n1, "Attendance List")
        n1 = AddNode(n0, "Processing")
        n2 = AddNode(n1, "Repost Transactions to General Ledger")
        n2 = AddNode(n1, "End Of Year and Promotion Wizard")
        n1 = AddNode(n0, "Reports")
        n2 = AddNode(n1, "List of Students")
        n2 = AddNode(n1, "Print Debtors")
        n2 = AddNode(n1, "Print List of Prefects")
        n0.Collapse()
    End Sub

    Private Sub ChurchNode()
        Dim n0 As TreeNode = AddNode(Nothing, "CHURCH")
        Dim n1, n2, n3 As TreeNode
        n1 = AddNode(n0, "Settings")
        n2 = AddNode(n1, "Entries Definition")
        AddAccess(n2)
        n2 = AddNode(n1, "Church Parameters")
        n2 = AddNode(n1, "Remittance Setup")
        n1 = AddNode(n0, "Records")
        n2 = AddNode(n1, "Member Management")
        AddAccess(n2)
        n2 = AddNode(n1, "Attendance Management")
        AddAccess(n2)
        n2 = AddNode(n1, "Church Programmes")
        AddAccess(n2)
        n2 = AddNode(n1, "Week Activities")
        n1 = AddNode(n0, "Income")
        n2 = AddNode(n1, "Offering")
        AddAccess(n2)
        n2 = AddNode(n1, "Tithe")
        AddAccess(n2)
        n2 = AddNode(n1, "Vows")
        n3 = AddNode(n2, "Make Vow")
        AddAccess(n3)
        n3 = AddNode(n2, "Fulfil Vow")
        AddAccess(n3)
        n2 = AddNode(n1, "Donations")
        AddAccess(n2)
        ' Monthly Remittance builds its own "Enquiries", "Save" and "Delete" children instead of
        ' calling AddAccess, so its children's names differ from the usual three.
        n2 = AddNode(n1, "Monthly Remittance")
        n3 = AddNode(n2, "Enquiries")
        n3 = AddNode(n2, "Save")
        n3 = AddNode(n2, "Delete")
        n1 = AddNode(n0, "Utility")
        n2 = AddNode(n1, "Media Library")
        n2 = AddNode(n1, "SMS")
        n2 = AddNode(n1, "Calculator")
        n0.Collapse()
    End Sub

    ''' <summary>
    ''' The authorisation root has only three leaf children and none of the access children.
    ''' </summary>
    Private Sub AuthNode()
        Dim n0 As TreeNode = AddNode(Nothing, "AUTHORISATION UTILITY")
        Dim n1 As TreeNode
        n1 = AddNode(n0, "Payments")
        n1 = AddNode(n0, "Journal Vouchers")
        n1 = AddNode(n0, "Goods Received Note")
        n0.Collapse()
    End Sub

    ''' <summary>
    ''' Ticking or clearing a box by hand does the same to every box below it.
    ''' </summary>
    Private Sub TreeView1_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterCheck
        ' Setting Checked in code raises AfterCheck with TreeViewAction.Unknown. Returning on that
        ' stops a cascade started by SetChecked or ClearControls from setting off further cascades
        ' for each node it touches.
        If e.Action = TreeViewAction.Unknown Then Exit Sub
        ' Only nodes below the clicked node change; its parent and siblings keep their state.
        SetChecked(e.Node.Nodes, e.Node.Checked)
    End Sub

    ''' <summary>
    ''' Depth first, each node is set before its own children. An empty collection simply ends that
    ''' branch, so leaves stop the recursion.
    ''' </summary>
    Private Sub SetChecked(ByVal Nodes As TreeNodeCollection, ByVal Value As Boolean)
        For Each Node As TreeNode In Nodes
            Node.Checked = Value
            SetChecked(Node.Nodes, Value)
        Next
    End Sub

    Private Sub LoadUsers()
        ' The grid is cleared before the permission test, so a user holding neither the list right
        ' nor the enquiry right sees an empty list rather than stale rows.
        dgvUsers.Rows.Clear()
        ' The method leaves only when both flags differ from 1, so either right alone is enough to
        ' list users.
        If frmParent.SAFlUsersList <> 1 And frmParent.SAFlUsersENQ <> 1 Then Exit Sub
        frmParent.DBIndex = 1
        DBCONN.Cx()
        ' The connection is opened outside the Try, so a failed open reaches the caller's handler.
        ' Once it is open, the Finally closes it whether or not the read succeeds.
        frmParent.Conn.Open()
        Try
            Dim rd As Object = PostVouchers.PostCommand(frmParent.Conn, Nothing, "select * from users where CompanyCode=? order by UserId", frmParent.CoyCode & "").ExecuteReader()
            While rd.Read()
                ' Concatenating with "" turns a null column into an empty string before it goes
                ' into the grid.
                dgvUsers.Rows.Add(rd("UserId") & "", rd("UserName") & "", rd("UserType") & "")
            End While
            rd.Close()
        Finally
            frmParent.Conn.Close()
        End Try
    End Sub

    Private Sub ClearControls()
        ' Putting the form back in add mode also unlocks the id box, which dgvUsers_CellClick
        ' locks.
        VarAction = "ADD"
        txtId.Text = "" : txtName.Text = "" : txtPassword.Text = "" : txtConfirm.Text = ""
        txtId.ReadOnly = False
        cmbUserType.SelectedItem = "User"
        ' Unchecking in code raises AfterCheck with action Unknown, so only SetChecked's own
        ' recursion walks the tree.
        SetChecked(TreeView1.Nodes, False)
    End Sub

    Private Sub dgvUsers_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvUsers.CellClick
        Try
            ' A header cell click gives row index -1, which is ignored.
            If e.RowIndex < 0 Then Exit Sub
            If frmParent.SAFlUsersENQ <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
            End If
            ' Clearing first means no tick left from the previously shown user survives into the
            ' permissions read for this one.
            ClearControls()
            txtId.Text = dgvUsers.Rows(e.RowIndex).Cells("clmUserId").Value & ""
            txtName.Text = dgvUsers.Rows(e.RowIndex).Cells("clmUserName").Value & ""
            cmbUserType.SelectedItem = dgvUsers.Rows(e.RowIndex).Cells("clmUserType").Value & ""
            ' The id is locked because the update, password and delete statements all match on it,
            ' and an edited id would point them at a different row.
            txtId.ReadOnly = True
            VarAction = "MODIFY"
            ' The password is stored encoded and is never shown; a blank entry keeps it.
            RetrivePermissions()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ClearControls()
        txtId.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the user and replaces his Permissions rows with one row per ticked box, all in the
    ''' audit transaction, so a failure leaves the old rows in place.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Adding needs the data-entry right and modifying needs the modification right; any
            ' other VarAction value passes this test.
            If (VarAction = "ADD" And frmParent.SAFlUsersDAT <> 1) Or (VarAction = "MODIFY" And frmParent.SAFlUsersMOD <> 1) Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
            End If
            ' The trimmed id is written back into the box, so the duplicate check, the insert and
            ' every permission row all use the same value.
            txtId.Text = Trim(txtId.Text)
            If txtId.Text = "" Then MsgBox("User Id cannot be blank", MsgBoxStyle.Information, Me.Text) : Exit Sub
            If Trim(txtName.Text) = "" Then MsgBox("User Name cannot be blank", MsgBoxStyle.Information, Me.Text) : Exit Sub
            ' SelectedItem & "" turns Nothing into "", so an empty selection is caught here.
            If cmbUserType.SelectedItem & "" = "" Then MsgBox("Please select the user type", MsgBoxStyle.Information, Me.Text) : Exit Sub
            ' A password is required only for a new user. When modifying, leaving both boxes blank
            ' passes the match check and keeps the stored password.
            If VarAction = "ADD" And txtPassword.Text = "" Then MsgBox("Password cannot be blank", MsgBoxStyle.Information, Me.Text) : Exit Sub
            If txtPassword.Text <> txtConfirm.Text Then MsgBox("Password and Confirm Password do not match", MsgBoxStyle.Information, Me.Text) : Exit Sub

            If VarAction = "ADD" Then
                Dim ErrorInd As Object = "", Msg As Object = ""
                ' The licensed number of users stays in force.
                ValidateRestrictions.UserRegistration(ErrorInd, Msg)
                ' Only "Y" blocks the add; Msg supplies the text shown to the user.
                If ErrorInd = "Y" Then MsgBox(Msg, MsgBoxStyle.Information, Me.Text) : Exit Sub
                frmParent.DBIndex = 1
                DBCONN.Cx()
                frmParent.Conn.Open()
                Dim Found As Object
                Try
                    ' The duplicate check runs on the ordinary connection, which is closed before
                    ' the audit transaction begins, so the check is not part of that transaction.
                    Found = PostVouchers.PostCommand(frmParent.Conn, Nothing, "select count(*) from users where CompanyCode=? and UserId=?", frmParent.CoyCode & "", txtId.Text).ExecuteScalar()
                Finally
                    frmParent.Conn.Close()
                End Try
                ' Val of the count with "" appended gives 0 when the scalar is null, and in that
                ' case the add goes on.
                If Val(Found & "") > 0 Then MsgBox("User Id-> " & txtId.Text & " already exists", MsgBoxStyle.Information, Me.Text) : Exit Sub
            End If

            frmParent.DBIndex = 1
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            ' Everything from here to Commit runs in AudTx, so the user row, the permission rows
            ' and the audit entry are committed together or not at all.
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()
            ' The creation date is written as text: day, abbreviated month name and four-digit
            ' year. The last three values are fixed.
            If VarAction = "ADD" Then
                ' Same nine values, in the same order, as the first user written by frmFirstUse.
                PostVouchers.PostCommand(frmParent.AudConn, frmParent.AudTx, "insert into users values(?,?,?,?,?,?,?,?,?)", frmParent.CoyCode & "", txtId.Text, Trim(txtName.Text), _
                                        frmParent.Crypt(txtPassword.Text), cmbUserType.SelectedItem & "", Format(Now, "dd/MMM/yyyy"), "", "0", "").ExecuteNonQuery()
            Else
                PostVouchers.PostCommand(frmParent.AudConn, frmParent.AudTx, "update users set UserName=?, UserType=? where CompanyCode=? and UserId=?", _
                                        Trim(txtName.Text), cmbUserType.SelectedItem & "", frmParent.CoyCode & "", txtId.Text).ExecuteNonQuery()
                ' The password is re-encoded and stored only when something was typed, so a blank
                ' entry leaves the stored value alone.
                If txtPassword.Text <> "" Then
                    PostVouchers.PostCommand(frmParent.AudConn, frmParent.AudTx, "update users set Passwords=? where CompanyCode=? and UserId=?", _
                                            frmParent.Crypt(txtPassword.Text), frmParent.CoyCode & "", txtId.Text).ExecuteNonQuery()
                End If
            End If
            ' The delete comes before AdminGlPermission writes the new rows, so on a modify any
            ' box left unticked loses its row.
            PostVouchers.PostCommand(frmParent.AudConn, frmParent.AudTx, "delete from Permissions where CompanyCode=? and UserId=?", frmParent.CoyCode & "", txtId.Text).ExecuteNonQuery()
            AdminGlPermission()
            ' The audit text uses the untrimmed name, while the stored name is trimmed.
            AutoVoucherNo.AuditTransaction("Users Management", IIf(VarAction = "ADD", "Created New User", "Modified Existing User"), _
                                           "UserId=" & txtId.Text & "/UserName=" & txtName.Text & "/UserType=" & cmbUserType.SelectedItem)
            ' The confirmation, reload and reset run only after Commit succeeds; a failure before
            ' this point goes to the rollback below.
            frmParent.AudTx.Commit()
            frmParent.AudConn.Close()
            MsgBox("User-> " & txtId.Text & IIf(VarAction = "ADD", " Added", " Modified") & " Successfully", MsgBoxStyle.Information, Me.Text)
            ' LoadUsers opens its own connection, so it must run after AudConn is closed.
            ' ClearControls then returns the form to add mode.
            LoadUsers()
            ClearControls()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' The rollback sits in its own Try because the failure may have come before the audit
            ' connection or transaction was opened; errors from the rollback or close are dropped,
            ' leaving only the first message shown.
            Try
                frmParent.AudTx.Rollback()
                frmParent.AudConn.Close()
            Catch ex1 As Exception
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' One Permissions row for the user in txtId, inside the audit transaction btnSave opened.
    ''' </summary>
    Private Sub AddPermission(ByVal Code As String)
        ' The id is read from txtId when the call runs, so each call must come before
        ' ClearControls empties that box. Code is stored as given in Operations.
        PostVouchers.PostCommand(frmParent.AudConn, frmParent.AudTx, "insert into Permissions(CompanyCode,UserId,Operations) values(?,?,?)", _
                                frmParent.CoyCode & "", txtId.Text, Code).ExecuteNonQuery()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Deleting is allowed by the modification right; no separate delete flag is checked.
            If frmParent.SAFlUsersMOD <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied") : Exit Sub
            End If
            ' "MODIFY" is set only by choosing a row in the grid, so a user id typed by hand
            ' cannot be deleted.
            If VarAction <> "MODIFY" Then MsgBox("Please select the user to delete from the list", MsgBoxStyle.Information, Me.Text) : Exit Sub
            ' UCase on both sides makes the comparison ignore case, and UID & "" treats a missing
            ' login id as "".
            If UCase(txtId.Text) = UCase(frmParent.UID & "") Then MsgBox("You cannot delete the user you are logged in as", MsgBoxStyle.Information, Me.Text) : Exit Sub
            If MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Cancel Then Exit Sub
            frmParent.DBIndex = 1
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()
            ' The permission rows are deleted before the user row, in the same transaction, so a
            ' failure rolls both back and leaves the user whole.
            PostVouchers.PostCommand(frmParent.AudConn, frmParent.AudTx, "delete from Permissions where CompanyCode=? and UserId=?", frmParent.CoyCode & "", txtId.Text).ExecuteNonQuery()
            PostVouchers.PostCommand(frmParent.AudConn, frmParent.AudTx, "delete from users where CompanyCode=? and UserId=?", frmParent.CoyCode & "", txtId.Text).ExecuteNonQuery()
            AutoVoucherNo.AuditTransaction("Users Management", "Deleted Existing User", "UserId=" & txtId.Text & "/UserName=" & txtName.Text)
            frmParent.AudTx.Commit()
            frmParent.AudConn.Close()
            MsgBox("User-> " & txtId.Text & " Deleted Successfully", MsgBoxStyle.Information, Me.Text)
            LoadUsers()
            ClearControls()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Try
                frmParent.AudTx.Rollback()
                frmParent.AudConn.Close()
            Catch ex1 As Exception
            End Try
        End Try
    End Sub
End Class
