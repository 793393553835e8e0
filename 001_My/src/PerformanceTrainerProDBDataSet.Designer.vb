Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("PerformanceTrainerProDBDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public NotInheritable Class PerformanceTrainerProDBDataSet
    Inherits Global.System.Data.DataSet
    
    Private _dataResultsTable As DataResultsDataTable
    
    Private _reportsTable As RefUsersProgramsDataTable
    
    Private _exercisesTable As ReportsDataTable
    
    Private _sessionsTable As ResultsDataTable
    
    Private _resultsDetailsTable As ResultsDetailsDataTable
    
    Private _usersTable As UsersDataTable
    
    Private _settingsTable As SettingsDataTable
    
    Private _dataResultsRelation As Global.System.Data.DataRelation
    
    Private _reportsRelation As Global.System.Data.DataRelation
    
    Private _usersReportsRelation As Global.System.Data.DataRelation
    
    Private _sessionsUsersRelation As Global.System.Data.DataRelation
    
    Private _resultsSettingsRelation As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitializeTableLayout
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.OnTablesCollectionChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitializeTables(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.OnTablesCollectionChanged
            AddHandler Me.GetTableCollection().CollectionChanged, schemaChangedHandler1
            AddHandler Me.GetRelationCollection().CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue(StringResolver.ResolveString(-1776971829), GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables(StringResolver.ResolveString(-1776960423))) Is Nothing) Then
                Me.Tables.Add(New DataResultsDataTable(ds.Tables(StringResolver.ResolveString(-1776960423))))
            End If
            If (Not (ds.Tables(StringResolver.ResolveString(-1776961148))) Is Nothing) Then
                Me.Tables.Add(New RefUsersProgramsDataTable(ds.Tables(StringResolver.ResolveString(-1776961148))))
            End If
            If (Not (ds.Tables(StringResolver.ResolveString(-1776961930))) Is Nothing) Then
                Me.Tables.Add(New ReportsDataTable(ds.Tables(StringResolver.ResolveString(-1776961930))))
            End If
            If (Not (ds.Tables(StringResolver.ResolveString(-1776965726))) Is Nothing) Then
                Me.Tables.Add(New ResultsDataTable(ds.Tables(StringResolver.ResolveString(-1776965726))))
            End If
            If (Not (ds.Tables(StringResolver.ResolveString(-1776969140))) Is Nothing) Then
                Me.Tables.Add(New ResultsDetailsDataTable(ds.Tables(StringResolver.ResolveString(-1776969140))))
            End If
            If (Not (ds.Tables(StringResolver.ResolveString(-1776969708))) Is Nothing) Then
                Me.Tables.Add(New UsersDataTable(ds.Tables(StringResolver.ResolveString(-1776969708))))
            End If
            If (Not (ds.Tables(StringResolver.ResolveString(-1776970779))) Is Nothing) Then
                Me.Tables.Add(New SettingsDataTable(ds.Tables(StringResolver.ResolveString(-1776970779))))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitializeTables
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.OnTablesCollectionChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.GetRelationCollection().CollectionChanged, schemaChangedHandler
    End Sub
    
    Public Function GetDataResultsTable() As DataResultsDataTable
        Return Me._dataResultsTable
    End Function
    
    Public Function GetReportsTable() As RefUsersProgramsDataTable
        Return Me._reportsTable
    End Function
    
    Public Function GetExercisesTable() As ReportsDataTable
        Return Me._exercisesTable
    End Function
    
    Public Function GetSessionsTable() As ResultsDataTable
        Return Me._sessionsTable
    End Function
    
    Public Function GetResultsDetailsTable() As ResultsDetailsDataTable
        Return Me._resultsDetailsTable
    End Function
    
    Public Function GetUsersTable() As UsersDataTable
        Return Me._usersTable
    End Function
    
    Public Function GetSettingsTable() As SettingsDataTable
        Return Me._settingsTable
    End Function
    
    Public Delegate Sub UsersRowChangeEventHandler(ByVal sender As Object, ByVal e As UsersRowChangeEvent)
    
    Public Delegate Sub ResultsRowChangeEventHandler(ByVal sender As Object, ByVal e As ResultsRowChangeEvent)
    
    Public Delegate Sub WorkoutsRowChangeEventHandler(ByVal sender As Object, ByVal e As WorkoutsRowChangeEvent)
    
    Public Delegate Sub StagesRowChangeEventHandler(ByVal sender As Object, ByVal e As StagesRowChangeEvent)
    
    Public Delegate Sub RefUsersProgramsRowChangeEventHandler(ByVal sender As Object, ByVal e As RefUsersProgramsRowChangeEvent)
    
    Public Delegate Sub ReportsRowChangeEventHandler(ByVal sender As Object, ByVal e As ReportsRowChangeEvent)
    
    Public Delegate Sub DataResultsRowChangeEventHandler(ByVal sender As Object, ByVal e As DataResultsRowChangeEventArgs)
    
    '''<summary>Adds a column to the table (create) or finds it by name, for the tables whose columns are bound by name.</summary>
    Private Shared Function BindColumn(ByVal table As Global.System.Data.DataTable, ByVal name As String, ByVal type As Global.System.Type, ByVal create As Boolean) As Global.System.Data.DataColumn
        If create Then Return table.Columns.Add(name, type)
        Return table.Columns(name)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    Public Function GetTableCollection() As Global.System.Data.DataTableCollection
        Return Me.Tables
    End Function
    
    Public Function GetRelationCollection() As Global.System.Data.DataRelationCollection
        Return Me.Relations
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitializeTableLayout
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As PerformanceTrainerProDBDataSet = CType(MyBase.Clone,PerformanceTrainerProDBDataSet)
        cln.InitializeTables
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables(StringResolver.ResolveString(-1776960423))) Is Nothing) Then
                Me.Tables.Add(New DataResultsDataTable(ds.Tables(StringResolver.ResolveString(-1776960423))))
            End If
            If (Not (ds.Tables(StringResolver.ResolveString(-1776961148))) Is Nothing) Then
                Me.Tables.Add(New RefUsersProgramsDataTable(ds.Tables(StringResolver.ResolveString(-1776961148))))
            End If
            If (Not (ds.Tables(StringResolver.ResolveString(-1776961930))) Is Nothing) Then
                Me.Tables.Add(New ReportsDataTable(ds.Tables(StringResolver.ResolveString(-1776961930))))
            End If
            If (Not (ds.Tables(StringResolver.ResolveString(-1776965726))) Is Nothing) Then
                Me.Tables.Add(New ResultsDataTable(ds.Tables(StringResolver.ResolveString(-1776965726))))
            End If
            If (Not (ds.Tables(StringResolver.ResolveString(-1776969140))) Is Nothing) Then
                Me.Tables.Add(New ResultsDetailsDataTable(ds.Tables(StringResolver.ResolveString(-1776969140))))
            End If
            If (Not (ds.Tables(StringResolver.ResolveString(-1776969708))) Is Nothing) Then
                Me.Tables.Add(New UsersDataTable(ds.Tables(StringResolver.ResolveString(-1776969708))))
            End If
            If (Not (ds.Tables(StringResolver.ResolveString(-1776970779))) Is Nothing) Then
                Me.Tables.Add(New SettingsDataTable(ds.Tables(StringResolver.ResolveString(-1776970779))))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitializeTables
        Else
            Me.ReadXml(reader)
            Me.InitializeTables
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitializeTables()
        Me.InitializeTables(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitializeTables(ByVal initTable As Boolean)
        Me._dataResultsTable = CType(MyBase.Tables(StringResolver.ResolveString(-1776960423)),DataResultsDataTable)
        If (initTable = true) Then
            If (Not (Me._dataResultsTable) Is Nothing) Then
                Me._dataResultsTable.InitVars
            End If
        End If
        Me._reportsTable = CType(MyBase.Tables(StringResolver.ResolveString(-1776961148)),RefUsersProgramsDataTable)
        If (initTable = true) Then
            If (Not (Me._reportsTable) Is Nothing) Then
                Me._reportsTable.InitVars
            End If
        End If
        Me._exercisesTable = CType(MyBase.Tables(StringResolver.ResolveString(-1776961930)),ReportsDataTable)
        If (initTable = true) Then
            If (Not (Me._exercisesTable) Is Nothing) Then
                Me._exercisesTable.InitVars
            End If
        End If
        Me._sessionsTable = CType(MyBase.Tables(StringResolver.ResolveString(-1776965726)),ResultsDataTable)
        If (initTable = true) Then
            If (Not (Me._sessionsTable) Is Nothing) Then
                Me._sessionsTable.InitResultsColumns
            End If
        End If
        Me._resultsDetailsTable = CType(MyBase.Tables(StringResolver.ResolveString(-1776969140)),ResultsDetailsDataTable)
        If (initTable = true) Then
            If (Not (Me._resultsDetailsTable) Is Nothing) Then
                Me._resultsDetailsTable.InitVars
            End If
        End If
        Me._usersTable = CType(MyBase.Tables(StringResolver.ResolveString(-1776969708)),UsersDataTable)
        If (initTable = true) Then
            If (Not (Me._usersTable) Is Nothing) Then
                Me._usersTable.InitUsersColumns
            End If
        End If
        Me._settingsTable = CType(MyBase.Tables(StringResolver.ResolveString(-1776970779)),SettingsDataTable)
        If (initTable = true) Then
            If (Not (Me._settingsTable) Is Nothing) Then
                Me._settingsTable.InitializeColumnReferences
            End If
        End If
        Me._dataResultsRelation = Me.GetRelationCollection().Item(StringResolver.ResolveString(-1776961123))
        Me._reportsRelation = Me.GetRelationCollection().Item(StringResolver.ResolveString(-1776961875))
        Me._usersReportsRelation = Me.GetRelationCollection().Item(StringResolver.ResolveString(-1776961974))
        Me._sessionsUsersRelation = Me.GetRelationCollection().Item(StringResolver.ResolveString(-1776969125))
        Me._resultsSettingsRelation = Me.GetRelationCollection().Item(StringResolver.ResolveString(-1776969631))
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitializeTableLayout()
        Me.DataSetName = StringResolver.ResolveString(-1776971781)
        Me.Prefix = String.Empty
        Me.Namespace = StringResolver.ResolveString(-1776971874)
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me._dataResultsTable = New DataResultsDataTable
        MyBase.Tables.Add(Me._dataResultsTable)
        Me._reportsTable = New RefUsersProgramsDataTable
        MyBase.Tables.Add(Me._reportsTable)
        Me._exercisesTable = New ReportsDataTable
        MyBase.Tables.Add(Me._exercisesTable)
        Me._sessionsTable = New ResultsDataTable
        MyBase.Tables.Add(Me._sessionsTable)
        Me._resultsDetailsTable = New ResultsDetailsDataTable
        MyBase.Tables.Add(Me._resultsDetailsTable)
        Me._usersTable = New UsersDataTable
        MyBase.Tables.Add(Me._usersTable)
        Me._settingsTable = New SettingsDataTable
        MyBase.Tables.Add(Me._settingsTable)
        Dim fkc As Global.System.Data.ForeignKeyConstraint = New Global.System.Data.ForeignKeyConstraint(StringResolver.ResolveString(-1776961123), New Global.System.Data.DataColumn() {Me._sessionsTable.ResultsColumn02()}, New Global.System.Data.DataColumn() {Me._dataResultsTable.DataResultsIDColumn})
        Me._dataResultsTable.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.None
        fkc = New Global.System.Data.ForeignKeyConstraint(StringResolver.ResolveString(-1776961875), New Global.System.Data.DataColumn() {Me._settingsTable.GetKeyColumn()}, New Global.System.Data.DataColumn() {Me._reportsTable.WorkoutsIDColumn})
        Me._reportsTable.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.None
        fkc = New Global.System.Data.ForeignKeyConstraint(StringResolver.ResolveString(-1776961974), New Global.System.Data.DataColumn() {Me._usersTable.GetColumn01()}, New Global.System.Data.DataColumn() {Me._reportsTable.UsersIDColumn})
        Me._reportsTable.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.None
        fkc = New Global.System.Data.ForeignKeyConstraint(StringResolver.ResolveString(-1776969125), New Global.System.Data.DataColumn() {Me._usersTable.GetColumn01()}, New Global.System.Data.DataColumn() {Me._sessionsTable.ResultsColumn01()})
        Me._sessionsTable.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.None
        fkc = New Global.System.Data.ForeignKeyConstraint(StringResolver.ResolveString(-1776969631), New Global.System.Data.DataColumn() {Me._settingsTable.GetKeyColumn()}, New Global.System.Data.DataColumn() {Me._resultsDetailsTable.WorkoutIdColumn()})
        Me._resultsDetailsTable.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.None
        Me._dataResultsRelation = New Global.System.Data.DataRelation(StringResolver.ResolveString(-1776961123), New Global.System.Data.DataColumn() {Me._sessionsTable.ResultsColumn02()}, New Global.System.Data.DataColumn() {Me._dataResultsTable.DataResultsIDColumn}, false)
        Me.GetRelationCollection().Add(Me._dataResultsRelation)
        Me._reportsRelation = New Global.System.Data.DataRelation(StringResolver.ResolveString(-1776961875), New Global.System.Data.DataColumn() {Me._settingsTable.GetKeyColumn()}, New Global.System.Data.DataColumn() {Me._reportsTable.WorkoutsIDColumn}, false)
        Me.GetRelationCollection().Add(Me._reportsRelation)
        Me._usersReportsRelation = New Global.System.Data.DataRelation(StringResolver.ResolveString(-1776961974), New Global.System.Data.DataColumn() {Me._usersTable.GetColumn01()}, New Global.System.Data.DataColumn() {Me._reportsTable.UsersIDColumn}, false)
        Me.GetRelationCollection().Add(Me._usersReportsRelation)
        Me._sessionsUsersRelation = New Global.System.Data.DataRelation(StringResolver.ResolveString(-1776969125), New Global.System.Data.DataColumn() {Me._usersTable.GetColumn01()}, New Global.System.Data.DataColumn() {Me._sessionsTable.ResultsColumn01()}, false)
        Me.GetRelationCollection().Add(Me._sessionsUsersRelation)
        Me._resultsSettingsRelation = New Global.System.Data.DataRelation(StringResolver.ResolveString(-1776969631), New Global.System.Data.DataColumn() {Me._settingsTable.GetKeyColumn()}, New Global.System.Data.DataColumn() {Me._resultsDetailsTable.WorkoutIdColumn()}, false)
        Me.GetRelationCollection().Add(Me._resultsSettingsRelation)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeUsersRows() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSettingsRows() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeExercisesRows() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSessionsRows() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeReportsRows() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeResultsDetailsRows() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeDataResultsRows() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub OnTablesCollectionChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitializeTables
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As PerformanceTrainerProDBDataSet = New PerformanceTrainerProDBDataSet
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public NotInheritable Class DataResultsDataTable
        Inherits Global.System.Data.TypedTableBase(Of DataResultsRow)
        
        Public Property DataResultsIDColumn As Global.System.Data.DataColumn
        
        Public Property LoggedInUserIDColumn As Global.System.Data.DataColumn
        
        Public Property TimeColumn As Global.System.Data.DataColumn
        
        Public Property SpeedColumn As Global.System.Data.DataColumn
        
        Public Property METsColumn As Global.System.Data.DataColumn
        
        Public Property VertDistColumn As Global.System.Data.DataColumn
        
        Public Property WorkColumn As Global.System.Data.DataColumn
        
        Public Property ElevationColumn As Global.System.Data.DataColumn
        
        Public Property DistanceColumn As Global.System.Data.DataColumn
        
        Public Property PaceColumn As Global.System.Data.DataColumn
        
        Public Property WorkPerHourColumn As Global.System.Data.DataColumn
        
        Public Property HeartRateColumn As Global.System.Data.DataColumn
        
        Public Property DumbKeyColumn As Global.System.Data.DataColumn
        
        Private _rowChangingHandler As DataResultsRowChangeEventHandler
        
        Private _rowChangedHandler As DataResultsRowChangeEventHandler
        
        Private _rowDeletingHandler As DataResultsRowChangeEventHandler
        
        Private _rowDeletedHandler As DataResultsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = StringResolver.ResolveString(-1776960423)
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
            Dim cln As DataResultsDataTable = CType(MyBase.Clone,DataResultsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DataResultsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DataResultsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DataResultsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me._rowChangedHandler) Is Nothing) Then
                Me._rowChangedHandler.Invoke(Me, New DataResultsRowChangeEventArgs(CType(e.Row,DataResultsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me._rowChangingHandler) Is Nothing) Then
                Me._rowChangingHandler.Invoke(Me, New DataResultsRowChangeEventArgs(CType(e.Row,DataResultsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me._rowDeletedHandler) Is Nothing) Then
                Me._rowDeletedHandler.Invoke(Me, New DataResultsRowChangeEventArgs(CType(e.Row,DataResultsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me._rowDeletingHandler) Is Nothing) Then
                Me._rowDeletingHandler.Invoke(Me, New DataResultsRowChangeEventArgs(CType(e.Row,DataResultsRow), e.Action))
            End If
        End Sub
        
        Friend Sub InitVars()
            Me.BindColumns(false)
        End Sub
        
        Private Sub InitClass()
            Me.BindColumns(true)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint(New Global.System.Data.DataColumn() {Me.DumbKeyColumn}, true))
            Me.DumbKeyColumn.AutoIncrement = true
            Me.DumbKeyColumn.AutoIncrementSeed = 1
            Me.DumbKeyColumn.AllowDBNull = false
        End Sub
        
        '''<summary>Creates the columns (create) or finds them by name. The reading order column is named by the id the views sort by.</summary>
        Private Sub BindColumns(ByVal create As Boolean)
            Me.DataResultsIDColumn = BindColumn(Me, "DataResultsID", GetType(Integer), create)
            Me.LoggedInUserIDColumn = BindColumn(Me, "LoggedInUserID", GetType(Integer), create)
            Me.TimeColumn = BindColumn(Me, "Time", GetType(Double), create)
            Me.SpeedColumn = BindColumn(Me, "Speed", GetType(Double), create)
            Me.METsColumn = BindColumn(Me, "METs", GetType(Double), create)
            Me.VertDistColumn = BindColumn(Me, "VertDist", GetType(Double), create)
            Me.WorkColumn = BindColumn(Me, "Work", GetType(Double), create)
            Me.ElevationColumn = BindColumn(Me, "Elevation", GetType(Double), create)
            Me.DistanceColumn = BindColumn(Me, "Distance", GetType(Double), create)
            Me.PaceColumn = BindColumn(Me, "Pace", GetType(Double), create)
            Me.WorkPerHourColumn = BindColumn(Me, "WorkPerHour", GetType(Double), create)
            Me.HeartRateColumn = BindColumn(Me, "HeartRate", GetType(Integer), create)
            Me.DumbKeyColumn = BindColumn(Me, StringResolver.ResolveString(-1776960414), GetType(Integer), create)
        End Sub
        
        Public Function NewDataResultsRow() As DataResultsRow
            Return CType(Me.NewRow,DataResultsRow)
        End Function
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public NotInheritable Class ReportsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private _reportsRow As ReportsRow
        
        Private _action As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As ReportsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me._reportsRow = row
            Me._action = action
        End Sub
        
        Public Function GetReportsRow() As ReportsRow
            Return Me._reportsRow
        End Function
        
        Public Function GetAction() As Global.System.Data.DataRowAction
            Return Me._action
        End Function
        
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public NotInheritable Class DataResultsRowChangeEventArgs
        Inherits Global.System.EventArgs
        
        Private _dataResultsRow As DataResultsRow
        
        Private _action As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As DataResultsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me._dataResultsRow = row
            Me._action = action
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public NotInheritable Class UsersDataTable
        Inherits Global.System.Data.TypedTableBase(Of UsersRow)
        
        Private _column01 As Global.System.Data.DataColumn
        
        Private _column02 As Global.System.Data.DataColumn
        
        Private _column03 As Global.System.Data.DataColumn
        
        Private _column04 As Global.System.Data.DataColumn
        
        Private _column05 As Global.System.Data.DataColumn
        
        Private _column06 As Global.System.Data.DataColumn
        
        Private _column07 As Global.System.Data.DataColumn
        
        Private _column08 As Global.System.Data.DataColumn
        
        Private _column09 As Global.System.Data.DataColumn
        
        Private _column10 As Global.System.Data.DataColumn
        
        Private _column11 As Global.System.Data.DataColumn
        
        Private _column12 As Global.System.Data.DataColumn
        
        Private _column13 As Global.System.Data.DataColumn
        
        Private _column14 As Global.System.Data.DataColumn
        
        Private _column15 As Global.System.Data.DataColumn
        
        Private _column16 As Global.System.Data.DataColumn
        
        Private _column17 As Global.System.Data.DataColumn
        
        Private _column18 As Global.System.Data.DataColumn
        
        Private _column19 As Global.System.Data.DataColumn
        
        Private _column20 As Global.System.Data.DataColumn
        
        Private _column21 As Global.System.Data.DataColumn
        
        Private _column22 As Global.System.Data.DataColumn
        
        Private _rowChangedHandler As UsersRowChangeEventHandler
        
        Private _rowChangedHandler2 As UsersRowChangeEventHandler
        
        Private _rowDeletedHandler As UsersRowChangeEventHandler
        
        Private _rowDeletedHandler2 As UsersRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = StringResolver.ResolveString(-1776969708)
            Me.BeginInit
            Me.BuildUsersColumns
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
            Me.InitUsersColumns
        End Sub
        
        Public Function GetColumn01() As Global.System.Data.DataColumn
            Return Me._column01
        End Function
        
        Public Function GetColumn02() As Global.System.Data.DataColumn
            Return Me._column02
        End Function
        
        Public Function GetColumn03() As Global.System.Data.DataColumn
            Return Me._column03
        End Function
        
        Public Function GetColumn04() As Global.System.Data.DataColumn
            Return Me._column04
        End Function
        
        Public Function GetColumn05() As Global.System.Data.DataColumn
            Return Me._column05
        End Function
        
        Public Function GetColumn06() As Global.System.Data.DataColumn
            Return Me._column06
        End Function
        
        Public Function GetColumn07() As Global.System.Data.DataColumn
            Return Me._column07
        End Function
        
        Public Function GetColumn08() As Global.System.Data.DataColumn
            Return Me._column08
        End Function
        
        Public Function GetColumn09() As Global.System.Data.DataColumn
            Return Me._column09
        End Function
        
        Public Function GetColumn10() As Global.System.Data.DataColumn
            Return Me._column10
        End Function
        
        Public Function GetColumn11() As Global.System.Data.DataColumn
            Return Me._column11
        End Function
        
        Public Function GetColumn12() As Global.System.Data.DataColumn
            Return Me._column12
        End Function
        
        Public Function GetColumn13() As Global.System.Data.DataColumn
            Return Me._column13
        End Function
        
        Public Function GetColumn14() As Global.System.Data.DataColumn
            Return Me._column14
        End Function
        
        Public Function GetColumn15() As Global.System.Data.DataColumn
            Return Me._column15
        End Function
        
        Public Function GetColumn16() As Global.System.Data.DataColumn
            Return Me._column16
        End Function
        
        Public Function GetColumn17() As Global.System.Data.DataColumn
            Return Me._column17
        End Function
        
        Public Function GetColumn18() As Global.System.Data.DataColumn
            Return Me._column18
        End Function
        
        Public Function GetColumn19() As Global.System.Data.DataColumn
            Return Me._column19
        End Function
        
        Public Function GetColumn20() As Global.System.Data.DataColumn
            Return Me._column20
        End Function
        
        Public Function GetColumn21() As Global.System.Data.DataColumn
            Return Me._column21
        End Function
        
        Public Function GetColumn22() As Global.System.Data.DataColumn
            Return Me._column22
        End Function
        
        Public Function GetRowCount() As Integer
            Return Me.Rows.Count
        End Function
        
        Public Function GetUsersRow(ByVal index As Integer) As UsersRow
            Return CType(Me.Rows(index),UsersRow)
        End Function
        
        Public Sub AddUsersRowChangedHandler(ByVal handler As UsersRowChangeEventHandler)
            Dim current As UsersRowChangeEventHandler = Me._rowChangedHandler
            Dim original As UsersRowChangeEventHandler
            Do
                original = current
                Dim combined As UsersRowChangeEventHandler = CType(Global.System.Delegate.Combine(original, handler),UsersRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of UsersRowChangeEventHandler)(Me._rowChangedHandler, combined, original)
            Loop While (current IsNot original)
        End Sub
        
        Public Sub RemoveUsersRowChangedHandler(ByVal handler As UsersRowChangeEventHandler)
            Dim current As UsersRowChangeEventHandler = Me._rowChangedHandler
            Dim original As UsersRowChangeEventHandler
            Do
                original = current
                Dim remaining As UsersRowChangeEventHandler = CType(Global.System.Delegate.Remove(original, handler),UsersRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of UsersRowChangeEventHandler)(Me._rowChangedHandler, remaining, original)
            Loop While (current IsNot original)
        End Sub
        
        Public Sub AddUsersRowChangingHandler(ByVal handler As UsersRowChangeEventHandler)
            Dim current As UsersRowChangeEventHandler = Me._rowChangedHandler2
            Dim original As UsersRowChangeEventHandler
            Do
                original = current
                Dim combined As UsersRowChangeEventHandler = CType(Global.System.Delegate.Combine(original, handler),UsersRowChangeEventHandler)
                current = Global.System.Threading.Interlocked.CompareExchange(Of UsersRowChangeEventHandler)(Me._rowChangedHandler2, combined, original)
            Loop While (current IsNot original)
        End Sub
        
    End Class
    
End Class
