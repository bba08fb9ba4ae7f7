Partial Public Class GLDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SalesHeadRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Change() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.ChangeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Change' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.ChangeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OPDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.OPDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OPDate' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.OPDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Discount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.DiscountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Discount' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.DiscountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VAT() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.VATColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VAT' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.VATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Vehicle() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.VehicleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Vehicle' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.VehicleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DeliveryNoteNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.DeliveryNoteNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DeliveryNoteNumber' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.DeliveryNoteNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DeliveryNoteCaption() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.DeliveryNoteCaptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DeliveryNoteCaption' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.DeliveryNoteCaptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DeliveryNoteNoCaption() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.DeliveryNoteNoCaptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DeliveryNoteNoCaption' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.DeliveryNoteNoCaptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerCaption() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.CustomerCaptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerCaption' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.CustomerCaptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExtraCharge() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.ExtraChargeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExtraCharge' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.ExtraChargeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AccumLoyaltyPoints() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.AccumLoyaltyPointsColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccumLoyaltyPoints' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.AccumLoyaltyPointsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentMode() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.PaymentModeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentMode' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.PaymentModeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FooterImage() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.FooterImageColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FooterImage' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.FooterImageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Email() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CustomerPhoneNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.CustomerPhoneNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomerPhoneNo' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.CustomerPhoneNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InvoiceHeader() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.InvoiceHeaderColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceHeader' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.InvoiceHeaderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesServiceMan() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.SalesServiceManColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesServiceMan' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.SalesServiceManColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesServicePhoneNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.SalesServicePhoneNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesServicePhoneNo' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.SalesServicePhoneNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SalesOrderNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.SalesOrderNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesOrderNo' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.SalesOrderNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TopAddr() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.TopAddrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TopAddr' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.TopAddrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Branch1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.Branch1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Branch1' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.Branch1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Branch2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.Branch2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Branch2' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.Branch2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Branch3() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.Branch3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Branch3' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.Branch3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReceiptCaption() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.ReceiptCaptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceiptCaption' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.ReceiptCaptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReceiptCaption2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.ReceiptCaption2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceiptCaption2' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.ReceiptCaption2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderNoStr() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.OrderNoStrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderNoStr' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.OrderNoStrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OrderDateStr() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.OrderDateStrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OrderDateStr' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.OrderDateStrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReceiptOfPaymentStr() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.ReceiptOfPaymentStrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceiptOfPaymentStr' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.ReceiptOfPaymentStrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateOfReceiptStr() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.DateOfReceiptStrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateOfReceiptStr' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.DateOfReceiptStrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalQty() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.TotalQtyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalQty' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.TotalQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrencyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.CurrencyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrencyName' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.CurrencyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalBottles() As String
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.TotalBottlesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalBottles' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.TotalBottlesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PreviousCustomerBalance() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.PreviousCustomerBalanceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreviousCustomerBalance' in table 'SalesHead' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.PreviousCustomerBalanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrentCustomerBalance() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.CurrentCustomerBalanceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentCustomerBalance' in table 'SalesHead' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.CurrentCustomerBalanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AmountPaid() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSalesHead.AmountPaidColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AmountPaid' in table 'SalesHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSalesHead.AmountPaidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoyNameNull() As Boolean
            Return Me.IsNull(Me.tableSalesHead.CoyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoyNameNull()
            Me(Me.tableSalesHead.CoyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVoucherNumberNull() As Boolean
            Return Me.IsNull(Me.tableSalesHead.VoucherNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVoucherNumberNull()
            Me(Me.tableSalesHead.VoucherNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAmountInWordsNull() As Boolean
            Return Me.IsNull(Me.tableSalesHead.AmountInWordsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAmountInWordsNull()
            Me(Me.tableSalesHead.AmountInWordsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReceivingModeNull() As Boolean
            Return Me.IsNull(Me.tableSalesHead.ReceivingModeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReceivingModeNull()
            Me(Me.tableSalesHead.ReceivingModeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerTypeNull() As Boolean
            Return Me.IsNull(Me.tableSalesHead.CustomerTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerTypeNull()
            Me(Me.tableSalesHead.CustomerTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerNameNull() As Boolean
            Return Me.IsNull(Me.tableSalesHead.CustomerNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerNameNull()
            Me(Me.tableSalesHead.CustomerNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCustomerAddressNull() As Boolean
            Return Me.IsNull(Me.tableSalesHead.CustomerAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCustomerAddressNull()
            Me(Me.tableSalesHead.CustomerAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSalesDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableSalesHead.SalesDescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSalesDescriptionNull()
            Me(Me.tableSalesHead.SalesDescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSalesManNull() As Boolean
            Return Me.IsNull(Me.tableSalesHead.SalesManColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSalesManNull()
            Me(Me.tableSalesHead.SalesManColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransDateNull() As Boolean
            Return Me.IsNull(Me.tableSalesHead.TransDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransDateNull()
            Me(Me.tableSalesHead.TransDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalReceivedNull() As Boolean
            Return Me.IsNull(Me.tableSalesHead.TotalReceivedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalReceivedNull()
            Me(Me.tableSalesHead.TotalReceivedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBankCashLabelNull() As Boolean
            Return Me.IsNull(Me.tableSalesHead.BankCashLabelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBankCashLabelNull()
            Me(Me.tableSalesHead.BankCashLabelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBankCashNull() As Boolean
            Return Me.IsNull(Me.tableSalesHead.BankCashColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBankCashNull()
            Me(Me.tableSalesHead.BankCashColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChequeNumberLabelNull() As Boolean
            Return Me.IsNull(Me.tableSalesHead.ChequeNumberLabelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChequeNumberLabelNull()
            Me(Me.tableSalesHead.ChequeNumberLabelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChequeNumberNull() As Boolean
            Return Me.IsNull(Me.tableSalesHead.ChequeNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChequeNumberNull()
            Me(Me.tableSalesHead.ChequeNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoyName2Null() As Boolean
            Return Me.IsNull(Me.tableSalesHead.CoyName2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoyName2Null()
            Me(Me.tableSalesHead.CoyName2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoyAddressNull() As Boolean
            Return Me.IsNull(Me.tableSalesHead.CoyAddressColumn)
        End Function
        
    End Class
    
End Class
