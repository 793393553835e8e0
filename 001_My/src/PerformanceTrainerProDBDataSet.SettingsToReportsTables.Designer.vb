Partial Public NotInheritable Class PerformanceTrainerProDBDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public NotInheritable Class SettingsDataTable
        Inherits Global.System.Data.TypedTableBase(Of WorkoutsRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As PerformanceTrainerProDBDataSet = New PerformanceTrainerProDBDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "WorkoutsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public NotInheritable Class RefUsersProgramsDataTable
        Inherits Global.System.Data.TypedTableBase(Of RefUsersProgramsRow)
        
        Public Property UsersIDColumn As Global.System.Data.DataColumn
        
        Public Property WorkoutsIDColumn As Global.System.Data.DataColumn
        
        Public Property RefProgramsIDColumn As Global.System.Data.DataColumn
        
        Private _rowChangingHandler As RefUsersProgramsRowChangeEventHandler
        
        Private _rowChangedHandler As RefUsersProgramsRowChangeEventHandler
        
        Private _rowDeletingHandler As RefUsersProgramsRowChangeEventHandler
        
        Private _rowDeletedHandler As RefUsersProgramsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = StringResolver.ResolveString(-1776961148)
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PerformanceTrainerProDBDataSet.RefUsersProgramsDataTable = CType(MyBase.Clone,PerformanceTrainerProDBDataSet.RefUsersProgramsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RefUsersProgramsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RefUsersProgramsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RefUsersProgramsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me._rowChangedHandler) Is Nothing) Then
                Dim handler As RefUsersProgramsRowChangeEventHandler = Me._rowChangedHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New RefUsersProgramsRowChangeEvent(CType(e.Row,RefUsersProgramsRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me._rowChangingHandler) Is Nothing) Then
                Dim handler As RefUsersProgramsRowChangeEventHandler = Me._rowChangingHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New RefUsersProgramsRowChangeEvent(CType(e.Row,RefUsersProgramsRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me._rowDeletedHandler) Is Nothing) Then
                Dim handler As RefUsersProgramsRowChangeEventHandler = Me._rowDeletedHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New RefUsersProgramsRowChangeEvent(CType(e.Row,RefUsersProgramsRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me._rowDeletingHandler) Is Nothing) Then
                Dim handler As RefUsersProgramsRowChangeEventHandler = Me._rowDeletingHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New RefUsersProgramsRowChangeEvent(CType(e.Row,RefUsersProgramsRow), e.Action))
                End If
            End If
        End Sub
        
        Friend Sub InitVars()
            Me.BindColumns(false)
        End Sub
        
        Private Sub InitClass()
            Me.BindColumns(true)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint(New Global.System.Data.DataColumn() {Me.RefProgramsIDColumn}, true))
            Me.RefProgramsIDColumn.AutoIncrement = true
            Me.RefProgramsIDColumn.AutoIncrementSeed = 1
            Me.RefProgramsIDColumn.AllowDBNull = false
        End Sub
        
        '''<summary>Creates the columns (create) or finds them by name.</summary>
        Private Sub BindColumns(ByVal create As Boolean)
            Me.RefProgramsIDColumn = BindColumn(Me, "RefProgramsID", GetType(Integer), create)
            Me.UsersIDColumn = BindColumn(Me, "UsersID", GetType(Integer), create)
            Me.WorkoutsIDColumn = BindColumn(Me, "WorkoutsID", GetType(Integer), create)
        End Sub
        
        Public Function NewRefUsersProgramsRow() As RefUsersProgramsRow
            Return CType(Me.NewRow,RefUsersProgramsRow)
        End Function
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public NotInheritable Class ResultsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private _row As ResultsRow
        
        Private _action As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As ResultsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me._row = row
            Me._action = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row As ResultsRow
            Get
                Return Me._row
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
            Get
                Return Me._action
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public NotInheritable Class ResultsDetailsDataTable
        Inherits Global.System.Data.TypedTableBase(Of StagesRow)
        
        Private _workoutIdColumn As Global.System.Data.DataColumn
        
        Private _stageNumberColumn As Global.System.Data.DataColumn
        
        Private _durationColumn As Global.System.Data.DataColumn
        
        Private _distanceColumn As Global.System.Data.DataColumn
        
        Private _speedColumn As Global.System.Data.DataColumn
        
        Private _heartRateColumn As Global.System.Data.DataColumn
        
        Private _stageIdColumn As Global.System.Data.DataColumn
        
        Private _rowChangingHandler As StagesRowChangeEventHandler
        
        Private _rowChangedHandler As StagesRowChangeEventHandler
        
        Private _rowDeletingHandler As StagesRowChangeEventHandler
        
        Private _rowDeletedHandler As StagesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = StringResolver.ResolveString(-1776969140)
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property WorkoutIdColumn As Global.System.Data.DataColumn
            Get
                Return Me._workoutIdColumn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property StageNumberColumn As Global.System.Data.DataColumn
            Get
                Return Me._stageNumberColumn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DurationColumn As Global.System.Data.DataColumn
            Get
                Return Me._durationColumn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DistanceColumn As Global.System.Data.DataColumn
            Get
                Return Me._distanceColumn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SpeedColumn As Global.System.Data.DataColumn
            Get
                Return Me._speedColumn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HeartRateColumn As Global.System.Data.DataColumn
            Get
                Return Me._heartRateColumn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property StageIdColumn As Global.System.Data.DataColumn
            Get
                Return Me._stageIdColumn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RowCount As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property GetStageRow(ByVal index As Integer) As StagesRow
            Get
                Return CType(Me.Rows(index),StagesRow)
            End Get
        End Property
        
        Public Sub AddStagesRowChangingHandler(ByVal handler As StagesRowChangeEventHandler)
            Dim current As StagesRowChangeEventHandler = Me._rowChangingHandler
            Dim original As StagesRowChangeEventHandler
            Do
                original = current
                Dim updated As StagesRowChangeEventHandler = CType(Global.System.Delegate.Combine(original, handler),StagesRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of StagesRowChangeEventHandler)(Me._rowChangingHandler, updated, original)
            Loop While (Not (current Is original))
        End Sub
        
        Public Sub RemoveStagesRowChangingHandler(ByVal handler As StagesRowChangeEventHandler)
            Dim current As StagesRowChangeEventHandler = Me._rowChangingHandler
            Dim original As StagesRowChangeEventHandler
            Do
                original = current
                Dim updated As StagesRowChangeEventHandler = CType(Global.System.Delegate.Remove(original, handler),StagesRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of StagesRowChangeEventHandler)(Me._rowChangingHandler, updated, original)
            Loop While (Not (current Is original))
        End Sub
        
        Public Sub AddStagesRowChangedHandler(ByVal handler As StagesRowChangeEventHandler)
            Dim current As StagesRowChangeEventHandler = Me._rowChangedHandler
            Dim original As StagesRowChangeEventHandler
            Do
                original = current
                Dim updated As StagesRowChangeEventHandler = CType(Global.System.Delegate.Combine(original, handler),StagesRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of StagesRowChangeEventHandler)(Me._rowChangedHandler, updated, original)
            Loop While (Not (current Is original))
        End Sub
        
        Public Sub RemoveStagesRowChangedHandler(ByVal handler As StagesRowChangeEventHandler)
            Dim current As StagesRowChangeEventHandler = Me._rowChangedHandler
            Dim original As StagesRowChangeEventHandler
            Do
                original = current
                Dim updated As StagesRowChangeEventHandler = CType(Global.System.Delegate.Remove(original, handler),StagesRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of StagesRowChangeEventHandler)(Me._rowChangedHandler, updated, original)
            Loop While (Not (current Is original))
        End Sub
        
        Public Sub AddStagesRowDeletingHandler(ByVal handler As StagesRowChangeEventHandler)
            Dim current As StagesRowChangeEventHandler = Me._rowDeletingHandler
            Dim original As StagesRowChangeEventHandler
            Do
                original = current
                Dim updated As StagesRowChangeEventHandler = CType(Global.System.Delegate.Combine(original, handler),StagesRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of StagesRowChangeEventHandler)(Me._rowDeletingHandler, updated, original)
            Loop While (Not (current Is original))
        End Sub
        
        Public Sub RemoveStagesRowDeletingHandler(ByVal handler As StagesRowChangeEventHandler)
            Dim current As StagesRowChangeEventHandler = Me._rowDeletingHandler
            Dim original As StagesRowChangeEventHandler
            Do
                original = current
                Dim updated As StagesRowChangeEventHandler = CType(Global.System.Delegate.Remove(original, handler),StagesRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of StagesRowChangeEventHandler)(Me._rowDeletingHandler, updated, original)
            Loop While (Not (current Is original))
        End Sub
        
        Public Sub AddStagesRowDeletedHandler(ByVal handler As StagesRowChangeEventHandler)
            Dim current As StagesRowChangeEventHandler = Me._rowDeletedHandler
            Dim original As StagesRowChangeEventHandler
            Do
                original = current
                Dim updated As StagesRowChangeEventHandler = CType(Global.System.Delegate.Combine(original, handler),StagesRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of StagesRowChangeEventHandler)(Me._rowDeletedHandler, updated, original)
            Loop While (Not (current Is original))
        End Sub
        
        Public Sub RemoveStagesRowDeletedHandler(ByVal handler As StagesRowChangeEventHandler)
            Dim current As StagesRowChangeEventHandler = Me._rowDeletedHandler
            Dim original As StagesRowChangeEventHandler
            Do
                original = current
                Dim updated As StagesRowChangeEventHandler = CType(Global.System.Delegate.Remove(original, handler),StagesRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of StagesRowChangeEventHandler)(Me._rowDeletedHandler, updated, original)
            Loop While (Not (current Is original))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddStagesRow(ByVal row As StagesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddStagesRow(ByVal parentWorkoutsRowByFK_Stages_Workouts As WorkoutsRow, ByVal Stage As Integer, ByVal Distance As Double, ByVal Time As Double, ByVal Power As Double, ByVal Cadence As Double) As StagesRow
            Dim rowStagesRow As StagesRow = CType(Me.NewRow,StagesRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Stage, Distance, Time, Power, Cadence, Nothing}
            If (Not (parentWorkoutsRowByFK_Stages_Workouts) Is Nothing) Then
                columnValuesArray(0) = parentWorkoutsRowByFK_Stages_Workouts(0)
            End If
            rowStagesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowStagesRow)
            Return rowStagesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PerformanceTrainerProDBDataSet.ResultsDetailsDataTable = CType(MyBase.Clone,PerformanceTrainerProDBDataSet.ResultsDetailsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ResultsDetailsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me._workoutIdColumn = MyBase.Columns("Stage")
            Me._stageNumberColumn = MyBase.Columns(StringResolver.ResolveString(-1776969109))
            Me._durationColumn = MyBase.Columns(StringResolver.ResolveString(-1776969187))
            Me._distanceColumn = MyBase.Columns(StringResolver.ResolveString(-1776969171))
            Me._speedColumn = MyBase.Columns(StringResolver.ResolveString(-1776969205))
            Me._heartRateColumn = MyBase.Columns(StringResolver.ResolveString(-1776969160))
            Me._stageIdColumn = MyBase.Columns("ID")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me._workoutIdColumn = New Global.System.Data.DataColumn("Stage", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._workoutIdColumn)
            Me._stageNumberColumn = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969109), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._stageNumberColumn)
            Me._durationColumn = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969187), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._durationColumn)
            Me._distanceColumn = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969171), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._distanceColumn)
            Me._speedColumn = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969205), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._speedColumn)
            Me._heartRateColumn = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969160), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._heartRateColumn)
            Me._stageIdColumn = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._stageIdColumn)
            Me._stageIdColumn.AutoIncrement = true
            Me._stageIdColumn.AutoIncrementSeed = 1
            Me._stageIdColumn.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewStagesRow() As StagesRow
            Return CType(Me.NewRow,StagesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New StagesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(StagesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me._rowChangedHandler) Is Nothing) Then
                Dim handler As StagesRowChangeEventHandler = Me._rowChangedHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New StagesRowChangeEvent(CType(e.Row,StagesRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me._rowChangingHandler) Is Nothing) Then
                Dim handler As StagesRowChangeEventHandler = Me._rowChangingHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New StagesRowChangeEvent(CType(e.Row,StagesRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me._rowDeletedHandler) Is Nothing) Then
                Dim handler As StagesRowChangeEventHandler = Me._rowDeletedHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New StagesRowChangeEvent(CType(e.Row,StagesRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me._rowDeletingHandler) Is Nothing) Then
                Dim handler As StagesRowChangeEventHandler = Me._rowDeletingHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New StagesRowChangeEvent(CType(e.Row,StagesRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveStagesRow(ByVal row As StagesRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As PerformanceTrainerProDBDataSet = New PerformanceTrainerProDBDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "StagesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public NotInheritable Class WorkoutsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private _row As WorkoutsRow
        
        Private _action As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As WorkoutsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me._row = row
            Me._action = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row As WorkoutsRow
            Get
                Return Me._row
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action As Global.System.Data.DataRowAction
            Get
                Return Me._action
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public NotInheritable Class ReportsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ReportsRow)
        
        Public Property AutoIDColumn As Global.System.Data.DataColumn
        
        Public Property UserNameColumn As Global.System.Data.DataColumn
        
        Public Property DateTimeCompletedColumn As Global.System.Data.DataColumn
        
        Public Property CustomNameColumn As Global.System.Data.DataColumn
        
        Public Property DistanceTotalColumn As Global.System.Data.DataColumn
        
        Public Property TimeTotalColumn As Global.System.Data.DataColumn
        
        Public Property WorkTotalColumn As Global.System.Data.DataColumn
        
        Public Property AverageHeartRateColumn As Global.System.Data.DataColumn
        
        Public Property AverageSpeedColumn As Global.System.Data.DataColumn
        
        Public Property AverageElevationColumn As Global.System.Data.DataColumn
        
        Public Property AveragePaceColumn As Global.System.Data.DataColumn
        
        Public Property AverageMetsColumn As Global.System.Data.DataColumn
        
        Public Property AverageWorkColumn As Global.System.Data.DataColumn
        
        Public Property PeakHeartRateColumn As Global.System.Data.DataColumn
        
        Public Property PeakSpeedColumn As Global.System.Data.DataColumn
        
        Public Property PeakElevationColumn As Global.System.Data.DataColumn
        
        Public Property PeakPaceColumn As Global.System.Data.DataColumn
        
        Public Property PeakMetsColumn As Global.System.Data.DataColumn
        
        Public Property PeakWorkColumn As Global.System.Data.DataColumn
        
        Public Property PeakHeartRateTimeColumn As Global.System.Data.DataColumn
        
        Public Property PeakSpeedTimeColumn As Global.System.Data.DataColumn
        
        Public Property PeakElevationTimeColumn As Global.System.Data.DataColumn
        
        Public Property PeakPaceTimeColumn As Global.System.Data.DataColumn
        
        Public Property PeakMetsTimeColumn As Global.System.Data.DataColumn
        
        Public Property PeakWorkTimeColumn As Global.System.Data.DataColumn
        
        Public Property NotesColumn As Global.System.Data.DataColumn
        
        Public Property HeaderPathColumn As Global.System.Data.DataColumn
        
        Public Property FooterPathColumn As Global.System.Data.DataColumn
        
        Public Property GraphColumn As Global.System.Data.DataColumn
        
        Public Property SplitName1Column As Global.System.Data.DataColumn
        
        Public Property SplitName2Column As Global.System.Data.DataColumn
        
        Public Property SplitName3Column As Global.System.Data.DataColumn
        
        Public Property SplitName4Column As Global.System.Data.DataColumn
        
        Public Property SplitName5Column As Global.System.Data.DataColumn
        
        Public Property SplitName7Column As Global.System.Data.DataColumn
        
        Public Property SplitName6Column As Global.System.Data.DataColumn
        
        Public Property SplitName8Column As Global.System.Data.DataColumn
        
        Public Property SplitName10Column As Global.System.Data.DataColumn
        
        Public Property SplitName9Column As Global.System.Data.DataColumn
        
        Public Property SplitData1Column As Global.System.Data.DataColumn
        
        Public Property SplitData2Column As Global.System.Data.DataColumn
        
        Public Property SplitData4Column As Global.System.Data.DataColumn
        
        Public Property SplitData3Column As Global.System.Data.DataColumn
        
        Public Property SplitData5Column As Global.System.Data.DataColumn
        
        Public Property SplitData6Column As Global.System.Data.DataColumn
        
        Public Property SplitData7Column As Global.System.Data.DataColumn
        
        Public Property SplitData8Column As Global.System.Data.DataColumn
        
        Public Property SplitData9Column As Global.System.Data.DataColumn
        
        Public Property SplitData10Column As Global.System.Data.DataColumn
        
        Private _reportsRowChangingHandler As ReportsRowChangeEventHandler
        
        Private _reportsRowChangedHandler As ReportsRowChangeEventHandler
        
        Private _reportsRowDeletingHandler As ReportsRowChangeEventHandler
        
        Private _reportsRowDeletedHandler As ReportsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = StringResolver.ResolveString(-1776961930)
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PerformanceTrainerProDBDataSet.ReportsDataTable = CType(MyBase.Clone,PerformanceTrainerProDBDataSet.ReportsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ReportsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ReportsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ReportsRow)
        End Function
        
        Friend Sub InitVars()
            Me.BindColumns(false)
        End Sub
        
        Private Sub InitClass()
            Me.BindColumns(true)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint(New Global.System.Data.DataColumn() {Me.AutoIDColumn}, true))
            Me.AutoIDColumn.AutoIncrement = true
            Me.AutoIDColumn.AutoIncrementSeed = 1
            Me.AutoIDColumn.AllowDBNull = false
        End Sub
        
        '''<summary>Creates the columns (create) or finds them by name.</summary>
        Private Sub BindColumns(ByVal create As Boolean)
            Me.AutoIDColumn = BindColumn(Me, "AutoID", GetType(Integer), create)
            Me.UserNameColumn = BindColumn(Me, "UserName", GetType(String), create)
            Me.DateTimeCompletedColumn = BindColumn(Me, "DateTimeCompleted", GetType(String), create)
            Me.CustomNameColumn = BindColumn(Me, "CustomName", GetType(String), create)
            Me.DistanceTotalColumn = BindColumn(Me, "DistanceTotal", GetType(String), create)
            Me.TimeTotalColumn = BindColumn(Me, "TimeTotal", GetType(String), create)
            Me.WorkTotalColumn = BindColumn(Me, "WorkTotal", GetType(String), create)
            Me.AverageHeartRateColumn = BindColumn(Me, "AverageHeartRate", GetType(String), create)
            Me.AverageSpeedColumn = BindColumn(Me, "AverageSpeed", GetType(String), create)
            Me.AverageElevationColumn = BindColumn(Me, "AverageElevation", GetType(String), create)
            Me.AveragePaceColumn = BindColumn(Me, "AveragePace", GetType(String), create)
            Me.AverageMetsColumn = BindColumn(Me, "AverageMets", GetType(String), create)
            Me.AverageWorkColumn = BindColumn(Me, "AverageWork", GetType(String), create)
            Me.PeakHeartRateColumn = BindColumn(Me, "PeakHeartRate", GetType(String), create)
            Me.PeakSpeedColumn = BindColumn(Me, "PeakSpeed", GetType(String), create)
            Me.PeakElevationColumn = BindColumn(Me, "PeakElevation", GetType(String), create)
            Me.PeakPaceColumn = BindColumn(Me, "PeakPace", GetType(String), create)
            Me.PeakMetsColumn = BindColumn(Me, "PeakMets", GetType(String), create)
            Me.PeakWorkColumn = BindColumn(Me, "PeakWork", GetType(String), create)
            Me.PeakHeartRateTimeColumn = BindColumn(Me, "PeakHeartRateTime", GetType(String), create)
            Me.PeakSpeedTimeColumn = BindColumn(Me, "PeakSpeedTime", GetType(String), create)
            Me.PeakElevationTimeColumn = BindColumn(Me, "PeakElevationTime", GetType(String), create)
            Me.PeakPaceTimeColumn = BindColumn(Me, "PeakPaceTime", GetType(String), create)
            Me.PeakMetsTimeColumn = BindColumn(Me, "PeakMetsTime", GetType(String), create)
            Me.PeakWorkTimeColumn = BindColumn(Me, "PeakWorkTime", GetType(String), create)
            Me.NotesColumn = BindColumn(Me, "Notes", GetType(String), create)
            Me.HeaderPathColumn = BindColumn(Me, "HeaderPath", GetType(String), create)
            Me.FooterPathColumn = BindColumn(Me, "FooterPath", GetType(String), create)
            Me.GraphColumn = BindColumn(Me, "Graph", GetType(String), create)
            Me.SplitName1Column = BindColumn(Me, "SplitName1", GetType(String), create)
            Me.SplitName2Column = BindColumn(Me, "SplitName2", GetType(String), create)
            Me.SplitName3Column = BindColumn(Me, "SplitName3", GetType(String), create)
            Me.SplitName4Column = BindColumn(Me, "SplitName4", GetType(String), create)
            Me.SplitName5Column = BindColumn(Me, "SplitName5", GetType(String), create)
            Me.SplitName7Column = BindColumn(Me, "SplitName7", GetType(String), create)
            Me.SplitName6Column = BindColumn(Me, "SplitName6", GetType(String), create)
            Me.SplitName8Column = BindColumn(Me, "SplitName8", GetType(String), create)
            Me.SplitName10Column = BindColumn(Me, "SplitName10", GetType(String), create)
            Me.SplitName9Column = BindColumn(Me, "SplitName9", GetType(String), create)
            Me.SplitData1Column = BindColumn(Me, "SplitData1", GetType(String), create)
            Me.SplitData2Column = BindColumn(Me, "SplitData2", GetType(String), create)
            Me.SplitData4Column = BindColumn(Me, "SplitData4", GetType(String), create)
            Me.SplitData3Column = BindColumn(Me, "SplitData3", GetType(String), create)
            Me.SplitData5Column = BindColumn(Me, "SplitData5", GetType(String), create)
            Me.SplitData6Column = BindColumn(Me, "SplitData6", GetType(String), create)
            Me.SplitData7Column = BindColumn(Me, "SplitData7", GetType(String), create)
            Me.SplitData8Column = BindColumn(Me, "SplitData8", GetType(String), create)
            Me.SplitData9Column = BindColumn(Me, "SplitData9", GetType(String), create)
            Me.SplitData10Column = BindColumn(Me, "SplitData10", GetType(String), create)
        End Sub
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As ReportsRow
            Get
                Return CType(Me.Rows(index),ReportsRow)
            End Get
        End Property
        
    End Class
    
End Class
