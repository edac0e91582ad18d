' Defines a data-access layer for the FM_FModulares table using the SubSonic ActiveRecord and
' ActiveList base classes. InscricoCollection adds an in-memory Filter that drops loaded items
' failing the collection's equality Where conditions. FModulare builds a shared table schema once,
' registers it with the "SubSonicProviderFModulares" provider, and maps each column to a typed
' property through the Columns name constants. Every constructor calls SetSQLProps first, so the
' schema exists before defaults are applied or a row is loaded. The shared Insert and Update
' helpers fill a new instance and save it under the current web or thread user name.
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALFormacoes
''' <summary>
''' Strongly-typed collection for the Inscrico class.
''' </summary>
<Serializable()> _
Public Class InscricoCollection
	Inherits ActiveList(Of Inscrico, InscricoCollection)

	''' <summary>
	''' Parameterless constructor with no setup of its own; the ActiveList base handles
	''' initialisation.
	''' </summary>
	Public Sub New()
	End Sub

	''' <summary>
	''' Applies the collection's accumulated Where conditions to the items already in memory,
	''' removing those that fail, and returns the same instance rather than a copy. Only
	''' Comparison.Equals is evaluated; a condition with any other comparison never removes an item.
	''' Example: with one condition Turma = "A" and items with Turma "A", "B" and "A", only the "B"
	''' item is removed.
	''' </summary>
	Public Function Filter() As InscricoCollection
		' Walks from the last index down to zero, so removing the current item never shifts the
		' positions of the items still to be checked.
		For i As Integer = Me.Count - 1 To 0 Step -1
			Dim item As Inscrico = Me(i)
			' Each condition is tested in turn against the same item; the first failing condition
			' removes it.
			For Each wc As Where In wheres
				' Reset for every condition, so only the condition being tested can mark the item
				' for removal.
				Dim iRemove As Boolean = False
				' Matches the condition's ColumnName against a property name on the item by
				' reflection, so the condition must use the property's name as written on the
				' class.
				Dim pi As PropertyInfo = (item.[GetType]().GetProperty(wc.ColumnName))
				If pi.CanRead Then
					' Reads the current property value to compare with the condition's
					' ParameterValue.
					Dim val As Object = pi.GetValue(item, Nothing)
					Select Case wc.Comparison
						Case SubSonic.Comparison.[Equals]
							' Object.Equals treats two Nothing values as equal and otherwise uses
							' the value's own Equals, so an Int32 property compared with a boxed
							' Int32 parameter matches when the numbers are equal.
							If Not Object.Equals(val, wc.ParameterValue) Then
								iRemove = True
							End If
						Case Else
					End Select

				End If
				' A failed condition removes the item and leaves the inner loop, because the
				' remaining conditions have nothing left to test on that item.
				If iRemove Then
					Me.Remove(item)
					Exit For
				End If
			Next
		Next
		Return Me
	End Function
End Class

