Option Strict Off
Option Explicit On

Partial Public Class GLDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SalesHeadDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustomerCaptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerCaption
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ExtraChargeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExtraCharge
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AccumLoyaltyPointsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAccumLoyaltyPoints
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaymentModeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentMode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FooterImageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFooterImage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CustomerPhoneNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerPhoneNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InvoiceHeaderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvoiceHeader
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SalesServiceManColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesServiceMan
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SalesServicePhoneNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesServicePhoneNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SalesOrderNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSalesOrderNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TopAddrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTopAddr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Branch1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBranch1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Branch2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBranch2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Branch3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBranch3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReceiptCaptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReceiptCaption
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReceiptCaption2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnReceiptCaption2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderNoStrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderNoStr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderDateStrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrderDateStr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReceiptOfPaymentStrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReceiptOfPaymentStr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateOfReceiptStrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateOfReceiptStr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalQtyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalQty
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurrencyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrencyName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalBottlesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalBottles
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PreviousCustomerBalanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPreviousCustomerBalance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurrentCustomerBalanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrentCustomerBalance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AmountPaidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmountPaid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As SalesHeadRow
            Get
                Return CType(Me.Rows(index),SalesHeadRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddSalesHeadRow(ByVal row As SalesHeadRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddSalesHeadRow( _
                    ByVal CoyName As String,  _
                    ByVal VoucherNumber As String,  _
                    ByVal AmountInWords As String,  _
                    ByVal ReceivingMode As String,  _
                    ByVal CustomerType As String,  _
                    ByVal CustomerName As String,  _
                    ByVal CustomerAddress As String,  _
                    ByVal SalesDescription As String,  _
                    ByVal SalesMan As String,  _
                    ByVal TransDate As Date,  _
                    ByVal TotalReceived As Double,  _
                    ByVal BankCashLabel As String,  _
                    ByVal BankCash As String,  _
                    ByVal ChequeNumberLabel As String,  _
                    ByVal ChequeNumber As String,  _
                    ByVal CoyName2 As String,  _
                    ByVal CoyAddress As String,  _
                    ByVal CoyPhone As String,  _
                    ByVal UserID As String,  _
                    ByVal ReceiptFooter As String,  _
                    ByVal Address As String,  _
                    ByVal PhoneNo As String,  _
                    ByVal CoyLogo() As Byte,  _
                    ByVal BarcodeImage() As Byte,  _
                    ByVal Tender As String,  _
                    ByVal Change As String,  _
                    ByVal OPDate As Date,  _
                    ByVal Discount As Double,  _
                    ByVal VAT As Double,  _
                    ByVal Vehicle As String,  _
                    ByVal DeliveryNoteNumber As String,  _
                    ByVal DeliveryNoteCaption As String,  _
                    ByVal DeliveryNoteNoCaption As String,  _
                    ByVal CustomerCaption As String,  _
                    ByVal ExtraCharge As Double,  _
                    ByVal AccumLoyaltyPoints As Double,  _
                    ByVal PaymentMode As String,  _
                    ByVal FooterImage() As Byte,  _
                    ByVal Email As String,  _
                    ByVal CustomerPhoneNo As String,  _
                    ByVal SalesServiceMan As String,  _
                    ByVal SalesServicePhoneNo As String,  _
                    ByVal SalesOrderNo As String,  _
                    ByVal TopAddr As String,  _
                    ByVal Branch1 As String,  _
                    ByVal Branch2 As String,  _
                    ByVal Branch3 As String,  _
                    ByVal ReceiptCaption As String,  _
                    ByVal ReceiptCaption2 As String,  _
                    ByVal OrderNoStr As String,  _
                    ByVal OrderDateStr As String,  _
                    ByVal ReceiptOfPaymentStr As String,  _
                    ByVal DateOfReceiptStr As String,  _
                    ByVal TotalQty As String,  _
                    ByVal CurrencyName As String,  _
                    ByVal TotalBottles As String,  _
                    ByVal PreviousCustomerBalance As Double,  _
                    ByVal CurrentCustomerBalance As Double,  _
                    ByVal AmountPaid As Double) As SalesHeadRow
            Dim rowSalesHeadRow As SalesHeadRow = CType(Me.NewRow,SalesHeadRow)
            Dim columnValuesArray() As Object = New Object() {CoyName, VoucherNumber, AmountInWords, ReceivingMode, CustomerType, CustomerName, CustomerAddress, SalesDescription, SalesMan, TransDate, TotalReceived, BankCashLabel, BankCash, ChequeNumberLabel, ChequeNumber, CoyName2, CoyAddress, CoyPhone, UserID, ReceiptFooter, Address, PhoneNo, CoyLogo, BarcodeImage, Tender, Change, OPDate, Discount, VAT, Vehicle, DeliveryNoteNumber, DeliveryNoteCaption, DeliveryNoteNoCaption, CustomerCaption, ExtraCharge, AccumLoyaltyPoints, PaymentMode, FooterImage, Email, CustomerPhoneNo, Nothing, SalesServiceMan, SalesServicePhoneNo, SalesOrderNo, TopAddr, Branch1, Branch2, Branch3, ReceiptCaption, ReceiptCaption2, OrderNoStr, OrderDateStr, ReceiptOfPaymentStr, DateOfReceiptStr, TotalQty, CurrencyName, TotalBottles, PreviousCustomerBalance, CurrentCustomerBalance, AmountPaid}
            rowSalesHeadRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSalesHeadRow)
            Return rowSalesHeadRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SalesHeadDataTable = CType(MyBase.Clone,SalesHeadDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SalesHeadDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCoyName = MyBase.Columns("CoyName")
            Me.columnVoucherNumber = MyBase.Columns("VoucherNumber")
            Me.columnAmountInWords = MyBase.Columns("AmountInWords")
            Me.columnReceivingMode = MyBase.Columns("ReceivingMode")
            Me.columnCustomerType = MyBase.Columns("CustomerType")
            Me.columnCustomerName = MyBase.Columns("CustomerName")
            Me.columnCustomerAddress = MyBase.Columns("CustomerAddress")
            Me.columnSalesDescription = MyBase.Columns("SalesDescription")
            Me.columnSalesMan = MyBase.Columns("SalesMan")
            Me.columnTransDate = MyBase.Columns("TransDate")
            Me.columnTotalReceived = MyBase.Columns("TotalReceived")
            Me.columnBankCashLabel = MyBase.Columns("BankCashLabel")
            Me.columnBankCash = MyBase.Columns("BankCash")
            Me.columnChequeNumberLabel = MyBase.Columns("ChequeNumberLabel")
            Me.columnChequeNumber = MyBase.Columns("ChequeNumber")
            Me.columnCoyName2 = MyBase.Columns("CoyName2")
            Me.columnCoyAddress = MyBase.Columns("CoyAddress")
            Me.columnCoyPhone = MyBase.Columns("CoyPhone")
            Me.columnUserID = MyBase.Columns("UserID")
            Me.columnReceiptFooter = MyBase.Columns("ReceiptFooter")
            Me.columnAddress = MyBase.Columns("Address")
            Me.columnPhoneNo = MyBase.Columns("PhoneNo")
            Me.columnCoyLogo = MyBase.Columns("CoyLogo")
            Me.columnBarcodeImage = MyBase.Columns("BarcodeImage")
            Me.columnTender = MyBase.Columns("Tender")
            Me.columnChange = MyBase.Columns("Change")
            Me.columnOPDate = MyBase.Columns("OPDate")
            Me.columnDiscount = MyBase.Columns("Discount")
            Me.columnVAT = MyBase.Columns("VAT")
            Me.columnVehicle = MyBase.Columns("Vehicle")
            Me.columnDeliveryNoteNumber = MyBase.Columns("DeliveryNoteNumber")
            Me.columnDeliveryNoteCaption = MyBase.Columns("DeliveryNoteCaption")
            Me.columnDeliveryNoteNoCaption = MyBase.Columns("DeliveryNoteNoCaption")
            Me.columnCustomerCaption = MyBase.Columns("CustomerCaption")
            Me.columnExtraCharge = MyBase.Columns("ExtraCharge")
            Me.columnAccumLoyaltyPoints = MyBase.Columns("AccumLoyaltyPoints")
            Me.columnPaymentMode = MyBase.Columns("PaymentMode")
            Me.columnFooterImage = MyBase.Columns("FooterImage")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnCustomerPhoneNo = MyBase.Columns("CustomerPhoneNo")
            Me.columnInvoiceHeader = MyBase.Columns("InvoiceHeader")
            Me.columnSalesServiceMan = MyBase.Columns("SalesServiceMan")
            Me.columnSalesServicePhoneNo = MyBase.Columns("SalesServicePhoneNo")
            Me.columnSalesOrderNo = MyBase.Columns("SalesOrderNo")
            Me.columnTopAddr = MyBase.Columns("TopAddr")
            Me.columnBranch1 = MyBase.Columns("Branch1")
            Me.columnBranch2 = MyBase.Columns("Branch2")
            Me.columnBranch3 = MyBase.Columns("Branch3")
            Me.columnReceiptCaption = MyBase.Columns("ReceiptCaption")
            Me.columnReceiptCaption2 = MyBase.Columns("ReceiptCaption2")
            Me.columnOrderNoStr = MyBase.Columns("OrderNoStr")
            Me.columnOrderDateStr = MyBase.Columns("OrderDateStr")
            Me.columnReceiptOfPaymentStr = MyBase.Columns("ReceiptOfPaymentStr")
            Me.columnDateOfReceiptStr = MyBase.Columns("DateOfReceiptStr")
            Me.columnTotalQty = MyBase.Columns("TotalQty")
            Me.columnCurrencyName = MyBase.Columns("CurrencyName")
            Me.columnTotalBottles = MyBase.Columns("TotalBottles")
            Me.columnPreviousCustomerBalance = MyBase.Columns("PreviousCustomerBalance")
            Me.columnCurrentCustomerBalance = MyBase.Columns("CurrentCustomerBalance")
            Me.columnAmountPaid = MyBase.Columns("AmountPaid")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCoyName = New Global.System.Data.DataColumn("CoyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCoyName)
            Me.columnVoucherNumber = New Global.System.Data.DataColumn("VoucherNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVoucherNumber)
            Me.columnAmountInWords = New Global.System.Data.DataColumn("AmountInWords", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmountInWords)
            Me.columnReceivingMode = New Global.System.Data.DataColumn("ReceivingMode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceivingMode)
            Me.columnCustomerType = New Global.System.Data.DataColumn("CustomerType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerType)
            Me.columnCustomerName = New Global.System.Data.DataColumn("CustomerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerName)
            Me.columnCustomerAddress = New Global.System.Data.DataColumn("CustomerAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerAddress)
            Me.columnSalesDescription = New Global.System.Data.DataColumn("SalesDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesDescription)
            Me.columnSalesMan = New Global.System.Data.DataColumn("SalesMan", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesMan)
            Me.columnTransDate = New Global.System.Data.DataColumn("TransDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransDate)
            Me.columnTotalReceived = New Global.System.Data.DataColumn("TotalReceived", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalReceived)
            Me.columnBankCashLabel = New Global.System.Data.DataColumn("BankCashLabel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankCashLabel)
            Me.columnBankCash = New Global.System.Data.DataColumn("BankCash", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankCash)
            Me.columnChequeNumberLabel = New Global.System.Data.DataColumn("ChequeNumberLabel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChequeNumberLabel)
            Me.columnChequeNumber = New Global.System.Data.DataColumn("ChequeNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChequeNumber)
            Me.columnCoyName2 = New Global.System.Data.DataColumn("CoyName2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCoyName2)
            Me.columnCoyAddress = New Global.System.Data.DataColumn("CoyAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCoyAddress)
            Me.columnCoyPhone = New Global.System.Data.DataColumn("CoyPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCoyPhone)
            Me.columnUserID = New Global.System.Data.DataColumn("UserID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserID)
            Me.columnReceiptFooter = New Global.System.Data.DataColumn("ReceiptFooter", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceiptFooter)
            Me.columnAddress = New Global.System.Data.DataColumn("Address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress)
            Me.columnPhoneNo = New Global.System.Data.DataColumn("PhoneNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoneNo)
            Me.columnCoyLogo = New Global.System.Data.DataColumn("CoyLogo", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCoyLogo)
            Me.columnBarcodeImage = New Global.System.Data.DataColumn("BarcodeImage", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBarcodeImage)
            Me.columnTender = New Global.System.Data.DataColumn("Tender", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTender)
            Me.columnChange = New Global.System.Data.DataColumn("Change", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChange)
            Me.columnOPDate = New Global.System.Data.DataColumn("OPDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOPDate)
            Me.columnDiscount = New Global.System.Data.DataColumn("Discount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDiscount)
            Me.columnVAT = New Global.System.Data.DataColumn("VAT", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVAT)
            Me.columnVehicle = New Global.System.Data.DataColumn("Vehicle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVehicle)
            Me.columnDeliveryNoteNumber = New Global.System.Data.DataColumn("DeliveryNoteNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeliveryNoteNumber)
            Me.columnDeliveryNoteCaption = New Global.System.Data.DataColumn("DeliveryNoteCaption", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeliveryNoteCaption)
            Me.columnDeliveryNoteNoCaption = New Global.System.Data.DataColumn("DeliveryNoteNoCaption", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDeliveryNoteNoCaption)
            Me.columnCustomerCaption = New Global.System.Data.DataColumn("CustomerCaption", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerCaption)
            Me.columnExtraCharge = New Global.System.Data.DataColumn("ExtraCharge", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExtraCharge)
            Me.columnAccumLoyaltyPoints = New Global.System.Data.DataColumn("AccumLoyaltyPoints", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccumLoyaltyPoints)
            Me.columnPaymentMode = New Global.System.Data.DataColumn("PaymentMode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentMode)
            Me.columnFooterImage = New Global.System.Data.DataColumn("FooterImage", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFooterImage)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnCustomerPhoneNo = New Global.System.Data.DataColumn("CustomerPhoneNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerPhoneNo)
            Me.columnInvoiceHeader = New Global.System.Data.DataColumn("InvoiceHeader", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvoiceHeader)
            Me.columnSalesServiceMan = New Global.System.Data.DataColumn("SalesServiceMan", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesServiceMan)
            Me.columnSalesServicePhoneNo = New Global.System.Data.DataColumn("SalesServicePhoneNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesServicePhoneNo)
            Me.columnSalesOrderNo = New Global.System.Data.DataColumn("SalesOrderNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesOrderNo)
            Me.columnTopAddr = New Global.System.Data.DataColumn("TopAddr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTopAddr)
            Me.columnBranch1 = New Global.System.Data.DataColumn("Branch1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranch1)
            Me.columnBranch2 = New Global.System.Data.DataColumn("Branch2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranch2)
            Me.columnBranch3 = New Global.System.Data.DataColumn("Branch3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranch3)
            Me.columnReceiptCaption = New Global.System.Data.DataColumn("ReceiptCaption", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceiptCaption)
            Me.columnReceiptCaption2 = New Global.System.Data.DataColumn("ReceiptCaption2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceiptCaption2)
            Me.columnOrderNoStr = New Global.System.Data.DataColumn("OrderNoStr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderNoStr)
            Me.columnOrderDateStr = New Global.System.Data.DataColumn("OrderDateStr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderDateStr)
            Me.columnReceiptOfPaymentStr = New Global.System.Data.DataColumn("ReceiptOfPaymentStr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReceiptOfPaymentStr)
            Me.columnDateOfReceiptStr = New Global.System.Data.DataColumn("DateOfReceiptStr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateOfReceiptStr)
            Me.columnTotalQty = New Global.System.Data.DataColumn("TotalQty", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalQty)
            Me.columnCurrencyName = New Global.System.Data.DataColumn("CurrencyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrencyName)
            Me.columnTotalBottles = New Global.System.Data.DataColumn("TotalBottles", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalBottles)
            Me.columnPreviousCustomerBalance = New Global.System.Data.DataColumn("PreviousCustomerBalance", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPreviousCustomerBalance)
            Me.columnCurrentCustomerBalance = New Global.System.Data.DataColumn("CurrentCustomerBalance", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrentCustomerBalance)
            Me.columnAmountPaid = New Global.System.Data.DataColumn("AmountPaid", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmountPaid)
            Me.columnInvoiceHeader.AutoIncrement = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewSalesHeadRow() As SalesHeadRow
            Return CType(Me.NewRow,SalesHeadRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SalesHeadRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SalesHeadRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SalesHeadRowChangedEvent) Is Nothing) Then
                RaiseEvent SalesHeadRowChanged(Me, New SalesHeadRowChangeEvent(CType(e.Row,SalesHeadRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SalesHeadRowChangingEvent) Is Nothing) Then
                RaiseEvent SalesHeadRowChanging(Me, New SalesHeadRowChangeEvent(CType(e.Row,SalesHeadRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SalesHeadRowDeletedEvent) Is Nothing) Then
                RaiseEvent SalesHeadRowDeleted(Me, New SalesHeadRowChangeEvent(CType(e.Row,SalesHeadRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SalesHeadRowDeletingEvent) Is Nothing) Then
                RaiseEvent SalesHeadRowDeleting(Me, New SalesHeadRowChangeEvent(CType(e.Row,SalesHeadRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveSalesHeadRow(ByVal row As SalesHeadRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
