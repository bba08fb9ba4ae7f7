Imports System.IO
Imports System.Web


Partial Public Class AutoVoucherNo


    ''' <summary>
    ''' Fills the caller's CustomerVendorDT with one row per customer and/or supplier of the session
    ''' company. Each balance is debits minus credits for the session account year. The five columns
    ''' are added here, so the table passed in must not already have them, or Columns.Add throws on
    ''' the duplicate name.
    ''' </summary>
    Public Shared Sub ListCustomerVendorBalances(ByVal ListCustomerVendorBalances As String, ByRef CustomerVendorDT As DataTable)


        Dim Codedc As New DataColumn("Codes", Type.GetType("System.String"))
        Dim Namedc As New DataColumn("Names", Type.GetType("System.String"))
        Dim CurrencyCodedc As DataColumn = New DataColumn("CurrencyCode", Type.GetType("System.String"))
        Dim TransactionType As New DataColumn("TransType", Type.GetType("System.String"))
        Dim AmountBalance As DataColumn = New DataColumn("CustSupBalance", Type.GetType("System.Decimal"))

        Dim CustSQl As Object
        Dim CustSupDS As DataSet
        Dim CustNoRow, CustSupRow As DataRow
        Dim SuppDebit, SuppCredit, CustDebit, CustCredit As Object
        Dim CushSuppRowIndex As Object
        Dim CustDebitResult, CustCreditResult, SuppDebitResult As Object
        Dim SuppCreditResult As Object
        Dim SuppNumRowss As Object
        Dim cstcnt As Integer

        'construct the columns of the datatable
        CustomerVendorDT.Columns.Add(Codedc)
        CustomerVendorDT.Columns.Add(Namedc)
        CustomerVendorDT.Columns.Add(CurrencyCodedc)
        CustomerVendorDT.Columns.Add(TransactionType)
        CustomerVendorDT.Columns.Add(AmountBalance)

        ' DBIndex is set before DBCONN.Cx so that the connection is made for index 3.
        frmParent.DBIndex = 3
        DBCONN.Cx()

        CustSQl = ""

        ' The customer batch returns two result sets: customers ordered by surname, then their
        ' transactions for the year. Quotes in the session values are doubled.
        If ListCustomerVendorBalances = "Both" Or ListCustomerVendorBalances = "Customers" Then
            CustSQl = "select CustomerNo,CurrencyCode,Surname +' '+ FirstName +' '+ " &
            "OtherName as CustName from Customers where CompanyCode='" & Replace(CStr(HttpContext.Current.Session("CoyCode")), "'", "''") &
            "' order by Surname; " &
            "select * from CustomerTransactions where CompanyCode='" & Replace(CStr(HttpContext.Current.Session("CoyCode")), "'", "''") & "' " &
            "and AcctYear='" & Replace(CStr(HttpContext.Current.Session("AcctYear")), "'", "''") & "'"
        End If

        If ListCustomerVendorBalances = "Both" Or ListCustomerVendorBalances = "Suppliers" Then
            ' The semicolon joins the supplier selects to the customer ones, so a single
            ' LoadDataset call returns every result set in batch order.
            If CustSQl <> "" Then
                CustSQl = CustSQl & ";"
            End If
            CustSQl = CustSQl & "select VendorNo,CurrencyCode,VendorName from Vendors " &
            "where CompanyCode='" & Replace(CStr(HttpContext.Current.Session("CoyCode")), "'", "''") & "' order by VendorName; " &
            "select * from VendorTransactions where CompanyCode='" & Replace(CStr(HttpContext.Current.Session("CoyCode")), "'", "''") & "' " &
            "and AcctYear='" & Replace(CStr(HttpContext.Current.Session("AcctYear")), "'", "''") & "'"

        End If
        ' With "Both", the supplier tables follow the two customer tables, at index 2 (vendors)
        ' and 3 (transactions). With "Suppliers" alone they are at 0 and 1.
        CushSuppRowIndex = 2
        SuppNumRowss = 3
        If ListCustomerVendorBalances = "Suppliers" Then
            CushSuppRowIndex = 0
            SuppNumRowss = 1
        End If

        CustSupDS = Nothing
        CustNoRow = Nothing
        CustSupRow = Nothing

        ' CustSupDS goes in as Nothing and is read afterwards as filled, with one table per
        ' select.
        DBCONN.LoadDataset(CustSQl, CustSupDS, "", "M")

        If ListCustomerVendorBalances = "Both" Or ListCustomerVendorBalances = "Customers" Then
            '******************************************************************************************************************************
            '*******************************************For the cutomers with Transactions ************************************************

            CustDebitResult = Nothing : CustCreditResult = Nothing
            CustDebit = 0.0 : CustCredit = 0.0

            ' Every customer gets a row, including one with no transactions, whose balance is then
            ' 0.
            For cstcnt = 0 To CustSupDS.Tables(0).Rows.Count - 1
                CustNoRow = CustSupDS.Tables(0).Rows(cstcnt)
                ' The totals are reset for each customer so one customer's sum is not carried into
                ' the next.
                CustDebit = 0.0
                ' Compute returns DBNull when no transaction matches the filter, which is why
                ' IsDBNull is checked. For example, debits 500 and credits 200 give a balance of
                ' 300.
                CustDebitResult = CustSupDS.Tables(1).Compute("SUM(TransAmount)",
                            "CustomerNo='" & CustNoRow("CustomerNo") & "' " & "and DebitCredit='D'")

                If IsDBNull(CustDebitResult) = False Then CustDebit = CDbl(CustDebitResult)

                CustCredit = 0.0
                CustCreditResult = CustSupDS.Tables(1).Compute("SUM(TransAmount)",
                            "CustomerNo='" & CustNoRow("CustomerNo") & "' " & "and DebitCredit='C'")
                If IsDBNull(CustCreditResult) = False Then CustCredit = CDbl(CustCreditResult)

                CustSupRow = CustomerVendorDT.Rows.Add()
                CustSupRow("Codes") = CustNoRow("CustomerNo")
                CustSupRow("Names") = CustNoRow("CustName")
                CustSupRow("CurrencyCode") = CustNoRow("CurrencyCode")
                CustSupRow("TransType") = "Customer"
                ' Debits minus credits. The value is stored in the Decimal column.
                CustSupRow("CustSupBalance") = CustDebit - CustCredit

            Next
        End If
        'End of Customer transactions *************************************************************************************************************
        If ListCustomerVendorBalances = "Both" Or ListCustomerVendorBalances = "Suppliers" Then
            SuppDebitResult = Nothing : SuppCreditResult = Nothing
            SuppDebit = 0.0 : SuppCredit = 0.0

            ' The same walk as for customers, over vendors, using the table indices chosen above.
            For cstcnt = 0 To CustSupDS.Tables(CushSuppRowIndex).Rows.Count - 1
                CustNoRow = CustSupDS.Tables(CushSuppRowIndex).Rows(cstcnt)
                SuppDebit = 0.0
                SuppDebitResult = CustSupDS.Tables(SuppNumRowss).Compute("SUM(TransAmount)",
                            "VendorNo='" & CustNoRow("VendorNo") & "' " & "and DebitCredit='D'")

                If IsDBNull(SuppDebitResult) = False Then SuppDebit = CDbl(SuppDebitResult)

                SuppCredit = 0.0
                SuppCreditResult = CustSupDS.Tables(SuppNumRowss).Compute("SUM(TransAmount)",
                            "VendorNo='" & CustNoRow("VendorNo") & "' " & "and DebitCredit='C'")
                If IsDBNull(SuppCreditResult) = False Then SuppCredit = CDbl(SuppCreditResult)

                CustSupRow = CustomerVendorDT.Rows.Add()
                CustSupRow("Codes") = CustNoRow("VendorNo")
                CustSupRow("Names") = CustNoRow("VendorName")
                CustSupRow("CurrencyCode") = CustNoRow("CurrencyCode")
                CustSupRow("TransType") = "Supplier"
                ' Suppliers use the same sign rule as customers: debits minus credits.
                CustSupRow("CustSupBalance") = SuppDebit - SuppCredit
            Next

        End If


    End Sub

    ''' <summary>
    ''' Sends MsgDetails to MsgTo as a GET request to the gateway whose base address is the
    ''' SmsGateway app setting. The gateway's reply body is returned in msg unchanged.
    ''' </summary>
    Public Shared Sub SendSMS(ByRef msg As String, ByVal ClientID As String, ByVal MsgTo As String, ByVal ClientPassword As String, ByVal Sender As String, ByVal MsgDetails As String)

        Dim Stream As Stream
        Dim ResponseText As String
        Dim SMSPosting As String
        Dim myHttpWebResponse As System.Net.HttpWebResponse
        Dim myHttpWebRequest As System.Net.HttpWebRequest
        Dim readStream As StreamReader
        SMSPosting = Uri.EscapeUriString(System.Configuration.ConfigurationManager.AppSettings("SmsGateway") & "smssending.aspx?ClientID=" & ClientID & "&ClientPassword=" & ClientPassword & "&Sender=" & Sender & "&MsgTo=" & MsgTo & "&MsgDetails=" & MsgDetails & "&ReqType=send")

        ' Create returns a WebRequest; it is narrowed to HttpWebRequest at run time.
        myHttpWebRequest = System.Net.HttpWebRequest.Create(String.Format(SMSPosting))
        myHttpWebRequest.Method = "GET"
        ' GetResponse throws a WebException on a failed connection or an error status. It is not
        ' caught here, so it reaches the caller.
        myHttpWebResponse = myHttpWebRequest.GetResponse
        Stream = myHttpWebResponse.GetResponseStream()
        readStream = New StreamReader(Stream)
        ' The whole reply body is read as text for the caller to interpret.
        ResponseText = readStream.ReadToEnd
        msg = ResponseText


    End Sub
    ''' <summary>
    ''' Same request as SendSMS with ReqType=balance. Here the address is passed without
    ''' EscapeUriString.
    ''' </summary>
    Public Shared Sub GetSMSBalance(ByRef msg As String, ByVal ClientID As String, ByVal ClientPassword As String)

        Dim Stream As Stream
        Dim ResponseText As String
        Dim SMSPosting As String
        Dim myHttpWebResponse As System.Net.HttpWebResponse
        Dim myHttpWebRequest As System.Net.HttpWebRequest
        Dim readStream As StreamReader
        SMSPosting = System.Configuration.ConfigurationManager.AppSettings("SmsGateway") & "smssending.aspx?ClientID=" & ClientID & "&ClientPassword=" & ClientPassword & "&ReqType=balance"

        myHttpWebRequest = System.Net.HttpWebRequest.Create(String.Format(SMSPosting))
        myHttpWebRequest.Method = "GET"
        myHttpWebResponse = myHttpWebRequest.GetResponse
        Stream = myHttpWebResponse.GetResponseStream()
        readStream = New StreamReader(Stream)
        ResponseText = readStream.ReadToEnd
        msg = ResponseText


    End Sub
    ''' <summary>
    ''' Inserts twelve PeriodDefinition rows for the company and year, numbered 1 to 12. Each holds
    ''' the month name and its first and last day as dd/MMM/yyyy text.
    ''' </summary>
    Public Shared Sub InsertPeriods(ByVal CoyCode As String, ByVal AccountYear As String)
        Dim MonthCount As Integer = 1
        Dim MonthsName As Object
        Dim MonthsStartDate As Object
        Dim MonthsEndDate As Object

        ' Quotes are doubled once, before the loop, so both values can go straight into each
        ' insert.
        CoyCode = Replace(CoyCode, "'", "''")
        AccountYear = Replace(AccountYear, "'", "''")

        For MonthCount = 1 To 12
            MonthsName = ""
            MonthsStartDate = ""
            MonthsEndDate = ""

            ' Subtracting 1 gives a zero-based case. For example, MonthCount 2 selects case 1,
            ' February.
            Select Case (MonthCount - 1)
                Case 0
                    MonthsStartDate = "01/Jan/" & AccountYear
                    MonthsEndDate = "31/Jan/" & AccountYear
                    MonthsName = "January"
                Case 1
                    MonthsStartDate = "01/Feb/" & AccountYear
                    ' February ends on the 29th when the year divides by 4: 2024 gives 29/Feb/2024
                    ' and 2023 gives 28/Feb/2023. CInt throws if AccountYear is not numeric.
                    If CInt(AccountYear) Mod 4 = 0 Then
                        MonthsEndDate = "29/Feb/" & AccountYear
                    Else
                        MonthsEndDate = "28/Feb/" & AccountYear
                    End If
                    MonthsName = "February"

                Case 2
                    MonthsStartDate = "01/Mar/" & AccountYear
                    MonthsEndDate = "31/Mar/" & AccountYear
                    MonthsName = "March"
                Case 3
                    MonthsStartDate = "01/Apr/" & AccountYear
                    MonthsEndDate = "30/Apr/" & AccountYear
                    MonthsName = "April"
                Case 4
                    MonthsStartDate = "01/May/" & AccountYear
                    MonthsEndDate = "31/May/" & AccountYear
                    MonthsName = "May"
                Case 5
                    MonthsStartDate = "01/Jun/" & AccountYear
                    MonthsEndDate = "30/Jun/" & AccountYear
                    MonthsName = "June"
                Case 6
                    MonthsStartDate = "01/Jul/" & AccountYear
                    MonthsEndDate = "31/Jul/" & AccountYear
                    MonthsName = "July"
                Case 7
                    MonthsStartDate = "01/Aug/" & AccountYear
                    MonthsEndDate = "31/Aug/" & AccountYear
                    MonthsName = "August"
                Case 8
                    MonthsStartDate = "01/Sep/" & AccountYear
                    MonthsEndDate = "30/Sep/" & AccountYear
                    MonthsName = "September"
                Case 9
                    MonthsStartDate = "01/Oct/" & AccountYear
                    MonthsEndDate = "31/Oct/" & AccountYear
                    MonthsName = "October"
                Case 10
                    MonthsStartDate = "01/Nov/" & AccountYear
                    MonthsEndDate = "30/Nov/" & AccountYear
                    MonthsName = "November"
                Case 11
                    MonthsStartDate = "01/Dec/" & AccountYear
                    MonthsEndDate = "31/Dec/" & AccountYear
                    MonthsName = "December"

            End Select

            ' No column list is given, so the values must follow the table's column order:
            ' company, year, period number, name, start, end.
            DBCONN.DBTransQuery("insert into PeriodDefinition values('" & CoyCode & "','" & AccountYear & "', " &
                          "" & MonthCount & ",'" & MonthsName.replace("'", "''") & "','" & MonthsStartDate & "','" & MonthsEndDate & "')")
        Next

    End Sub


End Class
