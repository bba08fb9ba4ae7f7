Imports System.Reflection

Public Class frmFlexActivate
    ''' <summary>
    ''' These connection, command and reader fields are shared by btnValidate_Click and
    ''' btnActivate_Click. Each handler assigns a new connection and command to them before use, so
    ''' no state carries over between clicks except through these references.
    ''' </summary>
    Dim data As SqlClient.SqlConnection
    Dim Tabledata As SqlClient.SqlCommand
    Dim Display As SqlClient.SqlDataReader
    ''' <summary>
    ''' Set by btnValidate_Click by joining the four key boxes. btnActivate_Click reads it later for
    ''' both its SELECT and its UPDATE. The Activate button only appears after a successful
    ''' validation or after choosing the non-Licensed path, so a key is in place before the licensed
    ''' branch runs.
    ''' </summary>
    Public ProductKey
    Public RemoteConnStr
    ''' <summary>
    ''' Holds "N" or "Y". It becomes "Y" only in cmbLicense_SelectionChangeCommitted when the user
    ''' picks anything other than "Licensed", and btnActivate_Click branches on it to skip the
    ''' database entirely.
    ''' </summary>
    Public DemoCliked

    Private Sub frmFlexActivate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormDesign.formProperties(Me)
        Me.DoubleBuffered = True
        ' The activation server's address is the ActivationServer setting of the program's .config
        ' file; without it the server is looked for on this computer.
        Dim ActivationServer As String = System.Configuration.ConfigurationManager.AppSettings("ActivationServer")
        ' AppSettings returns Nothing for an absent key, and in VB Nothing = "" is True, so a
        ' missing setting and an empty one both fall back to the loopback address.
        If ActivationServer = "" Then ActivationServer = "127.0.0.1"
        ' Every query in this form runs against the MPDLL catalog through this string. That
        ' includes the single-row lookup in btnValidate_Click and the read and update in
        ' btnActivate_Click.
        RemoteConnStr = "Data Source=" & ActivationServer & ";Initial Catalog=MPDLL;Persist Security Info=True;User ID=MPDLL;Pwd=YOUR_PASSWORD"
        DemoCliked = "N"
        ' The compact height of 210 fits the single-company inputs. btnValidate_Click grows the
        ' form to 305 when the multi-company grid has to be shown.
        Me.Size = New System.Drawing.Size(517, 210)
        ' The blank entry is added first and selected, so the list opens with no real choice made.
        ' Setting SelectedItem from code does not raise SelectionChangeCommitted, so nothing is
        ' hidden until the user actually picks.
        cmbLicense.Items.Add("")
        cmbLicense.Items.Add("Licensed")
        cmbLicense.Items.Add("Demo")
        cmbLicense.SelectedItem = ""
    End Sub

    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        Dim tmpQStr, UpdateData, ShellCommand
        Dim CurrentSysID As String


        ' The demo path never touches the database. It validates the two visible boxes and then
        ' activates with fixed option values.
        If DemoCliked = "Y" Then
            If txtCompanyName.Text = "" Then
                MsgBox("Company Name cannot be empty", vbInformation, Me.Text)
                Exit Sub
            ElseIf txtCompanyName.Text.Contains("=") Then
                MsgBox("Company Name cannot contain = sign", vbInformation, Me.Text)
                Exit Sub
            End If

            If txtCompanyAddress.Text = "" Then
                MsgBox("Company Address cannot be empty", vbInformation, Me.Text)
                Exit Sub
            ElseIf txtCompanyAddress.Text.Contains("=") Then
                MsgBox("Company Address cannot contain = sign", vbInformation, Me.Text)
                Exit Sub
            End If

            Try
                ' The fixed demo values are all five module codes, all four industries, one user,
                ' zero days, limits of 50, 15, 25, 10 and 5, and a single company with code "01".
                ' Because NoOfCoy is 1, only Apple0 and Orange0 are generated.
                ConstructCode(frmParent.Crypt(txtCompanyName.Text), frmParent.Crypt(txtCompanyAddress.Text), _
                    "GL=ARP=INV=FA=PAYROLL", "POS=SCHOOL=Church=WeightBridge", _
                    "Yes", 1, "No", _
                    "Licensed", 0, "No", "No", 50, 15, _
                    25, 10, 5, "No", _
                    frmParent.Crypt("01"), 1)
                ' CreateFile compiles whatever ConstructCode has just written into txtCode, so it
                ' must come after ConstructCode.
                CreateFile()
                MsgBox("Flex+ Activated Successfully", vbInformation, Me.Text)
                Me.Close()

            Catch ex As Exception
                ' Any failure in generation or compilation lands here. The form stays open, so the
                ' user can retry.
                MsgBox(ex.Message & " " & ex.StackTrace)
            End Try

            ' Leaving here keeps the demo click from falling through into the licensed database
            ' path below.
            Exit Sub
        End If


        Try
            data = New SqlClient.SqlConnection(RemoteConnStr)
            data.Open()
            tmpQStr = Nothing
            ' The RemoteUse='No' filter matches the one in btnValidate_Click and in the UPDATE
            ' further down, so the row that was validated is the row read and written here.
            tmpQStr = "SELECT * from MPdll where ProductKey=@ProductKey and RemoteUse='No'"
            Tabledata = New SqlClient.SqlCommand(tmpQStr, data)
            Tabledata.Parameters.AddWithValue("@ProductKey", ProductKey)
            Display = Tabledata.ExecuteReader()
            ' Only the first matching row is used. A key with no row goes to the "Incorrect
            ' Product Key" branch.
            If Display.Read = True Then
                Dim X As Int32
                Dim Y
                Dim tmpCoyName, tmpCoyAddress
                tmpCoyName = ""
                tmpCoyAddress = ""

                Dim NoOfCoy = Display("NoOfCoy")
                Dim CoyCode = Display("CoyCode")

                ' The stored name and address serve as defaults. They are replaced by typed text
                ' only when btnValidate_Click made the inputs visible, which it does only when the
                ' stored values were null or empty.
                If IsDBNull(Display("CoyName")) = False Then
                    tmpCoyName = Display("CoyName")
                End If

                If IsDBNull(Display("CoyAddress")) = False Then
                    tmpCoyAddress = Display("CoyAddress")
                End If

                If NoOfCoy = 1 Then

                    ' Visible is the signal that entry is required. When a previous activation
                    ' already stored a name, the box stays hidden and the stored value is reused
                    ' unchanged.
                    If txtCompanyName.Visible = True Then
                        If txtCompanyName.Text = "" Then
                            MsgBox("Company Name cannot be empty", vbInformation, Me.Text)
                            data.Close()
                            Exit Sub
                        ElseIf txtCompanyName.Text.Contains("=") Then
                            MsgBox("Company Name cannot contain = sign", vbInformation, Me.Text)
                            data.Close()
                            Exit Sub
                        End If
                        tmpCoyName = txtCompanyName.Text
                    End If

                    If txtCompanyAddress.Visible = True Then
                        If txtCompanyAddress.Text = "" Then
                            MsgBox("Company Address cannot be empty", vbInformation, Me.Text)
                            data.Close()
                            Exit Sub
                        ElseIf txtCompanyAddress.Text.Contains("=") Then
                            MsgBox("Company Address cannot contain = sign", vbInformation, Me.Text)
                            data.Close()
                            Exit Sub
                        End If
                        tmpCoyAddress = txtCompanyAddress.Text
                    End If

                Else

                    ' Each grid row contributes one company, and names and addresses are joined
                    ' with "=" in row order. For example, rows "A"/"X" and "B"/"Y" give tmpCoyName
                    ' "A=B" and tmpCoyAddress "X=Y".
                    If dgvCoy.Visible = True Then

                        For X = 0 To dgvCoy.Rows.Count - 1 Step 1

                            ' AddRowsToGrid creates each row with "" in the name and address
                            ' cells, so a row the user never filled fails this empty check.
                            If dgvCoy.Rows(X).Cells("clmCoyName").Value = "" Then
                                MsgBox("Company Name cannot be empty on row " & X + 1, vbInformation, Me.Text)
                                data.Close()
                                Exit Sub
                            ElseIf dgvCoy.Rows(X).Cells("clmCoyName").Value.Contains("=") Then
                                MsgBox("Company Name cannot contain = sign on row " & X + 1, vbInformation, Me.Text)
                                data.Close()
                                Exit Sub
                            End If
                            ' The first row starts the string, so there is no leading "=", and the
                            ' piece count equals the row count.
                            If X = 0 Then
                                tmpCoyName = dgvCoy.Rows(X).Cells("clmCoyName").Value
                            Else
                                tmpCoyName = tmpCoyName & "=" & dgvCoy.Rows(X).Cells("clmCoyName").Value
                            End If

                            If dgvCoy.Rows(X).Cells("clmCoyAddr").Value = "" Then
                                MsgBox("Company Address cannot be empty on row " & X + 1, vbInformation, Me.Text)
                                data.Close()
                                Exit Sub
                            ElseIf dgvCoy.Rows(X).Cells("clmCoyAddr").Value.Contains("=") Then
                                MsgBox("Company Address cannot contain = sign on row " & X + 1, vbInformation, Me.Text)
                                data.Close()
                                Exit Sub
                            End If
                            If X = 0 Then
                                tmpCoyAddress = dgvCoy.Rows(X).Cells("clmCoyAddr").Value
                            Else
                                tmpCoyAddress = tmpCoyAddress & "=" & dgvCoy.Rows(X).Cells("clmCoyAddr").Value
                            End If
                        Next
                    End If

                End If

                ' Modules and Industries are "="-separated lists such as the demo's
                ' "GL=ARP=INV=FA=PAYROLL". DBNull becomes "" so that ConstructCode can still call
                ' Split, and it then reports a count of -1.
                Dim SysModules = Display("Modules")
                Dim IndSpec = Display("Industries")

                If IsDBNull(SysModules) = True Then
                    SysModules = ""
                End If
                If IsDBNull(IndSpec) = True Then
                    IndSpec = ""
                End If

                ' ConstructCode indexes pieces 0 to NoOfCoy-1 of the split name, address and
                ' company-code arguments. Each of these must therefore yield at least NoOfCoy
                ' pieces, or that call throws and the catch below reports it. All reads from
                ' Display happen here, before the connection is closed.
                ConstructCode(frmParent.Crypt(tmpCoyName), frmParent.Crypt(tmpCoyAddress), _
                SysModules, IndSpec, _
                Display("ShowModule"), Display("NoOfUsers"), Display("MultiCurrency"), _
                "Licensed", Display("NoOfDays"), Display("ProcessAuthorisation"), _
                Display("GroupCompanies"), Display("MaxVoucherNo"), Display("MaxCustSuppNo"), _
                Display("MaxStockNo"), Display("MaxFixedAssetsNo"), Display("MaxStaffNo"), _
                Display("EnableSync"), frmParent.Crypt(CoyCode), NoOfCoy)

                ' Closing the connection also ends the open reader. Reopening then gives a
                ' connection free to run the UPDATE, and nothing from Display may be read after
                ' this point.
                data.Close()
                ' This fingerprint is saved as CurrentSysID. btnValidate_Click compares against it
                ' on later validations of single-user keys.
                CurrentSysID = FingerPrint.Value()

                'Call the updater
                data.Open()
                tmpQStr = Nothing
                ' The plain joined names and addresses are stored, not the values passed through
                ' frmParent.Crypt. On the next validation CoyName is no longer empty, so the
                ' inputs stay hidden and the single-user check applies instead.
                tmpQStr = "update MPdll set CoyName=@CoyName,CoyAddress=@CoyAddress, " & _
                "CurrentSysID=@CurrentSysID where ProductKey=@ProductKey and RemoteUse='No' "

                Tabledata = New SqlClient.SqlCommand(tmpQStr, data)
                Tabledata.Parameters.AddWithValue("@CoyName", tmpCoyName)
                Tabledata.Parameters.AddWithValue("@CoyAddress", tmpCoyAddress)
                Tabledata.Parameters.AddWithValue("@CurrentSysID", CurrentSysID)
                Tabledata.Parameters.AddWithValue("@ProductKey", ProductKey)
                Tabledata.ExecuteNonQuery()
                data.Close()

                ' The assembly is compiled only after the database row records this activation.
                CreateFile()
                MsgBox("Flex+ Activated Successfully", vbInformation, Me.Text)
                Me.Close()

            Else
                ' The connection is closed before the message box, so it is not held open while
                ' the dialog waits.
                data.Close()
                MsgBox("Incorrect Product Key", vbInformation, Me.Text)
            End If

        Catch ex As Exception
            MsgBox(ex.Message & " " & ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Compiles the VB source held in txtCode into a class library named MPdll.dll. Because the
    ''' name is relative, the file lands in the process's current directory. Success is judged by
    ''' whether an instance of MPdll.MPdll can be created from the compiled assembly.
    ''' </summary>
    Private Sub CreateFile()
        Dim instArgs() As Object
        If txtCode.Text.Trim <> "" Then
            Dim cnt As Integer
            Dim vbProvider As New VBCodeProvider

            Dim ICodeComp As System.CodeDom.Compiler.ICodeCompiler = vbProvider.CreateCompiler()
            Dim cp As New System.CodeDom.Compiler.CompilerParameters


            'Make sure we have a DLL 
            cp.GenerateExecutable = False

            ' Without a directory, the output path resolves against the current working directory,
            ' not necessarily the executable's folder.
            cp.OutputAssembly = "MPdll.dll"

            'compile the input
            Dim cr As System.CodeDom.Compiler.CompilerResults


            Dim loadedAssembly As System.Reflection.Assembly

            Dim myseError As System.CodeDom.Compiler.CompilerError

            cp.MainClass = "MPdll"
            'add references to the other Referenced Assemblies in the project
            For Each loadedAssembly In System.AppDomain.CurrentDomain.GetAssemblies
                cp.ReferencedAssemblies.Add(loadedAssembly.Location)
            Next

            ' The source compiled here comes from ConstructCode, which writes namespace MPdll and
            ' class MPdll, matching the type name used below.
            cr = ICodeComp.CompileAssemblyFromSource(cp, txtCode.Text)

            ' Compiler errors are listed in ListBox1 with their line numbers, which refer to lines
            ' of the text in txtCode.
            For Each myseError In cr.Errors
                ListBox1.Items.Add("Error N. " & myseError.ErrorText & " Message: " & _
                                    myseError.ErrorText & " Line " & myseError.Line)
            Next

            Dim objInstance As New Object


            ' The created instance is not kept. It only serves as a check that the compiled
            ' assembly contains type MPdll.MPdll.
            objInstance = cr.CompiledAssembly.CreateInstance("MPdll.MPdll", False, BindingFlags.CreateInstance, Nothing, instArgs, Nothing, Nothing)

            If Not objInstance Is Nothing Then

            Else
                MsgBox("Compile Error")
            End If

        Else
            MsgBox("Write VB.Net code to compile")
        End If
    End Sub

    ''' <summary>
    ''' Writes VB source into txtCode for a class whose shared functions each ignore their argument
    ''' and return one fixed string literal. Mango returns the last company index, AppleN and
    ''' OrangeN return each company's name with code and its address, and PawPaw returns the
    ''' option-name list. BananaN returns each option value, Tangerine and TangerineN return the
    ''' module count and codes, and Sherry and SherryN return the industry count and names. Most of
    ''' these values pass through frmParent.Crypt first.
    ''' </summary>
    Private Sub ConstructCode(ByVal CoyName, ByVal CoyAddress, ByVal SysModules, ByVal IndSpec, ByVal ShowModule, ByVal NoOfUsers, ByVal MultiCurrency, _
                              ByVal LicenseType, ByVal NoOfDays, ByVal ProcessAuthorisation, ByVal GroupCompanies, ByVal MaxVoucherNo, _
                              ByVal MaxCustSuppNo, ByVal MaxStockNo, ByVal MaxFixedAssetsNo, ByVal MaxStaffNo, ByVal EnableSync, ByVal CoyCode, ByVal NoOfCoy)
        Dim X As Integer
        ' Q holds one double-quote character, since """" is a single escaped quote in VB. It wraps
        ' every value as a string literal in the generated source, so a value containing a double
        ' quote would end that literal early and the generated code would not compile.
        Dim Q = """"


        Dim tmpNoOfCoy = frmParent.Crypt("0")
        txtCode.Text = "namespace MPdll"
        txtCode.AppendText(Environment.NewLine + "Public Class MPdll")
        txtCode.AppendText(Environment.NewLine + "")

        ' Each argument is split on "=" into one piece per company. For example, NoOfCoy 2 with
        ' CoyCode "01=02" gives pieces "01" and "02", which Apple0 and Apple1 use.
        Dim tmpCoyCode = CoyCode.Split("=")
        Dim tmpCoyName = CoyName.Split("=")
        Dim tmpCoyAddress = CoyAddress.Split("=")

        'Passing the NoOfCoy to the deployed option
        tmpNoOfCoy = frmParent.Crypt(NoOfCoy - 1)
        ' Mango carries NoOfCoy - 1, the highest company index, so 3 companies store Crypt(2) and
        ' the demo's single company stores Crypt(0).
        txtCode.AppendText(Environment.NewLine + "    Shared Function Mango(ByVal varVariable)")
        txtCode.AppendText(Environment.NewLine + "        varVariable = " & Q & "" & tmpNoOfCoy & Q & "")
        txtCode.AppendText(Environment.NewLine + "        Return varVariable")
        txtCode.AppendText(Environment.NewLine + "    End Function")
        txtCode.AppendText(Environment.NewLine + "")

        'Passing the company name to the deployed option.
        tmpCoyName(X).ToString()
        ' AppleN returns the name piece and code piece joined by " = " with surrounding spaces.
        ' For example, company index 1 gives function Apple1 returning name(1) & " = " & code(1).
        For X = 0 To NoOfCoy - 1
            txtCode.AppendText(Environment.NewLine + "    Shared Function Apple" & X & "(ByVal varVariable)")
            txtCode.AppendText(Environment.NewLine + "        varVariable = " & Q & "" & tmpCoyName(X).ToString() & " = " & tmpCoyCode(X).ToString() & Q & "")
            txtCode.AppendText(Environment.NewLine + "        Return varVariable")
            txtCode.AppendText(Environment.NewLine + "    End Function")
            txtCode.AppendText(Environment.NewLine + "")
        Next

        ''Passing the company address to the deployed option.
        For X = 0 To NoOfCoy - 1
            ' OrangeN is numbered the same way as AppleN, so Orange1 holds the address of the
            ' company whose name is in Apple1.
            txtCode.AppendText(Environment.NewLine + "    Shared Function Orange" & X & "(ByVal varVariable)")
            txtCode.AppendText(Environment.NewLine + "        varVariable = " & Q & "" & tmpCoyAddress(X).ToString() & Q & "")
            txtCode.AppendText(Environment.NewLine + "        Return varVariable")
            txtCode.AppendText(Environment.NewLine + "    End Function")
            txtCode.AppendText(Environment.NewLine + "")
        Next

        ' The position of each name in this list becomes the Banana suffix: ShowModule is Banana0,
        ' NoOfUsers is Banana1, and so on to MaxStaffNo as Banana11. PawPaw stores this same list
        ' so the two can be matched by index.
        Dim tmpenOptions = "ShowModule=NoOfUsers=MultiCurrency=LicenseType=NoOfDays=" & _
                    "ProcessAuthorisation=GroupCompanies=MaxVoucherNo=MaxCustSuppNo=MaxStockNo=MaxFixedAssetsNo=MaxStaffNo"
        Dim tmpenOptions2 = frmParent.Crypt(tmpenOptions)

        txtCode.AppendText(Environment.NewLine + "    Shared Function PawPaw(ByVal varVariable)")
        txtCode.AppendText(Environment.NewLine + "        varVariable = " & Q & tmpenOptions2 & Q & "")
        txtCode.AppendText(Environment.NewLine + "        Return varVariable")
        txtCode.AppendText(Environment.NewLine + "    End Function")
        txtCode.AppendText(Environment.NewLine + "")

        'start enunciating here
        Dim tmrarray = tmpenOptions.Split("=")

        ' For each listed name, the If chain below picks the matching parameter. tmParam starts as
        ' "", so a name with no match would produce Crypt("").
        For X = 0 To tmrarray.Length - 1 Step 1

            Dim tmParam = ""

            If tmrarray(X).ToString() = "ShowModule" Then
                tmParam = ShowModule
            End If

            If tmrarray(X).ToString() = "NoOfUsers" Then
                tmParam = NoOfUsers
            End If

            If tmrarray(X).ToString() = "MultiCurrency" Then
                tmParam = MultiCurrency
            End If

            If tmrarray(X).ToString() = "LicenseType" Then
                tmParam = LicenseType
            End If

            If tmrarray(X).ToString() = "NoOfDays" Then
                tmParam = NoOfDays
            End If

            If tmrarray(X).ToString() = "ProcessAuthorisation" Then
                tmParam = ProcessAuthorisation
            End If

            If tmrarray(X).ToString() = "GroupCompanies" Then
                tmParam = GroupCompanies
            End If

            If tmrarray(X).ToString() = "MaxVoucherNo" Then
                tmParam = MaxVoucherNo
            End If

            If tmrarray(X).ToString() = "MaxCustSuppNo" Then
                tmParam = MaxCustSuppNo
            End If

            If tmrarray(X).ToString() = "MaxStockNo" Then
                tmParam = MaxStockNo
            End If

            If tmrarray(X).ToString() = "MaxFixedAssetsNo" Then
                tmParam = MaxFixedAssetsNo
            End If

            If tmrarray(X).ToString() = "MaxStaffNo" Then
                tmParam = MaxStaffNo
            End If

            If tmrarray(X).ToString() = "EnableSync" Then
                tmParam = EnableSync
            End If

            ' The stored value is frmParent.Crypt of the raw parameter. For example, the demo's
            ' NoOfUsers of 1 makes Banana1 return Crypt(1).
            Dim tmpLine = "        varVariable = " & Q & frmParent.Crypt(tmParam) & Q & ""
            txtCode.AppendText(Environment.NewLine + "    Shared Function Banana" & X & "(ByVal varVariable)")
            txtCode.AppendText(Environment.NewLine + "        " & tmpLine)
            txtCode.AppendText(Environment.NewLine + "        Return varVariable")
            txtCode.AppendText(Environment.NewLine + "    End Function")
            txtCode.AppendText(Environment.NewLine + "")

        Next X

        'Tangerine is the System Modules

        'putting this pravt to get unselected modules set theeyw to blank
        Dim Sysmodulearr As Integer = -1
        ' Splitting "" gives a one-element array holding "", which is why Sysmodulearr is set only
        ' when SysModules is non-empty. For example, "GL=ARP=INV=FA=PAYROLL" gives 4, and an empty
        ' list stays -1.
        Dim SysmodulesArray() As String = SysModules.Split("=")

        If SysModules <> "" Then Sysmodulearr = SysmodulesArray.Length - 1

        txtCode.AppendText(Environment.NewLine + "    Shared Function Tangerine(ByVal varVariable)")
        txtCode.AppendText(Environment.NewLine + "        varVariable = " & Q & frmParent.Crypt(Sysmodulearr) & Q & "")
        txtCode.AppendText(Environment.NewLine + "        Return varVariable")
        txtCode.AppendText(Environment.NewLine + "    End Function")
        txtCode.AppendText(Environment.NewLine + "")

        Dim dude As Integer
        ' TangerineN is emitted only for the five known codes, and N is the code's position in the
        ' list. Unknown codes leave gaps: "GL=XYZ=FA" produces Tangerine0 and Tangerine2 only.
        For dude = 0 To SysmodulesArray.Length - 1 Step 1
            Dim tmparsm = frmParent.Crypt(SysmodulesArray(dude).ToString)
            If SysmodulesArray(dude).ToString = "GL" Then
                txtCode.AppendText(Environment.NewLine + "    Shared Function Tangerine" & dude & "(ByVal varVariable)")
                txtCode.AppendText(Environment.NewLine + "        varVariable = " & Q & tmparsm & Q & "")
                txtCode.AppendText(Environment.NewLine + "        Return varVariable")
                txtCode.AppendText(Environment.NewLine + "    End Function")
                txtCode.AppendText(Environment.NewLine + "")
            End If
            If SysmodulesArray(dude).ToString = "ARP" Then
                txtCode.AppendText(Environment.NewLine + "    Shared Function Tangerine" & dude & "(ByVal varVariable)")
                txtCode.AppendText(Environment.NewLine + "        varVariable = " & Q & tmparsm & Q & "")
                txtCode.AppendText(Environment.NewLine + "        Return varVariable")
                txtCode.AppendText(Environment.NewLine + "    End Function")
                txtCode.AppendText(Environment.NewLine + "")
            End If
            If SysmodulesArray(dude).ToString = "INV" Then
                txtCode.AppendText(Environment.NewLine + "    Shared Function Tangerine" & dude & "(ByVal varVariable)")
                txtCode.AppendText(Environment.NewLine + "        varVariable = " & Q & tmparsm & Q & "")
                txtCode.AppendText(Environment.NewLine + "        Return varVariable")
                txtCode.AppendText(Environment.NewLine + "    End Function")
                txtCode.AppendText(Environment.NewLine + "")
            End If
            If SysmodulesArray(dude).ToString = "FA" Then
                txtCode.AppendText(Environment.NewLine + "    Shared Function Tangerine" & dude & "(ByVal varVariable)")
                txtCode.AppendText(Environment.NewLine + "        varVariable = " & Q & tmparsm & Q & "")
                txtCode.AppendText(Environment.NewLine + "        Return varVariable")
                txtCode.AppendText(Environment.NewLine + "    End Function")
                txtCode.AppendText(Environment.NewLine + "")
            End If
            If SysmodulesArray(dude).ToString = "PAYROLL" Then
                txtCode.AppendText(Environment.NewLine + "    Shared Function Tangerine" & dude & "(ByVal varVariable)")
                txtCode.AppendText(Environment.NewLine + "        varVariable = " & Q & tmparsm & Q & "")
                txtCode.AppendText(Environment.NewLine + "        Return varVariable")
                txtCode.AppendText(Environment.NewLine + "    End Function")
                txtCode.AppendText(Environment.NewLine + "")
            End If
        Next


        'Sherry is the Industries

        'putting this pravt to get unselected modules set it to blank
        Dim IndSpecarr As Integer = -1
        ' The same counting rule as for modules applies: an empty industry list gives -1, and
        ' "POS=SCHOOL=Church=WeightBridge" gives 3.
        Dim IndSpecArray() As String = IndSpec.Split("=")

        If IndSpec <> "" Then IndSpecarr = IndSpecArray.Length - 1

        txtCode.AppendText(Environment.NewLine + "    Shared Function Sherry(ByVal varVariable)")
        txtCode.AppendText(Environment.NewLine + "        varVariable = " & Q & frmParent.Crypt(IndSpecarr) & Q & "")
        txtCode.AppendText(Environment.NewLine + "        Return varVariable")
        txtCode.AppendText(Environment.NewLine + "    End Function")
        txtCode.AppendText(Environment.NewLine + "")

        Dim indIdx As Integer
        ' SherryN is emitted only for the four industry names, matched case-sensitively as
        ' written. N is the name's position in the list, so unknown names leave gaps in the
        ' numbering.
        For indIdx = 0 To IndSpecArray.Length - 1 Step 1
            Dim tmpeil = frmParent.Crypt(IndSpecArray(indIdx).ToString())
            If IndSpecArray(indIdx).ToString = "Church" Then
                txtCode.AppendText(Environment.NewLine + "    Shared Function Sherry" & indIdx & "(ByVal varVariable)")
                txtCode.AppendText(Environment.NewLine + "        varVariable = " & Q & tmpeil & Q & "")
                txtCode.AppendText(Environment.NewLine + "        Return varVariable")
                txtCode.AppendText(Environment.NewLine + "    End Function")
                txtCode.AppendText(Environment.NewLine + "")
            End If
            If IndSpecArray(indIdx).ToString = "POS" Then
                txtCode.AppendText(Environment.NewLine + "    Shared Function Sherry" & indIdx & "(ByVal varVariable)")
                txtCode.AppendText(Environment.NewLine + "        varVariable = " & Q & tmpeil & Q & "")
                txtCode.AppendText(Environment.NewLine + "        Return varVariable")
                txtCode.AppendText(Environment.NewLine + "    End Function")
                txtCode.AppendText(Environment.NewLine + "")
            End If
            If IndSpecArray(indIdx).ToString = "SCHOOL" Then
                txtCode.AppendText(Environment.NewLine + "    Shared Function Sherry" & indIdx & "(ByVal varVariable)")
                txtCode.AppendText(Environment.NewLine + "        varVariable = " & Q & tmpeil & Q & "")
                txtCode.AppendText(Environment.NewLine + "        Return varVariable")
                txtCode.AppendText(Environment.NewLine + "    End Function")
                txtCode.AppendText(Environment.NewLine + "")
            End If
            If IndSpecArray(indIdx).ToString = "WeightBridge" Then
                txtCode.AppendText(Environment.NewLine + "    Shared Function Sherry" & indIdx & "(ByVal varVariable)")
                txtCode.AppendText(Environment.NewLine + "        varVariable = " & Q & tmpeil & Q & "")
                txtCode.AppendText(Environment.NewLine + "        Return varVariable")
                txtCode.AppendText(Environment.NewLine + "    End Function")
                txtCode.AppendText(Environment.NewLine + "")
            End If
        Next

        ' Closes the class and namespace opened at the start, which CreateFile relies on when it
        ' instantiates MPdll.MPdll.
        txtCode.AppendText(Environment.NewLine + "")
        txtCode.AppendText(Environment.NewLine + "End Class")
        txtCode.AppendText(Environment.NewLine + "end namespace")

    End Sub

    ''' <summary>
    ''' Focus moves on after four characters in each box. Four boxes of four give the 16 characters
    ''' btnValidate_Click requires, and the last box wraps back to the first.
    ''' </summary>
    Private Sub txtProdBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProdBox1.TextChanged
        If Len(txtProdBox1.Text) = 4 Then
            txtProdBox2.Focus()
        End If
    End Sub

    Private Sub txtProdBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProdBox2.TextChanged
        If Len(txtProdBox2.Text) = 4 Then
            txtProdBox3.Focus()
        End If
    End Sub

    Private Sub txtProdBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProdBox3.TextChanged
        If Len(txtProdBox3.Text) = 4 Then
            txtProdBox4.Focus()
        End If
    End Sub

    Private Sub txtProdBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProdBox4.TextChanged
        If Len(txtProdBox4.Text) = 4 Then
            txtProdBox1.Focus()
        End If
    End Sub


    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        ProductKey = txtProdBox1.Text + txtProdBox2.Text + txtProdBox3.Text + txtProdBox4.Text

        ' Only the length is checked here. Any 16 characters pass, and the database lookup decides
        ' whether the key exists.
        If Len(ProductKey) <> 16 Then
            MsgBox("No of digits of Product Key must be 16", vbInformation, Me.Text)
            Exit Sub
        End If

        ' A connection failure gets its own message, separate from query errors, which the second
        ' Try reports with ex.Message.
        Try
            data = New SqlClient.SqlConnection(RemoteConnStr)
            data.Open()
        Catch ex As Exception
            MsgBox("Cannot connect to Flex+ Server, please check your internet connection or contact your administrator ", vbInformation, Me.Text)
            Exit Sub
        End Try

        Try
            ' TOP 1 limits the result to one row, matching the single Read that btnActivate_Click
            ' performs for the same key.
            Dim tmpQStr = "SELECT TOP 1 CoyName,CoyAddress,NoOfUsers,CurrentSysID,NoOfCoy,CoyCode from MPdll where ProductKey=@ProductKey " & _
                            "and RemoteUse='No'"
            Tabledata = New SqlClient.SqlCommand(tmpQStr, data)
            Tabledata.Parameters.AddWithValue("@ProductKey", ProductKey)
            Display = Tabledata.ExecuteReader()
            If Display.Read = True Then
                Dim tmpCoyName = Display("CoyName")
                Dim tmpCoyAddress = Display("CoyAddress")
                Dim NoOfCoy = Display("NoOfCoy")
                Dim CoyCode = Display("CoyCode")

                ' A null or empty stored name means the key has not been activated with company
                ' details. One company shows the single name box, and more than one shows the grid
                ' with a row per company.
                If IsDBNull(tmpCoyName) = True Then

                    If CInt(NoOfCoy) = 1 Then
                        txtCompanyName.Visible = True
                        lblCompanyName.Visible = True
                        lblCompanyName2.Visible = True
                    Else
                        dgvCoy.Visible = True
                        Me.Size = New System.Drawing.Size(517, 305)
                        AddRowsToGrid(NoOfCoy, CoyCode)
                    End If

                ElseIf tmpCoyName = "" Then

                    If CInt(NoOfCoy) = 1 Then
                        txtCompanyName.Visible = True
                        lblCompanyName.Visible = True
                        lblCompanyName2.Visible = True
                    Else
                        dgvCoy.Visible = True
                        Me.Size = New System.Drawing.Size(517, 305)
                        AddRowsToGrid(NoOfCoy, CoyCode)
                    End If

                ElseIf Display("NoOfUsers") = 1 Then
                    Dim tmpCurrentSysID = Display("CurrentSysID")
                    ' DBNull becomes "", so a key whose CurrentSysID was never written fails the
                    ' comparison against any real fingerprint.
                    If IsDBNull(tmpCurrentSysID) = True Then
                        tmpCurrentSysID = ""
                    End If
                    Dim SysID As String = FingerPrint.Value()

                    If SysID <> tmpCurrentSysID Then
                        data.Close()
                        MsgBox("This key cannot be installed on mutiple systems, please make sure that it is installed on the first system it was installed on", vbInformation, Me.Text)
                        Exit Sub
                    End If

                End If

                ' The address is checked independently of the name. When both are missing on a
                ' multi-company key, AddRowsToGrid runs twice, but it clears the grid first, so
                ' the rows are not duplicated.
                If IsDBNull(tmpCoyAddress) = True Then

                    If CInt(NoOfCoy) = 1 Then
                        txtCompanyAddress.Visible = True
                        lblCompanyAddress.Visible = True
                        lblCompanyName2.Visible = True
                    Else
                        dgvCoy.Visible = True
                        Me.Size = New System.Drawing.Size(517, 305)
                        AddRowsToGrid(NoOfCoy, CoyCode)
                    End If

                ElseIf tmpCoyAddress = "" Then

                    If CInt(NoOfCoy) = 1 Then
                        txtCompanyAddress.Visible = True
                        lblCompanyAddress.Visible = True
                        lblCompanyName2.Visible = True
                    Else
                        dgvCoy.Visible = True
                        Me.Size = New System.Drawing.Size(517, 305)
                        AddRowsToGrid(NoOfCoy, CoyCode)
                    End If

                End If


                ' Activate appears only once a key row is found, and ProductKey stays set for
                ' btnActivate_Click to reuse.
                btnActivate.Visible = True
                data.Close()
                MsgBox("Product Key Validated Successfully, please click on Activate to continue", vbInformation, Me.Text)
            Else
                data.Close()
                MsgBox("Invalid Product Key, please supply the correct product key", vbInformation, Me.Text)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, Me.Text)
        End Try

    End Sub

    Private Sub cmbLicense_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLicense.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' This event fires only on a user's choice. Picking "Licensed" shows the key boxes. Any other
    ''' pick, including the blank entry, shows the company inputs for the demo path and sets
    ''' DemoCliked to "Y".
    ''' </summary>
    Private Sub cmbLicense_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLicense.SelectionChangeCommitted
        lblLicense.Visible = False
        cmbLicense.Visible = False

        If cmbLicense.SelectedItem = "Licensed" Then

            lblProduct.Visible = True
            txtProdBox1.Visible = True
            txtProdBox2.Visible = True
            txtProdBox3.Visible = True
            txtProdBox4.Visible = True
            btnValidate.Visible = True
        Else
            txtCompanyName.Visible = True
            lblCompanyName.Visible = True
            lblCompanyName2.Visible = True
            txtCompanyAddress.Visible = True
            lblCompanyAddress.Visible = True
            btnActivate.Visible = True
            DemoCliked = "Y"
        End If
    End Sub

    ''' <summary>
    ''' Builds one grid row per company, with blank name and address cells and the company code
    ''' piece in the third column. For example, NoOfCoy 3 with "01=02=03" gives rows coded 01, 02
    ''' and 03. CoyCode must split into at least NoOfCoy pieces.
    ''' </summary>
    Private Sub AddRowsToGrid(ByVal NoOfCoy As Integer, ByVal CoyCode As String)
        Dim i As Integer = 1
        Dim mArray
        ' Clearing first keeps repeated calls from btnValidate_Click from stacking extra rows,
        ' which would change the joined names in btnActivate_Click.
        dgvCoy.Rows.Clear()
        mArray = CoyCode.Split("=")
        For i = 0 To NoOfCoy - 1
            dgvCoy.Rows.Add("", "", mArray(i).ToString)
        Next
    End Sub

End Class
