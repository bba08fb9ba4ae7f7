''' <summary>
''' Registers a vehicle that frmGenerateWeightBill does not know: an Entries row of type 'Vehicle'
''' (system database 1) whose ExtraInfo1 is the empty vehicle's weight, which the weight bill takes
''' as its initial weight. Opened as a dialog when the typed vehicle is not in frmParent.VehicleDs.
''' </summary>
Public Class frmVehicle

    ''' <summary>
    ''' Registration is only reached from the weight bill, so the dialog reads and writes that
    ''' form's fields directly.
    ''' </summary>
    Private Sub frmVehicle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            ' The number typed on the weight bill is filled in, so the user only has to add the
            ' weight.
            txtCode.Text = frmGenerateWeightBill.txtVehicle.Text
            txtDesc.Text = ""
            txtWeight.Text = "0"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Only users whose weight-bridge setting flag is 1 may add vehicles.
            If frmParent.WeightBridgeSettingsEntDefDAT <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If
            If Trim(txtCode.Text) = "" Then MsgBox("Vehicle Number cannot be blank", MsgBoxStyle.Information, Me.Text) : Exit Sub
            ' IsNumeric allows decimals, which CInt rounds. "0.4" becomes 0 and is rejected, and
            ' "12.6" is stored as 13.
            If Not IsNumeric(txtWeight.Text) OrElse CInt(txtWeight.Text) <= 0 Then
                MsgBox("Vehicle Weight must be a number greater than zero", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            Dim Description As String = Trim(txtDesc.Text)
            ' A blank description falls back to the vehicle number.
            If Description = "" Then Description = Trim(txtCode.Text)

            Dim Conn As Object = NewConnection(1)
            Conn.Open()
            Try
                ' Vehicle numbers are unique per company within the Entries rows of type Vehicle.
                If ParamTable(Conn, "select EntryCode from Entries where CompanyCode=? and EntryType=? and EntryCode=?", _
                              frmParent.CoyCode & "", "Vehicle", Trim(txtCode.Text)).Rows.Count > 0 Then
                    MsgBox("Vehicle Number-> " & Trim(txtCode.Text) & " already exists", MsgBoxStyle.Information, Me.Text)
                    ' Leaving the Sub here still runs the Finally block, so the connection is
                    ' closed.
                    Exit Sub
                End If
                ' ExtraInfo1 holds the rounded weight as text. ExtraInfo2 and ExtraInfo3 are
                ' stored empty.
                NewCommand("insert into Entries(CompanyCode,EntryType,EntryCode,Description,ExtraInfo1,ExtraInfo2,ExtraInfo3) values(?,?,?,?,?,?,?)", Conn, Nothing, _
                           frmParent.CoyCode & "", "Vehicle", Trim(txtCode.Text), Description, CStr(CInt(txtWeight.Text)), "", "").ExecuteNonQuery()
            Finally
                Conn.Close()
            End Try

            ' The vehicle list is reloaded so the new vehicle is found the next time a weight bill
            ' looks it up.
            LoadDataSets.Vehicle("Load", "Y")
            frmGenerateWeightBill.txtVehicle.Text = Trim(txtCode.Text)
            ' The same rounded weight that was saved becomes the weight bill's initial weight.
            frmGenerateWeightBill.txtInitialWeight.Text = CInt(txtWeight.Text)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
End Class
