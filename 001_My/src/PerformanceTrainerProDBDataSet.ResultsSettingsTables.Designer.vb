Option Strict Off
Option Explicit On

Partial Public NotInheritable Class PerformanceTrainerProDBDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public NotInheritable Class ResultsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ResultsRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitializeColumns()
            Me._numberColumn1 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776965808), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._numberColumn1)
            Me._keyColumn = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776965824), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._keyColumn)
            Me._resultsColumn03 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776962029), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn03)
            Me._numberColumn2 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776965771), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._numberColumn2)
            Me._resultsColumn05 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776965792), GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn05)
            Me._resultsColumn06 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776962048), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn06)
            Me._resultsColumn07 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776965866), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn07)
            Me._resultsColumn08 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776962008), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn08)
            Me._resultsColumn09 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776965832), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn09)
            Me._resultsColumn10 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776965841), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn10)
            Me._resultsColumn11 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776966445), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn11)
            Me._resultsColumn12 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776966462), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn12)
            Me._resultsColumn13 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776966414), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn13)
            Me._resultsColumn14 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776966426), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn14)
            Me._resultsColumn15 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776966506), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn15)
            Me._resultsColumn16 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776961573), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn16)
            Me._resultsColumn17 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776961585), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn17)
            Me._resultsColumn18 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776961537), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn18)
            Me._resultsColumn19 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776961553), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn19)
            Me._resultsColumn20 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776961644), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn20)
            Me._resultsColumn21 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776961607), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn21)
            Me._resultsColumn22 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776961618), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn22)
            Me._resultsColumn23 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776961712), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn23)
            Me._resultsColumn24 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776961726), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn24)
            Me._resultsColumn25 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776961676), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn25)
            Me._resultsColumn26 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776961768), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn26)
            Me._resultsColumn27 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776961784), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn27)
            Me._resultsColumn28 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776961732), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn28)
            Me._resultsColumn29 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776961747), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn29)
            Me._resultsColumn30 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776962342), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn30)
            Me._resultsColumn31 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776962357), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn31)
            Me._resultsColumn32 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776962317), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn32)
            Me._resultsColumn33 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776962329), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn33)
            Me._resultsColumn34 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776962417), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn34)
            Me._resultsColumn35 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776962384), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn35)
            Me._resultsColumn36 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776962395), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn36)
            Me._resultsColumn37 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776962474), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._resultsColumn37)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint(StringResolver.ResolveString(-1776961154), New Global.System.Data.DataColumn() {Me._keyColumn}, true))
            Me._keyColumn.AutoIncrement = true
            Me._keyColumn.AutoIncrementSeed = 1
            Me._keyColumn.AllowDBNull = false
            Me._keyColumn.Unique = true
            Me._resultsColumn03.MaxLength = 102
            Me._resultsColumn06.MaxLength = 50
            Me._resultsColumn07.MaxLength = 255
            Me._resultsColumn08.MaxLength = 50
            Me._resultsColumn09.MaxLength = 50
            Me._resultsColumn10.MaxLength = 50
            Me._resultsColumn11.MaxLength = 50
            Me._resultsColumn12.MaxLength = 50
            Me._resultsColumn13.MaxLength = 50
            Me._resultsColumn14.MaxLength = 50
            Me._resultsColumn15.MaxLength = 50
            Me._resultsColumn16.MaxLength = 50
            Me._resultsColumn17.MaxLength = 50
            Me._resultsColumn18.MaxLength = 50
            Me._resultsColumn19.MaxLength = 50
            Me._resultsColumn20.MaxLength = 50
            Me._resultsColumn21.MaxLength = 50
            Me._resultsColumn22.MaxLength = 50
            Me._resultsColumn23.MaxLength = 50
            Me._resultsColumn24.MaxLength = 50
            Me._resultsColumn25.MaxLength = 50
            Me._resultsColumn26.MaxLength = 50
            Me._resultsColumn27.MaxLength = 50
            Me._resultsColumn28.MaxLength = 50
            Me._resultsColumn29.MaxLength = 50
            Me._resultsColumn30.MaxLength = 50
            Me._resultsColumn31.MaxLength = 50
            Me._resultsColumn32.MaxLength = 50
            Me._resultsColumn33.MaxLength = 50
            Me._resultsColumn34.MaxLength = 50
            Me._resultsColumn35.MaxLength = 50
            Me._resultsColumn36.MaxLength = 50
            Me._resultsColumn37.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewResultsRow() As ResultsRow
            Return CType(Me.NewRow,ResultsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ResultsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ResultsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ResultsRowChanged(Me, New ResultsRowChangeEvent(CType(e.Row,ResultsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ResultsRowChanging(Me, New ResultsRowChangeEvent(CType(e.Row,ResultsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ResultsRowDeleted(Me, New ResultsRowChangeEvent(CType(e.Row,ResultsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ResultsRowDeleting(Me, New ResultsRowChangeEvent(CType(e.Row,ResultsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveResultsRow(ByVal row As ResultsRow)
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
            attribute2.FixedValue = StringResolver.ResolveString(-1776966472)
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
    Public NotInheritable Class UsersRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private _usersRow As UsersRow
        
        Private _action As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As UsersRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me._usersRow = row
            Me._action = action
        End Sub
        
        Public Function GetRow() As UsersRow
            Return Me._usersRow
        End Function
        
        Public Function GetAction() As Global.System.Data.DataRowAction
            Return Me._action
        End Function
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public NotInheritable Class RefUsersProgramsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private _refUsersProgramsRow As RefUsersProgramsRow
        
        Private _action As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As RefUsersProgramsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me._refUsersProgramsRow = row
            Me._action = action
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Reflection.DefaultMember("Item"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public NotInheritable Class SettingsDataTable
        Inherits Global.System.Data.TypedTableBase(Of WorkoutsRow)
        
        Private _keyColumn As Global.System.Data.DataColumn
        
        Private _textColumn1 As Global.System.Data.DataColumn
        
        Private _textColumn2 As Global.System.Data.DataColumn
        
        Private _textColumn3 As Global.System.Data.DataColumn
        
        Private _textColumn4 As Global.System.Data.DataColumn
        
        Private _textColumn5 As Global.System.Data.DataColumn
        
        Private _textColumn6 As Global.System.Data.DataColumn
        
        Private _textColumn7 As Global.System.Data.DataColumn
        
        Private _textColumn8 As Global.System.Data.DataColumn
        
        Private _textColumn9 As Global.System.Data.DataColumn
        
        Private _textColumn10 As Global.System.Data.DataColumn
        
        Private _textColumn11 As Global.System.Data.DataColumn
        
        Private _textColumn12 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = StringResolver.ResolveString(-1776970779)
            Me.BeginInit
            Me.CreateColumns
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
            Me.InitializeColumnReferences
        End Sub
        
        Public Function GetKeyColumn() As Global.System.Data.DataColumn
            Return Me._keyColumn
        End Function
        
        Public Function GetTextColumn1() As Global.System.Data.DataColumn
            Return Me._textColumn1
        End Function
        
        Public Function GetTextColumn2() As Global.System.Data.DataColumn
            Return Me._textColumn2
        End Function
        
        Public Function GetTextColumn3() As Global.System.Data.DataColumn
            Return Me._textColumn3
        End Function
        
        Public Function GetTextColumn4() As Global.System.Data.DataColumn
            Return Me._textColumn4
        End Function
        
        Public Function GetTextColumn5() As Global.System.Data.DataColumn
            Return Me._textColumn5
        End Function
        
        Public Function GetTextColumn6() As Global.System.Data.DataColumn
            Return Me._textColumn6
        End Function
        
        Public Function GetTextColumn7() As Global.System.Data.DataColumn
            Return Me._textColumn7
        End Function
        
        Public Function GetTextColumn8() As Global.System.Data.DataColumn
            Return Me._textColumn8
        End Function
        
        Public Function GetTextColumn9() As Global.System.Data.DataColumn
            Return Me._textColumn9
        End Function
        
        Public Function GetTextColumn10() As Global.System.Data.DataColumn
            Return Me._textColumn10
        End Function
        
        Public Function GetTextColumn11() As Global.System.Data.DataColumn
            Return Me._textColumn11
        End Function
        
        Public Function GetTextColumn12() As Global.System.Data.DataColumn
            Return Me._textColumn12
        End Function
        
        Public Function GetRowCount() As Integer
            Return Me.Rows.Count
        End Function
        
        Public Function GetWorkoutsRowAt(ByVal index As Integer) As WorkoutsRow
            Return CType(Me.Rows(index),WorkoutsRow)
        End Function
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WorkoutsViewRowChanging As WorkoutsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WorkoutsViewRowChanged As WorkoutsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WorkoutsViewRowDeleting As WorkoutsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event WorkoutsViewRowDeleted As WorkoutsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub AddWorkoutsRow(ByVal row As WorkoutsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function AddNewWorkoutsRow(ByVal text1 As String, ByVal text2 As String, ByVal text3 As String, ByVal text4 As String, ByVal text5 As String, ByVal text6 As String, ByVal text7 As String, ByVal text8 As String, ByVal text9 As String, ByVal text10 As String, ByVal text11 As String, ByVal text12 As String) As WorkoutsRow
            Dim rowWorkoutsRow As WorkoutsRow = CType(Me.NewRow,WorkoutsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, text1, text2, text3, text4, text5, text6, text7, text8, text9, text10, text11, text12}
            rowWorkoutsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowWorkoutsRow)
            Return rowWorkoutsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByWorkoutsID(ByVal key As Integer) As WorkoutsRow
            Return CType(Me.Rows.Find(New Object() {key}),WorkoutsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SettingsDataTable = CType(MyBase.Clone,SettingsDataTable)
            cln.InitializeColumnReferences
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SettingsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitializeColumnReferences()
            Me._keyColumn = MyBase.Columns(StringResolver.ResolveString(-1776961201))
            Me._textColumn1 = MyBase.Columns(StringResolver.ResolveString(-1776970862))
            Me._textColumn2 = MyBase.Columns(StringResolver.ResolveString(-1776970876))
            Me._textColumn3 = MyBase.Columns(StringResolver.ResolveString(-1776970826))
            Me._textColumn4 = MyBase.Columns(StringResolver.ResolveString(-1776970917))
            Me._textColumn5 = MyBase.Columns(StringResolver.ResolveString(-1776965866))
            Me._textColumn6 = MyBase.Columns(StringResolver.ResolveString(-1776965841))
            Me._textColumn7 = MyBase.Columns(StringResolver.ResolveString(-1776966445))
            Me._textColumn8 = MyBase.Columns(StringResolver.ResolveString(-1776966462))
            Me._textColumn9 = MyBase.Columns(StringResolver.ResolveString(-1776966414))
            Me._textColumn10 = MyBase.Columns(StringResolver.ResolveString(-1776966426))
            Me._textColumn11 = MyBase.Columns(StringResolver.ResolveString(-1776970934))
            Me._textColumn12 = MyBase.Columns(StringResolver.ResolveString(-1776966506))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub CreateColumns()
            Me._keyColumn = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776961201), GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._keyColumn)
            Me._textColumn1 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776970862), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._textColumn1)
            Me._textColumn2 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776970876), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._textColumn2)
            Me._textColumn3 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776970826), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._textColumn3)
            Me._textColumn4 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776970917), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._textColumn4)
            Me._textColumn5 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776965866), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._textColumn5)
            Me._textColumn6 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776965841), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._textColumn6)
            Me._textColumn7 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776966445), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._textColumn7)
            Me._textColumn8 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776966462), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._textColumn8)
            Me._textColumn9 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776966414), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._textColumn9)
            Me._textColumn10 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776966426), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._textColumn10)
            Me._textColumn11 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776970934), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._textColumn11)
            Me._textColumn12 = New Global.System.Data.DataColumn(StringResolver.ResolveString(-1776966506), GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me._textColumn12)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint(StringResolver.ResolveString(-1776961154), New Global.System.Data.DataColumn() {Me._keyColumn}, true))
            Me._keyColumn.AutoIncrement = true
            Me._keyColumn.AutoIncrementSeed = 1
            Me._keyColumn.AllowDBNull = false
            Me._keyColumn.Unique = true
            Me._textColumn1.MaxLength = 50
            Me._textColumn2.MaxLength = 50
            Me._textColumn3.MaxLength = 50
            Me._textColumn4.MaxLength = 50
            Me._textColumn5.MaxLength = 255
            Me._textColumn6.MaxLength = 50
            Me._textColumn7.MaxLength = 50
            Me._textColumn8.MaxLength = 50
            Me._textColumn9.MaxLength = 50
            Me._textColumn10.MaxLength = 50
            Me._textColumn12.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewWorkoutsRow() As WorkoutsRow
            Return CType(Me.NewRow,WorkoutsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WorkoutsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WorkoutsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent WorkoutsViewRowChanged(Me, New WorkoutsRowChangeEvent(CType(e.Row,WorkoutsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent WorkoutsViewRowChanging(Me, New WorkoutsRowChangeEvent(CType(e.Row,WorkoutsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent WorkoutsViewRowDeleted(Me, New WorkoutsRowChangeEvent(CType(e.Row,WorkoutsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent WorkoutsViewRowDeleting(Me, New WorkoutsRowChangeEvent(CType(e.Row,WorkoutsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveWorkoutsRow(ByVal row As WorkoutsRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
