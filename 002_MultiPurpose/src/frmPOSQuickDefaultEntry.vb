''' <summary>
''' Edits the quick-sale defaults the sales windows start with (QuickPOS rows Customer, Locations,
''' Description, CustAddress and PaymentMode) and this machine's default location (logs/dloc.txt).
''' </summary>
Public Class frmPOSQuickDefaultEntry

    ''' <summary>
    ''' Loads both combo lists before reading the saved rows, because setting SelectedValue only
    ''' finds a match once DataSource is bound.
    ''' </summary>
    Private Sub frmPOSQuickDefaultEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            LoadDataSets.StockLocation("Load", "Y")
            LoadDataSets.POSPaymentMode()
            ' The filter drops the "New" placeholder entry, so it can never be chosen or saved as
            ' a default location.
            cmbLocation.DataSource = New DataView(frmParent.StockLocationDs.Tables(0), "EntryCode<>'New'", "Description", DataViewRowState.CurrentRows)
            cmbLocation.DisplayMember = "Description"
            cmbLocation.ValueMember = "EntryCode"
            cmbPaymentMode.DataSource = frmParent.POSPaymentModeDS.Tables(0)
            cmbPaymentMode.DisplayMember = "Description"
            cmbPaymentMode.ValueMember = "EntryCode"
            For Each r As DataRow In POSSales.SelectTable(3, "select * from QuickPOS where CompanyCode=?", frmParent.CoyCode & "").Rows
                ' Column 1 holds the setting name and column 2 its value; names not matched here
                ' are ignored, and a missing row leaves its control at its initial state.
                Select Case r(1) & ""
                    Case "Customer" : txtCustomer.Text = r(2) & ""
                    Case "Locations" : cmbLocation.SelectedValue = r(2) & ""
                    Case "Description" : txtDescription.Text = r(2) & ""
                    Case "CustAddress" : txtCustAddress.Text = r(2) & ""
                    Case "PaymentMode" : cmbPaymentMode.SelectedValue = r(2) & ""
                End Select
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' An empty walk-in customer name stops the save before anything is deleted.
            If txtCustomer.Text = "" Then MsgBox("Walk-in Customer Name cannot be blank", MsgBoxStyle.Information, Me.Text) : Exit Sub
            Dim Values As New List(Of String())
            Values.Add(New String() {"Customer", txtCustomer.Text})
            Values.Add(New String() {"Locations", cmbLocation.SelectedValue & ""})
            Values.Add(New String() {"Description", txtDescription.Text})
            Values.Add(New String() {"CustAddress", txtCustAddress.Text})
            Values.Add(New String() {"PaymentMode", cmbPaymentMode.SelectedValue & ""})
            ' Rows are rewritten in the column order frmPOSMenu seeds them with.
            POSSales.ExecuteSql(3, "delete from QuickPOS where CompanyCode=?", frmParent.CoyCode & "")
            For Each v As String() In Values
                ' Parameters are positional: company code, setting name, then value.
                POSSales.ExecuteSql(3, "insert into QuickPOS values(?,?,?)", frmParent.CoyCode & "", v(0), v(1))
            Next
            ' CreateDirectory does nothing if the folder exists; WriteAllText below would fail if
            ' it were missing.
            System.IO.Directory.CreateDirectory(Application.StartupPath & "/logs")
            ' Overwrites the file with the location code alone, or with an empty string when no
            ' location is selected.
            System.IO.File.WriteAllText(Application.StartupPath & "/logs/dloc.txt", cmbLocation.SelectedValue & "")
            MsgBox("Quick POS defaults saved", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
