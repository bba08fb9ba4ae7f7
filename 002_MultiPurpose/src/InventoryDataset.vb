' Exposes one BarcodeTag row as typed properties over columns grouped by a numeric suffix.
' Suffixes up to 5 have ItemCode, ItemDesc, ItemPrice, BarcodeText and CoyName columns, and
' suffixes 6 to 12 have ItemCode, ItemPrice and BarcodeText. Each getter reads the row's current
' value through a column object taken from tableBarcodeTag and converts it with CType. When the
' value is DBNull or cannot be converted, the InvalidCastException is rethrown as a
' StrongTypingException that names the column. Setters write straight into the row, so the usual
' DataTable events, constraints and row-state changes apply. The Is...Null functions and
' Set...Null subs let callers test for DBNull or store it, and a caller should test first because
' no getter has a null path.
Partial Public Class InventoryDataset
    Inherits Global.System.Data.DataSet

    Partial Public Class BarcodeTagRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' DebuggerNonUserCode makes the debugger step over this accessor by default. Every
        ''' accessor below carries the same attribute, so breakpoints inside them are skipped unless
        ''' non-user code is included in debugging.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CoyName1() As String
            Get
                ' The Try covers only the read and the conversion. The setter has no wrapper, so a
                ' failure on write reaches the caller as the raw DataTable exception.
                Try
                    ' CType to String goes through VB's Conversions.ToString. A non-string stored
                    ' value such as a boxed Integer 42 therefore comes back as "42", while
                    ' DBNull.Value cannot convert and throws InvalidCastException.
                    Return CType(Me(Me.tableBarcodeTag.CoyName1Column), String)
                Catch e As Global.System.InvalidCastException
                    ' The original InvalidCastException is kept as the InnerException. The message
                    ' text is fixed, so it reads the same whatever value failed to convert.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoyName1' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Assignment goes through the DataRow indexer, which raises the table's
                ' ColumnChanging and ColumnChanged events. Outside an edit it also marks an
                ' Unchanged row as Modified, so the change shows up in GetChanges and can be
                ' undone with RejectChanges.
                Me(Me.tableBarcodeTag.CoyName1Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Suffix 2 starts the same property pattern again, with its own set of columns independent
        ''' of suffix 1.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemCode2() As String
            Get
                Try
                    ' Reading a deleted row through the indexer throws
                    ' DeletedRowInaccessibleException. The Catch below does not trap it because it
                    ' filters only InvalidCastException.
                    Return CType(Me(Me.tableBarcodeTag.ItemCode2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemCode2' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.ItemCode2Column) = value
            End Set
        End Property

        ''' <summary>
        ''' The getter neither trims nor validates text. It returns exactly what the row holds after
        ''' string conversion.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemDesc2() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemDesc2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemDesc2' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.ItemDesc2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemPrice2() As Double
            Get
                Try
                    ' Double is a value type, so the getter has no Nothing to return for a missing
                    ' price. It either returns a number or throws, which means zero is never
                    ' silently substituted for DBNull.
                    Return CType(Me(Me.tableBarcodeTag.ItemPrice2Column), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemPrice2' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                ' The Double is boxed into the row. If the column's DataType differs, DataRow
                ' converts it on assignment, and if that fails it throws ArgumentException with no
                ' Try around it.
                Me(Me.tableBarcodeTag.ItemPrice2Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Barcode text is returned exactly as stored, because no encoding or check digit is
        ''' computed here. Any formatting must already be present in the row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BarcodeText2() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.BarcodeText2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BarcodeText2' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.BarcodeText2Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Each CoyName column belongs to its own suffix, so suffixes 1 to 5 can hold different
        ''' values. Setting one does not copy the value to the others.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CoyName2() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.CoyName2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoyName2' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.CoyName2Column) = value
            End Set
        End Property

        ''' <summary>
        ''' The column reference and the literal column name in the message are not linked. Renaming
        ''' a column therefore means editing both in each accessor of this form.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemCode3() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemCode3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemCode3' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.ItemCode3Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Conversion happens on every read and nothing is cached. A value changed elsewhere
        ''' through the row indexer is seen at the next read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemDesc3() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemDesc3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemDesc3' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.ItemDesc3Column) = value
            End Set
        End Property

        ''' <summary>
        ''' These properties hold binary floating point, not Decimal. For example, summing prices 3
        ''' and 4 set to 1.1 and 2.2 gives 3.3000000000000003 rather than exactly 3.3, so totals
        ''' need rounding before display or comparison.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemPrice3() As Double
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemPrice3Column), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemPrice3' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBarcodeTag.ItemPrice3Column) = value
            End Set
        End Property

        ''' <summary>
        ''' DataRow.IsNull counts only DBNull as null. A string written through this setter,
        ''' including a zero-length one, is reported as not null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BarcodeText3() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.BarcodeText3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BarcodeText3' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.BarcodeText3Column) = value
            End Set
        End Property

        ''' <summary>
        ''' When the column has a MaxLength, DataTable rejects a longer string from this setter with
        ''' ArgumentException, and the row keeps its previous value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CoyName3() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.CoyName3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoyName3' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.CoyName3Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Inside an open BeginEdit, assignment writes the Proposed version and the indexer's
        ''' default version reads it back. A read made during the edit therefore sees the pending
        ''' value until CancelEdit or EndEdit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemCode4() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemCode4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemCode4' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.ItemCode4Column) = value
            End Set
        End Property

        ''' <summary>
        ''' This suffix can be null-checked with Me.IsNull(Me.tableBarcodeTag.ItemDesc4Column), the
        ''' same call IsItemDesc1Null makes, before this getter is read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemDesc4() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemDesc4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemDesc4' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.ItemDesc4Column) = value
            End Set
        End Property

        ''' <summary>
        ''' No range check is applied, so zero and negative prices pass through unchanged in both
        ''' directions.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemPrice4() As Double
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemPrice4Column), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemPrice4' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBarcodeTag.ItemPrice4Column) = value
            End Set
        End Property

        ''' <summary>
        ''' On the normal path the Try adds no work. Only a DBNull read pays for throwing and
        ''' wrapping, so loops over many rows should test for null first rather than rely on the
        ''' exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BarcodeText4() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.BarcodeText4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BarcodeText4' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.BarcodeText4Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Like the other setters, this one stores the value only in this row. Other rows of the
        ''' table keep their own CoyName4 values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CoyName4() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.CoyName4Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoyName4' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.CoyName4Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Suffix 5 is the last group in which all five column kinds have accessors.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemCode5() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemCode5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemCode5' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.ItemCode5Column) = value
            End Set
        End Property

        ''' <summary>
        ''' A DBNull description throws through the same wrap-and-rethrow path as every other string
        ''' getter. Blank text is returned normally.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemDesc5() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemDesc5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemDesc5' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.ItemDesc5Column) = value
            End Set
        End Property

        ''' <summary>
        ''' The setter takes any Double, including NaN or infinity, and stores it without checking.
        ''' Whether the column accepts such a value depends on its DataType conversion.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemPrice5() As Double
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemPrice5Column), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemPrice5' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBarcodeTag.ItemPrice5Column) = value
            End Set
        End Property

        ''' <summary>
        ''' The getter and setter use the same column object, so a value written here is read back
        ''' unchanged, apart from any conversion the column applies on store.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BarcodeText5() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.BarcodeText5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BarcodeText5' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.BarcodeText5Column) = value
            End Set
        End Property

        ''' <summary>
        ''' CoyName5 is the highest-numbered CoyName accessor in this block. The suffix 6 to 12
        ''' groups expose only BarcodeText, ItemPrice and ItemCode.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CoyName5() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.CoyName5Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoyName5' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.CoyName5Column) = value
            End Set
        End Property

        ''' <summary>
        ''' From here on, accessors are ordered by kind rather than by suffix: BarcodeText6 to 12,
        ''' then ItemPrice6 to 12, then ItemCode6 to 12. One suffix's three properties therefore sit
        ''' in three separate places.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BarcodeText6() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.BarcodeText6Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BarcodeText6' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.BarcodeText6Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Each BarcodeText suffix maps to its own column. Writing BarcodeText7 leaves BarcodeText6
        ''' and BarcodeText8 untouched.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BarcodeText7() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.BarcodeText7Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BarcodeText7' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.BarcodeText7Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BarcodeText8() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.BarcodeText8Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BarcodeText8' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.BarcodeText8Column) = value
            End Set
        End Property

        ''' <summary>
        ''' The conversion and exception wrapping are identical for every suffix, so behaviour
        ''' learned on one accessor holds for all of them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BarcodeText9() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.BarcodeText9Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BarcodeText9' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.BarcodeText9Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BarcodeText10() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.BarcodeText10Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BarcodeText10' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.BarcodeText10Column) = value
            End Set
        End Property

        ''' <summary>
        ''' A missing column entry on tableBarcodeTag would fail when this accessor runs, not when
        ''' it compiles, because the lookup happens at run time through the row indexer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BarcodeText11() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.BarcodeText11Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BarcodeText11' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.BarcodeText11Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BarcodeText12() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.BarcodeText12Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BarcodeText12' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.BarcodeText12Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Prices for suffixes 6 to 12 follow the Double rules of the lower suffixes: a numeric
        ''' string converts, and DBNull or unconvertible text throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemPrice6() As Double
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemPrice6Column), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemPrice6' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBarcodeTag.ItemPrice6Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemPrice7() As Double
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemPrice7Column), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemPrice7' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBarcodeTag.ItemPrice7Column) = value
            End Set
        End Property

        ''' <summary>
        ''' A price written as 9.99 is stored and returned as the nearest Double. Comparing it for
        ''' equality with a value computed elsewhere can fail by a tiny fraction, so a tolerance is
        ''' safer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemPrice8() As Double
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemPrice8Column), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemPrice8' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBarcodeTag.ItemPrice8Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemPrice9() As Double
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemPrice9Column), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemPrice9' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBarcodeTag.ItemPrice9Column) = value
            End Set
        End Property

        ''' <summary>
        ''' The setter writes only this column, so a price and its ItemCode or BarcodeText of the
        ''' same suffix can be left out of step if a caller updates just one of them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemPrice10() As Double
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemPrice10Column), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemPrice10' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBarcodeTag.ItemPrice10Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemPrice11() As Double
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemPrice11Column), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemPrice11' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBarcodeTag.ItemPrice11Column) = value
            End Set
        End Property

        ''' <summary>
        ''' ItemPrice12 is the highest price suffix. No accessor enforces that higher suffixes are
        ''' used only when lower ones are filled.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemPrice12() As Double
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemPrice12Column), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemPrice12' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tableBarcodeTag.ItemPrice12Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Item codes for suffixes 6 to 12 are strings, so numeric-looking codes keep their leading
        ''' zeros: "007" is returned as "007".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemCode6() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemCode6Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemCode6' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.ItemCode6Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemCode7() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemCode7Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemCode7' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.ItemCode7Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Like every getter here, this one reads the current or proposed value. A caller needing
        ''' the Original version must use the row indexer with DataRowVersion.Original.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemCode8() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemCode8Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemCode8' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.ItemCode8Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemCode9() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemCode9Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemCode9' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.ItemCode9Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Any value type stored in the column is converted to its string form on read, so a boxed
        ''' Integer 10 would be returned as "10".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemCode10() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemCode10Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemCode10' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.ItemCode10Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemCode11() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemCode11Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemCode11' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.ItemCode11Column) = value
            End Set
        End Property

        ''' <summary>
        ''' ItemCode12 ends the run of typed properties, and the null helpers follow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemCode12() As String
            Get
                Try
                    Return CType(Me(Me.tableBarcodeTag.ItemCode12Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemCode12' in table 'BarcodeTag' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBarcodeTag.ItemCode12Column) = value
            End Set
        End Property

        ''' <summary>
        ''' Checks ItemCode1 without converting it, so unlike the typed getters it never throws for
        ''' DBNull. It lets a caller choose a fallback before any typed read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsItemCode1Null() As Boolean
            ' DataRow.IsNull reads the default version. During an edit it therefore checks the
            ' proposed value, matching what the getters would read.
            Return Me.IsNull(Me.tableBarcodeTag.ItemCode1Column)
        End Function

        ''' <summary>
        ''' The Set...Null subs store DBNull, which the Double-typed price setters cannot express.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetItemCode1Null()
            ' Convert.DBNull is the DBNull.Value singleton. If the column has AllowDBNull set to
            ' False, this assignment throws NoNullAllowedException.
            Me(Me.tableBarcodeTag.ItemCode1Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' True means an ItemDesc1 read through a typed getter would raise StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsItemDesc1Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemDesc1Column)
        End Function

        ''' <summary>
        ''' Writing DBNull marks the row changed just as a normal value write does, so the cleared
        ''' description shows up in GetChanges.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetItemDesc1Null()
            Me(Me.tableBarcodeTag.ItemDesc1Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Testing this first is the only way to tell an absent price from 0, because a stored 0
        ''' reports False here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsItemPrice1Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.ItemPrice1Column)
        End Function

        ''' <summary>
        ''' After this call, IsItemPrice1Null returns True. RejectChanges, called before
        ''' AcceptChanges, restores the previous price.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetItemPrice1Null()
            Me(Me.tableBarcodeTag.ItemPrice1Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The test is made on the column object, so it works whatever the column's DataType is.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBarcodeText1Null() As Boolean
            Return Me.IsNull(Me.tableBarcodeTag.BarcodeText1Column)
        End Function

        ''' <summary>
        ''' It goes through the same indexer path as the typed setters, so ColumnChanging handlers
        ''' see DBNull as the proposed value and can reject it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBarcodeText1Null()
            Me(Me.tableBarcodeTag.BarcodeText1Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' It is the null test for CoyName1, the column whose typed getter is defined at the top of
        ''' the row class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCoyName1Null() As Boolean
            ' It returns True only for DBNull. A CoyName1 that holds any string reports False.
            Return Me.IsNull(Me.tableBarcodeTag.CoyName1Column)
        End Function

    End Class

End Class