''' <summary>
''' This is an ActiveRecord class which wraps the FM_FModulares table.
''' </summary>
<Serializable()> _
Public Class FModulare
	Inherits ActiveRecord(Of FModulare)
	''' <summary>
	''' Creates a new unsaved row. The schema is set up first, then the defaults are applied, and
	''' MarkNew flags the row so that Save inserts it.
	''' </summary>
	Public Sub New()
		SetSQLProps()
		InitSetDefaults()
		MarkNew()
	End Sub

	''' <summary>
	''' With True, ForceDefaults applies the database defaults. With False, no defaults are set at
	''' all. In both cases the row is marked new.
	''' </summary>
	Public Sub New(ByVal useDatabaseDefaults As Boolean)
		SetSQLProps()
		If useDatabaseDefaults Then
			ForceDefaults()
		End If
		MarkNew()
	End Sub
	''' <summary>
	''' Wraps the base SetDefaults, which the constructors use for new or loaded rows.
	''' </summary>
	Private Sub InitSetDefaults()
		SetDefaults()
	End Sub
	''' <summary>
	''' Loads the row whose primary key equals keyID, after the schema and defaults are in place.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
	End Sub
	''' <summary>
	''' Loads a row by matching one column to a value. columnName should be a database column name,
	''' such as a Columns constant.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName, columnValue)
	End Sub

	''' <summary>
	''' Shared entry point that makes sure the table schema has been built and registered. It is
	''' safe to call repeatedly because GetTableSchema checks IsSchemaInitialized.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub


	#Region ".ctors and Default Settings"

	#End Region

	#Region "Schema Accessor"
	''' <summary>
	''' Builds the schema lazily on first access, so shared members such as CreateQuery and the
	''' column accessors work even before any instance has been created.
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
    ''' Builds the FM_FModulares column metadata a single time and stores it in BaseSchema. The
    ''' order in which columns are added fixes their positions in Schema.Columns, and the *Column
    ''' accessors below depend on those positions, so adding or reordering columns here means
    ''' updating those indexes too.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("FM_FModulares", TableType.Table, DataService.GetInstance("SubSonicProviderFModulares"))
            ' Starts with an empty column collection; the columns are added below in table order.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            '-- add columns to schema for each column in db
            Dim colvarPk_FModulares As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' Column 0 is the auto-increment Int32 primary key. Insert leaves it unset so the
            ' database can assign it.
            colvarPk_FModulares.ColumnName = "Pk_FModulares"
            colvarPk_FModulares.DataType = DbType.Int32
            colvarPk_FModulares.MaxLength = 0
            ' AutoIncrement tells SubSonic to leave this column out of generated INSERT
            ' statements.
            colvarPk_FModulares.AutoIncrement = True
            colvarPk_FModulares.IsNullable = False
            colvarPk_FModulares.IsPrimaryKey = True
            colvarPk_FModulares.IsForeignKey = False
            colvarPk_FModulares.IsReadOnly = False
            schema.Columns.Add(colvarPk_FModulares)

            Dim colvarFk_UnidadeFormacaoCurtaDuracao_Seriacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The database name begins with a lowercase "fk_", while the property name is
            ' capitalised. Columns.Fk_UnidadeFormacaoCurtaDuracao_Seriacao keeps the lowercase
            ' spelling so lookups match.
            colvarFk_UnidadeFormacaoCurtaDuracao_Seriacao.ColumnName = "fk_UnidadeFormacaoCurtaDuracao_Seriacao"
            colvarFk_UnidadeFormacaoCurtaDuracao_Seriacao.DataType = DbType.Int32
            colvarFk_UnidadeFormacaoCurtaDuracao_Seriacao.MaxLength = 0
            colvarFk_UnidadeFormacaoCurtaDuracao_Seriacao.AutoIncrement = False
            colvarFk_UnidadeFormacaoCurtaDuracao_Seriacao.IsNullable = False
            colvarFk_UnidadeFormacaoCurtaDuracao_Seriacao.IsPrimaryKey = False
            colvarFk_UnidadeFormacaoCurtaDuracao_Seriacao.IsForeignKey = False
            colvarFk_UnidadeFormacaoCurtaDuracao_Seriacao.IsReadOnly = False
            ' DefaultSetting holds the SQL Server default expression text. ForceDefaults can use
            ' it when a new row is created with database defaults.
            colvarFk_UnidadeFormacaoCurtaDuracao_Seriacao.DefaultSetting = "((0))"
            schema.Columns.Add(colvarFk_UnidadeFormacaoCurtaDuracao_Seriacao)

            Dim colvarCodigoUnidadeFormacaoCurtaDuracao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodigoUnidadeFormacaoCurtaDuracao.ColumnName = "CodigoUnidadeFormacaoCurtaDuracao"
            colvarCodigoUnidadeFormacaoCurtaDuracao.DataType = DbType.AnsiString
            ' AnsiString with MaxLength 200 maps to a non-Unicode string parameter limited to 200
            ' characters.
            colvarCodigoUnidadeFormacaoCurtaDuracao.MaxLength = 200
            colvarCodigoUnidadeFormacaoCurtaDuracao.AutoIncrement = False
            colvarCodigoUnidadeFormacaoCurtaDuracao.IsNullable = False
            colvarCodigoUnidadeFormacaoCurtaDuracao.IsPrimaryKey = False
            colvarCodigoUnidadeFormacaoCurtaDuracao.IsForeignKey = False
            colvarCodigoUnidadeFormacaoCurtaDuracao.IsReadOnly = False
            schema.Columns.Add(colvarCodigoUnidadeFormacaoCurtaDuracao)

            Dim colvarUnidadeFormacaoCurtaDuracao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarUnidadeFormacaoCurtaDuracao.ColumnName = "UnidadeFormacaoCurtaDuracao"
            colvarUnidadeFormacaoCurtaDuracao.DataType = DbType.AnsiString
            colvarUnidadeFormacaoCurtaDuracao.MaxLength = 200
            colvarUnidadeFormacaoCurtaDuracao.AutoIncrement = False
            colvarUnidadeFormacaoCurtaDuracao.IsNullable = False
            colvarUnidadeFormacaoCurtaDuracao.IsPrimaryKey = False
            colvarUnidadeFormacaoCurtaDuracao.IsForeignKey = False
            colvarUnidadeFormacaoCurtaDuracao.IsReadOnly = False
            schema.Columns.Add(colvarUnidadeFormacaoCurtaDuracao)

            Dim colvarHorasFormacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarHorasFormacao.ColumnName = "HorasFormacao"
            colvarHorasFormacao.DataType = DbType.Int32
            colvarHorasFormacao.MaxLength = 0
            colvarHorasFormacao.AutoIncrement = False
            colvarHorasFormacao.IsNullable = False
            colvarHorasFormacao.IsPrimaryKey = False
            colvarHorasFormacao.IsForeignKey = False
            colvarHorasFormacao.IsReadOnly = False
            colvarHorasFormacao.DefaultSetting = "((0))"
            schema.Columns.Add(colvarHorasFormacao)

            Dim colvarTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTurma.ColumnName = "Turma"
            colvarTurma.DataType = DbType.AnsiString
            colvarTurma.MaxLength = 200
            colvarTurma.AutoIncrement = False
            colvarTurma.IsNullable = False
            colvarTurma.IsPrimaryKey = False
            colvarTurma.IsForeignKey = False
            colvarTurma.IsReadOnly = False
            schema.Columns.Add(colvarTurma)

            Dim colvarInicio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarInicio.ColumnName = "Inicio"
            ' Inicio and Fim are declared as AnsiString, so their values are stored and read as
            ' text, not as dates.
            colvarInicio.DataType = DbType.AnsiString
            colvarInicio.MaxLength = 200
            colvarInicio.AutoIncrement = False
            colvarInicio.IsNullable = False
            colvarInicio.IsPrimaryKey = False
            colvarInicio.IsForeignKey = False
            colvarInicio.IsReadOnly = False
            schema.Columns.Add(colvarInicio)

            Dim colvarFim As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFim.ColumnName = "Fim"
            colvarFim.DataType = DbType.AnsiString
            colvarFim.MaxLength = 200
            colvarFim.AutoIncrement = False
            colvarFim.IsNullable = False
            colvarFim.IsPrimaryKey = False
            colvarFim.IsForeignKey = False
            colvarFim.IsReadOnly = False
            schema.Columns.Add(colvarFim)

            Dim colvarFk_Docente_Diversos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Docente_Diversos.ColumnName = "fk_Docente_Diversos"
            colvarFk_Docente_Diversos.DataType = DbType.Int32
            colvarFk_Docente_Diversos.MaxLength = 0
            colvarFk_Docente_Diversos.AutoIncrement = False
            colvarFk_Docente_Diversos.IsNullable = False
            colvarFk_Docente_Diversos.IsPrimaryKey = False
            colvarFk_Docente_Diversos.IsForeignKey = False
            colvarFk_Docente_Diversos.IsReadOnly = False
            colvarFk_Docente_Diversos.DefaultSetting = "((0))"
            schema.Columns.Add(colvarFk_Docente_Diversos)

            Dim colvarTermo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarTermo.ColumnName = "Termo"
            ' DbType.Boolean maps to a bit column with no default, so Termo is False unless it is
            ' set.
            colvarTermo.DataType = DbType.Boolean
            colvarTermo.MaxLength = 0
            colvarTermo.AutoIncrement = False
            colvarTermo.IsNullable = False
            colvarTermo.IsPrimaryKey = False
            colvarTermo.IsForeignKey = False
            colvarTermo.IsReadOnly = False
            schema.Columns.Add(colvarTermo)

            Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = False
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            ' The getdate() default asks the server for the current time when the database
            ' supplies the value.
            colvarCreatedOn.DefaultSetting = "(getdate())"
            schema.Columns.Add(colvarCreatedOn)

            Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = False
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            colvarModifiedOn.DefaultSetting = "(getdate())"
            schema.Columns.Add(colvarModifiedOn)

            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
            colvarCreatedBy.AutoIncrement = False
            ' CreatedBy and ModifiedBy are the only nullable columns in this schema.
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            ' Stored in BaseSchema before it is registered with the provider, so the Schema
            ' property returns this instance from now on.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
			DataService.Providers("SubSonicProviderFModulares").AddSchema("FM_FModulares",schema)

        End If
    End Sub
    #End Region

	#Region "Query Accessor"
	''' <summary>
	''' Returns a new SubSonic Query bound to this table's schema, which can be used for ad-hoc
	''' selects and filters.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
	#End Region


