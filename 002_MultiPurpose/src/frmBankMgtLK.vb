''' <summary>
''' Lookup dialog that lists the current company's banks in a ListView, narrows the list as the user
''' types a bank code or name prefix, and sends a double-clicked code back to
''' frmBankMgt.txtBankCode. On load it sets frmParent.DBIndex, calls DBCONN.Cx and fills the list
''' with every company bank sorted by name. Each edit to a filter box builds a new LIKE query and
''' passes it to SearchBank, which opens frmParent.Conn, reads rows from frmParent.display, closes
''' the connection and shades alternate rows. Each radio button enables its own filter box, and
''' clearing that box when the button is unchecked triggers a reload.
''' </summary>
Public Class frmBankMgtLK
    Private li As ListViewItem
    Public PublicStrquery

    Private Sub frmBankMgtLK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            Me.radBankCode.Checked = False
            Me.radBankName.Checked = False
            frmParent.DBIndex = 2
            DBCONN.Cx()
            ' Kept in a field so either filter box can restore the full list when it is emptied.
            PublicStrquery = "select BankCode,BankName from GLBanks where CompanyCode='" & frmParent.CoyCode & "' order by BankName ASC"
            SearchBank(PublicStrquery)
        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub BankCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankCode.TextChanged
        Try
            ' Quotes are doubled so a name like O'Neil stays inside the literal, and the trailing
            ' % makes a prefix match: typing "AB" gives LIKE 'AB%', which matches "AB01".
            Dim ls As Object = "select BankCode,BankName from GLBanks where CompanyCode='" & frmParent.CoyCode & "' " & _
                                "and BankCode like '" & Replace(Me.BankCode.Text, "'", "''") & "%" & "'"

            SearchBank(ls)

            ' An empty box gives LIKE '%', so this second call reruns the stored full query and
            ' puts the list back in name order.
            If Me.BankCode.Text = "" Then
                SearchBank(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SearchBank(ByVal Strquery)
        frmParent.Conn.Open()
        Try
            DBCONN.DBSelect(Strquery)
            ' The list is cleared only after DBSelect returns, so a failed query leaves the
            ' previous rows on screen.
            lvwBankMgt.Items.Clear()
            Do While frmParent.display.Read
                li = Me.lvwBankMgt.Items.Add(frmParent.display.Item("BankCode"))
                li.SubItems.Add(frmParent.display.item("BankName"))
            Loop
        Finally
            ' The connection is closed even when reading throws; the exception then reaches the
            ' caller's Catch, and recolouring is skipped.
            frmParent.Conn.Close()
        End Try
        AlternateGridColour()
    End Sub

    Private Sub AlternateGridColour()
        Dim item As ListViewItem
        For Each item In lvwBankMgt.Items
            ' Even indices stay transparent and odd ones turn light gray, so rows 0 and 2 are
            ' plain and row 1 is shaded.
            If item.Index Mod 2 = 0 Then
                item.BackColor = Color.Transparent
            Else
                item.BackColor = Color.LightGray
            End If
        Next
    End Sub

    Private Sub txtBankName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBankName.TextChanged
        Try
            Dim ls As Object = "select BankCode,BankName from GLBanks where CompanyCode='" & frmParent.CoyCode & "' " & _
                                "and BankName like '" & Replace(Me.txtBankName.Text, "'", "''") & "%" & "' order by BankName ASC"

            SearchBank(ls)

            If Me.txtBankName.Text = "" Then
                SearchBank(PublicStrquery)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub radBankCode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radBankCode.CheckedChanged
        If radBankCode.Checked = True Then
            Me.BankCode.Enabled = True
        Else
            Me.BankCode.Enabled = False
            ' Setting the text to empty fires BankCode_TextChanged, which reloads the unfiltered
            ' list.
            Me.BankCode.Text = ""
        End If
    End Sub

    Private Sub radBankName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radBankName.CheckedChanged
        If radBankName.Checked = True Then
            Me.txtBankName.Enabled = True
        Else
            Me.txtBankName.Enabled = False
            Me.txtBankName.Text = ""
        End If
    End Sub

    Private Sub lvwBankMgt_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvwBankMgt.MouseDoubleClick
        ' FocusedItem is the row that was double-clicked, and its first column holds BankCode.
        frmBankMgt.txtBankCode.Text = lvwBankMgt.FocusedItem.Text
        Me.Close()
    End Sub

    Private Sub lvwBankMgt_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwBankMgt.SelectedIndexChanged

    End Sub


End Class
