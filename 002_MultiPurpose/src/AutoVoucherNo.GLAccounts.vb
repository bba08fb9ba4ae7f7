' Seeds a company's general-ledger chart of accounts. It first appends a fixed tree of account
' rows to a DataGridView, then reads that grid back and writes each non-blank row to the
' GLAccounts table through DBCONN.DBGLPostTransQuery. The grid is both the display and the only
' source for the inserts, so rows already in the grid when the method is called are inserted too.
' The last value of each row marks a heading (Y) or a posting account (N), and only posting
' accounts receive the currency code. The grid must have columns named clmAccountCode,
' clmAccountName, clmSummarise, clmAccountGroup and clmHead, or the cell lookups in the loop fail.
Partial Public Class AutoVoucherNo


    ''' <summary>
    ''' CoyCode is written into every inserted row and CurrCode into every posting row. Both have
    ''' single quotes doubled before they go into the SQL text. Rows are appended to whatever the
    ''' grid already holds, and the grid is not cleared first.
    ''' </summary>
    Public Shared Sub InsertGLAccounts(ByVal CoyCode As String, ByVal CurrCode As String, ByVal dgvGLAccounts As DataGridView)

        ' Each row passes five values in grid column order: account code, account name, a category
        ' (Assets, Liability, Income or Expenses), the code of the parent row, and the heading
        ' flag. Top-level rows use " None", with a leading space, as their parent code.
        dgvGLAccounts.Rows.Add("1", "Assets", "Assets", " None", "Y")
        ' An all-empty row only spaces out the groups on screen. The insert loop below skips it
        ' because its account code is an empty string.
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        ' Codes form a tree. A one-digit root such as 1 has two-digit groups such as 10, and each
        ' group has leaves that extend the group's code. Example: 1201 has parent 12, 12 has
        ' parent 1, and 1 has parent " None".
        dgvGLAccounts.Rows.Add("10", "Cash Accounts", "Assets", "1", "Y")
        ' Leaves under group 10 add a single digit (101, 102). Other groups add two digits (1101,
        ' 6625). In every case a leaf's code starts with its parent's code.
        dgvGLAccounts.Rows.Add("101", "Petty Cash", "Assets", "10", "N")
        dgvGLAccounts.Rows.Add("102", "Cash in Hand", "Assets", "10", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("11", "Bank Accounts", "Assets", "1", "Y")
        dgvGLAccounts.Rows.Add("1101", "Regular Savings Account", "Assets", "11", "N")
        dgvGLAccounts.Rows.Add("1102", "Regular Current Account", "Assets", "11", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("12", "Accounts Receivable", "Assets", "1", "Y")
        dgvGLAccounts.Rows.Add("1201", "Receivables from Customers", "Assets", "12", "N")
        dgvGLAccounts.Rows.Add("1202", "Receivables from Vendors", "Assets", "12", "N")
        dgvGLAccounts.Rows.Add("1203", "Advances To Employees", "Assets", "12", "N")
        dgvGLAccounts.Rows.Add("1204", "Accrued Accounts Receivable", "Assets", "12", "N")
        dgvGLAccounts.Rows.Add("1205", "Other Account Receivables", "Assets", "12", "N")
        dgvGLAccounts.Rows.Add("1206", "Prepaid Expenses", "Assets", "12", "N")
        dgvGLAccounts.Rows.Add("1207", "Allowance for doubtful accounts (bad debts)", "Assets", "12", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("13", "Inventory", "Assets", "1", "Y")
        dgvGLAccounts.Rows.Add("1301", "Stock Account", "Assets", "13", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("14", "Long Term Investment", "Assets", "1", "Y")
        dgvGLAccounts.Rows.Add("1401", "Investment in Stock", "Assets", "14", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("15", "Fixed Assets", "Assets", "1", "Y")
        dgvGLAccounts.Rows.Add("1501", "Vehicles and Automobiles", "Assets", "15", "N")
        dgvGLAccounts.Rows.Add("1502", "Furniture and Fixture", "Assets", "15", "N")
        dgvGLAccounts.Rows.Add("1503", "Office Equipment", "Assets", "15", "N")
        dgvGLAccounts.Rows.Add("1504", "Machinery", "Assets", "15", "N")
        dgvGLAccounts.Rows.Add("1505", "Store Equipment", "Assets", "15", "N")
        dgvGLAccounts.Rows.Add("1506", "Land and Buildings", "Assets", "15", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("16", "Accumulated depreciation", "Assets", "1", "Y")
        dgvGLAccounts.Rows.Add("1601", "Depreciation Vehicles and Automobiles", "Assets", "16", "N")
        dgvGLAccounts.Rows.Add("1602", "Depreciation Furniture and Fixture", "Assets", "16", "N")
        dgvGLAccounts.Rows.Add("1603", "Depreciation Office Equipment", "Assets", "16", "N")
        dgvGLAccounts.Rows.Add("1604", "Depreciation Machinery", "Assets", "16", "N")
        dgvGLAccounts.Rows.Add("1605", "Depreciation Store Equipment", "Assets", "16", "N")
        dgvGLAccounts.Rows.Add("1606", "Depreciation Land and Buildings", "Assets", "16", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        ' Each root is a heading (flag Y) whose parent is " None". Its direct children are the
        ' two-digit group rows that carry its code as their parent.
        dgvGLAccounts.Rows.Add("2", "Liabilities", "Liability", " None", "Y")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("21", "Accounts Payable", "Liability", "2", "Y")
        dgvGLAccounts.Rows.Add("2101", "Assets Suppliers Payable", "Liability", "21", "N")
        dgvGLAccounts.Rows.Add("2102", "Trade Suppliers Payable", "Liability", "21", "N")
        dgvGLAccounts.Rows.Add("2103", "Payable to Employee", "Liability", "21", "N")
        dgvGLAccounts.Rows.Add("2104", "Others Suppliers Payable", "Liability", "21", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("22", "Payable to Government Institutions", "Liability", "2", "Y")
        dgvGLAccounts.Rows.Add("2201", "Sales Tax Payable", "Liability", "22", "N")
        dgvGLAccounts.Rows.Add("2202", "Payroll Tax Payable", "Liability", "22", "N")
        dgvGLAccounts.Rows.Add("2203", "Income Tax Payable", "Liability", "22", "N")
        dgvGLAccounts.Rows.Add("2204", "Other Tax Payable", "Liability", "22", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("23", "Unearned Revenues", "Liability", "2", "Y")
        dgvGLAccounts.Rows.Add("2301", "Advances from customers", "Liability", "23", "N")
        dgvGLAccounts.Rows.Add("2302", "Other unearned revenues", "Liability", "23", "N")
        dgvGLAccounts.Rows.Add("2303", "Deferred income - sponsorship/registration fees/maintenance", "Liability", "23", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("24", "Bank loans", "Liability", "2", "Y")
        dgvGLAccounts.Rows.Add("2401", "Bank Loans", "Liability", "24", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("25", "Long Term Liabilities", "Liability", "2", "Y")
        dgvGLAccounts.Rows.Add("2501", "Long term Land payable", "Liability", "25", "N")
        dgvGLAccounts.Rows.Add("2502", "Long term Equipment/vehicle payable", "Liability", "25", "N")
        dgvGLAccounts.Rows.Add("2503", "Long term lease payable", "Liability", "25", "N")
        dgvGLAccounts.Rows.Add("2504", "Other long term liabilities", "Liability", "25", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        ' Rows under the Equity root carry the category value "Liability". That value goes to the
        ' database unchanged along with the rest of the row.
        dgvGLAccounts.Rows.Add("3", "Equity", "Liability", " None", "Y")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("30", "Owners Equity", "Liability", "3", "Y")
        dgvGLAccounts.Rows.Add("3001", "Stated capital", "Liability", "30", "N")
        dgvGLAccounts.Rows.Add("3002", "Capital Surplus", "Liability", "30", "N")
        dgvGLAccounts.Rows.Add("3003", "Capital Withdrawal", "Liability", "30", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("31", "Corporate contributed capital", "Liability", "3", "Y")
        dgvGLAccounts.Rows.Add("3101", "Common stock subscribed", "Liability", "31", "N")
        dgvGLAccounts.Rows.Add("3102", "Common stock, par value", "Liability", "31", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("32", "Retained earning", "Liability", "3", "Y")
        dgvGLAccounts.Rows.Add("3201", "Previous years returned earning Last year", "Liability", "32", "N")
        ' "Capital Surplus" appears here and under group 30 with different codes. Names need not
        ' be unique, and only the account code tells the two rows apart.
        dgvGLAccounts.Rows.Add("3202", "Capital Surplus", "Liability", "32", "N")
        dgvGLAccounts.Rows.Add("3203", "Cash dividend declared", "Liability", "32", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("33", "Other Owners equity", "Liability", "3", "Y")
        dgvGLAccounts.Rows.Add("3301", "Treasury stock common", "Liability", "33", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        ' Income rows include return and discount accounts (46, 47). They are inserted exactly
        ' like the other posting rows, and nothing here changes their sign or treatment.
        dgvGLAccounts.Rows.Add("4", "Revenue account", "Income", " None", "Y")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("40", "Revenues from sales to customers", "Income", "4", "Y")
        dgvGLAccounts.Rows.Add("4001", "Sales Account", "Income", "40", "N")
        dgvGLAccounts.Rows.Add("4002", "Sales - Others", "Income", "40", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("41", "Commissions earned", "Income", "4", "Y")
        dgvGLAccounts.Rows.Add("4101", "Commissions earned", "Income", "41", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("42", "Dividends earned", "Income", "4", "Y")
        dgvGLAccounts.Rows.Add("4201", "Dividends earned", "Income", "42", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("43", "Earnings from investments", "Income", "4", "Y")
        dgvGLAccounts.Rows.Add("4301", "Earnings from investments", "Income", "43", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("44", "Other income", "Income", "4", "Y")
        dgvGLAccounts.Rows.Add("4401", "Other income", "Income", "44", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("45", "Interest earned", "Income", "4", "Y")
        dgvGLAccounts.Rows.Add("4501", "Interest earned", "Income", "45", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("46", "Sales return", "Income", "4", "Y")
        dgvGLAccounts.Rows.Add("4601", "Sales return", "Income", "46", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("47", "Sales discounts", "Income", "4", "Y")
        dgvGLAccounts.Rows.Add("4701", "Sales discounts", "Income", "47", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        ' Cost of sales is a root of its own (5), separate from the general expense root 6, though
        ' both carry the category "Expenses".
        dgvGLAccounts.Rows.Add("5", "Cost of sales", "Expenses", " None", "Y")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("50", "Cost of sales done to trade customers", "Expenses", "5", "Y")
        dgvGLAccounts.Rows.Add("5001", "Cost of Sales - Others", "Expenses", "50", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("6", "Expenses", "Expenses", " None", "Y")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("60", "Purchases", "Expenses", "6", "Y")
        dgvGLAccounts.Rows.Add("6001", "Purchase Account", "Expenses", "60", "N")
        dgvGLAccounts.Rows.Add("6002", "Other Purchases", "Expenses", "60", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("61", "Employee Related Expenses", "Expenses", "6", "Y")
        dgvGLAccounts.Rows.Add("6101", "Office salaries Expense", "Expenses", "61", "N")
        dgvGLAccounts.Rows.Add("6102", "Sales salaries Expense", "Expenses", "61", "N")
        ' The apostrophe in this name is doubled by the Replace call in the insert. The SQL
        ' literal becomes 'EMPLOYEE''S BENEFIT EXPENSE', which stores the name in upper case with
        ' a single apostrophe.
        dgvGLAccounts.Rows.Add("6103", "Employee's benefit Expense", "Expenses", "61", "N")
        dgvGLAccounts.Rows.Add("6104", "Payroll Taxes Expense", "Expenses", "61", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("62", "Financial Expenses", "Expenses", "6", "Y")
        dgvGLAccounts.Rows.Add("6201", "Short cash Expense", "Expenses", "62", "N")
        dgvGLAccounts.Rows.Add("6202", "Discount Lost", "Expenses", "62", "N")
        dgvGLAccounts.Rows.Add("6203", "Factoring fee Expense", "Expenses", "62", "N")
        dgvGLAccounts.Rows.Add("6204", "Interest Expense", "Expenses", "62", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("63", "Insurance Expenses", "Expenses", "6", "Y")
        dgvGLAccounts.Rows.Add("6301", "Insurance Expense, delivery equipment", "Expenses", "63", "N")
        dgvGLAccounts.Rows.Add("6302", "Insurance Expense, Office equipment", "Expenses", "63", "N")
        dgvGLAccounts.Rows.Add("6303", "Insurance Expense, Others", "Expenses", "63", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("64", "Rental Expenses", "Expenses", "6", "Y")
        dgvGLAccounts.Rows.Add("6401", "Rent Expense, delivery equipment", "Expenses", "64", "N")
        dgvGLAccounts.Rows.Add("6402", "Rent Expense", "Expenses", "64", "N")
        dgvGLAccounts.Rows.Add("6403", "Rent Expense, Selling space", "Expenses", "64", "N")
        dgvGLAccounts.Rows.Add("6404", "Rent Expense, Others", "Expenses", "64", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("65", "Supplies Expense", "Expenses", "6", "Y")
        dgvGLAccounts.Rows.Add("6501", "Office Supplies Expense", "Expenses", "65", "N")
        dgvGLAccounts.Rows.Add("6502", "Stores Supplies Expense", "Expenses", "65", "N")
        dgvGLAccounts.Rows.Add("6503", "Supplies Expense, Others", "Expenses", "65", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        ' Group 66 is the largest group, with leaves 6601 through 6625. Its codes still fit the
        ' four-digit pattern because the group prefix leaves two digits for leaves.
        dgvGLAccounts.Rows.Add("66", "Miscellaneous Expenses", "Expenses", "6", "Y")
        dgvGLAccounts.Rows.Add("6601", "Advertising Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6602", "Bad debts Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6603", "Collection expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6604", "Credit cards Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6605", "Delivery expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6606", "Equipment Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6607", "Repairs Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6608", "Food & Drinks Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6609", "Gas and Oil Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6610", "Electricity Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6611", "Telephone and network Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6612", "Postage Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6613", "Permits Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6614", "Legal Fees expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6615", "Audit fees Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6616", "Consulting fee Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6617", "Travel Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6618", "Hotel Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6619", "Entertainment expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6620", "Maintenance Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6621", "Income taxes Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6622", "Penalties Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6623", "Gifts Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6624", "Cleaning Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("6625", "Security Expense", "Expenses", "66", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        dgvGLAccounts.Rows.Add("67", "Bank Charges", "Expenses", "6", "Y")
        dgvGLAccounts.Rows.Add("6701", "Bank Charges", "Expenses", "67", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")
        ' Group 68 closes the list. The spacer row after it is skipped by the loop like every
        ' other spacer.
        dgvGLAccounts.Rows.Add("68", "Depreciation Expenses", "Expenses", "6", "Y")
        dgvGLAccounts.Rows.Add("6801", "Depreciation Account", "Expenses", "68", "N")
        dgvGLAccounts.Rows.Add("", "", "", "", "")

        Dim intX As Integer
        ' varExtraCurrCode holds the quote-escaped currency code for a posting row. It is
        ' overwritten with an empty string for a heading row, and it is reset on every non-blank
        ' row so no value carries over.
        Dim varExtraCurrCode As Object
        ' Row indexes run from 0 to Count - 1, covering the seeded rows and any rows that were
        ' there before. If the grid shows a new-row placeholder, that row is visited too.
        For intX = 0 To dgvGLAccounts.Rows.Count - 1
            ' Spacer rows hold an empty string and are skipped. Under Visual Basic's late-bound
            ' comparison a cell whose value is Nothing also equals "", so an unfilled placeholder
            ' row is skipped as well.
            If (dgvGLAccounts.Rows(intX).Cells("clmAccountCode").Value = "") Then

            Else
                ' Single quotes are doubled so that a currency code containing an apostrophe still
                ' ends inside its SQL string literal. For example, A'B becomes 'A''B'.
                varExtraCurrCode = Replace(CurrCode, "'", "''")
                ' Heading rows are group totals rather than posting accounts, so their currency
                ' column is written as an empty string. Example: row 10 gets '' while its child
                ' 101 gets the caller's CurrCode.
                If (dgvGLAccounts.Rows(intX).Cells("clmHead").Value = "Y") Then
                    varExtraCurrCode = ""
                End If
                ' The INSERT lists no column names, so its seven values must match the GLAccounts
                ' column order: company, code, upper-cased name, clmSummarise, currency,
                ' clmAccountGroup, head flag. The name is escaped and upper-cased, for example
                ' "Petty Cash" becomes 'PETTY CASH'. The code, clmSummarise, clmAccountGroup and
                ' head values are put in as they stand. Each row is sent as its own statement in
                ' grid order, so a heading is inserted before the leaves that follow it in the
                ' grid.
                DBCONN.DBGLPostTransQuery("insert into GLAccounts values('" & Replace(CoyCode, "'", "''") & "', '" & dgvGLAccounts.Rows(intX).Cells("clmAccountCode").Value & "', '" & dgvGLAccounts.Rows(intX).Cells("clmAccountName").Value.Replace("'", "''").ToUpper() & "', '" & dgvGLAccounts.Rows(intX).Cells("clmSummarise").Value & "', '" & varExtraCurrCode & "','" & dgvGLAccounts.Rows(intX).Cells("clmAccountGroup").Value & "', '" & dgvGLAccounts.Rows(intX).Cells("clmHead").Value & "')")
            End If
        Next
    End Sub
End Class
