Option Strict Off
Option Explicit On

Partial Public Class ARPDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DepreciationScheduleRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DepYear() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDepreciationSchedule.DepYearColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DepYear' in table 'DepreciationSchedule' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDepreciationSchedule.DepYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MonthlyDep1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDepreciationSchedule.MonthlyDep1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MonthlyDep1' in table 'DepreciationSchedule' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDepreciationSchedule.MonthlyDep1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MonthlyDep2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDepreciationSchedule.MonthlyDep2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MonthlyDep2' in table 'DepreciationSchedule' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDepreciationSchedule.MonthlyDep2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MonthlyDep3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDepreciationSchedule.MonthlyDep3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MonthlyDep3' in table 'DepreciationSchedule' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDepreciationSchedule.MonthlyDep3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MonthlyDep4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDepreciationSchedule.MonthlyDep4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MonthlyDep4' in table 'DepreciationSchedule' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDepreciationSchedule.MonthlyDep4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MonthlyDep5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDepreciationSchedule.MonthlyDep5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MonthlyDep5' in table 'DepreciationSchedule' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDepreciationSchedule.MonthlyDep5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MonthlyDep6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDepreciationSchedule.MonthlyDep6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MonthlyDep6' in table 'DepreciationSchedule' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDepreciationSchedule.MonthlyDep6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MonthlyDep7() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDepreciationSchedule.MonthlyDep7Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MonthlyDep7' in table 'DepreciationSchedule' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDepreciationSchedule.MonthlyDep7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MonthlyDep8() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDepreciationSchedule.MonthlyDep8Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MonthlyDep8' in table 'DepreciationSchedule' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDepreciationSchedule.MonthlyDep8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MonthlyDep9() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDepreciationSchedule.MonthlyDep9Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MonthlyDep9' in table 'DepreciationSchedule' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDepreciationSchedule.MonthlyDep9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MonthlyDep10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDepreciationSchedule.MonthlyDep10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MonthlyDep10' in table 'DepreciationSchedule' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDepreciationSchedule.MonthlyDep10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MonthlyDep11() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDepreciationSchedule.MonthlyDep11Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MonthlyDep11' in table 'DepreciationSchedule' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDepreciationSchedule.MonthlyDep11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MonthlyDep12() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDepreciationSchedule.MonthlyDep12Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MonthlyDep12' in table 'DepreciationSchedule' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDepreciationSchedule.MonthlyDep12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property YearTotal() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDepreciationSchedule.YearTotalColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'YearTotal' in table 'DepreciationSchedule' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDepreciationSchedule.YearTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAssetNumberNull() As Boolean
            Return Me.IsNull(Me.tableDepreciationSchedule.AssetNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAssetNumberNull()
            Me(Me.tableDepreciationSchedule.AssetNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAssetDescNull() As Boolean
            Return Me.IsNull(Me.tableDepreciationSchedule.AssetDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAssetDescNull()
            Me(Me.tableDepreciationSchedule.AssetDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAssetClassNull() As Boolean
            Return Me.IsNull(Me.tableDepreciationSchedule.AssetClassColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAssetClassNull()
            Me(Me.tableDepreciationSchedule.AssetClassColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDepYearNull() As Boolean
            Return Me.IsNull(Me.tableDepreciationSchedule.DepYearColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDepYearNull()
            Me(Me.tableDepreciationSchedule.DepYearColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthlyDep1Null() As Boolean
            Return Me.IsNull(Me.tableDepreciationSchedule.MonthlyDep1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthlyDep1Null()
            Me(Me.tableDepreciationSchedule.MonthlyDep1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthlyDep2Null() As Boolean
            Return Me.IsNull(Me.tableDepreciationSchedule.MonthlyDep2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthlyDep2Null()
            Me(Me.tableDepreciationSchedule.MonthlyDep2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthlyDep3Null() As Boolean
            Return Me.IsNull(Me.tableDepreciationSchedule.MonthlyDep3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthlyDep3Null()
            Me(Me.tableDepreciationSchedule.MonthlyDep3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthlyDep4Null() As Boolean
            Return Me.IsNull(Me.tableDepreciationSchedule.MonthlyDep4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthlyDep4Null()
            Me(Me.tableDepreciationSchedule.MonthlyDep4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthlyDep5Null() As Boolean
            Return Me.IsNull(Me.tableDepreciationSchedule.MonthlyDep5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthlyDep5Null()
            Me(Me.tableDepreciationSchedule.MonthlyDep5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthlyDep6Null() As Boolean
            Return Me.IsNull(Me.tableDepreciationSchedule.MonthlyDep6Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthlyDep6Null()
            Me(Me.tableDepreciationSchedule.MonthlyDep6Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthlyDep7Null() As Boolean
            Return Me.IsNull(Me.tableDepreciationSchedule.MonthlyDep7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthlyDep7Null()
            Me(Me.tableDepreciationSchedule.MonthlyDep7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthlyDep8Null() As Boolean
            Return Me.IsNull(Me.tableDepreciationSchedule.MonthlyDep8Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthlyDep8Null()
            Me(Me.tableDepreciationSchedule.MonthlyDep8Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthlyDep9Null() As Boolean
            Return Me.IsNull(Me.tableDepreciationSchedule.MonthlyDep9Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthlyDep9Null()
            Me(Me.tableDepreciationSchedule.MonthlyDep9Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthlyDep10Null() As Boolean
            Return Me.IsNull(Me.tableDepreciationSchedule.MonthlyDep10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthlyDep10Null()
            Me(Me.tableDepreciationSchedule.MonthlyDep10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthlyDep11Null() As Boolean
            Return Me.IsNull(Me.tableDepreciationSchedule.MonthlyDep11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthlyDep11Null()
            Me(Me.tableDepreciationSchedule.MonthlyDep11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMonthlyDep12Null() As Boolean
            Return Me.IsNull(Me.tableDepreciationSchedule.MonthlyDep12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMonthlyDep12Null()
            Me(Me.tableDepreciationSchedule.MonthlyDep12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsYearTotalNull() As Boolean
            Return Me.IsNull(Me.tableDepreciationSchedule.YearTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetYearTotalNull()
            Me(Me.tableDepreciationSchedule.YearTotalColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class MobMoneyReportRow
        Inherits Global.System.Data.DataRow
        
        Private tableMobMoneyReport As MobMoneyReportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMobMoneyReport = CType(Me.Table,MobMoneyReportDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableMobMoneyReport.TransDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransDate' in table 'MobMoneyReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMobMoneyReport.TransDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoucherNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableMobMoneyReport.VoucherNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoucherNumber' in table 'MobMoneyReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMobMoneyReport.VoucherNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SenderName() As String
            Get
                Try 
                    Return CType(Me(Me.tableMobMoneyReport.SenderNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SenderName' in table 'MobMoneyReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMobMoneyReport.SenderNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReceiverName() As String
            Get
                Try 
                    Return CType(Me(Me.tableMobMoneyReport.ReceiverNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceiverName' in table 'MobMoneyReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMobMoneyReport.ReceiverNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcountNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableMobMoneyReport.AcountNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AcountNo' in table 'MobMoneyReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMobMoneyReport.AcountNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BankName() As String
            Get
                Try 
                    Return CType(Me(Me.tableMobMoneyReport.BankNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BankName' in table 'MobMoneyReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMobMoneyReport.BankNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PhoneNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableMobMoneyReport.PhoneNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhoneNo' in table 'MobMoneyReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMobMoneyReport.PhoneNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransAmount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMobMoneyReport.TransAmountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransAmount' in table 'MobMoneyReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMobMoneyReport.TransAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Charges() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMobMoneyReport.ChargesColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Charges' in table 'MobMoneyReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMobMoneyReport.ChargesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalAmount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableMobMoneyReport.TotalAmountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalAmount' in table 'MobMoneyReport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMobMoneyReport.TotalAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransDateNull() As Boolean
            Return Me.IsNull(Me.tableMobMoneyReport.TransDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransDateNull()
            Me(Me.tableMobMoneyReport.TransDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVoucherNumberNull() As Boolean
            Return Me.IsNull(Me.tableMobMoneyReport.VoucherNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVoucherNumberNull()
            Me(Me.tableMobMoneyReport.VoucherNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSenderNameNull() As Boolean
            Return Me.IsNull(Me.tableMobMoneyReport.SenderNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSenderNameNull()
            Me(Me.tableMobMoneyReport.SenderNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReceiverNameNull() As Boolean
            Return Me.IsNull(Me.tableMobMoneyReport.ReceiverNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReceiverNameNull()
            Me(Me.tableMobMoneyReport.ReceiverNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAcountNoNull() As Boolean
            Return Me.IsNull(Me.tableMobMoneyReport.AcountNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAcountNoNull()
            Me(Me.tableMobMoneyReport.AcountNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBankNameNull() As Boolean
            Return Me.IsNull(Me.tableMobMoneyReport.BankNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBankNameNull()
            Me(Me.tableMobMoneyReport.BankNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhoneNoNull() As Boolean
            Return Me.IsNull(Me.tableMobMoneyReport.PhoneNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhoneNoNull()
            Me(Me.tableMobMoneyReport.PhoneNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransAmountNull() As Boolean
            Return Me.IsNull(Me.tableMobMoneyReport.TransAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransAmountNull()
            Me(Me.tableMobMoneyReport.TransAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsChargesNull() As Boolean
            Return Me.IsNull(Me.tableMobMoneyReport.ChargesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetChargesNull()
            Me(Me.tableMobMoneyReport.ChargesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalAmountNull() As Boolean
            Return Me.IsNull(Me.tableMobMoneyReport.TotalAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalAmountNull()
            Me(Me.tableMobMoneyReport.TotalAmountColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class CustomerTransactionsRow
        Inherits Global.System.Data.DataRow
        
        Private tableCustomerTransactions As CustomerTransactionsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCustomerTransactions = CType(Me.Table,CustomerTransactionsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCustomerTransactions.TransDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransDate' in table 'CustomerTransactions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCustomerTransactions.TransDateColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
