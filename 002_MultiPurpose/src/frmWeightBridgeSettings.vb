''' <summary>
''' The weight bridge settings frmGenerateWeightBill reads ("Settings >> Weight Bridge Settings"):
''' the stock location the materials leave from and the item group that holds the materials, one
''' WeightBridgeSettings row per company (system database 1).
''' </summary>
Public Class frmWeightBridgeSettings

    Private Sub frmWeightBridgeSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            ' The frmParent datasets are filled first, because the combos bind to their first
            ' tables just below.
            LoadDataSets.StockLocation("Load", "Y")
            LoadDataSets.StockItemGroup("Load")
            cmbLocation.DataSource = frmParent.StockLocationDs.Tables(0)
            cmbLocation.DisplayMember = "Description"
            cmbLocation.ValueMember = "EntryCode"
            cmbMaterialGroup.DataSource = frmParent.StocItemGroupDS.Tables(0)
            cmbMaterialGroup.DisplayMember = "Description"
            cmbMaterialGroup.ValueMember = "EntryCode"
            ' An empty SelectedValue leaves both combos unselected unless an item has an empty
            ' code, which is what the user sees when the company has no settings row yet.
            cmbLocation.SelectedValue = ""
            cmbMaterialGroup.SelectedValue = ""

            Dim Conn As Object = NewConnection(1)
            Conn.Open()
            ' Only the first row is used; with none, the combos stay unselected.
            Dim Rows As DataTable = ParamTable(Conn, "select StockLocation,MaterialGroup from WeightBridgeSettings where CompanyCode=?", frmParent.CoyCode & "")
            Conn.Close()
            If Rows.Rows.Count > 0 Then
                cmbLocation.SelectedValue = Rows.Rows(0)("StockLocation") & ""
                cmbMaterialGroup.SelectedValue = Rows.Rows(0)("MaterialGroup") & ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub cmbMaterialGroup_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMaterialGroup.SelectionChangeCommitted
        ' The "New" item starts a quick add of a stock item group, passing the entries-definition
        ' DAT right; any message AutoAddCodes returns in Msg is shown.
        If cmbMaterialGroup.SelectedValue & "" = "New" Then
            Dim Msg = ""
            AutoAddCodes.StocItemGroup(cmbMaterialGroup, Msg, frmParent.WeightBridgeSettingsEntDefDAT)
            If Msg <> "" Then MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim Location As String = cmbLocation.SelectedValue & ""
        Dim MaterialGroup As String = cmbMaterialGroup.SelectedValue & ""
        ' "New" is the add-entry item rather than a real code, so it counts as no selection.
        If Location = "" Or Location = "New" Then MsgBox("Stock Location must be selected", MsgBoxStyle.Information, Me.Text) : Exit Sub
        If MaterialGroup = "" Or MaterialGroup = "New" Then MsgBox("Material Group must be selected", MsgBoxStyle.Information, Me.Text) : Exit Sub
        Try
            ' The audit connection and transaction are opened before the settings transaction and
            ' committed after it.
            frmParent.DBIndex = 1
            AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBAudTransactions()
            Dim Conn As Object = NewConnection(1)
            Conn.Open()
            Dim Tx As Object = Conn.BeginTransaction
            Try
                ' Delete then insert keeps one row per company. Both run in Tx, so when the insert
                ' fails, the rollback restores the old row.
                NewCommand("delete from WeightBridgeSettings where CompanyCode=?", Conn, Tx, frmParent.CoyCode & "").ExecuteNonQuery()
                NewCommand("insert into WeightBridgeSettings(CompanyCode,StockLocation,MaterialGroup) values(?,?,?)", Conn, Tx, _
                           frmParent.CoyCode & "", Location, MaterialGroup).ExecuteNonQuery()
                ' The audit details record both codes as saved, for example
                ' "StockLocation=L1/MaterialGroup=G1".
                AuditTransaction("Weight Bridge Settings", "Updated Weight Bridge Settings", "StockLocation=" & Location & "/MaterialGroup=" & MaterialGroup)
                Tx.Commit()
                frmParent.AudTx.Commit()
            Catch
                Tx.Rollback()
                frmParent.AudTx.Rollback()
                ' Rethrowing sends the error to the outer Catch after the rollback, so the success
                ' message is skipped and the form stays open.
                Throw
            Finally
                Conn.Close()
                frmParent.AudConn.Close()
            End Try
            MsgBox("Weight Bridge Settings Updated Successfully", MsgBoxStyle.Information, Me.Text)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
End Class
