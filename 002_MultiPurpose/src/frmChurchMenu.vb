''' <summary>
''' Church module menu, opened from frmParent's PicChurch. Each item opens its screen only when the
''' flag frmusers' CHURCH permission tree gives it is exactly 1.
''' </summary>
Public Class frmChurchMenu

    Private Sub frmChurchMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True

            ' This check runs after formProperties, so the form is styled before it closes.
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("There is no Base Currency set for this System, please go to System Admin and Click on Base Currency for Base Currency Settings", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                Me.Close()
                Exit Sub
            End If

            ' Runs on every load, so frmParent's church accounts match the current
            ' SystemParameters rows.
            LoadParameters()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the church ledger accounts of SystemParameters (AutoVoucherNo.ChurchArrayFill names
    ''' them) into frmParent. A parameter without a row keeps its earlier value.
    ''' </summary>
    Public Sub LoadParameters()
        ' The connection is held only for the query and is closed before the rows are mapped.
        Dim Conn As Object = NewConnection(1)
        Conn.Open()
        Dim Params As DataTable = ParamTable(Conn, "select FieldName,ParamValue from SystemParameters where CompanyCode=? and ModuleName=?", _
                                             frmParent.CoyCode & "", "Church")
        Conn.Close()

        ' Rows are matched by FieldName. Unknown names are ignored, and if a name appears twice
        ' the last row wins. A null ParamValue becomes "" through & "".
        For Each Row As DataRow In Params.Rows
            Dim Value As Object = Row("ParamValue") & ""
            Select Case Row("FieldName") & ""
                Case "ChurchTitheGLAccount"
                    frmParent.ChurchTitheGLAccount = Value
                Case "ChurchVowsGLAccount"
                    frmParent.ChurchVowsGLAccount = Value
                Case "ChurchDonationGLAccount"
                    frmParent.ChurchDonationGLAccount = Value
                Case "ChurchVowsReceivables"
                    frmParent.ChurchVowsReceivables = Value
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Shared by every menu handler when its permission flag is not 1.
    ''' </summary>
    Private Sub Denied()
        MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Permission Denied")
    End Sub

#Region "Settings"
    Private Sub mnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each handler closes any open instance first, so the screen's Load runs again with the values
    ''' set here. Properties are assigned before Show, and Owner = Me keeps the screen above the
    ''' menu and closes it with the menu.
    ''' </summary>
    Private Sub mnEntriesDef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnEntriesDef.Click
        If frmParent.ChurchSettingsEntDef <> 1 Then Denied() : Exit Sub
        frmEntriesDefinition.Close()
        frmEntriesDefinition.TransSource = "CHURCH"
        ' The enquiry, data-entry and modify flags from the church settings tree go to the screen
        ' with TransSource "CHURCH".
        frmEntriesDefinition.EntriesENQ = frmParent.ChurchSettingsEntDefENQ
        frmEntriesDefinition.EntriesDAT = frmParent.ChurchSettingsEntDefDAT
        frmEntriesDefinition.EntriesMOD = frmParent.ChurchSettingsEntDefMOD
        frmEntriesDefinition.Owner = Me
        frmEntriesDefinition.Show()
    End Sub

    Private Sub mnParameters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnParameters.Click
        If frmParent.ChurchSettingsParameters <> 1 Then Denied() : Exit Sub
        frmSystemParameters.Close()
        ' "Church" is the same module name LoadParameters filters SystemParameters by.
        frmParent.ModuleName = "Church"
        frmSystemParameters.Text = "Church Parameters Settings"
        frmSystemParameters.Owner = Me
        frmSystemParameters.Show()
    End Sub

    Private Sub mnRemittanceSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnRemittanceSetup.Click
        If frmParent.ChurchSettingsRemittanceSetup <> 1 Then Denied() : Exit Sub
        frmRemittanceSetup.Close()
        frmRemittanceSetup.Owner = Me
        frmRemittanceSetup.Show()
    End Sub
#End Region

#Region "Records"
    Private Sub mnMembers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnMembers.Click
        If frmParent.ChurchRecordsMembMgt <> 1 Then Denied() : Exit Sub
        frmmembers.Close()
        frmmembers.Owner = Me
        frmmembers.Show()
    End Sub

    Private Sub mnProgrammes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnProgrammes.Click
        If frmParent.ChurchRecordsProg <> 1 Then Denied() : Exit Sub
        frmChurchProgramme.Close()
        ' AddItem "N" keeps the programme screen out of its "Y" mode.
        frmChurchProgramme.AddItem = "N"
        frmChurchProgramme.Owner = Me
        frmChurchProgramme.Show()
    End Sub
#End Region

#Region "Income"
    ''' <summary>
    ''' Receipts against the members' vows, on the receipt screen in its church mode.
    ''' </summary>
    Private Sub mnFulfilVow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnFulfilVow.Click
        If frmParent.ChurchIncomeVowsFufilVow <> 1 Then Denied() : Exit Sub
        frmReceipt.Close()
        ' TransSource "CHURCH" and the caption are set after Close and before Show, so the new
        ' instance opens in church mode.
        frmReceipt.TransSource = "CHURCH"
        frmReceipt.Text = "Fulfil Vow"
        frmReceipt.Owner = Me
        frmReceipt.Show()
    End Sub

    Private Sub mnRemittance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnRemittance.Click
        If frmParent.ChurchIncomeRemittance <> 1 Then Denied() : Exit Sub
        frmRemittance.Close()
        frmRemittance.Owner = Me
        frmRemittance.Show()
    End Sub
#End Region

#Region "Utility"
    ''' <summary>
    ''' The media screen opens under the same close-then-show pattern, owned by this menu.
    ''' </summary>
    Private Sub mnMedia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnMedia.Click
        If frmParent.ChurchUtilityMed <> 1 Then Denied() : Exit Sub
        frmMediaMenu.Close()
        frmMediaMenu.Owner = Me
        frmMediaMenu.Show()
    End Sub
#End Region

End Class
