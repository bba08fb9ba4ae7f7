' Shows a lookup list of the current company's non-heading GL accounts and lets the user narrow it
' by code or name prefix. Load builds a base query, kept in PublicStrquery, and every filter path
' funnels into SearchGLAccount, which refills the ListView from frmParent.display over the shared
' frmParent.Conn. The radio buttons switch each filter box on or off. Double-clicking a row hands
' its account code back to frmGLAccounts and closes the lookup.
Imports System.Data.OleDb
Public Class frmGLAccountsLK

    Dim li As ListViewItem
    Public PublicStrquery
    Private Sub frmGLAccountsLK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            radAccountCode.Checked = False
            radAcctName.Checked = False

            frmParent.DBIndex = 2
            Cx()

            ' Quotes in the company code are doubled so it can sit inside the SQL literal. The
            ' query is kept so the full list can be reloaded whenever a filter box is cleared.
            PublicStrquery = "select AcctCode,AcctName from GLAccounts where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' " & _
                            "and AccountHead='N' order by AcctName ASC"
            Call SearchGLAccount(PublicStrquery)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtAcctCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAcctCode.TextChanged
        Try
            Dim strquery
            ' This is a prefix match: typing 10 yields AcctCode like '10%', so codes 100 and 1050
            ' both show.
            strquery = "select AcctCode,AcctName from GLAccounts where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' " & _
                        "and AccountHead='N' and AcctCode like '" & txtAcctCode.Text.Replace("'", "''") & "%" & "'"
            Call SearchGLAccount(strquery)
            ' When the box is emptied, the list falls back to the full list stored at load.
            If txtAcctCode.Text = "" Then
                Call SearchGLAccount(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the shared connection, lets DBSelect run the query, then clears the list and refills
    ''' it row by row. The Finally closes the connection even when reading fails, and the exception
    ''' still reaches the caller's Catch.
    ''' </summary>
    Private Sub SearchGLAccount(ByVal Strquery)
        frmParent.Conn.Open()
        Try
        DBSelect(Strquery)
        lvwGLAccount.Items.Clear()
        While frmParent.display.Read
            li = lvwGLAccount.Items.Add(frmParent.display("AcctCode"))
            li.SubItems.Add(frmParent.display("AcctName"))

        End While
        Finally
        frmParent.Conn.Close()
        End Try

        AlternateListView(lvwGLAccount)
    End Sub

    Private Sub txtAcctName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAcctName.TextChanged
        Try
            Dim strquery
            strquery = "select AcctCode,AcctName from GLAccounts where CompanyCode='" & Replace(frmParent.CoyCode, "'", "''") & "' and AccountHead='N' " & _
                        "and AcctName like '" & txtAcctName.Text.Replace("'", "''") & "%" & "' order by AcctName ASC"
            Call SearchGLAccount(strquery)
            If txtAcctName.Text = "" Then
                Call SearchGLAccount(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub radAccountCode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAccountCode.CheckedChanged
        If radAccountCode.Checked = True Then
            txtAcctCode.Enabled = True
        Else
            txtAcctCode.Enabled = False
            ' Clearing the text raises TextChanged, which reloads the unfiltered list.
            txtAcctCode.Text = ""
        End If
    End Sub

    Private Sub radAcctName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAcctName.CheckedChanged
        If radAcctName.Checked = True Then
            txtAcctName.Enabled = True
        Else
            txtAcctName.Enabled = False
            txtAcctName.Text = ""
        End If
    End Sub

    Private Sub lvwGLAccount_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwGLAccount.MouseDoubleClick

        ' The first column holds the account code, so that is the value passed back to
        ' frmGLAccounts.
        frmGLAccounts.txtAcctCode.Text = Me.lvwGLAccount.FocusedItem.Text
        Me.Close()

    End Sub

    Private Sub lvwGLAccount_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwGLAccount.SelectedIndexChanged
    End Sub
End Class
