''' <summary>
''' Chooses the colour theme (frmParent.SystemTemplate) that FormDesign paints forms with. The
''' choice is kept in DBSettings.SystemTheme of logs\DBSystem.mdb, which frmParent reads at start.
''' </summary>
Public Class frmThemes

    Private Sub frmThemes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            cmbTheme.SelectedItem = frmParent.SystemTemplate & ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Try
            If cmbTheme.SelectedItem & "" = "" Then MsgBox("Please select a theme", MsgBoxStyle.Information, Me.Text) : Exit Sub
            Dim data As New OleDb.OleDbConnection(frmParent.SystemQueryString)
            data.Open()
            Try
                Dim cmd As New OleDb.OleDbCommand("update DBSettings set SystemTheme=?", data)
                cmd.Parameters.AddWithValue("@SystemTheme", cmbTheme.SelectedItem & "")
                cmd.ExecuteNonQuery()
            Finally
                data.Close()
            End Try
            frmParent.SystemTemplate = cmbTheme.SelectedItem & ""
            ' Open windows take the new colours at once, but the main window, which FormDesign
            ' never styled, keeps its own; the rest get them when they open.
            For Each f As Form In Application.OpenForms
                If f IsNot frmParent Then FormDesign.ControlProperties(f)
                f.Invalidate(True)
            Next
            MsgBox("Theme Changed Successfully", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
End Class
