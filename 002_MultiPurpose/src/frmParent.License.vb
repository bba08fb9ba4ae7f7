Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class frmParent
    Inherits System.Windows.Forms.Form

    Public GL As Object
    Public ARP As Object
    Public INV As Object
    Public FA As Object
    Public POS As Object
    Public Church As Object
    Public WeightBridge As Object
    ''' <summary>
    ''' The module flags below are only ever set to 1, by LOADDLL, when the licensed module or
    ''' edition list names them. Nothing here clears them, so a flag set on an earlier call stays 1
    ''' after LOADDLL runs again at logout.
    ''' </summary>
    Public ModuleGL As Object
    Public ModuleARP As Object
    Public ModuleINV As Object
    Public ModuleFA As Object
    Public ModulePAYROLL As Object
    Public ModulePOS As Object
    Public ModuleChurch As Object
    Public ModuleSchool As Object
    Public ModuleWeightBridge As Object
    ''' <summary>
    ''' These license settings are filled only when LOADDLL finds their name in the decrypted
    ''' settings list. A setting missing from the list keeps its earlier value, or Nothing on the
    ''' first load.
    ''' </summary>
    Public ShowDisabledModule As Object
    Public NoOfUsers As Object
    Public MultiCurrency As Object
    Public LicenseType As Object
    Public NoOfDays As Object
    Public SystemAuthorisePlan As Object
    Public CompanyGrouping As Object
    Public MaxVoucherNo As Object
    Public MaxCustSuppNo As Object
    Public MaxStockNo As Object
    Public MaxFixedAssetsNo As Object
    Public MaxStaffNo As Object
    Public o As Object
    Public CoyCode As Object
    Public CoyName As Object
    Public CoyAddress As Object

    Private Sub LOADDLL()

        ' When the library file is missing, the activation dialog runs modally first. The LoadFile
        ' below expects the file to exist after that and raises an exception if it still does not.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\MPdll.dll") = False Then

            frmFlexActivate.ShowDialog()
            frmFlexActivate.Dispose()

        End If

        Dim dllAssembly = System.Reflection.Assembly.LoadFile(My.Application.Info.DirectoryPath & "\MPdll.dll")
        ' Every later call is made by name through reflection on this instance, so a member that
        ' the library lacks fails with MissingMethodException at that call.
        o = dllAssembly.CreateInstance("MPdll.MPdll")

        Dim ValueOfApple As Object
        ' The form itself is the single argument passed to every member call in this method.
        Dim args0 As Object() = New Object() {Me}
        ValueOfApple = o.GetType().InvokeMember("PawPaw", System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)

        ValueOfApple = Decrypt(ValueOfApple)

        ' The decrypted text is a list of setting names separated by "=". Each recognised name
        ' triggers one extra call and unrecognised names are ignored; for example,
        ' "NoOfUsers=MaxStockNo" fills only NoOfUsers and MaxStockNo.
        Dim Pear As Object() = ValueOfApple.Split("=")
        For i As Integer = 0 To Pear.Length - 1
            Select Case Pear(i).ToString
                Case "ShowModule"
                    ShowDisabledModule = o.GetType().InvokeMember("Banana0", System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)
                    ShowDisabledModule = Decrypt(ShowDisabledModule)

                Case "NoOfUsers"
                    NoOfUsers = o.GetType().InvokeMember("Banana1", System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)
                    ' Numeric settings go through CInt, which throws if the decrypted text is not
                    ' a number. The other settings keep the decrypted value as it was returned.
                    NoOfUsers = CInt(Decrypt(NoOfUsers))

                Case "MultiCurrency"
                    MultiCurrency = o.GetType().InvokeMember("Banana2", System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)
                    MultiCurrency = Decrypt(MultiCurrency)

                Case "LicenseType"
                    LicenseType = o.GetType().InvokeMember("Banana3", System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)
                    LicenseType = Decrypt(LicenseType)

                Case "NoOfDays"
                    NoOfDays = o.GetType().InvokeMember("Banana4", System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)
                    NoOfDays = CInt(Decrypt(NoOfDays))

                Case "ProcessAuthorisation"
                    SystemAuthorisePlan = o.GetType().InvokeMember("Banana5", System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)
                    SystemAuthorisePlan = Decrypt(SystemAuthorisePlan)

                Case "GroupCompanies"
                    CompanyGrouping = o.GetType().InvokeMember("Banana6", System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)
                    CompanyGrouping = Decrypt(CompanyGrouping)

                Case "MaxVoucherNo"
                    MaxVoucherNo = o.GetType().InvokeMember("Banana7", System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)
                    MaxVoucherNo = CInt(Decrypt(MaxVoucherNo))

                Case "MaxCustSuppNo"
                    MaxCustSuppNo = o.GetType().InvokeMember("Banana8", System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)
                    MaxCustSuppNo = CInt(Decrypt(MaxCustSuppNo))

                Case "MaxStockNo"
                    MaxStockNo = o.GetType().InvokeMember("Banana9", System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)
                    MaxStockNo = CInt(Decrypt(MaxStockNo))

                Case "MaxFixedAssetsNo"
                    MaxFixedAssetsNo = o.GetType().InvokeMember("Banana10", System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)
                    MaxFixedAssetsNo = CInt(Decrypt(MaxFixedAssetsNo))

                Case "MaxStaffNo"
                    MaxStaffNo = o.GetType().InvokeMember("Banana11", System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)
                    MaxStaffNo = CInt(Decrypt(MaxStaffNo))

                Case "EnableSync"
                    UseSync = o.GetType().InvokeMember("Banana12", System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)
                    UseSync = CInt(Decrypt(UseSync))


            End Select


        Next

        'COMPANY NAME
        Dim CoyKeyValue As New Dictionary(Of String, String)
        Dim DefaultCompany As Object = ""
        Dim CoyString As Object = ""

        Dim varNoOfCompanies = o.GetType().InvokeMember("Mango", System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)
        Dim NoOfCompanies As Object = CInt(Decrypt(varNoOfCompanies))


        ' The loop bound is inclusive, so it runs NoOfCompanies + 1 times: a count of 2 reads
        ' Apple0, Apple1 and Apple2, each with the matching Orange member.
        For i As Integer = 0 To NoOfCompanies
            Dim AppleValue As Object = o.GetType().InvokeMember("Apple" & i, System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)
            Dim OrangeValue As Object = o.GetType().InvokeMember("Orange" & i, System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)
            AppleValue = Decrypt(AppleValue)
            OrangeValue = Decrypt(OrangeValue)

            ' Each Apple value must contain an "=" because split(1) is read below. The part before
            ' it becomes the display name, and the trimmed part after it begins the key.
            Dim split As Object() = AppleValue.Split("=")


            ' CoyString keeps the first company's combined text and DefaultCompany keeps the last
            ' one's. With a single pass, both hold the same entry.
            If i = 0 Then
                CoyString = AppleValue & "=" & OrangeValue

            End If

            DefaultCompany = AppleValue & "=" & OrangeValue

            ' Dictionary.Add throws on a repeated key, so two companies with the same code and
            ' Orange value stop the load.
            CoyKeyValue.Add(split(1).ToString.Trim & "=" & OrangeValue, split(0).ToString)


        Next


        ' Binding a dictionary yields KeyValuePair items, so the combo shows the company name from
        ' Value and returns the code-plus-Orange text from Key.
        frmLogin.cmbCompany.DataSource = New BindingSource(CoyKeyValue, Nothing)
        frmLogin.cmbCompany.DisplayMember = "Value"
        frmLogin.cmbCompany.ValueMember = "Key"

        ' A count of 0 still means one company, so the selector is hidden and that company is used
        ' directly. In both branches the combined text must split into at least three parts, and
        ' the third part, taken from the Orange value, becomes CoyAddress.
        If NoOfCompanies = 0 Then
            frmLogin.cmbCompany.Visible = False
            frmLogin.lblCompany.Visible = False
            Dim Split As Object() = DefaultCompany.Split("=")
            CoyName = Trim(Split(0).ToString)
            CoyCode = Trim(Split(1).ToString)
            CoyAddress = Trim(Split(2).ToString)

        Else
            Dim split As Object() = CoyString.Split("=")

            CoyName = Trim(split(0).ToString)
            CoyCode = Trim(split(1).ToString)
            CoyAddress = Trim(split(2).ToString)
        End If

        'MODULES

        Dim varNoOfModules = o.GetType().InvokeMember("Tangerine", System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)
        Dim NoOfModules As Object = CInt(Decrypt(varNoOfModules))

        ' The bound is inclusive as in the company loop, so a count of 1 reads Tangerine0 and
        ' Tangerine1. Names not tested here set no flag.
        For i As Integer = 0 To NoOfModules

            Dim module1 As Object = o.GetType().InvokeMember("Tangerine" & i, System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)
            module1 = Decrypt(module1)

            If module1 = "GL" Then
                ModuleGL = 1
            End If
            If module1 = "ARP" Then
                ModuleARP = 1
            End If

            If module1 = "INV" Then
                ModuleINV = 1
            End If
            If module1 = "FA" Then
                ModuleFA = 1
            End If
            If module1 = "PAYROLL" Then
                ModulePAYROLL = 1
            End If

        Next


        'EDITIONS 
        Dim varNoOfEditions = o.GetType().InvokeMember("Sherry", System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)
        Dim NoOfEditions As Object = CInt(Decrypt(varNoOfEditions))

        ' Editions set ModuleChurch, ModulePOS, ModuleSchool and ModuleWeightBridge in the same
        ' way, reading Sherry0 through Sherry followed by the count.
        For i As Integer = 0 To NoOfEditions
            Dim module1 As Object = o.GetType().InvokeMember("Sherry" & i, System.Reflection.BindingFlags.InvokeMethod, Nothing, o, args0)
            module1 = Decrypt(module1)

            If module1 = "Church" Then
                ModuleChurch = 1
            End If
            If module1 = "POS" Then
                ModulePOS = 1
            End If
            If module1 = "SCHOOL" Then
                ModuleSchool = 1
            End If
            If module1 = "WeightBridge" Then
                ModuleWeightBridge = 1
            End If



        Next


    End Sub
End Class
