' Prepares the stock item form when it opens. It applies shared styling and button images, sets
' the action mode from a parent flag, and gives four date pickers the parent's date format and
' starting values. It then fills the group, sub-group, brand and location combo boxes, with the
' location rows coming from a query filtered by company code. The AddItem value then decides
' whether the lookup button shows and whether the controls are cleared. Any exception stops the
' rest of the setup and is shown in a message box.
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmStockItem
    Inherits System.Windows.Forms.Form

#Region "Form Load"

    Private Sub frmStockItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            FormDesign.ButtonImages("Search", btnDisplay)
            FormDesign.ButtonImages("LookUp", btnLookup)


            Me.tbrButtons.ImageList = frmParent.ImageList1

            ' VarAction is reset first, so it becomes "ADD" only when the parent flag is exactly
            ' 1; any other value leaves it empty.
            VarAction = ""
            If frmParent.INVStocksItMgtDAT = 1 Then
                VarAction = "ADD"
            End If

            dtpStartDate.Format = DateTimePickerFormat.Custom
            dtpStartDate.CustomFormat = frmParent.Dateformat

            dtpEndDate.Format = DateTimePickerFormat.Custom
            dtpEndDate.CustomFormat = frmParent.Dateformat

            dtpManDate.Format = DateTimePickerFormat.Custom
            dtpManDate.CustomFormat = frmParent.Dateformat

            dtpExpDate.Format = DateTimePickerFormat.Custom
            dtpExpDate.CustomFormat = frmParent.Dateformat

            dtpStartDate.Value = frmParent.StartYearDate
            dtpEndDate.Value = frmParent.EndYearDate
            ' The label text is converted implicitly to a Date, so text that does not parse throws
            ' and jumps to the Catch, skipping all later setup.
            dtpManDate.Value = frmParent.lblSysDate.Text
            Dim dt As DateTime
            Dim future As DateTime

            dt = DateTime.Now
            ' The expiry default is ten years after the current machine time, not after the system
            ' date label used above.
            future = dt.AddYears(10)

            dtpExpDate.Value = future

            lblBulkRetFactor.Visible = False
            lblBulkRetFactor2.Visible = False

            ' Locations
            Dim SQLs As Object = " 01select * from Entries where CompanyCode='" & Replace(frmParent.CoyCode & "", "'", "''") & "' " & _
                        "and EntryType='Stock Locations' order by Description asc"
            Dim Ds1 As DataSet = Nothing

            DBCONN.LoadDataset(SQLs, Ds1, "", "M")
            ' Stock Item Group
            LoadDataSets.StockItemGroup("Load")
            LoadDataSets.StockItemSubGroup("Load")
            LoadDataSets.StockItemBrand("Load")

            cmbItemGroup.DataSource = frmParent.StocItemGroupDS.Tables(0)
            cmbItemGroup.DisplayMember = "Description"
            cmbItemGroup.ValueMember = "EntryCode"

            ' Stock Item Sub Group
            cmbItemSubGroup.DataSource = frmParent.StocItemSubGroupDS.Tables(0)
            cmbItemSubGroup.DisplayMember = "Description"
            cmbItemSubGroup.ValueMember = "EntryCode"

            ' Stock Item Brand
            cmbBrand.DataSource = frmParent.StocItemBrandDS.Tables(0)
            cmbBrand.DisplayMember = "Description"
            cmbBrand.ValueMember = "EntryCode"

            ' Locations
            cmbLocations.DataSource = Ds1.Tables(0)
            cmbLocations.DisplayMember = "Description"
            cmbLocations.ValueMember = "EntryCode"

            ' Opening Loc
            cmbOpeningLocation.DataSource = Ds1.Tables(0)
            cmbOpeningLocation.DisplayMember = "Description"
            cmbOpeningLocation.ValueMember = "EntryCode"

            ' An empty string matches no EntryCode, so these combos start with no item chosen
            ' instead of showing the first row.
            cmbItemGroup.SelectedValue = ""
            cmbItemSubGroup.SelectedValue = ""
            cmbBrand.SelectedValue = ""
            cmbLocations.SelectedValue = ""
            ' Defaults to the first location. With no stock locations, the opening location is
            ' left unset.
            If Ds1.Tables(0).Rows.Count > 0 Then
                cmbOpeningLocation.SelectedValue = Ds1.Tables(0).Rows(0)("EntryCode")
            End If

            ' Only "Y" hides the lookup and clears the controls; any other value, including empty,
            ' leaves the lookup visible.
            If AddItem = "Y" Then
                btnLookup.Visible = False
                ClearControls()
            Else
                btnLookup.Visible = True
            End If

        Catch ex As Exception

            ' The form still opens, keeping whatever was set before the failure.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)

        End Try

    End Sub

#End Region

End Class
