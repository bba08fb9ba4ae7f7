' Handles the origin combo boxes, the student lookup and the financial statement on the student
' management form. Each first-level combo (religion, nationality, state, LG) reacts to a committed
' "New" choice by calling the matching AutoAddCodes routine. The nationality, state and LG
' handlers then rebind the partner combo (cmbNationality2, cmbState2, cmbLg2) to a fresh list.
' Each partner combo reacts to "New" by opening frmEntriesDefinition in add mode and reading the
' chosen code back through frmParent.ComboBoxReturnedValue. DisplayFinancialStatement loads a
' student's transactions and the class and session entries in one dataset, then fills
' dgvFinStatement with a running balance.
Partial Public Class frmStudentMgt
    Inherits System.Windows.Forms.Form


    Private Sub cmbReligion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbReligion.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Acts only when the committed value is "New". ReturnValue is set to an empty string before
    ''' AutoAddCodes.Religion runs. Any non-empty text in it afterwards is shown as an information
    ''' message, and the handler stops there.
    ''' </summary>
    Private Sub cmbReligion_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbReligion.SelectionChangeCommitted
        Dim msg, ReturnValue
        If cmbReligion.SelectedValue = "New" Then
            ReturnValue = ""
            AutoAddCodes.Religion(cmbReligion, ReturnValue, "SCHOOL", frmParent.SchoolSettingsEntDefDAT)

            msg = ReturnValue
            If msg <> "" Then
                MsgBox(msg, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        End If
    End Sub

    Private Sub cmbNationality_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNationality.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Follows the same "New" pattern as the religion handler, using AutoAddCodes.Nationality.
    ''' Afterwards it rebinds cmbNationality2 to a fresh "Country" load, so that list matches the
    ''' stored entries, and then reselects whatever cmbNationality2 held before.
    ''' </summary>
    Private Sub cmbNationality_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNationality.SelectionChangeCommitted
        Dim dsOtherLoad, msg, CurrentNationnalSelectedValue, ReturnValue

        If cmbNationality.SelectedValue = "New" Then
            ' The partner's value is saved before rebinding, because setting DataSource replaces
            ' the current selection. Nothing is mapped to "" so the later SelectedValue assignment
            ' always receives a string.
            CurrentNationnalSelectedValue = cmbNationality2.SelectedValue
            If CurrentNationnalSelectedValue = Nothing Then
                CurrentNationnalSelectedValue = ""
            End If


            ReturnValue = ""
            AutoAddCodes.Nationality(cmbNationality, ReturnValue, "SCHOOL", frmParent.SchoolSettingsEntDefDAT)

            msg = ReturnValue
            ' A message returned by AutoAddCodes ends the handler before the reload, so
            ' cmbNationality2 keeps its existing binding and selection.
            If msg <> "" Then
                MsgBox(msg, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            dsOtherLoad = Nothing
            LoadOtherComboBoxes(dsOtherLoad, "Country")
            cmbNationality2.DataSource = dsOtherLoad.Tables(0)
            cmbNationality2.DisplayMember = "Description"
            cmbNationality2.ValueMember = "EntryCode"
            cmbNationality2.SelectedValue = CurrentNationnalSelectedValue
        End If
    End Sub

    Private Sub cmbState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbState.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Mirrors the nationality handler for states. It uses AutoAddCodes.State and reloads the
    ''' "State" list into cmbState2, preserving cmbState2's previous selection.
    ''' </summary>
    Private Sub cmbState_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbState.SelectionChangeCommitted
        Dim dsOtherLoad, msg, CurrentNationnalSelectedValue, ReturnValue

        If cmbState.SelectedValue = "New" Then
            CurrentNationnalSelectedValue = cmbState2.SelectedValue
            If CurrentNationnalSelectedValue = Nothing Then
                CurrentNationnalSelectedValue = ""
            End If


            ReturnValue = ""
            AutoAddCodes.State(cmbState, ReturnValue, "SCHOOL", frmParent.SchoolSettingsEntDefDAT)

            msg = ReturnValue
            If msg <> "" Then
                MsgBox(msg, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            dsOtherLoad = Nothing
            LoadOtherComboBoxes(dsOtherLoad, "State")
            cmbState2.DataSource = dsOtherLoad.Tables(0)
            cmbState2.DisplayMember = "Description"
            cmbState2.ValueMember = "EntryCode"
            cmbState2.SelectedValue = CurrentNationnalSelectedValue
        End If
    End Sub

    Private Sub cmbLg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLg.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Mirrors the nationality handler for LG. It uses AutoAddCodes.LG and reloads the "LG" list
    ''' into cmbLg2, preserving cmbLg2's previous selection.
    ''' </summary>
    Private Sub cmbLg_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLg.SelectionChangeCommitted
        Dim dsOtherLoad, msg, CurrentNationnalSelectedValue, ReturnValue

        If cmbLg.SelectedValue = "New" Then
            CurrentNationnalSelectedValue = cmbLg2.SelectedValue
            If CurrentNationnalSelectedValue = Nothing Then
                CurrentNationnalSelectedValue = ""
            End If


            ReturnValue = ""
            AutoAddCodes.LG(cmbLg, ReturnValue, "SCHOOL", frmParent.SchoolSettingsEntDefDAT)

            msg = ReturnValue
            If msg <> "" Then
                MsgBox(msg, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            dsOtherLoad = Nothing
            LoadOtherComboBoxes(dsOtherLoad, "LG")
            cmbLg2.DataSource = dsOtherLoad.Tables(0)
            cmbLg2.DisplayMember = "Description"
            cmbLg2.ValueMember = "EntryCode"
            cmbLg2.SelectedValue = CurrentNationnalSelectedValue
        End If
    End Sub

    Private Sub cmbNationality2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNationality2.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' On "New", opens frmEntriesDefinition modally to add a "Countries" entry. It then rebinds
    ''' cmbNationality2 and selects the code handed back through frmParent.ComboBoxReturnedValue.
    ''' Finally it reloads frmParent.NationalityDs and rebinds cmbNationality, restoring the value
    ''' cmbNationality held when the handler started.
    ''' </summary>
    Private Sub cmbNationality2_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNationality2.SelectionChangeCommitted
        Dim dsOtherLoad, CurrentNationnalSelectedValue

        If cmbNationality2.SelectedValue = "New" Then
            CurrentNationnalSelectedValue = cmbNationality.SelectedValue
            If CurrentNationnalSelectedValue = Nothing Then
                CurrentNationnalSelectedValue = ""
            End If

            ' Processing continues only when SchoolSettingsEntDefDAT equals 1. Otherwise the
            ' selection is set to "" so that "New" does not stay chosen in the combo.
            If frmParent.SchoolSettingsEntDefDAT <> 1 Then
                MsgBox("User not authorised to do Data Entry")
                cmbNationality2.SelectedValue = ""
                Exit Sub
            End If
            ' The shared return value is emptied first, so that a code left over from an earlier
            ' dialog cannot be selected. The dialog's add-mode properties are set after Close and
            ' before ShowDialog. ShowDialog blocks, so the reload below runs only after the dialog
            ' is dismissed.
            frmParent.ComboBoxReturnedValue = ""
            Call frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Countries"
            frmEntriesDefinition.TransSource = "SCHOOL"
            frmEntriesDefinition.EntriesDAT = frmParent.SchoolSettingsEntDefDAT
            frmEntriesDefinition.ShowDialog()

            dsOtherLoad = Nothing
            LoadOtherComboBoxes(dsOtherLoad, "Country")
            cmbNationality2.DataSource = dsOtherLoad.Tables(0)
            cmbNationality2.DisplayMember = "Description"
            cmbNationality2.ValueMember = "EntryCode"
            cmbNationality2.SelectedValue = CurrentNationnalSelectedValue

            ' This assignment replaces the selection made on the line above with the code from the
            ' dialog, which is "" if nothing was returned. The shared value is then cleared for
            ' the next caller.
            cmbNationality2.SelectedValue = frmParent.ComboBoxReturnedValue
            frmParent.ComboBoxReturnedValue = ""

            ' LoadDataSets.Nationality refreshes frmParent.NationalityDs. The combo is rebound to
            ' it so the first-level list also shows the new entry.
            LoadDataSets.Nationality("Load", "SCHOOL", frmParent.SchoolSettingsEntDefDAT)
            cmbNationality.DataSource = frmParent.NationalityDs.Tables(0)
            cmbNationality.DisplayMember = "Description"
            cmbNationality.ValueMember = "EntryCode"
            cmbNationality.SelectedValue = CurrentNationnalSelectedValue
        End If
    End Sub

    Private Sub cmbState2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbState2.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Same flow as cmbNationality2, but with entry type "State Of Origin", the "State" list, and
    ''' frmParent.StateDS for cmbState.
    ''' </summary>
    Private Sub cmbState2_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbState2.SelectionChangeCommitted
        Dim dsOtherLoad, CurrentNationnalSelectedValue

        If cmbState2.SelectedValue = "New" Then
            CurrentNationnalSelectedValue = cmbState.SelectedValue
            If CurrentNationnalSelectedValue = Nothing Then
                CurrentNationnalSelectedValue = ""
            End If

            If frmParent.SchoolSettingsEntDefDAT <> 1 Then
                MsgBox("User not authorised to do Data Entry")
                cmbState2.SelectedValue = ""
                Exit Sub
            End If
            frmParent.ComboBoxReturnedValue = ""
            Call frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "State Of Origin"
            frmEntriesDefinition.TransSource = "SCHOOL"
            frmEntriesDefinition.EntriesDAT = frmParent.SchoolSettingsEntDefDAT
            frmEntriesDefinition.ShowDialog()

            dsOtherLoad = Nothing
            LoadOtherComboBoxes(dsOtherLoad, "State")
            cmbState2.DataSource = dsOtherLoad.Tables(0)
            cmbState2.DisplayMember = "Description"
            cmbState2.ValueMember = "EntryCode"
            cmbState2.SelectedValue = CurrentNationnalSelectedValue

            cmbState2.SelectedValue = frmParent.ComboBoxReturnedValue
            frmParent.ComboBoxReturnedValue = ""

            LoadDataSets.State("Load", "SCHOOL", frmParent.SchoolSettingsEntDefDAT)
            cmbState.DataSource = frmParent.StateDS.Tables(0)
            cmbState.DisplayMember = "Description"
            cmbState.ValueMember = "EntryCode"
            cmbState.SelectedValue = CurrentNationnalSelectedValue
        End If
    End Sub

    Private Sub cmbLg2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLg2.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Same flow as cmbNationality2, but with entry type "Local Government", the "LG" list, and
    ''' frmParent.LGDS for cmbLg.
    ''' </summary>
    Private Sub cmbLg2_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLg2.SelectionChangeCommitted
        Dim dsOtherLoad, CurrentNationnalSelectedValue

        If cmbLg2.SelectedValue = "New" Then
            CurrentNationnalSelectedValue = cmbLg.SelectedValue
            If CurrentNationnalSelectedValue = Nothing Then
                CurrentNationnalSelectedValue = ""
            End If

            If frmParent.SchoolSettingsEntDefDAT <> 1 Then
                MsgBox("User not authorised to do Data Entry")
                cmbLg2.SelectedValue = ""
                Exit Sub
            End If
            frmParent.ComboBoxReturnedValue = ""
            Call frmEntriesDefinition.Close()
            frmEntriesDefinition.AddItem = "Y"
            frmEntriesDefinition.AddItemEntType = "Local Government"
            frmEntriesDefinition.TransSource = "SCHOOL"
            frmEntriesDefinition.EntriesDAT = frmParent.SchoolSettingsEntDefDAT
            frmEntriesDefinition.ShowDialog()

            dsOtherLoad = Nothing
            LoadOtherComboBoxes(dsOtherLoad, "LG")
            cmbLg2.DataSource = dsOtherLoad.Tables(0)
            cmbLg2.DisplayMember = "Description"
            cmbLg2.ValueMember = "EntryCode"
            cmbLg2.SelectedValue = CurrentNationnalSelectedValue

            cmbLg2.SelectedValue = frmParent.ComboBoxReturnedValue
            frmParent.ComboBoxReturnedValue = ""

            LoadDataSets.LG("Load", "SCHOOL", frmParent.SchoolSettingsEntDefDAT)
            cmbLg.DataSource = frmParent.LGDS.Tables(0)
            cmbLg.DisplayMember = "Description"
            cmbLg.ValueMember = "EntryCode"
            cmbLg.SelectedValue = CurrentNationnalSelectedValue
        End If
    End Sub

    ''' <summary>
    ''' Continues only when SchoolSchoolStudMgtENQ equals 1. It clears the form and the student
    ''' number, shows the lookup dialog modally at a fixed screen position, and loads the result
    ''' through RetrieveData once the dialog closes. Any exception is reported as a message box
    ''' rather than propagated.
    ''' </summary>
    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            If frmParent.SchoolSchoolStudMgtENQ <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If

            ClearControls()
            txtStudentNo.Text = ""
            frmStudentMgtLK.Location = New Point(400, 600)
            frmStudentMgtLK.ShowDialog()
            RetrieveData()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Wraps DisplayFinancialStatement so that any exception during loading or formatting appears
    ''' as a message instead of escaping the click handler.
    ''' </summary>
    Private Sub btnFinDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinDisplay.Click
        Try
            DisplayFinancialStatement()
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a dated statement for the student in txtStudentNo between the two date pickers. The
    ''' grid shows an opening-balance row, then one row per transaction with a running balance.
    ''' </summary>
    Sub DisplayFinancialStatement()
        Dim ds As DataSet, rows() As DataRow, OpnBalance, MSgStr, MSgStr1
        Dim DebitAmt, CreditAmt, CumulativeBF, ClassDesc
        Dim StudentClass, StudentSession

        If txtStudentNo.Text = "" Then
            MsgBox("Student Number cannot be empty")
            Exit Sub
        End If

        ' VarAction "ADD" means the form is not showing an existing student, so there are no
        ' transactions to list.
        If VarAction = "ADD" Then
            MsgBox("Student Number not found")
            Exit Sub
        End If


        If dtpFinEndDate.Value < dtpFinStartDate.Value Then
            MsgBox("End Transaction Date must not be lower than Start Transaction Date")
            Exit Sub
        End If

        ' Single quotes in the student number are doubled to keep the SQL literal intact. Both
        ' dates are formatted as yyyy/MM/dd before AutoVoucherNo.ConvertDate. Ordering by
        ' TransDate makes the running balance accumulate in date order.
        MSgStr = " 06select * from StudentTransactions where CompanyCode='" & _
                frmParent.CoyCode & "' " & _
                "and StudentNo='" & Replace(txtStudentNo.Text, "'", "''") & "' " & _
                "and TransDate>= " & AutoVoucherNo.ConvertDate(Format(dtpFinStartDate.Value, "yyyy/MM/dd")) & " " & _
                "and TransDate<= " & AutoVoucherNo.ConvertDate(Format(dtpFinEndDate.Value, "yyyy/MM/dd")) & " " & _
                "order by TransDate; "

        ' The entries query is appended after the transactions query, and both go through one
        ' LoadDataset call. The loop below reads transactions from Tables(0) and class and session
        ' entries from Tables(1), so the order of the two queries matters.
        MSgStr1 = "01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and (EntryType='Student Class' or EntryType='Academic Session')"

        MSgStr = MSgStr & MSgStr1

        ds = Nothing
        Call DBCONN.LoadDataset(MSgStr, ds, "", "M")


        ' When there are no transactions, the handler leaves the grid as it was and shows a
        ' message.
        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("There are no transactions for the selected range")
            Exit Sub
        End If

        dgvFinStatement.Rows.Clear()

        OpnBalance = 0
        CumulativeBF = 0


        ' The opening balance comes from GetOpeningBalance only when the start date is later than
        ' frmParent.StartYearDate. Otherwise it stays 0, and the running balance starts from zero.
        If CDate(dtpFinStartDate.Text) > frmParent.StartYearDate Then
            Call GetOpeningBalance(ds, OpnBalance)
        End If

        CumulativeBF = CumulativeBF + OpnBalance
        ' The opening row is framed by blank rows. It places the balance in both the debit column
        ' and the balance column. The nine columns are date, voucher, source, session, class,
        ' term, debit, credit and balance.
        dgvFinStatement.Rows.Add("", "", "", "", "", "", "", "", "")
        dgvFinStatement.Rows.Add(dtpFinStartDate.Text, "", "Opening Balance", "", "", "", Format(OpnBalance, "Standard"), "", Format(CumulativeBF, "Standard"))
        dgvFinStatement.Rows.Add("", "", "", "", "", "", "", "", "")

        ProgressBar1.Visible = True
        ProgressBar1.Maximum = ds.Tables(0).Rows.Count

        rows = Nothing
        For i = 0 To ds.Tables(0).Rows.Count - 1
            dr = ds.Tables(0).Rows(i)

            ' The raw code is kept as a fallback. Select returns an empty array when no entry
            ' matches, and then GetUpperBound(0) is -1, so the description is used only when a
            ' match exists.
            StudentClass = dr.Item("StudentClass")
            rows = ds.Tables(1).Select("EntryType='Student Class' and EntryCode='" & dr("StudentClass") & "'")
            If rows.GetUpperBound(0) >= 0 Then StudentClass = rows(0).Item("Description")

            StudentSession = dr.Item("AcademicSession")
            rows = ds.Tables(1).Select("EntryType='Academic Session' and EntryCode='" & dr("AcademicSession") & "'")
            If rows.GetUpperBound(0) >= 0 Then StudentSession = rows(0).Item("Description")

            DebitAmt = 0.0
            CreditAmt = 0.0
            ClassDesc = 0.0

            ' Type "D" adds to the balance and "C" subtracts from it. Type "S" fills both columns,
            ' so the balance is unchanged. For example, starting at 1,000: D 500 gives 1,500, then
            ' C 200 gives 1,300, then S 300 stays at 1,300 with 300.00 in both columns. Any other
            ' code leaves both amounts at 0.
            If dr.Item("DebitCredit") = "D" Then
                DebitAmt = dr.Item("TransAmount")
            End If

            If dr.Item("DebitCredit") = "C" Then
                CreditAmt = dr.Item("TransAmount")
            End If

            If dr.Item("DebitCredit") = "S" Then
                CreditAmt = dr.Item("TransAmount")
                DebitAmt = dr.Item("TransAmount")
            End If

            CumulativeBF = CumulativeBF + DebitAmt
            CumulativeBF = CumulativeBF - CreditAmt

            ' The "Standard" format adds thousands separators and two decimals, for example
            ' 1,300.00.
            dgvFinStatement.Rows.Add(Format(dr.Item("TransDate"), "dd/MMM/yyyy"), dr.Item("VoucherNumber"), dr.Item("TransSource"), _
                                     StudentSession, StudentClass, dr.Item("Term"), Format(DebitAmt, "Standard"), Format(CreditAmt, "Standard"), Format(CumulativeBF, "Standard"))

            ' The bar's maximum is the row count and its value follows the loop index. The bar is
            ' hidden again once every row has been added.
            ProgressBar1.Value = i
        Next

        ProgressBar1.Visible = False
    End Sub


End Class
