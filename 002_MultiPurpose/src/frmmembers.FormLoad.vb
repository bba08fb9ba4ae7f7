Imports System.Data.SqlClient
Imports System.Math
Imports System.IO
Imports System.Management
Partial Public Class frmmembers
    Inherits System.Windows.Forms.Form

    Private Sub frmmembers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call formProperties(Me)
            Me.DoubleBuffered = True

            ' Toolbar and button images come from shared helpers and frmParent's image list.
            Call ButtonImages("Search", btnActivityDisplay)
            Call ButtonImages("Search", btnFinDisplay)
            Call ButtonImages("LookUp", btnLookup)

            tbrButtons.ImageList = frmParent.ImageList1


            ' The screen starts in ADD mode only when the member-management DAT right is 1;
            ' otherwise VarAction stays "".
            VarAction = ""
            With frmParent
                If .ChurchRecordsMembMgtDAT = 1 Then
                    VarAction = "ADD"

                End If
            End With
            Dim WithStart As Object
            Dim WithEnd As Object
            dtpFinStartDate.Format = DateTimePickerFormat.Custom
            dtpFinStartDate.CustomFormat = frmParent.Dateformat
            dtpFinEndDate.Format = DateTimePickerFormat.Custom
            dtpFinEndDate.CustomFormat = frmParent.Dateformat
            dtpActStartDate.Format = DateTimePickerFormat.Custom
            dtpActStartDate.CustomFormat = frmParent.Dateformat
            dtpActEndDate.Format = DateTimePickerFormat.Custom
            dtpActEndDate.CustomFormat = frmParent.Dateformat


            dtpdob.Format = DateTimePickerFormat.Custom
            dtpdob.CustomFormat = frmParent.Dateformat

            dtpMembershipDate.Format = DateTimePickerFormat.Custom
            dtpMembershipDate.CustomFormat = frmParent.Dateformat
            WithStart = ""
            WithEnd = ""
            ' Both statement ranges default to the accounting year; with no year start set, both
            ' ends become today's date as text, which CDate parses below.
            If frmParent.StartYearDate & "" <> "" Then
                WithStart = frmParent.StartYearDate
                WithEnd = frmParent.EndYearDate
            Else
                WithStart = Format(Now, "dd/MMM/yyyy")
                WithEnd = Format(Now, "dd/MMM/yyyy")
            End If

            ' The date of birth starts at 1 January 1900 until a member is loaded or a date is
            ' picked.
            dtpdob.Value = CDate("01/01/1900")

            ' The membership date starts at the system date shown on frmParent, parsed from the
            ' label's text.
            dtpMembershipDate.Value = CDate(frmParent.lblSysDate.Text)

            dtpFinStartDate.Value = CDate(WithStart)
            dtpFinEndDate.Value = CDate(WithEnd)
            dtpActStartDate.Value = CDate(WithStart)
            dtpActEndDate.Value = CDate(WithEnd)

            ' The lookup datasets must be loaded before the combos bind to their first tables
            ' below.
            Call LoadDataSets.Nationality("Load", "CHURCH", frmParent.ChurchSettingsEntDefDAT)
            Call LoadDataSets.State("Load", "CHURCH", frmParent.ChurchSettingsEntDefDAT)
            Call LoadDataSets.LG("Load", "CHURCH", frmParent.ChurchSettingsEntDefDAT)
            Call LoadDataSets.ChurchGroup("Load", "CHURCH", frmParent.ChurchSettingsEntDefDAT, "")
            Call LoadDataSets.ChurchDept("Load", "CHURCH", frmParent.ChurchSettingsEntDefDAT)

            cmbNationality.DataSource = frmParent.NationalityDs.Tables(0)
            cmbNationality.DisplayMember = "Description"
            cmbNationality.ValueMember = "EntryCode"

            cmbState.DataSource = frmParent.StateDS.Tables(0)
            cmbState.DisplayMember = "Description"
            cmbState.ValueMember = "EntryCode"

            cmbLg.DataSource = frmParent.LGDS.Tables(0)
            cmbLg.DisplayMember = "Description"
            cmbLg.ValueMember = "EntryCode"

            cmbGroup.DataSource = frmParent.ChurchGroupDS.Tables(0)
            cmbGroup.DisplayMember = "Description"
            cmbGroup.ValueMember = "EntryCode"

            cmbDept.DataSource = frmParent.ChurchDeptDS.Tables(0)
            cmbDept.DisplayMember = "Description"
            cmbDept.ValueMember = "EntryCode"

            ' An empty SelectedValue clears each combo, so a new member starts with nothing
            ' chosen.
            cmbNationality.SelectedValue = ""
            cmbState.SelectedValue = ""
            cmbLg.SelectedValue = ""
            cmbGroup.SelectedValue = ""
            cmbDept.SelectedValue = ""

            ' Fills the member number from the LastMemberNo counter and MemberPrefix, the same
            ' counter ManageData checks the number against on ADD.
            Call AutoVoucherNo.NextNumber("LastMemberNo", "MemberPrefix", txtMemberNo.Text, Memberfix)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Stops at the first blank field, shows a message and sets ErrorInd to "Y". When every field
    ''' is filled, ErrorInd is left untouched, so the caller has to start it at something other than
    ''' "Y".
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd As Object)

        ' Only an exact empty string fails; a field holding just spaces passes.
        If txtMemberNo.Text = "" Then
            MsgBox("Member Number cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If txtsurname.Text = "" Then
            MsgBox("Surname field cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If
        If txtfirst.Text = "" Then
            MsgBox("First name field cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

    End Sub

    Private Sub AddData()
        Dim arrImage As Byte()
        ' With no picture the stream stays empty, so ToArray gives a zero-length array and
        ' @Picture is bound as empty bytes rather than null.
        Dim strm As MemoryStream = New MemoryStream
        If PicMembers.Image IsNot Nothing Then
            PicMembers.Image.Save(strm, System.Drawing.Imaging.ImageFormat.Jpeg)
        End If

        arrImage = strm.ToArray()

        ' The picture goes in as the @Picture parameter of the insert.
        frmParent.StockTabledata.Parameters.Clear()
        frmParent.StockTabledata.Parameters.AddWithValue("@Picture", arrImage)
        ' No column list is given, so the values have to follow the Members column order. Typed
        ' text has its quotes doubled; the birth date goes in as dtpdob's text in
        ' frmParent.Dateformat, the membership date as dd/MMM/yyyy.
        DBStockPostTransQuery("insert into Members " & _
                                                "values('" & frmParent.CoyCode & _
                                                "','" & txtMemberNo.Text.Replace("'", "''") & "', " & _
                                                "'" & txtTitle.Text.Replace("'", "''") & _
                                                "','" & txtsurname.Text.Replace("'", "''") & _
                                                "','" & txtfirst.Text.Replace("'", "''") & "', " & _
                                                "'" & txtotherName.Text.Replace("'", "''") & _
                                                "','" & dtpdob.Text & _
                                                "','" & cmbsex.SelectedItem & "', " & _
                                                "'" & cmbMaritalStatus.SelectedItem & _
                                                "','" & cmbNationality.SelectedValue & _
                                                "','" & cmbState.SelectedValue & "', " & _
                                                "'" & cmbLg.SelectedValue & _
                                                "','" & txtaddress.Text.Replace("'", "''") & _
                                                "','" & txtphone.Text.Replace("'", "''") & _
                                                "','" & txtphone2.Text.Replace("'", "''") & "', " & _
                                                "'" & txtEmail.Text.Replace("'", "''") & _
                                                "','" & txtEmail2.Text.Replace("'", "''") & _
                                                "','" & txtFax.Text.Replace("'", "''") & "', " & _
                                                "'" & Format(dtpMembershipDate.Value, "dd/MMM/yyyy") & _
                                                "','" & cmbBornAgain.SelectedItem & "',@Picture)")
        ' Clearing afterwards keeps @Picture from staying on the shared command for later queries.
        frmParent.StockTabledata.Parameters.Clear()

        ' Each group and department row of the lists is inserted after the member row, on the same
        ' transaction helper.
        AddMultipleEntry()


    End Sub


    Private Sub AddMultipleEntry()

        ' Each list row's first column holds the code that is stored; the third value, "Groups" or
        ' "Dept", tells the two kinds apart in one table.
        Dim collection As ListView.ListViewItemCollection = lvwGroup.Items

        For Each item As ListViewItem In collection

            DBStockPostTransQuery("insert into MembersMultipleEntry values('" & frmParent.CoyCode & _
                                  "','" & txtMemberNo.Text.Replace("'", "''") & "', " & _
                                  "'Groups','" & item.SubItems(0).Text.Replace("'", "''") & "')")

        Next

        collection = lvwDept.Items

        For Each item As ListViewItem In collection

            DBStockPostTransQuery("insert into MembersMultipleEntry values('" & frmParent.CoyCode & _
                                  "','" & txtMemberNo.Text.Replace("'", "''") & "', " & _
                                  "'Dept','" & item.SubItems(0).Text.Replace("'", "''") & "')")

        Next
    End Sub

    ''' <summary>
    ''' Used by both MODIFY and DELETE, so the member and all its groups and departments go
    ''' together.
    ''' </summary>
    Private Sub DeleteData()

        DBStockPostTransQuery("delete from Members where CompanyCode='" & frmParent.CoyCode & "' " & _
                                       "and MemberNo='" & txtMemberNo.Text.Replace("'", "''") & "'")

        DeleteMultipleEntry()

    End Sub

    Private Sub DeleteMultipleEntry()

        ' Every group and department row of the member is removed, so the AddData that follows a
        ' modify rewrites both lists in full.
        DBStockPostTransQuery("delete from MembersMultipleEntry where CompanyCode='" & frmParent.CoyCode & "' " & _
                                      "and MemberNo='" & txtMemberNo.Text.Replace("'", "''") & "'")

    End Sub

End Class
