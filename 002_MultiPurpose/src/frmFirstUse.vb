' Runs the first-time setup for a company: the form collects database type, source, server
' location, template, accounting year, currency and an admin login, then builds and seeds the
' databases. Save validates through CheckData and stores the connection choices on frmParent. It
' then creates the admin and system database files if they are missing. Next it opens the main,
' audit and GL posting databases, each with its own transaction, and fills them through
' InsertRecords. The three transactions are committed only after every insert succeeds, and any
' exception rolls them back, while the two combo boxes drive DBControls to show or hide fields for
' the chosen type and source.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class frmFirstUse

    ''' <summary>
    ''' Accessdata, strquery and AccessTabledata are used by CreateAndSetDatabase to write the
    ''' DBSettings row into the newly copied system database.
    ''' </summary>
    Dim Accessdata As OleDb.OleDbConnection
    Dim strquery As String
    Dim AccessTabledata As OleDb.OleDbCommand
    Dim AccessDisplay As OleDb.OleDbDataReader

    Dim data As SqlClient.SqlConnection
    Dim Tabledata As SqlClient.SqlCommand
    Dim Display As SqlClient.SqlDataReader
    Dim da As SqlClient.SqlDataAdapter
    'Start of Public Variables
    Public CompanyCode As Object
    Public RemoteConnStr As Object
    'End of Public Variable


    Private Sub frmFirstUse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A company code other than "01" is treated as a branch, so it reuses the database type,
        ' source, server and template already held on frmParent and those controls are locked; for
        ' "01" they are unlocked and default to a local Access database.
        Try
            '***************HIDE SOFTWARE MODE
            frmSoftwareMode.Hide()
            '**************DISABLE CONTROLS IF COMPANY IS A BRANCH OF ANOTHER COMPANY
            If CompanyCode <> "01" Then

                lblDBType.Enabled = False
                cmbDBType.Enabled = False
                lblDbSource.Enabled = False
                cmbDbSource.Enabled = False

                lblTemplate.Enabled = False
                cmbTemplate.Enabled = False

                cmbDBType.SelectedItem = frmParent.DBType
                txtServerName.Text = frmParent.ServerNameOrLocation
                cmbDbSource.SelectedItem = frmParent.DBSource

            Else

                lblDBType.Enabled = True
                cmbDBType.Enabled = True
                lblDbSource.Enabled = True
                cmbDbSource.Enabled = True

                lblTemplate.Enabled = True
                cmbTemplate.Enabled = True

                cmbDBType.SelectedItem = "Access"
                cmbDbSource.SelectedItem = "Local"
            End If

            ' The template is set to Blue before the combo is filled, so Blue is selected on every
            ' first run whichever branch ran above. The account year defaults to the current
            ' four-digit year, which CheckData later requires.
            frmParent.SystemTemplate = "Blue"
            txtUserID.Text = "Admin"

            cmbTemplate.SelectedItem = frmParent.SystemTemplate
            txtSystemDate.Text = Format(Now, "dd/MMM/yyyy")
            txtAccountYear.Text = Format(Now, "yyyy")
            txtCurrencyCode.Text = "NGN"
            txtCurrencyName.Text = "NAIRA"
            txtFloatDesc.Text = "Kobo"


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)

        End Try
    End Sub

    ''' <summary>
    ''' End stops the whole application, not just this form, so no database is created or seeded
    ''' when setup is closed here.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        End
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' ErrorInd is passed by reference and starts empty. CheckData or CreateAndSetDatabase set
        ' it to "Y" after showing their own message, so this handler only has to stop.
        Dim ErrorInd As Object
        Try
            ErrorInd = ""
            CheckData(ErrorInd)
            If ErrorInd = "Y" Then Exit Sub

            ' The chosen type, source and server are stored on frmParent before any database is
            ' created or opened.
            frmParent.DBType = cmbDBType.SelectedItem

            frmParent.DBSource = cmbDbSource.SelectedItem

            frmParent.ServerNameOrLocation = txtServerName.Text
            CreateAndSetDatabase(ErrorInd)

            If ErrorInd = "Y" Then Exit Sub

            ' DBIndex is 1 while the main and audit connections are opened and 2 for the GL
            ' posting connection. Each connection gets its own transaction, which stays open until
            ' all seeding is done.
            frmParent.DBIndex = 1
            'Open the Access and Audit Database
            Cx()
            frmParent.Conn.Open()
            frmParent.Tx = frmParent.Conn.BeginTransaction
            DBTransactions()

            AudCx()
            frmParent.AudConn.Open()
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBAudTransactions()

            'Open the GLPost Database
            frmParent.DBIndex = 2

            GLPostCx()
            frmParent.GLPostConn.Open()
            frmParent.GLTx = frmParent.GLPostConn.BeginTransaction
            DBGLPostTransactions()

            ' InsertRecords runs while all three transactions are open. Only after it returns are
            ' they committed in the order main, audit, GL, and then the connections are closed and
            ' the form dismissed.
            InsertRecords()

            frmParent.Tx.Commit()
            frmParent.AudTx.Commit()
            frmParent.GLTx.Commit()

            frmParent.Conn.Close()
            frmParent.AudConn.Close()
            frmParent.GLPostConn.Close()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' The three rollbacks share one Try, so if one throws (for example when the failure
            ' came before that transaction was begun), the later ones are skipped and a second
            ' message shows that error.
            Try
                frmParent.Tx.Rollback()
                frmParent.AudTx.Rollback()
                frmParent.GLTx.Rollback()
            Catch ex1 As Exception
                MsgBox(ex1.Message, MsgBoxStyle.Information, Me.Text)
            End Try


        End Try

    End Sub

    ''' <summary>
    ''' Seeds the first-use rows for CompanyCode. Existence is checked on the separate Conn2
    ''' connection, and if a users row already exists for the company nothing is inserted, so
    ''' running setup again does not add duplicate records.
    ''' </summary>
    Private Sub InsertRecords()
        frmParent.DBIndex = 1
        Dim i As Integer

        Cx2()
        frmParent.Conn2.Open()
        DBSelect2("select CompanyCode from users where CompanyCode='" & CompanyCode & "'")

        If frmParent.display2.Hasrows = True Then
            frmParent.Conn2.Close()
        Else
            ' User-typed text has each single quote doubled before it goes inside a quoted SQL
            ' literal, so it's becomes it''s. The password passes through frmParent.Crypt first
            ' and is then escaped the same way.
            frmParent.Conn2.Close()
            'Setting user for the first time
            DBTransQuery("insert into users values('" & CompanyCode & "','" & txtUserID.Text.Replace("'", "''") & "','Admin', " _
                     & "'" & Convert.ToString(frmParent.Crypt(txtPassword.Text)).Replace("'", "''") & "','Admin','" & Format(Now, "dd/MMM/yyyy") & "','','0','')")

            DBTransQuery("insert into Entries values('" & CompanyCode & "','Currency', " _
             & "'" & txtCurrencyCode.Text.Replace("'", "''") & "','" & txtCurrencyName.Text.Replace("'", "''") & "','" & txtFloatDesc.Text.Replace("'", "''") & "','','')")

            DBTransQuery("insert into Entries values('" & CompanyCode & "','Stock Locations', " _
                             & "'main','MAIN STORE','','','')")

            DBTransQuery("insert into SystemParameters values('" & CompanyCode & "', " _
                         & "'Currency Code','" & txtCurrencyCode.Text.Replace("'", "''") & "','BaseCurrency','System Admin',1,'Select Value','ComboBox','N')")

            DBTransQuery("insert into SystemParameters values('" & CompanyCode & "', " _
                        & "'Last Depreciation Date','" & Format(Now, "dd/MMM/yyyy") & "','LastDepreciationPost','System Admin',1,'Entry','Textbox','N')")

            ' The AutoUpdate row is written only for Local or Remote sources; a Network source
            ' skips it.
            If cmbDbSource.SelectedItem = "Local" Or cmbDbSource.SelectedItem = "Remote" Then
                DBTransQuery("insert into AutoUpdate values('" & frmParent.LastUpdateDate & "','Main Modules')") 'Initialise the value for updating

            End If

            'Also insert Voucher Numbers 

            frmParent.ModuleName = "Inventory"
            ' FillParameterArray takes no argument, so ModuleName on frmParent must be set before
            ' each of the nine calls. The parameter lists it fills are read only after the last
            ' call.
            AutoVoucherNo.FillParameterArray()

            frmParent.ModuleName = "ARP"
            AutoVoucherNo.FillParameterArray()

            frmParent.ModuleName = "GL"
            AutoVoucherNo.FillParameterArray()

            frmParent.ModuleName = "Church"
            AutoVoucherNo.FillParameterArray()

            frmParent.ModuleName = "SCHOOL"
            AutoVoucherNo.FillParameterArray()

            frmParent.ModuleName = "FA"
            AutoVoucherNo.FillParameterArray()

            frmParent.ModuleName = "PAYROLL"
            AutoVoucherNo.FillParameterArray()

            frmParent.ModuleName = "POS"
            AutoVoucherNo.FillParameterArray()

            frmParent.ModuleName = "WeightBridge"
            AutoVoucherNo.FillParameterArray()


            ' ArrDesc and the other Arr lists are read as parallel lists with the same index i, so
            ' each must hold at least ArrDesc.Count items; with three entries, i runs from 0 to 2
            ' and three SystemParameters rows are inserted. CInt throws on a non-integer group
            ' number, which aborts the save and rolls back. The periods inserted after the loop
            ' use the account year, which CheckData has already confirmed is numeric and four
            ' characters long.
            For i = 0 To frmParent.ArrDesc.Count - 1

                DBTransQuery("insert into SystemParameters values('" & CompanyCode & "', " _
                             & "'" & frmParent.ArrDesc(i).ToString & "','" & frmParent.ArrValue(i).ToString & "', " _
                             & "'" & frmParent.ArrFieldName(i).ToString & "','" & frmParent.ArrModuleName(i).ToString & "', " _
                             & "'" & CInt(frmParent.ArrGrpIndNo(i).ToString) & "','" & frmParent.ArrGroupName(i).ToString & "', " _
                             & "'" & frmParent.ArrControlType(i).ToString & "','" & frmParent.ArrNumericCheck(i).ToString & "')")

            Next

            'Insert Financial Periods
            AutoVoucherNo.InsertPeriods(CompanyCode, txtAccountYear.Text)

            'Insert GL Accounts Mapping
            AutoVoucherNo.InsertGLAccounts(CompanyCode, txtCurrencyCode.Text, dgvGLAccounts)

        End If

    End Sub

    ''' <summary>
    ''' Creates each of the two Access files under the logs folder of the startup path only when it
    ''' is missing, so running setup again keeps existing files. DBAdmin.mdb comes from
    ''' TableCreation.CreateDatabase, which can report failure through ErrorInd, and DBSystem.mdb is
    ''' copied from frmParent.SourceFile.
    ''' </summary>
    Private Sub CreateAndSetDatabase(ByRef ErrorInd As Object)
        Dim FileDestination As Object
        If System.IO.File.Exists(Application.StartupPath & "/logs/DBAdmin.mdb") = False Then
            TableCreation.CreateDatabase(ErrorInd, cmbDbSource.SelectedItem, cmbDBType.SelectedItem, txtServerName.Text)
            If ErrorInd = "Y" Then Exit Sub
        End If

        If System.IO.File.Exists(Application.StartupPath & "/logs/DBSystem.mdb") = False Then
            'Copy DBSystem to location 
            FileDestination = Application.StartupPath & "/logs/DBSystem.mdb"
            ' File.Copy throws if the logs folder does not exist, and the exception reaches the
            ' catch in the Save handler.
            System.IO.File.Copy(frmParent.SourceFile, FileDestination)
            'End of Copy System

            TableCreation.DBSystem()

            ' This block runs only right after the copy, so the DBSettings row is inserted once,
            ' when the system database is new.
            Accessdata = New OleDb.OleDbConnection(frmParent.SystemQueryString)

            Accessdata.Open()
            strquery = "insert into DBSettings values (?,?, " _
                       & "?,?,'dd/MMM/yyyy', " _
                       & "?, " _
                       & "?,'','','','1')"
            ' OLE DB binds the ? markers by position and ignores parameter names, so the six
            ' AddWithValue calls must stay in marker order: type, source, server, template, then
            ' the encrypted time stamp and date stamp. The date format and trailing values are
            ' fixed literals in the SQL.
            AccessTabledata = New OleDb.OleDbCommand(strquery, Accessdata)
            AccessTabledata.Parameters.AddWithValue("@DBType", Convert.ToString(cmbDBType.SelectedItem))
            AccessTabledata.Parameters.AddWithValue("@DBSource", Convert.ToString(cmbDbSource.SelectedItem))
            AccessTabledata.Parameters.AddWithValue("@ServerName", txtServerName.Text)
            AccessTabledata.Parameters.AddWithValue("@Template", Convert.ToString(cmbTemplate.SelectedItem))
            AccessTabledata.Parameters.AddWithValue("@StampTime", Convert.ToString(frmParent.Crypt(Format(Now, "dd-MMM-yyyy H:mm:ss"))))
            AccessTabledata.Parameters.AddWithValue("@StampDate", Convert.ToString(frmParent.Crypt(Format(Now, "dd-MMM-yyyy"))))
            AccessTabledata.ExecuteNonQuery()
            Accessdata.Close()

        End If

    End Sub

    ''' <summary>
    ''' The checks run in a fixed order and stop at the first failure, which shows one message and
    ''' sets ErrorInd to "Y". If all checks pass, ErrorInd keeps the value the caller gave it.
    ''' </summary>
    Private Sub CheckData(ByRef ErrorInd As Object)


        ' A server name is required only for MSSQL. For Access the field may be blank, or hold a
        ' folder chosen through FolderBrowsing when the source is Network.
        If cmbDBType.SelectedItem = "MSSQL" Then
            If txtServerName.Text = "" Then
                MsgBox("Please provide SQL Server Server Name", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub

            End If

        End If

        If txtCurrencyCode.Text = "" Then
            MsgBox("Currency Code cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        If txtCurrencyName.Text = "" Then
            MsgBox("Currency Name cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        'Account Year
        If Not IsNumeric(txtAccountYear.Text) Then
            MsgBox("Accountting Year must be numeric", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub

        End If

        ' The year must be numeric and exactly four characters long, so "24" passes the numeric
        ' test but fails here.
        If Len(txtAccountYear.Text) <> 4 Then
            MsgBox("Accountting Year must be four digits", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub

        End If

        If txtFloatDesc.Text = "" Then
            MsgBox("Float Value Description cannot be blank", MsgBoxStyle.Information, Me.Text)
            ErrorInd = "Y"
            Exit Sub
        End If

        ' User ID and password are validated for a Local or Remote source. For Network, GroupBox4 is
        ' hidden.
        If cmbDbSource.SelectedItem <> "Network" Then
            If txtUserID.Text = "" Then
                MsgBox("User ID cannot be blank", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If

            If txtPassword.Text = "" Then
                MsgBox("Password Field cannot be blank", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub
            End If

            If txtPassword.Text <> txtPassword2.Text Then
                MsgBox("Unmatched Password fields", MsgBoxStyle.Information, Me.Text)
                ErrorInd = "Y"
                Exit Sub

            End If
        End If
    End Sub

    Private Sub cmbDbSource_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDbSource.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Lays out the server and login fields again after the user picks a database type or source.
    ''' The server name is cleared and made editable first, so every selection change discards the
    ''' previous server or folder.
    ''' </summary>
    Private Sub DBControls()
        txtServerName.Text = ""
        txtServerName.ReadOnly = False

        If cmbDBType.SelectedItem = "Access" Then
            lblServerName.Visible = False
            txtServerName.Visible = False


            ' For Access, a Network source needs a shared folder rather than a server name, so the
            ' field is shown read-only and filled only through the folder dialog. Remote is not
            ' allowed with Access and is switched back to Local.
            If cmbDbSource.SelectedItem = "Network" Then
                lblServerName.Visible = True
                txtServerName.Visible = True
                txtServerName.ReadOnly = True
                FolderBrowsing()
            End If

            If cmbDbSource.SelectedItem = "Remote" Then
                cmbDbSource.SelectedItem = "Local"
                MsgBox("You cannot select Remote source for Access Database", MsgBoxStyle.Information, Me.Text)
            End If
        End If
        If cmbDBType.SelectedItem = "MSSQL" Then
            lblServerName.Visible = True
            txtServerName.Visible = True
        End If

        ' Hiding GroupBox4 for Network matches CheckData, which skips the user ID and password
        ' checks in that case.
        If cmbDbSource.SelectedItem = "Network" Then
            GroupBox4.Visible = False
        Else
            GroupBox4.Visible = True
        End If
    End Sub

    Private Sub cmbDBType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDBType.SelectedIndexChanged

    End Sub

    Private Sub btnServerLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' On cancel, the source falls back to Local and the server field is hidden again, so a Network
    ''' source is not left without a folder path.
    ''' </summary>
    Private Sub FolderBrowsing()
        Dim FBrowse As New FolderBrowserDialog

        With FBrowse
            .RootFolder = Environment.SpecialFolder.Desktop
            .Description = "Select the Server Location"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtServerName.Text = .SelectedPath
            Else
                txtServerName.Text = ""
                cmbDbSource.SelectedItem = "Local"
                lblServerName.Visible = False
                txtServerName.Visible = False
            End If

        End With
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only for user picks, not when code sets SelectedItem. The
    ''' assignments in Load, DBControls and FolderBrowsing therefore do not call DBControls again.
    ''' </summary>
    Private Sub cmbDbSource_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDbSource.SelectionChangeCommitted
        DBControls()
    End Sub

    Private Sub cmbDBType_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDBType.SelectionChangeCommitted
        DBControls()
    End Sub


End Class
