Partial Public NotInheritable Class PerformanceTrainerProDBDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ResultsRow
        Inherits Global.System.Data.DataRow
        
        Private _resultsTable As ResultsDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._resultsTable = CType(Me.Table,ResultsDataTable)
        End Sub
        
        Public Property ResultsID() As Integer
            Get
                Return CType(Me(Me._resultsTable.ResultsColumn01()),Integer)
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn01()) = value
            End Set
        End Property
        
        Public Property ResultTables() As Integer
            Get
                Return CType(Me(Me._resultsTable.ResultsColumn02()),Integer)
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn02()) = value
            End Set
        End Property
        
        Public Property UserName() As String
            Get
                Return CType(Me(Me._resultsTable.ResultsColumn03()),String)
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn03()) = value
            End Set
        End Property
        
        Public Property Weight() As Integer
            Get
                Return CType(Me(Me._resultsTable.ResultsColumn04()),Integer)
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn04()) = value
            End Set
        End Property
        
        Public Property TargetHeartRate() As Double
            Get
                Return CType(Me(Me._resultsTable.ResultsColumn05()),Double)
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn05()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DateTimeCompleted() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn06()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateTimeCompleted' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn06()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn07()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn07()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CustomName() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn08()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustomName' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn08()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SampPerSecUnit() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn09()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SampPerSecUnit' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn09()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DistanceUnits() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn10()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistanceUnits' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn10()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SpeedUnits() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn11()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SpeedUnits' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn11()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WorkUnits() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn12()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WorkUnits' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn12()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VertDistUnits() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn13()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VertDistUnits' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn13()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaceUnits() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn14()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaceUnits' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn14()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WeightUnits() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn15()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WeightUnits' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn15()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DistanceTotal() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn16()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistanceTotal' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn16()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TimeTotal() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn17()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TimeTotal' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn17()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WorkTotal() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn18()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WorkTotal' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn18()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AverageHeartRate() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn19()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AverageHeartRate' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn19()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AverageSpeed() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn20()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AverageSpeed' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn20()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AverageElevation() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn21()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AverageElevation' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn21()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AveragePace() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn22()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AveragePace' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn22()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AverageMets() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn23()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AverageMets' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn23()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AverageWork() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn24()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AverageWork' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn24()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakHeartRate() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn25()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PeakHeartRate' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn25()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakSpeed() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn26()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PeakSpeed' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn26()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakElevation() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn27()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PeakElevation' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn27()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakPace() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn28()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PeakPace' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn28()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakMets() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn29()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PeakMets' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn29()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakWork() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn30()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PeakWork' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn30()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakHeartRateTime() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn31()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PeakHeartRateTime' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn31()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakSpeedTime() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn32()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PeakSpeedTime' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn32()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakElevationTime() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn33()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PeakElevationTime' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn33()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakPaceTime() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn34()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PeakPaceTime' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn34()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakMetsTime() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn35()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PeakMetsTime' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn35()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakWorkTime() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn36()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PeakWorkTime' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn36()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Notes() As String
            Get
                Try 
                    Return CType(Me(Me._resultsTable.ResultsColumn37()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Notes' in table 'Results' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._resultsTable.ResultsColumn37()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UsersRow() As UsersRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations(StringResolver.ResolveString(-1776969125))),UsersRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations(StringResolver.ResolveString(-1776969125)))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsResultsIDNull() As Boolean
            Return Me.IsNull(Me._resultsTable.ResultsColumn01())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetResultsIDNull()
            Me(Me._resultsTable.ResultsColumn01()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me._resultsTable.ResultsColumn03())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUserNameNull()
            Me(Me._resultsTable.ResultsColumn03()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsWeightNull() As Boolean
            Return Me.IsNull(Me._resultsTable.ResultsColumn04())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetWeightNull()
            Me(Me._resultsTable.ResultsColumn04()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTargetHeartRateNull() As Boolean
            Return Me.IsNull(Me._resultsTable.ResultsColumn05())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTargetHeartRateNull()
            Me(Me._resultsTable.ResultsColumn05()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDateTimeCompletedNull() As Boolean
            Return Me.IsNull(Me._resultsTable.ResultsColumn06())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDateTimeCompletedNull()
            Me(Me._resultsTable.ResultsColumn06()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me._resultsTable.ResultsColumn07())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDescriptionNull()
            Me(Me._resultsTable.ResultsColumn07()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCustomNameNull() As Boolean
            Return Me.IsNull(Me._resultsTable.ResultsColumn08())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCustomNameNull()
            Me(Me._resultsTable.ResultsColumn08()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSampPerSecUnitNull() As Boolean
            Return Me.IsNull(Me._resultsTable.ResultsColumn09())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSampPerSecUnitNull()
            Me(Me._resultsTable.ResultsColumn09()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDistanceUnitsNull() As Boolean
            Return Me.IsNull(Me._resultsTable.ResultsColumn10())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDistanceUnitsNull()
            Me(Me._resultsTable.ResultsColumn10()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSpeedUnitsNull() As Boolean
            Return Me.IsNull(Me._resultsTable.ResultsColumn11())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSpeedUnitsNull()
            Me(Me._resultsTable.ResultsColumn11()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsWorkUnitsNull() As Boolean
            Return Me.IsNull(Me._resultsTable.ResultsColumn12())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetWorkUnitsNull()
            Me(Me._resultsTable.ResultsColumn12()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVertDistUnitsNull() As Boolean
            Return Me.IsNull(Me._resultsTable.ResultsColumn13())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVertDistUnitsNull()
            Me(Me._resultsTable.ResultsColumn13()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPaceUnitsNull() As Boolean
            Return Me.IsNull(Me._resultsTable.ResultsColumn14())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPaceUnitsNull()
            Me(Me._resultsTable.ResultsColumn14()) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
