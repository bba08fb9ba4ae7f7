''' <summary>
''' Fixed-asset module menu: on load it warns and closes if no base currency is set, then reads the
''' depreciation start and method settings into shared fields on frmParent. Each menu handler opens
''' its child form only when the matching permission value on frmParent is exactly 1, and makes this
''' menu that form's owner. Database access goes through the connection and reader held on
''' frmParent, and LoadParameters opens and closes that connection itself.
''' </summary>
Public Class frmFAMenu

    Private Sub frmFAMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True

            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("There is no Base Currency set for this System, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                Me.Close()
            End If

            LoadParameters()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
        End Try
        
    End Sub

    Public Sub LoadParameters()
        ' DBIndex is set to 1 before Cx() runs and the shared connection is opened.
        frmParent.DBIndex = 1
        Cx()
        frmParent.Conn.Open()
        Try
        ' Single quotes in the company code are doubled so they cannot end the SQL string literal.
        ' Only the two FA depreciation settings for this company are requested.
        DBSelect("select * from SystemParameters where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' " & _
                  "and ModuleName='FA' and (FieldName='DepreciationStarts' or FieldName='DepreciationMethod')")

        ' A setting with no row leaves its frmParent field unchanged. If a field name appears
        ' twice, the last row read wins.
        Do While frmParent.display.Read = True
            If frmParent.display("FieldName") = "DepreciationStarts" Then
                frmParent.DepreciationStarts = frmParent.display("ParamValue")
            End If

            If frmParent.display("FieldName") = "DepreciationMethod" Then
                frmParent.DepreciationMethod = frmParent.display("ParamValue")
            End If
        Loop
        Finally
            ' Runs even when the query or the reading fails, so the shared connection is not left
            ' open for the next caller.
            frmParent.Conn.Close()
        End Try
    End Sub
    Private Sub mnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnClose.Click
        Me.Close()
    End Sub

    Private Sub mnAssetMgt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnAssetMgt.Click
        ' Same check as in the other menu handlers: any value other than 1 denies access, and the
        ' form is not opened.
        If frmParent.FAFixedAssetAssetMgt <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Permission Denied")
            Exit Sub
        End If
        frmAssetMgt.Owner = Me
        frmAssetMgt.Show()
    End Sub

    Private Sub mnAssetClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnAssetClass.Click
        If frmParent.FAStFAClassMgt <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Permission Denied")
            Exit Sub
        End If
        frmAssetClass.Owner = Me
        frmAssetClass.Show()
    End Sub

    Private Sub mnParameters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnParameters.Click
        If frmParent.FAStParam <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Permission Denied")
            Exit Sub
        End If
        ' Closing first means the next reference creates a fresh default instance, so its Load
        ' runs again after ModuleName is set to FA and the title is changed.
        frmSystemParameters.Close()
        frmParent.ModuleName = "FA"
        frmSystemParameters.Text = "Fixed Asset Parameters Settings"
        frmSystemParameters.Owner = Me
        frmSystemParameters.Show()
    End Sub

    Private Sub mnAssetComp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnAssetComp.Click
        If frmParent.FAFixedAssetAssetComponent <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Permission Denied")
            Exit Sub
        End If
        frmAssetComponent.Owner = Me
        frmAssetComponent.Show()
    End Sub

    Private Sub mnDepreciationSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnDepreciationSchedule.Click
        If frmParent.FARptDepSchedule <> 1 Then
            MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Permission Denied")
            Exit Sub
        End If
        ' Owning the schedule form to this menu keeps it above the menu.
        frmFADepSchedule.Owner = Me
        frmFADepSchedule.Show()
    End Sub

    Private Sub mAssetDisposal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mAssetDisposal.Click

    End Sub

    Private Sub mnAssetRevaluation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnAssetRevaluation.Click

    End Sub

    Private Sub mnFASummaryList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnFASummaryList.Click

    End Sub


End Class
