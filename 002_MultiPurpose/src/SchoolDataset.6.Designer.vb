Option Strict Off
Option Explicit On

Partial Public Class SchoolDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RptResultHeadingRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HeadComment() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.HeadCommentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HeadComment' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.HeadCommentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NoOfSubjects() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.NoOfSubjectsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NoOfSubjects' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.NoOfSubjectsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.AddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.AddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tel() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.TelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tel' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.TelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CaRed() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.CaRedColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CaRed' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.CaRedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExamRed() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.ExamRedColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ExamRed' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.ExamRedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalRed() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.TotalRedColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalRed' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.TotalRedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sex() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.SexColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sex' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.SexColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.AgeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.AgeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property schAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.schAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'schAddress' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.schAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchInfo() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.SchInfoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SchInfo' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.SchInfoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchLogo() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.SchLogoColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SchLogo' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.SchLogoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContAssCaption() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.ContAssCaptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContAssCaption' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.ContAssCaptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudImage() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.StudImageColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudImage' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.StudImageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HousemasterComment() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.HousemasterCommentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HousemasterComment' in table 'RptResultHeading' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.HousemasterCommentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SportCmt() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.SportCmtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SportCmt' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.SportCmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HandlingTool() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.HandlingToolColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HandlingTool' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.HandlingToolColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Musical() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.MusicalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Musical' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.MusicalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Punctuality() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.PunctualityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Punctuality' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.PunctualityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AttPresent() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.AttPresentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AttPresent' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.AttPresentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AttAbsent() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.AttAbsentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AttAbsent' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.AttAbsentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AttTotal() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.AttTotalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AttTotal' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.AttTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NextTermBegins() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.NextTermBeginsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NextTermBegins' in table 'RptResultHeading' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.NextTermBeginsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NextTermEnds() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptResultHeading.NextTermEndsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NextTermEnds' in table 'RptResultHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptResultHeading.NextTermEndsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isadmin_noNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.admin_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setadmin_noNull()
            Me(Me.tableRptResultHeading.admin_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstermNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.termColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettermNull()
            Me(Me.tableRptResultHeading.termColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isst_nameNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.st_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setst_nameNull()
            Me(Me.tableRptResultHeading.st_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_classNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.classColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_classNull()
            Me(Me.tableRptResultHeading.classColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsaverageNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.averageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetaverageNull()
            Me(Me.tableRptResultHeading.averageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istotal_noNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.total_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settotal_noNull()
            Me(Me.tableRptResultHeading.total_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IspositionsNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.positionsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetpositionsNull()
            Me(Me.tableRptResultHeading.positionsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsschnameNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.schnameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetschnameNull()
            Me(Me.tableRptResultHeading.schnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSessionYearNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.SessionYearColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSessionYearNull()
            Me(Me.tableRptResultHeading.SessionYearColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeachersCommentNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.TeachersCommentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeachersCommentNull()
            Me(Me.tableRptResultHeading.TeachersCommentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHeadCommentNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.HeadCommentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHeadCommentNull()
            Me(Me.tableRptResultHeading.HeadCommentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNoOfSubjectsNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.NoOfSubjectsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNoOfSubjectsNull()
            Me(Me.tableRptResultHeading.NoOfSubjectsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.AddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressNull()
            Me(Me.tableRptResultHeading.AddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTelNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.TelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTelNull()
            Me(Me.tableRptResultHeading.TelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCaRedNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.CaRedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCaRedNull()
            Me(Me.tableRptResultHeading.CaRedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExamRedNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.ExamRedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExamRedNull()
            Me(Me.tableRptResultHeading.ExamRedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalRedNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.TotalRedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalRedNull()
            Me(Me.tableRptResultHeading.TotalRedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSexNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.SexColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSexNull()
            Me(Me.tableRptResultHeading.SexColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgeNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.AgeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgeNull()
            Me(Me.tableRptResultHeading.AgeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsschAddressNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.schAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetschAddressNull()
            Me(Me.tableRptResultHeading.schAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSchInfoNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.SchInfoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSchInfoNull()
            Me(Me.tableRptResultHeading.SchInfoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSchLogoNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.SchLogoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSchLogoNull()
            Me(Me.tableRptResultHeading.SchLogoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContAssCaptionNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.ContAssCaptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContAssCaptionNull()
            Me(Me.tableRptResultHeading.ContAssCaptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudImageNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.StudImageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudImageNull()
            Me(Me.tableRptResultHeading.StudImageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHousemasterCommentNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.HousemasterCommentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHousemasterCommentNull()
            Me(Me.tableRptResultHeading.HousemasterCommentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSportCmtNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.SportCmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSportCmtNull()
            Me(Me.tableRptResultHeading.SportCmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHandlingToolNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.HandlingToolColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHandlingToolNull()
            Me(Me.tableRptResultHeading.HandlingToolColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMusicalNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.MusicalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMusicalNull()
            Me(Me.tableRptResultHeading.MusicalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPunctualityNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.PunctualityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPunctualityNull()
            Me(Me.tableRptResultHeading.PunctualityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAttPresentNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.AttPresentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAttPresentNull()
            Me(Me.tableRptResultHeading.AttPresentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAttAbsentNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.AttAbsentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAttAbsentNull()
            Me(Me.tableRptResultHeading.AttAbsentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAttTotalNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.AttTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAttTotalNull()
            Me(Me.tableRptResultHeading.AttTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNextTermBeginsNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.NextTermBeginsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNextTermBeginsNull()
            Me(Me.tableRptResultHeading.NextTermBeginsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNextTermEndsNull() As Boolean
            Return Me.IsNull(Me.tableRptResultHeading.NextTermEndsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNextTermEndsNull()
            Me(Me.tableRptResultHeading.NextTermEndsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class RptInvoiceHeadingRow
        Inherits Global.System.Data.DataRow
        
        Private tableRptInvoiceHeading As RptInvoiceHeadingDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRptInvoiceHeading = CType(Me.Table,RptInvoiceHeadingDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property admin_no() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptInvoiceHeading.admin_noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'admin_no' in table 'RptInvoiceHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptInvoiceHeading.admin_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptInvoiceHeading.StudentNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentNo' in table 'RptInvoiceHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptInvoiceHeading.StudentNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InvoiceNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptInvoiceHeading.InvoiceNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceNo' in table 'RptInvoiceHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptInvoiceHeading.InvoiceNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property schname() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptInvoiceHeading.schnameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'schname' in table 'RptInvoiceHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptInvoiceHeading.schnameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InvoiceDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableRptInvoiceHeading.InvoiceDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceDate' in table 'RptInvoiceHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptInvoiceHeading.InvoiceDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property st_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptInvoiceHeading.st_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'st_name' in table 'RptInvoiceHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptInvoiceHeading.st_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property term() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptInvoiceHeading.termColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'term' in table 'RptInvoiceHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptInvoiceHeading.termColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _class() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptInvoiceHeading.classColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'class' in table 'RptInvoiceHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptInvoiceHeading.classColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassYear() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptInvoiceHeading.ClassYearColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassYear' in table 'RptInvoiceHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptInvoiceHeading.ClassYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DueDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableRptInvoiceHeading.DueDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DueDate' in table 'RptInvoiceHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptInvoiceHeading.DueDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRptInvoiceHeading.TotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'RptInvoiceHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptInvoiceHeading.TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InvFooter() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptInvoiceHeading.InvFooterColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvFooter' in table 'RptInvoiceHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptInvoiceHeading.InvFooterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PageFooter() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptInvoiceHeading.PageFooterColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PageFooter' in table 'RptInvoiceHeading' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptInvoiceHeading.PageFooterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isadmin_noNull() As Boolean
            Return Me.IsNull(Me.tableRptInvoiceHeading.admin_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setadmin_noNull()
            Me(Me.tableRptInvoiceHeading.admin_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNoNull() As Boolean
            Return Me.IsNull(Me.tableRptInvoiceHeading.StudentNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNoNull()
            Me(Me.tableRptInvoiceHeading.StudentNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInvoiceNoNull() As Boolean
            Return Me.IsNull(Me.tableRptInvoiceHeading.InvoiceNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInvoiceNoNull()
            Me(Me.tableRptInvoiceHeading.InvoiceNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsschnameNull() As Boolean
            Return Me.IsNull(Me.tableRptInvoiceHeading.schnameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetschnameNull()
            Me(Me.tableRptInvoiceHeading.schnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInvoiceDateNull() As Boolean
            Return Me.IsNull(Me.tableRptInvoiceHeading.InvoiceDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInvoiceDateNull()
            Me(Me.tableRptInvoiceHeading.InvoiceDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isst_nameNull() As Boolean
            Return Me.IsNull(Me.tableRptInvoiceHeading.st_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setst_nameNull()
            Me(Me.tableRptInvoiceHeading.st_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstermNull() As Boolean
            Return Me.IsNull(Me.tableRptInvoiceHeading.termColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettermNull()
            Me(Me.tableRptInvoiceHeading.termColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_classNull() As Boolean
            Return Me.IsNull(Me.tableRptInvoiceHeading.classColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_classNull()
            Me(Me.tableRptInvoiceHeading.classColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassYearNull() As Boolean
            Return Me.IsNull(Me.tableRptInvoiceHeading.ClassYearColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassYearNull()
            Me(Me.tableRptInvoiceHeading.ClassYearColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDueDateNull() As Boolean
            Return Me.IsNull(Me.tableRptInvoiceHeading.DueDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDueDateNull()
            Me(Me.tableRptInvoiceHeading.DueDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tableRptInvoiceHeading.TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNull()
            Me(Me.tableRptInvoiceHeading.TotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInvFooterNull() As Boolean
            Return Me.IsNull(Me.tableRptInvoiceHeading.InvFooterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInvFooterNull()
            Me(Me.tableRptInvoiceHeading.InvFooterColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPageFooterNull() As Boolean
            Return Me.IsNull(Me.tableRptInvoiceHeading.PageFooterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPageFooterNull()
            Me(Me.tableRptInvoiceHeading.PageFooterColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class RptInvoiceItemsRow
        Inherits Global.System.Data.DataRow
        
        Private tableRptInvoiceItems As RptInvoiceItemsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRptInvoiceItems = CType(Me.Table,RptInvoiceItemsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property admin_no() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptInvoiceItems.admin_noColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'admin_no' in table 'RptInvoiceItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptInvoiceItems.admin_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemNo() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRptInvoiceItems.ItemNoColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemNo' in table 'RptInvoiceItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptInvoiceItems.ItemNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableRptInvoiceItems.ItemDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemDesc' in table 'RptInvoiceItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptInvoiceItems.ItemDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRptInvoiceItems.QtyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qty' in table 'RptInvoiceItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptInvoiceItems.QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UnitCost() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRptInvoiceItems.UnitCostColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnitCost' in table 'RptInvoiceItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptInvoiceItems.UnitCostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Item_Amount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableRptInvoiceItems.Item_AmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Item_Amount' in table 'RptInvoiceItems' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRptInvoiceItems.Item_AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isadmin_noNull() As Boolean
            Return Me.IsNull(Me.tableRptInvoiceItems.admin_noColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setadmin_noNull()
            Me(Me.tableRptInvoiceItems.admin_noColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemNoNull() As Boolean
            Return Me.IsNull(Me.tableRptInvoiceItems.ItemNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemNoNull()
            Me(Me.tableRptInvoiceItems.ItemNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemDescNull() As Boolean
            Return Me.IsNull(Me.tableRptInvoiceItems.ItemDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemDescNull()
            Me(Me.tableRptInvoiceItems.ItemDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQtyNull() As Boolean
            Return Me.IsNull(Me.tableRptInvoiceItems.QtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQtyNull()
            Me(Me.tableRptInvoiceItems.QtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUnitCostNull() As Boolean
            Return Me.IsNull(Me.tableRptInvoiceItems.UnitCostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUnitCostNull()
            Me(Me.tableRptInvoiceItems.UnitCostColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItem_AmountNull() As Boolean
            Return Me.IsNull(Me.tableRptInvoiceItems.Item_AmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItem_AmountNull()
            Me(Me.tableRptInvoiceItems.Item_AmountColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class StudentListHeadRow
        Inherits Global.System.Data.DataRow
        
        Private tableStudentListHead As StudentListHeadDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableStudentListHead = CType(Me.Table,StudentListHeadDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompanyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableStudentListHead.CompanyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CompanyName' in table 'StudentListHead' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStudentListHead.CompanyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyNameNull() As Boolean
            Return Me.IsNull(Me.tableStudentListHead.CompanyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyNameNull()
            Me(Me.tableStudentListHead.CompanyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    Partial Public Class StudentListRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableStudentList = CType(Me.Table,StudentListDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableStudentList.StudentNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentNo' in table 'StudentList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStudentList.StudentNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tableStudentList.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'StudentList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStudentList.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentClass() As String
            Get
                Try 
                    Return CType(Me(Me.tableStudentList.StudentClassColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentClass' in table 'StudentList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStudentList.StudentClassColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentSubClass() As String
            Get
                Try 
                    Return CType(Me(Me.tableStudentList.StudentSubClassColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentSubClass' in table 'StudentList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStudentList.StudentSubClassColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateOfBirth() As Date
            Get
                Try 
                    Return CType(Me(Me.tableStudentList.DateOfBirthColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateOfBirth' in table 'StudentList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStudentList.DateOfBirthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sex() As String
            Get
                Try 
                    Return CType(Me(Me.tableStudentList.SexColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sex' in table 'StudentList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStudentList.SexColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RegDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableStudentList.RegDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RegDate' in table 'StudentList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStudentList.RegDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNoNull() As Boolean
            Return Me.IsNull(Me.tableStudentList.StudentNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNoNull()
            Me(Me.tableStudentList.StudentNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tableStudentList.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tableStudentList.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentClassNull() As Boolean
            Return Me.IsNull(Me.tableStudentList.StudentClassColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentClassNull()
            Me(Me.tableStudentList.StudentClassColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentSubClassNull() As Boolean
            Return Me.IsNull(Me.tableStudentList.StudentSubClassColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentSubClassNull()
            Me(Me.tableStudentList.StudentSubClassColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateOfBirthNull() As Boolean
            Return Me.IsNull(Me.tableStudentList.DateOfBirthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateOfBirthNull()
            Me(Me.tableStudentList.DateOfBirthColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
