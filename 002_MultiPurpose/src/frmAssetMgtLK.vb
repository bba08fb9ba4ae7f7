''' <summary>
''' A lookup dialog that lists one company's fixed assets in a grid and lets the user narrow the
''' list by asset number, description, class, cost or transaction date. It hands the chosen asset
''' number back to a calling form. Each filter builds its own query and passes it to SearchAsset,
''' which reads frmParent.display while frmParent.Conn is open and refills dgvAsset. PublicStrquery
''' holds the unfiltered query and is rerun whenever a filter is cleared. PageLoad set to "Y" stops
''' the date handler from searching while code sets the date, and the caller must set TransLoc
''' before a double-click can return anything.
''' </summary>
Public Class frmAssetMgtLK
    ''' <summary>
    ''' Unfiltered query for the current company, ordered by TransDate; built in Load and reused
    ''' when a filter is emptied or switched off.
    ''' </summary>
    Public PublicStrquery
    ''' <summary>
    ''' Guard flag that is "Y" only while code assigns dtpDate.Value, so dtpDate_ValueChanged exits.
    ''' </summary>
    Public PageLoad
    ''' <summary>
    ''' Picks which form receives the asset number on double-click; only "Fixed Asset" and
    ''' "Component" are acted on.
    ''' </summary>
    Public TransLoc

    Private Sub frmAssetMgtLK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True

            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat

            ' Without the flag, setting the date here would run a date search before the class
            ' list and PublicStrquery exist.
            PageLoad = "Y"
            dtpDate.Value = frmParent.lblSysDate.Text
            PageLoad = ""
            ' Leaves no filter option chosen, so the first list shown is the unfiltered one.
            radAssetNumber.Checked = False
            radDescription.Checked = False
            radClass.Checked = False

            radCostOfPurchase.Checked = False
            radDate.Checked = False

            cmbclass.DataSource = Nothing

            Dim strquery = " 03select * from AssetClass where CompanyCode='" & frmParent.CoyCode & "' order by Description asc"
            Dim dt As DataSet = Nothing
            DBCONN.LoadDataset(strquery, dt, "", "M")
            cmbclass.DataSource = dt.Tables(0)
            cmbclass.DisplayMember = "Description"
            ' The combo shows Description but yields AssetCode as SelectedValue, which is matched
            ' against FixedAsset.AssetClass; SelectedValue "" means no class is chosen.
            cmbclass.ValueMember = "AssetCode"
            cmbclass.SelectedValue = ""

            frmParent.DBIndex = 3
            DBCONN.Cx()

            PublicStrquery = "select AssetNumber,AssetDesc,TransDate, CostOfPurchase from FixedAsset where CompanyCode='" & frmParent.CoyCode & "' order by TransDate ASC"
            SearchAsset(PublicStrquery)

        Catch ex As Exception
            ' Any failure during load shows its message under the form's title, and the form stays
            ' open with whatever had loaded.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens frmParent.Conn, so the connection must be closed on entry. Any query passed in must
    ''' return AssetNumber, AssetDesc, TransDate and CostOfPurchase. Finally closes the connection
    ''' even when the query or a read throws, and the exception then passes to the caller.
    ''' </summary>
    Private Sub SearchAsset(ByVal Strquery)
        frmParent.Conn.Open()
        Try
        DBCONN.DBSelect(Strquery)

        ' Clearing first makes each search replace the rows rather than append to them; a query
        ' with no matches leaves the grid empty.
        dgvAsset.Rows.Clear()
        Do While frmParent.display.Read
            Dim EmptyRow(3) As Object
            EmptyRow(0) = frmParent.display.Item("AssetNumber")
            EmptyRow(1) = frmParent.display.Item("AssetDesc")
            EmptyRow(2) = Format(frmParent.display.Item("TransDate"), "dd/MMM/yyyy")
            ' "Standard" gives thousands separators and two decimals, e.g. 12500 shows as
            ' 12,500.00 under an English culture.
            EmptyRow(3) = Format(frmParent.display.Item("CostOfPurchase"), "Standard")
            dgvAsset.Rows.Add(EmptyRow)
        Loop
        Finally
        frmParent.Conn.Close()
        End Try


    End Sub

    Private Sub radAssetNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAssetNumber.CheckedChanged
        ' Unchecking empties the box, which fires its TextChanged handler and restores the full
        ' list.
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

    Private Sub radClass_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radClass.CheckedChanged
        If radClass.Checked = True Then
            cmbclass.Enabled = True
        Else
            cmbclass.Enabled = False
            cmbclass.SelectedValue = ""
            ' Setting SelectedValue in code does not raise SelectionChangeCommitted, so the
            ' handler is called directly to reload the unfiltered list.
            cmbclass_SelectionChangeCommitted(cmbclass, EventArgs.Empty)
        End If
    End Sub

    Private Sub radCostOfPurchase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCostOfPurchase.CheckedChanged
        If radCostOfPurchase.Checked = True Then
            txtCostOfPurchase.Enabled = True
        Else
            txtCostOfPurchase.Enabled = False
            txtCostOfPurchase.Text = ""
        End If
    End Sub

    Private Sub radDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDate.CheckedChanged
        If radDate.Checked = True Then
            dtpDate.Enabled = True
        Else
            dtpDate.Enabled = False
            ' The reset is wrapped in PageLoad so ValueChanged does not run a date search, and the
            ' full list is reloaded explicitly instead.
            PageLoad = "Y"
            dtpDate.Value = frmParent.lblSysDate.Text
            PageLoad = ""
            Try
                SearchAsset(PublicStrquery)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub txtAssetNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAssetNumber.TextChanged
        Try
            Dim Strquery
            ' Prefix match with quotes doubled: typing O'B gives AssetNumber like 'O''B%'.
            Strquery = "select AssetNumber,AssetDesc,TransDate, CostOfPurchase from FixedAsset where CompanyCode='" & frmParent.CoyCode & "' " & "and AssetNumber like '" & Replace(txtAssetNumber.Text, "'", "''") & "%" & "'"
            SearchAsset(Strquery)
            ' Empty text first runs a like '%' search with no ordering, so the base query is rerun
            ' to restore the TransDate order.
            If txtAssetNumber.Text = "" Then
                SearchAsset(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        Try
            Dim Strquery
            Strquery = "select AssetNumber,AssetDesc,TransDate, CostOfPurchase from FixedAsset where CompanyCode='" & frmParent.CoyCode & "' " & "and AssetDesc like '" & Replace(txtDescription.Text, "'", "''") & "%" & "'"
            SearchAsset(Strquery)
            If txtDescription.Text = "" Then
                SearchAsset(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmbclass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbclass.SelectedIndexChanged

    End Sub

    Private Sub cmbclass_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles cmbclass.SelectionChangeCommitted
        Try
            ' An empty value is reached when the class option is switched off.
            If cmbclass.SelectedValue = "" Then
                SearchAsset(PublicStrquery)
                Exit Sub
            End If
            Dim Strquery = "select AssetNumber,AssetDesc,TransDate, CostOfPurchase from FixedAsset where CompanyCode='" & frmParent.CoyCode & "' " & "and AssetClass='" & Replace(CStr(cmbclass.SelectedValue), "'", "''") & "'"
            SearchAsset(Strquery)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtCostOfPurchase_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCostOfPurchase.TextChanged
        Try
            Dim Strquery
            ' Cost is matched as a text prefix, so typing 12 matches both 12 and 1250.
            Strquery = "select AssetNumber,AssetDesc,TransDate, CostOfPurchase from FixedAsset where CompanyCode='" & frmParent.CoyCode & "' " & "and CostOfPurchase like '" & Replace(txtCostOfPurchase.Text, "'", "''") & "%" & "'"
            SearchAsset(Strquery)
            If txtCostOfPurchase.Text = "" Then
                SearchAsset(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        Try
            ' Skips code-driven date changes made during load or a reset.
            If PageLoad = "Y" Then Exit Sub
            Dim Strquery
            ' The date goes out as yyyy/MM/dd through AutoVoucherNo.ConvertDate, and its result is
            ' placed unquoted, so it must supply a complete SQL date literal.
            Strquery = "select AssetNumber,AssetDesc,TransDate, CostOfPurchase from FixedAsset where CompanyCode='" & frmParent.CoyCode & "' " & "and TransDate= " & AutoVoucherNo.ConvertDate(Format(dtpDate.Value, "yyyy/MM/dd")) & ""
            SearchAsset(Strquery)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgvAsset_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAsset.CellContentClick

    End Sub


    Private Sub dgvAsset_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dgvAsset.MouseDoubleClick
        If dgvAsset.CurrentRow Is Nothing Then Exit Sub
        If TransLoc = "Fixed Asset" Then
            ' Cell 0 holds AssetNumber, as filled by SearchAsset.
            frmAssetMgt.txtAssetNumber.Text = dgvAsset.CurrentRow.Cells(0).Value()
        End If
        If TransLoc = "Component" Then
            frmAssetComponent.txtAssetNumber.Text = dgvAsset.CurrentRow.Cells(0).Value()
        End If
        ' The dialog closes after a double-click on a row even when TransLoc matches neither
        ' target.
        Me.Close()
    End Sub
End Class
