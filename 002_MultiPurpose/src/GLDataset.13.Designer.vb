Option Strict Off
Option Explicit On

Partial Public Class GLDataset
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PaymentHeadRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CoyName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaymentHead.CoyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoyName' in table 'PaymentHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentHead.CoyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentMode() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaymentHead.PaymentModeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentMode' in table 'PaymentHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentHead.PaymentModeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PayeesName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaymentHead.PayeesNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PayeesName' in table 'PaymentHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentHead.PayeesNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePaymentHead.TransDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransDate' in table 'PaymentHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentHead.TransDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalAmountPaid() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePaymentHead.TotalAmountPaidColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalAmountPaid' in table 'PaymentHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentHead.TotalAmountPaidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BankCashLabel() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaymentHead.BankCashLabelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BankCashLabel' in table 'PaymentHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentHead.BankCashLabelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BankCash() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaymentHead.BankCashColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BankCash' in table 'PaymentHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentHead.BankCashColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChequeNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaymentHead.ChequeNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChequeNumber' in table 'PaymentHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentHead.ChequeNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChequeNumberLabel() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaymentHead.ChequeNumberLabelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChequeNumberLabel' in table 'PaymentHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentHead.ChequeNumberLabelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerLabel() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaymentHead.CustomerLabelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerLabel' in table 'PaymentHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentHead.CustomerLabelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaymentHead.CustomerNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerName' in table 'PaymentHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentHead.CustomerNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReportTitle() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaymentHead.ReportTitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReportTitle' in table 'PaymentHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentHead.ReportTitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoucherNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaymentHead.VoucherNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoucherNumber' in table 'PaymentHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentHead.VoucherNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AmountInWords() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaymentHead.AmountInWordsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AmountInWords' in table 'PaymentHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentHead.AmountInWordsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentsDescription() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaymentHead.PaymentsDescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentsDescription' in table 'PaymentHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentHead.PaymentsDescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreparedBy() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaymentHead.PreparedByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreparedBy' in table 'PaymentHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentHead.PreparedByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Authorise() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaymentHead.AuthoriseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Authorise' in table 'PaymentHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentHead.AuthoriseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoyNameNull() As Boolean
            Return Me.IsNull(Me.tablePaymentHead.CoyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoyNameNull()
            Me(Me.tablePaymentHead.CoyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymentModeNull() As Boolean
            Return Me.IsNull(Me.tablePaymentHead.PaymentModeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymentModeNull()
            Me(Me.tablePaymentHead.PaymentModeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPayeesNameNull() As Boolean
            Return Me.IsNull(Me.tablePaymentHead.PayeesNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPayeesNameNull()
            Me(Me.tablePaymentHead.PayeesNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransDateNull() As Boolean
            Return Me.IsNull(Me.tablePaymentHead.TransDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransDateNull()
            Me(Me.tablePaymentHead.TransDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalAmountPaidNull() As Boolean
            Return Me.IsNull(Me.tablePaymentHead.TotalAmountPaidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalAmountPaidNull()
            Me(Me.tablePaymentHead.TotalAmountPaidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBankCashLabelNull() As Boolean
            Return Me.IsNull(Me.tablePaymentHead.BankCashLabelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBankCashLabelNull()
            Me(Me.tablePaymentHead.BankCashLabelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBankCashNull() As Boolean
            Return Me.IsNull(Me.tablePaymentHead.BankCashColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBankCashNull()
            Me(Me.tablePaymentHead.BankCashColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChequeNumberNull() As Boolean
            Return Me.IsNull(Me.tablePaymentHead.ChequeNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChequeNumberNull()
            Me(Me.tablePaymentHead.ChequeNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChequeNumberLabelNull() As Boolean
            Return Me.IsNull(Me.tablePaymentHead.ChequeNumberLabelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChequeNumberLabelNull()
            Me(Me.tablePaymentHead.ChequeNumberLabelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerLabelNull() As Boolean
            Return Me.IsNull(Me.tablePaymentHead.CustomerLabelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerLabelNull()
            Me(Me.tablePaymentHead.CustomerLabelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerNameNull() As Boolean
            Return Me.IsNull(Me.tablePaymentHead.CustomerNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerNameNull()
            Me(Me.tablePaymentHead.CustomerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReportTitleNull() As Boolean
            Return Me.IsNull(Me.tablePaymentHead.ReportTitleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReportTitleNull()
            Me(Me.tablePaymentHead.ReportTitleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVoucherNumberNull() As Boolean
            Return Me.IsNull(Me.tablePaymentHead.VoucherNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVoucherNumberNull()
            Me(Me.tablePaymentHead.VoucherNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAmountInWordsNull() As Boolean
            Return Me.IsNull(Me.tablePaymentHead.AmountInWordsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAmountInWordsNull()
            Me(Me.tablePaymentHead.AmountInWordsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymentsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tablePaymentHead.PaymentsDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymentsDescriptionNull()
            Me(Me.tablePaymentHead.PaymentsDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPreparedByNull() As Boolean
            Return Me.IsNull(Me.tablePaymentHead.PreparedByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPreparedByNull()
            Me(Me.tablePaymentHead.PreparedByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAuthoriseNull() As Boolean
            Return Me.IsNull(Me.tablePaymentHead.AuthoriseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAuthoriseNull()
            Me(Me.tablePaymentHead.AuthoriseColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CompanyNameRow
        Inherits Global.System.Data.DataRow
        
        Private tableCompanyName As CompanyNameDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCompanyName = CType(Me.Table,CompanyNameDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CoyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableCompanyName.CoyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoyName' in table 'CompanyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCompanyName.CoyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OtherInfo() As String
            Get
                Try 
                    Return CType(Me(Me.tableCompanyName.OtherInfoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OtherInfo' in table 'CompanyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCompanyName.OtherInfoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Currency() As String
            Get
                Try 
                    Return CType(Me(Me.tableCompanyName.CurrencyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Currency' in table 'CompanyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCompanyName.CurrencyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrentYear() As String
            Get
                Try 
                    Return CType(Me(Me.tableCompanyName.CurrentYearColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentYear' in table 'CompanyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCompanyName.CurrentYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PrevYear() As String
            Get
                Try 
                    Return CType(Me(Me.tableCompanyName.PrevYearColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrevYear' in table 'CompanyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCompanyName.PrevYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DisplayType() As String
            Get
                Try 
                    Return CType(Me(Me.tableCompanyName.DisplayTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DisplayType' in table 'CompanyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCompanyName.DisplayTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Balance() As Double
            Get
                Try 
                    Return CType(Me(Me.tableCompanyName.BalanceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Balance' in table 'CompanyName' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCompanyName.BalanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoyNameNull() As Boolean
            Return Me.IsNull(Me.tableCompanyName.CoyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoyNameNull()
            Me(Me.tableCompanyName.CoyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOtherInfoNull() As Boolean
            Return Me.IsNull(Me.tableCompanyName.OtherInfoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOtherInfoNull()
            Me(Me.tableCompanyName.OtherInfoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCurrencyNull() As Boolean
            Return Me.IsNull(Me.tableCompanyName.CurrencyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCurrencyNull()
            Me(Me.tableCompanyName.CurrencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCurrentYearNull() As Boolean
            Return Me.IsNull(Me.tableCompanyName.CurrentYearColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCurrentYearNull()
            Me(Me.tableCompanyName.CurrentYearColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrevYearNull() As Boolean
            Return Me.IsNull(Me.tableCompanyName.PrevYearColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrevYearNull()
            Me(Me.tableCompanyName.PrevYearColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDisplayTypeNull() As Boolean
            Return Me.IsNull(Me.tableCompanyName.DisplayTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDisplayTypeNull()
            Me(Me.tableCompanyName.DisplayTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBalanceNull() As Boolean
            Return Me.IsNull(Me.tableCompanyName.BalanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBalanceNull()
            Me(Me.tableCompanyName.BalanceColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class PaymentListRow
        Inherits Global.System.Data.DataRow
        
        Private tablePaymentList As PaymentListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePaymentList = CType(Me.Table,PaymentListDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoucherNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaymentList.VoucherNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoucherNo' in table 'PaymentList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentList.VoucherNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PVDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePaymentList.PVDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PVDate' in table 'PaymentList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentList.PVDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentMode() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaymentList.PaymentModeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentMode' in table 'PaymentList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentList.PaymentModeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BankCashAccount() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaymentList.BankCashAccountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BankCashAccount' in table 'PaymentList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentList.BankCashAccountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ChequeNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tablePaymentList.ChequeNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChequeNumber' in table 'PaymentList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePaymentList.ChequeNumberColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
