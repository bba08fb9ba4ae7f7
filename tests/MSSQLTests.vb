Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Data.SqlClient
Imports MultiPurpose

' MultiPurpose with the MSSQL database type, against the SQL Server stand-in (stubs/SqlServer).
<Collection("Program")>
Public Class MSSQLTests

    ' With MSSQL: first use creates the catalog DBFlexOPeration on the server and seeds it there, the
    ' Demo activation follows, and the Admin's login reaches the modules through SqlClient.
    <Fact>
    Public Sub FirstUseWithMSSQLCreatesTheCatalogAndLogsIn()
        ' Everything the scenario touches is started inside this block and stopped again in the
        ' Finally at its end.
        Run(Sub()
                ' Binding to port 0 lets the operating system choose a free loopback port; the
                ' listener is stopped at once so the server process can bind that port itself.
                Dim Probe As New TcpListener(IPAddress.Loopback, 0)
                Probe.Start()
                Dim Port As Integer = CType(Probe.LocalEndpoint, IPEndPoint).Port
                Probe.Stop()
                Dim Data As String = Path.Combine(Path.GetTempPath(), "mssql-" & Guid.NewGuid().ToString("N"))
                ' The server gets the port and an empty, uniquely named data folder. Standard
                ' output is redirected so the next step can wait for the server's first line.
                Dim Server = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Folder, "SqlServer.exe") & """ " & Port & " """ & Data & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Try
                    ' Blocks until the server prints its first line, so no connection is tried
                    ' before the process has written anything.
                    Server.StandardOutput.ReadLine()
                    ' Host and port joined by a comma is the form SqlClient takes in Data Source.
                    Dim ServerName As String = "127.0.0.1," & Port
                    Dim Refused As Boolean
                    ' The first-use dialog is answered twice. A save with the Remote source and no
                    ' password must raise the blank-password message. A second save with the Local
                    ' source and both password boxes filled must go through.
                    Dialogs("frmFirstUse") = Sub(f)
                                                 Dim d = DirectCast(f, frmFirstUse)
                                                 Commit(d.cmbDBType, "MSSQL")
                                                 ' A Remote source asks for the Admin's password as a Local one does.
                                                 Commit(d.cmbDbSource, "Remote") : d.txtServerName.Text = ServerName
                                                 Click(d.btnSave)
                                                 ' Remove returns True only if that message was
                                                 ' raised, and it also takes the message out, so the
                                                 ' later check that no message is left is not spoiled
                                                 ' by it.
                                                 Refused = Messages.Remove("Password Field cannot be blank")
                                                 Commit(d.cmbDbSource, "Local")
                                                 ' The server name is entered again after the source
                                                 ' changes, so the saved row carries it whatever the
                                                 ' switch did to the box.
                                                 d.txtServerName.Text = ServerName
                                                 d.txtPassword.Text = AdminPassword : d.txtPassword2.Text = AdminPassword
                                                 Click(d.btnSave)
                                             End Sub
                    ' The shared template of the other tests stays an Access one.
                    Environment.SetEnvironmentVariable("MP_TEMPLATE", Nothing)
                    FirstStart()
                    Assert.True(Refused)
                    ' The connection settings are kept in the Access system database even when the
                    ' company data is on SQL Server.
                    Assert.Equal({"MSSQL", "Local", ServerName}, Rows("logs/DBSystem.mdb", "select DBType, DbSource, ServerNameOrLocation from DBSettings").Rows(0).ItemArray)
                    Assert.False(File.Exists(Path.Combine(Folder, "logs", "DBAdmin.mdb")))
                    ' The test connects straight to the new catalog, apart from the program, to
                    ' check what first use seeded there.
                    Using c As New SqlConnection("Data Source=" & ServerName & ";Initial Catalog=DBFlexOPeration;User ID=sa;Password=x")
                        c.Open()
                        Dim Users As New DataTable
                        Users.Load(New SqlCommand("select UserId, UserType from users", c).ExecuteReader())
                        ' Single fails unless exactly one user row exists, and that row must be
                        ' the Admin.
                        Assert.Equal({"Admin", "Admin"}, Users.Rows.Cast(Of DataRow).Single().ItemArray)
                        Assert.Equal("NGN", New SqlCommand("select ParamValue from SystemParameters where FieldName='BaseCurrency'", c).ExecuteScalar())
                        Assert.Equal(12, CInt(New SqlCommand("select count(*) from PeriodDefinition", c).ExecuteScalar()))
                    End Using
                    Login("Admin", AdminPassword)
                    Assert.Empty(Messages)
                    With Forms.frmParent
                        Assert.True(.PanButtons.Enabled)
                        Assert.Equal({"Admin", CompanyName, "NGN"}, { .UID, .lblCompany.Text, .BaseCurrencyCode})
                        Assert.IsType(Of SqlConnection)(.Conn)
                    End With
                Finally
                    ' The server is waited on after Kill so that its data folder is free before
                    ' the folder is deleted. A failure to delete is swallowed so that cleanup
                    ' cannot fail the test.
                    Server.Kill() : Server.WaitForExit()
                    Try : Directory.Delete(Data, True) : Catch : End Try
                End Try
            End Sub)
    End Sub

End Class
