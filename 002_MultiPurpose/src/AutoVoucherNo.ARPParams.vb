' Registers the accounts-receivable-and-payable settings by appending one entry per setting to a
' set of parallel collections on frmParent. Each entry adds exactly one item, in the same order,
' to eight collections: description, default value, field name, group index, group name, control
' type, numeric-check flag and module name. Entries are matched across the collections only by
' position, so index n in every collection describes the same setting. The method holds no state
' of its own, and each call appends the full block again.
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Management
Imports CrystalDecisions.ReportSource


Partial Public Class AutoVoucherNo
    ''' <summary>
    ''' Appends 29 settings, from the block marked 18 to the block marked 46, to the end of
    ''' frmParent's collections. It never clears or checks them first, so a second call would add
    ''' every setting a second time. An entry's position depends on how many items the collections
    ''' already hold when the call starts. Inserting, removing or reordering a single Add in any
    ''' block shifts that collection against the other seven, and from then on every later setting
    ''' pairs the wrong description with the wrong value or field.
    ''' </summary>
    Public Shared Sub ARPArrayFill()

        '18
        frmParent.ArrDesc.Add("Last Sales Number")
        ' Counter settings start at "0". Paired with the "Y" numeric flag below, this marks the
        ' value as a number rather than free text.
        frmParent.ArrValue.Add("0")
        ' The field name is the key string for this setting. The description above is only display
        ' text, so renaming this string changes the key while the description can change freely.
        frmParent.ArrFieldName.Add("LastSalesNumber")
        ' Group index and group name are stored separately but always travel together in this
        ' method: 1 with "Voucher Prefix", 2 with "Last Voucher Number" and 3 with "Value
        ' Selection". A new entry should keep that pairing.
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        ' "Y" appears only on the group 2 counter entries, whose defaults are "0". Every prefix
        ' and selection entry uses "N".
        frmParent.ArrNumericCheck.Add("Y")
        ' ModuleName is read when each entry is added, so every entry from this call carries
        ' whatever frmParent.ModuleName holds at call time. It should therefore be set before this
        ' method runs.
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '19
        frmParent.ArrDesc.Add("Sales Prefix")
        ' Prefix defaults are plain text with the numeric flag "N". Each prefix sits next to its
        ' matching "Last ... Number" counter, for example Sales with "SAL" and LastSalesNumber.
        frmParent.ArrValue.Add("SAL")
        frmParent.ArrFieldName.Add("SalesPrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        ' Groups 1 and 2 use "Textbox" as the control type. Every group 3 entry uses "ComboBox".
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '20
        frmParent.ArrDesc.Add("Post Sales To GL")
        ' Among the group 3 ComboBox entries, this one, PrintOnSave and SalesReceiptFormat have a
        ' non-empty default. The others start empty.
        frmParent.ArrValue.Add("Yes")
        frmParent.ArrFieldName.Add("PostSales")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Value Selection")
        ' Group 3 entries use ComboBox with numeric flag "N", so their values are chosen as text
        ' options rather than typed as numbers.
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '21
        frmParent.ArrDesc.Add("Last Customer Number")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastCustomerNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '22
        frmParent.ArrDesc.Add("Customer Prefix")
        frmParent.ArrValue.Add("CUS")
        frmParent.ArrFieldName.Add("CustomerPrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '23
        frmParent.ArrDesc.Add("Last Vendor Number")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastVendorNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '24
        frmParent.ArrDesc.Add("Vendor Prefix")
        frmParent.ArrValue.Add("VEND")
        frmParent.ArrFieldName.Add("VendorPrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '25
        frmParent.ArrDesc.Add("VAT Account")
        ' An empty default means no account is preselected. The entry still adds an item to every
        ' collection, so positions stay aligned.
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("VATAccount")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Value Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '26
        frmParent.ArrDesc.Add("Commission Account")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("CommissionAccount")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Value Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '27
        frmParent.ArrDesc.Add("Deliver Sock Items On Sales")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("SalesStockDeliver")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Value Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '28
        frmParent.ArrDesc.Add("Receivables Account")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("ReceivablesAccount")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Value Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '29
        frmParent.ArrDesc.Add("Cost Of Sales Account")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("CostOfSalesAccount")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Value Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '30
        frmParent.ArrDesc.Add("Last Invoice Number")
        ' This is the same counter pattern as LastSalesNumber: default "0", group 2 and numeric
        ' flag "Y". InvoicePrefix follows directly after it.
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastInvoiceNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '31
        frmParent.ArrDesc.Add("Invoice Prefix")
        frmParent.ArrValue.Add("INV")
        frmParent.ArrFieldName.Add("InvoicePrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '32
        frmParent.ArrDesc.Add("Last Receipt Number")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastReceiptNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '33
        frmParent.ArrDesc.Add("Receipt Prefix")
        frmParent.ArrValue.Add("REC")
        frmParent.ArrFieldName.Add("ReceiptPrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '34
        frmParent.ArrDesc.Add("Print On Save")
        ' "Disable" is the starting choice for PrintOnSave. It is stored as the text of the
        ' option, not as a Boolean.
        frmParent.ArrValue.Add("Disable")
        frmParent.ArrFieldName.Add("PrintOnSave")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Value Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '35
        frmParent.ArrDesc.Add("Sales Receipt Format")
        ' This default is the full display text of the option, "Standard A4 Paper", rather than a
        ' code.
        frmParent.ArrValue.Add("Standard A4 Paper")
        frmParent.ArrFieldName.Add("SalesReceiptFormat")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Value Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '36
        frmParent.ArrDesc.Add("Mobile Money Bank/Cash Account")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("MobMoneyBankCashAcct")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Value Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '37
        frmParent.ArrDesc.Add("Mobile Money Sales Account")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("MobMoneySalesAcct")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Value Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '38
        frmParent.ArrDesc.Add("Mobile Money Account")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("MobileMoneyAcct")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Value Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '39
        frmParent.ArrDesc.Add("Last Mobile Money Number")
        ' This is the Mobile Money counter, paired with the "MM" prefix entry that follows it.
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastMobMoneyNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '40
        frmParent.ArrDesc.Add("Mobile Money Prefix")
        frmParent.ArrValue.Add("MM")
        frmParent.ArrFieldName.Add("MobMoneyPrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '41
        frmParent.ArrDesc.Add("Last Debit / Credit Note Number")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastDebCrNoteNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '42
        frmParent.ArrDesc.Add("Debit / Credit Note Prefix")
        ' The default prefix string is stored exactly as written, with mixed case, and is used as
        ' is.
        frmParent.ArrValue.Add("DbCrNT")
        frmParent.ArrFieldName.Add("DebCrNotePrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '43
        frmParent.ArrDesc.Add("Last Customer Deposit Number")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastCustomerDepositNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '44
        frmParent.ArrDesc.Add("Customer Deposit Prefix")
        frmParent.ArrValue.Add("CUDEP")
        frmParent.ArrFieldName.Add("CustomerDepositPrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '45
        frmParent.ArrDesc.Add("Customer Sub Account 1 Prefix")
        ' The two customer sub-account prefixes are group 1 entries like the voucher prefixes but
        ' default to empty. Their field names carry an "ARP" lead that the other field names in
        ' this method do not.
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("ARPCustomerSubAcct1Pref")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '46
        frmParent.ArrDesc.Add("Customer Sub Account 2 Prefix")
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("ARPCustomerSubAcct2Pref")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        ' This is the last of the eight appends for the final setting. After it, every collection
        ' has grown by the same count, 29, since the method started.
        frmParent.ArrModuleName.Add(frmParent.ModuleName)
    End Sub
End Class
