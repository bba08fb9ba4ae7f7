' Registers the inventory module's configurable settings by appending rows to parallel lists held
' on frmParent: description, default value, field name, group number, group name, control type,
' numeric flag and module name. Each block adds exactly one item to each of the eight lists, so if
' the lists start with equal lengths, a given index refers to the same setting in all of them.
' Groups are numbered 1 for voucher prefixes, 2 for last voucher numbers and 3 for value
' selection.
Partial Public Class AutoVoucherNo
    ''' <summary>
    ''' Appends thirteen settings without clearing anything first, so a second call adds duplicate
    ''' rows. frmParent.ModuleName should be set before the call because every row copies it.
    ''' </summary>
    Public Shared Sub InventoryArrayFill()

        frmParent.ArrDesc.Add("Stock Valuation Method")
        ' The valuation method starts with an empty default, so no choice is preselected in its
        ' ComboBox.
        frmParent.ArrValue.Add("")
        frmParent.ArrFieldName.Add("StockValueMethod")
        ' The group number and the group name are added as separate values. Keep 3 paired with
        ' "Value Selection", 1 with "Voucher Prefix" and 2 with "Last Voucher Number".
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Value Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        ' Reads ModuleName at call time, which tags every row with the same module.
        frmParent.ArrModuleName.Add(frmParent.ModuleName)


        '----------------------------sales---------------------------------------
        '''ModuleName      -> Sales---------------------------------------
        frmParent.ArrDesc.Add("Goods Received Prefix")
        ' Prefixes are free-text defaults, so their numeric flag is "N".
        frmParent.ArrValue.Add("GRN")
        frmParent.ArrFieldName.Add("GRNPrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Delivery Note Prefix")
        frmParent.ArrValue.Add("DEL")
        frmParent.ArrFieldName.Add("DelNotePrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Last Goods Received No")
        ' Counters default to the string "0" and are flagged "Y" for numeric checking, even though
        ' the value lists store them as text.
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastGRNNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Last Delivery Note No")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastDelNoteNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)


        '------------------Stock Transfer------------------------

        frmParent.ArrDesc.Add("Stock Transfer Prefix")
        frmParent.ArrValue.Add("TRF")
        frmParent.ArrFieldName.Add("StockTransferPrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Last Stock Transfer No")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastStockTransferNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)


        '---------------------------------------'Stock Issue--------------------------------------
        frmParent.ArrDesc.Add("Stock Issue Prefix")
        frmParent.ArrValue.Add("ISS")
        frmParent.ArrFieldName.Add("IssuePrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Last Stock Issue No")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastIssueNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Calculate Stock Valuation Using")
        ' Defaults to "Cost Price" and joins group 3 with StockValueMethod. Its position among the
        ' stock issue rows only fixes its index in the lists.
        frmParent.ArrValue.Add("Cost Price")
        frmParent.ArrFieldName.Add("StockValuationCalculateUsing")
        frmParent.ArrGrpIndNo.Add(3)
        frmParent.ArrGroupName.Add("Value Selection")
        frmParent.ArrControlType.Add("ComboBox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        '------------------------Stock Take --------------------------------
        frmParent.ArrDesc.Add("Stock Take Prefix")
        ' "ST" is the only two-letter prefix here; the other prefixes use three letters.
        frmParent.ArrValue.Add("ST")
        frmParent.ArrFieldName.Add("StockTakePrefix")
        frmParent.ArrGrpIndNo.Add(1)
        frmParent.ArrGroupName.Add("Voucher Prefix")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("N")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)

        frmParent.ArrDesc.Add("Last Stock Take Number")
        frmParent.ArrValue.Add("0")
        frmParent.ArrFieldName.Add("LastStockTakeNumber")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)
        '----------------Other Options---------------
        frmParent.ArrDesc.Add("Notify Expiring Items in (DAYS)")
        ' Default of 270 days, flagged numeric. It carries group 2 and the name "Last Voucher
        ' Number", so it is grouped with the counters rather than in a separate group.
        frmParent.ArrValue.Add("270")
        frmParent.ArrFieldName.Add("ExpiringItemsInDays")
        frmParent.ArrGrpIndNo.Add(2)
        frmParent.ArrGroupName.Add("Last Voucher Number")
        frmParent.ArrControlType.Add("Textbox")
        frmParent.ArrNumericCheck.Add("Y")
        frmParent.ArrModuleName.Add(frmParent.ModuleName)
    End Sub
End Class
