' Saves, modifies or deletes the customer shown on this form, and lets several lookup combos
' create a new code when their "New" entry is picked. ManageData validates, opens stock-post,
' class and audit connections each with its own transaction, then runs DeleteData and/or AddData,
' writes an audit entry and commits all three before refreshing the form. ModifyCheck compares
' each control against its matching ...Old field to flag unsaved edits. VarAction ("ADD",
' "MODIFY", "DELETE"), AddItem and the frmParent connection and transaction objects are the state
' these methods share.
Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets ModInd to "Y" if any control differs from its ...Old value, but never clears it, so the
    ''' caller must reset ModInd before calling or an earlier "Y" survives. Every comparison runs
    ''' even after the first difference is found; the outcome is the same either way.
    ''' </summary>
    Private Sub ModifyCheck(ByRef ModInd)



        If txtTitle.Text <> TitleOld Then
            ModInd = "Y"
        End If

        If txtsurname.Text <> surnameOld Then
            ModInd = "Y"
        End If

        If txtfirst.Text <> firstOld Then
            ModInd = "Y"
        End If

        If txtotherName.Text <> otherNameOld Then
            ModInd = "Y"
        End If

        ' Date pickers are compared through their displayed Text, so dobOld and WedAnniversaryOld
        ' must hold the same formatted string for an unchanged date to count as unchanged.
        If dtpdob.Text <> dobOld Then
            ModInd = "Y"
        End If


        If dtpWedAnniversary.Text <> WedAnniversaryOld Then
            ModInd = "Y"
        End If

        If cmbColour.SelectedValue <> ColourOld Then
            ModInd = "Y"
        End If

        If cmbSize.SelectedValue <> SizeOld Then
            ModInd = "Y"
        End If

        If cmbRating.SelectedValue <> RatingOld Then
            ModInd = "Y"
        End If

        If cmbCurrency.SelectedValue <> CurrencyOld Then
            ModInd = "Y"
        End If

        If txtOtherInfo.Text <> OtherInfoOld Then
            ModInd = "Y"
        End If

        If txtHomeAddress.Text <> HomeaddressOld Then
            ModInd = "Y"
        End If

        If txtOfficeAddress.Text <> OfficeaddressOld Then
            ModInd = "Y"
        End If

        If txtphone.Text <> phoneOld Then
            ModInd = "Y"
        End If

        If txtphone2.Text <> phone2Old Then
            ModInd = "Y"
        End If


        If txtEmail.Text <> EmailOld Then
            ModInd = "Y"
        End If
        If txtEmail2.Text <> Email2Old Then
            ModInd = "Y"
        End If

        If txtFax.Text <> FaxOld Then
            ModInd = "Y"
        End If

        If txtBB.Text <> BBOld Then
            ModInd = "Y"
        End If

        If txtFacebook.Text <> FacebookOld Then
            ModInd = "Y"
        End If

        If txtTwitter.Text <> TwitterOld Then
            ModInd = "Y"
        End If
        ' Sex and marital status are compared by SelectedItem, not SelectedValue, so SexOld and
        ' MaritalStatusOld must hold the item itself.
        If cmbsex.SelectedItem <> SexOld Then
            ModInd = "Y"
        End If

        If cmbMaritalStatus.SelectedItem <> MaritalStatusOld Then
            ModInd = "Y"
        End If

        If cmbReligion.SelectedValue <> ReligionOld Then
            ModInd = "Y"
        End If

        If cmbNationality.SelectedValue <> NationalityOld Then
            ModInd = "Y"
        End If
        If cmbState.SelectedValue <> StateOld Then
            ModInd = "Y"
        End If

        If cmbLg.SelectedValue <> LgOld Then
            ModInd = "Y"
        End If

        If cmbSubAcct1.SelectedValue <> SubAcct1Old Then
            ModInd = "Y"
        End If

        If cmbSubAcct2.SelectedValue <> SubAcct2Old Then
            ModInd = "Y"
        End If

        If cmbCategory.SelectedValue <> CategoryOld Then
            ModInd = "Y"
        End If

        If txtLoyaltyCode.Text <> LoyaltyCodeOld Then
            ModInd = "Y"
        End If

    End Sub

    ''' <summary>
    ''' Runs one save for the current VarAction, with every database step inside transactions that
    ''' are committed together or rolled back together in the Catch.
    ''' </summary>
    Private Sub ManageData()
        Dim CustSupp, LedState, StrVoucher, StrTrans, Response
        Try
            CustSupp = ""
            LedState = ""

            ' CheckData reports a validation failure by setting CustSupp to "Y"; leaving here
            ' means no connection or transaction has been opened yet.
            If VarAction = "ADD" Or VarAction = "MODIFY" Then
                CustSupp = ""
                CheckData(CustSupp)

                If CustSupp = "Y" Then Exit Sub
            End If
            If VarAction = "DELETE" Then
                ' Cancel at the confirmation ends the delete before any database access.
                Response = MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Text)

                If Response = MsgBoxResult.Cancel Then Exit Sub
                frmParent.DBIndex = 3
                DBCONN.StockSelectCx()
                frmParent.StockSelectConn.Open()
                ' A customer with any row in CustomerTransactions for this company cannot be
                ' deleted. Single quotes in the number are doubled to keep the SQL literal intact,
                ' e.g. O'Neil becomes O''Neil.
                DBStockPostSelect("select CustomerNo from CustomerTransactions where CompanyCode='" & frmParent.CoyCode & "' " & "and CustomerNo='" & Replace(txtCustomerNo.Text, "'", "''") & "'")

                If frmParent.StockPostdisplay.HasRows Then
                    MsgBox("You can not " & VarAction & " a Customer with transactions in the system. To Achieve this, you will need to first delete " & "all the transactions relating to this Customer in the system", MsgBoxStyle.Information, Text)
                    Exit Sub
                End If
                frmParent.StockSelectConn.Close()
            End If
            ' DBIndex is set to 3 before the stock connection setup and to 1 before the class and
            ' audit setup; each connection then opens and starts its own transaction.
            frmParent.DBIndex = 3
            DBCONN.StockPostCx()
            frmParent.StockPostConn.Open()
            frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
            DBStockPostTransactions()


            DBCONN.StockSelectCx()


            DBCONN.ClassSelectCx()

            frmParent.DBIndex = 1
            DBCONN.ClassCx()
            frmParent.ClassConn.Open()
            frmParent.ClassTx = frmParent.ClassConn.BeginTransaction
            DBClassTransactions()

            DBCONN.AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBAudTransactions()


            ' A modify is carried out as a delete followed by an add, inside the same open
            ' transactions. If AddData fails, the Catch rolls back the delete as well.
            If VarAction = "MODIFY" Or VarAction = "DELETE" Then DeleteData()

            If VarAction = "ADD" Then
                CustSupp = ""

                ' For a new customer the number is checked through ValidateVoucherNumber after the
                ' connections are open and before AddData inserts the record; CustSupp = "Y" means
                ' it was rejected.
                AutoVoucherNo.ValidateVoucherNumber("Customers", "CustomerNo", txtCustomerNo.Text, "LastCustomerNumber", CustSupp, prefix, "N", Text, "Customers", frmParent.MaxCustSuppNo, 3, "Yes")
                If CustSupp = "Y" Then Exit Sub
            End If


            If VarAction = "ADD" Or VarAction = "MODIFY" Then AddData()
            StrTrans = ""
            StrVoucher = ""

            ' StrTrans names the action for the audit log. StrVoucher is a slash-separated list of
            ' label=value pairs holding the customer's fields as saved.
            If VarAction = "ADD" Then StrTrans = "Created New Customer"
            If VarAction = "MODIFY" Then StrTrans = "Modified Existing Customer"
            If VarAction = "DELETE" Then StrTrans = "Deleted Existing Customer"
            StrVoucher = "CustomerCode=" & txtCustomerNo.Text & "/" & "Customer Full Name=" & txtTitle.Text & " " & txtsurname.Text & "" & txtfirst.Text & " " & txtotherName.Text & "/" & "dob=" & dtpdob.Text & "/" & "sex=" & cmbsex.SelectedItem & "/" & "MaritalStat=" & cmbMaritalStatus.SelectedItem & "/" & "Religion=" & cmbReligion.SelectedValue & "/" & "Nationality=" & cmbNationality.SelectedValue & "/" & "State=" & cmbState.SelectedValue & "/" & "Lg=" & cmbLg.SelectedValue & "/" & "WedAnnr=" & dtpWedAnniversary.Text & "/" & "Colour=" & cmbColour.SelectedValue & "/" & "PrefferedSize=" & cmbSize.SelectedValue & "/" & "Rating=" & cmbRating.SelectedValue & "/" & "Currency=" & cmbCurrency.SelectedValue & "/" & "OtherInfo=" & txtOtherInfo.Text & "/" & "HomeAddr=" & txtHomeAddress.Text & "/" & "OfficeAddr=" & txtOfficeAddress.Text & "/" & "phone1=" & txtphone.Text & "/" & "phone2=" & txtphone2.Text & "/" & "Email1=" & txtEmail.Text & "/" & "Email2=" & txtEmail2.Text & "/" & "Fax=" & txtFax.Text & "/" & "BB=" & txtBB.Text & "/" & "Facebook=" & txtFacebook.Text & "/" & "Twitter=" & txtTwitter.Text & "Sub Account 1=" & cmbSubAcct1.SelectedValue & "/" & "Sub Account2=" & cmbSubAcct2.SelectedValue & "/" & "Customer Category=" & cmbCategory.SelectedValue & "/" & "Loyalty Card No=" & txtLoyaltyCode.Text

            ' The audit entry is written before any commit, so it shares the fate of the data
            ' changes.
            AutoVoucherNo.AuditTransaction("Customers", StrTrans, StrVoucher)
            ' Commits run in the order stock, class, audit, and the connections are closed after
            ' all three commits.
            frmParent.StockTx.Commit()
            frmParent.ClassTx.Commit()
            frmParent.AudTx.Commit()
            frmParent.StockPostConn.Close()
            frmParent.ClassConn.Close()
            frmParent.AudConn.Close()

            ' When AddItem is "Y", the customer number is handed back through
            ' frmParent.ComboBoxReturnedValue and the form closes, with no success message and no
            ' refresh.
            If AddItem = "Y" Then
                frmParent.ComboBoxReturnedValue = txtCustomerNo.Text
                Me.Close()
                Exit Sub
            End If

            If VarAction = "ADD" Then MsgBox("Customer No-> " & txtCustomerNo.Text & " Added Successfully", MsgBoxStyle.Information, Text)

            If VarAction = "MODIFY" Then MsgBox("Customer No-> " & txtCustomerNo.Text & " Modified Successfully", MsgBoxStyle.Information, Text)

            If VarAction = "DELETE" Then MsgBox("Customer No-> " & txtCustomerNo.Text & " Deleted Successfully", MsgBoxStyle.Information, Text)
            ' After a normal save the form is cleared and its data reloaded, so the display
            ' reflects what was committed.
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
            Try
                frmParent.StockTx.Rollback()
                frmParent.ClassTx.Rollback()
                frmParent.AudTx.Rollback()
            Catch ex1 As Exception
                MsgBox(ex1.Message, MsgBoxStyle.Information, Text)
            End Try

        End Try


    End Sub

    ''' <summary>
    ''' Left empty. Selection work is done in SelectionChangeCommitted, which WinForms raises only
    ''' for user choices, not for SelectedValue changes made in code.
    ''' </summary>
    Private Sub cmbReligion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbReligion.SelectedIndexChanged
    End Sub


    ''' <summary>
    ''' Picking the "New" entry asks AutoAddCodes.Religion to add a code using this combo,
    ''' TranSource and EntriesDAT. AddCode starts empty, and any text it comes back with is shown to
    ''' the user; any other selection does nothing here.
    ''' </summary>
    Private Sub cmbReligion_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbReligion.SelectionChangeCommitted
        Dim AddCode
        If cmbReligion.SelectedValue = "New" Then
            AddCode = ""
            AutoAddCodes.Religion(cmbReligion, AddCode, TranSource, EntriesDAT)
            If AddCode <> "" Then
                MsgBox(AddCode, MsgBoxStyle.Information, Text)
            Else
                Exit Sub
            End If

        Else

            Exit Sub

        End If
    End Sub

    Private Sub cmbNationality_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNationality.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Same "New" handling as religion, through AutoAddCodes.Nationality.
    ''' </summary>
    Private Sub cmbNationality_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNationality.SelectionChangeCommitted
        Dim AddCode
        If cmbNationality.SelectedValue = "New" Then
            AddCode = ""
            AutoAddCodes.Nationality(cmbNationality, AddCode, TranSource, EntriesDAT)
            If AddCode <> "" Then
                MsgBox(AddCode, MsgBoxStyle.Information, Text)
            Else
                Exit Sub
            End If

        Else

            Exit Sub

        End If
    End Sub

    Private Sub cmbState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbState.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Same "New" handling, through AutoAddCodes.State for the state combo.
    ''' </summary>
    Private Sub cmbState_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbState.SelectionChangeCommitted
        Dim AddCode
        If cmbState.SelectedValue = "New" Then
            AddCode = ""
            AutoAddCodes.State(cmbState, AddCode, TranSource, EntriesDAT)
            If AddCode <> "" Then
                MsgBox(AddCode, MsgBoxStyle.Information, Text)
            Else
                Exit Sub
            End If

        Else

            Exit Sub

        End If
    End Sub

    Private Sub cmbLg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLg.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Same "New" handling, through AutoAddCodes.LG for cmbLg.
    ''' </summary>
    Private Sub cmbLg_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLg.SelectionChangeCommitted
        Dim AddCode
        If cmbLg.SelectedValue = "New" Then
            AddCode = ""
            AutoAddCodes.LG(cmbLg, AddCode, TranSource, EntriesDAT)
            If AddCode <> "" Then
                MsgBox(AddCode, MsgBoxStyle.Information, Text)
            Else
                Exit Sub
            End If

        Else

            Exit Sub

        End If
    End Sub

    Private Sub cmbColour_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbColour.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Same "New" handling, through AutoAddCodes.Colour for the colour combo.
    ''' </summary>
    Private Sub cmbColour_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbColour.SelectionChangeCommitted
        Dim AddCode
        If cmbColour.SelectedValue = "New" Then
            AddCode = ""
            AutoAddCodes.Colour(cmbColour, AddCode, TranSource, EntriesDAT)
            If AddCode <> "" Then
                MsgBox(AddCode, MsgBoxStyle.Information, Text)
            Else
                Exit Sub
            End If

        Else

            Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' Left empty; cmbSize has no SelectionChangeCommitted handler here.
    ''' </summary>
    Private Sub cmbSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSize.SelectedIndexChanged

    End Sub



End Class
