' Maps the dbo table C_CorrespondenciaTipoDisciplinasSecundario through SubSonic's ActiveRecord
' base, and also defines a collection for CorrespondenciaValorAvaliacao with an in-memory filter.
' The table schema is built once in GetTableSchema, stored in BaseSchema and registered with the
' provider SubSonicProviderEnsinoBasico. Every constructor builds the schema before it touches
' columns. The typed properties then read and write column values by the names in the Columns
' structure. The shared Insert and Update methods fill a fresh record from their arguments and
' save it under the current user's identity name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
'''<summary>
''' Strongly-typed collection for the CorrespondenciaValorAvaliacao class.
'''</summary>
<Serializable()> _
Public Class CorrespondenciaValorAvaliacaoCollection
    Inherits ActiveList(Of CorrespondenciaValorAvaliacao, CorrespondenciaValorAvaliacaoCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Removes items from this same list in place and returns the list itself, not a copy. An item
    ''' is dropped when any Equals condition in the inherited wheres fails for it. The loop runs
    ''' from Count-1 down to 0, so a removal never shifts an item that is still to be visited. For
    ''' example, with Count 3, removing index 2 leaves indexes 1 and 0 where they were.
    ''' </summary>
    Public Function Filter() As CorrespondenciaValorAvaliacaoCollection
        Dim i As Integer
        Dim o As CorrespondenciaValorAvaliacao
        For i = Me.Count - 1 To 0 Step -1
            o = Me(i)
            ' Only Comparison.Equals is evaluated here; any other comparison leaves remove False,
            ' so such a condition never drops an item.
            For Each w As SubSonic.Where In Me.wheres
                Dim remove As Boolean = False
                ' Each where's ColumnName must match a public instance property of the item; the
                ' lookup ignores case, so "fk_x" finds "Fk_X".
                Dim pi As System.Reflection.PropertyInfo = o.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(o, Nothing)
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares the boxed values, so two Nothing values
                            ' match, but an Integer 5 does not equal a Long 5 because the types
                            ' differ.
                            If Not Object.Equals(val, w.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(o)
                    ' Once the item is removed, its remaining conditions are skipped so it is not
                    ' removed twice.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function
End Class
'''<summary>
''' <para>Tabela destinada ao armazenamento das correspondênicas de tipo de disciplina</para>
'''</summary>
<Serializable()> _
Public Class CorrespondenciaTipoDisciplinasSecundario
    Inherits ActiveRecord(Of CorrespondenciaTipoDisciplinasSecundario)
	#Region ".ctors and Default Settings"
	
	''' <summary>
	''' Builds the schema first because SetDefaults and column access depend on it, then applies
	''' defaults and marks the record new so that Save inserts it.
	''' </summary>
	Public Sub New()
		SetSQLProps()
        InitSetDefaults()
        MarkNew()
	End Sub

    ''' <summary>
    ''' Applies ForceDefaults only when useDatabaseDefaults is True. When it is False, neither
    ''' ForceDefaults nor SetDefaults runs before the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
		SetSQLProps()
		If useDatabaseDefaults Then
			ForceDefaults()
		End If
		MarkNew()
	End Sub

	Private Sub InitSetDefaults()
		SetDefaults()
	End Sub

	''' <summary>
	''' Applies defaults, then loads the row whose primary key equals keyID; the record is not
	''' marked new here.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		SetSQLProps()
        InitSetDefaults()
		LoadByKey(keyID)
	End Sub

	''' <summary>
	''' Applies defaults, then loads the row where columnName equals columnValue.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		SetSQLProps()
        InitSetDefaults()
		LoadByParam(columnName,columnValue)
	End Sub
	
	''' <summary>
	''' Shared, so the schema it triggers is built once per type, not once per instance.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub
	
	#End Region
	
	#Region "Schema and Query Accessor"
	
    ''' <summary>
    ''' Builds the schema lazily when BaseSchema is still Nothing, so shared helpers such as
    ''' CreateQuery and the typed column properties work before any instance exists.
    ''' </summary>
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' The IsSchemaInitialized guard keeps construction to one time. The order of the Columns.Add
    ''' calls fixes the indexes 0 to 6 that the typed column properties use, so reordering these
    ''' blocks would break those properties.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("C_CorrespondenciaTipoDisciplinasSecundario", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection
            schema.SchemaName = "dbo"
            '[DBTABLE]C_CorrespondenciaTipoDisciplinasSecundario]
            Dim colvarPk_CorrespondenciaTipoDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_CorrespondenciaTipoDisciplina.ColumnName = "Pk_CorrespondenciaTipoDisciplina"
            colvarPk_CorrespondenciaTipoDisciplina.DataType = DbType.Int32
            colvarPk_CorrespondenciaTipoDisciplina.MaxLength = 0
            ' The key is auto-increment, so the database supplies it on insert, which is why
            ' Insert never sets it.
            colvarPk_CorrespondenciaTipoDisciplina.AutoIncrement = True
            colvarPk_CorrespondenciaTipoDisciplina.IsNullable = False
            colvarPk_CorrespondenciaTipoDisciplina.IsPrimaryKey = True
            colvarPk_CorrespondenciaTipoDisciplina.IsForeignKey = False
            colvarPk_CorrespondenciaTipoDisciplina.IsReadOnly = False
            schema.Columns.Add(colvarPk_CorrespondenciaTipoDisciplina)
            
            Dim colvarFk_MatrizCurricular As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_MatrizCurricular.ColumnName = "Fk_MatrizCurricular"
            colvarFk_MatrizCurricular.DataType = DbType.Int32
            colvarFk_MatrizCurricular.MaxLength = 0
            colvarFk_MatrizCurricular.AutoIncrement = False
            colvarFk_MatrizCurricular.IsNullable = False
            colvarFk_MatrizCurricular.IsPrimaryKey = False
            colvarFk_MatrizCurricular.IsForeignKey = False
            colvarFk_MatrizCurricular.IsReadOnly = False
            schema.Columns.Add(colvarFk_MatrizCurricular)
            
            Dim colvarFk_TipoDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_TipoDisciplina.ColumnName = "Fk_TipoDisciplina"
            colvarFk_TipoDisciplina.DataType = DbType.Int32
            colvarFk_TipoDisciplina.MaxLength = 0
            colvarFk_TipoDisciplina.AutoIncrement = False
            colvarFk_TipoDisciplina.IsNullable = False
            colvarFk_TipoDisciplina.IsPrimaryKey = False
            colvarFk_TipoDisciplina.IsForeignKey = False
            colvarFk_TipoDisciplina.IsReadOnly = False
            schema.Columns.Add(colvarFk_TipoDisciplina)
            
            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schema.Columns.Add(colvarCreatedOn)
            
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            ' CreatedBy and ModifiedBy are non-Unicode strings of at most 50 characters.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)
            
            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schema.Columns.Add(colvarModifiedOn)
            
            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)
            
            ' BaseSchema is assigned before the schema is registered with the provider under the
            ' table name.
            BaseSchema = schema
            ' Register this schema with ActiveRecord Provider
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_CorrespondenciaTipoDisciplinasSecundario", schema)
        End If
    End Sub
	
	''' <summary>
	''' Going through the Schema property guarantees the schema exists before the query is built.
	''' </summary>
	Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
	End Function
	
	#End Region
	
	#Region "Props"
	
    <XmlAttribute("Pk_CorrespondenciaTipoDisciplina")> _
    Public Property Pk_CorrespondenciaTipoDisciplina() As Integer
		Get
			' Reads the value through the column name in the Columns structure, so the name must
			' match the one used in GetTableSchema.
			Return GetColumnValue(Of Integer)(Columns.Pk_CorrespondenciaTipoDisciplina)
		End Get
		Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_CorrespondenciaTipoDisciplina, value)
		End Set
    End Property
	
	<XmlAttribute("Fk_MatrizCurricular")> _
	Public Property Fk_MatrizCurricular() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Fk_MatrizCurricular)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_MatrizCurricular, value)
		End Set
	End Property
	
	<XmlAttribute("Fk_TipoDisciplina")> _
	Public Property Fk_TipoDisciplina() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Fk_TipoDisciplina)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_TipoDisciplina, value)
		End Set
	End Property
	
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() As DateTime
		Get
            Dim tmpCreatedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            ' A null CreatedOn reads back as 1 Jan 1900, so only CreatedOnHasValue tells a null
            ' apart from a stored 1900-01-01.
            Return If((tmpCreatedOn.HasValue = False), New DateTime(1900, 1, 1), tmpCreatedOn.Value)
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property
	
	''' <summary>
	''' Excluded from XML serialization. Setting it to False clears the column to Nothing. Setting
	''' it to True writes 1 Jan 1900 only when the column is null, so an existing date such as 5 Mar
	''' 2020 is kept.
	''' </summary>
	<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
		Get
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing, False, True)
		End Get
		Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                Dim tmpCreatedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If value And tmpCreatedOn.HasValue = False Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End If
		End Set
	End Property
	
	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CreatedBy, value)
		End Set
	End Property
	
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn() As DateTime
		Get
            Dim tmpModifiedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            ' Same rule as CreatedOn: a null ModifiedOn reads back as 1 Jan 1900.
            Return If((tmpModifiedOn.HasValue = False), New DateTime(1900, 1, 1), tmpModifiedOn.Value)
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property
	
	''' <summary>
	''' Mirrors CreatedOnHasValue for ModifiedOn: False clears the column, and True fills 1 Jan 1900
	''' only when it is null.
	''' </summary>
	<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
		Get
            Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing, False, True)
		End Get
		Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                Dim tmpModifiedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If value And tmpModifiedOn.HasValue = False Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End If
		End Set
	End Property
	
	<XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.ModifiedBy, value)
		End Set
	End Property
	
	#End Region
	
	
	
	#Region "ForeignKey Properties"
	
	#End Region
	
	
	
	#Region "ObjectDataSource support"
	
	''' <summary>
	''' Builds a new record and leaves the key to the database. Inside a web request it saves with
	''' the HttpContext user's name; otherwise it uses the current thread principal's name.
	''' </summary>
	Public Shared Sub Insert(ByVal varFk_MatrizCurricular As Integer, ByVal varFk_TipoDisciplina As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
		Dim item As CorrespondenciaTipoDisciplinasSecundario = New CorrespondenciaTipoDisciplinasSecundario()
		item.Fk_MatrizCurricular = varFk_MatrizCurricular
		item.Fk_TipoDisciplina = varFk_TipoDisciplina
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		If Not System.Web.HttpContext.Current Is Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
	''' <summary>
	''' Sets every column, including CreatedOn and CreatedBy, from the arguments. Setting IsNew to
	''' False makes Save treat this as a change to the row with the given key rather than a new
	''' insert. The row is never loaded first, so any argument left at its default overwrites the
	''' stored value.
	''' </summary>
	Public Shared Sub Update(ByVal varPk_CorrespondenciaTipoDisciplina As Integer, ByVal varFk_MatrizCurricular As Integer, ByVal varFk_TipoDisciplina As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
		Dim item As CorrespondenciaTipoDisciplinasSecundario = New CorrespondenciaTipoDisciplinasSecundario()
		item.Pk_CorrespondenciaTipoDisciplina = varPk_CorrespondenciaTipoDisciplina
		item.Fk_MatrizCurricular = varFk_MatrizCurricular
		item.Fk_TipoDisciplina = varFk_TipoDisciplina
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		' Must come after the properties are set and before Save, because the parameterless
		' constructor marked the record new.
		item.IsNew = False
		If Not System.Web.HttpContext.Current Is Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	
	#End Region
	
	
	#Region "Typed Columns"
	
	Public Shared ReadOnly Property Pk_CorrespondenciaTipoDisciplinaColumn() As TableSchema.TableColumn
		Get
			' Index 0 matches the first column added in GetTableSchema; the other typed column
			' properties follow the same order up to index 6.
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_MatrizCurricularColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_TipoDisciplinaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
	
	#End Region
	
	
	#Region "Aggregate Columns"
	
	#End Region
	
    #Region "Columns Struct"
    ''' <summary>
    ''' The shared strings are the column names that the properties pass to GetColumnValue and
    ''' SetColumnValue. The instance field x exists because a Visual Basic structure must declare at
    ''' least one instance member.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer
        Public Shared Pk_CorrespondenciaTipoDisciplina As String = "Pk_CorrespondenciaTipoDisciplina"
        Public Shared Fk_MatrizCurricular As String = "Fk_MatrizCurricular"
        Public Shared Fk_TipoDisciplina As String = "Fk_TipoDisciplina"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
    #End Region
	
End Class
End Namespace
