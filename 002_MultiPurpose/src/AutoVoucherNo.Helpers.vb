Imports System.IO.Ports
Imports System.Text.RegularExpressions

Partial Public Class AutoVoucherNo

    ''' <summary>
    ''' "false" locks the main window before a login: module icons disabled, industry icons and the
    ''' button bar hidden. "true" opens it after a login: each module the licence (LOADDLL) holds is
    ''' enabled; a module it lacks stays visible but disabled only when the licence shows disabled
    ''' modules.
    ''' </summary>
    Public Shared Sub ModuleVisibility(ByVal VisibleStatus As String)
        Dim ShowModules As Boolean = (LCase(VisibleStatus) = "true")
        With frmParent
            .PanButtons.Visible = ShowModules
            .PicAdmin.Enabled = ShowModules
            ModuleIcon(.PicGL, ShowModules, .ModuleGL)
            ModuleIcon(.PicActRecPay, ShowModules, .ModuleARP)
            ModuleIcon(.PicInventory, ShowModules, .ModuleINV)
            ModuleIcon(.PicFA, ShowModules, .ModuleFA)
            ModuleIcon(.PicPayroll, ShowModules, .ModulePAYROLL)
            .PicPOS.Visible = ShowModules And .ModulePOS = 1
            .PicChurch.Visible = ShowModules And .ModuleChurch = 1
            .PicSchool.Visible = ShowModules And .ModuleSchool = 1
            .PicWeightBridge.Visible = ShowModules And .ModuleWeightBridge = 1
        End With
    End Sub

    Private Shared Sub ModuleIcon(ByVal Icon As PictureBox, ByVal ShowModules As Boolean, ByVal Licensed As Object)
        Icon.Enabled = ShowModules And Licensed = 1
        Icon.Visible = Not ShowModules Or Licensed = 1 Or frmParent.ShowDisabledModule = "Yes"
    End Sub

    ''' <summary>
    ''' Adds the default settings of the module named by frmParent.ModuleName to the parameter
    ''' lists on frmParent (first use seeds SystemParameters from them).
    ''' </summary>
    Public Shared Sub FillParameterArray()
        Select Case frmParent.ModuleName
            Case "Inventory" : InventoryArrayFill()
            Case "ARP" : ARPArrayFill()
            Case "GL" : GLArrayFill()
            Case "Church" : ChurchArrayFill()
            Case "SCHOOL" : SchoolArrayFill()
            Case "FA" : FAArrayFill()
            Case "PAYROLL" : PAYROLLArrayFill()
            Case "POS" : POSArrayFill()
            Case "WeightBridge" : WeightBridgeArrayFill()
        End Select
    End Sub

    ''' <summary>
    ''' School settings: the ones frmSchoolFirstUse updates and the student, parent and student
    ''' receipt numbers.
    ''' </summary>
    Public Shared Sub SchoolArrayFill()
        AddParameter("Academic Session", "", "AcademicSession", 3, "Value Selection", "ComboBox", "N")
        AddParameter("Post Student Invoices and Receipts", "Yes", "PostStudentInvRec", 3, "Value Selection", "ComboBox", "N")
        AddParameter("Result Format", "Standard", "ResultFormat", 3, "Value Selection", "ComboBox", "N")
        AddParameter("CA Obtainable", "30", "CAObtain", 2, "Last Voucher Number", "Textbox", "Y")
        AddParameter("Exam Obtainable", "70", "ExamObtain", 2, "Last Voucher Number", "Textbox", "Y")
        AddParameter("CA Red Colour Below", "11", "CARedColour", 2, "Last Voucher Number", "Textbox", "Y")
        AddParameter("Exam Red Colour Below", "39", "ExamRedColour", 2, "Last Voucher Number", "Textbox", "Y")
        AddParameter("Student Prefix", "STU", "StudentPrefix", 1, "Voucher Prefix", "Textbox", "N")
        AddParameter("Last Student No", "0", "LastStudentNo", 2, "Last Voucher Number", "Textbox", "Y")
        AddParameter("Parent Prefix", "PAR", "ParentPrefix", 1, "Voucher Prefix", "Textbox", "N")
        AddParameter("Last Parent No", "0", "LastParentNo", 2, "Last Voucher Number", "Textbox", "Y")
        AddParameter("Last Student Receipt No", "0", "LastStudentReceiptNumber", 2, "Last Voucher Number", "Textbox", "Y")
    End Sub

    Private Shared Sub AddParameter(ByVal Desc As String, ByVal Value As String, ByVal FieldName As String, ByVal GroupNo As Integer, ByVal GroupName As String, ByVal ControlType As String, ByVal NumericCheck As String)
        frmParent.ArrDesc.Add(Desc)
        frmParent.ArrValue.Add(Value)
        frmParent.ArrFieldName.Add(FieldName)
        frmParent.ArrGrpIndNo.Add(GroupNo)
        frmParent.ArrGroupName.Add(GroupName)
        frmParent.ArrControlType.Add(ControlType)
        frmParent.ArrNumericCheck.Add(NumericCheck)
        frmParent.ArrModuleName.Add(frmParent.ModuleName)
    End Sub

    ''' <summary>
    ''' A date literal for SQL and DataTable filters from a "yyyy/MM/dd" (optionally with time)
    ''' string: #...# for Access, '...' for SQL Server.
    ''' </summary>
    Public Shared Function ConvertDate(ByVal DateText As String) As String
        If frmParent.DBType = "MSSQL" Then Return "'" & DateText & "'"
        Return "#" & DateText & "#"
    End Function

    ''' <summary>
    ''' Puts the next number for a voucher type into VoucherText: the prefix setting PrefixField
    ''' followed by the counter LastNoField plus one, both read from SystemParameters.
    ''' </summary>
    Public Shared Sub NextNumber(ByVal LastNoField, ByVal PrefixField, ByRef VoucherText, ByRef Prefix)
        Dim LastNo As Long = 0
        Prefix = ""
        Dim Conn As Object = NewConnection(1)
        Conn.Open()
        Try
            Dim Params As DataTable = ParamTable(Conn, "select FieldName,ParamValue from SystemParameters " &
                "where CompanyCode=? and (FieldName=? or FieldName=?)", frmParent.CoyCode & "", LastNoField & "", PrefixField & "")
            For Each Row As DataRow In Params.Rows
                If Row("FieldName") & "" = PrefixField Then Prefix = Row("ParamValue") & ""
                If Row("FieldName") & "" = LastNoField AndAlso IsNumeric(Row("ParamValue")) Then LastNo = CLng(Row("ParamValue"))
            Next
        Finally
            Conn.Close()
        End Try
        VoucherText = Prefix & (LastNo + 1)
    End Sub

    ''' <summary>
    ''' Runs before a new record is saved. It refuses (ErrorInd "Y", with a message) when the plan's
    ''' limit MaxNo of such records is reached (0 = no limit) or when VoucherNo already stands in
    ''' TableName.KeyField for the company (for the account year when YearInd is "Y"; also in the
    ''' pending copy TableName2 when PendingInd is "Yes"). Otherwise a number in the Prefix+counter
    ''' form advances LastNoField inside the caller's ClassConn transaction.
    ''' </summary>
    Public Shared Sub ValidateVoucherNumber(ByVal TableName, ByVal KeyField, ByRef VoucherNo, ByVal LastNoField, ByRef ErrorInd, ByVal Prefix, ByVal YearInd, ByVal FormTitle, ByVal DocLabel, ByVal MaxNo, ByVal DBIndex, ByVal PendingInd)
        Dim Voucher As String = Trim(VoucherNo & "")
        If Voucher = "" Then
            MsgBox(DocLabel & " Number cannot be blank", MsgBoxStyle.Information, FormTitle)
            ErrorInd = "Y"
            Exit Sub
        End If
        Dim Conn As Object = NewConnection(DBIndex)
        Conn.Open()
        Try
            If Val(MaxNo & "") <> 0 Then
                Dim Count As Object = DBCONN.NewCommand("select count(*) from (select distinct " & KeyField & " from " & TableName &
                                                   " where CompanyCode=?) VoucherList", Conn, Nothing, frmParent.CoyCode & "").ExecuteScalar()
                If Val(Count & "") >= Val(MaxNo & "") Then
                    MsgBox("Maximum number of " & DocLabel & " allowed in the system for the PLAN purchased is " & MaxNo &
                           ". You cannot register more than " & MaxNo & " " & DocLabel, MsgBoxStyle.Information, FormTitle)
                    ErrorInd = "Y"
                    Exit Sub
                End If
            End If
            Dim Tables As New List(Of String)
            Tables.Add(TableName)
            If PendingInd = "Yes" Then Tables.Add(TableName & "2")
            For Each CheckTable As String In Tables
                Dim Sql As String = "select count(*) from " & CheckTable & " where CompanyCode=? and " & KeyField & "=?"
                Dim Found As Object
                If YearInd = "Y" Then
                    Found = DBCONN.NewCommand(Sql & " and AcctYear=?", Conn, Nothing, frmParent.CoyCode & "", Voucher, frmParent.AcctYear & "").ExecuteScalar()
                Else
                    Found = DBCONN.NewCommand(Sql, Conn, Nothing, frmParent.CoyCode & "", Voucher).ExecuteScalar()
                End If
                If Val(Found & "") > 0 Then
                    MsgBox(DocLabel & " Number-> " & Voucher & " already exists", MsgBoxStyle.Information, FormTitle)
                    ErrorInd = "Y"
                    Exit Sub
                End If
            Next
        Finally
            Conn.Close()
        End Try

        ' Only a number made of the prefix and a counter moves the counter on.
        Dim NumberPart As String = Voucher
        If (Prefix & "") <> "" AndAlso Voucher.StartsWith(Prefix & "", StringComparison.OrdinalIgnoreCase) Then NumberPart = Voucher.Substring(Len(Prefix & ""))
        If NumberPart = "" OrElse Not NumberPart.All(Function(c) Char.IsDigit(c)) Then Exit Sub
        Dim LastNo As Long = 0
        Dim SysConn As Object = NewConnection(1)
        SysConn.Open()
        Try
            Dim Current As Object = DBCONN.NewCommand("select ParamValue from SystemParameters where CompanyCode=? and FieldName=?",
                                                      SysConn, Nothing, frmParent.CoyCode & "", LastNoField & "").ExecuteScalar()
            If IsNumeric(Current) Then LastNo = CLng(Current)
        Finally
            SysConn.Close()
        End Try
        If CLng(NumberPart) <= LastNo Then Exit Sub
        DBCONN.NewCommand("update SystemParameters set ParamValue=? where CompanyCode=? and FieldName=?", frmParent.ClassConn, frmParent.ClassTx,
                          CStr(CLng(NumberPart)), frmParent.CoyCode & "", LastNoField & "").ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Writes one audit trail row (GlStatement) for the current user: the program, what was done
    ''' and the record's details, inside the caller's AudConn transaction (AudTx).
    ''' </summary>
    Public Shared Sub AuditTransaction(ByVal ProgramName, ByVal Action, ByVal Details)
        DBCONN.NewCommand("insert into GlStatement(CompanyCode,UserId,TransSource,OpMode,TransMemo,SystemName,OpDate) values(?,?,?,?,?,?,?)",
                          frmParent.AudConn, frmParent.AudTx, frmParent.CoyCode & "", frmParent.UID & "", ProgramName & "", Action & "",
                          Details & "", Environment.MachineName, Now).ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Ends editing in every grid on the form so a value still being typed in a cell is in the
    ''' grid before the form reads it to save.
    ''' </summary>
    Public Shared Sub CommitGridEdit(ByVal FormName As Control)
        For Each Ctrl As Control In FormName.Controls
            If TypeOf Ctrl Is DataGridView Then
                Dim Grid As DataGridView = CType(Ctrl, DataGridView)
                If Grid.IsCurrentCellDirty Then Grid.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Grid.EndEdit()
            End If
            If Ctrl.HasChildren Then CommitGridEdit(Ctrl)
        Next
    End Sub

    ''' <summary>
    ''' Drill-down from a transaction list: opens the voucher that a row came from, read-only, on
    ''' its own entry screen.
    ''' </summary>
    Public Shared Sub TransTypeCheck(ByVal TransSource, ByVal VoucherNo)
        Select Case TransSource & ""
            Case "Sales", "Invoice"
                frmSales.Close()
                frmSales.TransType = TransSource
                frmSales.VoucherNo = VoucherNo
                frmSales.Show()
            Case "Journal Voucher", "JV"
                frmJournalVoucher.Close()
                frmJournalVoucher.VoucherNo = VoucherNo
                frmJournalVoucher.Show()
            Case "Stock Issue"
                frmStockIssue.Close()
                frmStockIssue.VoucherNo = VoucherNo
                frmStockIssue.Show()
            Case "Stock Transfer"
                frmStockTransfer.Close()
                frmStockTransfer.VoucherNo = VoucherNo
                frmStockTransfer.Show()
            Case "Sales Returns"
                frmSalesReturn.Close()
                frmSalesReturn.VoucherNo = VoucherNo
                frmSalesReturn.Show()
            Case "Mobile Money"
                frmMobileMoney.Close()
                frmMobileMoney.VoucherNo = VoucherNo
                frmMobileMoney.Show()
            Case "GRN"
                frmGoodsReceived.Close()
                frmGoodsReceived.VoucherNo = VoucherNo
                frmGoodsReceived.Show()
            Case "Stock Take"
                frmStockTake.Close()
                frmStockTake.VoucherNo = VoucherNo
                frmStockTake.Show()
            Case "Delivery Note"
                frmDeliveryNote.Close()
                frmDeliveryNote.VoucherNo = VoucherNo
                frmDeliveryNote.Show()
            Case "Payment"
                frmPayments.Close()
                frmPayments.VoucherNo = VoucherNo
                frmPayments.Show()
            Case "Cash Lodgement"
                frmCashLodgement.Close()
                frmCashLodgement.VoucherNo = VoucherNo
                frmCashLodgement.Show()
            Case Else
                MsgBox("Transaction Source-> " & TransSource & " with Voucher Number-> " & VoucherNo & " cannot be displayed from here", MsgBoxStyle.Information, "TRANSACTION DETAILS")
        End Select
    End Sub

    ''' <summary>
    ''' Quantity of ItemCode at Location on TransDate: debits less credits of the StockTransactions
    ''' rows in StockTransDT up to that date.
    ''' </summary>
    Public Shared Sub GetStockBalance(ByVal StockTransDT As DataTable, ByVal TransDate As Object, ByVal Location As Object, ByVal ItemCode As Object, ByRef Balance As Object)
        Dim Total As Double = 0.0
        Dim AsAt As Date = CDate(TransDate).Date
        For Each Row As DataRow In StockTransDT.Rows
            If Not SameCode(Row("ItemCode"), ItemCode) OrElse Not SameCode(Row("StockLocations"), Location) Then Continue For
            If IsDate(Row("TransDate")) AndAlso CDate(Row("TransDate")).Date > AsAt Then Continue For
            Total += SignedQty(Row("DebitCredit"), Row("ItemQty"))
        Next
        Balance = Total
    End Sub

    ''' <summary>
    ''' GetStockBalance over the list CreateGenericLic made from rows already limited to the date,
    ''' so one query serves many items.
    ''' </summary>
    Public Shared Sub GetStockBalanceMultiple(ByVal StockTransDT As DataTable, ByVal TransDate As Object, ByVal Location As Object, ByVal ItemCode As Object, ByRef Balance As Object, ByVal StockList As List(Of StockGeneric))
        Dim Total As Double = 0.0
        For Each Item As StockGeneric In StockList
            If SameCode(Item.ItemCode, ItemCode) AndAlso SameCode(Item.StockLocations, Location) Then Total += SignedQty(Item.DebitCredit, Item.ItemQty)
        Next
        Balance = Total
    End Sub

    Public Shared Sub CreateGenericLic(ByRef StockList As List(Of StockGeneric), ByVal StockTransDT As DataTable)
        StockList = New List(Of StockGeneric)
        For Each Row As DataRow In StockTransDT.Rows
            StockList.Add(New StockGeneric With {.ItemCode = Row("ItemCode") & "", .TransSource = Row("TransSource") & "",
                          .StockLocations = Row("StockLocations") & "", .DebitCredit = Row("DebitCredit") & "", .ItemQty = Row("ItemQty") & ""})
        Next
    End Sub

    ''' <summary>
    ''' Balance of CustomerNo on TransDate from CustomerTransactions rows: debits less credits.
    ''' </summary>
    Public Shared Sub GetCustomerBalance(ByVal CustTransDT As DataTable, ByVal TransDate As Object, ByVal CustomerNo As Object, ByRef Balance As Object)
        Dim Total As Double = 0.0
        Dim AsAt As Date = CDate(TransDate).Date
        For Each Row As DataRow In CustTransDT.Rows
            If Not SameCode(Row("CustomerNo"), CustomerNo) Then Continue For
            If IsDate(Row("TransDate")) AndAlso CDate(Row("TransDate")).Date > AsAt Then Continue For
            Total += SignedQty(Row("DebitCredit"), Row("TransAmount"))
        Next
        Balance = Total
    End Sub

    Private Shared Function SameCode(ByVal Value1 As Object, ByVal Value2 As Object) As Boolean
        Return String.Equals(Trim(Value1 & ""), Trim(Value2 & ""), StringComparison.OrdinalIgnoreCase)
    End Function

    Private Shared Function SignedQty(ByVal DebitCredit As Object, ByVal Qty As Object) As Double
        If Not IsNumeric(Qty) Then Return 0.0
        If UCase(DebitCredit & "") = "D" Then Return CDbl(Qty)
        If UCase(DebitCredit & "") = "C" Then Return -CDbl(Qty)
        Return 0.0
    End Function

    ''' <summary>
    ''' Sends an amount to the customer display pole on a serial port, as the POS display settings
    ''' say (prefix, digits only, length limit, one or two lines). Errors are shown only when
    ''' ShowError is "Yes".
    ''' </summary>
    Public Shared Sub ShowDisplayPoleText(ByVal DisplayText, ByVal EnableDisplayPole, ByVal PortName, ByVal BaudRate, ByVal CharRestriction, ByVal NoOfChars, ByVal PortParity, ByVal DataBits, ByVal StopBit, ByVal ShowError, ByVal NumericOnly, ByVal AmountPrefix, ByVal NoOfLines, ByVal DisplayText2)
        If (EnableDisplayPole & "") <> "Yes" Then Exit Sub
        Try
            Dim Line1 As String = PoleLine(DisplayText, CharRestriction, NoOfChars, NumericOnly, AmountPrefix)
            Using Port As New SerialPort(PortName & "", CInt(BaudRate), CType([Enum].Parse(GetType(Parity), PortParity & "", True), Parity),
                                         CInt(DataBits), PoleStopBits(StopBit))
                Port.Open()
                Port.Write(Line1)
                If Val(NoOfLines & "") >= 2 Then Port.Write(vbCrLf & PoleLine(DisplayText2, CharRestriction, NoOfChars, NumericOnly, AmountPrefix))
                Port.Close()
            End Using
        Catch ex As Exception
            If (ShowError & "") = "Yes" Then MsgBox(ex.Message, MsgBoxStyle.Information, "DISPLAY POLE")
        End Try
    End Sub

    Private Shared Function PoleLine(ByVal DisplayText, ByVal CharRestriction, ByVal NoOfChars, ByVal NumericOnly, ByVal AmountPrefix) As String
        Dim Line As String = DisplayText & ""
        If (NumericOnly & "") = "Yes" Then Line = New String(Line.Where(Function(c) Char.IsDigit(c) Or c = "."c).ToArray())
        Line = AmountPrefix & Line
        If (CharRestriction & "") = "Yes" AndAlso Val(NoOfChars & "") > 0 Then Line = Left(Line, CInt(Val(NoOfChars & "")))
        Return Line
    End Function

    Private Shared Function PoleStopBits(ByVal StopBit) As StopBits
        Select Case Trim(StopBit & "")
            Case "2", "Two" : Return StopBits.Two
            Case "1.5", "OnePointFive" : Return StopBits.OnePointFive
            Case Else : Return StopBits.One
        End Select
    End Function

    Public Shared Function IsValidEmailFormat(ByVal EmailAddress As String) As Boolean
        Return Regex.IsMatch(EmailAddress & "", "^[^@\s]+@[^@\s]+\.[^@\s]+$")
    End Function

    ''' <summary>
    ''' Text typed into a search, made safe inside a DataTable LIKE pattern in single quotes: the
    ''' wildcards * and % and the brackets stand for themselves, and a quote is doubled.
    ''' </summary>
    Public Shared Function EscapeLikeText(ByVal value As String) As String
        Dim sb As New System.Text.StringBuilder()
        For Each ch As Char In value
            If ch = "*"c OrElse ch = "%"c OrElse ch = "["c OrElse ch = "]"c Then
                sb.Append("[").Append(ch).Append("]")
            Else
                sb.Append(ch)
            End If
        Next
        Return sb.ToString().Replace("'", "''")
    End Function
End Class
