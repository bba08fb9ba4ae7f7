''' <summary>
''' Enforces plan and license limits for the current company by reading limits from shared fields on
''' frmParent and counting that company's matching rows. Most checks set frmParent.DBIndex, run a
''' COUNT through DBCONN.GetDbScalar, and report a breach by setting the ByRef ErrorInd to "Y" and
''' msg to an explanation, so callers pass both in and test them afterwards. In UserRegistration,
''' LicenseTest and OtherNonVoucherPrograms a zero limit skips the check. LicenseTest instead
''' reports through message boxes and ends the program once the allowed days have passed.
''' </summary>
Public Class ValidateRestrictions
    Public Shared Sub UserRegistration(ByRef ErrorInd, ByRef msg)
        If frmParent.NoOfUsers <> 0 Then
            frmParent.DBIndex = 1 : Dim count
            ' Single quotes in the company code are doubled so the value stays inside the SQL
            ' string literal.
            count = 0 : Call DBCONN.GetDbScalar("Select COUNT(UserId) from users where CompanyCode='" & _
            Replace(CStr(frmParent.CoyCode), "'", "''") & "'", count)
            ' Existing users count toward the limit, so with NoOfUsers 5 and count 5 a new user is
            ' refused, while count 4 passes.
            If frmParent.NoOfUsers <= count Then
                msg = "No Of Licensed users for the system is-> " & frmParent.NoOfUsers & " and No Of Users currently " _
                & "in the system is-> " & count & ". You have reached the maximum number of users " _
                & "allowed in the system" : ErrorInd = "Y"
            End If
        End If
    End Sub
    Public Shared Sub MultiCurrency(ByRef ErrorInd, ByRef msg)
        If frmParent.MultiCurrency = "No" Then
            frmParent.DBIndex = 1 : Dim Count
            Count = 0 : Call DBCONN.GetDbScalar("Select COUNT(EntryCode) from Entries where CompanyCode='" & _
            Replace(CStr(frmParent.CoyCode), "'", "''") & "' " & "and EntryType='Currency'", Count)
            ' Without multi-currency any single existing currency entry blocks another one, so a
            ' count of 1 already fails.
            If Count >= 1 Then
                msg = "The multi currency feature is not enabled for this plan, you cannot have more than one currency at the same time, the current no of currency registered is-> " & Count : ErrorInd = "Y"
            End If
        End If
    End Sub
    Public Shared Sub LicenseTest(ByVal InstallationDate)
        If frmParent.NoOfDays <> 0 Then
            Dim TodaysDate, ChkDiff
            TodaysDate = Format(Now, "dd/MMM/yyyy")
            ' Today is formatted to a day-level string first, so DateDiff compares whole days from
            ' InstallationDate without the time of day.
            ChkDiff = DateDiff(DateInterval.Day, InstallationDate, TodaysDate)
            ' On the installation day itself the difference is zero and no message is shown.
            If ChkDiff <> 0 Then
                ' With NoOfDays 60 and ChkDiff 61 the program ends; with ChkDiff 40 there are 20
                ' days left, under 30, so the countdown warning appears instead.
                If ChkDiff > frmParent.NoOfDays Then
                    MsgBox("The PERIOD FOR THE SOFTWARE HAS ELASPSED, KINDLY VISIT " _
                    & "http://www.vendor.example or your administrator for further usage " _
                    & "of Flex+ ERP Solution", MsgBoxStyle.Information, "Lecense Expiration") : End
                Else
                    If frmParent.NoOfDays - ChkDiff < 30 Then
                        MsgBox("The No Of days left for the Trial Version of this Software is -> " _
                        & frmParent.NoOfDays - ChkDiff & " KINDLY VISIT http://www.reseller.example " _
                        & "to purchase a licensed copy of Flex+ " _
                        & "ERP Business Solution", MsgBoxStyle.Information, "Trial Version Counting")
                    End If
                End If
            End If
        End If
    End Sub
    Public Shared Sub SalesLocationTest(ByRef ErrorInd, ByRef msg)
        ' Only a single-user plan is restricted to one stock location.
        If frmParent.NoOfUsers = 1 Then
            frmParent.DBIndex = 1 : Dim Count
            Count = 0 : Call DBCONN.GetDbScalar("Select COUNT(EntryType) from Entries where CompanyCode='" & _
            Replace(CStr(frmParent.CoyCode), "'", "''") & "' " & "and EntryType='Stock Locations'", Count)
            If Count >= 1 Then
                msg = "Maximum number of locations allowed in the system for the PLAN purchased is one(1)" : ErrorInd = "Y"
            End If
        End If
    End Sub
    Public Shared Sub PaymentModeDelete(ByVal ReceivingMode, ByRef msg)
        ' The connection is opened here for the DBSelect3 reader and closed after one Read; only
        ' msg is set on a match, so callers must check msg rather than an error flag.
        frmParent.Conn3.Open()
        Call DBCONN.DBSelect3("select * from Sales where CompanyCode='" & Replace(CStr(frmParent.CoyCode), "'", "''") & "' " _
        & "and AcctYear='" & Replace(CStr(frmParent.AcctYear), "'", "''") & "' and ReceivingMode='" & Replace(CStr(ReceivingMode), "'", "''") & "'")
        If frmParent.display3.Read = True Then
            msg = "Payment Mode has been used for Sales, please modify the Sales to other Payment Mode before Delete"
        End If
        frmParent.Conn3.Close()
    End Sub
    ''' <summary>
    ''' Generic limit check for any table with a CompanyCode column in database DBIndex; with
    ''' VoucherLimit 3 and three rows already stored, a fourth is refused.
    ''' </summary>
    Public Shared Sub OtherNonVoucherPrograms(ByVal DBIndex, ByVal TableName, ByVal ProgramName, ByVal VoucherLimit, ByRef ErrorInd, ByRef msg)
        If VoucherLimit <> 0 Then
            frmParent.DBIndex = DBIndex : Dim Count
            Count = 0 : Call DBCONN.GetDbScalar("Select COUNT(CompanyCode) from " & TableName & " where " & _
            "CompanyCode='" & Replace(CStr(frmParent.CoyCode), "'", "''") & "'", Count)
            If VoucherLimit <= Count Then
                msg = "Maximum number of " & ProgramName & " allowed in the system for the PLAN purchased is " & VoucherLimit & ". You cannot register more than " & VoucherLimit & " " & ProgramName : ErrorInd = "Y"
            End If
        End If
    End Sub
End Class
