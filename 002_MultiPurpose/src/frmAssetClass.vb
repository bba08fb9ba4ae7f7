' Maintains the asset classes of the current company, each a code, a description and a
' depreciation life in months, held in the AssetClass table. Leaving the code box looks the class
' up. A code that isn't found offers ADD to users with that right. A found code fills the fields
' and offers DELETE, and editing the description or life turns DELETE into MODIFY. btnAction's
' caption is the shared state that picks the validation, the SQL statement, the audit event and
' the success message. AddItem = "Y" makes the form a quick add that hands the new code back
' through frmParent.ComboBoxReturnedValue.
Imports System.Data.Odbc

Public Class frmAssetClass
    ''' <summary>
    ''' Replaced by a new FADataset on each listing and filled by ListAssetClass with one report
    ''' head row and one row per class.
    ''' </summary>
    Public Ds As DataSet
    Dim dr As DataRow
    Dim i As Integer
    ''' <summary>
    ''' When "Y", the list button is hidden, an existing code is not loaded, and a successful save
    ''' closes the form.
    ''' </summary>
    Public AddItem

    ''' <summary>
    ''' Values as loaded by RetrieveData, compared by the lost-focus handlers to switch DELETE to
    ''' MODIFY; ClearControls resets them to "".
    ''' </summary>
    Public DescOld
    Public DepLifeOld

    Private Sub frmAssetClass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Call formProperties(Me)
            DoubleBuffered = True
            If AddItem = "Y" Then
                btnList.Visible = False
                Call ClearControls()
            Else
                btnList.Visible = True
            End If
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub txtCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.LostFocus
        Try
            If txtCode.Text = "" Then
                Exit Sub
            End If
            ' Index 3 is set before Cx builds Conn, the same value btnAction_Click uses for the
            ' data connection.
            frmParent.DBIndex = 3
            Call Cx()
            ' Clearing first hides btnAction, so a lookup that offers nothing leaves no action
            ' from the previous code.
            Call ClearControls()
            Call RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub txtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged

    End Sub

    ''' <summary>
    ''' Quotes in the code are doubled, so a code A'B is sent as A''B. Conn is opened here and must
    ''' be closed on every branch below.
    ''' </summary>
    Private Sub RetrieveData()
        frmParent.Conn.Open()
        Call DBSelect("select * from AssetClass where CompanyCode='" & frmParent.CoyCode & "' " & _
        "and AssetCode='" & txtCode.Text.Replace("'", "''") & "'")
        If frmParent.display.Read = False Then
            frmParent.Conn.Close()
            ' A new code is offered for adding only with the add right; otherwise btnAction stays
            ' hidden.
            If frmParent.FAStFAClassMgtDAT = 1 Then
                btnAction.Text = "ADD"
                btnAction.Visible = True
            End If
        ElseIf AddItem = "Y" Then
            frmParent.Conn.Close()
        Else

            If frmParent.FAStFAClassMgtENQ <> 1 Then
                frmParent.Conn.Close()
                MsgBox("User not authorised to do enquiry", MsgBoxStyle.Information, Me.Text)
            Else
                ' DELETE is the starting caption for a loaded class; the lost-focus handlers may
                ' later change it to MODIFY.
                If frmParent.FAStFAClassMgtMOD = 1 Then
                    btnAction.Text = "DELETE"
                    btnAction.Visible = True
                End If
                txtDesc.Text = frmParent.display.Item("Description")
                DescOld = frmParent.display.Item("Description")

                txtDepLife.Text = frmParent.display.Item("DepLife")
                DepLifeOld = frmParent.display.Item("DepLife")
                frmParent.Conn.Close()

                ' A positive life means depreciable, so 36 shows "Yes" and 0 shows "No". A
                ' non-numeric life makes CInt throw, which txtCode_LostFocus catches.
                If CInt(txtDepLife.Text) > 0 Then
                    cmbDepreciate.SelectedItem = "Yes"
                Else
                    cmbDepreciate.SelectedItem = "No"
                End If
            End If
        End If
    End Sub

    Private Sub cmbDepreciate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDepreciate.SelectedIndexChanged
        ' The empty selection left by ClearControls changes nothing.
        If cmbDepreciate.SelectedItem = "" Then

        ElseIf cmbDepreciate.SelectedItem = "Yes" Then
            txtDepLife.ReadOnly = False
        Else
            txtDepLife.ReadOnly = True
            ' Choosing "No" forces the life to 0, which is how a non-depreciable class is stored. A
            ' loaded class whose life this changes offers MODIFY, as leaving the life box does.
            txtDepLife.Text = 0
            txtDepLife_LostFocus(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to its no-record state, but leaves txtCode and btnAction's caption as they
    ''' are.
    ''' </summary>
    Private Sub ClearControls()
        btnAction.Visible = False
        txtDepLife.ReadOnly = True
        cmbDepreciate.SelectedItem = Nothing
        txtDesc.Text = ""
        DescOld = ""
        txtDepLife.Text = 0
        DepLifeOld = ""
    End Sub

    ''' <summary>
    ''' Stops at the first failed check, shows one message and sets ErrorInd to "Y". When every
    ''' check passes, ErrorInd is left unchanged.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        If txtCode.Text = "" Then
            MsgBox("Asset Class Code cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf txtDesc.Text = "" Then
            MsgBox("Asset Class Description cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf cmbDepreciate.SelectedItem = "" Then
            MsgBox("Is Asset Depreciatable must be selected", MsgBoxStyle.Information, Me.Text)

            ErrorInd = "Y"
        ElseIf IsNumeric(txtDepLife.Text) = False Then
            MsgBox("Depreciation Life must be numeric", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf (cmbDepreciate.SelectedItem = "Yes") And (CInt(txtDepLife.Text) < 1) Then
            MsgBox("Depreciation Life must not be less than one(1) month", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        Else

            ' Only for ADD, the code is checked again on the second connection because Conn is
            ' holding the open transaction; this rejects a class added since the lookup.
            If btnAction.Text = "ADD" Then
                frmParent.Conn2.Open()
                Call DBSelect2("select * from AssetClass where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and AssetCode='" & txtCode.Text.Replace("'", "''") & "'")
                If frmParent.display2.Read = True Then
                    MsgBox("Asset Code-> " & txtCode.Text & " exists in the database", MsgBoxStyle.Information, Me.Text)
                    ErrorInd = "Y"
                    frmParent.Conn2.Close()
                    Exit Sub
                End If
                frmParent.Conn2.Close()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs the one statement matching btnAction's caption inside the transaction opened by
    ''' btnAction_Click. The insert relies on the table's column order: company, code, description,
    ''' life.
    ''' </summary>
    Private Sub AddData()
        If btnAction.Text = "ADD" Then
            Call DBTransQuery("insert into AssetClass values('" & frmParent.CoyCode & "','" & txtCode.Text.Replace("'", "''") & "', " & _
            "'" & txtDesc.Text.Replace("'", "''") & "','" & CInt(txtDepLife.Text) & "')")

        End If
        If btnAction.Text = "DELETE" Then
            Call DBTransQuery("delete from AssetClass where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AssetCode='" & txtCode.Text.Replace("'", "''") & "'")
        End If

        If btnAction.Text = "MODIFY" Then
            Call DBTransQuery("update AssetClass set Description='" & txtDesc.Text.Replace("'", "''") & "', " & _
            "DepLife='" & CInt(txtDepLife.Text) & "' where CompanyCode='" & frmParent.CoyCode & "' " & _
            "and AssetCode='" & txtCode.Text.Replace("'", "''") & "'")
        End If

    End Sub

    ''' <summary>
    ''' Once the caption is MODIFY it stays MODIFY, even if the text is changed back to DescOld.
    ''' </summary>
    Private Sub txtDesc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDesc.LostFocus
        If btnAction.Text = "DELETE" Then
            If txtDesc.Text <> DescOld Then
                btnAction.Text = "MODIFY"
            End If
        End If
    End Sub

    Private Sub txtDesc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDesc.TextChanged

    End Sub

    Private Sub txtDepLife_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDepLife.LostFocus
        If btnAction.Text = "DELETE" Then
            If txtDepLife.Text <> DepLifeOld Then
                btnAction.Text = "MODIFY"
            End If
        End If
    End Sub

    Private Sub txtDepLife_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDepLife.TextChanged

    End Sub

    ''' <summary>
    ''' Listing needs the enquiry right, the same one RetrieveData checks before showing a class.
    ''' </summary>
    Private Sub btnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnList.Click
        Try
            If frmParent.FAStFAClassMgtENQ <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If
            Call ListAssetClass()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a fresh dataset with one ReportHead row and one AssetClass row per class of the
    ''' company. It then closes any open report window and shows it again. With no classes it only
    ''' shows a message.
    ''' </summary>
    Private Sub ListAssetClass()
        Ds = New FADataset

        dr = Ds.Tables("ReportHead").Rows.Add()
        dr.Item("CoyName") = frmParent.CoyName
        Dim count = 0

        frmParent.DBIndex = 3
        Call Cx()
        frmParent.Conn.Open()
        Call DBSelect("select * from AssetClass where CompanyCode='" & frmParent.CoyCode & "'")
        While frmParent.display.Read = True

            dr = Ds.Tables("AssetClass").Rows.Add()
            dr("AssetCode") = frmParent.display.Item("AssetCode")
            dr("Desc") = frmParent.display.Item("Description")
            ' A stored life of 24 is shown as "24 months", and any positive life marks the class
            ' depreciable.
            dr("DepLife") = frmParent.display.Item("DepLife") & " months"
            If frmParent.display.Item("DepLife") > 0 Then
                dr("Depreciatable") = "Yes"
            Else
                dr("Depreciatable") = "No"
            End If


            count += 1
        End While
        frmParent.Conn.Close()
        If count = 0 Then
            MsgBox("There is no Asset Class Registered", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        frmAssetClassListRpt.Close()
        frmAssetClassListRpt.Show()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>Rolls back and closes what btnAction_Click opened when it stops before saving.</summary>
    Private Sub CancelTransactions()
        frmParent.Tx.Rollback() : frmParent.AudTx.Rollback()
        frmParent.Conn.Close() : frmParent.AudConn.Close()
    End Sub

    ''' <summary>
    ''' Steps run in this order: open and begin the audit transaction, open and begin the data
    ''' transaction, validate, confirm a delete, write the row, write the audit entry, then commit
    ''' both.
    ''' </summary>
    Private Sub btnAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAction.Click

        Try
            Dim Response
            ' The audit connection uses index 1 and the data connection index 3, each set before
            ' its connect call.
            frmParent.DBIndex = 1
            Call AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            Call DBAudTransactions()

            frmParent.DBIndex = 3
            Call Cx()
            frmParent.Conn.Open()
            frmParent.Tx = frmParent.Conn.BeginTransaction
            Call DBTransactions()

            ' Prepares Conn2, which CheckData uses for the duplicate check while Conn is inside
            ' the transaction.
            Call Cx2()
            Dim ErrorInd = ""
            ' DELETE skips validation and is confirmed with the user instead.
            If btnAction.Text = "ADD" Or btnAction.Text = "MODIFY" Then
                Call CheckData(ErrorInd)
            End If
            ' Each early exit rolls back and closes both connections through CancelTransactions.
            If ErrorInd = "Y" Then
                CancelTransactions()
                Exit Sub
            End If

            If btnAction.Text = "DELETE" Then
                Response = MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text)
                If Response = MsgBoxResult.Cancel Then
                    CancelTransactions()
                    Exit Sub
                End If
            End If

            Call AddData()


            Dim ATEvent = ""
            Dim ATDesc = ""
            If btnAction.Text = "ADD" Then
                ATEvent = "Created New Asset Class"
            End If
            If btnAction.Text = "MODIFY" Then
                ATEvent = "Modified Existing Asset Class"
            End If
            If btnAction.Text = "DELETE" Then
                ATEvent = "Deleted Existing Asset Class"
            End If

            ' Built from the screen values after the write, e.g. "Asset Class Code=F01/Asset Class
            ' Desc=Furniture/Depreciatable=Yes/DepLife=60".
            ATDesc = "Asset Class Code=" & txtCode.Text & "/Asset Class Desc=" & txtDesc.Text & _
        "/Depreciatable=" & cmbDepreciate.SelectedItem & "/DepLife=" & txtDepLife.Text

            Call AuditTransaction("Asset Class", ATEvent, ATDesc)
            ' The audit transaction commits first, then the data transaction.
            frmParent.AudTx.Commit()
            frmParent.Tx.Commit()
            frmParent.AudConn.Close()
            frmParent.Conn.Close()

            ' In quick-add mode the saved code is handed back and the form closes without a
            ' success message.
            If AddItem = "Y" Then
                frmParent.ComboBoxReturnedValue = txtCode.Text
                Me.Close()
                Exit Sub
            End If

            If btnAction.Text = "ADD" Then
                MsgBox("Asset Class Added Successfully", MsgBoxStyle.Information, Me.Text)
            End If
            If btnAction.Text = "MODIFY" Then
                MsgBox("Asset Class Modified Successfully", MsgBoxStyle.Information, Me.Text)
            End If
            If btnAction.Text = "DELETE" Then
                MsgBox("Asset Class Deleted Successfully", MsgBoxStyle.Information, Me.Text)
            End If
            ' Clearing the code as well readies the form for the next entry.
            Call ClearControls()
            txtCode.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' Rollback sits in its own Try, because the failure may come before a transaction was
            ' begun or after it was committed.
            Try
                frmParent.Tx.Rollback()
                frmParent.AudTx.Rollback()
            Catch ex2 As Exception
                MsgBox(ex2.Message, MsgBoxStyle.Information, Me.Text)
            End Try

        End Try
    End Sub
End Class