#Region "Props"
	''' <summary>
	''' Each property reads and writes the record's column store by the name in Columns.
	''' XmlAttribute makes XML serialisation write the value as an attribute.
	''' </summary>
	<XmlAttribute("Pk_FModulares")> _
	Public Property Pk_FModulares() As Int32
		Get
			' GetColumnValue converts the stored value to Int32 for this column.
			Return GetColumnValue(Of Int32)(Columns.Pk_FModulares)
		End Get
		Set(ByVal value As Int32)
			SetColumnValue(Columns.Pk_FModulares, value)
		End Set
	End Property

	<XmlAttribute("Fk_UnidadeFormacaoCurtaDuracao_Seriacao")> _
	Public Property Fk_UnidadeFormacaoCurtaDuracao_Seriacao() As Int32
		Get
			Return GetColumnValue(Of Int32)(Columns.Fk_UnidadeFormacaoCurtaDuracao_Seriacao)
		End Get
		Set(ByVal value As Int32)
			SetColumnValue(Columns.Fk_UnidadeFormacaoCurtaDuracao_Seriacao, value)
		End Set
	End Property

	<XmlAttribute("CodigoUnidadeFormacaoCurtaDuracao")> _
	Public Property CodigoUnidadeFormacaoCurtaDuracao() As String
		Get
			Return GetColumnValue(Of String)(Columns.CodigoUnidadeFormacaoCurtaDuracao)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.CodigoUnidadeFormacaoCurtaDuracao, value)
		End Set
	End Property

	<XmlAttribute("UnidadeFormacaoCurtaDuracao")> _
	Public Property UnidadeFormacaoCurtaDuracao() As String
		Get
			Return GetColumnValue(Of String)(Columns.UnidadeFormacaoCurtaDuracao)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.UnidadeFormacaoCurtaDuracao, value)
		End Set
	End Property

	<XmlAttribute("HorasFormacao")> _
	Public Property HorasFormacao() As Int32
		Get
			Return GetColumnValue(Of Int32)(Columns.HorasFormacao)
		End Get
		Set(ByVal value As Int32)
			SetColumnValue(Columns.HorasFormacao, value)
		End Set
	End Property

	<XmlAttribute("Turma")> _
	Public Property Turma() As String
		Get
			Return GetColumnValue(Of String)(Columns.Turma)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Turma, value)
		End Set
	End Property

	<XmlAttribute("Inicio")> _
	Public Property Inicio() As String
		Get
			Return GetColumnValue(Of String)(Columns.Inicio)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Inicio, value)
		End Set
	End Property

	<XmlAttribute("Fim")> _
	Public Property Fim() As String
		Get
			Return GetColumnValue(Of String)(Columns.Fim)
		End Get
		Set(ByVal value As String)
			SetColumnValue(Columns.Fim, value)
		End Set
	End Property

	<XmlAttribute("Fk_Docente_Diversos")> _
	Public Property Fk_Docente_Diversos() As Int32
		Get
			Return GetColumnValue(Of Int32)(Columns.Fk_Docente_Diversos)
		End Get
		Set(ByVal value As Int32)
			SetColumnValue(Columns.Fk_Docente_Diversos, value)
		End Set
	End Property

	<XmlAttribute("Termo")> _
	Public Property Termo() As Boolean
		Get
			Return GetColumnValue(Of Boolean)(Columns.Termo)
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.Termo, value)
		End Set
	End Property

	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() As DateTime
		Get
			Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property

	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn() As DateTime
		Get
			Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.ModifiedOn, value)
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

	''' <summary>
	''' Returns a AlunosTurmaCollection ActiveList object related to this FModulare
	''' </summary>
	Public Function AlunosTurmas() As AlunosTurmaCollection
		' Runs a new query on every call, loading the AlunosTurma rows whose
		' Fk_FormacaoModular_FModular equals this record's Pk_FModulares. Nothing is cached, so
		' repeated calls hit the database each time.
		Return New AlunosTurmaCollection().Where(AlunosTurma.Columns.Fk_FormacaoModular_FModular, Pk_FModulares).Load()
	End Function	
	''' <summary>
	''' Returns a SumarioCollection ActiveList object related to this FModulare
	''' </summary>
	Public Function SumarioRecords() As SumarioCollection
		' Works like AlunosTurmas, loading the Sumario rows linked through
		' Fk_FormacaoModular_FModular.
		Return New SumarioCollection().Where(Sumario.Columns.Fk_FormacaoModular_FModular, Pk_FModulares).Load()
	End Function
	#End Region


	#Region "Create"
	''' <summary>
	''' Creates and saves a new row from the given values. The primary key is not a parameter
	''' because the database generates it.
	''' </summary>
	Public Shared Sub Insert(ByVal varFk_UnidadeFormacaoCurtaDuracao_Seriacao As Int32,
							 ByVal varCodigoUnidadeFormacaoCurtaDuracao As String,
							 ByVal varUnidadeFormacaoCurtaDuracao As String,
							 ByVal varHorasFormacao As Int32,
							 ByVal varTurma As String,
							 ByVal varInicio As String,
							 ByVal varFim As String,
							 ByVal varFk_Docente_Diversos As Int32,
							 ByVal varTermo As Boolean,
							 ByVal varCreatedOn As DateTime,
							 ByVal varModifiedOn As DateTime,
							 ByVal varCreatedBy As String,
							 ByVal varModifiedBy As String)

		' The parameterless constructor applies the defaults and marks the row new, so Save
		' performs an INSERT.
		Dim item As New FModulare()
		item.Fk_UnidadeFormacaoCurtaDuracao_Seriacao = varFk_UnidadeFormacaoCurtaDuracao_Seriacao
		item.CodigoUnidadeFormacaoCurtaDuracao = varCodigoUnidadeFormacaoCurtaDuracao
		item.UnidadeFormacaoCurtaDuracao = varUnidadeFormacaoCurtaDuracao
		item.HorasFormacao = varHorasFormacao
		item.Turma = varTurma
		item.Inicio = varInicio
		item.Fim = varFim
		item.Fk_Docente_Diversos = varFk_Docente_Diversos
		item.Termo = varTermo
		item.CreatedOn = varCreatedOn
		item.ModifiedOn = varModifiedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedBy = varModifiedBy

		' Records the web request's user name during an HTTP request. Otherwise it uses the
		' current thread principal's name, for example in a service or desktop process.
		If Web.HttpContext.Current IsNot Nothing Then
			item.Save(Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	#End Region

	#Region "Update"
	''' <summary>
	''' Saves the given values over an existing row identified by varPk_FModulares without reading
	''' it first. Every column, including CreatedOn and CreatedBy, is overwritten, so callers must
	''' pass the current values of any fields they mean to keep.
	''' </summary>
	Public Shared Sub Update(ByVal varPk_FModulares As Int32,
							 ByVal varFk_UnidadeFormacaoCurtaDuracao_Seriacao As Int32,
							 ByVal varCodigoUnidadeFormacaoCurtaDuracao As String,
							 ByVal varUnidadeFormacaoCurtaDuracao As String,
							 ByVal varHorasFormacao As Int32,
							 ByVal varTurma As String,
							 ByVal varInicio As String,
							 ByVal varFim As String,
							 ByVal varFk_Docente_Diversos As Int32,
							 ByVal varTermo As Boolean,
							 ByVal varCreatedOn As DateTime,
							 ByVal varModifiedOn As DateTime,
							 ByVal varCreatedBy As String,
							 ByVal varModifiedBy As String)
		' A fresh instance starts with defaults and is marked new. IsNew is cleared below so that
		' Save writes an UPDATE.
		Dim item As New FModulare()

		' The key decides which database row the UPDATE targets.
		item.Pk_FModulares = varPk_FModulares
		item.Fk_UnidadeFormacaoCurtaDuracao_Seriacao = varFk_UnidadeFormacaoCurtaDuracao_Seriacao
		item.CodigoUnidadeFormacaoCurtaDuracao = varCodigoUnidadeFormacaoCurtaDuracao
		item.UnidadeFormacaoCurtaDuracao = varUnidadeFormacaoCurtaDuracao
		item.HorasFormacao = varHorasFormacao
		item.Turma = varTurma
		item.Inicio = varInicio
		item.Fim = varFim
		item.Fk_Docente_Diversos = varFk_Docente_Diversos
		item.Termo = varTermo
		item.CreatedOn = varCreatedOn
		item.ModifiedOn = varModifiedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedBy = varModifiedBy
		' Must be set after the values are assigned and before Save. If it stayed True, Save would
		' try an INSERT instead.
		item.IsNew = False

		If Web.HttpContext.Current IsNot Nothing Then
			item.Save(Web.HttpContext.Current.User.Identity.Name)
		Else
			item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	End Sub
	#End Region


	#Region "Schema and Query Accessor"
	''' <summary>
	''' Returns the column at position 0 of the schema built in GetTableSchema. Each accessor below
	''' is bound to a fixed index in the same way.
	''' </summary>
	Public Shared ReadOnly Property Pk_FModularesColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_UnidadeFormacaoCurtaDuracao_SeriacaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	Public Shared ReadOnly Property CodigoUnidadeFormacaoCurtaDuracaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	Public Shared ReadOnly Property UnidadeFormacaoCurtaDuracaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	
	Public Shared ReadOnly Property HorasFormacaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
	
	Public Shared ReadOnly Property TurmaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property
	
	Public Shared ReadOnly Property InicioColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
	
	Public Shared ReadOnly Property FimColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(7)
		End Get
	End Property
	
	Public Shared ReadOnly Property Fk_Docente_DiversosColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get
	End Property
	
	Public Shared ReadOnly Property TermoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(10)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(11)
		End Get
	End Property
	
	Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(12)
		End Get
	End Property
	
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			' Index 13 is the last of the fourteen columns added in GetTableSchema.
			Return Schema.Columns(13)
		End Get
	End Property

	''' <summary>
	''' Holds the database column names used by the property getters and setters. The foreign-key
	''' entries keep the lowercase "fk_" prefix found in the table.
	''' </summary>
	Public Structure Columns
		Public x As Integer
		Public Shared Pk_FModulares As String = "Pk_FModulares"
		Public Shared Fk_UnidadeFormacaoCurtaDuracao_Seriacao As String = "fk_UnidadeFormacaoCurtaDuracao_Seriacao"
		Public Shared CodigoUnidadeFormacaoCurtaDuracao As String = "CodigoUnidadeFormacaoCurtaDuracao"
		Public Shared UnidadeFormacaoCurtaDuracao As String = "UnidadeFormacaoCurtaDuracao"
		Public Shared HorasFormacao As String = "HorasFormacao"
		Public Shared Turma As String = "Turma"
		Public Shared Inicio As String = "Inicio"
		Public Shared Fim As String = "Fim"
		Public Shared Fk_Docente_Diversos As String = "fk_Docente_Diversos"
		Public Shared Termo As String = "Termo"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedBy As String = "ModifiedBy"
	End Structure
	#End Region

	Public Sub SetPKValues()
	End Sub

	''' <summary>
	''' Saves only this record through the base Save, with no related records.
	''' </summary>
	Public Sub DeepSave()
		Me.Save()
	End Sub

End Class


End Namespace
