Partial Public Class GLDataset
    Inherits Global.System.Data.DataSet

    Partial Public Class TrialBalanceReportRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Debits() As Double
            Get
                Try
                    Return CType(Me(Me.tableTrialBalanceReport.DebitsColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Debits' in table 'TrialBalanceReport' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableTrialBalanceReport.DebitsColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Credits() As Double
            Get
                Try
                    Return CType(Me(Me.tableTrialBalanceReport.CreditsColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Credits' in table 'TrialBalanceReport' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableTrialBalanceReport.CreditsColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TransDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableTrialBalanceReport.TransDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransDate' in table 'TrialBalanceReport' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableTrialBalanceReport.TransDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property VoucherNumber() As String
            Get
                Try
                    Return CType(Me(Me.tableTrialBalanceReport.VoucherNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoucherNumber' in table 'TrialBalanceReport' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTrialBalanceReport.VoucherNumberColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TransSource() As String
            Get
                Try
                    Return CType(Me(Me.tableTrialBalanceReport.TransSourceColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransSource' in table 'TrialBalanceReport' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTrialBalanceReport.TransSourceColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SN() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTrialBalanceReport.SNColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SN' in table 'TrialBalanceReport' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTrialBalanceReport.SNColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemDesc() As String
            Get
                Try
                    Return CType(Me(Me.tableTrialBalanceReport.ItemDescColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemDesc' in table 'TrialBalanceReport' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTrialBalanceReport.ItemDescColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AccountGroup() As String
            Get
                Try
                    Return CType(Me(Me.tableTrialBalanceReport.AccountGroupColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccountGroup' in table 'TrialBalanceReport' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTrialBalanceReport.AccountGroupColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAccountNoNull() As Boolean
            Return Me.IsNull(Me.tableTrialBalanceReport.AccountNoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAccountNoNull()
            Me(Me.tableTrialBalanceReport.AccountNoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAccountNameNull() As Boolean
            Return Me.IsNull(Me.tableTrialBalanceReport.AccountNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAccountNameNull()
            Me(Me.tableTrialBalanceReport.AccountNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAccountHeadNameNull() As Boolean
            Return Me.IsNull(Me.tableTrialBalanceReport.AccountHeadNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAccountHeadNameNull()
            Me(Me.tableTrialBalanceReport.AccountHeadNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDebitsNull() As Boolean
            Return Me.IsNull(Me.tableTrialBalanceReport.DebitsColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDebitsNull()
            Me(Me.tableTrialBalanceReport.DebitsColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCreditsNull() As Boolean
            Return Me.IsNull(Me.tableTrialBalanceReport.CreditsColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCreditsNull()
            Me(Me.tableTrialBalanceReport.CreditsColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTransDateNull() As Boolean
            Return Me.IsNull(Me.tableTrialBalanceReport.TransDateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTransDateNull()
            Me(Me.tableTrialBalanceReport.TransDateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsVoucherNumberNull() As Boolean
            Return Me.IsNull(Me.tableTrialBalanceReport.VoucherNumberColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetVoucherNumberNull()
            Me(Me.tableTrialBalanceReport.VoucherNumberColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTransSourceNull() As Boolean
            Return Me.IsNull(Me.tableTrialBalanceReport.TransSourceColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTransSourceNull()
            Me(Me.tableTrialBalanceReport.TransSourceColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSNNull() As Boolean
            Return Me.IsNull(Me.tableTrialBalanceReport.SNColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSNNull()
            Me(Me.tableTrialBalanceReport.SNColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsItemDescNull() As Boolean
            Return Me.IsNull(Me.tableTrialBalanceReport.ItemDescColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetItemDescNull()
            Me(Me.tableTrialBalanceReport.ItemDescColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAccountGroupNull() As Boolean
            Return Me.IsNull(Me.tableTrialBalanceReport.AccountGroupColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAccountGroupNull()
            Me(Me.tableTrialBalanceReport.AccountGroupColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class BankReconciliationRow
        Inherits Global.System.Data.DataRow

        Private tableBankReconciliation As BankReconciliationDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBankReconciliation = CType(Me.Table, BankReconciliationDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SystemBalance() As Double
            Get
                Try
                    Return CType(Me(Me.tableBankReconciliation.SystemBalanceColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SystemBalance' in table 'BankReconciliation' is DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBankReconciliation.SystemBalanceColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property GroupHead() As String
            Get
                Try
                    Return CType(Me(Me.tableBankReconciliation.GroupHeadColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GroupHead' in table 'BankReconciliation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBankReconciliation.GroupHeadColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property GroupCode() As Integer
            Get
                Try
                    Return CType(Me(Me.tableBankReconciliation.GroupCodeColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GroupCode' in table 'BankReconciliation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableBankReconciliation.GroupCodeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property VoucherNumber() As String
            Get
                Try
                    Return CType(Me(Me.tableBankReconciliation.VoucherNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoucherNumber' in table 'BankReconciliation' is DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBankReconciliation.VoucherNumberColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TransAmount() As Double
            Get
                Try
                    Return CType(Me(Me.tableBankReconciliation.TransAmountColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransAmount' in table 'BankReconciliation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBankReconciliation.TransAmountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TransDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableBankReconciliation.TransDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransDate' in table 'BankReconciliation' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableBankReconciliation.TransDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ChequeNumber() As String
            Get
                Try
                    Return CType(Me(Me.tableBankReconciliation.ChequeNumberColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ChequeNumber' in table 'BankReconciliation' is DBNull." & _
                            "", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBankReconciliation.ChequeNumberColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSystemBalanceNull() As Boolean
            Return Me.IsNull(Me.tableBankReconciliation.SystemBalanceColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSystemBalanceNull()
            Me(Me.tableBankReconciliation.SystemBalanceColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsGroupHeadNull() As Boolean
            Return Me.IsNull(Me.tableBankReconciliation.GroupHeadColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetGroupHeadNull()
            Me(Me.tableBankReconciliation.GroupHeadColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsGroupCodeNull() As Boolean
            Return Me.IsNull(Me.tableBankReconciliation.GroupCodeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetGroupCodeNull()
            Me(Me.tableBankReconciliation.GroupCodeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsVoucherNumberNull() As Boolean
            Return Me.IsNull(Me.tableBankReconciliation.VoucherNumberColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetVoucherNumberNull()
            Me(Me.tableBankReconciliation.VoucherNumberColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTransAmountNull() As Boolean
            Return Me.IsNull(Me.tableBankReconciliation.TransAmountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTransAmountNull()
            Me(Me.tableBankReconciliation.TransAmountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTransDateNull() As Boolean
            Return Me.IsNull(Me.tableBankReconciliation.TransDateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTransDateNull()
            Me(Me.tableBankReconciliation.TransDateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsChequeNumberNull() As Boolean
            Return Me.IsNull(Me.tableBankReconciliation.ChequeNumberColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetChequeNumberNull()
            Me(Me.tableBankReconciliation.ChequeNumberColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class ReceiptHeadingRow
        Inherits Global.System.Data.DataRow

        Private tableReceiptHeading As ReceiptHeadingDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableReceiptHeading = CType(Me.Table, ReceiptHeadingDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AmountInWords() As String
            Get
                Try
                    Return CType(Me(Me.tableReceiptHeading.AmountInWordsColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AmountInWords' in table 'ReceiptHeading' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableReceiptHeading.AmountInWordsColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CustomerCode() As String
            Get
                Try
                    Return CType(Me(Me.tableReceiptHeading.CustomerCodeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerCode' in table 'ReceiptHeading' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableReceiptHeading.CustomerCodeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CustomerName() As String
            Get
                Try
                    Return CType(Me(Me.tableReceiptHeading.CustomerNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerName' in table 'ReceiptHeading' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableReceiptHeading.CustomerNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ReceiptNo() As String
            Get
                Try
                    Return CType(Me(Me.tableReceiptHeading.ReceiptNoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceiptNo' in table 'ReceiptHeading' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableReceiptHeading.ReceiptNoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CoyName() As String
            Get
                Try
                    Return CType(Me(Me.tableReceiptHeading.CoyNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoyName' in table 'ReceiptHeading' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableReceiptHeading.CoyNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ReceiptDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableReceiptHeading.ReceiptDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceiptDate' in table 'ReceiptHeading' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableReceiptHeading.ReceiptDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property HeadDescription() As String
            Get
                Try
                    Return CType(Me(Me.tableReceiptHeading.HeadDescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HeadDescription' in table 'ReceiptHeading' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableReceiptHeading.HeadDescriptionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TotalReceiptAmount() As Double
            Get
                Try
                    Return CType(Me(Me.tableReceiptHeading.TotalReceiptAmountColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalReceiptAmount' in table 'ReceiptHeading' is DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableReceiptHeading.TotalReceiptAmountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property term() As String
            Get
                Try
                    Return CType(Me(Me.tableReceiptHeading.termColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'term' in table 'ReceiptHeading' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableReceiptHeading.termColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property termLabel() As String
            Get
                Try
                    Return CType(Me(Me.tableReceiptHeading.termLabelColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'termLabel' in table 'ReceiptHeading' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableReceiptHeading.termLabelColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property _class() As String
            Get
                Try
                    Return CType(Me(Me.tableReceiptHeading.classColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'class' in table 'ReceiptHeading' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableReceiptHeading.classColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property classLabel() As String
            Get
                Try
                    Return CType(Me(Me.tableReceiptHeading.classLabelColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'classLabel' in table 'ReceiptHeading' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableReceiptHeading.classLabelColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property RecFooter() As String
            Get
                Try
                    Return CType(Me(Me.tableReceiptHeading.RecFooterColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecFooter' in table 'ReceiptHeading' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableReceiptHeading.RecFooterColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PageFooter() As String
            Get
                Try
                    Return CType(Me(Me.tableReceiptHeading.PageFooterColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PageFooter' in table 'ReceiptHeading' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableReceiptHeading.PageFooterColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CustomerCodeLabel() As String
            Get
                Try
                    Return CType(Me(Me.tableReceiptHeading.CustomerCodeLabelColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerCodeLabel' in table 'ReceiptHeading' is DBNull." & _
                            "", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableReceiptHeading.CustomerCodeLabelColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CoyAddress() As String
            Get
                Try
                    Return CType(Me(Me.tableReceiptHeading.CoyAddressColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoyAddress' in table 'ReceiptHeading' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableReceiptHeading.CoyAddressColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CoyPhone() As String
            Get
                Try
                    Return CType(Me(Me.tableReceiptHeading.CoyPhoneColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoyPhone' in table 'ReceiptHeading' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableReceiptHeading.CoyPhoneColumn) = value
            End Set
        End Property

    End Class

End Class
