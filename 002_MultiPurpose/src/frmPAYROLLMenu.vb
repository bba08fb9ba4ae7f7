''' <summary>
''' Serves as the Payroll/HR menu: on load it applies shared form settings, then runs a test query
''' against the Staff table over the connection held on frmParent, and calls DBPayroll when that
''' test throws. Each menu item checks its own permission flag on frmParent, then closes and
''' recreates the target form's default instance. It passes that form its inputs, makes this menu
''' the owner and shows it without blocking. The paysheet and payslip items share one form and one
''' flag, told apart by TransSource.
''' </summary>
Public Class frmPAYROLLMenu

    Private Sub frmPAYROLLMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call formProperties(Me)
            Me.DoubleBuffered = True
            Try
                'Check Table Structure
                frmParent.DBIndex = 4
                ' Any exception from opening the connection, running the query or closing the
                ' reader jumps to the inner Catch, so a missing or unreadable Staff table leads to
                ' DBPayroll rather than to a message.
                Call Cx()
                frmParent.Conn.Open()
                Call DBSelect("select * from Staff")
                ' Only the query's success matters; the reader and connection are closed either way,
                ' so no open read is left on the database.
                frmParent.display.Close()
                frmParent.Conn.Close()
            Catch ex As Exception
                'Create a new table strucuture
                Call DBPayroll()
            End Try
        Catch ex As Exception
            ' Only errors outside that test reach here, including any thrown by formProperties or
            ' by DBPayroll itself, and they are shown in a message while the form still loads.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub mnEntriesDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnEntriesDef.Click
        ' A form opens only when its flag is exactly 1; any other value, such as 0, shows the same
        ' Permission Denied message.
        If frmParent.PAYStEntDef <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            ' Closing first shuts any copy already open. A closed default form instance is
            ' disposed, so the next reference gets a new one, and the settings below apply to a
            ' fresh form.
            frmEntriesDefinition.Close()
            frmEntriesDefinition.TransSource = "PAYROLL"
            ' Three further PAYStEntDef flags are copied from frmParent before Show, so the form
            ' holds the values current at the moment it is opened.
            frmEntriesDefinition.EntriesENQ = frmParent.PAYStEntDefENQ
            frmEntriesDefinition.EntriesDAT = frmParent.PAYStEntDefDAT
            frmEntriesDefinition.EntriesMOD = frmParent.PAYStEntDefMOD
            ' An owned form stays in front of this menu and is minimized and closed along with it.
            frmEntriesDefinition.Owner = Me
            frmEntriesDefinition.Show()
        End If
    End Sub

    Private Sub mnParameters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnParameters.Click
        If frmParent.PAYStParam <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmSystemParameters.Close()
            ' ModuleName is set on the shared frmParent, not on the parameters form, and must be
            ' assigned before Show.
            frmParent.ModuleName = "PAYROLL"
            frmSystemParameters.Text = "PAYROLL / HR Parameter Settings"
            frmSystemParameters.Owner = Me
            frmSystemParameters.Show()
        End If
    End Sub

    Private Sub mnClosePOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnClosePOS.Click
        ' Forms opened from this menu have it as Owner, so they close with it.
        Me.Close()
    End Sub

    Private Sub mnStaffMgt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnStaffMgt.Click
        If frmParent.PAYPayrollStaffMgt <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmStaffMgt.Close()
            frmStaffMgt.Owner = Me
            frmStaffMgt.Show()
        End If
    End Sub

    Private Sub mmPayrollItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mmPayrollItems.Click
        If frmParent.PAYPayrollPayItem <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmPayrollItem.Close()
            ' AddItem is reset to "N" on every open, because each open starts from a new instance;
            ' the salary level item does the same.
            frmPayrollItem.AddItem = "N"
            frmPayrollItem.Owner = Me
            frmPayrollItem.Show()
        End If
    End Sub

    Private Sub mnSalaryLevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnSalaryLevel.Click
        If frmParent.PAYPayrollSpriviRix <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmSalaryLevel.Close()
            frmSalaryLevel.AddItem = "N"
            frmSalaryLevel.Owner = Me
            frmSalaryLevel.Show()
        End If
    End Sub

    Private Sub mnMonthPayDeduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnMonthPayDeduct.Click
        If frmParent.PAYPayrollMonthPayDeduct <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmMonthlyPayment.Close()
            frmMonthlyPayment.Owner = Me
            frmMonthlyPayment.Show()
        End If
    End Sub

    Private Sub mnProcMonthSalary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnProcMonthSalary.Click
        If frmParent.PAYProcProcessMonthSal <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmPayProcess.Close()
            frmPayProcess.Owner = Me
            frmPayProcess.Show()
        End If
    End Sub

    Private Sub mnRepostGL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnRepostGL.Click

    End Sub

    Private Sub mnEndOfYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnEndOfYear.Click
        If frmParent.PAYProcEndOfYear <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmNewYearWizard.Close()
            frmNewYearWizard.Owner = Me
            frmNewYearWizard.Show()
        End If
    End Sub

    Private Sub mnPaySheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnPaySheet.Click
        If frmParent.PAYRptPaySheet <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmPaySheet.Close()
            frmPaySheet.Owner = Me
            frmPaySheet.Text = "Display / Print Staff Paysheet"
            frmPaySheet.TransSource = "PaySheet"
            frmPaySheet.Show()
        End If
    End Sub

    Private Sub mnPaySlips_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnPaySlips.Click
        ' Payslips check the same PAYRptPaySheet flag as the paysheet and reuse frmPaySheet with a
        ' different title and TransSource. Switching between the two items closes the one already
        ' open.
        If frmParent.PAYRptPaySheet <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
        Else
            frmPaySheet.Close()
            frmPaySheet.Owner = Me
            frmPaySheet.Text = "Display / Print Staff PaySlip"
            frmPaySheet.TransSource = "PaySlip"
            frmPaySheet.Show()
        End If
    End Sub
End Class
