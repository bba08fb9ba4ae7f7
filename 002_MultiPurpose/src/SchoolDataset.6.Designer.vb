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
        
    End Class
    
End Class
