' Startup logic for the main parent window. On load it confirms the clock on first run and reads
' the settings database (DBSystem.mdb). It flags a clock set earlier than the last recorded use,
' then stores the current time encrypted. It runs table upgrades through UpdateTables, re-reads
' the position setting, checks the licence against the installation date, fills the number-word
' list and opens the login form. Other helpers copy tables from two data files into an admin file
' and close every form except this one.
Imports System
Imports System.Reflection
Imports System.Reflection.Emit
Imports System.Runtime.InteropServices
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports Crystaldecisions.CrystalReports.Engine
Imports Crystaldecisions.Shared
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Runtime.CompilerServices
Imports System.Management
Imports System.IO

Partial Public Class frmParent
    Inherits System.Windows.Forms.Form

    Public School As Object
    Public UseSync As Object
    Public Conn As Object
    Public display As Object
    ''' <summary>
    ''' Holds the database kind taken from DBSettings. The value "PDA" makes loading skip the
    ''' settings database entirely, and MergeDatabase only copies tables when it is "Access".
    ''' </summary>
    Public DBType As Object
    ''' <summary>
    ''' Starts as "1" in Load and is replaced by the DBSettings value only after UpdateTables has
    ''' run.
    ''' </summary>
    Public DBPosition As Object
    Public ServerNameOrLocation As Object
    Public DBIndex As Object
    ''' <summary>
    ''' Late-bound settings shared with the rest of the program. Most are filled from the first
    ''' DBSettings row in Load. HasDateIssues stays "No" unless a backwards clock is detected.
    ''' </summary>
    Public LastUpdateDate, SystemTemplate, Dateformat, SystemQueryString, SourceFile, LastDepreciationPostDate, HasDateIssues, LocalAccessDBLoc, NetworkAccessDBLoc, ClientID, RemUserId, RemPass, DisplayToNonAccessUsers, NotificationTitle As Object
    Public ModuleName, SystemDate As Object

    Private Sub frmParent_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DisplayToNonAccessUsers = "No"
        UseSync = "Yes"
        Try
            LastUpdateDate = "06/Mar/2015"
            NotificationTitle = "Flex+ ERP Business Solution Notification BAR"

            ' Paths are built from the startup folder, so the logs folder must sit beside the
            ' executable.
            SourceFile = Application.StartupPath & "/logs/AccessControl.mdb"
            LocalAccessDBLoc = Application.StartupPath & "/logs/"

            ' |DataDirectory| is expanded by ADO.NET to the application's data directory, so this
            ' points at logs\DBSystem.mdb there.
            SystemQueryString = "provider=microsoft.jet.OLEDB.4.0;Data Source=|DataDirectory|\logs\DBSystem.mdb;jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
            DBPosition = "1"

            ' A missing settings file is treated as the first run on this computer, so the user
            ' confirms the clock before any date is recorded.
            If Not File.Exists(LocalAccessDBLoc & "DBSystem.mdb") Then
                Dim ans As MsgBoxResult
                ans = MsgBox("It Appears you are using the system for this first time on this computer, please confirm that the date and time on your computer is correct. The current system date and time is-> " & Format(Now, "dd/MMM/yyyy H:mm:ss") & ". Please click No if it is not correct then make proper corrections or you can click Yes to continue", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "SYSTEM DATE VALIDATION")
                ' End stops the whole application immediately, so nothing below runs when the user
                ' rejects the shown time.
                If ans = MsgBoxResult.No Then
                    End
                End If
                ' Shown modally, so loading resumes only after this dialog closes.
                frmSoftwareMode.ShowDialog()
            End If
            ' The PDA branch never opens the settings database; it only fills the word list and
            ' shows the login form.
            If DBType = "PDA" Then
                NumberToWordsArray()
                frmLogin.Owner = Me
                frmLogin.Show()
            Else
                Dim installation_date As Object = ""
                LastDepreciationPostDate = ""
                HasDateIssues = "No"

                data = New OleDbConnection(SystemQueryString)
                data.Open()
                strquery = "select * from DBSettings"
                AccessTabledata = New OleDbCommand(strquery, data)
                databasedisplay = AccessTabledata.ExecuteReader()
                ' Only the first DBSettings row is read; if the table is empty, every setting
                ' keeps its earlier value and the date check and timestamp update are skipped.
                If databasedisplay.Read() Then
                    DBType = databasedisplay.Item("DBType")
                    DBSource = databasedisplay.Item("DbSource")
                    ServerNameOrLocation = databasedisplay.Item("ServerNameOrLocation")
                    SystemTemplate = databasedisplay.Item("SystemTheme")
                    Dateformat = databasedisplay.Item("DateFormat")
                    Dim lastsystemdate As Object = Decrypt(databasedisplay.Item("SystemDate")) ' this is the last last date and time at which the system was used to check if there is any current system date/time modification
                    Dim currentdatetime As Object = Format(Now, "dd-MMM-yyyy H:mm:ss") 'this is the current date and time at startup
                    installation_date = Decrypt(databasedisplay.Item("InstallationDate"))
                    ClientID = databasedisplay.Item("ClientID")
                    RemUserId = databasedisplay.Item("RemUserId") : RemPass = Decrypt(databasedisplay.Item("RemPass"))

                    If DBSource = "Network" Then
                        NetworkAccessDBLoc = ServerNameOrLocation
                    End If

                    ' A value that does not decrypt to a date, such as on first use, is treated as
                    ' no history, so the clock check is skipped.
                    If IsDate(lastsystemdate) Then
                        ' Both strings are converted to dates for the comparison, so a current
                        ' time earlier than the stored one gives a negative result and raises the
                        ' warning. Loading still continues.
                        If DateTime.Compare(currentdatetime, lastsystemdate) < 0 Then
                            'the conditionals above is checking to see if the current system date is older than the date stored in the database, this is possible if the person has tampered with the system date. or if the database comes from different system with different time line.
                            MsgBox("The Last System Date and Time is-> " & lastsystemdate & " while The Current System Date and " & "Time is-> " & currentdatetime & ". The Last System Date and Time cannot be greater than " & "The Current System Date and Time", MsgBoxStyle.Information, Me.Text)
                            HasDateIssues = "Yes"
                        End If
                    Else
                        lastsystemdate = currentdatetime
                        ' For example, a first start on day D records D minus 10 days as the
                        ' installation date. This value, or the stored one, is what LicenseTest
                        ' receives.
                        installation_date = Format(DateAdd("d", -10, CDate(currentdatetime)), "yyyy/MM/dd") 'the date of installation will be 10 days behind the date at first start up of the program
                    End If
                    Try
                        ' The reader is still open on this connection. Closing and reopening it
                        ' frees the connection so the update command can run.
                        data.Close()
                        data.Open()
                        strquery = "update DBSettings set SystemDate=?"
                        AccessTabledata = New OleDbCommand(strquery, data)
                        ' The current time is written on every start, so the next start compares
                        ' against it; a failed write is ignored and startup continues.
                        AccessTabledata.Parameters.AddWithValue("@SystemDate", Crypt(currentdatetime))
                        AccessTabledata.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                End If
                data.Close()
                AutoVoucherNo.ModuleVisibility("false")

                Dim msg As Object = ""
                ' A non-empty msg returned from the table upgrade stops loading before the login
                ' form is shown.
                UpdateTables(msg, "Main Modules", LastUpdateDate) 'this is just a counter to check if the current version is the same with the previous version
                If msg <> "" Then
                    MsgBox(msg, MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                ' DBPosition is read in a second pass after UpdateTables, so it reflects the table
                ' state after any upgrade.
                data = New OleDbConnection(SystemQueryString)
                data.Open()
                strquery = "select * from DBSettings"
                AccessTabledata = New OleDbCommand(strquery, data)
                databasedisplay = AccessTabledata.ExecuteReader()
                If databasedisplay.Read() Then
                    DBPosition = databasedisplay.Item("DBPosition")
                End If
                data.Close()
                LOADDLL()
                ValidateRestrictions.LicenseTest(installation_date)
                NumberToWordsArray()
                frmLogin.Owner = Me
                frmLogin.Show()
            End If
        Catch ex As Exception
            ' Any exception during loading is shown to the user, and the login form is then not
            ' opened.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Compares the LastUpdateDate stored for ModuleName in AutoUpdate with ProgramDate. An empty
    ''' stored value or an equal one changes nothing. A stored date later than the program only
    ''' shows a warning. A program date later than the stored one runs SetDataType and the upgrade
    ''' routine for "Main Modules" or "School Module", which may fill msg.
    ''' </summary>
    Public Sub UpdateTables(ByRef msg, ByVal ModuleName, ByVal ProgramDate) 'this functionality does a simple control check to check if the current version is the same with the previous one. if the dates do not match then it means that a change has been made on one of the tables therefore we have to make the respective adjustments on the same tables in this case when we notice a difference in the date we go ahead and call return 1 and therefore we have an update  
        Dim LastUpdateDate As Object = ""
        ' Set before DBCONN.Cx() runs, then Conn and display are used as the open connection and
        ' reader.
        DBIndex = 1
        DBCONN.Cx()
        Conn.Open()
        Try
            ' Quotes in the module name are doubled so they stay inside the SQL literal. If the
            ' filtered query throws, the unfiltered one is used and its first row is taken.
            DBCONN.DBSelect("select * from AutoUpdate where ModuleName='" & Replace(ModuleName, "'", "''") & "'")
        Catch ex As Exception
            DBCONN.DBSelect("select * from AutoUpdate")
        End Try
        If display.Read = True Then
            LastUpdateDate = display("LastUpdateDate")
        End If
        Conn.Close()
        ' No stored date means no row was found, and nothing is upgraded or reported.
        If LastUpdateDate = "" Then
        ElseIf LastUpdateDate = ProgramDate Then
            Exit Sub
        Else
            ' Both comparisons convert the values to dates, so text that is not a date raises an
            ' exception to the caller.
            If DateTime.Compare(LastUpdateDate, ProgramDate) > 0 Then
                MsgBox("You are using an old program compared to your data, your program may not function well. Please make sure you update your program after successfull login so as to avoid malfunctioning of your program", MsgBoxStyle.Information, Me.Text)
            End If
            If DateTime.Compare(ProgramDate, LastUpdateDate) > 0 Then
                TableCreation.SetDataType() 'so this is basicaly a reminder that whenever i make any changes to the data table structure i have to go into 
                'datamodule and edit there or also while at class module on parent do the same thing
                If ModuleName = "Main Modules" Then
                    AutoUpdateClass.AutoUpdate(LastUpdateDate, msg)
                End If
                If ModuleName = "School Module" Then
                    AutoUpdateSchool.AutoUpdate(LastUpdateDate, msg)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the listed tables from logs\DBAIF.mdb and logs\DBGL.mdb into logs\DBAdmin.mdb using
    ''' Jet's external IN clause. Each source works under its own transaction.
    ''' </summary>
    Private Sub MergeDatabase()
        Dim FileName1Path As String = "provider=microsoft.jet.OLEDB.4.0;Data Source=|DataDirectory|\logs\DBAIF.mdb;jet OLEDB:Database Password=YOUR_DB_PASSWORD;" : Dim FileName2Path As String = "provider=microsoft.jet.OLEDB.4.0;Data Source=|DataDirectory|\logs\DBGL.mdb;jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim source As New System.Data.OleDb.OleDbConnection(FileName1Path)
        Dim dest As New System.Data.OleDb.OleDbConnection(FileName2Path)
        Try
        source.Open() : dest.Open()
        Dim strans As System.Data.OleDb.OleDbTransaction = source.BeginTransaction()
        Dim dtrans As System.Data.OleDb.OleDbTransaction = dest.BeginTransaction()
        Dim cmdsource As OleDb.OleDbCommand = source.CreateCommand()
        Dim cmddest As OleDb.OleDbCommand = dest.CreateCommand()
        cmdsource.Transaction = strans
        cmddest.Transaction = dtrans
        ' When DBType is anything other than "Access", no table is copied and both empty
        ' transactions are committed.
        If DBType = "Access" Then
            Dim AccessTable As New System.Collections.ArrayList : Dim AccessTable2 As New System.Collections.ArrayList
            AccessTable.Add("Customers") : AccessTable.Add("CustomerTransactions") : AccessTable.Add("DebitCreditNote") : AccessTable.Add("DeliveryNote") : AccessTable.Add("ExpensesManager") : AccessTable.Add("GoodsReceived") : AccessTable.Add("StockTake") : AccessTable.Add("StockIssue") _
            : AccessTable.Add("Invoices") : AccessTable.Add("Receipts") : AccessTable.Add("Sales") : AccessTable.Add("SalesTransactions") : AccessTable.Add("StockItems") : AccessTable.Add("StockTransactions") : AccessTable.Add("StockTransfer") : AccessTable.Add("SupplierInvoice") : AccessTable.Add("Vendors") : AccessTable.Add("VendorTransactions") _
            : AccessTable.Add("AssetClass") : AccessTable.Add("FADepreciations") : AccessTable.Add("FATransactions") : AccessTable.Add("FixedAsset") : AccessTable.Add("FAComponent") : AccessTable.Add("QuickPOS") : AccessTable.Add("MobileMoney") : AccessTable.Add("MobileMoneyCharges")
            AccessTable2.Add("BankTransactions") : AccessTable2.Add("CashLodgement") : AccessTable2.Add("Costing") : AccessTable2.Add("FinStatement") : AccessTable2.Add("GLAccounts") : AccessTable2.Add("GLBanks") : AccessTable2.Add("GLTransactions") : AccessTable2.Add("JournalVoucher") : AccessTable2.Add("Payments")
            For i As Integer = 0 To AccessTable.Count - 1
                ' SELECT ... INTO creates the named table in the target file, so it fails if a
                ' table of that name is already there.
                cmdsource.CommandText = "SELECT * INTO [" & AccessTable.Item(i).ToString & "] IN '' [MS Access;PWD=YOUR_DB_PASSWORD;DATABASE=logs/DBAdmin.mdb] FROM [" & AccessTable.Item(i).ToString & "]"
                cmdsource.ExecuteNonQuery()
            Next
            For i As Integer = 0 To AccessTable2.Count - 1
                cmddest.CommandText = "SELECT * INTO [" & AccessTable2.Item(i).ToString & "] IN '' [MS Access;PWD=YOUR_DB_PASSWORD;DATABASE=logs/DBAdmin.mdb] FROM [" & AccessTable2.Item(i).ToString & "]"
                cmddest.ExecuteNonQuery()
            Next
        End If
        ' Commits only after every copy succeeds. An exception skips the commits, passes to the
        ' caller, and the Finally block still closes both connections.
        strans.Commit() : dtrans.Commit()
        Finally
            ' Closing a connection rolls back any transaction left uncommitted on it.
            source.Close() : dest.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills Words so that index n holds the English word for n. Every index from 0 to 20 and each
    ''' multiple of ten up to 90 has a word, while other slots up to 99 stay empty. For example,
    ''' Words(30) is "Thirty" and Words(35) is "". Entries are appended, not replaced, so each call
    ''' adds another 100 items.
    ''' </summary>
    Private Sub NumberToWordsArray()
        'seperated into 10's for easy access
        Words.Add("") : Words.Add("One") : Words.Add("Two") : Words.Add("Three") : Words.Add("Four") : Words.Add("Five") : Words.Add("Six") : Words.Add("Seven") : Words.Add("Eight") : Words.Add("Nine") : Words.Add("Ten")
        Words.Add("Eleven") : Words.Add("Twelve") : Words.Add("Thirteen") : Words.Add("Fourteen") : Words.Add("Fifteen") : Words.Add("Sixteen")
        Words.Add("Seventeen") : Words.Add("Eighteen") : Words.Add("Nineteen") : Words.Add("Twenty")
        ' Each group of ten pads the non-round numbers with empty strings, so the round number
        ' lands on its own index.
        Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("Thirty")
        Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("Forty")
        Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("Fifty")
        Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("Sixty")
        Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("Seventy")
        Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("Eighty")
        Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("Ninety")
        ' Pads 91 to 99, so the list ends at index 99.
        Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("") : Words.Add("")
    End Sub
    ''' <summary>
    ''' Closes every open form except frmParent itself, which is never closed.
    ''' </summary>
    Private Sub CloseOpenForms()
        Dim CountOpenForms As Object = 0
        ' Counts the open forms before any of them are closed.
        For Each OpenForm As Form In My.Application.OpenForms
            CountOpenForms += 1
        Next
        ' Loops over a copied list because closing a form removes it from OpenForms while the loop
        ' is running.
        For Each OpenForm As Form In My.Application.OpenForms.Cast(Of Form)().ToList()
            If OpenForm.Name.ToString = "frmParent" Then
                If CountOpenForms = 1 Then
                    Exit For
                End If
            Else
                OpenForm.Close()
            End If
        Next
    End Sub
End Class
