''' <summary>
''' Maintains general-ledger account heads in the GLAccountHeads table for the company and
''' accounting year held on frmParent. Leaving the code box looks the code up and shows one action
''' button: ADD when no row matches, DELETE when one does. Changing the name, summary account or
''' group of a loaded head then turns DELETE into MODIFY. The action click opens a transaction on
''' frmParent.Conn, validates, runs the matching insert, delete or update and commits, rolling back
''' on a validation failure or error. The summary combo holds "Name = Code" strings, and SumAcctCode
''' carries the code part into the SQL.
''' </summary>
Public Class frmAccountHeads
    ''' <summary>
    ''' Scratch values for parsing the summary combo selection: the entry length and the position of
    ''' its "=".
    ''' </summary>
    Dim MyLen As Integer
    Dim i, MyPos As Object
    ''' <summary>
    ''' Name as loaded by RetrieveData, compared on leaving the name box to decide whether DELETE
    ''' becomes MODIFY.
    ''' </summary>
    Public AccountNameOld As Object
    ''' <summary>
    ''' Summary code written as SumAcct on insert and update; it is loaded from the row or parsed
    ''' from the combo, is " None" when that entry is chosen, and is "" after ClearControls.
    ''' </summary>
    Public SumAcctCode As Object

    Private Sub frmAccountHeads_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)

            Me.DoubleBuffered = True

            ' This literal, with its leading space, must match the comparison in
            ' cmbSumAcct_SelectionChangeCommitted.
            cmbSumAcct.Items.Add(" None")
 
            ' The same DBIndex 2 then Cx sequence runs before the transaction in btnAction_Click.
            frmParent.DBIndex = 2
            Call Cx()

            LoadList()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the summary combo with every head of the company and year, ordered by name, as
    ''' "AcctName = AcctCode". RetrieveData selects by that format, the action click adds and
    ''' removes entries in it, and the selection handler parses it, so all four must agree.
    ''' </summary>
    Private Sub LoadList()
        frmParent.Conn.Open()

        DBSelect("select * from GLAccountHeads where CompanyCode='" & frmParent.CoyCode & "' " _
             & "and AcctYear='" & frmParent.AcctYear & "' order by AcctName ASC")

        Do While frmParent.display.Read = True
            cmbSumAcct.Items.Add(frmParent.display("AcctName") & " = " & _
                frmParent.display("AcctCode"))
        Loop

        frmParent.Conn.Close()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseHead.Click
        Me.Close()
    End Sub

    Private Sub txtAcctCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAcctCodeHead.LostFocus
        Try
            ' An empty code leaves the form unchanged and runs no lookup.
            If txtAcctCodeHead.Text = "" Then Exit Sub

            ' The lookup runs after DBIndex 1 and Cx2; btnAction_Click switches back to 2 with Cx.
            frmParent.DBIndex = 1
            Call Cx2()

            ' Clearing first hides the button and empties the fields, so nothing from the previous
            ' code survives.
            Call ClearControls()

            Call RetrieveData()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtAcctCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAcctCodeHead.TextChanged

    End Sub

    Private Sub ClearControls()
        btnActionHead.Visible = False

        AccountNameOld = ""
        txtAccountNameHead.Text = ""
        cmbSumAcct.SelectedItem = Nothing
        cmbAcctGroup.SelectedItem = Nothing
        SumAcctCode = ""
    End Sub

    ''' <summary>
    ''' Finds the head by code. When it exists, a second query looks up its summary head so the
    ''' combo can show the matching "Name = Code" entry.
    ''' </summary>
    Private Sub RetrieveData()

        frmParent.Conn.Open()

        DBSelect("select * from GLAccountHeads where CompanyCode='" & frmParent.CoyCode & "' " _
            & "and AcctYear='" & frmParent.AcctYear & "' and AcctCode='" & txtAcctCodeHead.Text.Replace("'", "''") & "'")
        ' No row means a new code, so ADD is offered and the other fields stay cleared.
        If frmParent.display.Read = False Then
            frmParent.Conn.Close()
            btnActionHead.Text = "ADD"
            btnActionHead.Visible = True
        Else
            btnActionHead.Text = "DELETE"
            btnActionHead.Visible = True

            AccountNameOld = frmParent.display("AcctName")
            txtAccountNameHead.Text = frmParent.display("AcctName")
            SumAcctCode = frmParent.display("SumAcct")
            cmbAcctGroup.SelectedItem = frmParent.display("AccountGroup")
            frmParent.Conn.Close()

            ' The first row's values are copied into fields before the connection is closed and
            ' reopened for the summary lookup.
            frmParent.Conn.Open()

            DBSelect("select * from GLAccountHeads where CompanyCode='" & frmParent.CoyCode & "' " _
                 & "and AcctYear='" & frmParent.AcctYear & "' and AcctCode='" & QuoteText(SumAcctCode) & "'")

            ' If no head in this company and year has the stored SumAcct code, for example a
            ' stored " None", the raw code is put into the combo text instead.
            If frmParent.display.Read = True Then
                cmbSumAcct.SelectedItem = frmParent.display("AcctName") & " = " & _
                    frmParent.display("AcctCode")
            Else
                cmbSumAcct.Text = SumAcctCode
            End If

            frmParent.Conn.Close()
        End If

    End Sub

    ''' <summary>
    ''' The order is Cx with index 2, open, begin the transaction, DBTransactions, Cx2, validate,
    ''' apply, then commit.
    ''' </summary>
    Private Sub btnAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActionHead.Click
        Try

            frmParent.DBIndex = 2
            Call Cx()
            
            frmParent.Conn.Open()
            frmParent.Tx = frmParent.Conn.BeginTransaction

            DBTransactions()

            Call Cx2()

            Dim ErrorInd
            ErrorInd = ""

            Call CheckData(ErrorInd)

            ' A validation failure rolls back the unused transaction and closes the connection,
            ' but keeps the inputs so the user can correct them.
            If ErrorInd = "Y" Then frmParent.Tx.Rollback() : frmParent.Conn.Close() : Exit Sub


            Call AddData()

            frmParent.Tx.Commit()
            frmParent.Conn.Close()

            ' The combo is updated only after the commit. A DELETE removes the exact "Name = Code"
            ' string, which still matches because editing the name switches the action to MODIFY.
            ' MODIFY leaves the combo entry as it was.
            If btnActionHead.Text = "ADD" Then cmbSumAcct.Items.Add(txtAccountNameHead.Text & " = " & _
                txtAcctCodeHead.Text)
            If btnActionHead.Text = "DELETE" Then cmbSumAcct.Items.Remove(txtAccountNameHead.Text & " = " & _
                txtAcctCodeHead.Text)

            If btnActionHead.Text = "ADD" Then MsgBox("GL Account Head Added Successfully", _
                MsgBoxStyle.Information, Me.Text)
            If btnActionHead.Text = "MODIFY" Then MsgBox("GL Account Head Modified Successfully", _
              MsgBoxStyle.Information, Me.Text)
            If btnActionHead.Text = "DELETE" Then MsgBox("GL Account Head Deleted Successfully", _
                MsgBoxStyle.Information, Me.Text)

            ' Resets the form for the next code.
            Call ClearControls()
            txtAcctCodeHead.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' The rollback sits in its own Try because it can fail too, for example after a commit
            ' or when the connection never opened; that failure gets a second message.
            Try
                frmParent.Tx.Rollback() : frmParent.Conn.Close()
            Catch err As Exception
                MsgBox(err.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Sets ErrorInd to "Y" on the first failing check, because the ElseIf chain stops there. ADD
    ''' also checks for a duplicate code, DELETE asks for confirmation, and MODIFY passes once the
    ''' three fields are filled.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        Dim RetValue

        If txtAcctCodeHead.Text = "" Then
            MsgBox("Account Code cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf txtAccountNameHead.Text = "" Then
            MsgBox("Account Name cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf cmbSumAcct.SelectedItem = "" Then
            MsgBox("Summary Account cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf btnActionHead.Text = "ADD" Then

            ' The duplicate check uses Conn2 and display2, separate from the Conn that holds the
            ' open transaction.
            frmParent.Conn2.Open()

            DBSelect2("select * from GLAccountHeads where CompanyCode='" & frmParent.CoyCode & "' " _
                 & "and AcctYear='" & frmParent.AcctYear & "' and AcctCode='" & txtAcctCodeHead.Text.Replace("'", "''") & "'")
            If frmParent.display2.Read = True Then
                MsgBox("Account Head Code-> " & txtAcctCodeHead.Text & " for year--> " & frmParent.AcctYear & " exists in the database", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                frmParent.Conn2.Close()
                Exit Sub
            Else
                frmParent.Conn2.Close()
            End If

        ElseIf btnActionHead.Text = "DELETE" Then

            RetValue = MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text)
            If RetValue = MsgBoxResult.Cancel Then
                ErrorInd = "Y"
            End If


        End If

    End Sub

    ''' <summary>
    ''' Runs inside the open transaction through DBTransQuery. The button text selects one statement
    ''' set.
    ''' </summary>
    Private Sub AddData()

        If btnActionHead.Text = "ADD" Then
            ' Values follow the table's column order: company, year, code, name, SumAcct and
            ' group, then six '0' columns.
            DBTransQuery("insert into GLAccountHeads values('" & frmParent.CoyCode & "','" & _
                frmParent.AcctYear & "', " & _
                "'" & txtAcctCodeHead.Text.Replace("'", "''") & "','" & txtAccountNameHead.Text.Replace("'", "''") & "','" & QuoteText(SumAcctCode) & "', " & _
                "'" & cmbAcctGroup.SelectedItem & "','0','0','0','0','0','0')")
        End If

        If btnActionHead.Text = "DELETE" Then
            DBTransQuery("delete from GLAccountHeads where CompanyCode='" & frmParent.CoyCode & "' " _
                    & "and AcctYear='" & frmParent.AcctYear & "' and AcctCode='" & txtAcctCodeHead.Text.Replace("'", "''") & "'")
        End If

        If btnActionHead.Text = "MODIFY" Then
            DBTransQuery("update GLAccountHeads set AcctName='" & txtAccountNameHead.Text.Replace("'", "''") & "', " & _
                "SumAcct='" & QuoteText(SumAcctCode) & "', " & _
                "AccountGroup='" & cmbAcctGroup.SelectedItem & "' where CompanyCode='" & frmParent.CoyCode & "' " _
                & "and AcctYear='" & frmParent.AcctYear & "' and AcctCode='" & txtAcctCodeHead.Text.Replace("'", "''") & "'")

            ' MODIFY also copies the new group to every GLAccounts row whose SumAcct is this head,
            ' in the same transaction (GLAccounts, unlike GLAccountHeads, has no AcctYear).
            DBTransQuery("update GLAccounts set AccountGroup='" & cmbAcctGroup.SelectedItem & "' " _
               & "where CompanyCode='" & frmParent.CoyCode & "' " _
               & "and SumAcct='" & txtAcctCodeHead.Text.Replace("'", "''") & "'")
        End If
    End Sub

 
    ''' <summary>
    ''' Convert.ToString turns Nothing or DBNull into "", and doubled quotes keep the SQL literal
    ''' intact, e.g. "O'Neil" becomes "O''Neil".
    ''' </summary>
    Private Function QuoteText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    Private Sub cmbSumAcct_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSumAcct.SelectedIndexChanged

    End Sub

    Private Sub cmbSumAcct_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSumAcct.SelectionChangeCommitted
        Dim i

        If cmbSumAcct.SelectedItem = " None" Then
            SumAcctCode = " None"
        Else
            ' Example "Cash = 1001": length 11, "=" at 6, i = 11 - 6 - 1 = 4, and Right gives
            ' "1001"; the extra 1 skips the space after "=".
            MyLen = Len(cmbSumAcct.SelectedItem)
            MyPos = InStr(cmbSumAcct.SelectedItem, "=")

            i = MyLen - MyPos - 1

            SumAcctCode = Microsoft.VisualBasic.Right(cmbSumAcct.SelectedItem, i)
        End If

        ' Only a loaded record (DELETE) becomes MODIFY; ADD stays ADD.
        If btnActionHead.Text = "DELETE" Then btnActionHead.Text = "MODIFY"

    End Sub


    Private Sub txtAccountName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccountNameHead.LostFocus
        ' Only an actual change from the loaded name turns DELETE into MODIFY.
        If btnActionHead.Text = "DELETE" Then If txtAccountNameHead.Text <> AccountNameOld Then btnActionHead.Text = "MODIFY"
    End Sub


    Private Sub txtAccountName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccountNameHead.TextChanged
    End Sub

    Private Sub cmbAcctGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAcctGroup.SelectedIndexChanged
    End Sub

    Private Sub cmbAcctGroup_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAcctGroup.SelectionChangeCommitted
        ' Any committed group pick on a loaded record turns DELETE into MODIFY.
        If btnActionHead.Text = "DELETE" Then btnActionHead.Text = "MODIFY"
    End Sub
End Class
