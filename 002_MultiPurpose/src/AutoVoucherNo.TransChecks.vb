' Two shared checks used when recording transactions. CheckNegativeBalance takes the item's stock
' balance as of the transaction date and sending location. In MODIFY mode it adds back the
' quantities the old record held for that item, then reports a shortage through msg.
' DisableTransDate reads the POSDisableTransDate setting and the user type from frmParent, decides
' whether the date is disabled, and returns the inverse of that decision.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class AutoVoucherNo
    Public Shared Sub CheckNegativeBalance(ByVal TransDate As String, ByVal RecordMode As String, ByRef msg As String, ByVal StockTransDT As DataTable, ByVal SendingLocation As String, ByVal ItemCode As String, ByVal ItemQty As Double, ByVal OldRecordDT As DataTable, ByVal OldRecordCodeFieldStr As String, ByVal OldRecordQtyFieldStr As String)

        Dim ItemBal As Object = Nothing

        ItemBal = 0.0#

        ' ItemBal starts at 0.0 and is passed to GetStockBalance together with the date, location
        ' and item code.
        GetStockBalance(StockTransDT, TransDate, SendingLocation, ItemCode, ItemBal)
        Dim i As Integer
        ' The comparison is case-sensitive, so only the exact string "MODIFY" adds old quantities
        ' back. OldRecordDT is read only in this branch.
        If RecordMode = "MODIFY" Then 'if Modification then add the item qty back to the balance so as to check compare Item Qty to it.

            Dim OldRecordRow As DataRow
            Dim OldRecordQty As Object = Nothing
            OldRecordQty = 0.0#
            OldRecordRow = Nothing
            For i = 0 To OldRecordDT.Rows.Count - 1
                OldRecordRow = OldRecordDT.Rows(i)

                ' Rows with a null code are skipped, but the quantity field of a matching row is
                ' added as it stands.
                If Not IsDBNull(OldRecordRow.Item(OldRecordCodeFieldStr)) Then
                    ' When several old rows share the item code, all their quantities are
                    ' counted back in.
                    If OldRecordRow.Item(OldRecordCodeFieldStr) = ItemCode Then OldRecordQty = OldRecordQty + OldRecordRow.Item(OldRecordQtyFieldStr)
                End If

            Next
            ' For example, a balance of 5 plus an old quantity of 3 gives 8, so a new quantity of
            ' 7 passes.
            ItemBal = ItemBal + OldRecordQty
        End If
        ' msg is written only on a shortage and otherwise keeps the caller's value. A balance
        ' equal to the quantity passes.
        If ItemBal < ItemQty Then msg = "There is no enough Stock Balance to carry out Stock Item Transaction for Item Code " & ItemCode

    End Sub
    Public Shared Function DisableTransDate(ByVal ProgramType As String) As Boolean
        ' Disable starts as True, so a setting that matches no case, or the admin-only setting for
        ' a non-admin, leaves it disabled.
        Dim Disable As Boolean = True
        'All Transactions
        'All Transactions(Allow Admin Only)
        'Only Sales
        'Only Sales(Allow Admin Only)
        'No (Dont Disable)
        If frmParent.POSDisableTransDate = "All Transactions(Allow Admin Only)" Then
            If frmParent.Usertype = "Admin" Then Disable = False
        End If
        If frmParent.POSDisableTransDate = "All Transactions" Then Disable = True
        If frmParent.POSDisableTransDate = "Only Sales" Then
            If ProgramType = "Sales" Then
                Disable = True
            Else
                Disable = False
            End If
        End If
        If frmParent.POSDisableTransDate = "Only Sales(Allow Admin Only)" Then
            If ProgramType = "Sales" Then
                If frmParent.Usertype = "Admin" Then
                    Disable = False
                Else
                    Disable = True
                End If
            Else
                Disable = False
            End If
        End If
        If frmParent.POSDisableTransDate = "No (Dont Disable)" Then Disable = False

        ' The result is inverted before return. For example, "Only Sales" with a non-Sales
        ' ProgramType sets Disable to False, so the function returns True.
        If Disable = True Then
            Disable = False
        Else
            Disable = True
        End If
        Return Disable
    End Function

End Class
