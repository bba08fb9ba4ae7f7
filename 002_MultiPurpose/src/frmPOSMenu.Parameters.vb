' Loads the point-of-sale settings into shared fields on frmParent and handles the POS menu
' commands that open other forms. SetPOSParameters reads the company's POS rows from
' SystemParameters through frmParent's connection and reader. It then reads receipt printer
' settings over a second connection built from frmParent.SystemQueryString. Each menu handler
' checks a permission flag on frmParent, where 1 means allowed. An allowed handler configures the
' target form's default instance, makes this menu its owner and shows it.
Imports System.Data.OleDb
Imports System.Management
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmPOSMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Connection, query text, command and reader used only for the ReceiptPrinterSettings read in
    ''' SetPOSParameters; they stay as fields between calls.
    ''' </summary>
    Private data As OleDbConnection
    Private strquery As String
    Private AccessTabledata As OleDbCommand
    Private databasedisplay As OleDbDataReader

    'Set POS Page Params
    Public Sub SetPOSParameters()
        ' DBIndex is set and Cx is called before Conn is opened, so the connection is prepared
        ' before DBSelect uses it.
        frmParent.DBIndex = 1
        Cx()
        frmParent.Conn.Open()
        ' The filter limits rows to the current company and the POS module, and lists every
        ' FieldName the loop below handles. A name added to one place must be added to the other.
        ' Names such as POSRestrictictPriceMofication must match the stored rows character for
        ' character.
        DBSelect("select * from SystemParameters where CompanyCode='" & frmParent.CoyCode & "' " & _
                 "and ModuleName='POS' and (FieldName='POSPostSales' or FieldName='ServiceManVisible' or FieldName='POSSalesGLAccount' " & _
                 "or FieldName='POSVATAccount' or FieldName='POSCommissionAccount' " & _
                 "or FieldName='POSCreditNoteAccount' or FieldName='POSDebitNoteAccount' or FieldName='POSPosSalesWindow' " & _
                 "or FieldName='POSReceivablesAccount' or FieldName='POSCostOfSalesAccount' " & _
                 "or FieldName='POSDefaultVATPer' or FieldName='POSExtraChargeLabel' or FieldName='POSDefaultExtraChargePer' " & _
                 "or FieldName='POSRestrictictPriceMofication' or FieldName='POSIncludeVATOnPrices' " & _
                 "or FieldName='POSLoyaltyGlobalRule' or FieldName='POSLoyaltyGlobalRuleMethod' or FieldName='POSLoyaltyGlobalRuleValue' " & _
                 "or FieldName='POSShowItemImageOnSales' or FieldName='POSAllowNegativeStockOnSales' or FieldName='POSDeliverItemsOnSales' or FieldName='POSDisableTransDate' " & _
                 "or FieldName='POSIncludeUnitOfMeasureOnReceipt')")
        'Note that Parameter Name and field Name are the same in this case
        While frmParent.display.Read = True
            ' Each row is tested against every name, and its ParamValue is copied into the
            ' matching frmParent field. Row order does not matter. If two rows share a FieldName,
            ' the one read last wins. A parameter with no row leaves its frmParent field at
            ' whatever value it already held.
            If frmParent.display("FieldName") = "POSPostSales" Then
                frmParent.PostSales = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "ServiceManVisible" Then
                frmParent.SalesServiceManValue = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSSalesGLAccount" Then
                frmParent.POSSalesGLAccount = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSVATAccount" Then
                frmParent.VATAccount = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSCommissionAccount" Then
                frmParent.CommisionAccount = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSCreditNoteAccount" Then
                frmParent.POSCreditNoteAccount = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSDebitNoteAccount" Then
                frmParent.POSDebitNoteAccount = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSPosSalesWindow" Then
                frmParent.POSSalesWindow = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSIncludeUnitOfMeasureOnReceipt" Then
                frmParent.IncludeUnitOfMeasure = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSReceivablesAccount" Then
                frmParent.ReceivablesAccount = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSCostOfSalesAccount" Then
                frmParent.CostOfSalesAccount = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSDefaultVATPer" Then
                frmParent.POSDefaultVATPer = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSExtraChargeLabel" Then
                frmParent.POSExtraChargeLabel = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSDefaultExtraChargePer" Then
                frmParent.POSDefaultExtraChargePer = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSRestrictictPriceMofication" Then
                frmParent.RestrictictPriceMofication = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSIncludeVATOnPrices" Then
                frmParent.IncludeVATOnPrices = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSLoyaltyGlobalRule" Then
                frmParent.LoyaltyGlobalRule = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSLoyaltyGlobalRuleMethod" Then
                frmParent.LoyaltyGlobalRuleMethod = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSLoyaltyGlobalRuleValue" Then
                frmParent.LoyaltyGlobalRuleValue = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSShowItemImageOnSales" Then
                frmParent.POSShowItemImageOnSales = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSAllowNegativeStockOnSales" Then
                frmParent.POSAllowNegativeStockOnSales = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSDeliverItemsOnSales" Then
                frmParent.POSDeliverItemsOnSales = frmParent.display("ParamValue")
            End If
            If frmParent.display("FieldName") = "POSDisableTransDate" Then
                frmParent.POSDisableTransDate = frmParent.display("ParamValue")
            End If

        End While
        ' Conn is closed once all rows are read, before the receipt settings are fetched over a
        ' separate connection.
        frmParent.Conn.Close()

        ' Receipt settings come from the database named by SystemQueryString, not from the company
        ' connection used above. The Open call sits outside the Try, so a failed open is raised
        ' without running the Finally block.
        data = New OleDbConnection(frmParent.SystemQueryString)
        data.Open()
        Try
        strquery = "select * from ReceiptPrinterSettings"
        AccessTabledata = New OleDbCommand(strquery, data)
        databasedisplay = AccessTabledata.ExecuteReader
        ' Only the first row of ReceiptPrinterSettings is used. An empty table leaves the four
        ' receipt fields unchanged.
        If databasedisplay.Read Then
            frmParent.SalesReceiptFormat = databasedisplay("SalesRecFormat")
            frmParent.ReceiptPrinter = databasedisplay("RecPrinter")
            frmParent.PrintOnSave = databasedisplay("PrintOnSave")
            frmParent.ReceiptFooter = databasedisplay("RecFooter")
        End If
        Finally
            ' The reader and connection are closed even when reading a column throws, so the
            ' connection does not stay open after an error.
            If databasedisplay IsNot Nothing Then databasedisplay.Close()
            data.Close()
        End Try
    End Sub

