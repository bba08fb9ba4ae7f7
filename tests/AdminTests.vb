Imports MultiPurpose

' System administration through frmParent's icons and the System Admin menu (see ProgramFixture).
<Collection("Program")>
Public Class AdminTests

    ''' <summary>
    ''' Clicks the admin icon before reading Forms.frmAdminMenu, so callers get the menu that the
    ''' click has just opened and can call PerformClick on its items.
    ''' </summary>
    Private Shared Function Menu() As frmAdminMenu
        Click(Forms.frmParent.PicAdmin)
        Return Forms.frmAdminMenu
    End Function

    ''' <summary>
    ''' Runs the query on logs/DBAdmin.mdb and keeps only the first column of each row, in the order
    ''' the query returns them, so tests compare against plain arrays. A query with no rows gives an
    ''' empty array. Values fill the query's ? marks in order.
    ''' </summary>
    Private Shared Function Admin(ByVal Sql As String, ByVal ParamArray Values As Object()) As Object()
        Return Rows("logs/DBAdmin.mdb", Sql, Values).Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray()
    End Function

    ''' <summary>
    ''' Matches on the form's Name and needs it to be visible, so a form that exists but is hidden
    ''' does not count as open.
    ''' </summary>
    Private Shared Function IsOpen(ByVal Name As String) As Boolean
        Return Application.OpenForms.Cast(Of Form).Any(Function(f) f.Name = Name AndAlso f.Visible)
    End Function

    ' Statements run in one committed transaction through the program's data layer (seeding what other jobs make);
    ' a statement is SQL text or Stmt(SQL, values for its ? marks).
    Private Shared Sub Post(ByVal Index As Integer, ByVal ParamArray Sql As Object())
        With Forms.frmParent
            ' The order matters here. DBIndex is set before the connection call, and the
            ' transaction is begun on the opened connection before DBTransactions runs, so every
            ' statement below runs on .Conn inside .Tx. Tests pass 1, 2 or 3, depending on which
            ' tables they seed.
            .DBIndex = Index : DBCONN.Cx() : .Conn.Open() : .Tx = .Conn.BeginTransaction : DBCONN.DBTransactions()
            For Each q In Sql
                ' Plain text goes through DBTransQuery. Anything else must be a tuple built by
                ' Stmt, because any other type fails the DirectCast below.
                If TypeOf q Is String Then
                    DBCONN.DBTransQuery(q)
                Else
                    Dim t = DirectCast(q, Tuple(Of String, Object()))
                    ' The tuple's values are handed to NewCommand with the same connection and
                    ' transaction, so parameterised statements commit together with the plain
                    ' ones.
                    DBCONN.NewCommand(t.Item1, .Conn, .Tx, t.Item2).ExecuteNonQuery()
                End If
            Next
            ' Commit is reached only after every statement has run, so an exception from any one
            ' of them leaves the method before anything is committed.
            .Tx.Commit() : .Conn.Close()
        End With
    End Sub

    ''' <summary>
    ''' Wrapping the SQL and its ParamArray values in one tuple lets Post tell a parameterised
    ''' statement from plain SQL text in the same argument list.
    ''' </summary>
    Private Shared Function Stmt(ByVal Sql As String, ByVal ParamArray Values As Object()) As Tuple(Of String, Object())
        Return Tuple.Create(Sql, Values)
    End Function

    ' A stock item with 10 bags in the main store since the first day of the year.
    Private Shared Sub StockItemWithBalance()
        ' The working accounting year fills the year column and builds the date text, for example
        ' 01/Jan/2024 when AcctYear is 2024.
        Dim Y = Forms.frmParent.AcctYear
        ' The item has a bulk factor of 1. The transaction row is voucher OB1 in store main: 10
        ' units debited ('D') under source Opening Balance, which later tests use as the starting
        ' balance for issues and for the year-end carry.
        Post(3, "insert into StockItems(CompanyCode,ItemCode,StockDesc,UnitOfMeasure,AltUnitOfMeasure,BulkRetFactor) values('01','ITM1','Rice bag','Bag','Bag',1)",
                Stmt("insert into StockTransactions values('01',?,'OB1','main','Opening Balance','ITM1',10,?,1,1,0,'D',2)", CStr(Y), "01/Jan/" & Y))
    End Sub

    ' The old password must match; the new one is stored encoded and is the one the next login takes.
    <Fact>
    Public Sub PasswordChangeNeedsTheOldPassword()
        Run(Sub()
                LoggedIn()
                Click(Forms.frmParent.PicPassword)
                Dim f = Forms.frmPassword
                ' The old password is wrong while the new and confirm fields match, so only the
                ' old-password check can refuse this attempt. The new password contains a quote,
                ' which must survive storing and comparing.
                f.txtOldPassword.Text = "wrong" : f.txtNewPassword.Text = "N3w'pw" : f.txtConfirmPassword.Text = "N3w'pw"
                Click(f.btnChange)
                ' Now the old password is right but the confirm field differs, so the second
                ' refusal comes from the match check.
                f.txtOldPassword.Text = AdminPassword : f.txtConfirmPassword.Text = "other"
                Click(f.btnChange)
                ' Each refused attempt adds one message, in the order of the attempts.
                Assert.Equal({"Incorrect Old Password", "New Password and Confirm Password do not match"}, Messages.ToArray())
                ' The users table still holds the encoding of the old password, so neither refused
                ' attempt wrote anything.
                Assert.Equal({Forms.frmParent.Crypt(AdminPassword)}, Admin("select Passwords from users"))
                Messages.Clear()
                f.txtConfirmPassword.Text = "N3w'pw"
                Click(f.btnChange)
                Assert.Equal({"Password Changed Successfully"}, Messages.ToArray())
                ' A successful change hides the password window.
                Assert.False(f.Visible)
                Assert.Equal({Forms.frmParent.Crypt("N3w'pw")}, Admin("select Passwords from users"))
                ' After logging out, the old password must be refused and the new one accepted,
                ' which shows that login reads the stored value.
                Click(Forms.frmParent.PicLogout)
                Messages.Clear()
                Login("Admin", AdminPassword)
                Assert.Equal({"Incorrect User Id or Password"}, Messages.ToArray())
                Messages.Clear()
                Login("Admin", "N3w'pw")
                Assert.Empty(Messages)
                ' PanButtons becomes enabled only on a successful login here, so it confirms that
                ' the new password opened the session.
                Assert.True(Forms.frmParent.PanButtons.Enabled)
            End Sub)
    End Sub

    ' A user's type and ticked permissions are saved, shown again, and govern his next login: a menu item whose
    ' flag he lacks is refused. The demo licence's single user stays in force.
    <Fact>
    Public Sub UserPermissionsAreSavedReloadedAndApplied()
        Run(Sub()
                LoggedIn()
                Menu().mnUsers.PerformClick()
                Dim f = Forms.frmusers
                f.txtId.Text = "clerk" : f.txtName.Text = "Clerk" : f.txtPassword.Text = "pw" : f.txtConfirm.Text = "pw"
                ' A second user is refused by the licence limit of one. The assertion below shows
                ' that only Admin remains in users.
                Click(f.btnSave)
                Assert.Single(Messages)
                Assert.StartsWith("No Of Licensed users for the system is-> 1", Messages(0))
                Messages.Clear()
                Assert.Equal({"Admin"}, Admin("select UserId from users"))

                ' Clicking row 0 loads Admin's record into the fields; the user type combo shows
                ' Admin before it is changed to User.
                Raise(f.dgvUsers, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
                Assert.Equal({"Admin", "Admin"}, {f.txtId.Text, f.cmbUserType.SelectedItem})
                f.cmbUserType.SelectedItem = "User"
                ' Sa is the SYSTEM ADMINISTRATION root, Sa.Nodes(0) is File and Users is File's
                ' first child. The ticked list below confirms that Users' first three children are
                ' Enquiries, Data Entry and Modification, and that File's fourth child is
                ' Auditing.
                Dim Sa = f.TreeView1.Nodes(0), Users = Sa.Nodes(0).Nodes(0)
                ' Parent nodes are ticked too, because each ticked node becomes its own permission
                ' code (SA, SAFl, SAFlUsers).
                For Each n In {Sa, Sa.Nodes(0), Users, Users.Nodes(0), Users.Nodes(1), Users.Nodes(2), Sa.Nodes(0).Nodes(3)}
                    n.Checked = True
                Next
                Click(f.btnSave)
                Assert.Equal({"User-> Admin Modified Successfully"}, Messages.ToArray())
                Messages.Clear()
                ' Seven ticked nodes give seven Permissions rows. The query sorts them
                ' alphabetically, so DAT comes before ENQ and MOD, although the tree order is
                ' Enquiries, Data Entry, Modification.
                Dim Codes = {"SA", "SAFl", "SAFlAuditing", "SAFlUsers", "SAFlUsersDAT", "SAFlUsersENQ", "SAFlUsersMOD"}
                Assert.Equal(Codes, Admin("select Operations from Permissions where UserId='Admin' order by Operations"))
                Assert.Equal({"User"}, Admin("select UserType from users"))

                Raise(f.dgvUsers, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
                Dim Ticked As New List(Of String)
                ' Walk starts as Nothing so that the lambda assigned to it can call itself. It
                ' visits nodes depth first, parent before children, and collects FullPath with the
                ' backslash separator.
                Dim Walk As Action(Of TreeNodeCollection) = Nothing
                Walk = Sub(Nodes)
                           For Each n As TreeNode In Nodes
                               If n.Checked Then Ticked.Add(n.FullPath)
                               Walk(n.Nodes)
                           Next
                       End Sub
                Walk(f.TreeView1.Nodes)
                ' The expected list follows tree order, not code order, so it checks that
                ' reloading ticks exactly the nodes that were saved.
                Assert.Equal({"SYSTEM ADMINISTRATION", "SYSTEM ADMINISTRATION\File", "SYSTEM ADMINISTRATION\File\Users and Permissions",
                              "SYSTEM ADMINISTRATION\File\Users and Permissions\Enquiries", "SYSTEM ADMINISTRATION\File\Users and Permissions\Data Entry",
                              "SYSTEM ADMINISTRATION\File\Users and Permissions\Modification", "SYSTEM ADMINISTRATION\File\Auditing"}, Ticked)
                Assert.Equal("User", f.cmbUserType.SelectedItem)

                Click(Forms.frmParent.PicLogout)
                Messages.Clear()
                Login("Admin", AdminPassword)
                Assert.Empty(Messages)
                With Forms.frmParent
                    ' After logging in again the flags reflect the saved permissions: SA,
                    ' SAFlUsers and SAFlAuditing are 1, while SAFlBaseCur and GL are 0, even
                    ' though Usertype is now User.
                    Assert.Equal({"User", 1, 1, 1, 0, 0}, { .Usertype, .SA, .SAFlUsers, .SAFlAuditing, .SAFlBaseCur, .GL})
                    ' With GL at 0, clicking the GL icon gives the first refusal message. The base
                    ' currency menu item below gives the second.
                    Click(.PicGL)
                End With
                Dim m = Menu()
                m.mnBaseCurrency.PerformClick()
                Assert.Equal({"User not allowed to perform this operation", "User not allowed to perform this operation"}, Messages.ToArray())
                ' The refused item opens no window, while Auditing, which was ticked, does.
                Assert.False(IsOpen("frmBaseCurrency"))
                m.mnAuditing.PerformClick()
                Assert.True(IsOpen("frmAuditing"))
            End Sub)
    End Sub

    ' Ctrl+R copies the business database back from the folder the user picks; only a local database is restored.
    <Fact>
    Public Sub CtrlRRestoresTheLocalDatabaseFromAFolder()
        Run(Sub()
                LoggedIn()
                ' The copy is taken before users is emptied, so the backup still holds the Admin
                ' row that the restore must bring back.
                Dim Backup = IO.Path.Combine(Folder, "backup")
                IO.Directory.CreateDirectory(Backup)
                IO.File.Copy(IO.Path.Combine(Folder, "logs", "DBAdmin.mdb"), IO.Path.Combine(Backup, "DBAdmin.mdb"))
                Post(1, "delete from users")
                ' The handler reaches the FolderBrowserDialog through the dialog's non-public
                ' instance field owner, sets the backup folder as the selected path and closes
                ' with OK.
                Dialogs("DialogForm") = Sub(d)
                                            Dim Browser = DirectCast(d.GetType().GetField("owner", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(d), FolderBrowserDialog)
                                            Browser.SelectedPath = IO.Path.Combine(Folder, "backup")
                                            d.DialogResult = DialogResult.OK
                                        End Sub
                ' With the source set to Network, Ctrl+R is refused and users stays empty, so
                ' nothing was copied.
                Forms.frmParent.DBSource = "Network"
                Raise(Forms.frmParent, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.R))
                Assert.Equal({"You can only restore data from the server only"}, Messages.ToArray())
                Assert.Empty(Admin("select UserId from users"))
                Messages.Clear()
                Forms.frmParent.DBSource = "Local"
                ' Switched to Local, the same key copies the backup over the database, and Admin
                ' reappears in users.
                Raise(Forms.frmParent, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.R))
                Assert.Equal({"Database Restored Successfully"}, Messages.ToArray())
                Assert.Equal({"Admin"}, Admin("select UserId from users"))
            End Sub)
    End Sub

    ' Ctrl+D edits the data source in DBSettings (the password stored encoded); Remote needs SQL Server and
    ' Network a location.
    <Fact>
    Public Sub CtrlDSavesTheDataSource()
        Run(Sub()
                LoggedIn()
                Raise(Forms.frmParent, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.D))
                Dim f = Forms.frmManageDatasource
                ' The window opens on the current settings, Access and Local.
                Assert.Equal({"Access", "Local"}, {f.cmbDBType.SelectedItem, f.cmbDbSource.SelectedItem})
                ' Two saves are each refused for a different reason: Remote is refused for Access,
                ' and Network with a blank server name is refused next. The messages come in that
                ' order.
                f.cmbDbSource.SelectedItem = "Remote"
                Click(f.btnSave)
                f.cmbDbSource.SelectedItem = "Network"
                Click(f.btnSave)
                Assert.Equal({"You cannot select Remote source for Access Database", "Server Name / Location cannot be blank"}, Messages.ToArray())
                Messages.Clear()
                f.txtServerName.Text = "/srv/share/" : f.txtRemUserId.Text = "sa" : f.txtRemPass.Text = "s3cret"
                Click(f.btnSave)
                ' Only the second message is checked for its start; the first is not checked here.
                Assert.Equal(2, Messages.Count)
                Assert.StartsWith("Data source updated successfully", Messages(1))
                Dim r = Rows("logs/DBSystem.mdb", "select DBType, DbSource, ServerNameOrLocation, RemUserId, RemPass from DBSettings").Rows(0)
                ' The settings row stores the type, source, location and user id as typed.
                Assert.Equal({"Access", "Network", "/srv/share/", "sa"}, {r(0), r(1), r(2), r(3)})
                ' RemPass is stored encoded, and frmParent.Decrypt turns it back into the typed
                ' password.
                Assert.NotEqual("s3cret", r(4))
                Assert.Equal("s3cret", Forms.frmParent.Decrypt(r(4)))
            End Sub)
    End Sub

    ' The base currency is picked from the currencies and written to SystemParameters, with an audit entry.
    <Fact>
    Public Sub BaseCurrencyIsSaved()
        Run(Sub()
                LoggedIn()
                Menu().mnBaseCurrency.PerformClick()
                Dim f = Forms.frmBaseCurrency
                ' The list holds only the NGN currency, shown as name, then " = ", then code.
                Assert.Equal({"NAIRA = NGN"}, f.cmbCurrency.Items.Cast(Of Object).ToArray())
                Assert.Equal("NAIRA = NGN", f.cmbCurrency.SelectedItem)
                ' Both the stored parameter and the parent's name are blanked, so the values
                ' checked after saving can only come from this save.
                Post(1, "update SystemParameters set ParamValue='' where FieldName='BaseCurrency'")
                Forms.frmParent.BaseCurrencyName = ""
                Commit(f.cmbCurrency, "NAIRA = NGN")
                Click(f.btnSave)
                Assert.Equal({"Base Currency Updated Successfully"}, Messages.ToArray())
                Assert.Equal({"NGN"}, Admin("select ParamValue from SystemParameters where FieldName='BaseCurrency' and ModuleName='System Admin'"))
                ' The saved item is split: the code NGN goes to BaseCurrencyCode and the text
                ' before " = " goes to BaseCurrencyName.
                Assert.Equal({"NGN", "NAIRA"}, {Forms.frmParent.BaseCurrencyCode, Forms.frmParent.BaseCurrencyName})
                ' Saving also writes an audit row to GlStatement whose memo names the code.
                Assert.Equal({"Currency Code=NGN"}, Admin("select TransMemo from GlStatement where TransSource='Base Currency' and OpMode='Updated Base Currency'"))
            End Sub)
    End Sub

    ' With Stock Issue set to need authorisation, a stock issue waits in StockIssue2 without posting; the
    ' authoriser ticks it and it moves to StockIssue, signed by him, and posts its stock line.
    <Fact>
    Public Sub AuthorisingAPendingStockIssueMovesItLive()
        Run(Sub()
                LoggedIn()
                StockItemWithBalance()
                Menu().mnAuthSetup.PerformClick()
                Dim Setup = Forms.frmAuthorisation
                ' Child 12 of the first node is Stock Issue, as the Authorisations row below
                ' confirms. It is the only node ticked, so exactly one row is expected.
                Setup.TreeView1.Nodes(0).Nodes(12).Checked = True
                Click(Setup.btnUpdate)
                Assert.Equal({"Authorisation Updated Successfully"}, Messages.ToArray())
                Messages.Clear()
                Assert.Equal({"Stock Issue"}, Admin("select Operations from Authorisations"))
                ' Updating also sets the parent's flag, which the stock issue window uses to hold
                ' the voucher back.
                Assert.Equal(1, Forms.frmParent.AuthStockIssue)

                Click(Forms.frmParent.PicInventory)
                Forms.frmInventoryMenu.mnStockIssues.PerformClick()
                Dim Issue = Forms.frmStockIssue
                ' The voucher number is read before saving so it can be matched in the pending and
                ' live tables afterwards.
                Dim Voucher = Issue.txtVoucherNumber.Text
                Issue.txtDescription.Text = "Kitchen use" : Issue.txtIssueTo.Text = "Kitchen"
                Dim Line = Issue.dgvStockIssue.Rows(Issue.dgvStockIssue.Rows.Add())
                ' Cells are filled directly: serial 1, item ITM1, store main, 3 units, no
                ' alternate units, bulk factor 1.
                Line.Cells("clmSN").Value = 1 : Line.Cells("clmStockItem").Value = "ITM1" : Line.Cells("clmLocation").Value = "main"
                Line.Cells("clmUnitQty").Value = 3 : Line.Cells("clmAltUnitQty").Value = 0 : Line.Cells("clmBulkRetFact").Value = 1
                Press(Issue.tbrSave)
                Messages.Clear()
                ' The pending table holds a header row with SerialNo 0 and the line with SerialNo
                ' 1 for this voucher.
                Assert.Equal({0L, 1L}, Admin("select SerialNo from StockIssue2 where VoucherNumber=? order by SerialNo", Voucher))
                Assert.Empty(Admin("select VoucherNumber from StockIssue"))
                ' StockTransactions still holds only the opening balance, so the pending issue has
                ' not moved stock.
                Assert.Equal({"Opening Balance"}, Admin("select TransSource from StockTransactions"))

                Menu().mnAuthTrans.PerformClick()
                Dim f = Forms.frmAuthorisationTrans
                ' The authorisation grid lists the single pending voucher with its source.
                Assert.Equal(1, f.dgvAuthorise.Rows.Count)
                Assert.Equal({Voucher, "Stock Issue"}, {f.dgvAuthorise.Rows(0).Cells("clmVoucherNumber").Value, f.dgvAuthorise.Rows(0).Cells("clmTransSource").Value})
                Click(f.btnAuthorise)
                ' Authorising with no row ticked is refused and leaves the voucher pending.
                Assert.Equal({"You must select at least one Voucher to Authorise"}, Messages.ToArray())
                Messages.Clear()
                f.dgvAuthorise.Rows(0).Cells("clmSelect").Value = True
                Click(f.btnAuthorise)
                Assert.Equal({"Authorisation done Successfully for 1 vouchers"}, Messages.ToArray())
                ' The authorised voucher leaves the grid and the pending table.
                Assert.Equal(0, f.dgvAuthorise.Rows.Count)
                Assert.Empty(Admin("select VoucherNumber from StockIssue2"))
                ' The header row in StockIssue carries the authorising user, Admin.
                Assert.Equal({"Admin"}, Admin("select Authorise from StockIssue where VoucherNumber=? and SerialNo=0", Voucher))
                Assert.Equal({"ITM1 main 3"}, Admin("select StockItem||' '||StockLocations||' '||cast(ItemQty as int) from StockIssue where SerialNo=1"))
                ' The issue posts as a credit of 3 units of ITM1 from main under the voucher
                ' number.
                Assert.Equal({"ITM1 main 3 C"}, Admin("select ItemCode||' '||StockLocations||' '||cast(ItemQty as int)||' '||DebitCredit from StockTransactions where TransSource='Stock Issue' and VoucherNumber=?", Voucher))
            End Sub)
    End Sub

    ' The audit trail lists the day's entries and narrows them by memo; a reversed range is refused.
    <Fact>
    Public Sub AuditTrailSearchesByDateAndMemo()
        Run(Sub()
                LoggedIn()
                Dim m = Menu()
                ' Updating the authorisation setup and saving the base currency each write one
                ' audit entry for today. These are the two rows the trail lists.
                m.mnAuthSetup.PerformClick()
                Click(Forms.frmAuthorisation.btnUpdate)
                m.mnBaseCurrency.PerformClick()
                Click(Forms.frmBaseCurrency.btnSave)
                Messages.Clear()
                m.mnAuditing.PerformClick()
                Dim f = Forms.frmAuditing
                ' Shown skips the grid's new-row placeholder and returns each row's TransSource.
                Dim Shown = Function() f.dgvAudit.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("clmTransSource").Value)).ToArray()
                Assert.Equal({"Authorisation Setup", "Base Currency"}, Shown())
                ' The lower-case search text still matches the memo Currency Code=NGN, so the memo
                ' search ignores case and narrows the list to the base currency entry.
                f.txtMemo.Text = "currency code"
                Click(f.btnSearch)
                Assert.Equal({"Base Currency"}, Shown())
                Assert.Equal("Admin", f.dgvAudit.Rows(0).Cells("clmUserId").Value)
                ' Moving the start date one day past the end date is refused with a message.
                f.dtpStartDate.Value = f.dtpEndDate.Value.AddDays(1)
                Click(f.btnSearch)
                Assert.Equal({"End Date must not be lower than Start Date"}, Messages.ToArray())
                ' The start is set from the unchanged end first, then the end moves back. For an
                ' end date D the range becomes D-3 to D-1, which excludes today's entries, so the
                ' grid comes back empty.
                f.dtpStartDate.Value = f.dtpEndDate.Value.AddDays(-3) : f.dtpEndDate.Value = f.dtpEndDate.Value.AddDays(-1)
                Click(f.btnSearch)
                Assert.Empty(Shown())
            End Sub)
    End Sub

    ' An entry is added, listed, modified and deleted; its code is unique (Jet compares without case), the demo
    ' plan keeps one currency and one store, and the base currency stays.
    <Fact>
    Public Sub EntriesDefinitionAddsEntriesWithinTheRules()
        Run(Sub()
                LoggedIn()
                Menu().mnEntriesDef.PerformClick()
                Dim f = Forms.frmEntriesDefinition
                Dim Codes = Function() f.dgvEntries.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("clmCode").Value)).ToArray()
                ' Choosing an entry type lists only that type's entries, and there are no Item
                ' Group entries yet.
                f.cmbEntryType.SelectedItem = "Item Group"
                Assert.Empty(Codes())
                ' Extra1 is stored as ExtraInfo1, as the query below shows with 1000.
                f.txtCode.Text = "BEV" : f.txtDescription.Text = "Beverages" : f.txtExtra1.Text = "1000"
                Click(f.btnSave)
                Assert.Equal({"Item Group with Code-> BEV Added Successfully"}, Messages.ToArray())
                Assert.Equal({"BEV"}, Codes())
                Assert.Equal({"Beverages 1000"}, Admin("select Description||' '||ExtraInfo1 from Entries where EntryType='Item Group' and EntryCode='BEV'"))
                Messages.Clear()
                ' bev differs from BEV only in case. It is refused as a duplicate, and the message
                ' echoes the code as typed.
                f.txtCode.Text = "bev" : f.txtDescription.Text = "Drinks"
                Click(f.btnSave)
                ' A second currency and a second store are both refused, each with its own
                ' message.
                f.cmbEntryType.SelectedItem = "Currency"
                f.txtCode.Text = "USD" : f.txtDescription.Text = "DOLLAR"
                Click(f.btnSave)
                f.cmbEntryType.SelectedItem = "Stock Locations"
                f.txtCode.Text = "WH2" : f.txtDescription.Text = "Warehouse 2"
                Click(f.btnSave)
                Assert.Equal(3, Messages.Count)
                Assert.Equal("Code-> bev already exists for Item Group", Messages(0))
                Assert.StartsWith("The multi currency feature is not enabled for this plan", Messages(1))
                Assert.Equal("Maximum number of locations allowed in the system for the PLAN purchased is one(1)", Messages(2))
                ' Sorted by EntryType, the table shows that NGN and main already existed and that
                ' only BEV was added.
                Assert.Equal({"Currency NGN", "Item Group BEV", "Stock Locations main"}, Admin("select EntryType||' '||EntryCode from Entries order by EntryType"))
                Messages.Clear()
                f.cmbEntryType.SelectedItem = "Currency"
                ' Row 0 of the Currency list is NGN, the base currency, so deleting it is refused.
                Raise(f.dgvEntries, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
                Click(f.btnDelete)
                Assert.Equal({"The base currency cannot be deleted"}, Messages.ToArray())
                Messages.Clear()
                f.cmbEntryType.SelectedItem = "Item Group"
                Raise(f.dgvEntries, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
                ' The row loaded by the click makes this save a modification of BEV, not a new
                ' entry.
                f.txtDescription.Text = "Drinks"
                Click(f.btnSave)
                Assert.Equal({"Drinks"}, Admin("select Description from Entries where EntryType='Item Group' and EntryCode='BEV'"))
                Raise(f.dgvEntries, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
                ' The confirmation question is recorded among the messages, and the delete then
                ' goes through, removing BEV from both the grid and the table.
                Click(f.btnDelete)
                Assert.Equal({"Item Group with Code-> BEV Modified Successfully", "Are you sure you want to delete the Record", "Item Group with Code-> BEV Deleted Successfully"}, Messages.ToArray())
                Assert.Empty(Codes())
                Assert.Empty(Admin("select EntryCode from Entries where EntryType='Item Group'"))
            End Sub)
    End Sub

    ' From a list: "New" in the stock item's group list adds the group in the entries window, and the list selects it.
    <Fact>
    Public Sub NewInAListAddsTheEntryAndSelectsIt()
        Run(Sub()
                LoggedIn()
                Click(Forms.frmParent.PicInventory)
                Forms.frmInventoryMenu.mnStockItem.PerformClick()
                ' The handler checks that the entries window opens with Item Group already chosen
                ' and the type combo disabled. It then adds GRN1 and saves.
                Dialogs("frmEntriesDefinition") = Sub(d)
                                                      Dim e = DirectCast(d, frmEntriesDefinition)
                                                      Assert.Equal({"Item Group", False}, {e.cmbEntryType.SelectedItem, e.cmbEntryType.Enabled})
                                                      e.txtCode.Text = "GRN1" : e.txtDescription.Text = "Grains"
                                                      Click(e.btnSave)
                                                  End Sub
                Dim Item = Forms.frmStockItem
                ' Choosing the New value and raising the commit event opens the entries window.
                ' Once that window has saved, the list refreshes and selects the new code.
                Item.cmbItemGroup.SelectedValue = "New"
                Raise(Item.cmbItemGroup, "OnSelectionChangeCommitted", EventArgs.Empty)
                Assert.Equal({"Item Group with Code-> GRN1 Added Successfully"}, Messages.ToArray())
                Assert.Equal("GRN1", Item.cmbItemGroup.SelectedValue)
                Assert.Equal({"Grains"}, Admin("select Description from Entries where EntryType='Item Group'"))
            End Sub)
    End Sub

    ' Module parameters are edited in the grid, saved and shown again; a numeric parameter refuses text.
    <Fact>
    Public Sub SystemParametersAreSavedAndShownAgain()
        Run(Sub()
                LoggedIn()
                Click(Forms.frmParent.PicInventory)
                Forms.frmInventoryMenu.mnParameters.PerformClick()
                Dim f = Forms.frmSystemParameters
                ' Row finds a grid row by its field name. First throws if that parameter is not
                ' listed.
                Dim Row = Function(Name As String) f.dgvParameters.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("clmFieldName").Value) = Name)
                Row("GRNPrefix").Cells("clmValue").Value = "GR-"
                Row("StockValueMethod").Cells("clmValue").Value = "FIFO"
                Dim Last = Row("LastGRNNumber")
                ' The current cell is moved to the value being checked before the row validation
                ' is raised for that row.
                f.dgvParameters.CurrentCell = Last.Cells("clmValue")
                Last.Cells("clmValue").Value = "abc"
                Dim Check As New DataGridViewCellCancelEventArgs(1, Last.Index)
                Raise(f.dgvParameters, "OnRowValidating", Check)
                ' The non-numeric value cancels the validation and shows one message.
                Assert.True(Check.Cancel)
                Assert.Equal({"The value to be entered must be numeric"}, Messages.ToArray())
                Messages.Clear()
                Last.Cells("clmValue").Value = "7"
                Press(f.tbrSave)
                Assert.Equal({"Inventory Parameters Updated Successfully"}, Messages.ToArray())
                ' Sorted by FieldName the order is GRNPrefix, LastGRNNumber, StockValueMethod, so
                ' the values read GR-, 7, FIFO.
                Assert.Equal({"GR-", "7", "FIFO"}, Admin("select ParamValue from SystemParameters where ModuleName='Inventory' and FieldName in ('GRNPrefix','LastGRNNumber','StockValueMethod') order by FieldName"))
                Forms.frmInventoryMenu.mnParameters.PerformClick()
                ' Row's lambda reads the variable f, so reassigning f to the reopened window makes
                ' Row search the new grid.
                f = Forms.frmSystemParameters
                Assert.Equal({"GR-", "FIFO"}, {Row("GRNPrefix").Cells("clmValue").Value, Row("StockValueMethod").Cells("clmValue").Value})
            End Sub)
    End Sub

    ' The sync credentials are saved (committed) as the single settings row and shown again.
    <Fact>
    Public Sub SyncSetupIsSavedAndShownAgain()
        Run(Sub()
                LoggedIn()
                Dim m = Menu()
                m.mnSetupSync.PerformClick()
                Dim f = Forms.frmSetupSync
                ' The other fields are filled but Client ID is left blank, which alone refuses the
                ' save.
                f.txtDbPass.Text = "pw" : f.cmbServer.SelectedItem = "SERVER 2"
                Click(f.btnSave)
                Assert.Equal({"Client ID cannot be blank"}, Messages.ToArray())
                Messages.Clear()
                f.txtClientID.Text = "CL-01" : f.chkShowBackground.Checked = True
                Click(f.btnSave)
                f.txtClientID.Text = "CL-02"
                ' A second save with a new client id replaces the settings row instead of adding
                ' one, as the single row below shows.
                Click(f.btnSave)
                Assert.Equal({"Remote DB Parameters updated successfully", "Remote DB Parameters updated successfully"}, Messages.ToArray())
                ' The ticked background box is stored as Yes.
                Assert.Equal({"CL-02 pw SERVER 2 Yes"}, Admin("select ClientID||' '||ClientPassword||' '||ServerName||' '||ShowBackground from FlexSyncTblSettings"))
                f.Close()
                m.mnSetupSync.PerformClick()
                f = Forms.frmSetupSync
                ' The reopened window reads the stored row back, including the password and the
                ' ticked box.
                Assert.Equal({"CL-02", "pw", "SERVER 2", True}, {f.txtClientID.Text, f.txtDbPass.Text, f.cmbServer.SelectedItem, f.chkShowBackground.Checked})
            End Sub)
    End Sub

    ' A company without periods is sent to period definition from a module icon; the default 12 months, edited
    ' in the grid, become the accounting year.
    <Fact>
    Public Sub PeriodsAreDefinedWhenAModuleFindsNone()
        Run(Sub()
                Started()
                ' PeriodDefinition is emptied before login, so the login finds no periods and the
                ' year holds the text yyyy.
                Rows("logs/DBAdmin.mdb", "delete from PeriodDefinition")
                Login("Admin", AdminPassword)
                Assert.Equal("yyyy", Forms.frmParent.AcctYear)
                Click(Forms.frmParent.PicInventory)
                Assert.Single(Messages)
                ' The module icon refuses Inventory and opens period definition instead.
                Assert.StartsWith("You cannot access Inventory Module because you have not set Accounting Periods", Messages(0))
                Messages.Clear()
                Dim f = Forms.frmPeriodDefinition
                Assert.True(f.Visible)
                Commit(f.cmbPeriodType, "12 Months")
                ' Each value is checked when the field loses focus. The two-digit year is refused;
                ' 2024 has no stored rows, so the system default periods are loaded.
                f.txtYear.Text = "24"
                Raise(f.txtYear, "OnLostFocus", EventArgs.Empty)
                f.txtYear.Text = "2024"
                Raise(f.txtYear, "OnLostFocus", EventArgs.Empty)
                Assert.Equal({"The accounting year must be 4 digits", "Records not found for Account Year-> 2024. Load System Default"}, Messages.ToArray())
                Messages.Clear()
                Assert.Equal(12, f.dgvPeriods.Rows.Count)
                ' Row 1 is February, which ends on the 29th because 2024 is a leap year. Appending
                ' "" turns empty cell values into text.
                Assert.Equal({"2", "February", "01/Feb/2024", "29/Feb/2024"}, f.dgvPeriods.Rows(1).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value & "").ToArray())
                ' Clicking December's row loads it for editing. Its description and end date
                ' change, btnGridUpdate writes them back to the grid, and btnUpdate stores all 12
                ' periods.
                f.dgvPeriods.CurrentCell = f.dgvPeriods.Rows(11).Cells(0)
                Raise(f.dgvPeriods, "OnCellContentClick", New DataGridViewCellEventArgs(0, 11))
                f.txtDescription.Text = "December and close"
                f.dtpEndDate.Value = #12/30/2024#
                Click(f.btnGridUpdate)
                Click(f.btnUpdate)
                Assert.Equal({"Periods Dates Defined Successfully"}, Messages.ToArray())
                Assert.Equal(12L, Admin("select count(*) from PeriodDefinition where AcctYear='2024'")(0))
                Dim Dec = Rows("logs/DBAdmin.mdb", "select Description, PeriodStart, PeriodEnd from PeriodDefinition where PeriodNo=12").Rows(0)
                ' December keeps its start of 1 December and ends on the edited 30 December.
                Assert.Equal({"December and close", #12/1/2024#, #12/30/2024#}, {Dec(0), CDate(Dec(1)).Date, CDate(Dec(2)).Date})
                With Forms.frmParent
                    Assert.Equal({"2024", "2024"}, { .AcctYear, .lblyear.Text})
                    ' The year's dates run from the first period's start to the last period's end,
                    ' so the year now closes on 30 December.
                    Assert.Equal({#1/1/2024#, #12/30/2024#}, {CDate(.StartYearDate).Date, CDate(.EndYearDate).Date})
                    Messages.Clear()
                    Click(.PicInventory)
                End With
                ' With periods defined, the Inventory icon opens its menu without a message.
                Assert.Empty(Messages)
                Assert.True(Forms.frmInventoryMenu.Visible)
            End Sub)
    End Sub

    ' The year-end wizard defines next year's periods from this year's and carries each item's closing balance
    ' per store; run again, it keeps the periods and replaces the balances.
    <Fact>
    Public Sub NewYearWizardPreparesTheNextYear()
        Run(Sub()
                LoggedIn()
                StockItemWithBalance()
                Dim Y = CInt(Forms.frmParent.AcctYear)
                ' An issue of 4 units on 2 January leaves 10 - 4 = 6 in main, which is the balance
                ' expected to be carried.
                Post(3, Stmt("insert into StockTransactions values('01',?,'IS1','main','Stock Issue','ITM1',4,?,1,1,0,'C',2)", CStr(Y), "02/Jan/" & Y))
                Click(Forms.frmParent.PicInventory)
                Forms.frmInventoryMenu.mnEndOfYearWizard.PerformClick()
                Dim f = Forms.frmNewYearWizard
                ' Both steps are ticked when the wizard opens.
                Assert.True(f.chkPeriods.Checked And f.chkStock.Checked)
                Click(f.btnRun)
                ' The first message is the confirmation question and the second is the summary,
                ' which counts one carried balance.
                Assert.Equal({"Run the end of year wizard for " & Y & "?", "The periods of " & (Y + 1) & " have been defined." & vbCrLf & "1 stock balances have been carried to " & (Y + 1) & "." & vbCrLf &
                              "Click the accounting year on the main window to change to " & (Y + 1) & "."}, Messages.ToArray())
                Dim Periods = Rows("logs/DBAdmin.mdb", "select PeriodStart, PeriodEnd from PeriodDefinition where AcctYear=? order by PeriodNo", (Y + 1).ToString())
                Assert.Equal(12, Periods.Rows.Count)
                ' February's end is computed with DaysInMonth, so the expected date holds in leap
                ' and common years alike.
                Assert.Equal({New Date(Y + 1, 1, 1), New Date(Y + 1, 2, Date.DaysInMonth(Y + 1, 2)), New Date(Y + 1, 12, 31)},
                             {CDate(Periods.Rows(0)(0)).Date, CDate(Periods.Rows(1)(1)).Date, CDate(Periods.Rows(11)(1)).Date})
                Dim Carried = "select ItemCode||' '||StockLocations||' '||cast(ItemQty as int)||' '||DebitCredit from StockTransactions where AcctYear=? and TransSource='Opening Balance'"
                Assert.Equal({"ITM1 main 6 D"}, Admin(Carried, (Y + 1).ToString()))
                Messages.Clear()
                ' A further issue of 1 unit brings the balance to 5. Running again keeps the 12
                ' periods and replaces the carried row, leaving one row of 5, not two rows.
                Post(3, Stmt("insert into StockTransactions values('01',?,'IS2','main','Stock Issue','ITM1',1,?,1,1,0,'C',2)", CStr(Y), "03/Jan/" & Y))
                Click(f.btnRun)
                ' On a second run the summary is again the second message and now reports the
                ' periods as kept.
                Assert.StartsWith("The periods of " & (Y + 1) & " were already defined and are kept.", Messages(1))
                Assert.Equal(12L, Admin("select count(*) from PeriodDefinition where AcctYear=?", (Y + 1).ToString())(0))
                Assert.Equal({"ITM1 main 5 D"}, Admin(Carried, (Y + 1).ToString()))
            End Sub)
    End Sub

    ' The year label changes the working year to one of the defined years; an earlier year takes the
    ' previous-year restrictions, and each change is audited.
    <Fact>
    Public Sub AccountYearChangeLoadsTheYearAndItsRestrictions()
        Run(Sub()
                LoggedIn()
                Dim Y = CInt(Forms.frmParent.AcctYear)
                Click(Forms.frmParent.PicInventory)
                Forms.frmInventoryMenu.mnEndOfYearWizard.PerformClick()
                ' The stock step is turned off so that the run only defines next year's periods,
                ' which makes that year available to choose.
                Forms.frmNewYearWizard.chkStock.Checked = False
                Click(Forms.frmNewYearWizard.btnRun)
                Messages.Clear()
                Dim Target = (Y + 1).ToString()
                ' The handler reads Target when the window appears, so changing Target below makes
                ' the same handler pick the earlier year on the second change.
                Dialogs("frmAccountYear") = Sub(d)
                                                Dim a = DirectCast(d, frmAccountYear)
                                                a.cmbYear.SelectedValue = Target
                                                Click(a.btnUpdate)
                                            End Sub
                With Forms.frmParent
                    Click(.lblyear)
                    Assert.Single(Messages)
                    Assert.StartsWith("Do you want to change the Accounting Year from " & Y, Messages(0))
                    ' Changing the year closes the open Inventory menu.
                    Assert.False(Forms.frmInventoryMenu.Visible)
                    Assert.Equal({(Y + 1).ToString(), (Y + 1).ToString()}, { .AcctYear, .lblyear.Text})
                    Assert.Equal({New Date(Y + 1, 1, 1), New Date(Y + 1, 12, 31)}, {CDate(.StartYearDate).Date, CDate(.EndYearDate).Date})
                    ' In the next year SAFlUsersDAT is 1.
                    Assert.Equal(1, .SAFlUsersDAT)
                    Forms.frmAccountYear = Nothing ' a new window for the next change: the fixture answers a window once
                    Target = Y.ToString()
                    Click(.lblyear)
                    Assert.Equal({Y.ToString(), New Date(Y, 12, 31)}, { .AcctYear, CDate(.EndYearDate).Date})
                    ' Back in the earlier year, SAFlUsersDAT and GLTrJvDAT drop to 0 while
                    ' SAFlUsers stays 1.
                    Assert.Equal({0, 0, 1}, {CInt(.SAFlUsersDAT), CInt(.GLTrJvDAT), CInt(.SAFlUsers)})
                End With
                ' Each change writes an audit memo with the year joined directly to the text.
                ' Ordered by OpDate, the memos show both changes.
                Assert.Equal({"Changed Account Year to" & (Y + 1), "Changed Account Year to" & Y}, Admin("select TransMemo from GlStatement where TransSource='Accounting Year' order by OpDate"))
            End Sub)
    End Sub

    ' The chosen theme is kept in DBSettings and paints the windows.
    <Fact>
    Public Sub ThemeIsSavedAndApplied()
        Run(Sub()
                LoggedIn()
                Click(Forms.frmParent.PicThemes)
                Dim f = Forms.frmThemes
                ' The theme list opens on Blue.
                Assert.Equal("Blue", f.cmbTheme.SelectedItem)
                f.cmbTheme.SelectedItem = "Green"
                Click(f.btnApply)
                Assert.Equal({"Theme Changed Successfully"}, Messages.ToArray())
                ' Applying Green writes it to DBSettings in DBSystem.mdb.
                Assert.Equal({"Green"}, Rows("logs/DBSystem.mdb", "select SystemTheme from DBSettings").Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray())
                Assert.Equal("Green", Forms.frmParent.SystemTemplate)
                ' The parent's template becomes Green, and the theme window's combo is repainted
                ' DarkSeaGreen.
                Assert.Equal(Drawing.Color.DarkSeaGreen, f.cmbTheme.BackColor)
            End Sub)
    End Sub

    ' For an invoice: with Invoice set to need authorisation, an invoice from the ARP menu's sales window
    ' waits in Invoices2 without posting; authorised, it moves to Invoices and posts receivables (ARP parameter)
    ' against the sales account (POS parameter POSSalesGLAccount).
    <Fact>
    Public Sub AuthorisingAPendingInvoicePostsReceivablesAgainstSales()
        Run(Sub()
                LoggedIn()
                ' The seed adds item group GEN with 1301 in its first extra field, subgroup GEN
                ' and salesman SM1, all of which the invoice window can then offer.
                Rows("logs/DBAdmin.mdb", "insert into Entries values('01','Item Group','GEN','General','1301','',''),('01','Item SubGroup','GEN','General','','',''),('01','Sales Man','SM1','Sola','','','')")
                ' Item A001 sells at 100 a pack and costs 60.
                Rows("logs/DBAdmin.mdb", "insert into StockItems(CompanyCode,ItemCode,StockDesc,ItemType,ItemGroup,ItemSubGroup,UnitOfMeasure,AltUnitOfMeasure,BulkRetFactor,UnitPrice,AltUnitPrice,UnitCostPrice,AltUnitCostPrice,UnitPrice2) " &
                                         "values('01','A001','Apple Juice','Merchandise','GEN','GEN','PACK','',1,100,0,60,0,0)")
                ' The customer row lists 18 values and 17 blanks are appended, 35 in all. The
                ' insert builds one ? mark per value.
                Dim Cust As New List(Of Object) From {"01", "C1", "", "Okafor", "Ada", "", Now.Date, "", "", "", "", "", "", Now.Date, "", "", "", "NGN"}
                Cust.AddRange(Enumerable.Repeat(Of Object)("", 17))
                Rows("logs/DBAdmin.mdb", "insert into Customers values(" & String.Join(",", Cust.Select(Function(x) "?")) & ")", Cust.ToArray())
                ' The receivables account 1201 and the sales account 4001 set here are the
                ' accounts expected in the GL postings below.
                Rows("logs/DBAdmin.mdb", "update SystemParameters set ParamValue='1201' where FieldName='ReceivablesAccount'")
                Rows("logs/DBAdmin.mdb", "update SystemParameters set ParamValue='4001' where FieldName='POSSalesGLAccount'")
                Menu().mnAuthSetup.PerformClick()
                ' Child 6 of the first node is Invoice, as the Authorisations row below confirms.
                Forms.frmAuthorisation.TreeView1.Nodes(0).Nodes(6).Checked = True
                Click(Forms.frmAuthorisation.btnUpdate)
                Messages.Clear()
                Assert.Equal({"Invoice"}, Admin("select Operations from Authorisations"))
                Assert.Equal(1, Forms.frmParent.AuthInvoices)

                ' The invoice as ARPTests enters one: the item picked in the grid (frmChooseItemQty asks the quantity).
                Click(Forms.frmParent.PicActRecPay)
                Forms.frmARPMenu.mnInvoices.PerformClick()
                Dim s = Forms.frmSales
                Dim g = s.dgvSales
                g.Focus()
                Dim Line = g.Rows(g.Rows.Add())
                g.CurrentCell = Line.Cells("clmStockItem")
                ' Editing the stock item cell yields its ComboBox editing control. If that control
                ' has no list yet, it gets the column's data source so that A001 can be selected
                ' by value.
                g.BeginEdit(True)
                Dim Box = DirectCast(g.EditingControl, ComboBox)
                If Box.DataSource Is Nothing Then Box.DataSource = s.clmStockItem.DataSource : Box.DisplayMember = "StockDesc" : Box.ValueMember = "ItemCode"
                ' The quantity window answers 3, so the line is 3 x 100 = 300.
                Dialogs("frmChooseItemQty") = Sub(d)
                                                  DirectCast(d, frmChooseItemQty).txtUnitQty.Text = "3"
                                                  Click(DirectCast(d, frmChooseItemQty).btnOK)
                                              End Sub
                ' Pick focuses the combo, sets the value and raises the commit event, which is the
                ' path a user's choice takes.
                Dim Pick = Sub(c As ComboBox, v As String)
                               c.Focus() : c.SelectedValue = v : Raise(c, "OnSelectionChangeCommitted", EventArgs.Empty)
                           End Sub
                Pick(Box, "A001")
                g.EndEdit()
                Line.Cells("clmStockItem").Value = "A001" : Line.Cells("clmLocation").Value = "main"
                ' Raising row validation on the filled line lets the window check it before the
                ' header fields are chosen.
                Raise(g, "OnRowValidating", New DataGridViewCellCancelEventArgs(1, Line.Index))
                Pick(s.cmbCustomer, "C1")
                Pick(s.cmbSalesMan, "SM1")
                s.txtDescription.Focus() : s.txtDescription.Text = "Juice"
                ' The total is copied from the net value so the two agree when the invoice is
                ' saved.
                s.txtTotalSalesValue.Focus() : s.txtTotalSalesValue.Text = s.txtNetSalesValue.Text
                Press(s.tbrSave)
                Assert.Equal({"Invoice with Invoice Number-> INV1 Added Successfully"}, Messages.ToArray())
                Messages.Clear()
                Assert.Equal({"0 300 ", "1 300 A001"}, Admin("select SerialNo||' '||cast(coalesce(TotalInvoiceAmount,ItemAmount) as int)||' '||coalesce(StockItem,'') from Invoices2 where VoucherNumber='INV1' order by SerialNo"))
                Assert.Empty(Admin("select VoucherNumber from Invoices"))
                ' No GL rows exist for INV1 while it is pending.
                Assert.Empty(Admin("select AccountNumber from GLTransactions where VoucherNo='INV1'"))

                Menu().mnAuthTrans.PerformClick()
                Dim f = Forms.frmAuthorisationTrans
                Assert.Equal({"INV1", "Invoice"}, {f.dgvAuthorise.Rows(0).Cells("clmVoucherNumber").Value, f.dgvAuthorise.Rows(0).Cells("clmTransSource").Value})
                f.dgvAuthorise.Rows(0).Cells("clmSelect").Value = True
                Click(f.btnAuthorise)
                Assert.Equal({"Authorisation done Successfully for 1 vouchers"}, Messages.ToArray())
                ' Sorting DebitCredit in descending order puts D before C: 1201 is debited 300 and
                ' 4001 credited 300.
                Assert.Equal({"1201 D 300", "4001 C 300"}, Admin("select AccountNumber||' '||DebitCredit||' '||cast(TransAmount as int) from GLTransactions where VoucherNo='INV1' order by DebitCredit desc"))
                Assert.Empty(Admin("select VoucherNumber from Invoices2"))
                ' The header has Authorise and CustomerCode set and shows Admin C1. On the line
                ' the first expression is null, so the coalesce falls back to the item and its
                ' quantity.
                Assert.Equal({"0 Admin C1", "1 A001 3"}, Admin("select SerialNo||' '||coalesce(Authorise||' '||CustomerCode,StockItem||' '||cast(ItemQty as int)) from Invoices where VoucherNumber='INV1' order by SerialNo"))
                ' Authorising also debits customer C1 with 300.
                Assert.Equal({"C1 D 300"}, Admin("select CustomerNo||' '||DebitCredit||' '||cast(TransAmount as int) from CustomerTransactions where VoucherNumber='INV1' and TransSource='Invoice'"))
            End Sub)
    End Sub

    ' With an account list: the account chosen is saved as its code, whatever its name holds, and shown again.
    <Fact>
    Public Sub AccountParameterIsSavedAsTheAccountCode()
        Run(Sub()
                LoggedIn()
                ' The account's name itself contains " = ", the same separator the list uses
                ' between name and code.
                Post(2, "insert into GLAccounts values('01','6100','Depreciation = Plant','','NGN','Expenses','N')")
                Click(Forms.frmParent.PicFA)
                Forms.frmFAMenu.mnParameters.PerformClick()
                Dim f = Forms.frmSystemParameters
                Dim Row = Function(Name As String) f.dgvParameters.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("clmFieldName").Value) = Name)
                ' The cell takes the list's display text. Only the code 6100 is stored, even
                ' though the name contains the separator.
                Row("DepreciationAccount").Cells("clmValue").Value = "Depreciation = Plant = 6100"
                Press(f.tbrSave)
                Assert.Equal({"FA Parameters Updated Successfully"}, Messages.ToArray())
                Assert.Equal({"6100"}, Admin("select ParamValue from SystemParameters where ModuleName='FA' and FieldName='DepreciationAccount'"))
                Forms.frmFAMenu.mnParameters.PerformClick()
                f = Forms.frmSystemParameters
                ' Reopening shows the full display text again for the stored code. Row reads the
                ' reassigned f, so it searches the new grid.
                Assert.Equal("Depreciation = Plant = 6100", Row("DepreciationAccount").Cells("clmValue").Value)
            End Sub)
    End Sub

End Class
