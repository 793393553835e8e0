Option Strict Off
Option Explicit On

Partial Public NotInheritable Class PerformanceTrainerProDBDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class UsersRow
        Inherits Global.System.Data.DataRow
        
        Private _usersColumns As UsersDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._usersColumns = CType(Me.Table,UsersDataTable)
        End Sub
        
        Public Property UsersID() As Integer
            Get
                Return CType(Me(Me._usersColumns.GetColumn01()),Integer)
            End Get
            Set
                Me(Me._usersColumns.GetColumn01()) = value
            End Set
        End Property
        
        Public Property IdentificationNumber() As String
            Get
                Return CType(Me(Me._usersColumns.GetColumn02()),String)
            End Get
            Set
                Me(Me._usersColumns.GetColumn02()) = value
            End Set
        End Property
        
        Public Property LastName() As String
            Get
                Return CType(Me(Me._usersColumns.GetColumn03()),String)
            End Get
            Set
                Me(Me._usersColumns.GetColumn03()) = value
            End Set
        End Property
        
        Public Property FirstName() As String
            Get
                Return CType(Me(Me._usersColumns.GetColumn04()),String)
            End Get
            Set
                Me(Me._usersColumns.GetColumn04()) = value
            End Set
        End Property
        
        Public Property UserId() As String
            Get
                Return CType(Me(Me._usersColumns.GetColumn05()),String)
            End Get
            Set
                Me(Me._usersColumns.GetColumn05()) = value
            End Set
        End Property
        
        Public Property Password() As String
            Get
                Return CType(Me(Me._usersColumns.GetColumn06()),String)
            End Get
            Set
                Me(Me._usersColumns.GetColumn06()) = value
            End Set
        End Property
        
        Public Property Weight() As Integer
            Get
                Return CType(Me(Me._usersColumns.GetColumn07()),Integer)
            End Get
            Set
                Me(Me._usersColumns.GetColumn07()) = value
            End Set
        End Property
        
        Public Property Height() As Double
            Get
                Return CType(Me(Me._usersColumns.GetColumn08()),Double)
            End Get
            Set
                Me(Me._usersColumns.GetColumn08()) = value
            End Set
        End Property
        
        Public Property DateofBirth() As String
            Get
                Return CType(Me(Me._usersColumns.GetColumn09()),String)
            End Get
            Set
                Me(Me._usersColumns.GetColumn09()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sex() As String
            Get
                Try 
                    Return CType(Me(Me._usersColumns.GetColumn10()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776969933), e)
                End Try
            End Get
            Set
                Me(Me._usersColumns.GetColumn10()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DateCreated() As String
            Get
                Try 
                    Return CType(Me(Me._usersColumns.GetColumn11()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776970498), e)
                End Try
            End Get
            Set
                Me(Me._usersColumns.GetColumn11()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LastLoggedIn() As String
            Get
                Try 
                    Return CType(Me(Me._usersColumns.GetColumn12()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776970571), e)
                End Try
            End Get
            Set
                Me(Me._usersColumns.GetColumn12()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Street() As String
            Get
                Try 
                    Return CType(Me(Me._usersColumns.GetColumn13()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776970645), e)
                End Try
            End Get
            Set
                Me(Me._usersColumns.GetColumn13()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZipCode() As String
            Get
                Try 
                    Return CType(Me(Me._usersColumns.GetColumn14()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776970709), e)
                End Try
            End Get
            Set
                Me(Me._usersColumns.GetColumn14()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property City() As String
            Get
                Try 
                    Return CType(Me(Me._usersColumns.GetColumn15()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776970262), e)
                End Try
            End Get
            Set
                Me(Me._usersColumns.GetColumn15()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property State() As String
            Get
                Try 
                    Return CType(Me(Me._usersColumns.GetColumn16()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776970328), e)
                End Try
            End Get
            Set
                Me(Me._usersColumns.GetColumn16()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Country() As String
            Get
                Try 
                    Return CType(Me(Me._usersColumns.GetColumn17()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776970391), e)
                End Try
            End Get
            Set
                Me(Me._usersColumns.GetColumn17()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PhoneNum() As String
            Get
                Try 
                    Return CType(Me(Me._usersColumns.GetColumn18()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776970456), e)
                End Try
            End Get
            Set
                Me(Me._usersColumns.GetColumn18()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FaxNum() As String
            Get
                Try 
                    Return CType(Me(Me._usersColumns.GetColumn19()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776971030), e)
                End Try
            End Get
            Set
                Me(Me._usersColumns.GetColumn19()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MobileNum() As String
            Get
                Try 
                    Return CType(Me(Me._usersColumns.GetColumn20()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776971094), e)
                End Try
            End Get
            Set
                Me(Me._usersColumns.GetColumn20()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EmailAddr() As String
            Get
                Try 
                    Return CType(Me(Me._usersColumns.GetColumn21()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776971153), e)
                End Try
            End Get
            Set
                Me(Me._usersColumns.GetColumn21()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OtherInfo() As String
            Get
                Try 
                    Return CType(Me(Me._usersColumns.GetColumn22()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776971232), e)
                End Try
            End Get
            Set
                Me(Me._usersColumns.GetColumn22()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsIdentificationNumberNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn02())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetIdentificationNumberNull()
            Me(Me._usersColumns.GetColumn02()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLastNameNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn03())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLastNameNull()
            Me(Me._usersColumns.GetColumn03()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsFirstNameNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn04())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetFirstNameNull()
            Me(Me._usersColumns.GetColumn04()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUserIdNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn05())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUserIdNull()
            Me(Me._usersColumns.GetColumn05()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPasswordNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn06())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPasswordNull()
            Me(Me._usersColumns.GetColumn06()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsWeightNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn07())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetWeightNull()
            Me(Me._usersColumns.GetColumn07()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHeightNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn08())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHeightNull()
            Me(Me._usersColumns.GetColumn08()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDateofBirthNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn09())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDateofBirthNull()
            Me(Me._usersColumns.GetColumn09()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSexNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn10())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSexNull()
            Me(Me._usersColumns.GetColumn10()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDateCreatedNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn11())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDateCreatedNull()
            Me(Me._usersColumns.GetColumn11()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLastLoggedInNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn12())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLastLoggedInNull()
            Me(Me._usersColumns.GetColumn12()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsStreetNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn13())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetStreetNull()
            Me(Me._usersColumns.GetColumn13()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsZipCodeNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn14())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetZipCodeNull()
            Me(Me._usersColumns.GetColumn14()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn15())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCityNull()
            Me(Me._usersColumns.GetColumn15()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn16())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetStateNull()
            Me(Me._usersColumns.GetColumn16()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCountryNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn17())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCountryNull()
            Me(Me._usersColumns.GetColumn17()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPhoneNumNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn18())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPhoneNumNull()
            Me(Me._usersColumns.GetColumn18()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsFaxNumNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn19())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetFaxNumNull()
            Me(Me._usersColumns.GetColumn19()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMobileNumNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn20())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMobileNumNull()
            Me(Me._usersColumns.GetColumn20()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEmailAddrNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn21())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEmailAddrNull()
            Me(Me._usersColumns.GetColumn21()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOtherInfoNull() As Boolean
            Return Me.IsNull(Me._usersColumns.GetColumn22())
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOtherInfoNull()
            Me(Me._usersColumns.GetColumn22()) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function GetResultsRows() As ResultsRow()
            If (Me.Table.ChildRelations(StringResolver.ResolveString(-1776969125)) Is Nothing) Then
                Return New ResultsRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations(StringResolver.ResolveString(-1776969125))),ResultsRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function GetRefUsersProgramsRows() As RefUsersProgramsRow()
            If (Me.Table.ChildRelations(StringResolver.ResolveString(-1776961974)) Is Nothing) Then
                Return New RefUsersProgramsRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations(StringResolver.ResolveString(-1776961974))),RefUsersProgramsRow())
            End If
        End Function
    End Class
    
    Partial Public Class WorkoutsRow
        Inherits Global.System.Data.DataRow
        
        Private _workoutsColumns As SettingsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me._workoutsColumns = CType(Me.Table,SettingsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WorkoutsID() As Integer
            Get
                Return CType(Me(Me._workoutsColumns.GetKeyColumn()),Integer)
            End Get
            Set
                Me(Me._workoutsColumns.GetKeyColumn()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WorkoutName() As String
            Get
                Try 
                    Return CType(Me(Me._workoutsColumns.GetTextColumn1()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776970911), e)
                End Try
            End Get
            Set
                Me(Me._workoutsColumns.GetTextColumn1()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ProgramType() As String
            Get
                Try 
                    Return CType(Me(Me._workoutsColumns.GetTextColumn2()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776971559), e)
                End Try
            End Get
            Set
                Me(Me._workoutsColumns.GetTextColumn2()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CreationDate() As String
            Get
                Try 
                    Return CType(Me(Me._workoutsColumns.GetTextColumn3()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776971631), e)
                End Try
            End Get
            Set
                Me(Me._workoutsColumns.GetTextColumn3()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ModifyDate() As String
            Get
                Try 
                    Return CType(Me(Me._workoutsColumns.GetTextColumn4()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776971704), e)
                End Try
            End Get
            Set
                Me(Me._workoutsColumns.GetTextColumn4()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me._workoutsColumns.GetTextColumn5()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776971775), e)
                End Try
            End Get
            Set
                Me(Me._workoutsColumns.GetTextColumn5()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DistanceUnits() As String
            Get
                Try 
                    Return CType(Me(Me._workoutsColumns.GetTextColumn6()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776971271), e)
                End Try
            End Get
            Set
                Me(Me._workoutsColumns.GetTextColumn6()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SpeedUnits() As String
            Get
                Try 
                    Return CType(Me(Me._workoutsColumns.GetTextColumn7()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776971341), e)
                End Try
            End Get
            Set
                Me(Me._workoutsColumns.GetTextColumn7()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WorkUnits() As String
            Get
                Try 
                    Return CType(Me(Me._workoutsColumns.GetTextColumn8()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776971416), e)
                End Try
            End Get
            Set
                Me(Me._workoutsColumns.GetTextColumn8()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VertDistUnits() As String
            Get
                Try 
                    Return CType(Me(Me._workoutsColumns.GetTextColumn9()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776971474), e)
                End Try
            End Get
            Set
                Me(Me._workoutsColumns.GetTextColumn9()) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PaceUnits() As String
            Get
                Try 
                    Return CType(Me(Me._workoutsColumns.GetTextColumn10()),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException(StringResolver.ResolveString(-1776972136), e)
                End Try
            End Get
            Set
                Me(Me._workoutsColumns.GetTextColumn10()) = value
            End Set
        End Property
        
        Public Property FobKey() As String
            Get
                Return CType(Me(Me._workoutsColumns.GetTextColumn11()),String)
            End Get
            Set
                Me(Me._workoutsColumns.GetTextColumn11()) = value
            End Set
        End Property
        
        Public Property WeightUnits() As String
            Get
                Return CType(Me(Me._workoutsColumns.GetTextColumn12()),String)
            End Get
            Set
                Me(Me._workoutsColumns.GetTextColumn12()) = value
            End Set
        End Property
        
    End Class
    
End Class
