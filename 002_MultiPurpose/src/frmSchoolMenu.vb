''' <summary>
''' School module menu, opened from frmParent's PicSchool. Each item opens its screen only when the
''' flag frmusers' SCHOOL permission tree gives it is exactly 1. On the first opening (no
''' 'School Module' row in AutoUpdate) frmSchoolFirstUse configures the module; closing it unsaved
''' closes this menu too.
''' </summary>
Public Class frmSchoolMenu

    Private Sub frmSchoolMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True

            If frmParent.BaseCurrencyCode = "" Then
                ' Every failure path below calls Me.Close and then Exit Sub, so LoadParameters
                ' runs only when a base currency exists, the module is configured and the table
                ' update reported nothing.
                MsgBox("There is no Base Currency set for this System, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                Me.Close()
                Exit Sub
            End If

            ' The school tables carry the same program date stamp as the main modules.
            frmParent.LastUpdateDateSchool = frmParent.LastUpdateDate
            ' The AutoUpdate row is queried again after the modal setup instead of reading a
            ' dialog result; if it is still absent, the menu closes without loading parameters.
            If Not SchoolConfigured() Then
                ' Close is called first so any copy of the setup form still open is shut before it
                ' is shown modally.
                frmSchoolFirstUse.Close()
                frmSchoolFirstUse.ShowDialog()
                If Not SchoolConfigured() Then
                    Me.Close()
                    Exit Sub
                End If
            Else
                ' Already configured: Msg is passed to UpdateTables with the module name and the
                ' school date stamp and read back afterwards; any text left in it is shown and the
                ' menu closes.
                Dim Msg As Object = ""
                frmParent.UpdateTables(Msg, "School Module", frmParent.LastUpdateDateSchool)
                If Msg <> "" Then
                    MsgBox(Msg, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                    Me.Close()
                    Exit Sub
                End If
            End If

            LoadParameters()
        Catch ex As Exception
            ' An exception is only reported; the menu stays open, possibly without its parameters
            ' loaded.
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' frmSchoolFirstUse stores the 'School Module' row in AutoUpdate when it saves.
    ''' </summary>
    Private Function SchoolConfigured() As Boolean
        ' A connection is opened for this one query and closed straight after; the answer depends
        ' only on whether any row matches, so duplicate rows make no difference.
        Dim Conn As Object = NewConnection(1)
        Conn.Open()
        ' The ? placeholder takes the module name passed after the SQL text.
        Dim Rows As DataTable = ParamTable(Conn, "select ModuleName from AutoUpdate where ModuleName=?", "School Module")
        Conn.Close()
        Return Rows.Rows.Count > 0
    End Function

    ''' <summary>
    ''' Reads the SCHOOL rows of SystemParameters that the school screens take from frmParent: the
    ''' current academic session and whether student invoices and receipts post to the ledger.
    ''' </summary>
    Public Sub LoadParameters()
        Dim Conn As Object = NewConnection(1)
        Conn.Open()
        ' CoyCode & "" turns a Nothing company code into a string, so the query always gets a
        ' string argument.
        Dim Params As DataTable = ParamTable(Conn, "select FieldName,ParamValue from SystemParameters where CompanyCode=? and ModuleName=?", _
                                             frmParent.CoyCode & "", "SCHOOL")
        Conn.Close()

        ' Rows are matched on FieldName: unknown names are ignored, a repeated name leaves the
        ' last row's value, and a missing name leaves the frmParent value it had before.
        For Each Row As DataRow In Params.Rows
            Select Case Row("FieldName") & ""
                Case "AcademicSession"
                    frmParent.AcademicSession = Row("ParamValue") & ""
                Case "PostStudentInvRec"
                    frmParent.PostStudentInvRec = Row("ParamValue") & ""
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Shared by every menu handler below when its permission flag is not 1.
    ''' </summary>
    Private Sub Denied()
        MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Permission Denied")
    End Sub

#Region "Settings"
    Private Sub mnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnClose.Click
        Me.Close()
    End Sub

    Private Sub mnEntriesDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnEntriesDef.Click
        ' Single-line If: both Denied() and Exit Sub sit under the condition, so a flag of 0, 2 or
        ' anything but 1 stops before the screen is touched. The same pattern guards every handler
        ' below.
        If frmParent.SchoolSettingsEntDef <> 1 Then Denied() : Exit Sub
        ' Closing first makes reopening replace an open window; TransSource and the ENQ, DAT and
        ' MOD flags are then set before Show.
        frmEntriesDefinition.Close()
        frmEntriesDefinition.TransSource = "SCHOOL"
        frmEntriesDefinition.EntriesENQ = frmParent.SchoolSettingsEntDefENQ
        frmEntriesDefinition.EntriesDAT = frmParent.SchoolSettingsEntDefDAT
        frmEntriesDefinition.EntriesMOD = frmParent.SchoolSettingsEntDefMOD
        ' Setting Owner keeps the screen above this menu and makes it minimise and close with it.
        frmEntriesDefinition.Owner = Me
        frmEntriesDefinition.Show()
    End Sub

    Private Sub mnParameters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnParameters.Click
        If frmParent.SchoolSettingsParameters <> 1 Then Denied() : Exit Sub
        frmSystemParameters.Close()
        ' The module name goes through frmParent.ModuleName, set before Show, and the caption
        ' marks this as the school use of the shared parameters screen.
        frmParent.ModuleName = "SCHOOL"
        frmSystemParameters.Text = "School Parameters Settings"
        frmSystemParameters.Owner = Me
        frmSystemParameters.Show()
    End Sub

    Private Sub mnLinkUID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnLinkUID.Click
        If frmParent.SchoolSettingsLinkUID <> 1 Then Denied() : Exit Sub
        frmLinkUIDToClass.Close()
        frmLinkUIDToClass.Owner = Me
        frmLinkUIDToClass.Show()
    End Sub
#End Region

#Region "School"
    Private Sub mnStudentMgt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnStudentMgt.Click
        If frmParent.SchoolSchoolStudMgt <> 1 Then Denied() : Exit Sub
        frmStudentMgt.Close()
        frmStudentMgt.Owner = Me
        frmStudentMgt.Show()
    End Sub

    Private Sub mnParentMgt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnParentMgt.Click
        If frmParent.SchoolSchoolParentMgt <> 1 Then Denied() : Exit Sub
        frmParentMgt.Close()
        frmParentMgt.Owner = Me
        frmParentMgt.Show()
    End Sub

    Private Sub mnScores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnScores.Click
        If frmParent.SchoolSchoolScores <> 1 Then Denied() : Exit Sub
        frmRecordScores.Close()
        frmRecordScores.Owner = Me
        frmRecordScores.Show()
    End Sub

    Private Sub mnGenResult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnGenResult.Click
        If frmParent.SchoolSchoolGenResult <> 1 Then Denied() : Exit Sub
        frmStudentResult.Close()
        frmStudentResult.Owner = Me
        frmStudentResult.Show()
    End Sub

    Private Sub mnPromotion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnPromotion.Click
        If frmParent.SchoolSchoolPromotion <> 1 Then Denied() : Exit Sub
        frmStudentPromotion.Close()
        frmStudentPromotion.Owner = Me
        frmStudentPromotion.Show()
    End Sub

    Private Sub mnInvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnInvoice.Click
        If frmParent.SchoolSchoolInvoice <> 1 Then Denied() : Exit Sub
        frmStudentInvoice.Close()
        frmStudentInvoice.Owner = Me
        frmStudentInvoice.Show()
    End Sub

    Private Sub mnReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnReceipt.Click
        If frmParent.SchoolSchoolReceipt <> 1 Then Denied() : Exit Sub
        frmReceipt.Close()
        ' frmReceipt is shared; TransSource "SCHOOL" and the caption are set before Show to mark a
        ' student receipt.
        frmReceipt.TransSource = "SCHOOL"
        frmReceipt.Text = "Student Receipt"
        frmReceipt.Owner = Me
        frmReceipt.Show()
    End Sub

    Private Sub mnGradStopAdm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnGradStopAdm.Click
        If frmParent.SchoolSchoolGradStopAdm <> 1 Then Denied() : Exit Sub
        frmGraduateStopStudents.Close()
        frmGraduateStopStudents.Owner = Me
        frmGraduateStopStudents.Show()
    End Sub
#End Region

#Region "Reports"
    ''' <summary>
    ''' The student list is printed from the student search screen, which fills its data set.
    ''' </summary>
    Private Sub mnListStudents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnListStudents.Click
        ' This opens the student search screen, not a report form.
        If frmParent.SchoolRptListStud <> 1 Then Denied() : Exit Sub
        frmStudentMgtLK.Close()
        frmStudentMgtLK.Owner = Me
        frmStudentMgtLK.Show()
    End Sub
#End Region

End Class
