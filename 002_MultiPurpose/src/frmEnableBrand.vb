' Lets each user of the current company be given one item brand, and saves those choices. On load,
' one batched query fills ds with the company's users, its 'Item Brand' entries and its existing
' BandRestrict rows. The grid shows one row per user, with a brand combo column bound to the
' second table. Saving replaces every BandRestrict row for the company with the grid's contents
' and writes an audit record, using two transactions committed together.
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.OleDb


Public Class frmEnableBrand

    Dim i As Integer
    Public ds As DataSet
    Dim dr As DataRow

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal; Convert.ToString
    ''' turns Nothing into an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    Private Sub frmEnableBrand_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True

            Dim strsql As Object
            strsql = " 01select * from users where CompanyCode='" & SqlText(frmParent.CoyCode) & "' order by UserId; " & _
                    "01select * from Entries where CompanyCode='" & SqlText(frmParent.CoyCode) & "' and EntryType='Item Brand' order by Description asc; " & _
                    "03select * from BandRestrict where CompanyCode='" & SqlText(frmParent.CoyCode) & "'"
            ' Table indexes 0, 1 and 2 used below follow the order of the three statements in
            ' strsql.
            ds = Nothing : DBCONN.LoadDataset(strsql, ds, "", "M")

            ' This blank row exists only in memory, so the combo can show an empty value for users
            ' who have no saved brand.
            dr = ds.Tables(1).Rows.Add
            dr("EntryCode") = ""
            dr("Description") = ""

            clmBrand.DataSource = ds.Tables(1)
            clmBrand.DisplayMember = "Description"
            clmBrand.ValueMember = "EntryCode"

            ' Runs after the combo is bound, so the brand codes it writes into clmBrand cells
            ' match ValueMember entries.
            LoadGrid()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub LoadGrid()
        ' Builds one row per user with an empty brand first, then fills in brands from the
        ' restriction table.
        dgvBrand.Rows.Clear()
        For i = 0 To ds.Tables(0).Rows.Count - 1
            dr = ds.Tables(0).Rows(i)
            dgvBrand.Rows.Add(dr("UserId"), "")
        Next

        Dim drAc() As DataRow = Nothing
        For i = 0 To dgvBrand.Rows.Count - 1
            ' If several restrictions match a user, only the first brand is used; users with no
            ' match keep the empty value.
            drAc = ds.Tables(2).Select("UserId='" & SqlText(dgvBrand.Rows(i).Cells("clmUsers").Value) & "'")
            If drAc.GetUpperBound(0) >= 0 Then
                dgvBrand.Rows(i).Cells("clmBrand").Value = drAc(0)("ItemBrand")
            End If
        Next

    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim AutoNo = "N"
        AutoVoucherNo.CommitGridEdit(Me)

        Select Case True
            Case e.Button Is tbrSave
                Try
                    ' Both the stock-post and the audit transaction are opened before any query
                    ' runs, and each is committed only after all statements succeed.
                    frmParent.DBIndex = 3 'stockpost
                    DBCONN.StockPostCx()
                    frmParent.StockPostConn.Open()
                    frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
                    DBCONN.DBStockPostTransactions()

                    frmParent.DBIndex = 1 'audit
                    DBCONN.AudCx()
                    frmParent.AudConn.Open()
                    frmParent.AudTx = frmParent.AudConn.BeginTransaction
                    DBCONN.DBAudTransactions()


                    ' Deletes all of the company's rows, then inserts one per grid row, including
                    ' rows with an empty brand; the values are positional: company, user, brand.
                    DBCONN.DBStockPostTransQuery("delete from BandRestrict where CompanyCode='" & SqlText(frmParent.CoyCode) & "'")
                    For i = 0 To dgvBrand.Rows.Count - 1
                        DBCONN.DBStockPostTransQuery("insert into BandRestrict values('" & SqlText(frmParent.CoyCode) & "', " & _
                                                    "'" & SqlText(dgvBrand.Rows(i).Cells("clmUsers").Value) & "','" & _
                                                    SqlText(dgvBrand.Rows(i).Cells("clmBrand").Value) & "')")
                    Next

                    '//==================== Audit Tran ====================\\

                    Dim azMode = "", azStr = ""
                    azMode = "Updated Brand Restriction"
                    For i = 0 To dgvBrand.Rows.Count - 1
                        ' Example: user A with brand X and user B with none give "User ID
                        ' =A/Brand=XUser ID =B/Brand=".
                        azStr = azStr & "User ID =" & dgvBrand.Rows(i).Cells("clmUsers").Value & "/Brand=" & dgvBrand.Rows(i).Cells("clmBrand").Value
                    Next
                    AutoVoucherNo.AuditTransaction("Brand Restriction", azMode, azStr)

                    '//====================================================\\

                    frmParent.StockTx.Commit()
                    frmParent.AudTx.Commit()

                    frmParent.StockPostConn.Close()
                    frmParent.AudConn.Close()

                    MsgBox("Brand Restriction updated successfully", MsgBoxStyle.Information, Me.Text)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
                    ' Rollback is wrapped in its own Try, so a rollback error is reported in a
                    ' message box and does not leave the handler.
                    Try
                        frmParent.StockTx.Rollback()
                        frmParent.AudTx.Rollback()
                    Catch exx As Exception
                        MsgBox(exx.Message, MsgBoxStyle.Information, Me.Text)
                    End Try
                End Try

            Case e.Button Is tbrClose
                Me.Close()

        End Select

    End Sub
End Class
