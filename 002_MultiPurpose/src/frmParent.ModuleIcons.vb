' Handles the main window's module icons: each module click requires a permission value equal to
' 1, and most also require an accounting year to be set before the module's menu form is shown
' with this window as its owner. TestAccountYear tells its caller to stop through a ByRef flag,
' and can open the period definition form instead. Logout closes open forms, clears permissions
' and labels, and returns to the login form. A timer starts a background worker that posts
' depreciation and checks notifications off the UI thread, and the IsBusy test keeps it to one run
' at a time.
Imports MultiPurpose.AutoVoucherNo
Imports MultiPurpose.DBCONN
Imports MultiPurpose.PublicFunctions
Imports MultiPurpose.PostDepreciations
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Imports System.Threading
Imports System.Management
Imports System.Security.Cryptography

Partial Public Class frmParent
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Late-bound permission value; PicAdmin_Click opens the admin menu only when it equals 1.
    ''' </summary>
    Public SA As Object
    Public PAY As Object
    ''' <summary>
    ''' Holds the text "yyyy" when no accounting periods are set, which TestAccountYear treats as
    ''' not configured; logout resets the year label to the same text.
    ''' </summary>
    Public AcctYear As Object
    ''' <summary>
    ''' Applies the replacements in order, so output of an early step can be rewritten by a later
    ''' one. For example, "0" first becomes "%r,", then the "r" step turns it into "%h&amp;,,".
    ''' Replace compares case-sensitively by default, so lowercase and uppercase letters take
    ''' separate steps.
    ''' </summary>
    Function Crypt(ByVal s_text As String) As String
        s_text = Replace(s_text, "0", "%r,")
        s_text = Replace(s_text, "1", "#g,")
        s_text = Replace(s_text, "2", "1$,")
        s_text = Replace(s_text, "3", "j~,")
        s_text = Replace(s_text, "4", "j#,")
        s_text = Replace(s_text, "5", "3?,")
        s_text = Replace(s_text, "6", "*t,")
        s_text = Replace(s_text, "7", "u@,")
        s_text = Replace(s_text, "8", "n!,")
        s_text = Replace(s_text, "9", "&x,")
        s_text = Replace(s_text, "a", "1!,")
        s_text = Replace(s_text, "b", "2@,")
        s_text = Replace(s_text, "c", "3#,")
        s_text = Replace(s_text, "d", "4$,")
        s_text = Replace(s_text, "e", "5$,")
        s_text = Replace(s_text, "f", "7*,")
        s_text = Replace(s_text, "g", "9#,")
        s_text = Replace(s_text, "h", "0#,")
        s_text = Replace(s_text, "i", "4@,")
        s_text = Replace(s_text, "j", "7#,")
        s_text = Replace(s_text, "k", "8^,")
        s_text = Replace(s_text, "l", "0^,")
        s_text = Replace(s_text, "m", "5%,")
        s_text = Replace(s_text, "n", "a%,")
        s_text = Replace(s_text, "o", "e$,")
        s_text = Replace(s_text, "p", "f5,")
        s_text = Replace(s_text, "q", "6$,")
        s_text = Replace(s_text, "r", "h&,")
        s_text = Replace(s_text, "s", "0.,")
        s_text = Replace(s_text, "t", "e`,")
        s_text = Replace(s_text, "u", "4r,")
        s_text = Replace(s_text, "v", "7@,")
        s_text = Replace(s_text, "w", "f^,")
        s_text = Replace(s_text, "x", "t%,")
        s_text = Replace(s_text, "y", "g@,")
        s_text = Replace(s_text, "z", "h0,")

        ' Uppercase replacements run last and produce only digits and punctuation, so nothing
        ' after them rewrites their output.
        s_text = Replace(s_text, "A", ".2,")
        s_text = Replace(s_text, "B", ".3,")
        s_text = Replace(s_text, "C", ".4,")
        s_text = Replace(s_text, "D", ".5,")
        s_text = Replace(s_text, "E", ".6,")
        s_text = Replace(s_text, "F", ".7,")
        s_text = Replace(s_text, "G", ".8,")
        s_text = Replace(s_text, "H", ".9,")
        s_text = Replace(s_text, "I", ".0,")
        s_text = Replace(s_text, "J", ".1,")

        s_text = Replace(s_text, "K", "/3,")
        s_text = Replace(s_text, "L", "/5,")
        s_text = Replace(s_text, "M", "/7,")
        s_text = Replace(s_text, "N", "/9,")
        s_text = Replace(s_text, "O", "/1,")
        s_text = Replace(s_text, "P", "/0,")
        s_text = Replace(s_text, "Q", "/8,")
        s_text = Replace(s_text, "R", "/6,")
        s_text = Replace(s_text, "S", "/4,")
        s_text = Replace(s_text, "T", "/2,")

        s_text = Replace(s_text, "U", ";0,")
        s_text = Replace(s_text, "V", ";2,")
        s_text = Replace(s_text, "W", ";3,")
        s_text = Replace(s_text, "X", ";4,")
        s_text = Replace(s_text, "Y", ";6,")
        s_text = Replace(s_text, "Z", ";7,")
        Return s_text
    End Function
    ''' <summary>
    ''' ErrorInd is ByRef so the caller can read it after the call; untyped parameters are
    ''' late-bound Objects.
    ''' </summary>
    Private Sub TestAccountYear(ByRef ErrorInd, ModuleName)
        If AcctYear = "yyyy" Then
            ' The flag is set before the prompt, so the caller stops whichever button is chosen;
            ' Yes opens the period form in place of the module.
            ErrorInd = "Y"
            Dim LogoutMessage As Object
            LogoutMessage = MsgBox("You cannot access " & ModuleName & " because you have not set Accounting Periods for the system. " & "Do you want to set Accounting periods right away? Click Yes to continue " & "or Click No to ignore", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "MODULE ACCESS DENIED")
            If LogoutMessage = vbNo Then
                Exit Sub
            End If
            frmPeriodDefinition.Show()
        End If
    End Sub
    ''' <summary>
    ''' Runs the same year check as the modules; the year dialog opens only after the user confirms
    ''' and all open forms are closed.
    ''' </summary>
    Private Sub lblyear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblyear.Click
        Dim ErrorInd As Object = ""
        TestAccountYear(ErrorInd, "ACCOUNT YEAR CHANGE")
        If ErrorInd = "Y" Then Exit Sub
        Dim LogoutMessage As Object
        LogoutMessage = MsgBox("Do you want to change the Accounting Year from " & AcctYear & "? Click Yes to continue and please note that all open programs " & "in Flex+ ERP Business Solution will be automatically closed", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "CHANGING OF ACCOUNT YEAR")
        If LogoutMessage = vbNo Then
            Exit Sub
        End If
        ' Forms are closed before the modal year dialog so that none stays open across the change
        ' of year.
        CloseOpenForms()
        frmAccountYear.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens the password form without any permission or year check.
    ''' </summary>
    Private Sub PicPassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPassword.Click
        frmPassword.Owner = Me
        frmPassword.Show()
    End Sub
    Private Sub PicAdmin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicAdmin.Click
        Try
            If SA <> 1 Then
                MsgBox("User not allowed to perform this operation", 64, "Permission Denied")
                Exit Sub
            End If
            frmAdminMenu.Owner = Me
            frmAdminMenu.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Permission is checked before the year test, so a user without access never sees the
    ''' accounting-period prompt.
    ''' </summary>
    Private Sub PicGL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicGL.Click
        Try
            If GL <> 1 Then
                MsgBox("User not allowed to perform this operation", 64, "Permission Denied")
                Exit Sub
            End If
            Dim ErrorInd As Object = ""
            TestAccountYear(ErrorInd, "General Ledger Module")
            If ErrorInd = "Y" Then Exit Sub
            frmGLMenu.Owner = Me
            frmGLMenu.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub PicActRecPay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicActRecPay.Click
        Try
            If ARP <> 1 Then
                MsgBox("User not allowed to perform this operation", 64, "Permission Denied")
                Exit Sub
            End If
            Dim ErrorInd As Object = ""
            TestAccountYear(ErrorInd, "Account Receivables / Payables Module")
            If ErrorInd = "Y" Then Exit Sub
            frmARPMenu.Owner = Me
            frmARPMenu.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub PicInventory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicInventory.Click
        Try
            If INV <> 1 Then
                MsgBox("User not allowed to perform this operation", 64, "Permission Denied")
                Exit Sub
            End If
            Dim ErrorInd As Object = ""
            TestAccountYear(ErrorInd, "Inventory Module")
            If ErrorInd = "Y" Then Exit Sub
            frmInventoryMenu.Owner = Me
            frmInventoryMenu.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub PicFA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicFA.Click
        Try
            If FA <> 1 Then
                MsgBox("User not allowed to perform this operation", 64, "Permission Denied")
                Exit Sub
            End If
            Dim ErrorInd As Object = ""
            TestAccountYear(ErrorInd, "Fixed Asset Module")
            If ErrorInd = "Y" Then Exit Sub
            frmFAMenu.Owner = Me
            frmFAMenu.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the other modules, payroll skips the accounting-year test and needs only PAY equal to
    ''' 1.
    ''' </summary>
    Private Sub PicPayroll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPayroll.Click
        Try
            If PAY <> 1 Then
                MsgBox("User not allowed to perform this operation", 64, "Permission Denied")
                Exit Sub
            End If
            frmPAYROLLMenu.Owner = Me
            frmPAYROLLMenu.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The Church, POS and School handlers pass the receivables/payables module name as the text
    ''' shown in the year prompt.
    ''' </summary>
    Private Sub PicChurch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicChurch.Click
        Try
            If Church <> 1 Then
                MsgBox("User not allowed to perform this operation", 64, "Permission Denied")
                Exit Sub
            End If
            Dim ErrorInd As Object = ""
            TestAccountYear(ErrorInd, "Account Receivables / Payables Module")
            If ErrorInd = "Y" Then Exit Sub
            frmChurchMenu.Owner = Me
            frmChurchMenu.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub PicPOS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPOS.Click
        Try
            If POS <> 1 Then
                MsgBox("User not allowed to perform this operation", 64, "Permission Denied")
                Exit Sub
            End If
            Dim ErrorInd As Object = ""
            TestAccountYear(ErrorInd, "Account Receivables / Payables Module")
            If ErrorInd = "Y" Then Exit Sub
            frmPOSMenu.Owner = Me
            frmPOSMenu.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub PicSchool_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSchool.Click
        Try
            If School <> 1 Then
                MsgBox("User not allowed to perform this operation", 64, "Permission Denied")
                Exit Sub
            End If
            Dim ErrorInd As Object = ""
            TestAccountYear(ErrorInd, "Account Receivables / Payables Module")
            If ErrorInd = "Y" Then Exit Sub
            frmSchoolMenu.Owner = Me
            frmSchoolMenu.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the window to its pre-login state before showing the login form again; forms are
    ''' closed before permissions are cleared.
    ''' </summary>
    Private Sub PicLogout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicLogout.Click
        Try
            Dim LogoutMessage As Object
            LogoutMessage = MsgBox("Are You Sure You Want To Log Out Of Multi Purpose", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Logout Users")
            If LogoutMessage = MsgBoxResult.No Then Exit Sub
            CloseOpenForms()
            ZerorisePermission()
            ' Hides the module icons; the year label and icon stay hidden until the next login
            ' sets them.
            ModuleVisibility("false")
            PicYear.Visible = False
            lblyear.Visible = False
            lblSysDate.Text = ""
            lblCompany.Text = ""
            lblyear.Text = "yyyy"
            lbluser.Text = ""
            lbluser2.Visible = False
            ' Disabling the button panel blocks module clicks while the login form is open.
            PanButtons.Enabled = False
            LOADDLL()
            frmLogin.Owner = Me
            frmLogin.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub PicExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Closing first disposes the default instance, so Show builds a new themes form in place of
    ''' the existing one.
    ''' </summary>
    Private Sub PicThemes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicThemes.Click
        frmThemes.Close()
        frmThemes.Show()
    End Sub
    ''' <summary>
    ''' The connection string and depreciation variables are refreshed on the UI thread before the
    ''' worker reads them.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        SpecialOledbConnectionString()
        Call PostDepreciationsVariables()
        ' A worker that is still busy, including one sleeping in DoWork, makes this tick do
        ' nothing; ticks never start a second run.
        If BackgroundWorker1.IsBusy <> True Then
            ' With the fixed asset module on, the timer stops until RunWorkerCompleted turns it
            ' back on.
            If ModuleFA = 1 Then Timer1.Enabled = False
            ' Start the asynchronous operation.
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub
    ''' <summary>
    ''' Runs on a worker thread, so it must not touch form controls directly.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            If ModuleFA = 1 Then
                PostDepreciations()
            End If
            If AcctYear <> Nothing Then
                CheckForNotifications()
                ' Sleeping 300000 ms (five minutes) keeps the worker busy, which spaces
                ' notification checks at least five minutes apart.
                System.Threading.Thread.Sleep(300000)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Exceptions caught inside DoWork do not reach this handler, so e.Error is set only for errors
    ''' thrown outside that Try block.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' First, handle the case where an exception was thrown.
        If (e.Error IsNot Nothing) Then
            MessageBox.Show(e.Error.Message)

        End If
        ' Turning the timer back on here resumes the cycle that Timer1_Tick paused for the fixed
        ' asset module.
        Timer1.Enabled = True
    End Sub
End Class
