' Registers configurable settings for the GL, payroll and church modules by appending one entry
' per setting to eight parallel lists held on frmParent: description, default value, field name,
' group number, group name, control type, numeric-check flag and module name. Each entry adds
' exactly one item to every list, so position i in any list refers to the same setting and the
' lists stay the same length. Group 1 is always "Voucher Prefix", 2 is "Last Voucher Number" and 3
' is "Entry Selection". Nothing here clears the lists, so calling a sub twice appends its entries
' again.
Partial Public Class AutoVoucherNo
    ''' <summary>
    ''' Adds nine GL settings: four counter-and-prefix pairs (payment, journal voucher, cash
    ''' lodgement, cost), then one ComboBox entry for the retained earnings account.
    ''' </summary>
    Public Shared Sub GLArrayFill()
        ' All eight Add calls for a setting belong together; adding to some lists but not others
        ' would shift every later index and pair descriptions with the wrong field names or
        ' defaults.
        frmParent.ArrDesc.Add("Last Payment No")
        ' Defaults are stored as strings, even for numeric counters, while the group number in
        ' ArrGrpIndNo is an integer.
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastPvNumber")
        ' The group number and group name are added separately, so the pairing 1/"Voucher Prefix",
        ' 2/"Last Voucher Number", 3/"Entry Selection" holds only because every entry repeats it
        ' by hand.
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        ' Counter entries use "Y" in ArrNumericCheck and text prefixes use "N", so the flag
        ' follows the kind of value rather than the group.
        frmParent.ArrNumericCheck.Add("Y")
        ' The module name is read from frmParent.ModuleName at the moment of the call, so every
        ' entry from this call is tagged with whatever that property holds when the sub runs.
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' Each prefix immediately follows its matching "Last … No" counter. For example, PvPrefix
        ' defaults to "PV" and LastPvNumber defaults to "0".
        frmParent.ArrDesc.Add("Payment Prefix")
        frmParent.ArrValue.Add("PV")
        frmParent.ArrFieldName.Add("PvPrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Last Journal Voucher No")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastJVNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Journal Voucher Prefix")
        frmParent.ArrValue.Add("JV")
        frmParent.ArrFieldName.Add("JVPrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Last Cash Lodgement No")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastCashLodgeNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Cash Lodgement Prefix")
        frmParent.ArrValue.Add("CL")
        frmParent.ArrFieldName.Add("CashLodgePrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Last Cost Number")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastCostNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Cost Prefix")
        frmParent.ArrValue.Add("CST")
        frmParent.ArrFieldName.Add("CostPrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' Unlike the counters and prefixes, this entry is a ComboBox in group 3 with an empty
        ' default, so no account is chosen until a value is supplied.
        frmParent.ArrDesc.Add("Retained Earnings Account")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("RetainedEarningsAccount")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Entry Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)
    End Sub
    ''' <summary>
    ''' Adds four payroll settings as two counter-and-prefix pairs (staff, pay/deductions), using
    ''' the same group numbers, control types and numeric-check flags as the GL pairs.
    ''' </summary>
    Public Shared Sub PAYROLLArrayFill()
        frmParent.ArrDesc.Add("Last Staff Number")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastStaffNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Staff Prefix")
        ' Prefix defaults differ in length across modules, e.g. "STAFF" and "PAYDED" here versus
        ' "PV" or "CST" in the GL set.
        frmParent.ArrValue.Add("STAFF")
        frmParent.ArrFieldName.Add("StaffPrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Last Pay / Deductions Number")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastPayDeductNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Pay / Deductions Prefix")
        frmParent.ArrValue.Add("PAYDED")
        frmParent.ArrFieldName.Add("PayDeductPrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)
    End Sub
    ''' <summary>
    ''' Adds eight church settings: two counter-and-prefix pairs (member, church income), then four
    ''' ComboBox account selections for tithe, vows, donation and vows receivables.
    ''' </summary>
    Public Shared Sub ChurchArrayFill()
        frmParent.ArrDesc.Add("Last Member No")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastMemberNo")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Member Prefix")
        frmParent.ArrValue.Add("MEM")
        frmParent.ArrFieldName.Add("MemberPrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' This counter starts at "0" and pairs with the ChurchIncomePrefix entry that follows.
        frmParent.ArrDesc.Add("Last Church Income No")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastChurchIncomeNo")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Church Income Prefix")
        frmParent.ArrValue.Add("INC")
        frmParent.ArrFieldName.Add("ChurchIncomePrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' Each of these four account entries shares group 3, the ComboBox control, an empty
        ' default and "N" for the numeric check, matching the retained earnings entry in
        ' GLArrayFill.
        frmParent.ArrDesc.Add("Church Tithe GL Account")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("ChurchTitheGLAccount")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Entry Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Church Vows GLAccount")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("ChurchVowsGLAccount")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Entry Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Church Donation GLAccount")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("ChurchDonationGLAccount")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Entry Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' The stored field name is ChurchVowsReceivables, without the "GLAccount" or "Account"
        ' ending used by the other account fields, so anything that looks this setting up by field
        ' name must use that exact string.
        frmParent.ArrDesc.Add("Church Vows Receivables Account")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("ChurchVowsReceivables")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Entry Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)
    End Sub
End Class
