' Validates the stock item form before it is saved. CheckData walks the fields in a fixed order,
' and on the first failure it shows a message box, sets the caller's ErrorInd to "Y" and returns
' without running the later checks. It never clears ErrorInd, so the caller must reset it before
' each call and read it afterwards. After the field checks it queries StockItems through the
' parent form's shared connection and reader to reject a description or UPC already used by a
' different item code of the same company. In ADD mode it finally checks the opening balance
' quantities and location.
Partial Public Class frmStockItem
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ErrorInd is passed by reference with no declared type; only a failing check writes to it,
    ''' always with "Y".
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)

        If txtItemCode.Text = "" Then
            MsgBox("Item Code cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        ' Apostrophes are rejected here, and the duplicate queries below also double any quote
        ' with Replace before putting text into SQL.
        If txtItemCode.Text.Contains("'") = True Then
            MsgBox("Item Code cannot contain special sysmbol", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If txtDesc.Text = "" Then
            MsgBox("Item Description field cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If txtDesc.Text.Contains("'") = True Then
            MsgBox("Item Description cannot contain special sysmbol", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        ' An unselected combo is caught here as an empty SelectedValue.
        If cmbItemGroup.SelectedValue = "" Then
            MsgBox("Item Group field must be selected", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If cmbItemSubGroup.SelectedValue = "" Then
            MsgBox("Item Sub Group field must be selected", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        ' Price and bulk checks run only when a unit is entered; with no unit, all four boxes are
        ' forced to 0 so later saving reads numbers. A box that fails is also reset to 0 before
        ' returning, so it holds a numeric value when the user corrects the form.
        If txtUnit.Text <> "" Then
            If IsNumeric(txtUnitPrice.Text) = False Then
                MsgBox("Unit price must be numeric", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                txtUnitPrice.Text = 0
                Exit Sub
            End If
            If IsNumeric(txtUnitCostPrice.Text) = False Then
                MsgBox("Unit Cost price must be numeric", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                txtUnitCostPrice.Text = 0
                Exit Sub
            End If
            If IsNumeric(txtUnitPrice2.Text) = False Then
                MsgBox("Bulk price must be numeric", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                txtUnitPrice2.Text = 0
                Exit Sub
            End If
            If IsNumeric(txtBulkQty.Text) = False Then
                MsgBox("Bulk Qty must be numeric", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                txtBulkQty.Text = 0
                Exit Sub
            End If
        Else
            txtUnitPrice.Text = 0
            txtUnitPrice2.Text = 0
            txtBulkQty.Text = 0
            txtUnitCostPrice.Text = 0
        End If

        ' With an alternative unit, the conversion factor between the two units must be given,
        ' numeric and at least 2; without one, both alternative prices are forced to 0.
        If txtAltUnit.Text <> "" Then

            If txtBulkRetFactor.Text = "" Then
                MsgBox("Please Provide value between Unit & Alternative Unit of Measure Since Alternative Unit of Measure is not empty", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If

            If IsNumeric(txtBulkRetFactor.Text) = False Then
                MsgBox("value between Unit & Alternative Unit of Measure must be Numeric", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If

            ' CInt rounds to a whole number before comparing, with halves going to the even
            ' number: "1.6" becomes 2 and passes, "1.5" also becomes 2 and passes, while "1.4"
            ' becomes 1 and fails.
            If CInt(txtBulkRetFactor.Text) < 2 Then
                MsgBox("value between Unit & Alternative Unit of Measure must not be less than 2", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If

            If IsNumeric(txtAltUnitPrice.Text) = False Then
                MsgBox("Alternative Unit price must be numeric", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                txtAltUnitPrice.Text = 0
                Exit Sub
            End If

            If IsNumeric(txtAltUnitCostPrice.Text) = False Then
                MsgBox("Alternative Unit Cost price must be numeric", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                txtAltUnitCostPrice.Text = 0
                Exit Sub
            End If

        Else
            txtAltUnitPrice.Text = 0
            txtAltUnitCostPrice.Text = 0
        End If

        ' Each stock level must be numeric and not negative; because CInt rounds first, "-0.4"
        ' becomes 0 and passes.
        If IsNumeric(txtReorder.Text) = False Then
            MsgBox("Reorder Level must be numeric", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If CInt(txtReorder.Text) < 0 Then
            MsgBox("Reorder Level must not be less than zero", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If IsNumeric(txtReserve.Text) = False Then
            MsgBox("Reserve Level must be numeric", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If CInt(txtReserve.Text) < 0 Then
            MsgBox("Reserve Level must not be less than zero", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If IsNumeric(txtMaximum.Text) = False Then
            MsgBox("Maximum Level must be numeric", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If CInt(txtMaximum.Text) < 0 Then
            MsgBox("Maximum Level must not be less than zero", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If IsNumeric(txtDanger.Text) = False Then
            MsgBox("Danger Level must be numeric", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If CInt(txtDanger.Text) < 0 Then
            MsgBox("Danger Level must not be less than zero", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        ' The discount rate must lie from 0 to 100 after rounding, so "100.4" becomes 100 and
        ' passes while "100.6" becomes 101 and fails.
        If IsNumeric(txtDiscountRate.Text) = False Then
            MsgBox("Defalut Sales Discounted Rate must be numeric", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If CInt(txtDiscountRate.Text) < 0 Then
            MsgBox("Defalut Sales Discounted Rate must not be less than zero", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If CInt(txtDiscountRate.Text) > 100 Then
            MsgBox("Defalut Sales Discounted Rate must not be greater than 100", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        ' DBIndex is set before StockSelectCx builds the connection, which is then opened here;
        ' every branch below closes it before leaving.
        frmParent.DBIndex = 3
        Call StockSelectCx() 'Start Connection

        frmParent.StockSelectConn.Open() 'Open Connection
        'Call DB Select Function
        Call DBStockPostSelect("select ItemCode,StockDesc from StockItems where CompanyCode='" & frmParent.CoyCode & "' " & _
                               "and ItemCode<>'" & txtItemCode.Text.Replace("'", "''") & "' and StockDesc='" & txtDesc.Text.Replace("'", "''") & "'")

        ' The query excludes the item's own code, so saving an edited item does not match its own
        ' description; any other row of the company with the same description is a duplicate, and
        ' only the first row read is reported.
        If frmParent.StockPostdisplay.Read = True Then
            MsgBox("We already have Item Code -> " & frmParent.StockPostdisplay("ItemCode") & " with Item Description -> " & _
                   frmParent.StockPostdisplay("StockDesc") & " " & "having the same Item Description you supplied, please make proper corrections before Item Description supply.", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            frmParent.StockSelectConn.Close()
            Exit Sub
        Else
            frmParent.StockSelectConn.Close()
            ' The UPC check runs only when a UPC is entered, reopening the connection just closed
            ' for a second query with the same own-code exclusion.
            If txtUPC.Text <> "" Then
                frmParent.StockSelectConn.Open() 'Open Connection
                Call DBStockPostSelect("select ItemCode,StockDesc from StockItems where CompanyCode='" & frmParent.CoyCode & "' " & _
                                       "and ItemCode<>'" & txtItemCode.Text.Replace("'", "''") & "' and UPC='" & txtUPC.Text.Replace("'", "''") & "'")
                If frmParent.StockPostdisplay.Read = True Then
                    MsgBox("We already have Item Code -> " & frmParent.StockPostdisplay("ItemCode") & " with Item Description -> " & _
                           frmParent.StockPostdisplay("StockDesc") & " " & "having the same UPC you supplied, please make proper corrections before UPC supply.", MsgBoxStyle.Information, Me.Text)
                    ErrorInd = "Y"
                    frmParent.StockSelectConn.Close()
                    Exit Sub
                Else
                    frmParent.StockSelectConn.Close()
                End If
            End If
        End If

        ' Opening-balance checks apply only when adding an item. The opening quantity in the
        ' alternative unit must be below the factor: with factor 12, 11 passes and 12 fails.
        If VarAction = "ADD" Then
            If IsNumeric(txtAltOpenQty.Text) = True Then
                If CInt(txtAltOpenQty.Text) >= CInt(txtBulkRetFactor.Text) Then
                    MsgBox("Alternative Unit Qty for Opening Balance must not be greater than or equal to Bulk Retail Factor", MsgBoxStyle.Information, Me.Text)
                    ErrorInd = "Y"
                    Exit Sub
                End If
            End If
            ' Entering either opening quantity as a number requires a location in the opening
            ' balance section.
            If IsNumeric(txtOpenQty.Text) = True Or IsNumeric(txtAltOpenQty.Text) = True Then
                If cmbOpeningLocation.SelectedValue = "" Then
                    MsgBox("Please select Location in the opening balance section", MsgBoxStyle.Information, Me.Text)
                    ErrorInd = "Y"
                    Exit Sub
                Else

                End If
            Else

            End If
        Else

        End If


    End Sub

End Class
