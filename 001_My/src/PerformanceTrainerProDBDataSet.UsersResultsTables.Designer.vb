Partial Public NotInheritable Class PerformanceTrainerProDBDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public NotInheritable Class UsersDataTable
        Inherits Global.System.Data.TypedTableBase(Of UsersRow)
        
        Public Sub RemoveUsersRowChanged(ByVal handler As UsersRowChangeEventHandler)
            Dim current As UsersRowChangeEventHandler = Me._rowChangedHandler2
            Dim previous As UsersRowChangeEventHandler
            Do
                previous = current
                Dim updated As UsersRowChangeEventHandler = CType(Global.System.Delegate.Remove(previous, handler),UsersRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of UsersRowChangeEventHandler)(Me._rowChangedHandler2, updated, previous)
            Loop While current IsNot previous
        End Sub
        
        Public Sub AddUsersRowDeleting(ByVal handler As UsersRowChangeEventHandler)
            Dim current As UsersRowChangeEventHandler = Me._rowDeletedHandler
            Dim previous As UsersRowChangeEventHandler
            Do
                previous = current
                Dim updated As UsersRowChangeEventHandler = CType(Global.System.Delegate.Combine(previous, handler),UsersRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of UsersRowChangeEventHandler)(Me._rowDeletedHandler, updated, previous)
            Loop While current IsNot previous
        End Sub
        
        Public Sub RemoveUsersRowDeleting(ByVal handler As UsersRowChangeEventHandler)
            Dim current As UsersRowChangeEventHandler = Me._rowDeletedHandler
            Dim previous As UsersRowChangeEventHandler
            Do
                previous = current
                Dim updated As UsersRowChangeEventHandler = CType(Global.System.Delegate.Remove(previous, handler),UsersRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of UsersRowChangeEventHandler)(Me._rowDeletedHandler, updated, previous)
            Loop While current IsNot previous
        End Sub
        
        Public Sub AddUsersRowDeleted(ByVal handler As UsersRowChangeEventHandler)
            Dim current As UsersRowChangeEventHandler = Me._rowDeletedHandler2
            Dim previous As UsersRowChangeEventHandler
            Do
                previous = current
                Dim updated As UsersRowChangeEventHandler = CType(Global.System.Delegate.Combine(previous, handler),UsersRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of UsersRowChangeEventHandler)(Me._rowDeletedHandler2, updated, previous)
            Loop While current IsNot previous
        End Sub
        
        Public Sub RemoveUsersRowDeleted(ByVal handler As UsersRowChangeEventHandler)
            Dim current As UsersRowChangeEventHandler = Me._rowDeletedHandler2
            Dim previous As UsersRowChangeEventHandler
            Do
                previous = current
                Dim updated As UsersRowChangeEventHandler = CType(Global.System.Delegate.Remove(previous, handler),UsersRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of UsersRowChangeEventHandler)(Me._rowDeletedHandler2, updated, previous)
            Loop While current IsNot previous
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddUsersRow(ByVal row As UsersRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddUsersRow(ByVal column02 As String, ByVal column03 As String, ByVal column04 As String, ByVal column05 As String, ByVal column06 As String, ByVal column07 As Integer, ByVal column08 As Double, ByVal column09 As String, ByVal column10 As String, ByVal column11 As String, ByVal column12 As String, ByVal column13 As String, ByVal column14 As String, ByVal column15 As String, ByVal column16 As String, ByVal column17 As String, ByVal column18 As String, ByVal column19 As String, ByVal column20 As String, ByVal column21 As String, ByVal column22 As String) As UsersRow
            Dim rowUsersRow As UsersRow = CType(Me.NewRow,UsersRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, column02, column03, column04, column05, column06, column07, column08, column09, column10, column11, column12, column13, column14, column15, column16, column17, column18, column19, column20, column21, column22}
            rowUsersRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowUsersRow)
            Return rowUsersRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByUserId(ByVal ID As Integer) As UsersRow
            Return CType(Me.Rows.Find(New Object() {ID}),UsersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As UsersDataTable = CType(MyBase.Clone,UsersDataTable)
            cln.InitUsersColumns
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New UsersDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitUsersColumns()
            Me._column01 = MyBase.Columns(StringResolver.ResolveString(-1776961199))
            Me._column02 = MyBase.Columns(StringResolver.ResolveString(-1776969728))
            Me._column03 = MyBase.Columns(StringResolver.ResolveString(-1776969683))
            Me._column04 = MyBase.Columns(StringResolver.ResolveString(-1776969254))
            Me._column05 = MyBase.Columns(StringResolver.ResolveString(-1776969270))
            Me._column06 = MyBase.Columns(StringResolver.ResolveString(-1776969223))
            Me._column07 = MyBase.Columns(StringResolver.ResolveString(-1776965771))
            Me._column08 = MyBase.Columns(StringResolver.ResolveString(-1776969226))
            Me._column09 = MyBase.Columns(StringResolver.ResolveString(-1776969243))
            Me._column10 = MyBase.Columns(StringResolver.ResolveString(-1776969321))
            Me._column11 = MyBase.Columns(StringResolver.ResolveString(-1776969343))
            Me._column12 = MyBase.Columns(StringResolver.ResolveString(-1776969293))
            Me._column13 = MyBase.Columns(StringResolver.ResolveString(-1776969308))
            Me._column14 = MyBase.Columns(StringResolver.ResolveString(-1776969389))
            Me._column15 = MyBase.Columns(StringResolver.ResolveString(-1776969407))
            Me._column16 = MyBase.Columns(StringResolver.ResolveString(-1776969350))
            Me._column17 = MyBase.Columns(StringResolver.ResolveString(-1776969354))
            Me._column18 = MyBase.Columns(StringResolver.ResolveString(-1776969372))
            Me._column19 = MyBase.Columns(StringResolver.ResolveString(-1776969451))
            Me._column20 = MyBase.Columns(StringResolver.ResolveString(-1776969472))
            Me._column21 = MyBase.Columns(StringResolver.ResolveString(-1776969424))
            Me._column22 = MyBase.Columns(StringResolver.ResolveString(-1776969440))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub BuildUsersColumns()
            Me._column01 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776961199), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column01)
            Me._column02 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969728), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column02)
            Me._column03 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969683), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column03)
            Me._column04 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969254), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column04)
            Me._column05 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969270), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column05)
            Me._column06 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969223), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column06)
            Me._column07 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776965771), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column07)
            Me._column08 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969226), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column08)
            Me._column09 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969243), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column09)
            Me._column10 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969321), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column10)
            Me._column11 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969343), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column11)
            Me._column12 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969293), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column12)
            Me._column13 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969308), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column13)
            Me._column14 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969389), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column14)
            Me._column15 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969407), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column15)
            Me._column16 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969350), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column16)
            Me._column17 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969354), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column17)
            Me._column18 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969372), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column18)
            Me._column19 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969451), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column19)
            Me._column20 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969472), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column20)
            Me._column21 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969424), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column21)
            Me._column22 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776969440), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._column22)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint(StringResolver.ResolveString(-1776961154), New Global.System.Data.DataColumn() {Me._column01}, true))
            Me._column01.AutoIncrement = true
            Me._column01.AutoIncrementSeed = 1
            Me._column01.AllowDBNull = false
            Me._column01.Unique = true
            Me._column02.MaxLength = 255
            Me._column03.MaxLength = 50
            Me._column04.MaxLength = 50
            Me._column05.MaxLength = 50
            Me._column06.MaxLength = 50
            Me._column09.MaxLength = 50
            Me._column10.MaxLength = 50
            Me._column11.MaxLength = 50
            Me._column12.MaxLength = 50
            Me._column13.MaxLength = 50
            Me._column14.MaxLength = 50
            Me._column15.MaxLength = 50
            Me._column16.MaxLength = 50
            Me._column17.MaxLength = 50
            Me._column18.MaxLength = 50
            Me._column19.MaxLength = 50
            Me._column20.MaxLength = 50
            Me._column21.MaxLength = 50
            Me._column22.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewUsersRow() As UsersRow
            Return CType(Me.NewRow,UsersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New UsersRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(UsersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me._rowChangedHandler2) Is Nothing) Then
                Dim handler As UsersRowChangeEventHandler = Me._rowChangedHandler2
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New UsersRowChangeEvent(CType(e.Row,UsersRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me._rowChangedHandler) Is Nothing) Then
                Dim handler As UsersRowChangeEventHandler = Me._rowChangedHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New UsersRowChangeEvent(CType(e.Row,UsersRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me._rowDeletedHandler2) Is Nothing) Then
                Dim handler As UsersRowChangeEventHandler = Me._rowDeletedHandler2
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New UsersRowChangeEvent(CType(e.Row,UsersRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me._rowDeletedHandler) Is Nothing) Then
                Dim handler As UsersRowChangeEventHandler = Me._rowDeletedHandler
                If (Not (handler) Is Nothing) Then
                    handler.Invoke(Me, New UsersRowChangeEvent(CType(e.Row,UsersRow), e.Action))
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveUsersRow(ByVal row As UsersRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As PerformanceTrainerProDBDataSet = New PerformanceTrainerProDBDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = StringResolver.ResolveString(-1776960120)
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = StringResolver.ResolveString(-1776960095)
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = StringResolver.ResolveString(-1776960143)
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = StringResolver.ResolveString(-1776960159)
            attribute2.FixedValue = StringResolver.ResolveString(-1776970032)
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
    Partial Public NotInheritable Class ResultsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ResultsRow)
        
        Private _numberColumn1 As Global.System.Data.DataColumn
        
        Private _keyColumn As Global.System.Data.DataColumn
        
        Private _resultsColumn03 As Global.System.Data.DataColumn
        
        Private _numberColumn2 As Global.System.Data.DataColumn
        
        Private _resultsColumn05 As Global.System.Data.DataColumn
        
        Private _resultsColumn06 As Global.System.Data.DataColumn
        
        Private _resultsColumn07 As Global.System.Data.DataColumn
        
        Private _resultsColumn08 As Global.System.Data.DataColumn
        
        Private _resultsColumn09 As Global.System.Data.DataColumn
        
        Private _resultsColumn10 As Global.System.Data.DataColumn
        
        Private _resultsColumn11 As Global.System.Data.DataColumn
        
        Private _resultsColumn12 As Global.System.Data.DataColumn
        
        Private _resultsColumn13 As Global.System.Data.DataColumn
        
        Private _resultsColumn14 As Global.System.Data.DataColumn
        
        Private _resultsColumn15 As Global.System.Data.DataColumn
        
        Private _resultsColumn16 As Global.System.Data.DataColumn
        
        Private _resultsColumn17 As Global.System.Data.DataColumn
        
        Private _resultsColumn18 As Global.System.Data.DataColumn
        
        Private _resultsColumn19 As Global.System.Data.DataColumn
        
        Private _resultsColumn20 As Global.System.Data.DataColumn
        
        Private _resultsColumn21 As Global.System.Data.DataColumn
        
        Private _resultsColumn22 As Global.System.Data.DataColumn
        
        Private _resultsColumn23 As Global.System.Data.DataColumn
        
        Private _resultsColumn24 As Global.System.Data.DataColumn
        
        Private _resultsColumn25 As Global.System.Data.DataColumn
        
        Private _resultsColumn26 As Global.System.Data.DataColumn
        
        Private _resultsColumn27 As Global.System.Data.DataColumn
        
        Private _resultsColumn28 As Global.System.Data.DataColumn
        
        Private _resultsColumn29 As Global.System.Data.DataColumn
        
        Private _resultsColumn30 As Global.System.Data.DataColumn
        
        Private _resultsColumn31 As Global.System.Data.DataColumn
        
        Private _resultsColumn32 As Global.System.Data.DataColumn
        
        Private _resultsColumn33 As Global.System.Data.DataColumn
        
        Private _resultsColumn34 As Global.System.Data.DataColumn
        
        Private _resultsColumn35 As Global.System.Data.DataColumn
        
        Private _resultsColumn36 As Global.System.Data.DataColumn
        
        Private _resultsColumn37 As Global.System.Data.DataColumn
        
        Private RowChangingHandler As ResultsRowChangeEventHandler
        
        Private RowChangedHandler As ResultsRowChangeEventHandler
        
        Private RowDeletingHandler As ResultsRowChangeEventHandler
        
        Private RowDeletedHandler As ResultsRowChangeEventHandler
        
        Public Event ResultsRowChanging As ResultsRowChangeEventHandler
        
        Public Event ResultsRowChanged As ResultsRowChangeEventHandler
        
        Public Event ResultsRowDeleting As ResultsRowChangeEventHandler
        
        Public Event ResultsRowDeleted As ResultsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = StringResolver.ResolveString(-1776965726)
            Me.BeginInit
            Me.InitializeColumns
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
            Me.InitResultsColumns
        End Sub
        
        Public Function ResultsColumn01() As Global.System.Data.DataColumn
            Return Me._numberColumn1
        End Function
        
        Public Function ResultsColumn02() As Global.System.Data.DataColumn
            Return Me._keyColumn
        End Function
        
        Public Function ResultsColumn03() As Global.System.Data.DataColumn
            Return Me._resultsColumn03
        End Function
        
        Public Function ResultsColumn04() As Global.System.Data.DataColumn
            Return Me._numberColumn2
        End Function
        
        Public Function ResultsColumn05() As Global.System.Data.DataColumn
            Return Me._resultsColumn05
        End Function
        
        Public Function ResultsColumn06() As Global.System.Data.DataColumn
            Return Me._resultsColumn06
        End Function
        
        Public Function ResultsColumn07() As Global.System.Data.DataColumn
            Return Me._resultsColumn07
        End Function
        
        Public Function ResultsColumn08() As Global.System.Data.DataColumn
            Return Me._resultsColumn08
        End Function
        
        Public Function ResultsColumn09() As Global.System.Data.DataColumn
            Return Me._resultsColumn09
        End Function
        
        Public Function ResultsColumn10() As Global.System.Data.DataColumn
            Return Me._resultsColumn10
        End Function
        
        Public Function ResultsColumn11() As Global.System.Data.DataColumn
            Return Me._resultsColumn11
        End Function
        
        Public Function ResultsColumn12() As Global.System.Data.DataColumn
            Return Me._resultsColumn12
        End Function
        
        Public Function ResultsColumn13() As Global.System.Data.DataColumn
            Return Me._resultsColumn13
        End Function
        
        Public Function ResultsColumn14() As Global.System.Data.DataColumn
            Return Me._resultsColumn14
        End Function
        
        Public Function ResultsColumn15() As Global.System.Data.DataColumn
            Return Me._resultsColumn15
        End Function
        
        Public Function ResultsColumn16() As Global.System.Data.DataColumn
            Return Me._resultsColumn16
        End Function
        
        Public Function ResultsColumn17() As Global.System.Data.DataColumn
            Return Me._resultsColumn17
        End Function
        
        Public Function ResultsColumn18() As Global.System.Data.DataColumn
            Return Me._resultsColumn18
        End Function
        
        Public Function ResultsColumn19() As Global.System.Data.DataColumn
            Return Me._resultsColumn19
        End Function
        
        Public Function ResultsColumn20() As Global.System.Data.DataColumn
            Return Me._resultsColumn20
        End Function
        
        Public Function ResultsColumn21() As Global.System.Data.DataColumn
            Return Me._resultsColumn21
        End Function
        
        Public Function ResultsColumn22() As Global.System.Data.DataColumn
            Return Me._resultsColumn22
        End Function
        
        Public Function ResultsColumn23() As Global.System.Data.DataColumn
            Return Me._resultsColumn23
        End Function
        
        Public Function ResultsColumn24() As Global.System.Data.DataColumn
            Return Me._resultsColumn24
        End Function
        
        Public Function ResultsColumn25() As Global.System.Data.DataColumn
            Return Me._resultsColumn25
        End Function
        
        Public Function ResultsColumn26() As Global.System.Data.DataColumn
            Return Me._resultsColumn26
        End Function
        
        Public Function ResultsColumn27() As Global.System.Data.DataColumn
            Return Me._resultsColumn27
        End Function
        
        Public Function ResultsColumn28() As Global.System.Data.DataColumn
            Return Me._resultsColumn28
        End Function
        
        Public Function ResultsColumn29() As Global.System.Data.DataColumn
            Return Me._resultsColumn29
        End Function
        
        Public Function ResultsColumn30() As Global.System.Data.DataColumn
            Return Me._resultsColumn30
        End Function
        
        Public Function ResultsColumn31() As Global.System.Data.DataColumn
            Return Me._resultsColumn31
        End Function
        
        Public Function ResultsColumn32() As Global.System.Data.DataColumn
            Return Me._resultsColumn32
        End Function
        
        Public Function ResultsColumn33() As Global.System.Data.DataColumn
            Return Me._resultsColumn33
        End Function
        
        Public Function ResultsColumn34() As Global.System.Data.DataColumn
            Return Me._resultsColumn34
        End Function
        
        Public Function ResultsColumn35() As Global.System.Data.DataColumn
            Return Me._resultsColumn35
        End Function
        
        Public Function ResultsColumn36() As Global.System.Data.DataColumn
            Return Me._resultsColumn36
        End Function
        
        Public Function ResultsColumn37() As Global.System.Data.DataColumn
            Return Me._resultsColumn37
        End Function
        
        Public Function RowCount() As Integer
            Return Me.Rows.Count
        End Function
        
        Public Function GetRowAt(ByVal index As Integer) As ResultsRow
            Return CType(Me.Rows(index),ResultsRow)
        End Function
        
        Public Sub AddRowChanged(ByVal handler As ResultsRowChangeEventHandler)
            Dim current As ResultsRowChangeEventHandler = Me.RowChangingHandler
            Dim previous As ResultsRowChangeEventHandler
            Do
                previous = current
                Dim updated As ResultsRowChangeEventHandler = CType(Global.System.Delegate.Combine(previous, handler),ResultsRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of ResultsRowChangeEventHandler)(Me.RowChangingHandler, updated, previous)
            Loop While current IsNot previous
        End Sub
        
        Public Sub RemoveRowChanged(ByVal handler As ResultsRowChangeEventHandler)
            Dim current As ResultsRowChangeEventHandler = Me.RowChangingHandler
            Dim previous As ResultsRowChangeEventHandler
            Do
                previous = current
                Dim updated As ResultsRowChangeEventHandler = CType(Global.System.Delegate.Remove(previous, handler),ResultsRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of ResultsRowChangeEventHandler)(Me.RowChangingHandler, updated, previous)
            Loop While current IsNot previous
        End Sub
        
        Public Sub AddRowChanging(ByVal handler As ResultsRowChangeEventHandler)
            Dim current As ResultsRowChangeEventHandler = Me.RowChangedHandler
            Dim previous As ResultsRowChangeEventHandler
            Do
                previous = current
                Dim updated As ResultsRowChangeEventHandler = CType(Global.System.Delegate.Combine(previous, handler),ResultsRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of ResultsRowChangeEventHandler)(Me.RowChangedHandler, updated, previous)
            Loop While current IsNot previous
        End Sub
        
        Public Sub RemoveRowChanging(ByVal handler As ResultsRowChangeEventHandler)
            Dim current As ResultsRowChangeEventHandler = Me.RowChangedHandler
            Dim previous As ResultsRowChangeEventHandler
            Do
                previous = current
                Dim updated As ResultsRowChangeEventHandler = CType(Global.System.Delegate.Remove(previous, handler),ResultsRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of ResultsRowChangeEventHandler)(Me.RowChangedHandler, updated, previous)
            Loop While current IsNot previous
        End Sub
        
        Public Sub AddRowDeleting(ByVal handler As ResultsRowChangeEventHandler)
            Dim current As ResultsRowChangeEventHandler = Me.RowDeletingHandler
            Dim previous As ResultsRowChangeEventHandler
            Do
                previous = current
                Dim updated As ResultsRowChangeEventHandler = CType(Global.System.Delegate.Combine(previous, handler),ResultsRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of ResultsRowChangeEventHandler)(Me.RowDeletingHandler, updated, previous)
            Loop While current IsNot previous
        End Sub
        
        Public Sub RemoveRowDeleting(ByVal handler As ResultsRowChangeEventHandler)
            Dim current As ResultsRowChangeEventHandler = Me.RowDeletingHandler
            Dim previous As ResultsRowChangeEventHandler
            Do
                previous = current
                Dim updated As ResultsRowChangeEventHandler = CType(Global.System.Delegate.Remove(previous, handler),ResultsRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of ResultsRowChangeEventHandler)(Me.RowDeletingHandler, updated, previous)
            Loop While current IsNot previous
        End Sub
        
        Public Sub AddRowDeleted(ByVal handler As ResultsRowChangeEventHandler)
            Dim current As ResultsRowChangeEventHandler = Me.RowDeletedHandler
            Dim previous As ResultsRowChangeEventHandler
            Do
                previous = current
                Dim updated As ResultsRowChangeEventHandler = CType(Global.System.Delegate.Combine(previous, handler),ResultsRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of ResultsRowChangeEventHandler)(Me.RowDeletedHandler, updated, previous)
            Loop While current IsNot previous
        End Sub
        
        Public Sub RemoveRowDeleted(ByVal handler As ResultsRowChangeEventHandler)
            Dim current As ResultsRowChangeEventHandler = Me.RowDeletedHandler
            Dim previous As ResultsRowChangeEventHandler
            Do
                previous = current
                Dim updated As ResultsRowChangeEventHandler = CType(Global.System.Delegate.Remove(previous, handler),ResultsRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of ResultsRowChangeEventHandler)(Me.RowDeletedHandler, updated, previous)
            Loop While current IsNot previous
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddResultsRow(ByVal row As ResultsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddResultsRow(ByVal parentUsersRow As UsersRow, ByVal column03 As String, ByVal column04 As Integer, ByVal column05 As Double, ByVal column06 As String, ByVal column07 As String, ByVal column08 As String, ByVal column09 As String, ByVal column10 As String, ByVal column11 As String, ByVal column12 As String, ByVal column13 As String, ByVal column14 As String, ByVal column15 As String, ByVal column16 As String, ByVal column17 As String, ByVal column18 As String, ByVal column19 As String, ByVal column20 As String, ByVal column21 As String, ByVal column22 As String, ByVal column23 As String, ByVal column24 As String, ByVal column25 As String, ByVal column26 As String, ByVal column27 As String, ByVal column28 As String, ByVal column29 As String, ByVal column30 As String, ByVal column31 As String, ByVal column32 As String, ByVal column33 As String, ByVal column34 As String, ByVal column35 As String, ByVal column36 As String, ByVal column37 As String) As ResultsRow
            Dim rowResultsRow As ResultsRow = CType(Me.NewRow,ResultsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, column03, column04, column05, column06, column07, column08, column09, column10, column11, column12, column13, column14, column15, column16, column17, column18, column19, column20, column21, column22, column23, column24, column25, column26, column27, column28, column29, column30, column31, column32, column33, column34, column35, column36, column37}
            If (Not (parentUsersRow) Is Nothing) Then
                columnValuesArray(0) = parentUsersRow(0)
            End If
            rowResultsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowResultsRow)
            Return rowResultsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByResultId(ByVal ID As Integer) As ResultsRow
            Return CType(Me.Rows.Find(New Object() {ID}),ResultsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ResultsDataTable = CType(MyBase.Clone,ResultsDataTable)
            cln.InitResultsColumns
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ResultsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitResultsColumns()
            Me._numberColumn1 = MyBase.Columns(StringResolver.ResolveString(-1776965808))
            Me._keyColumn = MyBase.Columns(StringResolver.ResolveString(-1776965824))
            Me._resultsColumn03 = MyBase.Columns(StringResolver.ResolveString(-1776962029))
            Me._numberColumn2 = MyBase.Columns(StringResolver.ResolveString(-1776965771))
            Me._resultsColumn05 = MyBase.Columns(StringResolver.ResolveString(-1776965792))
            Me._resultsColumn06 = MyBase.Columns(StringResolver.ResolveString(-1776962048))
            Me._resultsColumn07 = MyBase.Columns(StringResolver.ResolveString(-1776965866))
            Me._resultsColumn08 = MyBase.Columns(StringResolver.ResolveString(-1776962008))
            Me._resultsColumn09 = MyBase.Columns(StringResolver.ResolveString(-1776965832))
            Me._resultsColumn10 = MyBase.Columns(StringResolver.ResolveString(-1776965841))
            Me._resultsColumn11 = MyBase.Columns(StringResolver.ResolveString(-1776966445))
            Me._resultsColumn12 = MyBase.Columns(StringResolver.ResolveString(-1776966462))
            Me._resultsColumn13 = MyBase.Columns(StringResolver.ResolveString(-1776966414))
            Me._resultsColumn14 = MyBase.Columns(StringResolver.ResolveString(-1776966426))
            Me._resultsColumn15 = MyBase.Columns(StringResolver.ResolveString(-1776966506))
            Me._resultsColumn16 = MyBase.Columns(StringResolver.ResolveString(-1776961573))
            Me._resultsColumn17 = MyBase.Columns(StringResolver.ResolveString(-1776961585))
            Me._resultsColumn18 = MyBase.Columns(StringResolver.ResolveString(-1776961537))
            Me._resultsColumn19 = MyBase.Columns(StringResolver.ResolveString(-1776961553))
            Me._resultsColumn20 = MyBase.Columns(StringResolver.ResolveString(-1776961644))
            Me._resultsColumn21 = MyBase.Columns(StringResolver.ResolveString(-1776961607))
            Me._resultsColumn22 = MyBase.Columns(StringResolver.ResolveString(-1776961618))
            Me._resultsColumn23 = MyBase.Columns(StringResolver.ResolveString(-1776961712))
            Me._resultsColumn24 = MyBase.Columns(StringResolver.ResolveString(-1776961726))
            Me._resultsColumn25 = MyBase.Columns(StringResolver.ResolveString(-1776961676))
            Me._resultsColumn26 = MyBase.Columns(StringResolver.ResolveString(-1776961768))
            Me._resultsColumn27 = MyBase.Columns(StringResolver.ResolveString(-1776961784))
            Me._resultsColumn28 = MyBase.Columns(StringResolver.ResolveString(-1776961732))
            Me._resultsColumn29 = MyBase.Columns(StringResolver.ResolveString(-1776961747))
            Me._resultsColumn30 = MyBase.Columns(StringResolver.ResolveString(-1776962342))
            Me._resultsColumn31 = MyBase.Columns(StringResolver.ResolveString(-1776962357))
            Me._resultsColumn32 = MyBase.Columns(StringResolver.ResolveString(-1776962317))
            Me._resultsColumn33 = MyBase.Columns(StringResolver.ResolveString(-1776962329))
            Me._resultsColumn34 = MyBase.Columns(StringResolver.ResolveString(-1776962417))
            Me._resultsColumn35 = MyBase.Columns(StringResolver.ResolveString(-1776962384))
            Me._resultsColumn36 = MyBase.Columns(StringResolver.ResolveString(-1776962395))
            Me._resultsColumn37 = MyBase.Columns(StringResolver.ResolveString(-1776962474))
        End Sub
        
    End Class
    
End Class
