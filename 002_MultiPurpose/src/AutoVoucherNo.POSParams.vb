' Registers a fixed set of point-of-sale settings by appending one entry per setting to eight
' parallel lists on frmParent: description, default value, field name, group index, group name,
' control type, numeric-check flag and module name. Every setting adds exactly one item to each
' list in the same order, so a single index identifies the same setting across all eight lists,
' and anything reading those lists depends on that alignment. Group index and group name always
' travel together: 1 with "Voucher Prefix", 2 with "Last Voucher Number", and 3 with "Value
' Selection". The control type and numeric flag follow the group. Nothing here clears or checks
' the lists beforehand, so the final contents depend on what they held before the call.
Partial Public Class AutoVoucherNo
    ''' <summary>
    ''' Appends 39 settings in a fixed order and returns nothing; the lists are changed in place.
    ''' Calling it a second time without clearing them appends a second copy of every entry, because
    ''' no existing field name is looked up first. frmParent.ModuleName is read on every row, so it
    ''' must hold the intended module before the call, or all 39 entries are tagged with whatever
    ''' value it had.
    ''' </summary>
    Public Shared Sub POSArrayFill()
        ' Each row is one setting, written as eight Add calls joined by colons on one line. Adding
        ' or removing a setting means touching all eight lists on that same line, or the parallel
        ' indexes drift apart. Group 2 rows are Textbox with numeric check "Y", so this default
        ' "0" is a number stored as text.
        frmParent.ArrDesc.Add("Last Sales Number") : frmParent.ArrValue.Add("0") : frmParent.ArrFieldName.Add("POSLastSalesNumber") : frmParent.ArrGrpIndNo.Add(2) : frmParent.ArrGroupName.Add("Last Voucher Number") : frmParent.ArrControlType.Add("Textbox") : frmParent.ArrNumericCheck.Add("Y") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        ' Group 1 rows are Textbox with numeric check "N" and hold free text such as the default
        ' prefix "POS". The sales prefix sits directly after its last-number counter.
        frmParent.ArrDesc.Add("Sales Prefix") : frmParent.ArrValue.Add("POS") : frmParent.ArrFieldName.Add("POSSalesPrefix") : frmParent.ArrGrpIndNo.Add(1) : frmParent.ArrGroupName.Add("Voucher Prefix") : frmParent.ArrControlType.Add("Textbox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        ' Group 3 rows are the only ComboBox entries and always use numeric check "N". The stored
        ' default is the literal text "No" rather than a boolean.
        frmParent.ArrDesc.Add("Post Sales To GL") : frmParent.ArrValue.Add("No") : frmParent.ArrFieldName.Add("POSPostSales") : frmParent.ArrGrpIndNo.Add(3) : frmParent.ArrGroupName.Add("Value Selection") : frmParent.ArrControlType.Add("ComboBox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' Customer numbering follows the same counter-then-prefix pair as sales, with defaults "0"
        ' and "CUS".
        frmParent.ArrDesc.Add("Last Customer Number") : frmParent.ArrValue.Add("0") : frmParent.ArrFieldName.Add("POSLastCustomerNumber") : frmParent.ArrGrpIndNo.Add(2) : frmParent.ArrGroupName.Add("Last Voucher Number") : frmParent.ArrControlType.Add("Textbox") : frmParent.ArrNumericCheck.Add("Y") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        frmParent.ArrDesc.Add("Customer Prefix") : frmParent.ArrValue.Add("CUS") : frmParent.ArrFieldName.Add("POSCustomerPrefix") : frmParent.ArrGrpIndNo.Add(1) : frmParent.ArrGroupName.Add("Voucher Prefix") : frmParent.ArrControlType.Add("Textbox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' This field name lacks the POS prefix that the other field names carry, so any lookup by
        ' field name has to use "ServiceManVisible" exactly as written.
        frmParent.ArrDesc.Add("Make Sales Service Man Field Visible") : frmParent.ArrValue.Add("No") : frmParent.ArrFieldName.Add("ServiceManVisible") : frmParent.ArrGrpIndNo.Add(3) : frmParent.ArrGroupName.Add("Value Selection") : frmParent.ArrControlType.Add("ComboBox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' These five account rows share identical group, control type and flag values and differ
        ' only in description and field name. Their defaults are left empty.
        frmParent.ArrDesc.Add("POS Sales GL Account") : frmParent.ArrValue.Add("") : frmParent.ArrFieldName.Add("POSSalesGLAccount") : frmParent.ArrGrpIndNo.Add(3) : frmParent.ArrGroupName.Add("Value Selection") : frmParent.ArrControlType.Add("ComboBox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        frmParent.ArrDesc.Add("VAT Account") : frmParent.ArrValue.Add("") : frmParent.ArrFieldName.Add("POSVATAccount") : frmParent.ArrGrpIndNo.Add(3) : frmParent.ArrGroupName.Add("Value Selection") : frmParent.ArrControlType.Add("ComboBox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        frmParent.ArrDesc.Add("Commission Account") : frmParent.ArrValue.Add("") : frmParent.ArrFieldName.Add("POSCommissionAccount") : frmParent.ArrGrpIndNo.Add(3) : frmParent.ArrGroupName.Add("Value Selection") : frmParent.ArrControlType.Add("ComboBox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        frmParent.ArrDesc.Add("Credit Note Account") : frmParent.ArrValue.Add("") : frmParent.ArrFieldName.Add("POSCreditNoteAccount") : frmParent.ArrGrpIndNo.Add(3) : frmParent.ArrGroupName.Add("Value Selection") : frmParent.ArrControlType.Add("ComboBox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        frmParent.ArrDesc.Add("Debit Note Account") : frmParent.ArrValue.Add("") : frmParent.ArrFieldName.Add("POSDebitNoteAccount") : frmParent.ArrGrpIndNo.Add(3) : frmParent.ArrGroupName.Add("Value Selection") : frmParent.ArrControlType.Add("ComboBox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' Expense numbering repeats the counter-then-prefix pattern, with "0" and "EXP".
        frmParent.ArrDesc.Add("Last Expense Number") : frmParent.ArrValue.Add("0") : frmParent.ArrFieldName.Add("POSLastExpenseNumber") : frmParent.ArrGrpIndNo.Add(2) : frmParent.ArrGroupName.Add("Last Voucher Number") : frmParent.ArrControlType.Add("Textbox") : frmParent.ArrNumericCheck.Add("Y") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        frmParent.ArrDesc.Add("Expense Prefix") : frmParent.ArrValue.Add("EXP") : frmParent.ArrFieldName.Add("POSExpensePrefix") : frmParent.ArrGrpIndNo.Add(1) : frmParent.ArrGroupName.Add("Voucher Prefix") : frmParent.ArrControlType.Add("Textbox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' Unlike the Yes/No rows, this ComboBox default is "Classic", so group 3 defaults are not
        ' limited to yes/no text.
        frmParent.ArrDesc.Add("POS Sales Window") : frmParent.ArrValue.Add("Classic") : frmParent.ArrFieldName.Add("POSPosSalesWindow") : frmParent.ArrGrpIndNo.Add(3) : frmParent.ArrGroupName.Add("Value Selection") : frmParent.ArrControlType.Add("ComboBox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        frmParent.ArrDesc.Add("Include Unit of Measure on Receipt") : frmParent.ArrValue.Add("Yes") : frmParent.ArrFieldName.Add("POSIncludeUnitOfMeasureOnReceipt") : frmParent.ArrGrpIndNo.Add(3) : frmParent.ArrGroupName.Add("Value Selection") : frmParent.ArrControlType.Add("ComboBox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' Two more account rows with empty defaults, in the same group 3 ComboBox shape as the
        ' five above.
        frmParent.ArrDesc.Add("Receivables Account") : frmParent.ArrValue.Add("") : frmParent.ArrFieldName.Add("POSReceivablesAccount") : frmParent.ArrGrpIndNo.Add(3) : frmParent.ArrGroupName.Add("Value Selection") : frmParent.ArrControlType.Add("ComboBox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        frmParent.ArrDesc.Add("Cost Of Sales Account") : frmParent.ArrValue.Add("") : frmParent.ArrFieldName.Add("POSCostOfSalesAccount") : frmParent.ArrGrpIndNo.Add(3) : frmParent.ArrGroupName.Add("Value Selection") : frmParent.ArrControlType.Add("ComboBox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' Group 2 also carries numeric values that are not counters. This percentage is filed
        ' under the "Last Voucher Number" group name with numeric check "Y", so membership in
        ' group 2 marks a numeric Textbox rather than specifically a counter.
        frmParent.ArrDesc.Add("Default VAT Percentage") : frmParent.ArrValue.Add("0") : frmParent.ArrFieldName.Add("POSDefaultVATPer") : frmParent.ArrGrpIndNo.Add(2) : frmParent.ArrGroupName.Add("Last Voucher Number") : frmParent.ArrControlType.Add("Textbox") : frmParent.ArrNumericCheck.Add("Y") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        ' Group 1 likewise carries text that is not a prefix; this label's default is empty.
        frmParent.ArrDesc.Add("Extra Charges Label") : frmParent.ArrValue.Add("") : frmParent.ArrFieldName.Add("POSExtraChargeLabel") : frmParent.ArrGrpIndNo.Add(1) : frmParent.ArrGroupName.Add("Voucher Prefix") : frmParent.ArrControlType.Add("Textbox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' Numeric Textbox row with default "0", in the same group 2 shape as the VAT percentage.
        frmParent.ArrDesc.Add("Default Extra Charge Percentage") : frmParent.ArrValue.Add("0") : frmParent.ArrFieldName.Add("POSDefaultExtraChargePer") : frmParent.ArrGrpIndNo.Add(2) : frmParent.ArrGroupName.Add("Last Voucher Number") : frmParent.ArrControlType.Add("Textbox") : frmParent.ArrNumericCheck.Add("Y") : frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' A lookup by field name needs the exact string "POSRestrictictPriceMofication" given
        ' here, character for character.
        frmParent.ArrDesc.Add("Restrict Price Modification") : frmParent.ArrValue.Add("No") : frmParent.ArrFieldName.Add("POSRestrictictPriceMofication") : frmParent.ArrGrpIndNo.Add(3) : frmParent.ArrGroupName.Add("Value Selection") : frmParent.ArrControlType.Add("ComboBox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        frmParent.ArrDesc.Add("POS Include VAT/Extra Charge On Prices") : frmParent.ArrValue.Add("No") : frmParent.ArrFieldName.Add("POSIncludeVATOnPrices") : frmParent.ArrGrpIndNo.Add(3) : frmParent.ArrGroupName.Add("Value Selection") : frmParent.ArrControlType.Add("ComboBox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' The three loyalty rows span two groups. The on/off switch and the method are ComboBox
        ' rows in group 3, while the value is a numeric Textbox in group 2, so one feature's
        ' settings are not all in one group.
        frmParent.ArrDesc.Add("Allow Loyalty Global Rule") : frmParent.ArrValue.Add("No") : frmParent.ArrFieldName.Add("POSLoyaltyGlobalRule") : frmParent.ArrGrpIndNo.Add(3) : frmParent.ArrGroupName.Add("Value Selection") : frmParent.ArrControlType.Add("ComboBox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        frmParent.ArrDesc.Add("Loyalty Global Rule Method") : frmParent.ArrValue.Add("") : frmParent.ArrFieldName.Add("POSLoyaltyGlobalRuleMethod") : frmParent.ArrGrpIndNo.Add(3) : frmParent.ArrGroupName.Add("Value Selection") : frmParent.ArrControlType.Add("ComboBox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        frmParent.ArrDesc.Add("Loyalty Global Rule Value") : frmParent.ArrValue.Add("0") : frmParent.ArrFieldName.Add("POSLoyaltyGlobalRuleValue") : frmParent.ArrGrpIndNo.Add(2) : frmParent.ArrGroupName.Add("Last Voucher Number") : frmParent.ArrControlType.Add("Textbox") : frmParent.ArrNumericCheck.Add("Y") : frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' Three more yes/no ComboBox rows. Two of them default to "Yes", unlike most group 3 rows,
        ' which default to "No".
        frmParent.ArrDesc.Add("Show Item Image On Sales") : frmParent.ArrValue.Add("No") : frmParent.ArrFieldName.Add("POSShowItemImageOnSales") : frmParent.ArrGrpIndNo.Add(3) : frmParent.ArrGroupName.Add("Value Selection") : frmParent.ArrControlType.Add("ComboBox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        frmParent.ArrDesc.Add("Allow Negative Stock On Sales") : frmParent.ArrValue.Add("Yes") : frmParent.ArrFieldName.Add("POSAllowNegativeStockOnSales") : frmParent.ArrGrpIndNo.Add(3) : frmParent.ArrGroupName.Add("Value Selection") : frmParent.ArrControlType.Add("ComboBox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        frmParent.ArrDesc.Add("Deliver Items On Sales") : frmParent.ArrValue.Add("Yes") : frmParent.ArrFieldName.Add("POSDeliverItemsOnSales") : frmParent.ArrGrpIndNo.Add(3) : frmParent.ArrGroupName.Add("Value Selection") : frmParent.ArrControlType.Add("ComboBox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' Each remaining document type adds a counter and then a prefix: invoice "INV", receipt
        ' "REC", sales return "SR", proforma invoice "PI" and sales order "SO". Every counter
        ' defaults to "0".
        frmParent.ArrDesc.Add("Last Invoice Number") : frmParent.ArrValue.Add("0") : frmParent.ArrFieldName.Add("POSLastInvoiceNumber") : frmParent.ArrGrpIndNo.Add(2) : frmParent.ArrGroupName.Add("Last Voucher Number") : frmParent.ArrControlType.Add("Textbox") : frmParent.ArrNumericCheck.Add("Y") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        frmParent.ArrDesc.Add("Invoice Prefix") : frmParent.ArrValue.Add("INV") : frmParent.ArrFieldName.Add("POSInvoicePrefix") : frmParent.ArrGrpIndNo.Add(1) : frmParent.ArrGroupName.Add("Voucher Prefix") : frmParent.ArrControlType.Add("Textbox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' Receipt pair, again counter first and prefix second, so their indexes are adjacent.
        frmParent.ArrDesc.Add("Last Receipt Number") : frmParent.ArrValue.Add("0") : frmParent.ArrFieldName.Add("POSLastReceiptNumber") : frmParent.ArrGrpIndNo.Add(2) : frmParent.ArrGroupName.Add("Last Voucher Number") : frmParent.ArrControlType.Add("Textbox") : frmParent.ArrNumericCheck.Add("Y") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        frmParent.ArrDesc.Add("Receipt Prefix") : frmParent.ArrValue.Add("REC") : frmParent.ArrFieldName.Add("POSReceiptPrefix") : frmParent.ArrGrpIndNo.Add(1) : frmParent.ArrGroupName.Add("Voucher Prefix") : frmParent.ArrControlType.Add("Textbox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' The field names in this pair use "Returns" while the descriptions say "Return"; lookups
        ' must use the field names as written.
        frmParent.ArrDesc.Add("Last Sales Return Number") : frmParent.ArrValue.Add("0") : frmParent.ArrFieldName.Add("POSLastSalesReturnsNumber") : frmParent.ArrGrpIndNo.Add(2) : frmParent.ArrGroupName.Add("Last Voucher Number") : frmParent.ArrControlType.Add("Textbox") : frmParent.ArrNumericCheck.Add("Y") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        frmParent.ArrDesc.Add("Sales Return Prefix") : frmParent.ArrValue.Add("SR") : frmParent.ArrFieldName.Add("POSSalesReturnsPrefix") : frmParent.ArrGrpIndNo.Add(1) : frmParent.ArrGroupName.Add("Voucher Prefix") : frmParent.ArrControlType.Add("Textbox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' Proforma invoice pair, same shape, with prefix default "PI".
        frmParent.ArrDesc.Add("Last Proforma Invoice Number") : frmParent.ArrValue.Add("0") : frmParent.ArrFieldName.Add("POSLastProformaInvoiceNumber") : frmParent.ArrGrpIndNo.Add(2) : frmParent.ArrGroupName.Add("Last Voucher Number") : frmParent.ArrControlType.Add("Textbox") : frmParent.ArrNumericCheck.Add("Y") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        frmParent.ArrDesc.Add("Proforma Invoice Prefix") : frmParent.ArrValue.Add("PI") : frmParent.ArrFieldName.Add("POSProformaInvoicePrefix") : frmParent.ArrGrpIndNo.Add(1) : frmParent.ArrGroupName.Add("Voucher Prefix") : frmParent.ArrControlType.Add("Textbox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' Sales order pair, the last counter-and-prefix pair added.
        frmParent.ArrDesc.Add("Last Sales Order Number") : frmParent.ArrValue.Add("0") : frmParent.ArrFieldName.Add("POSLastSalesOrderNumber") : frmParent.ArrGrpIndNo.Add(2) : frmParent.ArrGroupName.Add("Last Voucher Number") : frmParent.ArrControlType.Add("Textbox") : frmParent.ArrNumericCheck.Add("Y") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
        frmParent.ArrDesc.Add("Sales Order Prefix") : frmParent.ArrValue.Add("SO") : frmParent.ArrFieldName.Add("POSSalesOrderPrefix") : frmParent.ArrGrpIndNo.Add(1) : frmParent.ArrGroupName.Add("Voucher Prefix") : frmParent.ArrControlType.Add("Textbox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)

        ' This is the last row appended, so it sits at the highest index of this batch. Its
        ' default is the full phrase "No (Dont Disable)" rather than the plain "No" used by the
        ' other ComboBox rows.
        frmParent.ArrDesc.Add("Disable Transaction Date Selection") : frmParent.ArrValue.Add("No (Dont Disable)") : frmParent.ArrFieldName.Add("POSDisableTransDate") : frmParent.ArrGrpIndNo.Add(3) : frmParent.ArrGroupName.Add("Value Selection") : frmParent.ArrControlType.Add("ComboBox") : frmParent.ArrNumericCheck.Add("N") : frmParent.ArrModuleName.Add(frmParent.ModuleName)
    End Sub
End Class
