''' <summary>
''' Sets up the school module on first use: it prefills the session, invoice, receipt and mark
''' settings and a starter list of invoice items, then saves them. Saving runs CheckData, opens two
''' connections through DBCONN, each with its own transaction, and calls InsertRecords to write to
''' both. It commits both and closes the form. On any exception it rolls each transaction back
''' separately and closes both connections. The connections, transactions and company code live on
''' frmParent and are shared with DBCONN's helpers. Row edits in the item grid are normalised in
''' RowValidating, and GenerateItemNo renumbers the rows after each validation or deletion.
''' </summary>
Public Class frmSchoolFirstUse
    Private Sub frmSchoolFirstUse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' This form has no formProperties call; its items grid still needs .NET's grid behaviour under Mono.
            FormDesign.GridBehaviour(Me)
            ' The session code is the current year as four digits. For a year Y the name below
            ' becomes "Y-1/Y", built by subtracting one from the integer year.
            txtSessionCode.Text = Format(Now(), "yyyy")
            txtSessionName.Text = CInt(Format(Now(), "yyyy")) - 1 & "/" & Format(Now(), "yyyy")
            cmbPostInvoice.SelectedItem = "Yes"
            cmbResultFormat.SelectedItem = "Standard"
            ' The two obtainable marks default to 30 and 70, which add up to 100. CheckData later
            ' requires all four of these fields to be numeric.
            txtCAObtain.Text = "30"
            txtExamObtain.Text = "70"
            txtCARed.Text = "11"
            txtExamRed.Text = "39"
            txtInvPrf.Text = "INV"
            txtRecPrf.Text = "REC"
            ' Numbering starts at zero. These values are written unchanged into InvoiceParameters.
            txtLastInvNo.Text = "0"
            txtLastRecNo.Text = "0"
            txtInvFooter.Text = "Thank You for coming to our school"
            txtRecFooter.Text = "Thank You for coming to our school"
            txtPgFooter.Text = frmParent.CoyName
            ' Each row holds serial number, description, quantity and a unit cost already
            ' formatted with "Standard", so 14000 shows as 14,000.00. InsertRecords turns it back
            ' into a number with CDbl.
            dgvInvoiceItems.Rows.Add(1, "TUTIION", "1", Format("14000", "Standard"))
            dgvInvoiceItems.Rows.Add(2, "LESSON", "1", Format("1000", "Standard"))
            dgvInvoiceItems.Rows.Add(3, "JOLLY PHONICS / JOLLY GRAMMAR", "1", Format("1000", "Standard"))
            dgvInvoiceItems.Rows.Add(4, "STATIONERIES", "1", Format("1000", "Standard"))
            dgvInvoiceItems.Rows.Add(5, "ICT", "1", Format("2000", "Standard"))
            dgvInvoiceItems.Rows.Add(6, "X-MAS PARTY", "1", Format("2000", "Standard"))
            dgvInvoiceItems.Rows.Add(7, "TEXTBOOKS(AVAILABLE IN SCHOOL)", "1", Format("13150", "Standard"))
        Catch ex As Exception
            ' A failure while prefilling is only reported, and the form stays open with whatever
            ' fields were filled before the error.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing this form also closes frmSchoolMenu.
        frmSchoolMenu.Close()
        Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' ErrorInd stays empty unless CheckData finds a bad field and sets it to "Y". Only "Y"
            ' stops the save.
            Dim ErrorInd As Object = ""
            CheckData(ErrorInd)
            If ErrorInd = "Y" Then Exit Sub
            ' DBIndex is set before each connection is built, 1 for the first and 6 for the
            ' second. Each connection is opened and its transaction begun before DBTransactions or
            ' DBTransactions2 runs.
            frmParent.DBIndex = 1
            DBCONN.Cx()
            frmParent.Conn.Open()
            frmParent.Tx = frmParent.Conn.BeginTransaction
            DBCONN.DBTransactions()
            frmParent.DBIndex = 6
            DBCONN.Cx2()
            frmParent.Conn2.Open()
            frmParent.Tx2 = frmParent.Conn2.BeginTransaction
            DBCONN.DBTransactions2()
            ' Every write happens before either commit. The form closes only after both commits
            ' and both closes succeed.
            InsertRecords()
            frmParent.Tx.Commit()
            frmParent.Tx2.Commit()
            frmParent.Conn.Close()
            frmParent.Conn2.Close()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Try
                ' Each rollback has its own Try, so if the first throws, the second is still
                ' attempted.
                frmParent.Tx.Rollback()
            Catch ex2 As Exception
                MsgBox(ex2.Message, MsgBoxStyle.Information, Me.Text)
            End Try
            Try
                frmParent.Tx2.Rollback()
            Catch ex2 As Exception
                MsgBox(ex2.Message, MsgBoxStyle.Information, Me.Text)
            End Try
            ' Both connections are closed here even if their rollbacks failed. The checks only
            ' guard against a connection object that was never created.
            If frmParent.Conn IsNot Nothing Then frmParent.Conn.Close()
            If frmParent.Conn2 IsNot Nothing Then frmParent.Conn2.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first failure, so the user sees one
    ''' message per attempt. IsNumeric also accepts values such as "30.5" or " 30 ".
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd)
        If txtSessionCode.Text = "" Then
            MsgBox("Academic Session Code cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf txtSessionName.Text = "" Then
            MsgBox("Academic Session Name cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf Not IsNumeric(txtCAObtain.Text) Then
            MsgBox("Mark Obtainable (CA) must be numeric", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf Not IsNumeric(txtExamObtain.Text) Then
            MsgBox("Mark Obtainable (Exam) must be numeric", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf Not IsNumeric(txtCARed.Text) Then
            MsgBox("CA Red Colour Mark must be numeric", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf Not IsNumeric(txtExamRed.Text) Then
            MsgBox("Exam Red Colour Mark must be numeric", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf txtInvPrf.Text = "" Then
            MsgBox("Invoice Prefix cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf txtRecPrf.Text = "" Then
            MsgBox("Receipt Prefix cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf Not IsNumeric(txtLastInvNo.Text) Then
            MsgBox("Last Invoice Number must be numeric", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf Not IsNumeric(txtLastRecNo.Text) Then
            MsgBox("Last Receipt Number must be numeric", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf txtInvFooter.Text = "" Then
            MsgBox("Invoice Footer cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf txtRecFooter.Text = "" Then
            MsgBox("Receipt Footer cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        ElseIf txtPgFooter.Text = "" Then
            MsgBox("Page Footer cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
        Else
        End If
    End Sub

    ''' <summary>
    ''' Writes through both transactions: DBTransQuery2 and NewCommand use the second connection,
    ''' and DBTransQuery uses the first. Parameter and item tables are cleared for the company and
    ''' then refilled, so a repeated save replaces those rows instead of duplicating them.
    ''' </summary>
    Private Sub InsertRecords()
        Dim I As Integer

        DBCONN.DBTransQuery2("delete from InvoiceParameters where CompanyCode='" & frmParent.CoyCode & "'")
        ' Text fields have single quotes doubled to fit inside the SQL literals. The last-number
        ' fields go in exactly as typed, since CheckData only confirmed they are numeric.
        DBCONN.DBTransQuery2("insert into InvoiceParameters values('" & frmParent.CoyCode & "', " & "'" & txtLastInvNo.Text & "','" & txtInvPrf.Text.Replace("'", "''") & "','" & txtLastRecNo.Text & "','" & txtRecPrf.Text.Replace("'", "''") & "', " & "'" & txtInvFooter.Text.Replace("'", "''") & "','" & txtRecFooter.Text.Replace("'", "''") & "','" & txtPgFooter.Text.Replace("'", "''") & "')")
        DBCONN.DBTransQuery2("delete from InvoiceListFormat where CompanyCode='" & frmParent.CoyCode & "'")
        ' Stops at Count - 2 to skip the grid's trailing new row. With the seven default items
        ' Count is 8, so rows 0 to 6 are saved.
        For I = 0 To dgvInvoiceItems.Rows.Count - 2
            ' CDbl parses the "Standard" text using the current culture, so "14,000.00" is stored
            ' as 14000.
            DBCONN.DBTransQuery2("insert into InvoiceListFormat values('" & frmParent.CoyCode & "', " & "'" & dgvInvoiceItems.Rows(I).Cells("clmSN").Value & "','" & Replace(CStr(dgvInvoiceItems.Rows(I).Cells("clmDesc").Value), "'", "''") & "', " & "'" & dgvInvoiceItems.Rows(I).Cells("clmQty").Value & "','" & CDbl(dgvInvoiceItems.Rows(I).Cells("clmUnitCost").Value) & "' )")
        Next
        ' Default grades of the scores (ScoreGrade, read by frmRecordScores and frmStudentResult).
        For Each Grade In {"A|70|100", "B|60|69.99", "C|50|59.99", "D|45|49.99", "E|40|44.99", "F|0|39.99"}
            ' Each band is split on "|": "B|60|69.99" gives prefix B, ScoreFrom 60 and ScoreTo
            ' 69.99. Adjacent bands are 0.01 apart. The values bind to the ? placeholders in
            ' order, with TermMode fixed as 'Full'. Appending "" to CoyCode passes an empty string
            ' when CoyCode is Nothing.
            DBCONN.NewCommand("insert into ScoreGrade(CompanyCode,TermMode,GradePrefix,ScoreFrom,ScoreTo) values(?,'Full',?,?,?)", frmParent.Conn2, frmParent.Tx2, frmParent.CoyCode & "", Split(Grade, "|")(0), CDbl(Split(Grade, "|")(1)), CDbl(Split(Grade, "|")(2))).ExecuteNonQuery()
        Next
        ' Records frmParent.LastUpdateDateSchool against 'School Module' in the first connection's
        ' AutoUpdate table.
        DBCONN.DBTransQuery("insert into AutoUpdate values('" & frmParent.LastUpdateDateSchool & "','School Module')")
        ' Deleting the session entry before inserting it keeps a single Academic Session row for
        ' this code per company.
        DBCONN.DBTransQuery("delete from Entries where CompanyCode='" & frmParent.CoyCode & "' " & "and EntryType='Academic Session' and EntryCode='" & txtSessionCode.Text.Replace("'", "''") & "'")
        DBCONN.DBTransQuery("insert into Entries values('" & frmParent.CoyCode & "','Academic Session', " & "'" & txtSessionCode.Text.Replace("'", "''") & "','" & txtSessionName.Text.Replace("'", "''") & "','','','')")
        ' These statements only update rows that already exist. If a FieldName row is missing for
        ' the company, nothing is written for it and no error is raised.
        DBCONN.DBTransQuery("update SystemParameters set ParamValue='" & txtSessionCode.Text.Replace("'", "''") & "' " & "where CompanyCode='" & frmParent.CoyCode & "' and FieldName='AcademicSession' and ModuleName='SCHOOL'")
        ' The combo selections are concatenated without quote doubling. The defaults set on load
        ' are "Yes" and "Standard".
        DBCONN.DBTransQuery("update SystemParameters set ParamValue='" & cmbPostInvoice.SelectedItem & "' " & "where CompanyCode='" & frmParent.CoyCode & "' and FieldName='PostStudentInvRec' and ModuleName='SCHOOL'")
        DBCONN.DBTransQuery("update SystemParameters set ParamValue='" & cmbResultFormat.SelectedItem & "' " & "where CompanyCode='" & frmParent.CoyCode & "' and FieldName='ResultFormat' and ModuleName='SCHOOL'")
        DBCONN.DBTransQuery("update SystemParameters set ParamValue='" & txtCAObtain.Text & "' " & "where CompanyCode='" & frmParent.CoyCode & "' and FieldName='CAObtain' and ModuleName='SCHOOL'")
        DBCONN.DBTransQuery("update SystemParameters set ParamValue='" & txtExamObtain.Text & "' " & "where CompanyCode='" & frmParent.CoyCode & "' and FieldName='ExamObtain' and ModuleName='SCHOOL'")
        DBCONN.DBTransQuery("update SystemParameters set ParamValue='" & txtCARed.Text & "' " & "where CompanyCode='" & frmParent.CoyCode & "' and FieldName='CARedColour' and ModuleName='SCHOOL'")
        DBCONN.DBTransQuery("update SystemParameters set ParamValue='" & txtExamRed.Text & "' " & "where CompanyCode='" & frmParent.CoyCode & "' and FieldName='ExamRedColour' and ModuleName='SCHOOL'")
    End Sub

    Private Sub dgvInvoiceItems_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvInvoiceItems.CellContentClick

    End Sub

    ''' <summary>
    ''' An invalid combo-box value is added to that column's items, and the exception is suppressed
    ''' so the cell keeps its value. The match is on the exception's exact message text. Every other
    ''' data error is shown to the user and left to the grid's default handling.
    ''' </summary>
    Private Sub dgvInvoiceItems_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvInvoiceItems.DataError
        If e.Exception.Message = "DataGridViewComboBoxCell value is not valid." Then
            Dim value = dgvInvoiceItems.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If Not DirectCast(dgvInvoiceItems.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Contains(value) Then
                DirectCast(dgvInvoiceItems.Columns(e.ColumnIndex), DataGridViewComboBoxColumn).Items.Add(value)
                e.ThrowException = False
            End If
        Else
            MsgBox(e.Exception.Message, MsgBoxStyle.Information, "Data Input Error")
        End If
    End Sub

    Private Sub dgvInvoiceItems_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvInvoiceItems.RowValidating
        Try
            ' EndEdit commits any cell still being edited, so the checks below read the typed
            ' value. The new row is exempt. Every later check uses CurrentRow rather than
            ' e.RowIndex.
            dgvInvoiceItems.EndEdit()
            If dgvInvoiceItems.Rows(e.RowIndex).IsNewRow Then Exit Sub
            ' An empty quantity or cost becomes 0 before the numeric checks, so a blank cell
            ' passes them.
            If dgvInvoiceItems.CurrentRow.Cells("clmQty").Value = Nothing Then
                dgvInvoiceItems.CurrentRow.Cells("clmQty").Value = 0
            End If
            If dgvInvoiceItems.CurrentRow.Cells("clmUnitCost").Value = Nothing Then
                dgvInvoiceItems.CurrentRow.Cells("clmUnitCost").Value = 0
            End If
            ' Cancelling the event keeps the user on the row until it is fixed. A cleared field
            ' also gets ErrorText, which the grid shows as an error marker.
            If dgvInvoiceItems.CurrentRow.Cells("clmDesc").Value = "" Then
                MsgBox("Item Description Cannot be Empty")
                dgvInvoiceItems.CurrentRow.Cells("clmDesc").ErrorText = "Item Description Cannot be Empty"
                e.Cancel = True
                Exit Sub
            ElseIf Not IsNumeric(dgvInvoiceItems.CurrentRow.Cells("clmQty").Value) Then
                dgvInvoiceItems.CurrentRow.Cells("clmQty").Value = ""
                MsgBox("Item Quantity must be numeric")
                dgvInvoiceItems.CurrentRow.Cells("clmQty").ErrorText = "Item Quantity must be numeric"
                e.Cancel = True
                Exit Sub
            ElseIf Not IsNumeric(dgvInvoiceItems.CurrentRow.Cells("clmUnitCost").Value) Then
                dgvInvoiceItems.CurrentRow.Cells("clmUnitCost").Value = ""
                MsgBox("Item Unit Cost must be numeric")
                dgvInvoiceItems.CurrentRow.Cells("clmUnitCost").ErrorText = "Item Unit Cost must be numeric"
                e.Cancel = True
                Exit Sub
            Else
                ' Both numbers are rewritten as "Standard" text, so 1000 becomes 1,000.00. The old
                ' error markers are cleared, and the serial numbers are rebuilt.
                dgvInvoiceItems.CurrentRow.Cells("clmQty").Value = Format(dgvInvoiceItems.CurrentRow.Cells("clmQty").Value, "Standard")
                dgvInvoiceItems.CurrentRow.Cells("clmUnitCost").Value = Format(dgvInvoiceItems.CurrentRow.Cells("clmUnitCost").Value, "Standard")
                dgvInvoiceItems.CurrentRow.Cells("clmDesc").ErrorText = ""
                dgvInvoiceItems.CurrentRow.Cells("clmQty").ErrorText = ""
                dgvInvoiceItems.CurrentRow.Cells("clmUnitCost").ErrorText = ""
                GenerateItemNo()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Renumbers every row except the trailing new row to match its position. Deleting row 3 of 7
    ''' leaves serials 1 to 6 with no gap.
    ''' </summary>
    Private Sub GenerateItemNo()
        Dim I As Integer
        For I = 0 To dgvInvoiceItems.Rows.Count - 2
            dgvInvoiceItems.Rows.Item(I).Cells("clmSN").Value = I + 1
        Next
    End Sub

    Private Sub dgvInvoiceItems_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvInvoiceItems.UserDeletedRow
        GenerateItemNo()
    End Sub

    Private Sub dgvInvoiceItems_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles dgvInvoiceItems.UserDeletingRow
        Dim msg As String

        ' The new placeholder row is removed without a prompt. Other rows ask first with No as the
        ' default button, and answering No cancels the deletion.
        If e.Row.IsNewRow <> True Then
            msg = "Are you sure you want to Remove Invoice Item from List?"
            If MsgBox(msg, vbYesNo + vbDefaultButton2 + vbQuestion) = MsgBoxResult.No Then
                e.Cancel = True
            End If

        End If
    End Sub
End Class
