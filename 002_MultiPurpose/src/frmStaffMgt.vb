' Maintains one staff record on a Windows form, together with its list of annual pay items.
' AddData turns the form's controls into SQL insert statements: one row for Staff, with each
' picture re-encoded as JPEG and stored as Base64 text, then one StaffPayItems row per grid row.
' DeleteData removes both sets of rows using the same company code and staff number keys. When the
' staff number box loses focus, the form clears every control and the "Old" snapshot fields, then
' calls RetrieveData with that number.
Imports System.IO

Partial Public Class frmStaffMgt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Class-level counter for the pay item loop in AddData.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' ClearControls resets this to an empty string.
    ''' </summary>
    Public VarAction
    ''' <summary>
    ''' The "Old" fields are declared without a type, so they are Object. ClearOldControls resets
    ''' each one to an empty string, a date string or zero.
    ''' </summary>
    Public TitleOld
    Public surnameOld
    Public otherNameOld
    Public dobOld
    Public OtherInfoOld
    Public HomeaddressOld
    Public OfficeaddressOld
    Public phoneOld
    Public phone2Old
    Public EmailOld
    Public Email2Old
    Public FaxOld
    Public BBOld
    Public FacebookOld
    Public TwitterOld
    Public SexOld
    Public MaritalStatusOld
    Public ReligionOld
    Public NationalityOld
    Public StateOld
    Public LgOld
    Public AppointDateOld
    Public ConfStatusOld
    Public ConfDateOld
    Public ProbPeriodOld
    Public DeptOld
    Public DesignationOld
    Public AttachSpriviRixOld
    Public SalaryLevelOld
    ''' <summary>
    ''' ClearOldControls calls Clear on both lists, so both must exist before ClearControls or
    ''' ClearOldControls first runs.
    ''' </summary>
    Public ArrPayItem As System.Collections.ArrayList
    Public ArrItemAmount As System.Collections.ArrayList

    Friend WithEvents txtStaffNo As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherInfo As System.Windows.Forms.TextBox
    Friend WithEvents cmbAttachSpriviRix As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSalaryLevel As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDesignation As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDept As System.Windows.Forms.ComboBox
    Friend WithEvents dtpAppointDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbReligion As System.Windows.Forms.ComboBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents cmbLg As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMaritalStatus As System.Windows.Forms.ComboBox
    Friend WithEvents dtpdob As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbState As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNationality As System.Windows.Forms.ComboBox
    Friend WithEvents cmbsex As System.Windows.Forms.ComboBox
    Friend WithEvents txtotherName As System.Windows.Forms.TextBox
    Friend WithEvents txtfirst As System.Windows.Forms.TextBox
    Friend WithEvents txtsurname As System.Windows.Forms.TextBox
    Friend WithEvents txtOfficeAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtTwitter As System.Windows.Forms.TextBox
    Friend WithEvents txtFacebook As System.Windows.Forms.TextBox
    Friend WithEvents txtBB As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail2 As System.Windows.Forms.TextBox
    Friend WithEvents txtphone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtphone As System.Windows.Forms.TextBox
    Friend WithEvents txtHomeAddress As System.Windows.Forms.TextBox
    Friend WithEvents dgvPayItems As System.Windows.Forms.DataGridView
    Friend WithEvents cmbConfStatus As System.Windows.Forms.ComboBox
    Friend WithEvents txtProbPeriod As System.Windows.Forms.TextBox
    Friend WithEvents dtpConfDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents picSignature As System.Windows.Forms.PictureBox
    Friend WithEvents PicPicture2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicPicture1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    ''' <summary>
    ''' AddData reads cells by these column names, so renaming a column's Name breaks the pay item
    ''' inserts.
    ''' </summary>
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPayItem As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmAnualAmount As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' The Staff insert has no column list, so SQL matches its values by position. The order below
    ''' must follow the table's column order exactly.
    ''' </summary>
    Private Sub AddData()
        Dim imgOneData As Byte()
        ' If a picture box holds no image, its stream stays empty and ToArray gives an empty
        ' array. After ClearControls, the boxes hold frmParent's placeholder image, which is saved
        ' like any other picture.
        Dim imgOneStream As New System.IO.MemoryStream()
        Dim imgTwoData As Byte()
        Dim imgTwoStream As New System.IO.MemoryStream()
        Dim imgThreeData As Byte()
        Dim imgThreeStream As New System.IO.MemoryStream()
        Dim imgOneString, imgTwoString, ImgThreeString As String

        ' In VB this reads as (Image Is Nothing) = False, so it is true when an image is present.
        If Me.PicPicture1.Image Is Nothing = False Then
            ' Every picture is saved as JPEG, whatever format it was loaded in.
            Me.PicPicture1.Image.Save(imgOneStream, System.Drawing.Imaging.ImageFormat.Jpeg)
        End If

        If Me.PicPicture2.Image Is Nothing = False Then
            Me.PicPicture2.Image.Save(imgTwoStream, System.Drawing.Imaging.ImageFormat.Jpeg)
        End If


        If Me.picSignature.Image Is Nothing = False Then
            Me.picSignature.Image.Save(imgThreeStream, System.Drawing.Imaging.ImageFormat.Jpeg)
        End If


        imgOneData = imgOneStream.ToArray()
        imgTwoData = imgTwoStream.ToArray()
        imgThreeData = imgThreeStream.ToArray()

        ' The Base64 alphabet has no apostrophe, so these strings can go inside SQL quotes without
        ' doubling.
        imgOneString = Convert.ToBase64String(imgOneData)
        imgTwoString = Convert.ToBase64String(imgTwoData)
        ImgThreeString = Convert.ToBase64String(imgThreeData)

        ' Each free-text value has its apostrophes doubled, so O'Neil becomes O''Neil. Dates use
        ' the pickers' displayed Text, and status is always written as 'Active'. CInt runs while
        ' the string is built, so non-numeric probation text throws before the Staff insert is
        ' sent.
        DBStockPostTransQuery("insert into Staff values('" & frmParent.CoyCode & "','" & Me.txtStaffNo.Text.Replace("'", "''") & "', " & _
                             "'" & Me.txtTitle.Text.Replace("'", "''") & "','" & Me.txtsurname.Text.Replace("'", "''") & "','" & Me.txtfirst.Text.Replace("'", "''") & "', " & _
                             "'" & Me.txtotherName.Text.Replace("'", "''") & "','" & Me.dtpdob.Text & "','Active', " & _
                             "'" & SqlText(Me.cmbsex.SelectedItem) & "','" & SqlText(Me.cmbMaritalStatus.SelectedItem) & "','" & SqlText(Me.cmbReligion.SelectedValue) & "', " & _
                             "'" & SqlText(Me.cmbNationality.SelectedValue) & "','" & SqlText(Me.cmbState.SelectedValue) & "','" & SqlText(Me.cmbLg.SelectedValue) & "', " & _
                             "'" & Me.dtpAppointDate.Text & "','" & SqlText(Me.cmbConfStatus.SelectedItem) & "','" & Me.dtpConfDate.Text & "', " & _
                             "'" & CInt(Me.txtProbPeriod.Text) & "','" & SqlText(Me.cmbDept.SelectedValue) & "','" & SqlText(Me.cmbDesignation.SelectedValue) & "', " & _
                             "'" & SqlText(Me.cmbAttachSpriviRix.SelectedItem) & "','" & SqlText(Me.cmbSalaryLevel.SelectedValue) & "','" & Me.txtOtherInfo.Text.Replace("'", "''") & "', " & _
                             "'" & imgOneString & "','" & imgTwoString & "','" & ImgThreeString & "','" & Me.txtHomeAddress.Text.Replace("'", "''") & "','" & Me.txtOfficeAddress.Text.Replace("'", "''") & "', " & _
                             "'" & Me.txtphone.Text.Replace("'", "''") & "','" & Me.txtphone2.Text.Replace("'", "''") & "','" & Me.txtEmail.Text.Replace("'", "''") & "','" & Me.txtEmail2.Text.Replace("'", "''") & "', " & _
                             "'" & Me.txtFax.Text.Replace("'", "''") & "','" & Me.txtBB.Text.Replace("'", "''") & "','" & Me.txtFacebook.Text.Replace("'", "''") & "','" & Me.txtTwitter.Text.Replace("'", "''") & "')")

        ' The loop stops one short of the last row, which leaves out the grid's blank new-entry
        ' row. With three entered rows plus that row, Count is 4 and i runs from 0 to 2. With only
        ' the blank row, Count is 1 and the loop does not run.
        For i = 0 To Me.dgvPayItems.Rows.Count - 2

            ' Each pay item row repeats the Staff row's company code and staff number. These are
            ' the keys DeleteData uses to remove the rows.
            DBStockPostTransQuery("insert into StaffPayItems values('" & frmParent.CoyCode & "','" & Me.txtStaffNo.Text.Replace("'", "''") & "', " & _
                                 "'" & SqlText(Me.dgvPayItems.Rows(i).Cells("clmSN").Value) & "','" & SqlText(Me.dgvPayItems.Rows(i).Cells("clmPayItem").Value) & "', " & _
                                 "'" & SqlText(Me.dgvPayItems.Rows(i).Cells("clmAnualAmount").Value) & "')")

        Next

    End Sub

    ''' <summary>
    ''' Convert.ToString returns an empty string for Nothing, so an unselected combo box becomes ''
    ''' in the SQL. Apostrophes are doubled in the same way as the text boxes.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Staff and StaffPayItems rows are matched on the same two keys that AddData writes first.
    ''' </summary>
    Private Sub DeleteData()
        DBStockPostTransQuery("delete from Staff where CompanyCode='" & frmParent.CoyCode & "' " & _
                              "and StaffNo='" & Me.txtStaffNo.Text.Replace("'", "''") & "'")

        DBStockPostTransQuery("delete from StaffPayItems where CompanyCode='" & frmParent.CoyCode & "' " & _
                             "and StaffNo='" & Me.txtStaffNo.Text.Replace("'", "''") & "'")
    End Sub

    ''' <summary>
    ''' txtStaffNo is left untouched, so the number just typed is still there when RetrieveData
    ''' runs.
    ''' </summary>
    Private Sub ClearControls()

        VarAction = ""
        Me.PicPicture1.Image = frmParent.PicNoImage.Image
        Me.PicPicture2.Image = frmParent.PicNoImage.Image
        Me.picSignature.Image = frmParent.PicNoImage.Image
        Me.txtStatus.Text = ""
        Me.txtTitle.Text = ""
        Me.txtsurname.Text = ""
        Me.txtfirst.Text = ""
        Me.txtotherName.Text = ""
        ' The string is converted to a Date using the current culture.
        Me.dtpdob.Value = "01/01/1900"
        Me.cmbsex.SelectedItem = Nothing
        Me.cmbMaritalStatus.SelectedItem = Nothing
        Me.cmbReligion.SelectedValue = ""
        Me.cmbNationality.SelectedValue = ""
        Me.cmbState.SelectedValue = ""
        Me.cmbLg.SelectedValue = ""
        ' Formatting Now and converting it back drops the time of day, so the picker shows today's
        ' date only.
        Me.dtpAppointDate.Value = Format(Now, "dd/MMM/yyyy")
        Me.dtpConfDate.Value = "01/01/2000"
        Me.cmbConfStatus.SelectedItem = Nothing
        ' Setting the text to "0" means CInt in AddData succeeds on a cleared form.
        Me.txtProbPeriod.Text = 0
        Me.cmbDept.SelectedValue = ""
        Me.cmbDesignation.SelectedValue = ""
        Me.cmbAttachSpriviRix.SelectedItem = Nothing
        Me.cmbSalaryLevel.SelectedValue = ""
        Me.txtOtherInfo.Text = ""
        Me.txtHomeAddress.Text = ""
        Me.txtOfficeAddress.Text = ""
        Me.txtphone.Text = ""
        Me.txtphone2.Text = ""
        Me.txtEmail.Text = ""
        Me.txtEmail2.Text = ""
        Me.txtFax.Text = ""
        Me.txtBB.Text = ""
        Me.txtFacebook.Text = ""
        Me.txtTwitter.Text = ""
        ' Resets the snapshot fields and empties both pay item lists before the grid rows are
        ' cleared.
        ClearOldControls()
        Me.dgvPayItems.Rows.Clear()

    End Sub

    ''' <summary>
    ''' These defaults mirror ClearControls, with one difference: AppointDateOld becomes 01/01/2000
    ''' while the appointment date picker is set to today.
    ''' </summary>
    Private Sub ClearOldControls()
        TitleOld = ""
        surnameOld = ""
        otherNameOld = ""
        dobOld = "01/01/1900"
        OtherInfoOld = ""
        HomeaddressOld = ""
        OfficeaddressOld = ""
        phoneOld = ""
        phone2Old = ""
        EmailOld = ""
        Email2Old = ""
        FaxOld = ""
        BBOld = ""
        FacebookOld = ""
        TwitterOld = ""
        SexOld = ""
        MaritalStatusOld = ""
        ReligionOld = ""
        NationalityOld = ""
        StateOld = ""
        LgOld = ""
        AppointDateOld = "01/01/2000"
        ConfStatusOld = ""
        ConfDateOld = "01/01/2000"
        ProbPeriodOld = 0
        DeptOld = ""
        DesignationOld = ""
        AttachSpriviRixOld = ""
        SalaryLevelOld = ""
        ArrPayItem.Clear()
        ArrItemAmount.Clear()
    End Sub

    ''' <summary>
    ''' Runs whenever focus leaves the staff number box.
    ''' </summary>
    Private Sub txtStaffNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStaffNo.LostFocus
        Try
            ' An empty number leaves the form as it is.
            If Me.txtStaffNo.Text = "" Then
                Exit Sub
            End If

            ' Clearing first stops values from the previously shown staff member from remaining in
            ' controls that RetrieveData does not fill.
            ClearControls()
            RetrieveData()
        Catch ex As Exception
            ' Any exception from clearing or retrieving is shown in a message box instead of being
            ' thrown out of the event handler.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtStaffNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStaffNo.TextChanged

    End Sub
End Class
