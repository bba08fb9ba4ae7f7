Option Strict Off
Option Explicit On

Partial Public Class GLDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class JournalVoucherListRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property VoucherNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableJournalVoucherList.VoucherNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoucherNo' in table 'JournalVoucherList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJournalVoucherList.VoucherNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SN() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJournalVoucherList.SNColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN' in table 'JournalVoucherList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJournalVoucherList.SNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property JVDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableJournalVoucherList.JVDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JVDate' in table 'JournalVoucherList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJournalVoucherList.JVDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableJournalVoucherList.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'JournalVoucherList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJournalVoucherList.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CurrencyCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableJournalVoucherList.CurrencyCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrencyCode' in table 'JournalVoucherList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJournalVoucherList.CurrencyCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ExchangeRate() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJournalVoucherList.ExchangeRateColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExchangeRate' in table 'JournalVoucherList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJournalVoucherList.ExchangeRateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DebitCredit() As String
            Get
                Try 
                    Return CType(Me(Me.tableJournalVoucherList.DebitCreditColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DebitCredit' in table 'JournalVoucherList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJournalVoucherList.DebitCreditColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableJournalVoucherList.ItemAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemAmount' in table 'JournalVoucherList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJournalVoucherList.ItemAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property GlAccount() As String
            Get
                Try 
                    Return CType(Me(Me.tableJournalVoucherList.GlAccountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GlAccount' in table 'JournalVoucherList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJournalVoucherList.GlAccountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsVoucherNoNull() As Boolean
            Return Me.IsNull(Me.tableJournalVoucherList.VoucherNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetVoucherNoNull()
            Me(Me.tableJournalVoucherList.VoucherNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSNNull() As Boolean
            Return Me.IsNull(Me.tableJournalVoucherList.SNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSNNull()
            Me(Me.tableJournalVoucherList.SNColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsJVDateNull() As Boolean
            Return Me.IsNull(Me.tableJournalVoucherList.JVDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetJVDateNull()
            Me(Me.tableJournalVoucherList.JVDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableJournalVoucherList.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDescriptionNull()
            Me(Me.tableJournalVoucherList.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCurrencyCodeNull() As Boolean
            Return Me.IsNull(Me.tableJournalVoucherList.CurrencyCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCurrencyCodeNull()
            Me(Me.tableJournalVoucherList.CurrencyCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsExchangeRateNull() As Boolean
            Return Me.IsNull(Me.tableJournalVoucherList.ExchangeRateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetExchangeRateNull()
            Me(Me.tableJournalVoucherList.ExchangeRateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDebitCreditNull() As Boolean
            Return Me.IsNull(Me.tableJournalVoucherList.DebitCreditColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDebitCreditNull()
            Me(Me.tableJournalVoucherList.DebitCreditColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsItemAmountNull() As Boolean
            Return Me.IsNull(Me.tableJournalVoucherList.ItemAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetItemAmountNull()
            Me(Me.tableJournalVoucherList.ItemAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsGlAccountNull() As Boolean
            Return Me.IsNull(Me.tableJournalVoucherList.GlAccountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetGlAccountNull()
            Me(Me.tableJournalVoucherList.GlAccountColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FinancialStatementRow
        Inherits Global.System.Data.DataRow
        
        Private tableFinancialStatement As FinancialStatementDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFinancialStatement = CType(Me.Table,FinancialStatementDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AccountName() As String
            Get
                Try 
                    Return CType(Me(Me.tableFinancialStatement.AccountNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountName' in table 'FinancialStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFinancialStatement.AccountNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AccountHead() As String
            Get
                Try 
                    Return CType(Me(Me.tableFinancialStatement.AccountHeadColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountHead' in table 'FinancialStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFinancialStatement.AccountHeadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemInd() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFinancialStatement.ItemIndColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemInd' in table 'FinancialStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFinancialStatement.ItemIndColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableFinancialStatement.ItemDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemDesc' in table 'FinancialStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFinancialStatement.ItemDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurMonthValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFinancialStatement.CurMonthValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurMonthValue' in table 'FinancialStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFinancialStatement.CurMonthValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PrevMonthValue() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFinancialStatement.PrevMonthValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrevMonthValue' in table 'FinancialStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFinancialStatement.PrevMonthValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurYtdTotal() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFinancialStatement.CurYtdTotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurYtdTotal' in table 'FinancialStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFinancialStatement.CurYtdTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PrevYtdTotal() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFinancialStatement.PrevYtdTotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrevYtdTotal' in table 'FinancialStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFinancialStatement.PrevYtdTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FormulaCode() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFinancialStatement.FormulaCodeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FormulaCode' in table 'FinancialStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFinancialStatement.FormulaCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FormulaDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableFinancialStatement.FormulaDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FormulaDesc' in table 'FinancialStatement' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableFinancialStatement.FormulaDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AccountCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableFinancialStatement.AccountCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountCode' in table 'FinancialStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFinancialStatement.AccountCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FormulaCurMonth() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFinancialStatement.FormulaCurMonthColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FormulaCurMonth' in table 'FinancialStatement' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFinancialStatement.FormulaCurMonthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FormulaPrevMonth() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFinancialStatement.FormulaPrevMonthColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FormulaPrevMonth' in table 'FinancialStatement' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableFinancialStatement.FormulaPrevMonthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FormulaCurYtdTotal() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFinancialStatement.FormulaCurYtdTotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FormulaCurYtdTotal' in table 'FinancialStatement' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFinancialStatement.FormulaCurYtdTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FormulaPrevYtdTotal() As Double
            Get
                Try 
                    Return CType(Me(Me.tableFinancialStatement.FormulaPrevYtdTotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FormulaPrevYtdTotal' in table 'FinancialStatement' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFinancialStatement.FormulaPrevYtdTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAccountNameNull() As Boolean
            Return Me.IsNull(Me.tableFinancialStatement.AccountNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAccountNameNull()
            Me(Me.tableFinancialStatement.AccountNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAccountHeadNull() As Boolean
            Return Me.IsNull(Me.tableFinancialStatement.AccountHeadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAccountHeadNull()
            Me(Me.tableFinancialStatement.AccountHeadColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemIndNull() As Boolean
            Return Me.IsNull(Me.tableFinancialStatement.ItemIndColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemIndNull()
            Me(Me.tableFinancialStatement.ItemIndColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemDescNull() As Boolean
            Return Me.IsNull(Me.tableFinancialStatement.ItemDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemDescNull()
            Me(Me.tableFinancialStatement.ItemDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCurMonthValueNull() As Boolean
            Return Me.IsNull(Me.tableFinancialStatement.CurMonthValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCurMonthValueNull()
            Me(Me.tableFinancialStatement.CurMonthValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrevMonthValueNull() As Boolean
            Return Me.IsNull(Me.tableFinancialStatement.PrevMonthValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrevMonthValueNull()
            Me(Me.tableFinancialStatement.PrevMonthValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCurYtdTotalNull() As Boolean
            Return Me.IsNull(Me.tableFinancialStatement.CurYtdTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCurYtdTotalNull()
            Me(Me.tableFinancialStatement.CurYtdTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrevYtdTotalNull() As Boolean
            Return Me.IsNull(Me.tableFinancialStatement.PrevYtdTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrevYtdTotalNull()
            Me(Me.tableFinancialStatement.PrevYtdTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFormulaCodeNull() As Boolean
            Return Me.IsNull(Me.tableFinancialStatement.FormulaCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFormulaCodeNull()
            Me(Me.tableFinancialStatement.FormulaCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFormulaDescNull() As Boolean
            Return Me.IsNull(Me.tableFinancialStatement.FormulaDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFormulaDescNull()
            Me(Me.tableFinancialStatement.FormulaDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAccountCodeNull() As Boolean
            Return Me.IsNull(Me.tableFinancialStatement.AccountCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAccountCodeNull()
            Me(Me.tableFinancialStatement.AccountCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFormulaCurMonthNull() As Boolean
            Return Me.IsNull(Me.tableFinancialStatement.FormulaCurMonthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFormulaCurMonthNull()
            Me(Me.tableFinancialStatement.FormulaCurMonthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFormulaPrevMonthNull() As Boolean
            Return Me.IsNull(Me.tableFinancialStatement.FormulaPrevMonthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFormulaPrevMonthNull()
            Me(Me.tableFinancialStatement.FormulaPrevMonthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFormulaCurYtdTotalNull() As Boolean
            Return Me.IsNull(Me.tableFinancialStatement.FormulaCurYtdTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFormulaCurYtdTotalNull()
            Me(Me.tableFinancialStatement.FormulaCurYtdTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFormulaPrevYtdTotalNull() As Boolean
            Return Me.IsNull(Me.tableFinancialStatement.FormulaPrevYtdTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFormulaPrevYtdTotalNull()
            Me(Me.tableFinancialStatement.FormulaPrevYtdTotalColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TrialBalanceReportRow
        Inherits Global.System.Data.DataRow
        
        Private tableTrialBalanceReport As TrialBalanceReportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTrialBalanceReport = CType(Me.Table,TrialBalanceReportDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AccountNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableTrialBalanceReport.AccountNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountNo' in table 'TrialBalanceReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTrialBalanceReport.AccountNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AccountName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTrialBalanceReport.AccountNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountName' in table 'TrialBalanceReport' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableTrialBalanceReport.AccountNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AccountHeadName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTrialBalanceReport.AccountHeadNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountHeadName' in table 'TrialBalanceReport' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTrialBalanceReport.AccountHeadNameColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
