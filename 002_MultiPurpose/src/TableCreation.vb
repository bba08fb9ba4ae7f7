Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' Creates the databases and their tables. The table lists below are the data layout of the
''' program: every table and column that the code reads or writes. Columns stand in the order
''' of the code's "insert into Table values(...)" statements, which name no columns.
''' Type codes: T short text, M long text, F double, I integer, D date and time, B binary;
''' SetDataType gives each code its Access (Jet) or SQL Server type name in frmParent's DT fields.
''' The tables run by module: system/admin, GL, operations (customers, vendors, stock, sales,
''' fixed assets, mobile money, weight bridge), payroll, church, school.
''' </summary>
Module TableCreation

    ''' <summary>
    ''' Each entry reads "Name|Column Code,Column Code,...", and Parse splits it at the first "|",
    ''' so every entry needs one. A fresh database gets the columns in list order. An existing
    ''' database gets missing columns through ALTER TABLE, which appends them at the end. New
    ''' columns therefore belong at the end of an entry, or the positional inserts would line up
    ''' differently on old and new databases. If a table name appears twice, the later entry
    ''' replaces the earlier one.
    ''' </summary>
    Private ReadOnly Tables As String() = {
        "Entries|CompanyCode T,EntryType T,EntryCode T,Description T,ExtraInfo1 T,ExtraInfo2 T,ExtraInfo3 T",
        "users|CompanyCode T,UserId T,UserName T,Passwords M,UserType T,DateCreated D,ExtraInfo1 T,UserIndexNo I,UserSalesLocation T",
        "Permissions|CompanyCode T,UserId T,Operations T",
        "Authorisations|CompanyCode T,Operations T",
        "SystemParameters|CompanyCode T,Description T,ParamValue M,FieldName T,ModuleName T,GroupIndexNo I,GroupName T,ControlType T,NumericCheck T",
        "PeriodDefinition|CompanyCode T,AcctYear T,PeriodNo I,Description T,PeriodStart D,PeriodEnd D",
        "CoyDetails|CompanyCode T,CoyAddress M,CoyPhone T,CoyInfo M,CoyLogo B",
        "AutoUpdate|LastUpdateDate T,ModuleName T",
        "InvoiceSettings|CompanyCode T,InvoiceFormat T,InvoiceFooter M,ProformaInvoiceFormat T,ProformaInvoiceFooter M,HeaderImage M,FooterImage M,TopAddr M,Branch1 M,Branch2 M,Branch3 M,DeliveryNoteFormat T",
        "GlStatement|CompanyCode T,UserId T,TransSource T,OpMode T,TransMemo M,SystemName T,OpDate D",
        "SMSSettings|CompanyCode T,ClientID T,Password T,Sender T,DefaultSalesMessage M",
        "FlexSyncTblSettings|ClientID T,ClientPassword T,ServerName T,ShowBackground T",
        "WeightBridgeSettings|CompanyCode T,StockLocation T,MaterialGroup T",
        "GLAccounts|CompanyCode T,AcctCode T,AcctName T,SumAcct T,CurrencyCode T,AccountGroup T,AccountHead T",
        "GLAccountHeads|CompanyCode T,AcctYear T,AcctCode T,AcctName T,SumAcct T,AccountGroup T,Value1 F,Value2 F,Value3 F,Value4 F,Value5 F,Value6 F",
        "GLBanks|CompanyCode T,BankCode T,BankName T,BankAcctNo T,BankAddress M,AccountType T,GLAccountCode T,CurrencyCode T,AccountOfficerName T,COTRate F,Authorise T,Credtedby T,TransRefCaption T",
        "GLCash|CompanyCode T,CashCode T,CashName T,GLAccountCode T,CurrencyCode T,TransRefCaption T",
        "GLTransactions|CompanyCode T,AcctYear T,PeriodNo I,AccountNumber T,VoucherNo T,SerialNumber I,ChequeNumber T,TransDate D,PostedDate D,DebitCredit T,TransAmount F,ItemDesc M,TransSource T,CurrencyCode T,ExchangeRate F,UserID T",
        "BankTransactions|CompanyCode T,AcctYear T,BankCode T,VoucherNo T,ChequeNumber T,TransSource T,TransDate D,Deposits F,Withdrawals F,Reconciled T",
        "JournalVoucher|CompanyCode T,AcctYear T,VoucherNumber T,SerialNo I,CurrencyCode T,ExchangeRate F,Description M,TransDate D,Authorise T,PreparedBy T,ItemGlAccount T,DebitCredit T,ItemAmount F",
        "Payments|CompanyCode T,AcctYear T,VoucherNumber T,SerialNo I,CurrencyCode T,ExchangeRate F,TotalAmountPaid F,PaymentMode T,PaymentCode T,ChequeNumber T,TransDate D,CustomerMode T,CustomerCode T,PayeeName T,ItemDesc M,Authorise T,PreparedBy T,IncludeCost T,ItemGlAccount T,ItemAmount F,Qty F",
        "CashLodgement|CompanyCode T,AcctYear T,VoucherNumber T,SerialNo I,CurrencyCode T,ExchangeRate F,CashAccount T,TotalAmountLodged F,TransDate D,LodgersName T,ItemDesc M,Authorise T,PreparedBy T,ReceivingBank T,ItemAmount F",
        "DebitCreditNote|CompanyCode T,AcctYear T,VoucherNumber T,SerialNo I,CurrencyCode T,ExchangeRate F,ItemAmount F,TransDate D,CustomerCode T,ItemDesc M,Authorise T,PreparedBy T,TransType T,Beneficiary T,ItemGlAccount T",
        "Customers|CompanyCode T,CustomerNo T,Title T,Surname T,FirstName T,OtherName T,DateOfBirth D,Sex T,MaritalStatus T,Religion T,Nationality T,StateOfOrigin T,LocalGovt T,WeddAniversary D,ColourPref T,PrefSizes T,CustomerRating T,CurrencyCode T,OtherInfo M,HomeAddress M,OfficeAddress M,ContactPhone T,ContactPhone2 T,Email T,Email2 T,Fax T,BB T,Facebook T,Twitter T,Authorise T,Credtedby T,SubAcct1 T,SubAcct2 T,CustomerCategory T,LoyaltyCode T",
        "CustomerTransactions|CompanyCode T,AcctYear T,CustomerNo T,VoucherNumber T,TransSource T,TransDate D,DebitCredit T,TransAmount F,ItemDesc M,ScreenQty T",
        "Vendors|CompanyCode T,VendorNo T,VendorName T,CurrencyCode T,ContactPerson T,Address M,ContactPhone T,Email T,Authorise T,Credtedby T",
        "VendorTransactions|CompanyCode T,AcctYear T,VendorNo T,VoucherNumber T,TransSource T,TransDate D,DebitCredit T,TransAmount F,ItemDesc M",
        "LoyaltyCustomerTrans|CompanyCode T,AcctYear T,CustomerNo T,VoucherNumber T,TransSource T,TransDate D,DebitCredit T,LoyaltyPoint F",
        "StockItems|CompanyCode T,ItemCode T,StockDesc T,ItemType T,ItemGroup T,ItemSubGroup T,UnitOfMeasure T,AltUnitOfMeasure T,BulkRetFactor I,ReorderLevel F,ReserveLevel F,DangerLevel F,MaximumLevel F,ItemImages B,UnitPrice F,AltUnitPrice F,UnitCostPrice F,AltUnitCostPrice F,UPC T,ManufactureDate D,ExpiryDate D,RemoveFromReport T,ItemBrand T,Authorise T,Credtedby T,DiscountRate F,ImageString M,UnitPrice2 F,BulkQty F",
        "StockTransactions|CompanyCode T,AcctYear T,VoucherNumber T,StockLocations T,TransSource T,ItemCode T,ItemQty F,TransDate D,SerialNo I,BulkRetFact I,ItemAmount F,DebitCredit T,StockTakeIndex I",
        "GoodsReceived|CompanyCode T,AcctYear T,VoucherNumber T,SerialNo I,TransDate D,ItemDesc M,Authorise T,Credtedby T,IncludeCost T,StockLocations T,StockItem T,ItemQty F,ItemAmount F,BulkRetFact I,UnitofMeasureConverted T",
        "StockIssue|CompanyCode T,AcctYear T,VoucherNumber T,SerialNo I,TransDate D,ItemDesc M,Authorise T,Credtedby T,IssueTo T,StockLocations T,StockItem T,ItemQty F,BulkRetFact I",
        "StockTake|CompanyCode T,AcctYear T,VoucherNumber T,SerialNo I,TransDate D,ItemDesc M,StockLocations T,Authorise T,Credtedby T,StockItem T,ItemQty F,BulkRetFact I,ItemAmount F",
        "StockTransfer|CompanyCode T,AcctYear T,VoucherNumber T,SerialNo I,TransDate D,ItemDesc M,SendingLoc T,ReceivingLoc T,Authorise T,Credtedby T,StockItem T,ItemQty F,BulkRetFact I",
        "DeliveryNote|CompanyCode T,AcctYear T,VoucherNumber T,SerialNo I,TransDate D,CustomerCode T,SalesSource T,SalesVoucherNumber T,SalesDate D,ItemDesc M,Authorise T,Credtedby T,StockItem T,StockLocations T,ItemQty F,BulkRetFact I",
        "GoodsDispatch|CompanyCode T,AcctYear T,VoucherNumber T,SerialNo I,TransDate D,DispatchTo T,LocationCustomer T,LocationCustomer2 T,DestFrom T,DestTo T,SendingLocation T,SendingAddress M,ReceivingAddress M,DispatchOfficer T,Transporter T,TruckRegNo T,Authorise T,Credtedby T,StockItemCode T,Qty F",
        "PurchaseOrder|CompanyCode T,AcctYear T,VoucherNumber T,SerialNo I,CurrencyCode T,ExchangeRate F,ItemAmount F,TransDate D,ExpiryDate D,Supplier T,ItemDesc M,Authorise T,PreparedBy T,OrderType T,StockItem T,Qty F,UnitPrice F",
        "SupplierInvoice|CompanyCode T,AcctYear T,VendorNo T,VoucherNumber T,SerialNo I,CurrencyCode T,ExchangeRate F,TotalInvoiceAmount F,CreditAccountCode T,TransDate D,ItemDesc M,Authorise T,DebitAccountCode T,ItemQty F,UnitPrice F,ItemAmount F",
        "Sales|CompanyCode T,AcctYear T,VoucherNumber T,SerialNo I,CurrencyCode T,ExchangeRate F,TotalAmountReceived F,ReceivingMode T,ReceivingCode T,ChequeNumber T,TransDate D,CustomerType T,CustomerCode T,CustAddress M,ItemDesc M,SalesMan T,Authorise T,Discount F,VAT F,Commission F,Tender F,Change F,SalesServiceMan T,CreditNote T,OPDateTime D,ExtraCharge F,RewardPoints T,TotalPoints F,PaymentModeStr M,DeliverItems T,OrderNo T,StockItem T,SalesLocations T,ItemQty F,UnitPrice F,AltUnitPrice F,ItemAmount F,BulkRetFact I,CostPrice F,LoyaltyPoint F,DiscountRate F",
        "SalesOrder|CompanyCode T,AcctYear T,VoucherNumber T,SerialNo I,CurrencyCode T,ExchangeRate F,TotalAmountReceived F,ReceivingMode T,ReceivingCode T,ChequeNumber T,TransDate D,CustomerType T,CustomerCode T,CustAddress M,ItemDesc M,SalesMan T,Authorise T,Discount F,VAT F,Commission F,Tender F,Change F,SalesServiceMan T,OPDateTime D,ExtraCharge F,RewardPoints T,TotalPoints F,PaymentModeStr M,AttachTo T,StockItem T,SalesLocations T,ItemQty F,UnitPrice F,AltUnitPrice F,ItemAmount F,BulkRetFact I,CostPrice F,LoyaltyPoint F",
        "Invoices|CompanyCode T,AcctYear T,VoucherNumber T,SerialNo I,CurrencyCode T,ExchangeRate F,TotalInvoiceAmount F,TransDate D,CustomerCode T,ItemDesc M,SalesMan T,Authorise T,Discount F,VAT F,Commission F,FinishedPayment T,DeliverItems T,OrderNo T,DueDate D,StockItem T,SalesLocations T,ItemQty F,UnitPrice F,AltUnitPrice F,ItemAmount F,BulkRetFact I,CostPrice F,Credtedby T,InvoiceType T,AttachTo T,PBContent T,LME T,QP T,DiscountRate F",
        "ProformaInvoice|CompanyCode T,AcctYear T,VoucherNumber T,SerialNo I,CurrencyCode T,ExchangeRate F,TotalInvoiceAmount F,TransDate D,CustomerType T,CustomerCode T,ItemDesc M,SalesMan T,Authorise T,Discount F,VAT F,Commission F,StockItem T,ItemQty F,UnitPrice F,AltUnitPrice F,ItemAmount F,BulkRetFact I",
        "Receipts|CompanyCode T,AcctYear T,VoucherNumber T,SerialNo I,CurrencyCode T,ExchangeRate F,ItemAmount F,ReceivingMode T,ReceivingCode T,ChequeNumber T,TransDate D,CustomerCode T,ItemDesc M,Authorise T,ItemGlAccount T,InvoiceNo T,InvoiceAmount F,Credtedby T",
        "CustomerDeposit|CompanyCode T,AcctYear T,VoucherNumber T,SerialNo I,CurrencyCode T,ExchangeRate F,ItemAmount F,ReceivingMode T,ReceivingCode T,ChequeNumber T,TransDate D,CustomerCode T,ItemDesc M,Authorise T,ItemGlAccount T",
        "SalesReturns|CompanyCode T,AcctYear T,VoucherNumber T,SalesNumber T,SerialNo I,TotalAmountReturned F,TransDate D,CustomerType T,CustomerCode T,ItemDesc M,StockItem T,SalesLocations T,ItemQty F,BulkRetFact I,QtyBought F",
        "SalesTransactions|CompanyCode T,AcctYear T,VoucherNumber T,SerialNo I,TransSource T,TransDate D,Description M,CustomerType T,CustomerCode T,PaymentMode T,SalesMan T,UserID T,Discount F,VAT F,Commission F,TotalAmount F,ItemAmount F,StockItem T,SalesLocations T,ItemQty F,BulkRetFact I,CostPrice F,CurrencyCode T,ExchangeRate F,OPDateTime D,PaymentModeStr M,SalesServiceMan T",
        "SalesExclude|CompanyCode T,AcctYear T,Excluded T,TransDate D,VoucherNumber T,TransAmount F,VAT F",
        "ExpensesManager|CompanyCode T,AcctYear T,VoucherNumber T,SerialNo I,CurrencyCode T,ExchangeRate F,TotalAmountPaid F,PaymentMode T,PaymentCode T,ChequeNumber T,TransDate D,CustomerMode T,CustomerCode T,PayeesName T,ItemDesc M,Authorise T,PreparedBy T,IncludeCost T,ItemGlAccount T,ItemAmount F,Qty F",
        "QuickPOS|CompanyCode T,ParamName T,ParamValue T",
        "ContainerItems|CompanyCode T,AcctYear T,VoucherNumber T,ItemQty I,ContainerName T",
        "BandRestrict|CompanyCode T,UserId T,ItemBrand T",
        "MobileMoney|CompanyCode T,AcctYear T,VoucherNumber T,TransAmount F,Charges F,TransDate D,SenderName T,ReceiverName T,AcountNo T,BankName T,PhoneNo T,CustAddress M,Authorise T,UserID T",
        "MobileMoneyCharges|CompanyCode T,SN I,AmountFrom F,AmountTo F,AmountCharged F",
        "WeightBill|CompanyCode T,AcctYear T,LoadingPermitNumber T,CustomerCode T,VehicleCode T,MaterialCode T,InitialWeight I,LoadWeight I,NetWeight I,CurrencyCode T,ExchangeRate F,UnitPrice F,Discount F,NetWeightBill F,LoadingPermitDate D,WeightBillDate D,Credtedby T,OPDateTime D,CustomerAllocation T,AllocationGlAccount T",
        "CustomerDiscount|CompanyCode T,AcctYear T,LoadingPermitNumber T,CustomerCode T,DiscountMonth T,DiscountRate F,PaymentStatus T,NetWeightBill F,DiscountAmount F,TransDate D",
        "WeightBillPrice|CompanyCode T,ItemCode T,CustomerRating T,UnitPrice F,CostPrice F",
        "AssetClass|CompanyCode T,AssetCode T,Description T,DepLife I",
        "FixedAsset|CompanyCode T,AssetNumber T,AssetDesc T,AssetFullDetails M,AssetClass T,TransDate D,CostOfPurchase F,FALedger T,AccumLedger T,AssetStatus T",
        "FAComponent|CompanyCode T,ComponentNumber T,AssetNumber T,ComponentDesc T,TransDate D,ComponentCost F,DepLife I",
        "FATransactions|CompanyCode T,AcctYear T,AssetNumber T,VoucherNumber T,TransSource T,PeriodNo I,TransDate D,TransAmount F,DebitCredit T",
        "FADepreciations|CompanyCode T,AssetNumber T,DepYear I,DepMonth I,MonthlyDep F,VoucherNumber T,TransSource T",
        "Staff|CompanyCode T,StaffNo T,Title T,Surname T,FirstName T,OtherName T,DateOfBirth D,StaffStatus T,Sex T,MaritalStatus T,Religion T,Nationality T,StateOfOrigin T,LocalGovt T,AppointDate D,ConfStatus T,ConfDate D,ProbPeriod I,Department T,Designation T,AttachSpriviRix T,SalaryLevel T,OtherInfo M,Picture1 M,Picture2 M,Signature M,HomeAddress M,OfficeAddress M,ContactPhone T,ContactPhone2 T,Email T,Email2 T,Fax T,BB T,Facebook T,Twitter T",
        "StaffPayItems|CompanyCode T,StaffNo T,SerialNo I,PayItemCode T,AnualAmount F",
        "PayrollItem|CompanyCode T,PayItemCode T,PayItemDesc T,PayItemType T,GLAccount T",
        "SalaryLevel|CompanyCode T,SalaryLevelCode T,SalaryLevelDesc T,PayItemCode T,SerialNo I,AnualAmount F",
        "MonthPayDeduct|CompanyCode T,AcctYear T,TransNo T,PayItemCode T,TransAmount F,TransDate D,StaffNo T,TransMonth T",
        "StaffTransactions|CompanyCode T,AcctYear T,PeriodNo T,StaffNo T,SerialNo I,PayItemType T,PayItemCode T,TransAmount F,TransSource T,TransDate D",
        "Members|CompanyCode T,MemberNo T,Title T,Surname T,FirstName T,OtherName T,DateOfBirth D,Sex T,MaritalStatus T,Nationality T,StateOfOrigin T,LocalGovt T,ContactAddress M,ContactPhone T,ContactPhone2 T,Email T,Email2 T,Fax T,MembershipDate D,BornAgain T,MemberPicture B",
        "MembersMultipleEntry|CompanyCode T,MemberNo T,MultipleType T,MultipleCode T",
        "MemberTransactions|CompanyCode T,AcctYear T,MemberNo T,VoucherNumber T,TransSource T,TransDate D,DebitCredit T,TransAmount F,ItemDesc M",
        "MemberActivities|CompanyCode T,MemberNo T,ActivityDate D,ActivityType T,ActivityDescription M",
        "Programmes|CompanyCode T,ProgrammeCode T,ProgrammeDesc T",
        "Remittance|CompanyCode T,TransDate D,SerialNo I,OfferingType T,ItemAmount F",
        "RemittanceSetup|CompanyCode T,OfferingType T,BranchType T,RemitPercentage F",
        "VowsFufilled|CompanyCode T,VoucherNumber T,SerialNo I,CurrencyCode T,ExchangeRate F,ItemAmount F,ReceivingMode T,ReceivingCode T,ChequeNumber T,TransDate D,CustomerCode T,ItemDesc M,Authorise T,ItemGlAccount T,InvoiceNo T,InvoiceAmount F",
        "Students|CompanyCode T,StudentNo T,Surname T,FirstName T,OtherName T,StudentClass T,StudentSubClass T,StudentBalance F,DateOfBirth D,RegDate D,Sex T,Nationality T,StateOfOrigin T,LocalGovt T,Disability T,PreviousSchool1 T,PreviousSchool2 T,StudentPicture B,StudentStatus T,GraduatingSession T,GraduatingComment M,ParentID T",
        "Parents|CompanyCode T,UserId T,ParentPassword M,Surname T,FirstName T,OtherName T,Title T,Nationality T,StateOfOrigin T,LocalGovt T,MaritalStatus T,Religion T,HomeAddress M,OfficeAddress M,ContactPhone T,ContactPhone2 T,Email T,Email2 T,Fax T,BB T,Facebook T,Twitter T,ParentPicture B",
        "StudentTransactions|CompanyCode T,AcctYear T,StudentNo T,VoucherNumber T,TransSource T,TransDate D,DebitCredit T,TransAmount F,ItemDesc M,AcademicSession T,StudentClass T,Term T",
        "StudentActivities|CompanyCode T,StudentNo T,ActivityDate D,AcademicSession T,StudentClass T,Term T,ActivityType T,ActivityDescription M,ReferenceNo T",
        "StudentInvoice|CompanyCode T,FinishedPayment T,InvoiceNo T,StudentNo T,SudentClass T,Term T,AcademicSession T,SN I,ItemDesc M,InvoiceDate D,DueDate D,TransAmount F,Qty F,UnitCost F",
        "StudentReceipt|CompanyCode T,VoucherNumber T,SerialNo I,CurrencyCode T,ExchangeRate F,ItemAmount F,ReceivingMode T,ReceivingCode T,ChequeNumber T,TransDate D,CustomerCode T,ItemDesc M,Authorise T,SudentClass T,Term T,ItemGlAccount T,InvoiceNo T,InvoiceAmount F",
        "InvoiceParameters|CompanyCode T,LastInvNo T,InvPrefix T,LastRecNo T,RecPrefix T,InvFooter M,RecFooter M,PageFooter M",
        "InvoiceListFormat|CompanyCode T,SN I,ItemDesc M,Qty F,UnitCost F",
        "Scores|CompanyCode T,StudentNo T,AcademicSession T,StudentClass T,Term T,subjects T,CAScore F,ExamScore F,CAObtain F,ExamObtain F,Grades T",
        "AverageScore|CompanyCode T,StudentNo T,AcademicSession T,StudentClass T,Term T,StudentSubClass T,StudentAverageScore F,StudentPosition T,TotalStudentNo I,TeachersComment M,HeadComment M,HousemasterComment M,SportCmt M,HandlingTool M,Musical M,Punctuality M,AttPresent T,AttAbsent T,NextTermBegins T,NextTermEnds T",
        "ScoreGrade|CompanyCode T,TermMode T,GradePrefix T,ScoreFrom F,ScoreTo F",
        "LinkUIDToClass|CompanyCode T,UserID T,ClassCode T"
    }

    ' Records waiting for authorisation (frmAuthorisationTrans copies them into the main table):
    ' each has the columns of the table it is named after, without the 2, and those after "+".
    Private ReadOnly PendingTables As String() = {"CashLodgement2", "Customers2", "DebitCreditNote2", "DeliveryNote2", "FAComponent2", _
        "FixedAsset2", "GLAccounts2+Credtedby T", "GLBanks2", "GLCash2", "GoodsDispatch2", "GoodsReceived2", "Invoices2", "Payments2+PostedDate D", "PurchaseOrder2", _
        "Receipts2", "Staff2", "StockIssue2", "StockItems2", "StockTake2", "StockTransfer2", "Vendors2"}

    ' Audit copies (Temp + table name) read by frmAuditing, frmJournalVoucher and
    ' frmGenerateWeightBill: the table's columns followed by AuditColumns.
    Private ReadOnly AuditedTables As String() = {"CashLodgement", "Customers", "DeliveryNote", "GLAccounts", "GLBanks", "GoodsReceived", _
        "Invoices", "JournalVoucher", "Parents", "Payments", "Receipts", "Sales", "StockIssue", "StockItems", "StockTransfer", _
        "StudentInvoice", "StudentReceipt", "Students", "SupplierInvoice", "Vendors", "WeightBill"}
    ''' <summary>
    ''' These columns are appended to each audited table's columns unless the table already has a
    ''' column of that name, whatever its case. Parents already has UserId, so TempParents gains
    ''' only TransSource through AudYear and keeps its own UserId.
    ''' </summary>
    Private Const AuditColumns As String = "UserId T,TransSource T,OpMode T,SystemName T,OpDate D,AudVoucher T,AudYear T"

    ' logs\DBSystem.mdb (frmParent.SystemQueryString), always Access. SyncParameters is read
    ' there by FlexPlusSync, DisplayPoleSettings by POSSales.
    Private ReadOnly SystemTables As String() = {
        "DBSettings|DBType T,DbSource T,ServerNameOrLocation M,SystemTheme T,DateFormat T,SystemDate M,InstallationDate M,ClientID T,RemUserId T,RemPass M,DBPosition T",
        "ReceiptPrinterSettings|SalesRecFormat T,RecPrinter T,PrintOnSave T,RecFooter M",
        "SMSLog|Message M,PhoneNo T,ClientID T,Password T,Sender T",
        "SyncParameters|DataSource T,DBName T,DBUser T,DBPassword T",
        "DisplayPoleSettings|EnablePole T,PortName T,BaudRate T,Parity T,DataBits T,StopBits T,ShowError T,CharRestriction T,NoOfChars T,NumericOnly T,AmountPrefix T,NoOfLines T"}

    ''' <summary>
    ''' These names go to BuildTables as OnlyNames, which compares them with Array.IndexOf and so
    ''' matches case. They must be spelt as in Tables and PendingTables. Staff2 is the pending copy
    ''' that BusinessTables derives from Staff.
    ''' </summary>
    Private ReadOnly PayrollTables As String() = {"Staff", "Staff2", "StaffPayItems", "PayrollItem", "SalaryLevel", "MonthPayDeduct", "StaffTransactions"}

    ''' <summary>Fills frmParent's DT type names for frmParent.DBType.</summary>
    Public Sub SetDataType()
        ' Unlike DBSystem and CreateDatabase, this takes the type from frmParent.DBType. That is
        ' the type of the configured business database, so later column definitions match the
        ' connection NewConnection opens.
        SetDataTypeFor(frmParent.DBType)
    End Sub

    ''' <summary>
    ''' Only the exact value "MSSQL" selects SQL Server names; any other value, including "Access"
    ''' and "PDA", selects the Jet names. Both branches assign every DT field, so no field keeps a
    ''' value from an earlier type.
    ''' </summary>
    Private Sub SetDataTypeFor(ByVal DBType As Object)
        If DBType = "MSSQL" Then
            ' The SQL Server names; DTLDate is the one ColumnType uses for "D" columns, so dates
            ' keep their time of day.
            frmParent.DTVarchar250 = "varchar(250)" : frmParent.DTVarcharMax = "varchar(max)" : frmParent.DTFloat = "float"
            frmParent.DTSDate = "date" : frmParent.DTLDate = "datetime" : frmParent.DTInt = "int"
            frmParent.DTBinary = "varbinary(max)" : frmParent.DTAutoIncrement = "int identity(1,1)"
        Else
            ' The Jet names: both date fields become DATETIME, and binary data becomes LONGBINARY.
            frmParent.DTVarchar250 = "TEXT(250)" : frmParent.DTVarcharMax = "LONGTEXT" : frmParent.DTFloat = "DOUBLE"
            frmParent.DTSDate = "DATETIME" : frmParent.DTLDate = "DATETIME" : frmParent.DTInt = "INTEGER"
            frmParent.DTBinary = "LONGBINARY" : frmParent.DTAutoIncrement = "COUNTER"
        End If
    End Sub

    ''' <summary>
    ''' Maps a type code to a name from frmParent's DT fields, so SetDataTypeFor must run first. For
    ''' example, "Passwords M" becomes varchar(max) on SQL Server and LONGTEXT on Access.
    ''' </summary>
    Private Function ColumnType(ByVal Code As String) As String
        Select Case Code
            Case "M" : Return frmParent.DTVarcharMax
            Case "F" : Return frmParent.DTFloat
            Case "I" : Return frmParent.DTInt
            Case "D" : Return frmParent.DTLDate
            Case "B" : Return frmParent.DTBinary
            ' "T" and any unknown code fall through to the 250-character text type, so a mistyped
            ' code still creates a text column.
            Case Else : Return frmParent.DTVarchar250
        End Select
    End Function

    ''' <summary>Table name to its column list ("Name Code,...") for the entries given.</summary>
    Private Function Parse(ByVal Entries As String()) As Dictionary(Of String, String)
        ' Keys ignore case, so "users" in Tables and the names in PendingTables and AuditedTables
        ' find their entries however they are capitalised.
        Dim Result As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each Entry As String In Entries
            Dim Bar As Integer = Entry.IndexOf("|"c)
            ' Assigning by key rather than calling Add means a repeated name overwrites the
            ' earlier definition instead of throwing.
            Result(Entry.Substring(0, Bar)) = Entry.Substring(Bar + 1)
        Next
        Return Result
    End Function

    ''' <summary>The business tables with their pending and audit copies.</summary>
    Private Function BusinessTables() As Dictionary(Of String, String)
        ' The dictionary is built fresh on each call, so the shared arrays are never changed.
        Dim Result As Dictionary(Of String, String) = Parse(Tables)
        For Each Entry As String In PendingTables
            Dim Part As String() = Entry.Split("+"c)
            ' Drops the trailing "2" to find the base table and appends any columns after "+". For
            ' example, "GLAccounts2+Credtedby T" yields GLAccounts2 with every GLAccounts column
            ' followed by ",Credtedby T". A base name missing from Tables throws
            ' KeyNotFoundException.
            Result(Part(0)) = Result(Part(0).Substring(0, Part(0).Length - 1)) & If(Part.Length > 1, "," & Part(1), "")
        Next
        ' Audit copies are derived from the base definitions only, since no name here ends in "2".
        For Each Name As String In AuditedTables
            Dim Columns As String = Result(Name)
            For Each Extra As String In AuditColumns.Split(","c)
                ' The search text is built from a leading comma plus the lower-cased name and a
                ' trailing space. That pattern matches a column name exactly and not a longer name
                ' that starts the same way. Prefixing Columns with a comma lets the first column
                ' be matched too.
                If Not ("," & Columns.ToLower()).Contains("," & Extra.Split(" "c)(0).ToLower() & " ") Then Columns &= "," & Extra
            Next
            ' For example, Sales yields TempSales, which has all the Sales columns followed by
            ' UserId, TransSource, OpMode, SystemName, OpDate, AudVoucher and AudYear.
            Result("Temp" & Name) = Columns
        Next
        Return Result
    End Function

    ''' <summary>The column names of Table in lower case, or Nothing when Conn's database has no such table.</summary>
    Private Function ExistingColumns(ByVal Conn As Object, ByVal Table As String) As List(Of String)
        Dim Reader As Object
        Try
            ' "where 1=0" returns no rows but still exposes the column names. No transaction is
            ' passed, because schema work runs outside frmParent.Tx.
            Reader = NewCommand("select * from [" & Table & "] where 1=0", Conn, Nothing).ExecuteReader()
        Catch ex As Exception
            ' Any failure counts as a missing table, not only a missing name, so BuildTables will
            ' then attempt CREATE TABLE.
            Return Nothing
        End Try
        Dim Names As New List(Of String)
        For i As Integer = 0 To Reader.FieldCount - 1
            ' Names are lower-cased so BuildTables can compare them without regard to case.
            Names.Add(Convert.ToString(Reader.GetName(i)).ToLower())
        Next
        ' The reader is closed before BuildTables sends its next command, since a SqlConnection
        ' without multiple active result sets refuses a command while a reader is open.
        Reader.Close()
        Return Names
    End Function

    ''' <summary>
    ''' Creates each table of Defs (only those in OnlyNames, when given) that Conn's database
    ''' lacks, and adds the columns an existing table lacks.
    ''' </summary>
    Private Sub BuildTables(ByVal Conn As Object, ByVal Defs As Dictionary(Of String, String), ByVal OnlyNames As String())
        ' The connection type picks the ALTER syntax: SQL Server takes "ADD [col] type", while the
        ' Access branch writes "ADD COLUMN [col] type".
        Dim Sql As Boolean = TypeOf Conn Is SqlConnection
        For Each Table As KeyValuePair(Of String, String) In Defs
            ' A Nothing list means every table in Defs. Otherwise a table is skipped unless its
            ' name matches an OnlyNames entry exactly, including case.
            If OnlyNames IsNot Nothing AndAlso Array.IndexOf(OnlyNames, Table.Key) < 0 Then Continue For
            ' Nothing means the table is absent, and the loop below gathers a full column list. A
            ' list means the table exists, and the loop adds each missing column at once.
            Dim Have As List(Of String) = ExistingColumns(Conn, Table.Key)
            Dim Columns As New List(Of String)
            For Each Column As String In Table.Value.Split(","c)
                Dim Part As String() = Column.Trim().Split(" "c)
                ' Each column has the form "Name Code", so a column without a code would fail on
                ' Part(1). For example, "CoyLogo B" becomes "[CoyLogo] varbinary(max)" on SQL
                ' Server.
                Dim Definition As String = "[" & Part(0) & "] " & ColumnType(Part(1))
                If Have Is Nothing Then
                    Columns.Add(Definition)
                ElseIf Not Have.Contains(Part(0).ToLower()) Then
                    NewCommand("ALTER TABLE [" & Table.Key & "] ADD " & If(Sql, "", "COLUMN ") & Definition, Conn, Nothing).ExecuteNonQuery()
                End If
            Next
            If Have Is Nothing Then
                ' For example, AutoUpdate on Access becomes "CREATE TABLE [AutoUpdate]
                ' ([LastUpdateDate] TEXT(250), [ModuleName] TEXT(250))".
                NewCommand("CREATE TABLE [" & Table.Key & "] (" & String.Join(", ", Columns) & ")", Conn, Nothing).ExecuteNonQuery()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Creates the business database (logs\DBAdmin.mdb; the chosen folder for a Network source;
    ''' logs\DBPDA.mdb for PDA; the SQL Server catalog for MSSQL) and its tables. Existing tables
    ''' are kept. On failure the message is shown and ErrorInd becomes "Y".
    ''' </summary>
    Public Sub CreateDatabase(ByRef ErrorInd As Object, ByVal DbSource As Object, ByVal DBType As Object, ByVal ServerName As Object)
        ' Every step runs inside this Try, so any failure ends in the message box and ErrorInd =
        ' "Y". ErrorInd is never cleared on success, so the caller must set it before calling.
        Try
            ' The DBType argument chooses the type names, not frmParent.DBType, and frmParent's DT
            ' fields keep these names after the call returns.
            SetDataTypeFor(DBType)
            ' This name serves both as the SQL Server catalog and as the Access file name.
            Dim Name As String = DatabaseName(1, DBType)
            Dim Conn As Object
            If DBType = "MSSQL" Then
                Dim Login As String = SqlLogin(ServerName)
                ' The connection goes to master because the target catalog may not exist yet.
                Dim Master As New SqlConnection(Login & ";Initial Catalog=master")
                Master.Open()
                Try
                    ' The DB_ID check makes creation repeatable: an existing catalog is kept, not
                    ' recreated.
                    NewCommand("IF DB_ID('" & Name & "') IS NULL CREATE DATABASE [" & Name & "]", Master, Nothing).ExecuteNonQuery()
                Finally
                    ' Master is closed even if CREATE DATABASE throws; the error then reaches the
                    ' outer Catch.
                    Master.Close()
                End Try
                Conn = New SqlConnection(Login & ";Initial Catalog=" & Name)
            Else
                Dim Folder As String = Convert.ToString(frmParent.LocalAccessDBLoc)
                ' PDA always uses the local folder, even when DbSource is "Network". For other
                ' types, a Network source uses ServerName as the folder and records it in
                ' frmParent.NetworkAccessDBLoc.
                If DBType <> "PDA" AndAlso DbSource = "Network" Then
                    Folder = Convert.ToString(ServerName)
                    frmParent.NetworkAccessDBLoc = ServerName
                End If
                ' A trailing separator is added only when missing. For example, "C:\Data" becomes
                ' "C:\Data/", so the file path reads "C:\Data/" followed by the name and ".mdb".
                If Not Folder.EndsWith("/") AndAlso Not Folder.EndsWith("\") Then Folder &= "/"
                Dim FilePath As String = Folder & Name & ".mdb"
                ' The OleDb stand-in keeps each .mdb as a SQLite file, so an empty file is an empty database.
                If Not File.Exists(FilePath) Then File.Create(FilePath).Close()
                Conn = New OleDbConnection(AccessConnectionString(FilePath))
            End If
            ' The Access and SQL Server branches both meet here with an unopened connection.
            ' Closing it in Finally still lets a build error reach the outer Catch.
            Conn.Open()
            Try
                ' Nothing as the list builds every business table, along with its pending and Temp
                ' copies.
                BuildTables(Conn, BusinessTables(), Nothing)
            Finally
                Conn.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Database Creation")
            ErrorInd = "Y"
        End Try
    End Sub

    ''' <summary>Creates the tables of logs\DBSystem.mdb after the template has been copied there.</summary>
    Public Sub DBSystem()
        ' The system database is always Access, so Jet type names are set for this build whatever
        ' frmParent.DBType holds.
        SetDataTypeFor("Access")
        Try
            Dim Conn As New OleDbConnection(frmParent.SystemQueryString)
            Conn.Open()
            Try
                ' Only the SystemTables definitions are built here; the business tables never go
                ' into this file.
                BuildTables(Conn, Parse(SystemTables), Nothing)
            Finally
                Conn.Close()
            End Try
        Finally
            ' Restoring the type names for frmParent.DBType in Finally keeps later business-table
            ' builds correct even when this one throws. The exception itself still reaches the
            ' caller, since nothing catches it here.
            SetDataType()
        End Try
    End Sub

    ''' <summary>Creates the payroll tables the payroll database lacks.</summary>
    Public Sub DBPayroll()
        ' Database 4 takes only the payroll tables, created or extended with any missing columns.
        ' The type names come from frmParent.DBType.
        UpdateSchema(4, PayrollTables)
    End Sub

    ''' <summary>
    ''' Brings the database of Index up to the tables and columns above (only those in
    ''' OnlyNames, when given): missing tables are created and missing columns added.
    ''' </summary>
    Public Sub UpdateSchema(ByVal Index As Object, ByVal OnlyNames As String())
        ' Without this call the DT fields could still hold names set for another type by
        ' CreateDatabase or DBSystem.
        SetDataType()
        Dim Conn As Object = NewConnection(Index)
        Conn.Open()
        Try
            ' Every database index builds from the same BusinessTables definitions. OnlyNames
            ' alone limits which tables one database receives, and Nothing brings in all of them.
            BuildTables(Conn, BusinessTables(), OnlyNames)
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>Stores ProgramDate as the AutoUpdate date of ModuleName.</summary>
    Public Sub SetUpdateDate(ByVal ModuleName As Object, ByVal ProgramDate As Object)
        Dim Conn As Object = NewConnection(1)
        Conn.Open()
        Try
            ' Only an existing AutoUpdate row for ModuleName is changed; with no such row the
            ' update affects nothing and no row is added. Appending "" turns a Nothing argument
            ' into an empty string.
            NewCommand("update AutoUpdate set LastUpdateDate=? where ModuleName=?", Conn, Nothing, ProgramDate & "", ModuleName & "").ExecuteNonQuery()
        Finally
            Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the local business database with the copy in the folder xPath: the .mdb file of
    ''' the same name for Access, the backup file (name.bak) for SQL Server.
    ''' </summary>
    Public Sub DataBaseRestore(ByVal xPath As Object)
        ' The single-argument DatabaseName gives the name for database 1 under the configured
        ' type. It names both the backup file and the target.
        Dim Name As String = DatabaseName(1)
        If frmParent.DBType = "MSSQL" Then
            Dim Master As New SqlConnection(SqlLogin(frmParent.ServerNameOrLocation) & ";Initial Catalog=master")
            Master.Open()
            Try
                ' The restore runs on master, because a database cannot be restored over while
                ' connected to itself. WITH REPLACE overwrites the existing catalog. Failures are
                ' not caught here and reach the caller.
                NewCommand("RESTORE DATABASE [" & Name & "] FROM DISK=? WITH REPLACE", Master, Nothing, Path.Combine(Convert.ToString(xPath), Name & ".bak")).ExecuteNonQuery()
            Finally
                Master.Close()
            End Try
        Else
            ' Overwrite is True, so the local file is replaced. AccessFolder's result is joined
            ' directly to the name, so it must already end with a separator.
            File.Copy(Path.Combine(Convert.ToString(xPath), Name & ".mdb"), AccessFolder() & Name & ".mdb", True)
        End If
    End Sub

End Module
