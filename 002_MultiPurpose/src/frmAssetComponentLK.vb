''' <summary>
''' A lookup form that lists fixed-asset components of the current company in a grid, narrows the
''' list by one chosen field, and hands the picked component number back to frmAssetComponent on
''' double-click. Each radio button enables its own input. Typing in a box or changing the date
''' builds a new query, which SearchComponent runs over frmParent's shared connection to refill the
''' grid. PublicStrquery keeps the unfiltered query for restoring the full list. PageLoad stops the
''' date handler from querying while code sets the date.
''' </summary>
Public Class frmAssetComponentLK
    ''' <summary>
    ''' Unfiltered, date-ordered query built once at load and rerun whenever a filter is cleared or
    ''' switched off.
    ''' </summary>
    Public PublicStrquery
    ''' <summary>
    ''' Holds "Y" only while code assigns dtpDate.Value, so dtpDate_ValueChanged exits instead of
    ''' running a date query.
    ''' </summary>
    Public PageLoad

    Private Sub frmAssetComponentLK_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try


            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True

            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            ' Assigning Value raises ValueChanged, and at this point PublicStrquery is still
            ' unset, so the guard must be on first.
            PageLoad = "Y"
            ' The label text is converted implicitly to a Date. Text that cannot be parsed throws,
            ' and the Catch below reports it.
            dtpDate.Value = frmParent.lblSysDate.Text
            PageLoad = ""

            radCompNumber.Checked = False
            radAssetNumber.Checked = False
            radDescription.Checked = False
            radCompCost.Checked = False
            radDate.Checked = False

            frmParent.DBIndex = 3
            DBCONN.Cx()
            ' Oldest transactions come first, and only rows for frmParent.CoyCode are shown.
            PublicStrquery = "select ComponentNumber,AssetNumber,ComponentDesc,TransDate, ComponentCost from FAComponent where CompanyCode='" & frmParent.CoyCode & "' order by TransDate ASC"
            SearchComponent(PublicStrquery)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub SearchComponent(ByVal Strquery)

        ' Conn.Open sits outside the Try, so a failed open skips the Finally. Any other failure
        ' still closes the connection and propagates to the caller's Catch.
        frmParent.Conn.Open()
        Try
            ' The rows are read afterwards from frmParent.display, so DBSelect must leave its
            ' reader there.
            DBCONN.DBSelect(Strquery)
            ' The grid is cleared only after the query succeeds, so a failing query keeps the
            ' previous rows on screen.
            dgvComponent.Rows.Clear()
            While (frmParent.display.Read)
                ' The "Standard" format gives two decimals with group separators, so a cost of
                ' 1234.5 shows as 1,234.50 under a culture that uses commas.
                dgvComponent.Rows.Add(frmParent.display.Item("ComponentNumber"), frmParent.display.Item("AssetNumber"), frmParent.display.Item("ComponentDesc"), Format(frmParent.display.Item("TransDate"), "dd/MMM/yyyy"), Format(frmParent.display.Item("ComponentCost"), "Standard"))
            End While
        Finally
            frmParent.Conn.Close()
        End Try

    End Sub

    
    ''' <summary>
    ''' Unchecking clears the box, which raises TextChanged with empty text and so reloads the full
    ''' list.
    ''' </summary>
    Private Sub radCompNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCompNumber.CheckedChanged
        If radCompNumber.Checked = True Then
            txtCompNumber.Enabled = True
        Else
            txtCompNumber.Enabled = False
            txtCompNumber.Text = ""
        End If

    End Sub

    Private Sub radAssetNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAssetNumber.CheckedChanged
        If radAssetNumber.Checked = True Then
            txtAssetNumber.Enabled = True
        Else
            txtAssetNumber.Enabled = False
            txtAssetNumber.Text = ""
        End If

    End Sub


    Private Sub radDescription_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDescription.CheckedChanged
        If radDescription.Checked = True Then
            txtDescription.Enabled = True
        Else
            txtDescription.Enabled = False
            txtDescription.Text = ""
        End If

    End Sub

    Private Sub radCompCost_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCompCost.CheckedChanged
        If radCompCost.Checked = True Then
            txtCompCost.Enabled = True
        Else
            txtCompCost.Enabled = False
            txtCompCost.Text = ""
        End If

    End Sub

    Private Sub radDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDate.CheckedChanged
        If radDate.Checked = True Then
            dtpDate.Enabled = True
        Else
            dtpDate.Enabled = False
            ' The reset is guarded so the date handler stays silent. The full list is then
            ' reloaded here instead.
            PageLoad = "Y"
            dtpDate.Value = frmParent.lblSysDate.Text
            PageLoad = ""
            Try
                SearchComponent(PublicStrquery)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    Private Sub txtCompNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompNumber.TextChanged
        Try
            ' Prefix match: typing AB searches like 'AB%'. Single quotes are doubled so that
            ' O'Neil becomes O''Neil inside the literal.
            Dim Strquery = "select ComponentNumber,AssetNumber,ComponentDesc,TransDate, ComponentCost from FAComponent where CompanyCode='" & frmParent.CoyCode & "' " & _
                           "and ComponentNumber like '" & Replace(txtCompNumber.Text, "'", "''") & "%" & "'"
            SearchComponent(Strquery)
            ' With empty text the like '%' query above runs first. This second call then replaces
            ' its rows with the date-ordered full list.
            If txtCompNumber.Text = "" Then
                SearchComponent(PublicStrquery)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub txtAssetNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAssetNumber.TextChanged
        Try
            Dim Strquery = "select ComponentNumber,AssetNumber,ComponentDesc,TransDate, ComponentCost from FAComponent where CompanyCode='" & frmParent.CoyCode & "' " & _
                           "and AssetNumber like '" & Replace(txtAssetNumber.Text, "'", "''") & "%" & "'"
            SearchComponent(Strquery)
            If txtAssetNumber.Text = "" Then
                SearchComponent(PublicStrquery)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        Try
            Dim Strquery = "select ComponentNumber,AssetNumber,ComponentDesc,TransDate, ComponentCost from FAComponent where CompanyCode='" & frmParent.CoyCode & "' " & _
                           "and ComponentDesc like '" & Replace(txtDescription.Text, "'", "''") & "%" & "'"
            SearchComponent(Strquery)
            If txtDescription.Text = "" Then
                SearchComponent(PublicStrquery)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub txtCompCost_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompCost.TextChanged
        Try
            Dim Strquery = "select ComponentNumber,AssetNumber,ComponentDesc,TransDate, ComponentCost from FAComponent where CompanyCode='" & frmParent.CoyCode & "' " & _
                           "and ComponentCost like '" & Replace(txtCompCost.Text, "'", "''") & "%" & "'"
            SearchComponent(Strquery)
            If txtCompCost.Text = "" Then
                SearchComponent(PublicStrquery)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        Try
            ' Skipped while code is setting the date, so only user changes query.
            If PageLoad = "Y" Then
                Exit Sub
            End If
            ' Exact match on one day. The date is first formatted yyyy/MM/dd, then passed through
            ' AutoVoucherNo.ConvertDate and appended unquoted.
            Dim Strquery = "select ComponentNumber,AssetNumber,ComponentDesc,TransDate, ComponentCost from FAComponent where CompanyCode='" & frmParent.CoyCode & "' " & _
                           "and TransDate= " & AutoVoucherNo.ConvertDate(Format(dtpDate.Value, "yyyy/MM/dd")) & ""
            SearchComponent(Strquery)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub dgvComponent_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvComponent.CellContentClick

    End Sub

    Private Sub dgvComponent_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvComponent.MouseDoubleClick
        ' A double-click with no current row does nothing.
        If dgvComponent.CurrentRow Is Nothing Then Exit Sub
        ' Cell 0 holds ComponentNumber, which is written into frmAssetComponent's default instance
        ' before this form closes.
        frmAssetComponent.txtCompNumber.Text = dgvComponent.CurrentRow.Cells(0).Value
        Me.Close()
    End Sub

End Class
