Option Strict Off
Option Explicit On

Partial Public NotInheritable Class PerformanceTrainerProDBDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ReportsRow
        Inherits Global.System.Data.DataRow
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AverageElevation() As String
            Get
                Try 
                    Return CType(Me(Me._columns.AverageElevationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.AverageElevation’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.AverageElevationColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AveragePace() As String
            Get
                Try 
                    Return CType(Me(Me._columns.AveragePaceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.AveragePace’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.AveragePaceColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AverageMets() As String
            Get
                Try 
                    Return CType(Me(Me._columns.AverageMetsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.AverageMets’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.AverageMetsColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AverageWork() As String
            Get
                Try 
                    Return CType(Me(Me._columns.AverageWorkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.AverageWork’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.AverageWorkColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakHeartRate() As String
            Get
                Try 
                    Return CType(Me(Me._columns.PeakHeartRateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.PeakHeartRate’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.PeakHeartRateColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakSpeed() As String
            Get
                Try 
                    Return CType(Me(Me._columns.PeakSpeedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.PeakSpeed’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.PeakSpeedColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakElevation() As String
            Get
                Try 
                    Return CType(Me(Me._columns.PeakElevationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.PeakElevation’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.PeakElevationColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakPace() As String
            Get
                Try 
                    Return CType(Me(Me._columns.PeakPaceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.PeakPace’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.PeakPaceColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakMets() As String
            Get
                Try 
                    Return CType(Me(Me._columns.PeakMetsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.PeakMets’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.PeakMetsColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakWork() As String
            Get
                Try 
                    Return CType(Me(Me._columns.PeakWorkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.PeakWork’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.PeakWorkColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakHeartRateTime() As String
            Get
                Try 
                    Return CType(Me(Me._columns.PeakHeartRateTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.PeakHeartRateTime’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.PeakHeartRateTimeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakSpeedTime() As String
            Get
                Try 
                    Return CType(Me(Me._columns.PeakSpeedTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.PeakSpeedTime’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.PeakSpeedTimeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakElevationTime() As String
            Get
                Try 
                    Return CType(Me(Me._columns.PeakElevationTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.PeakElevationTime’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.PeakElevationTimeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakPaceTime() As String
            Get
                Try 
                    Return CType(Me(Me._columns.PeakPaceTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.PeakPaceTime’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.PeakPaceTimeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakMetsTime() As String
            Get
                Try 
                    Return CType(Me(Me._columns.PeakMetsTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.PeakMetsTime’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.PeakMetsTimeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PeakWorkTime() As String
            Get
                Try 
                    Return CType(Me(Me._columns.PeakWorkTimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.PeakWorkTime’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.PeakWorkTimeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Notes() As String
            Get
                Try 
                    Return CType(Me(Me._columns.NotesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.Notes’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.NotesColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HeaderPath() As String
            Get
                Try 
                    Return CType(Me(Me._columns.HeaderPathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.HeaderPath’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.HeaderPathColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FooterPath() As String
            Get
                Try 
                    Return CType(Me(Me._columns.FooterPathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.FooterPath’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.FooterPathColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Graph() As String
            Get
                Try 
                    Return CType(Me(Me._columns.GraphColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.Graph’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.GraphColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SplitName1() As String
            Get
                Try 
                    Return CType(Me(Me._columns.SplitName1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.SplitName1’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.SplitName1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SplitName2() As String
            Get
                Try 
                    Return CType(Me(Me._columns.SplitName2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.SplitName2’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.SplitName2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SplitName3() As String
            Get
                Try 
                    Return CType(Me(Me._columns.SplitName3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.SplitName3’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.SplitName3Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SplitName4() As String
            Get
                Try 
                    Return CType(Me(Me._columns.SplitName4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.SplitName4’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.SplitName4Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SplitName5() As String
            Get
                Try 
                    Return CType(Me(Me._columns.SplitName5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.SplitName5’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.SplitName5Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SplitName7() As String
            Get
                Try 
                    Return CType(Me(Me._columns.SplitName7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.SplitName7’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.SplitName7Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SplitName6() As String
            Get
                Try 
                    Return CType(Me(Me._columns.SplitName6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.SplitName6’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.SplitName6Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SplitName8() As String
            Get
                Try 
                    Return CType(Me(Me._columns.SplitName8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.SplitName8’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.SplitName8Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SplitName10() As String
            Get
                Try 
                    Return CType(Me(Me._columns.SplitName10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.SplitName10’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.SplitName10Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SplitName9() As String
            Get
                Try 
                    Return CType(Me(Me._columns.SplitName9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.SplitName9’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.SplitName9Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SplitData1() As String
            Get
                Try 
                    Return CType(Me(Me._columns.SplitData1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.SplitData1’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.SplitData1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SplitData2() As String
            Get
                Try 
                    Return CType(Me(Me._columns.SplitData2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.SplitData2’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.SplitData2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SplitData4() As String
            Get
                Try 
                    Return CType(Me(Me._columns.SplitData4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.SplitData4’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.SplitData4Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SplitData3() As String
            Get
                Try 
                    Return CType(Me(Me._columns.SplitData3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.SplitData3’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.SplitData3Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SplitData5() As String
            Get
                Try 
                    Return CType(Me(Me._columns.SplitData5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.SplitData5’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.SplitData5Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SplitData6() As String
            Get
                Try 
                    Return CType(Me(Me._columns.SplitData6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.SplitData6’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.SplitData6Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SplitData7() As String
            Get
                Try 
                    Return CType(Me(Me._columns.SplitData7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.SplitData7’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.SplitData7Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SplitData8() As String
            Get
                Try 
                    Return CType(Me(Me._columns.SplitData8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.SplitData8’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.SplitData8Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SplitData9() As String
            Get
                Try 
                    Return CType(Me(Me._columns.SplitData9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.SplitData9’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.SplitData9Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SplitData10() As String
            Get
                Try 
                    Return CType(Me(Me._columns.SplitData10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Het getypte waarde voor kolom ‘Reports.SplitData10’ is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me._columns.SplitData10Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me._columns.UserNameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUserNameNull()
            Me(Me._columns.UserNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDateTimeCompletedNull() As Boolean
            Return Me.IsNull(Me._columns.DateTimeCompletedColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDateTimeCompletedNull()
            Me(Me._columns.DateTimeCompletedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCustomNameNull() As Boolean
            Return Me.IsNull(Me._columns.CustomNameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCustomNameNull()
            Me(Me._columns.CustomNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDistanceTotalNull() As Boolean
            Return Me.IsNull(Me._columns.DistanceTotalColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDistanceTotalNull()
            Me(Me._columns.DistanceTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTimeTotalNull() As Boolean
            Return Me.IsNull(Me._columns.TimeTotalColumn)
        End Function
        
    End Class
    
End Class
