' Registers default settings for two modules by appending one row per setting to eight parallel
' lists held on frmParent: description, default value, field name, group number, group name,
' control type, numeric-check flag and module name. Each setting adds to all eight lists in the
' same order, so one index refers to one setting across every list. WeightBridgeArrayFill appends
' 11 rows and FAArrayFill appends 12. Both routines only add and neither clears, so calling one
' twice duplicates its rows. Each row is tagged with frmParent.ModuleName as read during the call,
' so that value must already name the intended module before either routine runs.
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class AutoVoucherNo
    ''' <summary>
    ''' Appends the weigh bridge settings. If the lists held N rows before the call, these rows
    ''' occupy indexes N through N+10, in the order written here.
    ''' </summary>
    Shared Sub WeightBridgeArrayFill()
        ' Every block below adds to all eight lists. Leaving out or reordering one Add in a block
        ' puts that list out of step with the others for every later row.
        frmParent.ArrDesc.Add("Last Loading Permit Number")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("WBLastLoadPermNumber")
        ' Group number and group name go together as a pair in every block of this file: 2 with
        ' "Last Voucher Number", 1 with "Voucher Prefix", and 3 with a selection group.
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        ' "Y" is set only on the counter rows whose default is "0". Prefix and account rows carry
        ' "N".
        frmParent.ArrNumericCheck.Add("Y")
        ' ModuleName is read again for each row, so all rows added in one call get whatever value
        ' it holds while the routine runs.
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' Prefix rows are text boxes with non-numeric defaults. This one starts as "LPM".
        frmParent.ArrDesc.Add("Loading Permit Prefix")
        frmParent.ArrValue.Add("LPM")
        frmParent.ArrFieldName.Add("WBLastLoadPermPrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' The account rows use a ComboBox with an empty default, so no account is preselected
        ' until one is chosen.
        frmParent.ArrDesc.Add("Weight Bridge Sales GL Account")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("WBSalesGLAccount")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Value Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Customer Discount Debit GL Account")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("WBCustDiscountDebitGLAccount")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Value Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Customer Discount Credit GL Account")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("WBCustDiscountCreditGLAccount")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Value Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Receivables Account")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("WBReceivablesAccount")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Value Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Cost Of Sales Account")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("WBCostOfSalesAccount")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Value Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' A second counter and prefix pair follows the same pattern as the loading permit pair: a
        ' numeric "0" counter in group 2 and its "ALL" prefix in group 1.
        frmParent.ArrDesc.Add("Last Allocation Number")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("WBLastAllocationNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Allocation Prefix")
        frmParent.ArrValue.Add("ALL")
        frmParent.ArrFieldName.Add("WBAllocationPrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' Unlike the other prefixes, the two customer sub account prefixes default to an empty
        ' string.
        frmParent.ArrDesc.Add("Customer Sub Account 1 Prefix")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("WBCustomerSubAcct1Pref")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Customer Sub Account 2 Prefix")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("WBCustomerSubAcct2Pref")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

    End Sub
    ''' <summary>
    ''' Appends the fixed asset settings: four prefixes, four matching counters starting at "0",
    ''' then four ComboBox choices, for 12 rows in all.
    ''' </summary>
    Shared Sub FAArrayFill()

        ' The four prefixes (FA, COMP, DISP, REV) match one for one, in the same order, the four
        ' counters added after them.
        frmParent.ArrDesc.Add("Fixed Asset Prefix")
        frmParent.ArrValue.Add("FA")
        frmParent.ArrFieldName.Add("FAPrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Fixed Asset Component Prefix")
        frmParent.ArrValue.Add("COMP")
        frmParent.ArrFieldName.Add("FACompPrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)


        frmParent.ArrDesc.Add("Fixed Asset Disposal Prefix")
        frmParent.ArrValue.Add("DISP")
        frmParent.ArrFieldName.Add("FADisposalPrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Fixed Asset Revaluation Prefix")
        frmParent.ArrValue.Add("REV")
        frmParent.ArrFieldName.Add("FARevaluationPrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' Counters sit under group number 2 with numeric check "Y", the same as the weigh bridge
        ' counters.
        frmParent.ArrDesc.Add("Last Fixed Asset No")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastFANumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Last Fixed Asset Component No")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastFACompNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Last Fixed Asset Disposal No")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastFADisposalNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Last Fixed Asset Revaluation No")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastFARevaluationNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' These ComboBox rows carry group number 3 like the weigh bridge account rows, with the
        ' group name "Entry Selection" rather than "Value Selection". The day default "28" is
        ' stored as a string with numeric check "N".
        frmParent.ArrDesc.Add("Automatic Depreciation Posting Day of the month")
        frmParent.ArrValue.Add("28")
        frmParent.ArrFieldName.Add("AutoDepreciationDay")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Entry Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' The defaults here are display texts: "Following Month After Purchase" and, in the next
        ' block, "Straight Line".
        frmParent.ArrDesc.Add("Depreciation Starts")
        frmParent.ArrValue.Add("Following Month After Purchase")
        frmParent.ArrFieldName.Add("DepreciationStarts")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Entry Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Depreciation Method")
        frmParent.ArrValue.Add("Straight Line")
        frmParent.ArrFieldName.Add("DepreciationMethod")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Entry Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' This is the only fixed asset row with an empty default, so no depreciation account is
        ' preselected.
        frmParent.ArrDesc.Add("Depreciation Account")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("DepreciationAccount")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Entry Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)
    End Sub
End Class
