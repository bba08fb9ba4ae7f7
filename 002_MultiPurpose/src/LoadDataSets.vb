''' <summary>
''' Loads the company's lookup lists (GL, bank and cash accounts, customers, vendors, stock items,
''' payroll items and many categories kept in the shared Entries table) into DataSets stored as
''' shared properties on frmParent. Most methods follow the same path: when OperationType is "Add"
''' they first open the matching maintenance form modally in add mode, and only after that dialog
''' closes do they run a select limited to frmParent.CoyCode through DBCONN.LoadDataset. The result
''' is stored on frmParent, a "New" placeholder row and, where asked, a blank row are appended, and
''' DefaultView.Sort is set on the display column. Because the reload comes after the dialog, a
''' record added there appears in the refreshed list. Each call replaces the DataSet object on
''' frmParent, so anything still holding the previous object keeps its old rows.
''' </summary>
Public Class LoadDataSets

    Public NewValue As Object

    ''' <summary>
    ''' Rebuilds frmParent.GLDs with the GL accounts of one currency, optionally narrowed to one
    ''' AccountGroup. The parameters are untyped, so comparisons such as IncludeEmpty = "Y" are
    ''' resolved at run time, and a Nothing argument compares equal to an empty string; passing
    ''' Nothing for AccountGroup therefore skips the group filter.
    ''' </summary>
    Public Shared Sub GLAccounts(ByVal CurrencyCode, ByVal OperationType, ByVal AccountGroup, ByVal IncludeEmpty)
        ' Any OperationType other than "Add" skips the dialog and only reloads the list.
        If OperationType = "Add" Then
            ' ShowDialog cannot be called on a form that is already visible, so the form is closed
            ' before it is reopened modally in add mode.
            frmGLAccounts.Close()
            frmGLAccounts.AddItem = "Y"
            frmGLAccounts.AddItemCurrencyCode = CurrencyCode
            ' ShowDialog blocks until the user closes the form, so the select below runs
            ' afterwards and picks up an account saved there; AddItemCurrencyCode hands the list's
            ' currency to the form beforehand.
            frmGLAccounts.ShowDialog()
        End If
        ' The property holds an empty DataSet from here until the loaded one replaces it below.
        frmParent.GLDs = New DataSet
        ' The leading " 02" is part of the string handed to DBCONN.LoadDataset, placed ahead of
        ' the select text. CurrencyCode is joined with "" so Nothing becomes an empty string, and
        ' each single quote is doubled, so a value such as O'B becomes O''B and stays inside the
        ' quoted literal; CoyCode is inserted as it stands.
        Dim SQLP As Object = " 02" & _
          "select AcctCode,AcctName from GLAccounts where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and CurrencyCode='" & Replace(CurrencyCode & "", "'", "''") & "'"
        ' Example: AccountGroup "Assets" appends " and AccountGroup='Assets'" to the where clause;
        ' it has to be added before the order by clause, which SQL requires to come last.
        If AccountGroup <> "" Then
            SQLP = SQLP & " and AccountGroup='" & Replace(AccountGroup & "", "'", "''") & "'"
        End If
        SQLP = SQLP & "  order by AcctName ASC"
        Dim DS As DataSet = Nothing
        ' DS goes in as Nothing; the lines after read DS.Tables(0), so they rely on LoadDataset
        ' having filled DS with at least one table.
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.GLDs = DS
        Dim DR As DataRow = Nothing
        ' Rows.Add() with no values appends a row whose other columns keep their defaults. The
        ' placeholder is identified by AcctCode "New", so a real account whose code is literally
        ' New could not be told apart from it by code alone.
        DR = frmParent.GLDs.Tables(0).Rows.Add()
        DR("AcctCode") = "New"
        DR("AcctName") = " --New GL Account--"
        ' With "Y" a second row with an empty code and a single-space name is added as a blank
        ' choice; any other value, including Nothing, leaves it out.
        If IncludeEmpty = "Y" Then
            DR = frmParent.GLDs.Tables(0).Rows.Add()
            DR("AcctCode") = ""
            DR("AcctName") = " "
        End If
        ' Only the DefaultView is sorted; Tables(0).Rows keeps the query order with the added rows
        ' at the end. In the sorted view the space-led placeholder and blank names come ahead of
        ' names starting with a letter or digit.
        frmParent.GLDs.Tables(0).DefaultView.Sort = "AcctName"
    End Sub

    ''' <summary>
    ''' Same flow as GLAccounts for payroll items, with no currency or group filter, and the
    ''' frmPayrollItem dialog is opened without a currency.
    ''' </summary>
    Public Shared Sub PayItem(ByVal OperationType, ByVal IncludeEmpty)
        If OperationType = "Add" Then
            frmPayrollItem.Close()
            frmPayrollItem.AddItem = "Y"
            frmPayrollItem.ShowDialog()
        End If
        frmParent.PayItemDs = New DataSet
        ' Rows come from PayrollItem for the current company only, ordered by PayItemDesc in the
        ' query and again by the DefaultView sort set at the end.
        Dim SQLP As Object = " 04" & _
          "select PayItemCode,PayItemDesc from PayrollItem where CompanyCode='" & frmParent.CoyCode & "' order by PayItemDesc ASC"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.PayItemDs = DS
        Dim DR As DataRow = Nothing
        ' The placeholder is keyed by PayItemCode "New"; its description begins with a space,
        ' which orders it ahead of lettered descriptions once the view is sorted.
        DR = frmParent.PayItemDs.Tables(0).Rows.Add()
        DR("PayItemCode") = "New"
        DR("PayItemDesc") = " --New Pay Item--"
        ' The blank row is optional here and needs IncludeEmpty exactly "Y".
        If IncludeEmpty = "Y" Then
            DR = frmParent.PayItemDs.Tables(0).Rows.Add()
            DR("PayItemCode") = ""
            DR("PayItemDesc") = " "
        End If
        frmParent.PayItemDs.Tables(0).DefaultView.Sort = "PayItemDesc"
    End Sub

    ''' <summary>
    ''' Salary levels for the current company, with the same add dialog, placeholder and optional
    ''' blank row as PayItem.
    ''' </summary>
    Public Shared Sub SalaryLevel(ByVal OperationType, ByVal IncludeEmpty)
        If OperationType = "Add" Then
            frmSalaryLevel.Close()
            frmSalaryLevel.AddItem = "Y"
            frmSalaryLevel.ShowDialog()
        End If
        frmParent.SalaryLevelDs = New DataSet
        ' DISTINCT applies to the whole selected row, not just the bracketed SalaryLevelCode, so
        ' duplicates are removed only when code and description both match; one code stored with
        ' two descriptions yields two rows.
        Dim SQLP As Object = " 04" & _
          "select Distinct(SalaryLevelCode),SalaryLevelDesc from SalaryLevel where CompanyCode='" & frmParent.CoyCode & "' order by SalaryLevelDesc ASC"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.SalaryLevelDs = DS
        Dim DR As DataRow = Nothing
        ' The placeholder sets only SalaryLevelCode and SalaryLevelDesc, the two columns the query
        ' returns.
        DR = frmParent.SalaryLevelDs.Tables(0).Rows.Add()
        DR("SalaryLevelCode") = "New"
        DR("SalaryLevelDesc") = " --New Salary Level--"
        If IncludeEmpty = "Y" Then
            DR = frmParent.SalaryLevelDs.Tables(0).Rows.Add()
            DR("SalaryLevelCode") = ""
            DR("SalaryLevelDesc") = " "
        End If
        frmParent.SalaryLevelDs.Tables(0).DefaultView.Sort = "SalaryLevelDesc"
    End Sub

    ''' <summary>
    ''' Customer list for one currency. Unlike GLAccounts there is no IncludeEmpty option, so only
    ''' the "New" placeholder is appended.
    ''' </summary>
    Public Shared Sub Customers(ByVal CurrencyCode, ByVal OperationType)
        If OperationType = "Add" Then
            frmCustomers.Close()
            frmCustomers.AddItem = "Y"
            frmCustomers.AddItemCurrencyCode = CurrencyCode
            frmCustomers.ShowDialog()
        End If
        frmParent.CustomerDs = New DataSet
        ' CustName is built in SQL from Surname, FirstName and OtherName separated by spaces. The
        ' query orders by Surname, and the view is later sorted by CustName, which begins with the
        ' surname, so both orders start from the same field.
        Dim SQLP As Object = " 03" & _
        "select CustomerNo,CurrencyCode, Surname +' '+ FirstName +' '+ OtherName as CustName,HomeAddress,ContactPhone,Email from Customers where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and CurrencyCode='" & Replace(CurrencyCode & "", "'", "''") & "' order by Surname"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.CustomerDs = DS
        Dim DR As DataRow = Nothing
        ' Only CustomerNo and CustName are set, so CurrencyCode, HomeAddress, ContactPhone and
        ' Email of the placeholder keep their column defaults.
        DR = frmParent.CustomerDs.Tables(0).Rows.Add()
        DR("CustomerNo") = "New"
        DR("CustName") = " --New Customer--"
        frmParent.CustomerDs.Tables(0).DefaultView.Sort = "CustName"
    End Sub

    ''' <summary>
    ''' Vendor list for one currency, shaped like Customers: add dialog with the currency handed
    ''' over, one "New" placeholder and no blank row.
    ''' </summary>
    Public Shared Sub Vendors(ByVal CurrencyCode, ByVal OperationType)
        If OperationType = "Add" Then
            frmVendors.Close()
            frmVendors.AddItem = "Y"
            frmVendors.AddItemCurrencyCode = CurrencyCode
            frmVendors.ShowDialog()
        End If
        frmParent.VendorDs = New DataSet
        ' Currency is quote-doubled as in the other loaders; VendorName is both the query order
        ' and the view sort column.
        Dim SQLP As Object = " 03" & _
        "select VendorNo,CurrencyCode,VendorName from Vendors where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and CurrencyCode='" & Replace(CurrencyCode & "", "'", "''") & "' order by VendorName"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.VendorDs = DS
        Dim DR As DataRow = Nothing
        ' The placeholder leaves CurrencyCode unset, so it is the one row in the list whose
        ' currency does not match the requested one.
        DR = frmParent.VendorDs.Tables(0).Rows.Add()
        DR("VendorNo") = "New"
        DR("VendorName") = " --New Vendor--"
        frmParent.VendorDs.Tables(0).DefaultView.Sort = "VendorName"
    End Sub

    ''' <summary>
    ''' Builds the stock item list with optional filters. UnitOfMeasure and RemoveFromReport are
    ''' flags here, not values: "Y" and "Yes" respectively switch their conditions on. The brand
    ''' condition comes from frmParent.ItemBrandFilter rather than a parameter, so whatever value
    ''' that shared property holds at the time of the call applies.
    ''' </summary>
    Public Shared Sub StockItem(ByVal OperationType, ByVal IncludeEmpty, ByVal UnitOfMeasure, ByVal RemoveFromReport)
        If OperationType = "Add" Then
            frmStockItem.Close()
            frmStockItem.AddItem = "Y"
            frmStockItem.ShowDialog()
        End If
        frmParent.StockItemDs = New DataSet
        Dim DR As DataRow = Nothing
        ' Example: with UnitOfMeasure "Y", RemoveFromReport "No" and ItemBrandFilter "Top", the
        ' conditions after CompanyCode become " and UnitOfMeasure<>''" and " and ItemBrand='Top'",
        ' followed by " order by StockDesc asc".
        Dim SQLP As Object = " 03" & _
        "select ItemCode,StockDesc,BulkRetFactor,UnitOfMeasure,AltUnitOfMeasure,ItemGroup,ItemSubGroup, ItemType,UnitPrice,UnitPrice2,BulkQty,AltUnitPrice,UnitCostPrice,AltUnitCostPrice,DiscountRate from StockItems where CompanyCode='" & frmParent.CoyCode & "'"
        ' In SQL a NULL UnitOfMeasure also fails <> '', so this condition keeps only items that
        ' have a non-empty unit.
        If UnitOfMeasure = "Y" Then
            SQLP = SQLP & " and UnitOfMeasure<>''"
        End If
        ' This flag is tested against "Yes", not "Y" as for the other flags; when set, only items
        ' whose RemoveFromReport column holds 'Yes' are returned.
        If RemoveFromReport = "Yes" Then
            SQLP = SQLP & " and RemoveFromReport='Yes'"
        End If
        ' An empty ItemBrandFilter adds no brand condition; a non-empty one is quote-doubled like
        ' the currency codes elsewhere.
        If frmParent.ItemBrandFilter <> "" Then
            SQLP = SQLP & " and ItemBrand='" & Replace(frmParent.ItemBrandFilter & "", "'", "''") & "'"
        End If
        ' The order by is appended last, after every optional condition, since SQL needs it at the
        ' end.
        SQLP = SQLP & " order by StockDesc asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.StockItemDs = DS
        ' The placeholder and optional blank row set only ItemCode and StockDesc; prices, units,
        ' groups and DiscountRate stay at their column defaults in those rows.
        DR = frmParent.StockItemDs.Tables(0).Rows.Add()
        DR("ItemCode") = "New"
        DR("StockDesc") = " --New Stock Item--"
        If IncludeEmpty = "Y" Then
            DR = frmParent.StockItemDs.Tables(0).Rows.Add()
            DR("ItemCode") = ""
            DR("StockDesc") = " "
        End If
        frmParent.StockItemDs.Tables(0).DefaultView.Sort = "StockDesc"
    End Sub

    ''' <summary>
    ''' Stock locations are rows of the shared Entries table with EntryType 'Stock Locations'. In
    ''' add mode frmEntriesDefinition is given that entry type, the INVENTORY source and
    ''' frmParent.INVStEntDefDAT before it opens.
    ''' </summary>
    Public Shared Sub StockLocation(ByVal OperationType, ByVal IncludeEmpty)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            ' All of these settings are assigned before ShowDialog, which does not return until
            ' the dialog closes, so nothing set after it reaches the open form.
            frmEntriesDefinition.AddItemEntType = "Stock Locations"
            frmEntriesDefinition.TransSource = "INVENTORY"
            frmEntriesDefinition.EntriesDAT = frmParent.INVStEntDefDAT
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.StockLocationDs = New DataSet
        ' select * returns every Entries column; the rows added below set only EntryCode and
        ' Description, which the Entries-based loaders use as code and display columns.
        Dim SQLP As Object = " 01" & _
           "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
           "and EntryType='Stock Locations' order by Description"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.StockLocationDs = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.StockLocationDs.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Location--"
        ' The optional blank row has an empty EntryCode and a single-space Description.
        If IncludeEmpty = "Y" Then
            DR = frmParent.StockLocationDs.Tables(0).Rows.Add()
            DR("EntryCode") = ""
            DR("Description") = " "
        End If
        frmParent.StockLocationDs.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Same Entries pattern as StockLocation for EntryType 'Vehicle', opening the definition form
    ''' under the WeightBridge source with frmParent.WeightBridgeSettingsEntDefDAT.
    ''' </summary>
    Public Shared Sub Vehicle(ByVal OperationType, ByVal IncludeEmpty)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Vehicle"
            frmEntriesDefinition.TransSource = "WeightBridge"
            frmEntriesDefinition.EntriesDAT = frmParent.WeightBridgeSettingsEntDefDAT
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.VehicleDs = New DataSet
        Dim SQLP As Object = " 01" & _
           "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
           "and EntryType='Vehicle' order by Description"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.VehicleDs = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.VehicleDs.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Vehicle--"
        If IncludeEmpty = "Y" Then
            DR = frmParent.VehicleDs.Tables(0).Rows.Add()
            DR("EntryCode") = ""
            DR("Description") = " "
        End If
        frmParent.VehicleDs.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Sales service men from Entries. The caller supplies the module name and the permission value
    ''' forwarded to the definition form, instead of fixed values.
    ''' </summary>
    Public Shared Sub SalesServiceMan(ByVal OperationType, ByVal ModuleName, ByVal EntPermission)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Sales Service Man"
            frmEntriesDefinition.TransSource = ModuleName
            frmEntriesDefinition.EntriesDAT = EntPermission
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.SalesServiceManDS = New DataSet
        Dim SQLP As Object = " 01" & _
               "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
               "and EntryType='Sales Service Man' order by Description"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.SalesServiceManDS = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.SalesServiceManDS.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Sales Service Man--"
        ' There is no IncludeEmpty test here: the empty-code row is appended on every call.
        DR = frmParent.SalesServiceManDS.Tables(0).Rows.Add()
        DR("EntryCode") = ""
        DR("Description") = " "
        frmParent.SalesServiceManDS.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Item groups from Entries under the INVENTORY source; only the "New" placeholder is added,
    ''' never a blank row.
    ''' </summary>
    Public Shared Sub StockItemGroup(ByVal OperationType)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Item Group"
            frmEntriesDefinition.TransSource = "INVENTORY"
            frmEntriesDefinition.EntriesDAT = frmParent.INVStEntDefDAT
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.StocItemGroupDS = New DataSet
        Dim SQLP As Object = " 01" & _
           "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
           "and EntryType='Item Group' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.StocItemGroupDS = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.StocItemGroupDS.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Item Group--"
        frmParent.StocItemGroupDS.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Item subgroups, same shape as StockItemGroup with EntryType 'Item SubGroup'.
    ''' </summary>
    Public Shared Sub StockItemSubGroup(ByVal OperationType)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Item SubGroup"
            frmEntriesDefinition.TransSource = "INVENTORY"
            frmEntriesDefinition.EntriesDAT = frmParent.INVStEntDefDAT
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.StocItemSubGroupDS = New DataSet
        Dim SQLP As Object = " 01" & _
           "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
           "and EntryType='Item SubGroup' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.StocItemSubGroupDS = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.StocItemSubGroupDS.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Item Sub Group--"
        frmParent.StocItemSubGroupDS.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Item brands, same shape as StockItemGroup with EntryType 'Item Brand'.
    ''' </summary>
    Public Shared Sub StockItemBrand(ByVal OperationType)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Item Brand"
            frmEntriesDefinition.TransSource = "INVENTORY"
            frmEntriesDefinition.EntriesDAT = frmParent.INVStEntDefDAT
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.StocItemBrandDS = New DataSet
        Dim SQLP As Object = " 01" & _
           "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
           "and EntryType='Item Brand' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.StocItemBrandDS = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.StocItemBrandDS.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Item Brand--"
        frmParent.StocItemBrandDS.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Sales men from Entries; the add dialog runs under the ARP source with
    ''' frmParent.ARPStEntDefDAT.
    ''' </summary>
    Public Shared Sub SalesMan(ByVal OperationType)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Sales Man"
            frmEntriesDefinition.TransSource = "ARP"
            frmEntriesDefinition.EntriesDAT = frmParent.ARPStEntDefDAT
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.SalesManDs = New DataSet
        Dim SQLP As Object = " 01" & _
           "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
           "and EntryType='Sales Man' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.SalesManDs = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.SalesManDs.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Sales Man--"
        frmParent.SalesManDs.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Loads either cash or bank accounts for one currency into frmParent.PaymentReceiptAccountDS.
    ''' Any PaymentReceiptMode other than "Cash", including an empty string, is treated as bank.
    ''' Both queries alias their code and name columns to AccontCode and AccontName, so the result
    ''' has the same column names whichever table was queried. No placeholder or blank rows are
    ''' appended here.
    ''' </summary>
    Public Shared Sub PaymentModeAccounts(ByVal OperationType As String, ByVal PaymentReceiptMode As String, ByVal CurrencyCode As String)
        If OperationType = "Add" Then
            ' The add dialog follows the mode as well: frmCashMgt for "Cash", frmBankMgt
            ' otherwise.
            If PaymentReceiptMode = "Cash" Then
                frmCashMgt.Close()
                frmCashMgt.AddItem = "Y"
                frmCashMgt.ShowDialog()
            Else
                frmBankMgt.Close()
                frmBankMgt.AddItem = "Y"
                frmBankMgt.ShowDialog()
            End If
        End If
        frmParent.PaymentReceiptAccountDS = New DataSet
        ' The bank query is built first and replaced wholesale when the mode is "Cash"; both share
        ' the same quote-doubled currency and return GLAccountCode and TransRefCaption.
        Dim SQLP As Object = " 02" & _
           "select BankCode as AccontCode,BankName as AccontName,GLAccountCode,TransRefCaption from GLBanks where CompanyCode='" & frmParent.CoyCode & "' " & _
           "and CurrencyCode='" & Replace(CurrencyCode & "", "'", "''") & "' order by BankName"
        If PaymentReceiptMode = "Cash" Then
            SQLP = " 02" & _
           "select CashCode as AccontCode,CashName as AccontName,GLAccountCode,TransRefCaption from GLCash where CompanyCode='" & frmParent.CoyCode & "' " & _
           "and CurrencyCode='" & Replace(CurrencyCode & "", "'", "''") & "' order by CashName"
        End If
        ' Here the frmParent property itself, holding the fresh empty DataSet assigned above, is
        ' passed to LoadDataset instead of a local variable.
        DBCONN.LoadDataset(SQLP, frmParent.PaymentReceiptAccountDS, "", "M")
        ' Sorting uses the alias AccontName, which exists for either source.
        frmParent.PaymentReceiptAccountDS.Tables(0).DefaultView.Sort = "AccontName"
    End Sub

    ''' <summary>
    ''' Payment modes from Entries with no add dialog and no "New" placeholder; only a blank row is
    ''' appended.
    ''' </summary>
    Public Shared Sub POSPaymentMode()
        frmParent.POSPaymentModeDS = New DataSet
        Dim SQLP As Object = " 01" & _
         "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
         "and EntryType='Payment Mode' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.POSPaymentModeDS = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.POSPaymentModeDS.Tables(0).Rows.Add()
        DR("EntryCode") = ""
        DR("Description") = " "
        frmParent.POSPaymentModeDS.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Bank accounts from GLBanks for one currency, with the same "New" and optional blank rows as
    ''' GLAccounts; the dialog gets the currency through AddItemCurrencyCode.
    ''' </summary>
    Public Shared Sub Bank(ByVal CurrencyCode, ByVal OperationType, ByVal IncludeEmpty)
        If OperationType = "Add" Then
            frmBankMgt.Close()
            frmBankMgt.AddItem = "Y"
            frmBankMgt.AddItemCurrencyCode = CurrencyCode
            frmBankMgt.ShowDialog()
        End If
        frmParent.BankDs = New DataSet
        Dim SQLP As Object = " 02" & _
        "select CurrencyCode,BankCode,BankName,GLAccountCode from GLBanks where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and CurrencyCode='" & Replace(CurrencyCode & "", "'", "''") & "' order by BankName"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.BankDs = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.BankDs.Tables(0).Rows.Add()
        DR("BankCode") = "New"
        DR("BankName") = " --New Bank Account--"
        If IncludeEmpty = "Y" Then
            DR = frmParent.BankDs.Tables(0).Rows.Add()
            DR("BankCode") = ""
            DR("BankName") = " "
        End If
        frmParent.BankDs.Tables(0).DefaultView.Sort = "BankName"
    End Sub

    ''' <summary>
    ''' Cash accounts here are read from Entries rows of type 'Cash Account' whose ExtraInfo1
    ''' matches the currency, while PaymentModeAccounts reads cash accounts from GLCash.
    ''' </summary>
    Public Shared Sub Cash(ByVal CurrencyCode, ByVal OperationType)
        If OperationType = "Add" Then
            frmCashMgt.Close()
            frmCashMgt.AddItem = "Y"
            frmCashMgt.AddItemCurrencyCode = CurrencyCode
            frmCashMgt.ShowDialog()
        End If
        frmParent.CashDs = New DataSet
        ' Example: CurrencyCode "USD" yields "and EntryType='Cash Account' and ExtraInfo1='USD'
        ' order by Description".
        Dim SQLP As Object = " 01" & _
           "select EntryCode,Description from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
           "and EntryType='Cash Account' and ExtraInfo1='" & Replace(CurrencyCode & "", "'", "''") & "' order by Description"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.CashDs = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.CashDs.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Cash Account--"
        frmParent.CashDs.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Student classes from Entries; the add dialog runs under the SCHOOL source with
    ''' frmParent.SchoolSettingsEntDefDAT.
    ''' </summary>
    Public Shared Sub StudentClass(ByVal OperationType)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Student Class"
            frmEntriesDefinition.TransSource = "SCHOOL"
            frmEntriesDefinition.EntriesDAT = frmParent.SchoolSettingsEntDefDAT
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.StudentClassDs = New DataSet
        Dim SQLP As Object = " 01" & _
         "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
         "and EntryType='Student Class' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.StudentClassDs = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.StudentClassDs.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Student Class--"
        frmParent.StudentClassDs.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Student sub classes, same shape as StudentClass with EntryType 'Student Sub Class'.
    ''' </summary>
    Public Shared Sub StudentSubClass(ByVal OperationType)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Student Sub Class"
            frmEntriesDefinition.TransSource = "SCHOOL"
            frmEntriesDefinition.EntriesDAT = frmParent.SchoolSettingsEntDefDAT
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.StudentSubClassDs = New DataSet
        Dim SQLP As Object = " 01" & _
         "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
         "and EntryType='Student Sub Class' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.StudentSubClassDs = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.StudentSubClassDs.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Student Sub Class--"
        frmParent.StudentSubClassDs.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Academic sessions, same shape as StudentClass with EntryType 'Academic Session'.
    ''' </summary>
    Public Shared Sub AcademicSession(ByVal OperationType)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Academic Session"
            frmEntriesDefinition.TransSource = "SCHOOL"
            frmEntriesDefinition.EntriesDAT = frmParent.SchoolSettingsEntDefDAT
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.AcademicSessionDs = New DataSet
        Dim SQLP As Object = " 01" & _
         "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
         "and EntryType='Academic Session' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.AcademicSessionDs = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.AcademicSessionDs.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Academic Session--"
        frmParent.AcademicSessionDs.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Nationalities are Entries of type 'Countries'. The source and permission forwarded to
    ''' frmEntriesDefinition come from the caller rather than fixed values.
    ''' </summary>
    Public Shared Sub Nationality(ByVal OperationType, ByVal TranSource, ByVal EntPermission)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Countries"
            frmEntriesDefinition.TransSource = TranSource
            frmEntriesDefinition.EntriesDAT = EntPermission
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.NationalityDs = New DataSet
        Dim SQLP As Object = " 01" & _
         "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
         "and EntryType='Countries' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.NationalityDs = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.NationalityDs.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Nationality--"
        frmParent.NationalityDs.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' States are Entries of type 'State Of Origin'; the caller supplies source and permission as
    ''' in Nationality.
    ''' </summary>
    Public Shared Sub State(ByVal OperationType, ByVal TranSource, ByVal EntPermission)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "State Of Origin"
            frmEntriesDefinition.TransSource = TranSource
            frmEntriesDefinition.EntriesDAT = EntPermission
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.StateDS = New DataSet
        Dim SQLP As Object = " 01" & _
              "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
              "and EntryType='State Of Origin' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.StateDS = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.StateDS.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New State--"
        frmParent.StateDS.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Local governments are Entries of type 'Local Government'; same caller-supplied source and
    ''' permission.
    ''' </summary>
    Public Shared Sub LG(ByVal OperationType, ByVal TranSource, ByVal EntPermission)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Local Government"
            frmEntriesDefinition.TransSource = TranSource
            frmEntriesDefinition.EntriesDAT = EntPermission
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.LGDS = New DataSet
        Dim SQLP As Object = " 01" & _
   "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
   "and EntryType='Local Government' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.LGDS = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.LGDS.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Local Govt--"
        frmParent.LGDS.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Religions are Entries of type 'Religion'; only the "New" placeholder is appended.
    ''' </summary>
    Public Shared Sub Religion(ByVal OperationType, ByVal TranSource, ByVal EntPermission)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Religion"
            frmEntriesDefinition.TransSource = TranSource
            frmEntriesDefinition.EntriesDAT = EntPermission
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.ReligionDS = New DataSet
        Dim SQLP As Object = " 01" & _
              "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
              "and EntryType='Religion' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.ReligionDS = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.ReligionDS.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Religion--"
        frmParent.ReligionDS.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Colours are Entries of type 'Colour', loaded into frmParent.ColourDS.
    ''' </summary>
    Public Shared Sub Colour(ByVal OperationType, ByVal TranSource, ByVal EntPermission)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Colour"
            frmEntriesDefinition.TransSource = TranSource
            frmEntriesDefinition.EntriesDAT = EntPermission
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.ColourDS = New DataSet
        Dim SQLP As Object = " 01" & _
              "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
              "and EntryType='Colour' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.ColourDS = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.ColourDS.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Colour--"
        frmParent.ColourDS.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Sizes are Entries of type 'Size', loaded into frmParent.SizeDS.
    ''' </summary>
    Public Shared Sub Size(ByVal OperationType, ByVal TranSource, ByVal EntPermission)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Size"
            frmEntriesDefinition.TransSource = TranSource
            frmEntriesDefinition.EntriesDAT = EntPermission
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.SizeDS = New DataSet
        Dim SQLP As Object = " 01" & _
              "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
              "and EntryType='Size' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.SizeDS = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.SizeDS.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Size--"
        frmParent.SizeDS.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Ratings are Entries of type 'Rating', loaded into frmParent.RatingDS.
    ''' </summary>
    Public Shared Sub Rating(ByVal OperationType, ByVal TranSource, ByVal EntPermission)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Rating"
            frmEntriesDefinition.TransSource = TranSource
            frmEntriesDefinition.EntriesDAT = EntPermission
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.RatingDS = New DataSet
        Dim SQLP As Object = " 01" & _
              "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
              "and EntryType='Rating' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.RatingDS = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.RatingDS.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Rating--"
        frmParent.RatingDS.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Categories are Entries of type 'Category', loaded into frmParent.CategoryDS.
    ''' </summary>
    Public Shared Sub Category(ByVal OperationType, ByVal TranSource, ByVal EntPermission)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Category"
            frmEntriesDefinition.TransSource = TranSource
            frmEntriesDefinition.EntriesDAT = EntPermission
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.CategoryDS = New DataSet
        Dim SQLP As Object = " 01" & _
              "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
              "and EntryType='Category' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.CategoryDS = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.CategoryDS.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Category--"
        frmParent.CategoryDS.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Departments from Entries; the source is fixed to PAYROLL while the permission value comes
    ''' from the caller.
    ''' </summary>
    Public Shared Sub Department(ByVal OperationType, ByVal EntPermission)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Department"
            frmEntriesDefinition.TransSource = "PAYROLL"
            frmEntriesDefinition.EntriesDAT = EntPermission
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.DepartmentDs = New DataSet
        Dim SQLP As Object = " 01" & _
              "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
              "and EntryType='Department' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.DepartmentDs = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.DepartmentDs.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Department--"
        frmParent.DepartmentDs.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Designations, same shape as Department with EntryType 'Designation'.
    ''' </summary>
    Public Shared Sub Designation(ByVal OperationType, ByVal EntPermission)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Designation"
            frmEntriesDefinition.TransSource = "PAYROLL"
            frmEntriesDefinition.EntriesDAT = EntPermission
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.DesignationDs = New DataSet
        Dim SQLP As Object = " 01" & _
              "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
              "and EntryType='Designation' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.DesignationDs = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.DesignationDs.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Designation--"
        frmParent.DesignationDs.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Subjects are Entries of type 'Subjects' under the SCHOOL source.
    ''' </summary>
    Public Shared Sub StudentSubject(ByVal OperationType)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Subjects"
            frmEntriesDefinition.TransSource = "SCHOOL"
            frmEntriesDefinition.EntriesDAT = frmParent.SchoolSettingsEntDefDAT
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.SubjectDS = New DataSet
        Dim SQLP As Object = " 01" & _
              "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
              "and EntryType='Subjects' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.SubjectDS = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.SubjectDS.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Subject--"
        frmParent.SubjectDS.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Church groups from Entries with caller-supplied source and permission; the blank row is
    ''' added only when IncludeEmpty is "Y".
    ''' </summary>
    Public Shared Sub ChurchGroup(ByVal OperationType, ByVal TranSource, ByVal EntPermission, ByVal IncludeEmpty)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Church Groups"
            frmEntriesDefinition.TransSource = TranSource
            frmEntriesDefinition.EntriesDAT = EntPermission
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.ChurchGroupDS = New DataSet
        Dim SQLP As Object = " 01" & _
         "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
         "and EntryType='Church Groups' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.ChurchGroupDS = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.ChurchGroupDS.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Group--"
        If IncludeEmpty = "Y" Then
            DR = frmParent.ChurchGroupDS.Tables(0).Rows.Add()
            DR("EntryCode") = ""
            DR("Description") = " "
        End If
        frmParent.ChurchGroupDS.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Church departments from Entries; only the "New" placeholder is appended.
    ''' </summary>
    Public Shared Sub ChurchDept(ByVal OperationType, ByVal TranSource, ByVal EntPermission)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Church Departments"
            frmEntriesDefinition.TransSource = TranSource
            frmEntriesDefinition.EntriesDAT = EntPermission
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.ChurchDeptDS = New DataSet
        Dim SQLP As Object = " 01" & _
         "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
         "and EntryType='Church Departments' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.ChurchDeptDS = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.ChurchDeptDS.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Dept--"
        frmParent.ChurchDeptDS.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Programmes come from their own Programmes table, keyed by ProgrammeCode and displayed by
    ''' ProgrammeDesc, and are added through frmChurchProgramme rather than the definition form.
    ''' </summary>
    Public Shared Sub ChurchProgramme(ByVal OperationType)
        If OperationType = "Add" Then
            frmChurchProgramme.Close()
            frmChurchProgramme.AddItem = "Y"
            frmChurchProgramme.ShowDialog()
        End If
        frmParent.ChurchProgrammeDS = New DataSet
        Dim SQLP As Object = " 05" & _
         "select * from Programmes where CompanyCode='" & frmParent.CoyCode & "' order by ProgrammeDesc asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.ChurchProgrammeDS = DS
        Dim DR As DataRow = Nothing
        ' The placeholder uses ProgrammeCode "New", matching the other loaders' convention for the
        ' add entry.
        DR = frmParent.ChurchProgrammeDS.Tables(0).Rows.Add()
        DR("ProgrammeCode") = "New"
        DR("ProgrammeDesc") = " --New Proggramme--"
        frmParent.ChurchProgrammeDS.Tables(0).DefaultView.Sort = "ProgrammeDesc"
    End Sub

    ''' <summary>
    ''' Offering types from Entries with caller-supplied source and permission and an optional blank
    ''' row.
    ''' </summary>
    Public Shared Sub OfferingType(ByVal OperationType, ByVal TranSource, ByVal EntPermission, ByVal IncludeEmpty)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Offering Type"
            frmEntriesDefinition.TransSource = TranSource
            frmEntriesDefinition.EntriesDAT = EntPermission
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.OfferingTypeDS = New DataSet
        Dim SQLP As Object = " 01" & _
         "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
         "and EntryType='Offering Type' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.OfferingTypeDS = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.OfferingTypeDS.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Offering Type--"
        If IncludeEmpty = "Y" Then
            DR = frmParent.OfferingTypeDS.Tables(0).Rows.Add()
            DR("EntryCode") = ""
            DR("Description") = " "
        End If
        frmParent.OfferingTypeDS.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Church branch types from Entries; only the "New" placeholder is appended.
    ''' </summary>
    Public Shared Sub ChurchBranchType(ByVal OperationType, ByVal TranSource, ByVal EntPermission)
        If OperationType = "Add" Then
            frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Church Branch Type"
            frmEntriesDefinition.TransSource = TranSource
            frmEntriesDefinition.EntriesDAT = EntPermission
            frmEntriesDefinition.ShowDialog()
        End If
        frmParent.ChurchBranchTypeDS = New DataSet
        Dim SQLP As Object = " 01" & _
         "select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
         "and EntryType='Church Branch Type' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.ChurchBranchTypeDS = DS
        Dim DR As DataRow = Nothing
        DR = frmParent.ChurchBranchTypeDS.Tables(0).Rows.Add()
        DR("EntryCode") = "New"
        DR("Description") = " --New Branch Type--"
        frmParent.ChurchBranchTypeDS.Tables(0).DefaultView.Sort = "Description"
    End Sub

    ''' <summary>
    ''' Asset classes come from the AssetClass table, keyed by AssetCode and displayed by
    ''' Description, with frmAssetClass as the add dialog.
    ''' </summary>
    Public Shared Sub AssetClass(ByVal OperationType)
        If OperationType = "Add" Then
            frmAssetClass.Close()
            frmAssetClass.AddItem = "Y"
            frmAssetClass.ShowDialog()
        End If
        frmParent.AssetClassDs = New DataSet
        Dim SQLP As Object = " 03" & _
        "select * from AssetClass where CompanyCode='" & frmParent.CoyCode & "' order by Description asc"
        Dim DS As DataSet = Nothing
        DBCONN.LoadDataset(SQLP, DS, "", "M")
        frmParent.AssetClassDs = DS
        Dim DR As DataRow = Nothing
        ' The placeholder sets AssetCode and Description; every other column selected by select *
        ' keeps its default.
        DR = frmParent.AssetClassDs.Tables(0).Rows.Add()
        DR("AssetCode") = "New"
        DR("Description") = " --New Asset Class--"
        frmParent.AssetClassDs.Tables(0).DefaultView.Sort = "Description"
    End Sub

End Class
