Partial Public Class frmParent

    ''' <summary>
    ''' Opens the weight bridge menu, like the other module pictures: the WeightBridge flag must be
    ''' 1 and accounting periods must be set.
    ''' </summary>
    Private Sub PicWeightBridge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicWeightBridge.Click
        Try
            If WeightBridge <> 1 Then
                MsgBox("User not allowed to perform this operation", 64, "Permission Denied")
                Exit Sub
            End If
            Dim ErrorInd As Object = ""
            TestAccountYear(ErrorInd, "Weight Bridge Module")
            If ErrorInd = "Y" Then Exit Sub
            frmWeightBridgeMenu.Owner = Me
            frmWeightBridgeMenu.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
