''' <summary>
''' Maintains the church programmes (Programmes, church database 5): a code and a description.
''' Opened from frmChurchMenu, or as a dialog from LoadDataSets.ChurchProgramme("Add") with
''' AddItem "Y", in which case it closes after a programme is saved so the caller reloads its list.
''' The ChurchRecordsProg enquiry, data entry and modification flags govern listing, adding and
''' changing or deleting.
''' </summary>
Public Class frmChurchProgramme
    Public AddItem As Object

    Private Sub frmChurchProgramme_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
            LoadProgrammes()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The grid is cleared before the enquiry-right check. A user whose ChurchRecordsProgENQ is not
    ''' 1 therefore sees an empty list rather than rows left from earlier. Rows are added as plain
    ''' values in description order, not bound to the table.
    ''' </summary>
    Private Sub LoadProgrammes()
        dgvProgrammes.Rows.Clear()
        If frmParent.ChurchRecordsProgENQ <> 1 Then Exit Sub
        Dim Conn As Object = NewConnection(5)
        Conn.Open()
        ' Appending "" turns a Nothing company code into an empty string, so the parameter is
        ' never null.
        Dim Rows As DataTable = ParamTable(Conn, "select ProgrammeCode,ProgrammeDesc from Programmes where CompanyCode=? order by ProgrammeDesc", frmParent.CoyCode & "")
        ' The connection is closed before the grid is filled, because the returned DataTable is
        ' held in memory and no longer needs it.
        Conn.Close()
        For Each Row As DataRow In Rows.Rows
            dgvProgrammes.Rows.Add(Row("ProgrammeCode"), Row("ProgrammeDesc"))
        Next
    End Sub

    ''' <summary>
    ''' Opens its own short-lived connection to database 5 and matches the code exactly as passed,
    ''' so both callers trim it first. Save uses the result to choose between the create and modify
    ''' rights. Delete uses it to insist that the code is already stored.
    ''' </summary>
    Private Function ProgrammeExists(ByVal Code As String) As Boolean
        Dim Conn As Object = NewConnection(5)
        Conn.Open()
        Dim Rows As DataTable = ParamTable(Conn, "select ProgrammeCode from Programmes where CompanyCode=? and ProgrammeCode=?", frmParent.CoyCode & "", Code)
        Conn.Close()
        Return Rows.Rows.Count > 0
    End Function

    Private Sub dgvProgrammes_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvProgrammes.CellClick
        ' Clicks on the column header give RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' Copying the row into the boxes makes a later Save update this programme, because the
        ' codes match. Changing the code in the box saves a separate programme rather than
        ' renaming this one.
        txtCode.Text = dgvProgrammes.Rows(e.RowIndex).Cells("clmCode").Value & ""
        txtDesc.Text = dgvProgrammes.Rows(e.RowIndex).Cells("clmDesc").Value & ""
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        txtCode.Text = ""
        txtDesc.Text = ""
        txtCode.Focus()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Both fields are tested trimmed, so input made only of spaces counts as blank.
            If Trim(txtCode.Text) = "" Then MsgBox("Programme Code cannot be blank", MsgBoxStyle.Information, Me.Text) : Exit Sub
            If Trim(txtDesc.Text) = "" Then MsgBox("Programme Description cannot be blank", MsgBoxStyle.Information, Me.Text) : Exit Sub
            Dim Exists As Boolean = ProgrammeExists(Trim(txtCode.Text))
            ' Exists decides which right applies: a stored code needs ChurchRecordsProgMOD = 1,
            ' and a new code needs ChurchRecordsProgDAT = 1. For example, a user with DAT 1 and
            ' MOD 0 can add programmes but not change existing ones.
            If (Exists And frmParent.ChurchRecordsProgMOD <> 1) Or (Not Exists And frmParent.ChurchRecordsProgDAT <> 1) Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If
            SaveChange(If(Exists, "Modified Church Programme", "Created Church Programme"), True)
            MsgBox("Programme " & Trim(txtCode.Text) & " Saved Successfully", MsgBoxStyle.Information, Me.Text)
            If AddItem = "Y" Then Me.Close() : Exit Sub
            LoadProgrammes()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Deleting needs the modification right; there is no separate delete flag.
            If frmParent.ChurchRecordsProgMOD <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If
            ' A blank code, or one not stored for this company, finds no row.
            If Not ProgrammeExists(Trim(txtCode.Text)) Then MsgBox("Please select a programme to delete", MsgBoxStyle.Information, Me.Text) : Exit Sub
            If MsgBox("Are you sure you want to delete the Record", MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Cancel Then Exit Sub
            SaveChange("Deleted Church Programme", False)
            ' The boxes are emptied so that a following Save cannot quietly re-create the deleted
            ' programme.
            txtCode.Text = "" : txtDesc.Text = ""
            LoadProgrammes()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces (or only removes, when Insert is False) the programme row, with its audit entry, in
    ''' one pair of transactions.
    ''' </summary>
    Private Sub SaveChange(ByVal Action As String, ByVal Insert As Boolean)
        ' DBIndex is set to 1 just before AudCx, and the audit connection and transaction are
        ' opened before the programme connection on database 5.
        frmParent.DBIndex = 1
        AudCx()
        frmParent.AudConn.Open()
        frmParent.AudTx = frmParent.AudConn.BeginTransaction
        DBAudTransactions()
        Dim Conn As Object = NewConnection(5)
        Conn.Open()
        Dim Tx As Object = Conn.BeginTransaction
        Try
            ' Delete-then-insert replaces any row with the same company and code, so one path
            ' serves both create and modify. When Insert is False, only the delete runs.
            NewCommand("delete from Programmes where CompanyCode=? and ProgrammeCode=?", Conn, Tx, frmParent.CoyCode & "", Trim(txtCode.Text)).ExecuteNonQuery()
            If Insert Then
                NewCommand("insert into Programmes(CompanyCode,ProgrammeCode,ProgrammeDesc) values(?,?,?)", Conn, Tx, _
                           frmParent.CoyCode & "", Trim(txtCode.Text), Trim(txtDesc.Text)).ExecuteNonQuery()
            End If
            ' The audit entry goes through the audit transaction opened above. The programme
            ' transaction commits first and the audit one second.
            AuditTransaction("Church Programme", Action, "ProgrammeCode=" & Trim(txtCode.Text) & "/Description=" & Trim(txtDesc.Text))
            Tx.Commit()
            frmParent.AudTx.Commit()
        Catch
            ' Any failure rolls back both transactions and rethrows, so the caller's Catch shows
            ' the message.
            Tx.Rollback()
            frmParent.AudTx.Rollback()
            Throw
        Finally
            ' Both connections are closed whether the commits succeeded or not.
            Conn.Close()
            frmParent.AudConn.Close()
        End Try
    End Sub
End Class