#Region "Point Of Sales Menu Region"

    'Close System
    Private Sub mnClosePOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnClosePOS.Click
        Me.Close()
    End Sub

    'System and Entries Parameters
    Private Sub mnParameters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnParameters.Click
        ' Only a POSStParam value of exactly 1 opens the form. Any other value, including 0, shows
        ' the permission message.
        If frmParent.POSStParam <> 1 Then
            MsgBox("User not allowed to perform this operation", vbInformation, "Permission Denied")
        Else
            ' Closing the default instance first means the next reference gets a fresh form. The
            ' title, owner and module name below therefore apply to a newly opened window rather
            ' than one already on screen.
            frmSystemParameters.Close()
            ' The shared module name is set to POS before the parameters form is shown.
            frmParent.ModuleName = "POS"
            frmSystemParameters.Text = "POS Parameters Settings"
            frmSystemParameters.Owner = Me
            frmSystemParameters.Show()
        End If
    End Sub

    'Customers Management
    Private Sub mnCustMgt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCustMgt.Click
        If frmParent.POSTrCustMgt <> 1 Then
            MsgBox("User not allowed to perform this operation", vbInformation, "Permission Denied")
        Else
            ' Each POS customer-management right is copied into the matching receivables flag only
            ' when it is granted. A flag that is already 1 is never reset to 0 here.
            If frmParent.POSTrCustMgtENQ = 1 Then
                frmParent.ARPRecCustMgtENQ = 1
            End If
            If frmParent.POSTrCustMgtDAT = 1 Then
                frmParent.ARPRecCustMgtDAT = 1
            End If
            If frmParent.POSTrCustMgtMOD = 1 Then
                frmParent.ARPRecCustMgtMOD = 1
            End If
            ' The customers form is reopened fresh. It is told it was started from POS and has
            ' AddItem set to "N" before it is shown.
            frmCustomers.Close()
            frmCustomers.AddItem = "N"
            frmCustomers.TranSource = "POS"
            frmCustomers.Owner = Me
            frmCustomers.Show()
        End If
    End Sub

    'Customers Opening Balances
    Private Sub mnCustOpenBal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCustOpenBal.Click
        If frmParent.POSTrCustOpBal <> 1 Then
            MsgBox("User not allowed to perform this operation", vbInformation, "Permission Denied")
        Else
            ' Unlike the other handlers, this one does not close the form first. An already open
            ' opening-balances window is reused and brought up again.
            frmCustomerOpenBalances.Owner = Me
            frmCustomerOpenBalances.Show()
        End If
    End Sub

    'Entries Definition
    Private Sub mnEntriesDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnEntriesDef.Click
        If frmParent.POSStEntDef <> 1 Then
            MsgBox("User not allowed to perform this operation", vbInformation, "Permission Denied")
        Else
            frmEntriesDefinition.Close()
            frmStockItem.AddItem = "N"
            frmEntriesDefinition.TransSource = "POS"
            ' The enquiry, data-entry and modify rights for entries definition are passed straight
            ' from frmParent's POS flags to the form, alongside the POS transaction source.
            frmEntriesDefinition.EntriesENQ = frmParent.POSStEntDefENQ
            frmEntriesDefinition.EntriesDAT = frmParent.POSStEntDefDAT
            frmEntriesDefinition.EntriesMOD = frmParent.POSStEntDefMOD
            frmEntriesDefinition.Owner = Me
            frmEntriesDefinition.Show()
        End If
    End Sub

#End Region


End Class
