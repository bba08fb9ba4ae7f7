''' <summary>
''' Shows a small notification window that stays out of the taskbar and, on load, places itself in
''' the bottom-right corner of the screen's working area.
''' </summary>
Public Class frmNotification
    Public dt As DataTable

    Private Sub frmNotification_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ShowInTaskbar = False

        ' set form position underneath of taskbar
        Me.Left = System.Windows.Forms.SystemInformation.WorkingArea.Size.Width - Me.Size.Width 'Right bottom
        ' Subtracting the form's own width and height from the working area's size lines the
        ' form's bottom-right corner up with the working area's bottom-right corner.
        Me.Top = System.Windows.Forms.SystemInformation.WorkingArea.Size.Height - Me.Size.Height ' Right bottom

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    End Sub

    Private Sub frmNotification_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    End Sub

End Class
