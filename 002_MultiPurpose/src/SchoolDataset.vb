' Adds null helpers to StudentList rows for the Sex and RegDate fields, and defines event argument
' classes and delegate types for row changes on six tables: RptResult, RptResultHeading,
' RptInvoiceHeading, RptInvoiceItems, StudentListHead and StudentList. Each Set…Null method stores
' DBNull in its field, and the matching Is…Null method then reports True for that field. Each
' event argument class captures a typed row and a DataRowAction once, in its constructor, and
' exposes both read-only. The delegates declared at the end give handlers the sender plus one of
' these argument objects, so a handler gets the typed row without casting.
Option Strict Off
Option Explicit On

Partial Public Class SchoolDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class StudentListRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The null helpers use this table's column objects as keys, so it must be the table that
        ''' owns this row; a DataColumn from another table does not identify a field of this row.
        ''' </summary>
        Private tableStudentList As StudentListDataTable
        
        ''' <summary>
        ''' Returns True only when the Sex field holds DBNull, letting callers test for a missing
        ''' value before reading the field.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSexNull() As Boolean
            Return Me.IsNull(Me.tableStudentList.SexColumn)
        End Function
        
        ''' <summary>
        ''' Convert.DBNull is DBNull.Value, so this marks the field as null in DataRow terms rather
        ''' than storing Nothing; on an attached, unchanged row the write also moves the row state
        ''' to Modified.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSexNull()
            Me(Me.tableStudentList.SexColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Returns True when no registration date is stored, which is the check to make before
        ''' reading the date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRegDateNull() As Boolean
            Return Me.IsNull(Me.tableStudentList.RegDateColumn)
        End Function
        
        ''' <summary>
        ''' Clears the registration date by storing DBNull, after which IsRegDateNull returns True
        ''' until a value is written again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRegDateNull()
            Me(Me.tableStudentList.RegDateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    ''' <summary>
    ''' Event arguments for a change to an RptResult row, pairing the affected row with the kind of
    ''' change, such as Add, Change or Delete.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class RptResultRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As RptResultRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As RptResultRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' Returns the row exactly as passed to the constructor; a handler that edits it is editing
        ''' the live row in the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As RptResultRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Tells the handler what happened to the row, for example DataRowAction.Delete when the
        ''' row was deleted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Has the same shape as RptResultRowChangeEvent, but is typed to RptResultHeadingRow, so
    ''' handlers get heading fields without a cast.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class RptResultHeadingRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As RptResultHeadingRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As RptResultHeadingRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As RptResultHeadingRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Argument type for changes to invoice heading rows, carrying the typed row and its
    ''' DataRowAction.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class RptInvoiceHeadingRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As RptInvoiceHeadingRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As RptInvoiceHeadingRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As RptInvoiceHeadingRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Argument type for changes to invoice item rows; each change event for one item row carries
    ''' one instance.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class RptInvoiceItemsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As RptInvoiceItemsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As RptInvoiceItemsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As RptInvoiceItemsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Argument type for changes to StudentListHead rows, with the same read-only row and action
    ''' pair as the classes above.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class StudentListHeadRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As StudentListHeadRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As StudentListHeadRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As StudentListHeadRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Argument type for changes to StudentList rows, the same row type that the null helpers above
    ''' serve.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class StudentListRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As StudentListRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As StudentListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As StudentListRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Each delegate takes the sender plus the table-specific argument class, so a handler for
    ''' invoice heading changes reads e.Row as an RptInvoiceHeadingRow directly.
    ''' </summary>
    Public Delegate Sub RptInvoiceHeadingRowChangeEventHandler(ByVal sender As Object, ByVal e As RptInvoiceHeadingRowChangeEvent)
    
    Public Delegate Sub RptInvoiceItemsRowChangeEventHandler(ByVal sender As Object, ByVal e As RptInvoiceItemsRowChangeEvent)
    
    Public Delegate Sub RptResultHeadingRowChangeEventHandler(ByVal sender As Object, ByVal e As RptResultHeadingRowChangeEvent)
    
    Public Delegate Sub RptResultRowChangeEventHandler(ByVal sender As Object, ByVal e As RptResultRowChangeEvent)
    
    Public Delegate Sub StudentListHeadRowChangeEventHandler(ByVal sender As Object, ByVal e As StudentListHeadRowChangeEvent)
    
    ''' <summary>
    ''' Handler type for StudentList row changes; together with the five delegates above it covers
    ''' every argument class defined here.
    ''' </summary>
    Public Delegate Sub StudentListRowChangeEventHandler(ByVal sender As Object, ByVal e As StudentListRowChangeEvent)
    
End Class
