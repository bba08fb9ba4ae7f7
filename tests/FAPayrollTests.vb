Imports MultiPurpose

' Fixed assets (frmFAMenu) and payroll (frmPAYROLLMenu) through the program's own windows,
' logged in as Admin (see ProgramFixture). Rows of other areas (GL accounts, banks, parameters, entries) are
' written straight to the database.
<Collection("Program")>
Public Class FAPayrollTests

    '---------------------------------------------------------------------------------------------------------
    ' Program side: set-up and steps.
    '---------------------------------------------------------------------------------------------------------

    ''' <summary>Statements run in one transaction on the database of Index and committed; a statement is SQL text or Stmt(SQL, values for its ? marks).</summary>
    Private Shared Sub Post(ByVal Index As Integer, ByVal ParamArray Sql As Object())
        With Forms.frmParent
            .DBIndex = Index : DBCONN.Cx() : .Conn.Open() : .Tx = .Conn.BeginTransaction : DBCONN.DBTransactions()
            For Each s In Sql
                If TypeOf s Is String Then
                    DBCONN.DBTransQuery(s)
                Else
                    Dim t = DirectCast(s, Tuple(Of String, Object()))
                    DBCONN.NewCommand(t.Item1, .Conn, .Tx, t.Item2).ExecuteNonQuery()
                End If
            Next
            .Tx.Commit() : .Conn.Close()
        End With
    End Sub

    Private Shared Function Stmt(ByVal Sql As String, ByVal ParamArray Values As Object()) As Tuple(Of String, Object())
        Return Tuple.Create(Sql, Values)
    End Function

    Private Shared Sub SetParam(ByVal ModuleName As String, ByVal FieldName As String, ByVal Value As String)
        Post(1, Stmt("update SystemParameters set ParamValue=? where ModuleName=? and FieldName=?", Value, ModuleName, FieldName))
    End Sub

    ''' <summary>
    ''' Logged in, with the GL accounts, the bank and the FA depreciation account, whose settings are read as
    ''' frmParent's timer reads them after login; the timer itself is stopped, so that only the monthly posting's test runs it.
    ''' </summary>
    Private Shared Sub Ready()
        LoggedIn()
        Forms.frmParent.Timer1.Enabled = False
        Post(2, "insert into GLAccounts values('01','1200','Motor Vehicles','','NGN','Assets','N')",
                "insert into GLAccounts values('01','1250','Accumulated Depreciation','','NGN','Assets','N')",
                "insert into GLAccounts values('01','1000','First Bank','','NGN','Assets','N')",
                "insert into GLAccounts values('01','6100','Depreciation Expense','','NGN','Expenses','N')",
                "insert into GLAccounts values('01','6000','Salaries and Wages','','NGN','Expenses','N')",
                "insert into GLAccounts values('01','2100','PAYE Payable','','NGN','Liabilities','N')",
                "insert into GLBanks values('01','FBN','First Bank','0123','Lagos','Current','1000','NGN','',0,'','','Cheque No')")
        SetParam("FA", "DepreciationAccount", "6100")
        DepreciationPosting.PostDepreciationsVariables()
    End Sub

    ''' <summary>Leaving a control, as the focus moving on does (the forms look records up on LostFocus).</summary>
    Private Shared Sub Leave(ByVal Target As Control)
        Raise(Target, "OnLostFocus", EventArgs.Empty)
    End Sub

    Private Shared Function FAMenu() As frmFAMenu
        Click(Forms.frmParent.PicFA)
        Return Forms.frmFAMenu
    End Function

    ''' <summary>The message boxes shown since the last check begin with Expected (lines joined by vbLf).</summary>
    Private Shared Sub Expect(ByVal Expected As String)
        Dim Seen = String.Join(vbLf, Messages)
        Messages.Clear()
        If Not Seen.StartsWith(Expected) Then Throw New Xunit.Sdk.XunitException("Expected messages: " & Expected & vbLf & "Shown: " & Seen)
    End Sub

    ''' <summary>Adds an asset class through frmAssetClass (life 0: not depreciable).</summary>
    Private Shared Sub AddClass(ByVal Code As String, ByVal Desc As String, ByVal Life As Integer)
        FAMenu().mnAssetClass.PerformClick()
        Dim f = Forms.frmAssetClass
        f.txtCode.Text = Code : Leave(f.txtCode)
        Assert.Equal("ADD", f.btnAction.Text)
        f.txtDesc.Text = Desc
        f.cmbDepreciate.SelectedItem = If(Life > 0, "Yes", "No")
        If Life > 0 Then f.txtDepLife.Text = Life
        Click(f.btnAction)
        Expect("Asset Class Added Successfully")
    End Sub

    ''' <summary>Registers an asset through frmAssetMgt under the number it offers; returns that number.</summary>
    Private Shared Function AddAsset(ByVal AssetClass As String, ByVal Desc As String, ByVal Bought As Date, ByVal Cost As Double) As String
        FAMenu().mnAssetMgt.PerformClick()
        Dim f = Forms.frmAssetMgt
        Press(f.tbrNew)
        Dim Number = f.txtAssetNumber.Text
        f.CmbAssetClass.SelectedValue = AssetClass
        f.txtDescription.Text = Desc
        f.dtpDate.Value = Bought
        f.txtCostOfPurchase.Text = Cost
        f.cmbFALedger.SelectedValue = "1200"
        f.cmbAccumLedger.SelectedValue = "1250"
        Press(f.tbrSave)
        Expect("Fixed Asset Number-> " & Number & " Added Successfully")
        Return Number
    End Function

    ''' <summary>Adds a component to an asset through frmAssetComponent; returns its number.</summary>
    Private Shared Function AddComponent(ByVal Asset As String, ByVal Desc As String, ByVal Added As Date, ByVal Cost As Double) As String
        FAMenu().mnAssetComp.PerformClick()
        Dim f = Forms.frmAssetComponent
        Press(f.tbrNew)
        Dim Number = f.txtCompNumber.Text
        f.txtAssetNumber.Text = Asset : Leave(f.txtAssetNumber)
        f.txtDescription.Text = Desc
        f.dtpDate.Value = Added
        f.txtCompCost.Text = Cost
        Press(f.tbrSave)
        Expect("Asset Component Number-> " & Number & " Added Successfully")
        Return Number
    End Function

    ''' <summary>Answers the lookup window Name by double-clicking the row of Grid whose first cell is Value.</summary>
    Private Shared Sub PickIn(ByVal Name As String, ByVal Grid As Func(Of Form, DataGridView), ByVal Value As String)
        Dialogs(Name) = Sub(f)
                            Dim g = Grid(f)
                            g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = Value).Cells(0)
                            Raise(g, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                        End Sub
    End Sub

    Private Shared Function Schedule(ByVal Asset As String, ByVal Source As String) As DataTable
        Return Rows("logs/DBAdmin.mdb", "select DepYear, DepMonth, MonthlyDep from FADepreciations where AssetNumber=? and TransSource=? order by DepYear, DepMonth", Asset, Source)
    End Function

    '---------------------------------------------------------------------------------------------------------
    ' Fixed assets
    '---------------------------------------------------------------------------------------------------------

    ' Asset classes are added (a depreciable one and one that is not), changed, listed and deleted.
    <Fact>
    Public Sub AssetClassesAreAddedChangedListedAndDeleted()
        Run(Sub()
                Ready()
                AddClass("VEH", "Vehicles", 36)
                Dim f = Forms.frmAssetClass
                ' A refused save leaves nothing open: the next one is kept.
                f.txtCode.Text = "LAND" : Leave(f.txtCode)
                f.cmbDepreciate.SelectedItem = "No"
                Click(f.btnAction)
                Expect("Asset Class Description cannot be blank")
                f.txtDesc.Text = "Land"
                Click(f.btnAction)
                Expect("Asset Class Added Successfully")
                f.txtCode.Text = "VEH" : Leave(f.txtCode)
                Assert.Equal({"DELETE", "Vehicles", "36", "Yes"}, {f.btnAction.Text, f.txtDesc.Text, f.txtDepLife.Text, f.cmbDepreciate.SelectedItem})
                f.txtDepLife.Text = "48" : Leave(f.txtDepLife)
                Click(f.btnAction)
                Expect("Asset Class Modified Successfully")
                Assert.Equal({"LAND Land 0", "VEH Vehicles 48"}, Rows("logs/DBAdmin.mdb", "select AssetCode||' '||Description||' '||DepLife from AssetClass order by AssetCode").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
                Click(f.btnList)
                Assert.True(Forms.frmAssetClassListRpt.Visible)
                Assert.Equal({"LAND 0 months No", "VEH 48 months Yes"}, f.Ds.Tables("AssetClass").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("AssetCode") & " " & r("DepLife") & " " & r("Depreciatable"))).OrderBy(Function(x) x).ToArray())
                f.txtCode.Text = "LAND" : Leave(f.txtCode)
                Click(f.btnAction)
                Expect("Are you sure you want to delete the Record" & vbLf & "Asset Class Deleted Successfully")
                ' Switching a depreciable class to No alone, the life box never entered, is a change.
                f.txtCode.Text = "VEH" : Leave(f.txtCode)
                f.cmbDepreciate.SelectedItem = "No"
                Click(f.btnAction)
                Expect("Asset Class Modified Successfully")
                Assert.Equal("VEH Vehicles 0", Rows("logs/DBAdmin.mdb", "select AssetCode||' '||Description||' '||DepLife from AssetClass").Rows.Cast(Of DataRow).Single()(0))
            End Sub)
    End Sub

    ' The straight-line rule: an asset bought on 15 January for 3,600 in a 36-month class is registered with
    ' its ledgers and purchase line, and written off by 100 a month from the month after purchase, over 36 months.
    <Fact>
    Public Sub AnAssetIsRegisteredWithItsStraightLineSchedule()
        Run(Sub()
                Ready()
                AddClass("VEH", "Vehicles", 36)
                Dim Year = Now.Year
                Dim Number = AddAsset("VEH", "Toyota Hilux", New Date(Year, 1, 15), 3600)
                Dim Asset = Rows("logs/DBAdmin.mdb", "select AssetClass, CostOfPurchase, FALedger, AccumLedger, AssetStatus from FixedAsset where AssetNumber=?", Number)
                Assert.Equal({"VEH", 3600.0, "1200", "1250", "Available"}, Asset.Rows(0).ItemArray)
                Dim Trans = Rows("logs/DBAdmin.mdb", "select TransSource, PeriodNo, TransAmount, DebitCredit from FATransactions where AssetNumber=?", Number)
                Assert.Equal({"New Asset", 1L, 3600.0, "D"}, Trans.Rows(0).ItemArray)
                Dim Months = Schedule(Number, "New Asset")
                Assert.Equal(36, Months.Rows.Count)
                Assert.Equal({CLng(Year), 2L}, {Months.Rows(0)(0), Months.Rows(0)(1)})
                Assert.Equal({CLng(Year + 3), 1L}, {Months.Rows(35)(0), Months.Rows(35)(1)})
                Assert.True(Months.Rows.Cast(Of DataRow).All(Function(r) CDbl(r(2)) = 100))
            End Sub)
    End Sub

    ' The reducing-balance rule: with DepreciationMethod "Reducing Balance", each month takes one life's share of the
    ' value still left (rounded to kobo); with DepreciationStarts "Month of Purchase" the schedule starts in that month.
    <Fact>
    Public Sub ReducingBalanceTakesALifesShareOfWhatIsLeft()
        Run(Sub()
                Ready()
                SetParam("FA", "DepreciationMethod", "Reducing Balance")
                SetParam("FA", "DepreciationStarts", "Month of Purchase")
                AddClass("OFF", "Office Equipment", 12)
                Dim Year = Now.Year
                Dim Number = AddAsset("OFF", "Photocopier", New Date(Year, 3, 10), 1200)
                Dim Months = Schedule(Number, "New Asset")
                Assert.Equal(12, Months.Rows.Count)
                Assert.Equal({CLng(Year), 3L}, {Months.Rows(0)(0), Months.Rows(0)(1)})
                Dim Left As Double = 1200
                For Each r As DataRow In Months.Rows
                    Dim Expected = Math.Round(Left / 12, 2)
                    Assert.Equal(Expected, CDbl(r(2)), 6)
                    Left -= Expected
                Next
                Assert.Equal({100.0, 91.67, 84.03}, Months.Rows.Cast(Of DataRow).Take(3).Select(Function(r) CDbl(r(2))).ToArray())
                Assert.InRange(Left, 422.0, 423.0)
            End Sub)
    End Sub

    ' A component adds its cost to the asset (FATransactions 'Components') and its own schedule over the class
    ' life; the asset then shows it in its net book value and cannot be deleted while the component stands.
    <Fact>
    Public Sub AComponentAddsToTheAssetAndItsSchedule()
        Run(Sub()
                Ready()
                AddClass("VEH", "Vehicles", 36)
                Dim Year = Now.Year
                Dim Asset = AddAsset("VEH", "Toyota Hilux", New Date(Year, 1, 15), 3600)
                Dim Comp = AddComponent(Asset, "Canopy", New Date(Year, 1, 20), 720)
                Assert.Equal({Asset, "Canopy", 720.0, 36L}, Rows("logs/DBAdmin.mdb", "select AssetNumber, ComponentDesc, ComponentCost, DepLife from FAComponent where ComponentNumber=?", Comp).Rows(0).ItemArray)
                Assert.Equal({"Components", 720.0, "D"}, Rows("logs/DBAdmin.mdb", "select TransSource, TransAmount, DebitCredit from FATransactions where VoucherNumber=?", Comp).Rows(0).ItemArray)
                Dim Months = Schedule(Asset, "Components")
                Assert.Equal(36, Months.Rows.Count)
                Assert.True(Months.Rows.Cast(Of DataRow).All(Function(r) CDbl(r(2)) = 20))

                PickIn("frmAssetMgtLK", Function(f) DirectCast(f, frmAssetMgtLK).dgvAsset, Asset)
                Dim m = Forms.frmAssetMgt
                Click(m.btnLookup)
                Assert.Equal({Asset, "3,600.00", "720.00", "4,320.00"}, {m.txtAssetNumber.Text, m.txtCostOfPurchase.Text, m.txtComponents.Text, m.txtNBV.Text})
                Press(m.tbrDelete)
                Expect("Are you sure you want to delete the Record" & vbLf & "you cannot DELETE a Fixed Asset with Components")
                Assert.Equal(1L, Rows("logs/DBAdmin.mdb", "select count(*) from FixedAsset").Rows(0)(0))

                Dim c = Forms.frmAssetComponent
                c.txtCompNumber.Text = Comp : Leave(c.txtCompNumber)
                Assert.Equal({Asset, "Toyota Hilux", "720.00"}, {c.txtAssetNumber.Text, c.txtAssetDesc.Text, c.txtCompCost.Text})
                Press(c.tbrDelete)
                Expect("Are you sure you want to delete the Record" & vbLf & "Asset Component Number-> " & Comp & " Deleted Successfully")
                Assert.Equal(0, Schedule(Asset, "Components").Rows.Count)
                Assert.Equal(0L, Rows("logs/DBAdmin.mdb", "select count(*) from FATransactions where TransSource='Components'").Rows(0)(0))
            End Sub)
    End Sub

    ' The schedule report has one row per asset and year, with each month's depreciation (an asset's component
    ' added in) and the year's total.
    <Fact>
    Public Sub TheDepreciationScheduleShowsEachAssetsMonths()
        Run(Sub()
                Ready()
                AddClass("VEH", "Vehicles", 36)
                AddClass("OFF", "Office Equipment", 12)
                Dim Year = Now.Year
                Dim Van = AddAsset("VEH", "Toyota Hilux", New Date(Year, 1, 15), 3600)
                AddComponent(Van, "Canopy", New Date(Year, 1, 20), 720)
                Dim Copier = AddAsset("OFF", "Photocopier", New Date(Year, 3, 10), 1200)
                FAMenu().mnDepreciationSchedule.PerformClick()
                Dim f = Forms.frmFADepSchedule
                f.txtStartDepYear.Text = Year : f.txtEndDepYear.Text = Year
                Click(f.btnDisplay)
                Assert.Empty(Messages)
                Assert.True(Forms.frmFADepScheduleRpt.Visible)
                Dim Lines = f.ds2.Tables("DepreciationSchedule").Rows.Cast(Of DataRow).ToDictionary(Function(r) CStr(r("AssetNumber")))
                Assert.Equal(2, Lines.Count)
                Dim MonthsOf = Function(r As DataRow) Enumerable.Range(1, 12).Select(Function(n) CDbl(r("MonthlyDep" & n))).ToArray()
                Assert.Equal({"Toyota Hilux", "Vehicles", CStr(Year)}, {CStr(Lines(Van)("AssetDesc")), CStr(Lines(Van)("AssetClass")), CStr(Lines(Van)("DepYear"))})
                Assert.Equal({0.0, 120, 120, 120, 120, 120, 120, 120, 120, 120, 120, 120}, MonthsOf(Lines(Van)))
                Assert.Equal(1320.0, CDbl(Lines(Van)("YearTotal")))
                Assert.Equal({0.0, 0, 0, 100, 100, 100, 100, 100, 100, 100, 100, 100}, MonthsOf(Lines(Copier)))
                Assert.Equal(900.0, CDbl(Lines(Copier)("YearTotal")))
            End Sub)
    End Sub

    ' After login frmParent's timer posts, in the background, every month due since the last posting: one
    ' FATransactions line per asset and month (its component's share added in) and the GL pair, debit the
    ' depreciation account and credit the asset's accumulated depreciation; a month is never posted twice.
    <Fact>
    Public Sub DepreciationIsPostedAutomaticallyOncePerMonth()
        Run(Sub()
                Ready()
                SetParam("FA", "DepreciationStarts", "Month of Purchase")
                AddClass("VEH", "Vehicles", 36)
                Dim Year = Now.Year
                Dim Van = AddAsset("VEH", "Toyota Hilux", New Date(Year, 1, 1), 3600)
                AddComponent(Van, "Canopy", New Date(Year, 1, 1), 720)
                SetParam("FA", "AutoDepreciationDay", "01")
                SetParam("System Admin", "LastDepreciationPost", "31/Dec/" & (Year - 1))
                Dim LastPost = Function() CStr(Rows("logs/DBAdmin.mdb", "select ParamValue from SystemParameters where FieldName='LastDepreciationPost'").Rows(0)(0))
                Raise(Forms.frmParent.Timer1, "OnTick", EventArgs.Empty)
                Dim Until = Now.AddSeconds(60)
                Do While Now < Until
                    Application.DoEvents() : Threading.Thread.Sleep(200)
                    Try
                        If CDate(LastPost()).Year = Year Then Exit Do
                    Catch ex As Exception
                    End Try
                Loop
                Dim Expected = Enumerable.Range(1, Now.Month).Select(Function(n) "DEP" & Year & n.ToString("00") & " " & n & " 120 C").ToArray()
                Dim Lines = Function() Rows("logs/DBAdmin.mdb", "select VoucherNumber, PeriodNo, TransAmount, DebitCredit from FATransactions where TransSource='Depreciations' order by VoucherNumber").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0) & " " & r(1) & " " & r(2) & " " & r(3))).ToArray()
                Assert.Equal(Expected, Lines())
                Assert.Equal(New Date(Year, Now.Month, 1), CDate(LastPost()))
                Dim GL = Rows("logs/DBAdmin.mdb", "select AccountNumber, DebitCredit, sum(TransAmount), count(*) from GLTransactions where TransSource='Depreciations' group by AccountNumber, DebitCredit order by AccountNumber")
                Assert.Equal({"1250", "C", 120.0 * Now.Month, CLng(Now.Month)}, GL.Rows(0).ItemArray)
                Assert.Equal({"6100", "D", 120.0 * Now.Month, CLng(Now.Month)}, GL.Rows(1).ItemArray)
                ' The next run finds nothing due; run again from the old date, it finds every month posted.
                DepreciationPosting.PostDepreciationsVariables() : DepreciationPosting.PostDepreciations()
                SetParam("System Admin", "LastDepreciationPost", "31/Dec/" & (Year - 1))
                DepreciationPosting.PostDepreciationsVariables() : DepreciationPosting.PostDepreciations()
                Assert.Equal(Expected, Lines())
                Assert.Equal(2L * Now.Month, Rows("logs/DBAdmin.mdb", "select count(*) from GLTransactions where TransSource='Depreciations'").Rows(0)(0))
            End Sub)
    End Sub

    '---------------------------------------------------------------------------------------------------------
    ' Payroll
    '---------------------------------------------------------------------------------------------------------

    Private Shared Function PayMenu() As frmPAYROLLMenu
        Click(Forms.frmParent.PicPayroll)
        Return Forms.frmPAYROLLMenu
    End Function

    ''' <summary>Pay items: three payments to the salaries account, PAYE deducted to its liability account.</summary>
    Private Shared Sub PayItems()
        Post(4, "insert into PayrollItem values('01','BASIC','Basic Salary','Payment','6000')",
                "insert into PayrollItem values('01','HOUSING','Housing Allowance','Payment','6000')",
                "insert into PayrollItem values('01','BONUS','Bonus','Payment','6000')",
                "insert into PayrollItem values('01','PAYE','Pay As You Earn','Deduction','2100')")
        Post(1, "insert into Entries values('01','Department','ADM','Administration','','','')",
                "insert into Entries values('01','Department','OPS','Operations','','','')")
    End Sub

    ''' <summary>
    ''' Two salary levels; S1 and S2 on level L1, S3 on L2, S4 paid from his own pay items, S5 appointed on
    ''' 2 January; January's PAYE deduction for S1 and bonus for S4.
    ''' </summary>
    Private Shared Sub PayrollData()
        PayItems()
        Dim Y = Now.Year
        Dim Staff = Function(No As String, Surname As String, Appointed As String, Attach As String, Level As String, Dept As String) _
            Stmt("insert into Staff(CompanyCode,StaffNo,Surname,FirstName,OtherName,StaffStatus,AppointDate,Department,Designation,AttachSpriviRix,SalaryLevel,DateOfBirth) " &
                 "values('01',?,?,'Ade','','Active',?,?,'',?,?,'01/Jan/1990')", No, Surname, Appointed, Dept, Attach, Level)
        Post(4, "insert into SalaryLevel values('01','L1','Level One','BASIC',1,1200000)",
                "insert into SalaryLevel values('01','L1','Level One','HOUSING',2,600000)",
                "insert into SalaryLevel values('01','L2','Level Two','BASIC',1,2400000)",
                Staff("S1", "Bello", "01/Mar/2020", "Yes", "L1", "ADM"), Staff("S2", "Cole", "01/Mar/2020", "Yes", "L1", "OPS"),
                Staff("S3", "Dada", "01/Mar/2020", "Yes", "L2", "ADM"), Staff("S4", "Eze", "01/Mar/2020", "No", "", "OPS"),
                Staff("S5", "Fash", "02/Jan/" & Y, "Yes", "L1", "ADM"),
                "insert into StaffPayItems values('01','S4',1,'BASIC',360000)",
                Stmt("insert into MonthPayDeduct values('01',?,'MPD1','PAYE',10000,?,'S1','Jan')", CStr(Y), "05/Jan/" & Y),
                Stmt("insert into MonthPayDeduct values('01',?,'MPD1','BONUS',5000,?,'S4','Jan')", CStr(Y), "05/Jan/" & Y))
    End Sub

    ''' <summary>frmPayProcess for January, paid through the First Bank account by cheque.</summary>
    Private Shared Function PayProcess() As frmPayProcess
        PayMenu().mnProcMonthSalary.PerformClick()
        Dim f = Forms.frmPayProcess
        f.cmbPeriod.SelectedItem = "Jan"
        f.dtpDate.Value = New Date(Now.Year, 1, 1)
        f.CmbPaymentMode.SelectedValue = "Bank" : Raise(f.CmbPaymentMode, "OnSelectionChangeCommitted", EventArgs.Empty)
        f.CmbBankCash.SelectedValue = "FBN" : Raise(f.CmbBankCash, "OnSelectionChangeCommitted", EventArgs.Empty)
        f.txtChequeNumber.Text = "000123"
        Return f
    End Function

    Private Shared Function StaffLines() As String()
        Return Rows("logs/DBAdmin.mdb", "select StaffNo, PayItemCode, PayItemType, TransAmount, TransSource from StaffTransactions where PeriodNo='Jan' order by StaffNo, PayItemCode").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0) & " " & r(1) & " " & r(2) & " " & r(3) & " " & r(4))).ToArray()
    End Function

    Private Shared Function GLLines() As String()
        Return Rows("logs/DBAdmin.mdb", "select AccountNumber, DebitCredit, sum(TransAmount), min(PeriodNo) from GLTransactions where VoucherNo=? and TransSource='Payroll Salaries' group by AccountNumber, DebitCredit order by AccountNumber, DebitCredit", "PAY/Jan/" & Now.Year).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0) & " " & r(1) & " " & r(2) & " " & r(3))).ToArray()
    End Function

    ''' <summary>Types rows into a grid as a user does: a row's cells, then leaving the row.</summary>
    Private Shared Sub TypeRows(ByVal Grid As DataGridView, ByVal ParamArray Values As Object()())
        For Each v In Values
            Dim n = Grid.Rows.Add(v)
            Grid.CurrentCell = Grid.Rows(n).Cells(1)
            Raise(Grid, "OnRowValidating", New DataGridViewCellCancelEventArgs(1, n))
        Next
    End Sub

    ' Opening the payroll menu on a database without the payroll tables creates them.
    <Fact>
    Public Sub OpeningPayrollCreatesItsMissingTables()
        Run(Sub()
                Ready()
                Post(4, "drop table Staff", "drop table StaffTransactions")
                Assert.ThrowsAny(Of Exception)(Sub() Rows("logs/DBAdmin.mdb", "select * from Staff"))
                PayMenu()
                Assert.Empty(Messages)
                Assert.Equal(36, Rows("logs/DBAdmin.mdb", "select * from Staff").Columns.Count)
                Assert.Equal(10, Rows("logs/DBAdmin.mdb", "select * from StaffTransactions").Columns.Count)
            End Sub)
    End Sub

    ' A pay item is added with its type and GL account, changed, and kept while processed pay uses it.
    <Fact>
    Public Sub PayItemsAreAddedChangedAndKeptWhileUsed()
        Run(Sub()
                Ready()
                PayMenu().mmPayrollItems.PerformClick()
                Dim f = Forms.frmPayrollItem
                Dim Add = Sub(Code As String, Desc As String, Type As String, Account As String)
                              f.txtPayItemCode.Text = Code : Leave(f.txtPayItemCode)
                              f.txtPayItemDesc.Text = Desc : f.cmbPayItemType.SelectedItem = Type : f.cmbGLAccount.SelectedValue = Account
                              Press(f.tbrSave)
                          End Sub
                Add("BASIC", "Basic", "Payment", "6000")
                Expect("Pay Item Code-> BASIC Added Successfully")
                f.txtPayItemCode.Text = "BASIC" : Leave(f.txtPayItemCode)
                Assert.Equal({"Basic", "Payment", "6000"}, {f.txtPayItemDesc.Text, f.cmbPayItemType.SelectedItem, f.cmbGLAccount.SelectedValue})
                f.txtPayItemDesc.Text = "Basic Salary"
                Press(f.tbrSave)
                Expect("Pay Item Code-> BASIC Modified Successfully")
                Post(4, "insert into StaffTransactions values('01','2026','Jan','S1',1,'Payment','BASIC',100,'Payroll Item','01/Jan/2026')")
                f.txtPayItemCode.Text = "BASIC" : Leave(f.txtPayItemCode)
                Press(f.tbrDelete)
                Expect("Are you sure you want to delete the Record" & vbLf & "You can not DELETE a Pay Item Code that is attached to transactions")
                Add("PAYE", "Pay As You Earn", "Deduction", "2100")
                Expect("Pay Item Code-> PAYE Added Successfully")
                Assert.Equal({"BASIC Basic Salary Payment 6000", "PAYE Pay As You Earn Deduction 2100"}, Rows("logs/DBAdmin.mdb", "select PayItemCode||' '||PayItemDesc||' '||PayItemType||' '||GLAccount from PayrollItem order by PayItemCode").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
            End Sub)
    End Sub

    ' A salary level holds its pay items with their annual amounts, numbered in order.
    <Fact>
    Public Sub SalaryLevelsHoldTheirPayItems()
        Run(Sub()
                Ready()
                PayItems()
                PayMenu().mnSalaryLevel.PerformClick()
                Dim f = Forms.frmSalaryLevel
                f.txtSalaryLevelCode.Text = "L1" : Leave(f.txtSalaryLevelCode)
                f.txtSalaryLevelDesc.Text = "Level One"
                TypeRows(f.dgvSalaryLevel, {Nothing, "BASIC", "1200000"}, {Nothing, "HOUSING", "600000"})
                Press(f.tbrSave)
                Expect("Salary Level Code-> L1 Added Successfully")
                Assert.Equal({"L1 Level One BASIC 1 1200000.0", "L1 Level One HOUSING 2 600000.0"}, Rows("logs/DBAdmin.mdb", "select SalaryLevelCode||' '||SalaryLevelDesc||' '||PayItemCode||' '||SerialNo||' '||AnualAmount from SalaryLevel order by SerialNo").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
                f.txtSalaryLevelCode.Text = "L1" : Leave(f.txtSalaryLevelCode)
                Assert.Equal({"Level One", "2"}, {f.txtSalaryLevelDesc.Text, CStr(f.dgvSalaryLevel.Rows.Count - 1)})
                f.dgvSalaryLevel.Rows(1).Cells("clmAnualAmount").Value = "900000"
                Press(f.tbrSave)
                Expect("Salary Level Code-> L1 Modified Successfully")
                Assert.Equal(900000.0, Rows("logs/DBAdmin.mdb", "select AnualAmount from SalaryLevel where PayItemCode='HOUSING'").Rows(0)(0))
            End Sub)
    End Sub

    ' A salary level that a staff member is on cannot be deleted; once he is moved to another level (here
    ' from another connection to the database, as another workstation does) it can.
    <Fact>
    Public Sub SalaryLevelsAreKeptWhileStaffAreOnThem()
        Run(Sub()
                Ready()
                PayItems()
                PayMenu().mnSalaryLevel.PerformClick()
                Dim f = Forms.frmSalaryLevel
                For Each Level In {"L1", "L2"}
                    f.txtSalaryLevelCode.Text = Level : Leave(f.txtSalaryLevelCode)
                    f.txtSalaryLevelDesc.Text = "Level " & Level
                    TypeRows(f.dgvSalaryLevel, {Nothing, "BASIC", "1200000"})
                    Press(f.tbrSave)
                    Expect("Salary Level Code-> " & Level & " Added Successfully")
                Next
                PayMenu().mnStaffMgt.PerformClick()
                Dim s = Forms.frmStaffMgt
                Dim Number = s.txtStaffNo.Text
                s.txtTitle.Text = "Mr" : s.txtsurname.Text = "Okafor" : s.txtfirst.Text = "Chidi"
                s.cmbsex.SelectedItem = "Male"
                s.cmbDept.SelectedValue = "ADM"
                s.dtpAppointDate.Value = New Date(2020, 3, 1)
                s.txtProbPeriod.Text = "6"
                s.cmbAttachSpriviRix.SelectedItem = "Yes"
                s.cmbSalaryLevel.SelectedValue = "L1"
                Press(s.tbrSave)
                Expect("Staff Number-> " & Number & " Added Successfully")
                Assert.Equal("L1", Rows("logs/DBAdmin.mdb", "select SalaryLevel from Staff where StaffNo=?", Number).Rows(0)(0))

                PayMenu().mnSalaryLevel.PerformClick()
                f = Forms.frmSalaryLevel
                f.txtSalaryLevelCode.Text = "L1" : Leave(f.txtSalaryLevelCode)
                Press(f.tbrDelete)
                Expect("Are you sure you want to delete the Record" & vbLf & "You can not DELETE a Salary Level Code that is attached to staff")
                Assert.Equal(1L, Rows("logs/DBAdmin.mdb", "select count(*) from SalaryLevel where SalaryLevelCode='L1'").Rows(0)(0))
                SchoolTests.Exec("update Staff set SalaryLevel='L2' where StaffNo=?", Number)
                f.txtSalaryLevelCode.Text = "L1" : Leave(f.txtSalaryLevelCode)
                Press(f.tbrDelete)
                Expect("Are you sure you want to delete the Record" & vbLf & "Salary Level Code-> L1 Deleted Successfully")
                Assert.Equal({"L2"}, Rows("logs/DBAdmin.mdb", "select distinct SalaryLevelCode from SalaryLevel").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
            End Sub)
    End Sub

    ' A staff member is added with his own pay items and photo, called up again, and cannot be deleted once
    ' pay has been processed for him.
    <Fact>
    Public Sub StaffAreAddedWithPayItemsAndPhoto()
        Run(Sub()
                Ready()
                PayItems()
                PayMenu().mnStaffMgt.PerformClick()
                Dim f = Forms.frmStaffMgt
                Dim Number = f.txtStaffNo.Text
                f.txtTitle.Text = "Mr" : f.txtsurname.Text = "Okafor" : f.txtfirst.Text = "Chidi"
                f.cmbsex.SelectedItem = "Male"
                f.cmbDept.SelectedValue = "ADM"
                f.dtpAppointDate.Value = New Date(2020, 3, 1)
                f.txtProbPeriod.Text = "6"
                f.cmbAttachSpriviRix.SelectedItem = "No"
                Dim Photo As New Drawing.Bitmap(24, 18)
                Using g = Drawing.Graphics.FromImage(Photo) : g.Clear(Drawing.Color.Red) : End Using
                f.PicPicture1.Image = Photo
                TypeRows(f.dgvPayItems, {Nothing, "BASIC", "360000"}, {Nothing, "HOUSING", "120000"})
                Press(f.tbrSave)
                Expect("Staff Number-> " & Number & " Added Successfully")
                Assert.Equal({"Okafor", "Chidi", "Active", "Male", "ADM", "No", 6L}, Rows("logs/DBAdmin.mdb", "select Surname, FirstName, StaffStatus, Sex, Department, AttachSpriviRix, ProbPeriod from Staff where StaffNo=?", Number).Rows(0).ItemArray)
                Assert.Equal({"1 BASIC 360000.0", "2 HOUSING 120000.0"}, Rows("logs/DBAdmin.mdb", "select SerialNo||' '||PayItemCode||' '||AnualAmount from StaffPayItems where StaffNo=? order by SerialNo", Number).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())

                f.txtStaffNo.Text = Number : Leave(f.txtStaffNo)
                Assert.Equal({"Okafor", "Male", "ADM", "2"}, {f.txtsurname.Text, f.cmbsex.SelectedItem, f.cmbDept.SelectedValue, CStr(f.dgvPayItems.Rows.Count - 1)})
                Assert.Equal(New Drawing.Size(24, 18), f.PicPicture1.Image.Size)
                Assert.Equal(Drawing.Color.Red.ToArgb(), DirectCast(f.PicPicture1.Image, Drawing.Bitmap).GetPixel(12, 9).ToArgb(), New ColourNear())
                Post(4, Stmt("insert into StaffTransactions values('01','2026','Jan',?,1,'Payment','BASIC',30000,'Payroll Item','01/Jan/2026')", Number))
                Press(f.tbrDelete)
                Expect("Are you sure you want to delete the Record" & vbLf & "You can not DELETE a Staff that has payroll transactions")
                Assert.Equal(1L, Rows("logs/DBAdmin.mdb", "select count(*) from Staff").Rows(0)(0))
            End Sub)
    End Sub

    ''' <summary>JPEG keeps a colour only nearly.</summary>
    Private Class ColourNear
        Implements IEqualityComparer(Of Integer)
        Public Overloads Function Equals(ByVal a As Integer, ByVal b As Integer) As Boolean Implements IEqualityComparer(Of Integer).Equals
            Dim x = Drawing.Color.FromArgb(a), y = Drawing.Color.FromArgb(b)
            Return Math.Abs(CInt(x.R) - y.R) < 24 AndAlso Math.Abs(CInt(x.G) - y.G) < 24 AndAlso Math.Abs(CInt(x.B) - y.B) < 24
        End Function
        Public Overloads Function GetHashCode(ByVal a As Integer) As Integer Implements IEqualityComparer(Of Integer).GetHashCode
            Return 0
        End Function
    End Class

    ' A month's payments and deductions are saved under one number for the month of their date; once
    ' January is processed they cannot be deleted until the processing is reversed.
    <Fact>
    Public Sub MonthlyPaymentsAreSavedAndHeldByProcessing()
        Run(Sub()
                Ready()
                PayrollData()
                Post(4, "delete from MonthPayDeduct")
                PayMenu().mnMonthPayDeduct.PerformClick()
                Dim f = Forms.frmMonthlyPayment
                Dim Number = f.txtTransNo.Text
                f.dtpTransDate.Value = New Date(Now.Year, 1, 5)
                TypeRows(f.dgvMonthlyPayment, {"S1", "PAYE", "10000"}, {"S4", "BONUS", "5000"})
                Press(f.tbrSave)
                Expect("Monthly Pay/Deduct with Trans No-> " & Number & " Added Successfully")
                Assert.Equal({"S1 PAYE 10000.0 Jan", "S4 BONUS 5000.0 Jan"}, Rows("logs/DBAdmin.mdb", "select StaffNo||' '||PayItemCode||' '||TransAmount||' '||TransMonth from MonthPayDeduct where TransNo=? order by StaffNo", Number).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())

                Dim p = PayProcess()
                Click(p.btnProcess)
                Expect("Payroll Processed successfully for 4 Staff")
                f.txtTransNo.Text = Number : Leave(f.txtTransNo)
                Assert.Equal(2, f.dgvMonthlyPayment.Rows.Count - 1)
                Press(f.tbrDelete)
                Expect("Are you sure you want to delete the Record" & vbLf & "You can not DELETE this transaction as it has been processed")
                Click(p.btnReverse)
                Expect("Payroll Reversed for period Jan successfully")
                f.txtTransNo.Text = Number : Leave(f.txtTransNo)
                Press(f.tbrDelete)
                Expect("Are you sure you want to delete the Record" & vbLf & "Monthly Pay/Deduct with Trans No-> " & Number & " Deleted Successfully")
                Assert.Equal(0L, Rows("logs/DBAdmin.mdb", "select count(*) from MonthPayDeduct").Rows(0)(0))
            End Sub)
    End Sub

    ' The pay rule: a month's pay is the salary level's items (or the staff member's own) at a twelfth of
    ' their annual amounts, plus the month's payments and deductions; staff appointed after the first of the month
    ' are left out. The GL gets each item's total (payments debited, deductions credited) and the net pay credited
    ' to the bank. Processing the month again replaces it; reversing it leaves no transactions.
    <Fact>
    Public Sub AMonthIsProcessedAgainAndReversed()
        Run(Sub()
                Ready()
                PayrollData()
                Dim f = PayProcess()
                Click(f.btnProcess)
                Expect("Payroll Processed successfully for 4 Staff")
                Dim Pay = {"S1 BASIC Payment 100000 Payroll Item", "S1 HOUSING Payment 50000 Payroll Item", "S1 PAYE Deduction 10000 Mothly PayDeduct",
                           "S2 BASIC Payment 100000 Payroll Item", "S2 HOUSING Payment 50000 Payroll Item",
                           "S3 BASIC Payment 200000 Payroll Item",
                           "S4 BASIC Payment 30000 Payroll Item", "S4 BONUS Payment 5000 Mothly PayDeduct"}
                Assert.Equal(Pay, StaffLines())
                Dim GL = {"1000 C 525000 1", "2100 C 10000 1", "6000 D 535000 1"}
                Assert.Equal(GL, GLLines())
                Click(f.btnProcess)
                Expect("Payroll Processed successfully for 4 Staff")
                Assert.Equal(Pay, StaffLines())
                Assert.Equal(GL, GLLines())
                Click(f.btnReverse)
                Expect("Payroll Reversed for period Jan successfully")
                Assert.Empty(StaffLines())
                Assert.Empty(GLLines())
            End Sub)
    End Sub

    ' The pay sheet of January lists each paid staff member of a department, his earnings beside his deductions,
    ' with his net pay; the pay slip does so for one staff member.
    <Fact>
    Public Sub ThePaySheetShowsEarningsDeductionsAndNetPay()
        Run(Sub()
                Ready()
                PayrollData()
                Click(PayProcess().btnProcess)
                Messages.Clear()
                PayMenu().mnPaySheet.PerformClick()
                Dim f = Forms.frmPaySheet
                f.cmbPeriod.SelectedItem = "Jan"
                f.cmbDept.SelectedValue = "ADM"
                Click(f.btnDisplay)
                Assert.Empty(Messages)
                Dim Tables = f.CrystalReportViewer1.Controls.OfType(Of ComboBox).First().Items.Cast(Of DataTable).ToDictionary(Function(t) t.TableName)
                Assert.Equal({"S1 140000 Yes", "S3 200000 Yes"}, Tables("PaySheetHead").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("StaffNo") & " " & r("NetPay") & " " & If(CStr(r("NetPayInWords")) <> "", "Yes", "No"))).ToArray())
                Assert.Equal({"S1 BASIC 100000 PAYE 10000", "S1 HOUSING 50000  0", "S3 BASIC 200000  0"}, Tables("PaySheet").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("StaffNo") & " " & r("EarnPayItemCode") & " " & r("EarnAmount") & " " & r("DedPayItemCode") & " " & r("DedAmount"))).ToArray())
                ' The pay slip: one staff member, every month of the year that he was paid.
                PayMenu().mnPaySlips.PerformClick()
                f = Forms.frmPaySheet
                f.cmbPeriod.SelectedItem = "All Periods for the Year"
                f.cmbDept.SelectedValue = "S4"
                Click(f.btnDisplay)
                Assert.Empty(Messages)
                Tables = f.CrystalReportViewer1.Controls.OfType(Of ComboBox).First().Items.Cast(Of DataTable).ToDictionary(Function(t) t.TableName)
                Assert.Equal({"S4 35000 PAYSLIP FOR THE MONTH OF Jan " & Now.Year}, Tables("PaySheetHead").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("StaffNo") & " " & r("NetPay") & " " & r("PeriodLabel"))).ToArray())
            End Sub)
    End Sub

End Class
