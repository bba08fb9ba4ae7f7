Imports MultiPurpose

''' <summary>
''' These xUnit tests drive the program through its own windows. The collection turns off parallel
''' runs, so the tests run one at a time against shared program state. Each test runs its steps
''' inside Run. Set-up comes from FirstStart, Started or LoggedIn. The results are checked through
''' frmParent and frmLogin, through Rows queries on the Access files under logs, and through
''' Messages. Replies holds the queued answers to prompts.
''' </summary>
<CollectionDefinition("Program", DisableParallelization:=True)>
Public Class ProgramCollection
End Class

' MultiPurpose's start-up through its own windows (see ProgramFixture).
<Collection("Program")>
Public Class StartupTests

    ' First use with Access and Local creates the databases and seeds the settings, the Admin user, the
    ' currency, the main store, the parameters and the periods of the year.
    <Fact>
    Public Sub FirstUseCreatesAndSeedsTheDatabases()
        Run(Sub()
                FirstStart()
                ' DBSystem.mdb must hold exactly one settings row, with the database type and
                ' source that first use chose.
                Dim Settings = Rows("logs/DBSystem.mdb", "select DBType, DbSource from DBSettings")
                Assert.Equal(1, Settings.Rows.Count)
                Assert.Equal({"Access", "Local"}, Settings.Rows(0).ItemArray)
                Dim Users = Rows("logs/DBAdmin.mdb", "select CompanyCode, UserId, UserType, Passwords from users")
                Assert.Equal(1, Users.Rows.Count)
                ' The stored password must equal frmParent.Crypt of the admin password, so
                ' changing Crypt breaks this check; the next assertion adds that the password is
                ' not stored as typed.
                Assert.Equal({"01", "Admin", "Admin", Forms.frmParent.Crypt(AdminPassword)}, Users.Rows(0).ItemArray)
                Assert.NotEqual(AdminPassword, Users.Rows(0)("Passwords"))
                ' Each Entries row is joined into one string with spaces, and the rows are ordered
                ' by EntryType, so Currency comes before Stock Locations; the store row ends in a
                ' space because its last field adds no text.
                Assert.Equal({"Currency NGN NAIRA Kobo", "Stock Locations main MAIN STORE "},
                             Rows("logs/DBAdmin.mdb", "select EntryType||' '||EntryCode||' '||Description||' '||ExtraInfo1 from Entries order by EntryType").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
                Assert.Equal("NGN", Rows("logs/DBAdmin.mdb", "select ParamValue from SystemParameters where FieldName='BaseCurrency'").Rows(0)(0))
                ' Only a minimum of five distinct module names is required, so adding modules
                ' keeps this passing.
                Assert.True(Rows("logs/DBAdmin.mdb", "select distinct ModuleName from SystemParameters").Rows.Count >= 5)
                Dim Update = Rows("logs/DBAdmin.mdb", "select * from AutoUpdate").Rows(0)
                Assert.Equal({#3/6/2015#, "Main Modules"}, {CDate(Update(0)), Update(1)})
                ' The year is passed as text from Now.Year; the twelve periods must span 1 January
                ' to 31 December of that year.
                Dim Periods = Rows("logs/DBAdmin.mdb", "select PeriodNo, PeriodStart, PeriodEnd from PeriodDefinition where CompanyCode='01' and AcctYear=? order by PeriodNo", Now.Year.ToString())
                Assert.Equal(12, Periods.Rows.Count)
                Assert.Equal(New Date(Now.Year, 1, 1), CDate(Periods.Rows(0)("PeriodStart")).Date)
                Assert.Equal(New Date(Now.Year, 12, 31), CDate(Periods.Rows(11)("PeriodEnd")).Date)
            End Sub)
    End Sub

    ' The Demo activation compiles MPdll.dll, whose company, modules and demo limits LOADDLL reads.
    <Fact>
    Public Sub DemoActivationMakesTheLicenceLoaddllReads()
        Run(Sub()
                FirstStart()
                Assert.True(IO.File.Exists(IO.Path.Combine(Folder, "MPdll.dll")))
                With Forms.frmParent
                    Assert.Equal({CompanyName, "01", CompanyAddress}, { .CoyName, .CoyCode, .CoyAddress})
                    ' All nine module flags must be 1, so the Demo licence enables every module
                    ' that LOADDLL reads.
                    Assert.Equal({1, 1, 1, 1, 1, 1, 1, 1, 1}, { .ModuleGL, .ModuleARP, .ModuleINV, .ModuleFA, .ModulePAYROLL, .ModulePOS, .ModuleSchool, .ModuleChurch, .ModuleWeightBridge})
                    ' In order, these are one user and caps of 50 vouchers, 15 customers or
                    ' suppliers, 25 stock items, 10 fixed assets and 5 staff.
                    Assert.Equal({1, 50, 15, 25, 10, 5}, { .NoOfUsers, .MaxVoucherNo, .MaxCustSuppNo, .MaxStockNo, .MaxFixedAssetsNo, .MaxStaffNo})
                    Assert.Equal("No", .MultiCurrency)
                End With
                ' The company list must hold only the licensed company; the text is trimmed before
                ' comparison.
                Dim Companies = Forms.frmLogin.cmbCompany
                Assert.Equal(1, Companies.Items.Count)
                Assert.Equal(CompanyName, Companies.GetItemText(Companies.Items(0)).Trim())
            End Sub)
    End Sub

    ' The Admin's login opens the main window for the company's year and currency, with the modules.
    <Fact>
    Public Sub LoginAsAdminOpensTheModules()
        Run(Sub()
                LoggedIn()
                With Forms.frmParent
                    Assert.False(Forms.frmLogin.Visible)
                    ' UID keeps the case of "Admin", while lbluser shows it in capitals.
                    Assert.Equal({"Admin", "Admin", "ADMIN", CompanyName}, { .UID, .Usertype, .lbluser.Text, .lblCompany.Text})
                    Assert.Equal(Now.Year.ToString(), .AcctYear)
                    Assert.Equal({New Date(Now.Year, 1, 1), New Date(Now.Year, 12, 31)}, {CDate(.StartYearDate).Date, CDate(.EndYearDate).Date})
                    Assert.Equal("NGN", .BaseCurrencyCode)
                    ' SA is 1 after an Admin login; the logout test expects 0 once the permissions
                    ' are cleared.
                    Assert.Equal(1, .SA)
                    ' Icon.Name is the failure message, so a failed check names the icon.
                    For Each Icon In { .PicAdmin, .PicGL, .PicActRecPay, .PicInventory, .PicFA, .PicPayroll}
                        Assert.True(Icon.Enabled AndAlso Icon.Visible, Icon.Name)
                    Next
                    ' POS, School and Church are checked for visibility only, not for being
                    ' enabled.
                    Assert.True(.PicPOS.Visible AndAlso .PicSchool.Visible AndAlso .PicChurch.Visible)
                End With
            End Sub)
    End Sub

    ' A wrong or empty password is refused with the program's message; the login window stays.
    <Fact>
    Public Sub LoginRefusesAWrongOrEmptyPassword()
        Run(Sub()
                Started()
                ' Both passwords are tried in one session, so the login window must recover after
                ' each refusal.
                For Each Password In {"wrong", ""}
                    Login("Admin", Password)
                    Assert.Equal({"Incorrect User Id or Password"}, Messages.ToArray())
                    ' Clearing the messages makes the next pass see only its own message.
                    Messages.Clear()
                    Assert.True(Forms.frmLogin.Visible)
                    Assert.Equal("", Forms.frmLogin.txtPassword.Text)
                    Assert.False(Forms.frmParent.PanButtons.Enabled)
                Next
            End Sub)
    End Sub

    ' Log out asks first; Yes closes the user's windows, clears the permissions and shows the login again,
    ' where the next login works.
    <Fact>
    Public Sub LogoutReturnsToTheLogin()
        Run(Sub()
                LoggedIn()
                Dim Main = Forms.frmParent
                ' The queued No answers the confirmation, so the first click must leave the
                ' session open.
                Replies.Enqueue(MsgBoxResult.No)
                Click(Main.PicLogout)
                Assert.Equal({"Are You Sure You Want To Log Out Of Multi Purpose"}, Messages.ToArray())
                Assert.True(Main.PanButtons.Enabled)
                Messages.Clear()
                ' No reply is queued this time; the single prompt and the disabled panel show that
                ' the logout went ahead.
                Click(Main.PicLogout)
                Assert.Equal(1, Messages.Count)
                Assert.False(Main.PanButtons.Enabled)
                ' After logout, lblyear shows the placeholder "yyyy" instead of a year.
                Assert.Equal({"", "yyyy"}, {Main.lbluser.Text, Main.lblyear.Text})
                Assert.Equal(0, Main.SA)
                Assert.True(Forms.frmLogin.Visible)
                Messages.Clear()
                ' A second login in the same windows must succeed silently, which shows that
                ' logout left nothing blocking it.
                Login("Admin", AdminPassword)
                Assert.Empty(Messages)
                Assert.True(Main.PanButtons.Enabled)
            End Sub)
    End Sub

End Class
