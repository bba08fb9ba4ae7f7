''' <summary>
''' Lets the user pick a weight bill for the current company and accounting year from a grid,
''' narrowing the list by one chosen criterion. Load fills three combo boxes from one
''' multi-statement query, each with an added blank entry, then fills the grid using the unfiltered
''' query kept in PublicStrquery. Each radio button enables its own input control, and typing or
''' selecting there builds a query with one extra condition and hands it to SearchWeightBill, which
''' clears and refills the grid. PageLoad is "Y" while Load sets up the controls, so the change
''' handlers return without querying. Double-clicking a row copies its permit number into
''' frmGenerateWeightBill and closes this form.
''' </summary>
Public Class frmGenerateWeightBillLK
    ''' <summary>
    ''' PublicStrquery holds the unfiltered, date-ordered query that every filter falls back to when
    ''' cleared. PageLoad is "Y" only during Load's control setup.
    ''' </summary>
    Public PublicStrquery, PageLoad
    Private Sub frmGenerateWeightBillLK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            dtpDate.Format = DateTimePickerFormat.Custom
            dtpDate.CustomFormat = frmParent.Dateformat
            ' PageLoad must be set before dtpDate.Value and the combo DataSources are assigned,
            ' because those assignments raise the ValueChanged and SelectedIndexChanged handlers
            ' while the combos are only partly bound.
            PageLoad = "Y"

            dtpDate.Value = frmParent.lblSysDate.Text

            ' Unchecking here leaves no filter selected. A CheckedChanged handler runs only for a
            ' button whose state actually changes.
            radVoucherNumber.Checked = False
            radDate.Checked = False
            radTotalAmount.Checked = False
            radCustomer.Checked = False
            radMaterial.Checked = False
            radVehicle.Checked = False


            ' The three statements come back as tables 0, 1 and 2 in this order. They hold the
            ' stock items of the material group chosen on frmGenerateWeightBill, the base-currency
            ' customers with a name built from three parts, and the vehicle entries.
            Dim strsql = " 03select * from StockItems where CompanyCode='" & frmParent.CoyCode & "' " & _
                     "and UnitOfMeasure<>'' and RemoveFromReport<>'Yes' and ItemGroup='" & frmGenerateWeightBill.MaterialGroup & "' order by StockDesc asc; " & _
                      "03select CustomerNo,Surname +' '+ FirstName +' '+ OtherName as CustName from Customers " & _
                      "where CompanyCode='" & frmParent.CoyCode & "' and CurrencyCode='" & frmParent.BaseCurrencyCode & "' order by Surname; " & _
                      "01select * from Entries where CompanyCode='" & frmParent.CoyCode & "' and EntryType='Vehicle' order by Description"
            Dim ds As DataSet = Nothing
            DBCONN.LoadDataset(strsql, ds, "", "M")
            Dim row As DataRow
            ' The appended blank row gives each combo an empty choice with value "". The
            ' SelectedIndexChanged handlers treat that value as "no filter" and reload the full
            ' list.
            row = ds.Tables(0).Rows.Add()
            row("ItemCode") = ""
            row("StockDesc") = " "

            row = ds.Tables(1).Rows.Add()
            row("CustomerNo") = ""
            row("CustName") = " "

            row = ds.Tables(2).Rows.Add()
            row("EntryCode") = ""
            row("Description") = " "

            ' A bound DataTable is shown through its DefaultView, so these sorts order the combo
            ' lists by display text.
            ds.Tables(0).DefaultView.Sort = "StockDesc"
            ds.Tables(1).DefaultView.Sort = "CustName"
            ds.Tables(2).DefaultView.Sort = "Description"

            cmbCustomer.DataSource = ds.Tables(1)
            cmbCustomer.DisplayMember = "CustName"
            cmbCustomer.ValueMember = "CustomerNo"

            cmbVehicle.DataSource = ds.Tables(2)
            cmbVehicle.DisplayMember = "Description"
            cmbVehicle.ValueMember = "EntryCode"

            CmbMaterial.DataSource = ds.Tables(0)
            CmbMaterial.DisplayMember = "StockDesc"
            CmbMaterial.ValueMember = "ItemCode"

            ' PageLoad is cleared only after all three combos are bound. From here on, user
            ' changes run queries.
            PageLoad = ""

            ' DBIndex is set before DBCONN.Cx() runs. The grid queries that follow then use
            ' frmParent.Conn.
            frmParent.DBIndex = 3
            DBCONN.Cx()

            PublicStrquery = "select LoadingPermitNumber,LoadingPermitDate,VehicleCode,MaterialCode, NetWeightBill from WeightBill where CompanyCode='" & frmParent.CoyCode & "' " & _
             "and AcctYear='" & frmParent.AcctYear & "' order by LoadingPermitDate ASC"
            SearchWeightBill(PublicStrquery)
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, Me.Text)

        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The query runs through DBCONN.DBSelect, and its rows are read from the shared
    ''' frmParent.display reader. Open sits before Try, so a failure to open skips the Close. Once
    ''' open, Finally always closes the connection, so the next call can open it again. Exceptions
    ''' reach the caller's Catch.
    ''' </summary>
    Private Sub SearchWeightBill(ByVal Strquery)
        frmParent.Conn.Open()
        Try
        DBCONN.DBSelect(Strquery)
        dgvWeightBill.Rows.Clear()
        With frmParent.display
            While .Read
                ' The five slots, indexes 0 to 4, match the grid's column order.
                Dim new_row(4) As Object

                new_row(0) = frmParent.display("LoadingPermitNumber")
                new_row(1) = Format(frmParent.display("LoadingPermitDate"), "dd/MMM/yyyy")
                new_row(2) = frmParent.display("VehicleCode")
                new_row(3) = frmParent.display("MaterialCode")
                ' "Standard" gives group separators and two decimals, so 12345.6 shows as
                ' 12,345.60 under a culture using commas.
                new_row(4) = Format(frmParent.display("NetWeightBill"), "Standard")


                Me.dgvWeightBill.Rows.Add(new_row)

            End While
        End With
        Finally
        frmParent.Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Unchecking disables and empties the text box. Emptying it fires
    ''' txtVoucherNumber_TextChanged, which then restores the full list.
    ''' </summary>
    Private Sub radVoucherNumber_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radVoucherNumber.CheckedChanged
        If radVoucherNumber.Checked = True Then
            txtVoucherNumber.Enabled = True
        Else
            txtVoucherNumber.Enabled = False
            txtVoucherNumber.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other radio handlers, this one reloads the full list itself when unchecked.
    ''' </summary>
    Private Sub radDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDate.CheckedChanged
        If radDate.Checked = True Then
            dtpDate.Enabled = True
        Else
            dtpDate.Enabled = False
            dtpDate.Text = ""
            Try
                SearchWeightBill(PublicStrquery)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub radTotalAmount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radTotalAmount.CheckedChanged
        If radTotalAmount.Checked = True Then
            txtTotalAmount.Enabled = True
        Else
            txtTotalAmount.Enabled = False
            txtTotalAmount.Text = ""
        End If

    End Sub

    Private Sub radCustomer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCustomer.CheckedChanged
        If radCustomer.Checked = True Then
            cmbCustomer.Enabled = True
        Else
            cmbCustomer.Enabled = False
            cmbCustomer.Text = ""
        End If
    End Sub

    Private Sub radMaterial_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMaterial.CheckedChanged
        If radMaterial.Checked = True Then
            CmbMaterial.Enabled = True
        Else
            CmbMaterial.Enabled = False
            CmbMaterial.Text = ""
        End If
    End Sub

    Private Sub radVehicle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radVehicle.CheckedChanged
        If radVehicle.Checked = True Then
            cmbVehicle.Enabled = True
        Else
            cmbVehicle.Enabled = False
            cmbVehicle.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' This is a prefix match: "LP01" matches LP010 and LP011, and embedded quotes are doubled.
    ''' Empty text gives LIKE '%', which lists every row unordered. The second call then replaces
    ''' that with the date-ordered PublicStrquery list.
    ''' </summary>
    Private Sub txtVoucherNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVoucherNumber.TextChanged
        Try
            Dim strquery

            strquery = "select LoadingPermitNumber,LoadingPermitDate,VehicleCode,MaterialCode, NetWeightBill from WeightBill where CompanyCode='" & frmParent.CoyCode & "' " & _
         "and AcctYear='" & frmParent.AcctYear & "' and LoadingPermitNumber like '" & Replace(txtVoucherNumber.Text, "'", "''") & "%" & "'"
            SearchWeightBill(strquery)

            If txtVoucherNumber.Text = "" Then
                SearchWeightBill(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        Try
            ' During Load, assigning the system date would otherwise run this query before the
            ' combos exist.
            If PageLoad = "Y" Then Exit Sub
            Dim strquery

            ' The picked day goes to AutoVoucherNo.ConvertDate in yyyy/MM/dd form. Its result is
            ' appended as-is, with no quotes added here, and compared for equality with
            ' LoadingPermitDate.
            strquery = "select LoadingPermitNumber,LoadingPermitDate,VehicleCode,MaterialCode, NetWeightBill from WeightBill where CompanyCode='" & frmParent.CoyCode & "' " & _
              "and AcctYear='" & frmParent.AcctYear & "' and LoadingPermitDate= " & AutoVoucherNo.ConvertDate(Format(dtpDate.Value, "yyyy/MM/dd")) & ""

            SearchWeightBill(strquery)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtTotalAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalAmount.TextChanged
        Try
            Dim strquery

            ' The net weight is matched by its leading characters, as with the voucher number, so
            ' "12" also matches larger values starting with those digits. Empty text restores the
            ' full list below.
            strquery = "select LoadingPermitNumber,LoadingPermitDate,VehicleCode,MaterialCode, NetWeightBill from WeightBill where CompanyCode='" & frmParent.CoyCode & "' " & _
          "and AcctYear='" & frmParent.AcctYear & "' and NetWeightBill like '" & Replace(txtTotalAmount.Text, "'", "''") & "%" & "'"
            SearchWeightBill(strquery)

            If txtTotalAmount.Text = "" Then
                SearchWeightBill(PublicStrquery)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmbCustomer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCustomer.SelectedIndexChanged
        Try
            If PageLoad = "Y" Then Exit Sub
            ' The value "" comes from the blank row added in Load. Choosing it shows every weight
            ' bill instead of filtering on an empty customer code.
            If cmbCustomer.SelectedValue = "" Then
                SearchWeightBill(PublicStrquery)
                Exit Sub
            End If
            ' CustomerCode in WeightBill is compared with the CustomerNo that backs the chosen
            ' combo entry.
            Dim strquery = "select LoadingPermitNumber,LoadingPermitDate,VehicleCode,MaterialCode, NetWeightBill from WeightBill where CompanyCode='" & frmParent.CoyCode & "' " & _
               "and AcctYear='" & frmParent.AcctYear & "' and CustomerCode='" & cmbCustomer.SelectedValue & "'"
            SearchWeightBill(strquery)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CmbMaterial_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbMaterial.SelectedIndexChanged
        Try
            If PageLoad = "Y" Then Exit Sub
            ' As with customers, the blank entry restores the full list. Otherwise rows are
            ' filtered on the ItemCode of the chosen stock item.
            If CmbMaterial.SelectedValue = "" Then
                SearchWeightBill(PublicStrquery)
                Exit Sub
            End If
            Dim strquery = "select LoadingPermitNumber,LoadingPermitDate,VehicleCode,MaterialCode, NetWeightBill from WeightBill where CompanyCode='" & frmParent.CoyCode & "' " & _
               "and AcctYear='" & frmParent.AcctYear & "' and MaterialCode='" & CmbMaterial.SelectedValue & "'"
            SearchWeightBill(strquery)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmbVehicle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVehicle.SelectedIndexChanged
        Try
            If PageLoad = "Y" Then Exit Sub
            ' As with customers, the blank entry restores the full list. Otherwise rows are
            ' filtered on the EntryCode of the chosen vehicle.
            If cmbVehicle.SelectedValue = "" Then
                SearchWeightBill(PublicStrquery)
                Exit Sub
            End If
            Dim strquery = "select LoadingPermitNumber,LoadingPermitDate,VehicleCode,MaterialCode, NetWeightBill from WeightBill where CompanyCode='" & frmParent.CoyCode & "' " & _
               "and AcctYear='" & frmParent.AcctYear & "' and VehicleCode='" & cmbVehicle.SelectedValue & "'"
            SearchWeightBill(strquery)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dgvWeightBill_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvWeightBill.CellContentClick

    End Sub

    ''' <summary>
    ''' The copied value comes from CurrentRow, not from the row under the mouse. Cells(0) is the
    ''' permit number placed in slot 0 by SearchWeightBill. With no current row, the form stays
    ''' open.
    ''' </summary>
    Private Sub dgvWeightBill_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvWeightBill.MouseDoubleClick
        If dgvWeightBill.CurrentRow Is Nothing Then Exit Sub
        frmGenerateWeightBill.txtLoadingPermitNumber.Text = dgvWeightBill.CurrentRow.Cells(0).Value

        Me.Close()


    End Sub

End Class
