' Staff lookup form: on load it fills the department list and shows every staff member of the
' current company, ordered by surname. Each radio button enables one filter input and clears it
' when unchecked. Typing a staff number, surname or first name reruns a prefix search, and
' choosing a department runs an exact-match search. Every search goes through SearchStaff, which
' rebuilds the grid from the shared reader on frmParent. Double-clicking a row copies its staff
' number into frmStaffMgt and closes this form.
Imports System.Data.OleDb
Public Class frmStaffMgtLK

  ''' <summary>
  ''' Unfiltered, surname-ordered query built at load; the filter handlers rerun it to restore the
  ''' full list when their filter is emptied.
  ''' </summary>
  Public PublicStrquery

  Private Sub frmStaffMgtLK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try
      FormProperties(Me)
      Me.DoubleBuffered = True
      ' Start with no filter chosen, so no filter input is enabled until the user picks one.
      radStaffNo.Checked = False
      radSurname.Checked = False
      radFirstName.Checked = False
      radDept.Checked = False

      cmbDept.DataSource = Nothing
      Dim strQuery = " 01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' " & _
                   "and EntryType='Department' order by Description"
      Dim dsDept1 As DataSet = Nothing
      ' Department list is read once per load; ValueMember is EntryCode, so SelectedValue is the
      ' code compared against Staff.Department later.
      LoadDataset(strQuery, dsDept1, "", "M")
      cmbDept.DataSource = dsDept1.Tables(0)
      cmbDept.DisplayMember = "Description"
      cmbDept.ValueMember = "EntryCode"
      cmbDept.SelectedValue = ""

      ' DBIndex is set before Cx and before the first SearchStaff call, which uses frmParent's
      ' connection.
      frmParent.DBIndex = 4
      Cx()
      PublicStrquery = "select StaffNo,Surname,FirstName,OtherName, Department from Staff where CompanyCode='" & frmParent.CoyCode & "' order by Surname ASC"
      SearchStaff(PublicStrquery)

    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
    End Try
  End Sub

  Private Sub SearchStaff(Strquery)
    ' The connection is opened outside the Try, so the Finally closes it only once opening has
    ' succeeded; any error still reaches the caller's Catch.
    frmParent.Conn.Open()
    Try
    DBSelect(Strquery)
    ' Clearing first makes each search replace the grid rather than append to it.
    dgvStaff.Rows.Clear()
    While frmParent.display.Read
      ' Three columns: staff number, surname, first and other names joined by spaces, then
      ' department. The double-click handler relies on column 0 being the staff number.
      dgvStaff.Rows.Add(frmParent.display("StaffNo"), frmParent.display("Surname") & " " & frmParent.display("FirstName") & " " & frmParent.display("OtherName"), frmParent.display("Department"))
    End While
    Finally
    frmParent.Conn.Close()
    End Try
  End Sub

  Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
    Me.Close()
  End Sub

  Private Sub radStaffNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radStaffNo.CheckedChanged
    If radStaffNo.Checked = True Then
      txtStaffNo.Enabled = True
    Else
      txtStaffNo.Enabled = False
      txtStaffNo.Text = ""
    End If
  End Sub

  Private Sub radSurname_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSurname.CheckedChanged
    If radSurname.Checked = True Then
      txtSurname.Enabled = True
    Else
      txtSurname.Enabled = False
      txtSurname.Text = ""
    End If
  End Sub

  Private Sub radFirstName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radFirstName.CheckedChanged
    If radFirstName.Checked = True Then
      txtFirstName.Enabled = True
    Else
      txtFirstName.Enabled = False
      txtFirstName.Text = ""
    End If
  End Sub

  Private Sub radDept_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radDept.CheckedChanged
    If radDept.Checked = True Then
      cmbDept.Enabled = True
    Else
      cmbDept.Enabled = False
      cmbDept.SelectedValue = ""
    End If
  End Sub

  Private Sub txtStaffNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStaffNo.TextChanged
    Try
      ' Prefix match: typing 12 searches StaffNo like '12%'. Doubling quotes keeps a typed
      ' apostrophe inside the literal, so O'B becomes 'O''B%'.
      Dim strquery = "select StaffNo,Surname,FirstName,OtherName, Department from Staff where CompanyCode='" & frmParent.CoyCode & "' " & _
                     "and StaffNo like '" & Replace(txtStaffNo.Text, "'", "''") & "%" & "'"
      SearchStaff(strquery)

      ' An emptied box has already run LIKE '%', which has no ORDER BY; rerunning the stored query
      ' restores the surname ordering.
      If txtStaffNo.Text = "" Then
        SearchStaff(PublicStrquery)
      End If
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Sub

  Private Sub txtSurname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSurname.TextChanged
    Try
      ' Same prefix search as the staff number box, applied to Surname.
      Dim strquery = "select StaffNo,Surname,FirstName,OtherName, Department from Staff where CompanyCode='" & frmParent.CoyCode & "' " & _
                     "and Surname like '" & Replace(txtSurname.Text, "'", "''") & "%" & "'"
      SearchStaff(strquery)

      If txtSurname.Text = "" Then
        SearchStaff(PublicStrquery)
      End If
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Sub

  Private Sub txtFirstName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirstName.TextChanged
    Try
      ' Same prefix search as the staff number box, applied to FirstName.
      Dim strquery = "select StaffNo,Surname,FirstName,OtherName, Department from Staff where CompanyCode='" & frmParent.CoyCode & "' " & _
                     "and FirstName like '" & Replace(txtFirstName.Text, "'", "''") & "%" & "'"
      SearchStaff(strquery)

      If txtFirstName.Text = "" Then
        SearchStaff(PublicStrquery)
      End If
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Sub

  Private Sub cmbDept_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDept.SelectedIndexChanged

  End Sub

  Private Sub cmbDept_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDept.SelectionChangeCommitted
    Try
      ' The cleared selection that load and radDept_CheckedChanged set means "no department", so
      ' the full list is shown instead.
      If cmbDept.SelectedValue = "" Then
        SearchStaff(PublicStrquery)
        Exit Sub
      End If

      ' Exact match on the selected EntryCode, with no ordering; unlike the text filters, the
      ' value is not quote-escaped.
      Dim strquery = "select StaffNo,Surname,FirstName,OtherName, Department from Staff where CompanyCode='" & frmParent.CoyCode & "' " & _
                "and Department='" & cmbDept.SelectedValue & "'"
      SearchStaff(strquery)
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Sub

  Private Sub dgvStaff_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStaff.CellContentClick

  End Sub

  Private Sub dgvStaff_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvStaff.MouseDoubleClick
    ' A double-click with no current row, such as on an empty grid, does nothing.
    If dgvStaff.CurrentRow Is Nothing Then Exit Sub
    ' Hands the chosen staff number back through frmStaffMgt's text box before this form closes.
    frmStaffMgt.txtStaffNo.Text = dgvStaff.CurrentRow.Cells(0).Value
    Me.Close()
  End Sub

End Class
