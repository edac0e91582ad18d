' Maps one row of the P_ProfessorTeste table in the dbo schema onto a SubSonic ActiveRecord
' object, reached through the provider named SubSonicProviderEnsinoBasico. GetTableSchema builds
' the column list once and stores it in the shared BaseSchema. Every constructor, the Schema
' property, CreateQuery and the typed column accessors pass through that build before any column
' is read or written. Typed properties read and write row values through GetColumnValue and
' SetColumnValue, using the names held in the Columns structure. For nullable columns they turn
' NULL into a fixed sentinel value and pair it with a HasValue flag. The shared Insert and Update
' methods fill a fresh instance from a full argument list and save it under the current identity
' name.
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
	''' ActiveRecord class which wraps the P_ProfessorTeste table.
	''' </summary>
	<Serializable()> _
	Public Class ProfessorTeste
		Inherits ActiveRecord(Of ProfessorTeste)
		
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates a blank record meant for insertion. SetSQLProps runs first so the shared schema
		''' exists before SetDefaults applies column defaults. MarkNew comes last and flags the
		''' instance as new, so a later Save inserts rather than updates.
		''' </summary>
		Public Sub New()
		  SetSQLProps()
		  InitSetDefaults()
		  MarkNew()
		End Sub
		
		''' <summary>
		''' Variant that skips SetDefaults entirely. When useDatabaseDefaults is True it calls
		''' ForceDefaults instead; when False the instance gets neither kind of default. In both
		''' cases MarkNew still flags it as new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
		  SetSQLProps()
		  If useDatabaseDefaults Then
			ForceDefaults()
		  End If
		  MarkNew()
		End Sub
		
		''' <summary>
		''' Wrapper that lets three of the four constructors share one call to the base SetDefaults.
		''' The constructor taking useDatabaseDefaults is the only one that does not call it.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row by its primary key value. Unlike the parameterless constructor it
		''' never calls MarkNew, so the new-or-loaded state is left to LoadByKey. Defaults are
		''' applied first and are then replaced by whatever the load reads.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
		   SetSQLProps()
		   InitSetDefaults()
		   LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads the row whose column equals columnValue. columnName should be one of the strings
		''' in the Columns structure, such as Columns.Fk_Professor, because those strings equal the
		''' schema column names exactly.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
	   		LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Shared entry point called first by every constructor and by the Schema getter. It only
		''' delegates to GetTableSchema, which does nothing once IsSchemaInitialized reports the
		''' schema as built.
		''' </summary>
		Protected Shared Sub SetSQLProps()
		  GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
	    
		''' <summary>
		''' Lazily built schema: the getter triggers the build when BaseSchema is Nothing. This lets
		''' the typed column accessors and CreateQuery work before any instance has been
		''' constructed.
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
		''' Builds the column list only while IsSchemaInitialized is False, then publishes it to
		''' BaseSchema and registers it with the provider. Columns are appended in a fixed order,
		''' and the Typed Columns accessors read them back by position 0 to 22. Inserting, removing
		''' or reordering a column here shifts every index from that point on.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("P_ProfessorTeste", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_ProfessorTeste As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 0 holds the Int32 key. AutoIncrement True means the database supplies
				' its value, which is why Insert never assigns Pk_ProfessorTeste.
				colvarPk_ProfessorTeste.ColumnName = "PK_ProfessorTeste"
				colvarPk_ProfessorTeste.DataType = DbType.Int32
				' MaxLength is 0 for every non-string column in this method. Only the four
				' AnsiString columns carry a length: 50, 50, 500 and 255.
				colvarPk_ProfessorTeste.MaxLength = 0
				colvarPk_ProfessorTeste.AutoIncrement = True
				' The key is the only column declared non-nullable; every later column sets
				' IsNullable True. That is why the key property reads a plain Integer while the
				' others read a Nullable.
				colvarPk_ProfessorTeste.IsNullable = False
				colvarPk_ProfessorTeste.IsPrimaryKey = True
				' No column in this schema sets IsForeignKey True, including the ones whose names
				' start with FK_.
				colvarPk_ProfessorTeste.IsForeignKey = False
				colvarPk_ProfessorTeste.IsReadOnly = False
				
					schema.Columns.Add(colvarPk_ProfessorTeste)
				
				Dim colvarFk_OfertaProfessor_Unused As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 1. The database name ends in a lower-case unused, while the property
				' uses Unused. Columns.Fk_OfertaProfessor_Unused repeats the database spelling
				' exactly.
				colvarFk_OfertaProfessor_Unused.ColumnName = "FK_OfertaProfessor_unused"
				colvarFk_OfertaProfessor_Unused.DataType = DbType.Int32
				colvarFk_OfertaProfessor_Unused.MaxLength = 0
				colvarFk_OfertaProfessor_Unused.AutoIncrement = False
				colvarFk_OfertaProfessor_Unused.IsNullable = True
				colvarFk_OfertaProfessor_Unused.IsPrimaryKey = False
				colvarFk_OfertaProfessor_Unused.IsForeignKey = False
				colvarFk_OfertaProfessor_Unused.IsReadOnly = False
				
					schema.Columns.Add(colvarFk_OfertaProfessor_Unused)
				
				Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 2 is a nullable DateTime. Its property returns 1900-01-01 when the
				' stored value is NULL.
				colvarData.ColumnName = "Data"
				colvarData.DataType = DbType.DateTime
				colvarData.MaxLength = 0
				colvarData.AutoIncrement = False
				colvarData.IsNullable = True
				colvarData.IsPrimaryKey = False
				colvarData.IsForeignKey = False
				colvarData.IsReadOnly = False
				
					schema.Columns.Add(colvarData)
				
				Dim colvarFk_TipoAvaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 3 is a nullable Int32; NULL surfaces through its property as 0.
				colvarFk_TipoAvaliacao.ColumnName = "FK_TipoAvaliacao"
				colvarFk_TipoAvaliacao.DataType = DbType.Int32
				colvarFk_TipoAvaliacao.MaxLength = 0
				colvarFk_TipoAvaliacao.AutoIncrement = False
				colvarFk_TipoAvaliacao.IsNullable = True
				colvarFk_TipoAvaliacao.IsPrimaryKey = False
				colvarFk_TipoAvaliacao.IsForeignKey = False
				colvarFk_TipoAvaliacao.IsReadOnly = False
				
					schema.Columns.Add(colvarFk_TipoAvaliacao)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 4 is a nullable DateTime. Insert and Update both assign it from their
				' arguments.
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
				' Position 5 is an AnsiString of up to 50 characters, which is a non-Unicode
				' string parameter type.
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				
					schema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 6, a nullable DateTime with the same 1900-01-01 sentinel in its
				' property.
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
				' Position 7 is another AnsiString limited to 50 characters.
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				
					schema.Columns.Add(colvarModifiedBy)
				
				Dim colvarFk_Turma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 8 is a nullable Int32.
				colvarFk_Turma.ColumnName = "FK_Turma"
				colvarFk_Turma.DataType = DbType.Int32
				colvarFk_Turma.MaxLength = 0
				colvarFk_Turma.AutoIncrement = False
				colvarFk_Turma.IsNullable = True
				colvarFk_Turma.IsPrimaryKey = False
				colvarFk_Turma.IsForeignKey = False
				colvarFk_Turma.IsReadOnly = False
				
					schema.Columns.Add(colvarFk_Turma)
				
				Dim colvarFk_Disciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 9 is a nullable Int32.
				colvarFk_Disciplina.ColumnName = "FK_Disciplina"
				colvarFk_Disciplina.DataType = DbType.Int32
				colvarFk_Disciplina.MaxLength = 0
				colvarFk_Disciplina.AutoIncrement = False
				colvarFk_Disciplina.IsNullable = True
				colvarFk_Disciplina.IsPrimaryKey = False
				colvarFk_Disciplina.IsForeignKey = False
				colvarFk_Disciplina.IsReadOnly = False
				
					schema.Columns.Add(colvarFk_Disciplina)
				
				Dim colvarFk_GrupoOpcaoDisciplinar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 10 is a nullable Int32.
				colvarFk_GrupoOpcaoDisciplinar.ColumnName = "FK_GrupoOpcaoDisciplinar"
				colvarFk_GrupoOpcaoDisciplinar.DataType = DbType.Int32
				colvarFk_GrupoOpcaoDisciplinar.MaxLength = 0
				colvarFk_GrupoOpcaoDisciplinar.AutoIncrement = False
				colvarFk_GrupoOpcaoDisciplinar.IsNullable = True
				colvarFk_GrupoOpcaoDisciplinar.IsPrimaryKey = False
				colvarFk_GrupoOpcaoDisciplinar.IsForeignKey = False
				colvarFk_GrupoOpcaoDisciplinar.IsReadOnly = False
				
					schema.Columns.Add(colvarFk_GrupoOpcaoDisciplinar)
				
				Dim colvarNumeroTurno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 11 is a nullable Int32; its property name matches its database name
				' exactly.
				colvarNumeroTurno.ColumnName = "NumeroTurno"
				colvarNumeroTurno.DataType = DbType.Int32
				colvarNumeroTurno.MaxLength = 0
				colvarNumeroTurno.AutoIncrement = False
				colvarNumeroTurno.IsNullable = True
				colvarNumeroTurno.IsPrimaryKey = False
				colvarNumeroTurno.IsForeignKey = False
				colvarNumeroTurno.IsReadOnly = False
				
					schema.Columns.Add(colvarNumeroTurno)
				
				Dim colvarFk_TipoDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 12 is a nullable Int32.
				colvarFk_TipoDisciplina.ColumnName = "FK_TipoDisciplina"
				colvarFk_TipoDisciplina.DataType = DbType.Int32
				colvarFk_TipoDisciplina.MaxLength = 0
				colvarFk_TipoDisciplina.AutoIncrement = False
				colvarFk_TipoDisciplina.IsNullable = True
				colvarFk_TipoDisciplina.IsPrimaryKey = False
				colvarFk_TipoDisciplina.IsForeignKey = False
				colvarFk_TipoDisciplina.IsReadOnly = False
				
					schema.Columns.Add(colvarFk_TipoDisciplina)
				
				Dim colvarFk_Professor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 13 is a nullable Int32.
				colvarFk_Professor.ColumnName = "FK_Professor"
				colvarFk_Professor.DataType = DbType.Int32
				colvarFk_Professor.MaxLength = 0
				colvarFk_Professor.AutoIncrement = False
				colvarFk_Professor.IsNullable = True
				colvarFk_Professor.IsPrimaryKey = False
				colvarFk_Professor.IsForeignKey = False
				colvarFk_Professor.IsReadOnly = False
				
					schema.Columns.Add(colvarFk_Professor)
				
				Dim colvarObservacoes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 14 is the longest string column, an AnsiString limited to 500
				' characters.
				colvarObservacoes.ColumnName = "Observacoes"
				colvarObservacoes.DataType = DbType.AnsiString
				colvarObservacoes.MaxLength = 500
				colvarObservacoes.AutoIncrement = False
				colvarObservacoes.IsNullable = True
				colvarObservacoes.IsPrimaryKey = False
				colvarObservacoes.IsForeignKey = False
				colvarObservacoes.IsReadOnly = False
				
					schema.Columns.Add(colvarObservacoes)
				
				Dim colvarPeso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 15 is the only floating-point column, held as DbType.Double.
				colvarPeso.ColumnName = "Peso"
				colvarPeso.DataType = DbType.Double
				colvarPeso.MaxLength = 0
				colvarPeso.AutoIncrement = False
				colvarPeso.IsNullable = True
				colvarPeso.IsPrimaryKey = False
				colvarPeso.IsForeignKey = False
				colvarPeso.IsReadOnly = False
				
					schema.Columns.Add(colvarPeso)
				
				Dim colvarDescricaoInstrumento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 16 is an AnsiString limited to 255 characters.
				colvarDescricaoInstrumento.ColumnName = "DescricaoInstrumento"
				colvarDescricaoInstrumento.DataType = DbType.AnsiString
				colvarDescricaoInstrumento.MaxLength = 255
				colvarDescricaoInstrumento.AutoIncrement = False
				colvarDescricaoInstrumento.IsNullable = True
				colvarDescricaoInstrumento.IsPrimaryKey = False
				colvarDescricaoInstrumento.IsForeignKey = False
				colvarDescricaoInstrumento.IsReadOnly = False
				
					schema.Columns.Add(colvarDescricaoInstrumento)
				
				Dim colvarCodigoInstrumento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 17 is a nullable Int32.
				colvarCodigoInstrumento.ColumnName = "CodigoInstrumento"
				colvarCodigoInstrumento.DataType = DbType.Int32
				colvarCodigoInstrumento.MaxLength = 0
				colvarCodigoInstrumento.AutoIncrement = False
				colvarCodigoInstrumento.IsNullable = True
				colvarCodigoInstrumento.IsPrimaryKey = False
				colvarCodigoInstrumento.IsForeignKey = False
				colvarCodigoInstrumento.IsReadOnly = False
				
					schema.Columns.Add(colvarCodigoInstrumento)
				
				Dim colvarFk_Dominio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 18 is a nullable Int32.
				colvarFk_Dominio.ColumnName = "FK_Dominio"
				colvarFk_Dominio.DataType = DbType.Int32
				colvarFk_Dominio.MaxLength = 0
				colvarFk_Dominio.AutoIncrement = False
				colvarFk_Dominio.IsNullable = True
				colvarFk_Dominio.IsPrimaryKey = False
				colvarFk_Dominio.IsForeignKey = False
				colvarFk_Dominio.IsReadOnly = False
				
					schema.Columns.Add(colvarFk_Dominio)
				
				Dim colvarFk_Modulo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 19 is a nullable Int32.
				colvarFk_Modulo.ColumnName = "FK_Modulo"
				colvarFk_Modulo.DataType = DbType.Int32
				colvarFk_Modulo.MaxLength = 0
				colvarFk_Modulo.AutoIncrement = False
				colvarFk_Modulo.IsNullable = True
				colvarFk_Modulo.IsPrimaryKey = False
				colvarFk_Modulo.IsForeignKey = False
				colvarFk_Modulo.IsReadOnly = False
				
					schema.Columns.Add(colvarFk_Modulo)
				
				Dim colvarAplicacaoOrigem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 20 is a nullable Int32.
				colvarAplicacaoOrigem.ColumnName = "AplicacaoOrigem"
				colvarAplicacaoOrigem.DataType = DbType.Int32
				colvarAplicacaoOrigem.MaxLength = 0
				colvarAplicacaoOrigem.AutoIncrement = False
				colvarAplicacaoOrigem.IsNullable = True
				colvarAplicacaoOrigem.IsPrimaryKey = False
				colvarAplicacaoOrigem.IsForeignKey = False
				colvarAplicacaoOrigem.IsReadOnly = False
				
					schema.Columns.Add(colvarAplicacaoOrigem)
				
				Dim colvarPublicarObservacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 21 is the only Boolean column. Its property maps NULL to False.
				colvarPublicarObservacao.ColumnName = "PublicarObservacao"
				colvarPublicarObservacao.DataType = DbType.Boolean
				colvarPublicarObservacao.MaxLength = 0
				colvarPublicarObservacao.AutoIncrement = False
				colvarPublicarObservacao.IsNullable = True
				colvarPublicarObservacao.IsPrimaryKey = False
				colvarPublicarObservacao.IsForeignKey = False
				colvarPublicarObservacao.IsReadOnly = False
				
					schema.Columns.Add(colvarPublicarObservacao)
				
				Dim colvarFk_Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Position 22 is the last column. Its database name is spelled Fk_Ano with a
				' lower-case k, unlike the FK_ prefix used by the other columns, and
				' Columns.Fk_Ano copies that spelling.
				colvarFk_Ano.ColumnName = "Fk_Ano"
				colvarFk_Ano.DataType = DbType.Int32
				colvarFk_Ano.MaxLength = 0
				colvarFk_Ano.AutoIncrement = False
				colvarFk_Ano.IsNullable = True
				colvarFk_Ano.IsPrimaryKey = False
				colvarFk_Ano.IsForeignKey = False
				colvarFk_Ano.IsReadOnly = False
				
					schema.Columns.Add(colvarFk_Ano)
				
				' Assigned only after all 23 columns are added. From here on the Schema getter
				' returns this object instead of calling SetSQLProps again.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_ProfessorTeste",schema)
			End If
		End Sub
		
		''' <summary>
		''' Reads the Schema property rather than BaseSchema, so calling this before any instance
		''' exists still triggers the one-time schema build.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		  
		''' <summary>
		''' The key is read as a plain Integer because its column is non-nullable. Update uses the
		''' setter to point an instance at an existing row.
		''' </summary>
		<XmlAttribute("Pk_ProfessorTeste")> _
		Public Property Pk_ProfessorTeste() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorTeste)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_ProfessorTeste, value)
			End Set
		End Property
		
		''' <summary>
		''' A NULL column reads as 0, so 0 alone cannot tell an empty column from a stored zero.
		''' Check Fk_OfertaProfessor_UnusedHasValue for that. The setter always stores the given
		''' Integer.
		''' </summary>
		<XmlAttribute("Fk_OfertaProfessor_Unused")> _
		Public Property Fk_OfertaProfessor_Unused() As Integer
			Get
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_OfertaProfessor_Unused)
				If Not resultValue.HasValue Then Return 0
				Return resultValue.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_OfertaProfessor_Unused, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting False writes NULL. Setting True writes 0 only when the column is currently NULL
		''' and otherwise keeps the stored value. For example, a stored 7 stays 7, while a stored
		''' NULL becomes 0 and the getter above still returns 0, now with the flag True. XmlIgnore
		''' keeps this flag out of XML output.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_OfertaProfessor_UnusedHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_OfertaProfessor_Unused).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_OfertaProfessor_Unused)
				If Not value Then
					SetColumnValue(Columns.Fk_OfertaProfessor_Unused, Nothing)
				ElseIf value And Not resultValue.HasValue Then
				    SetColumnValue(Columns.Fk_OfertaProfessor_Unused, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' A NULL column reads as 1900-01-01 at midnight. A row that truly stores that date looks
		''' the same, so use DataHasValue to tell the two apart.
		''' </summary>
		<XmlAttribute("Data")> _
		Public Property Data() As DateTime
			Get
				Dim resultValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data)
				If Not resultValue.HasValue Then Return New DateTime(1900,1,1)
				Return resultValue.Value
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.Data, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting True on a NULL column stores 1900-01-01 itself, not the current date. Setting
		''' False clears the column to NULL whatever it held.
		''' </summary>
		<XmlIgnore()> _
		Public Property DataHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.Data).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim resultValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Data)
				If Not value Then
					SetColumnValue(Columns.Data, Nothing)
				ElseIf value And Not resultValue.HasValue Then
				    SetColumnValue(Columns.Data, New DateTime(1900,1,1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' Uses the same NULL-to-0 mapping as the other Integer columns. The setter never writes
		''' NULL, so assigning 0 stores 0.
		''' </summary>
		<XmlAttribute("Fk_TipoAvaliacao")> _
		Public Property Fk_TipoAvaliacao() As Integer
			Get
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoAvaliacao)
				If Not resultValue.HasValue Then Return 0
				Return resultValue.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_TipoAvaliacao, value)
			End Set
		End Property
		
		''' <summary>
		''' The getter re-reads the column on each call, so it reflects any setter call made since.
		''' Assigning False is the only way through this class to write NULL to FK_TipoAvaliacao.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_TipoAvaliacaoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoAvaliacao).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoAvaliacao)
				If Not value Then
					SetColumnValue(Columns.Fk_TipoAvaliacao, Nothing)
				ElseIf value And Not resultValue.HasValue Then
				    SetColumnValue(Columns.Fk_TipoAvaliacao, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Returns 1900-01-01 for NULL. Insert and Update assign this property from their
		''' arguments, so it holds whatever the caller passed.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim resultValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not resultValue.HasValue Then Return New DateTime(1900,1,1)
				Return resultValue.Value
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting True on a NULL column stores the 1900-01-01 sentinel. Setting True on a dated
		''' column leaves it as it is.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim resultValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not resultValue.HasValue Then
				    SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' String columns have no HasValue companion, so NULL comes back as Nothing. The setter
		''' passes the value through unchanged, and the 50-character limit is recorded only in the
		''' schema column.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		''' <summary>
		''' A NULL column reads as 1900-01-01, like the other DateTime properties.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim resultValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not resultValue.HasValue Then Return New DateTime(1900,1,1)
				Return resultValue.Value
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' When ModifiedOn is NULL, setting True stores 1900-01-01; setting False always clears it
		''' to NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim resultValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not resultValue.HasValue Then
				    SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' Passes string values through as they are, with Nothing read back for a NULL column.
		''' </summary>
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		''' <summary>
		''' Example: a row with FK_Turma NULL gives Fk_Turma = 0 and Fk_TurmaHasValue = False. After
		''' assigning Fk_Turma = 12, the two read 12 and True.
		''' </summary>
		<XmlAttribute("Fk_Turma")> _
		Public Property Fk_Turma() As Integer
			Get
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
				If Not resultValue.HasValue Then Return 0
				Return resultValue.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Turma, value)
			End Set
		End Property
		
		''' <summary>
		''' When the column is NULL, setting True stores 0; when it already holds a number, the
		''' number is kept.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_TurmaHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
				If Not value Then
					SetColumnValue(Columns.Fk_Turma, Nothing)
				ElseIf value And Not resultValue.HasValue Then
				    SetColumnValue(Columns.Fk_Turma, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0. Assigning any Integer, including 0, makes FK_Disciplina non-NULL.
		''' </summary>
		<XmlAttribute("Fk_Disciplina")> _
		Public Property Fk_Disciplina() As Integer
			Get
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
				If Not resultValue.HasValue Then Return 0
				Return resultValue.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Disciplina, value)
			End Set
		End Property
		
		''' <summary>
		''' False clears the column to NULL, and True fills it with 0 only if it was NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_DisciplinaHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
				If Not value Then
					SetColumnValue(Columns.Fk_Disciplina, Nothing)
				ElseIf value And Not resultValue.HasValue Then
				    SetColumnValue(Columns.Fk_Disciplina, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0, and the setter stores the given value directly.
		''' </summary>
		<XmlAttribute("Fk_GrupoOpcaoDisciplinar")> _
		Public Property Fk_GrupoOpcaoDisciplinar() As Integer
			Get
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_GrupoOpcaoDisciplinar)
				If Not resultValue.HasValue Then Return 0
				Return resultValue.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, value)
			End Set
		End Property
		
		''' <summary>
		''' The flag toggles NULL for FK_GrupoOpcaoDisciplinar without changing a value that is
		''' already present.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_GrupoOpcaoDisciplinarHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_GrupoOpcaoDisciplinar).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_GrupoOpcaoDisciplinar)
				If Not value Then
					SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, Nothing)
				ElseIf value And Not resultValue.HasValue Then
				    SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0, so a stored 0 and an empty column read the same here.
		''' </summary>
		<XmlAttribute("NumeroTurno")> _
		Public Property NumeroTurno() As Integer
			Get
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroTurno)
				If Not resultValue.HasValue Then Return 0
				Return resultValue.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.NumeroTurno, value)
			End Set
		End Property
		
		''' <summary>
		''' Reports whether NumeroTurno is non-NULL. Setting it True on an empty column stores 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property NumeroTurnoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroTurno).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroTurno)
				If Not value Then
					SetColumnValue(Columns.NumeroTurno, Nothing)
				ElseIf value And Not resultValue.HasValue Then
				    SetColumnValue(Columns.NumeroTurno, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0 through the same Nullable unwrap as the other Integer columns.
		''' </summary>
		<XmlAttribute("Fk_TipoDisciplina")> _
		Public Property Fk_TipoDisciplina() As Integer
			Get
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoDisciplina)
				If Not resultValue.HasValue Then Return 0
				Return resultValue.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_TipoDisciplina, value)
			End Set
		End Property
		
		''' <summary>
		''' False writes NULL. True writes 0 only over NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_TipoDisciplinaHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoDisciplina).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoDisciplina)
				If Not value Then
					SetColumnValue(Columns.Fk_TipoDisciplina, Nothing)
				ElseIf value And Not resultValue.HasValue Then
				    SetColumnValue(Columns.Fk_TipoDisciplina, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0. Insert and Update always pass a value here, so rows written through
		''' them never leave FK_Professor NULL.
		''' </summary>
		<XmlAttribute("Fk_Professor")> _
		Public Property Fk_Professor() As Integer
			Get
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor)
				If Not resultValue.HasValue Then Return 0
				Return resultValue.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Professor, value)
			End Set
		End Property
		
		''' <summary>
		''' The getter re-reads the column each time. The setter clears it to NULL or seeds it with
		''' 0 when it was empty.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_ProfessorHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Professor)
				If Not value Then
					SetColumnValue(Columns.Fk_Professor, Nothing)
				ElseIf value And Not resultValue.HasValue Then
				    SetColumnValue(Columns.Fk_Professor, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Reads Nothing for NULL. The 500-character limit lives in the schema; the setter does no
		''' length check.
		''' </summary>
		<XmlAttribute("Observacoes")> _
		Public Property Observacoes() As String
			Get
				Return GetColumnValue(Of String)(Columns.Observacoes)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Observacoes, value)
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0.0, the same value a weight of zero would read, so use PesoHasValue to
		''' tell them apart.
		''' </summary>
		<XmlAttribute("Peso")> _
		Public Property Peso() As Double
			Get
				Dim resultValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Peso)
				If Not resultValue.HasValue Then Return 0
				Return resultValue.Value
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Peso, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting True on a NULL Peso stores 0, and setting False clears it to NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property PesoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Double))(Columns.Peso).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim resultValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Peso)
				If Not value Then
					SetColumnValue(Columns.Peso, Nothing)
				ElseIf value And Not resultValue.HasValue Then
				    SetColumnValue(Columns.Peso, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Reads Nothing for NULL. The schema caps it at 255 characters.
		''' </summary>
		<XmlAttribute("DescricaoInstrumento")> _
		Public Property DescricaoInstrumento() As String
			Get
				Return GetColumnValue(Of String)(Columns.DescricaoInstrumento)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DescricaoInstrumento, value)
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0, and the setter stores the given Integer directly.
		''' </summary>
		<XmlAttribute("CodigoInstrumento")> _
		Public Property CodigoInstrumento() As Integer
			Get
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodigoInstrumento)
				If Not resultValue.HasValue Then Return 0
				Return resultValue.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.CodigoInstrumento, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting True stores 0 only when CodigoInstrumento is NULL; setting False clears it.
		''' </summary>
		<XmlIgnore()> _
		Public Property CodigoInstrumentoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.CodigoInstrumento).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodigoInstrumento)
				If Not value Then
					SetColumnValue(Columns.CodigoInstrumento, Nothing)
				ElseIf value And Not resultValue.HasValue Then
				    SetColumnValue(Columns.CodigoInstrumento, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0 through the shared Nullable unwrap.
		''' </summary>
		<XmlAttribute("Fk_Dominio")> _
		Public Property Fk_Dominio() As Integer
			Get
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Dominio)
				If Not resultValue.HasValue Then Return 0
				Return resultValue.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Dominio, value)
			End Set
		End Property
		
		''' <summary>
		''' False writes NULL. True seeds the column with 0 only when it is empty.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_DominioHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Dominio).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Dominio)
				If Not value Then
					SetColumnValue(Columns.Fk_Dominio, Nothing)
				ElseIf value And Not resultValue.HasValue Then
				    SetColumnValue(Columns.Fk_Dominio, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0, and the setter stores whatever Integer it receives.
		''' </summary>
		<XmlAttribute("Fk_Modulo")> _
		Public Property Fk_Modulo() As Integer
			Get
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Modulo)
				If Not resultValue.HasValue Then Return 0
				Return resultValue.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Modulo, value)
			End Set
		End Property
		
		''' <summary>
		''' Distinguishes a NULL FK_Modulo from a stored 0. Setting True over NULL stores 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_ModuloHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Modulo).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Modulo)
				If Not value Then
					SetColumnValue(Columns.Fk_Modulo, Nothing)
				ElseIf value And Not resultValue.HasValue Then
				    SetColumnValue(Columns.Fk_Modulo, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0, and the setter stores the given Integer.
		''' </summary>
		<XmlAttribute("AplicacaoOrigem")> _
		Public Property AplicacaoOrigem() As Integer
			Get
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AplicacaoOrigem)
				If Not resultValue.HasValue Then Return 0
				Return resultValue.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.AplicacaoOrigem, value)
			End Set
		End Property
		
		''' <summary>
		''' False clears AplicacaoOrigem to NULL. True fills it with 0 only when it was NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property AplicacaoOrigemHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.AplicacaoOrigem).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AplicacaoOrigem)
				If Not value Then
					SetColumnValue(Columns.AplicacaoOrigem, Nothing)
				ElseIf value And Not resultValue.HasValue Then
				    SetColumnValue(Columns.AplicacaoOrigem, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as False, so without PublicarObservacaoHasValue a stored False cannot be told
		''' from an empty column.
		''' </summary>
		<XmlAttribute("PublicarObservacao")> _
		Public Property PublicarObservacao() As Boolean
			Get
				Dim resultValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PublicarObservacao)
				If Not resultValue.HasValue Then Return False
				Return resultValue.Value
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.PublicarObservacao, value)
			End Set
		End Property
		
		''' <summary>
		''' Setting True on a NULL column stores False. The flag then reads True while
		''' PublicarObservacao still reads False.
		''' </summary>
		<XmlIgnore()> _
		Public Property PublicarObservacaoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Boolean))(Columns.PublicarObservacao).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim resultValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.PublicarObservacao)
				If Not value Then
					SetColumnValue(Columns.PublicarObservacao, Nothing)
				ElseIf value And Not resultValue.HasValue Then
				    SetColumnValue(Columns.PublicarObservacao, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0 for the Fk_Ano column.
		''' </summary>
		<XmlAttribute("Fk_Ano")> _
		Public Property Fk_Ano() As Integer
			Get
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano)
				If Not resultValue.HasValue Then Return 0
				Return resultValue.Value
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Ano, value)
			End Set
		End Property
		
		''' <summary>
		''' This is the last HasValue flag, with the same rules: False writes NULL, and True writes
		''' 0 only over NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_AnoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim resultValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano)
				If Not value Then
					SetColumnValue(Columns.Fk_Ano, Nothing)
				ElseIf value And Not resultValue.HasValue Then
				    SetColumnValue(Columns.Fk_Ano, 0)
				End If
			End Set
		End Property
		
		#End Region
		
		#Region "Shared Insert, Updates, Deletes"
		
		''' <summary>
		''' Creates and saves one new row with one argument per column, skipping the auto-increment
		''' key. The numeric, date and boolean parameters are non-nullable, so each such column
		''' receives the value passed: 0 stores 0, and 1900-01-01 stores that date. No argument maps
		''' to NULL. Being a Sub, it does not return the new key.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_OfertaProfessor_Unused As Integer, ByVal varData As DateTime, ByVal varFk_TipoAvaliacao As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_Turma As Integer, ByVal varFk_Disciplina As Integer, ByVal varFk_GrupoOpcaoDisciplinar As Integer, ByVal varNumeroTurno As Integer, ByVal varFk_TipoDisciplina As Integer, ByVal varFk_Professor As Integer, ByVal varObservacoes As String, ByVal varPeso As Double, ByVal varDescricaoInstrumento As String, ByVal varCodigoInstrumento As Integer, ByVal varFk_Dominio As Integer, ByVal varFk_Modulo As Integer, ByVal varAplicacaoOrigem As Integer, ByVal varPublicarObservacao As Boolean, ByVal varFk_Ano As Integer)
			' The parameterless constructor builds the schema, applies defaults and marks the item
			' new, which makes the Save below an insert.
			Dim item As ProfessorTeste = New ProfessorTeste()
			
			' Each assignment goes through the typed setter, which writes its column through
			' SetColumnValue under the matching Columns name.
			item.Fk_OfertaProfessor_Unused = varFk_OfertaProfessor_Unused
			
			item.Data = varData
			
			item.Fk_TipoAvaliacao = varFk_TipoAvaliacao
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.Fk_Turma = varFk_Turma
			
			item.Fk_Disciplina = varFk_Disciplina
			
			item.Fk_GrupoOpcaoDisciplinar = varFk_GrupoOpcaoDisciplinar
			
			item.NumeroTurno = varNumeroTurno
			
			item.Fk_TipoDisciplina = varFk_TipoDisciplina
			
			item.Fk_Professor = varFk_Professor
			
			item.Observacoes = varObservacoes
			
			item.Peso = varPeso
			
			item.DescricaoInstrumento = varDescricaoInstrumento
			
			item.CodigoInstrumento = varCodigoInstrumento
			
			item.Fk_Dominio = varFk_Dominio
			
			item.Fk_Modulo = varFk_Modulo
			
			item.AplicacaoOrigem = varAplicacaoOrigem
			
			item.PublicarObservacao = varPublicarObservacao
			
			item.Fk_Ano = varFk_Ano
			
			' The name handed to Save comes from the web request's user when an HttpContext
			' exists, otherwise from the thread's current principal. This lets the method run both
			' inside and outside a web request.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Overwrites the row whose key is varPk_ProfessorTeste with every argument given. Nothing
		''' is read from the database first, so every column, CreatedOn and CreatedBy included,
		''' takes the passed value. A caller that wants to keep a column unchanged must pass its
		''' current value.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_ProfessorTeste As Integer, ByVal varFk_OfertaProfessor_Unused As Integer, ByVal varData As DateTime, ByVal varFk_TipoAvaliacao As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_Turma As Integer, ByVal varFk_Disciplina As Integer, ByVal varFk_GrupoOpcaoDisciplinar As Integer, ByVal varNumeroTurno As Integer, ByVal varFk_TipoDisciplina As Integer, ByVal varFk_Professor As Integer, ByVal varObservacoes As String, ByVal varPeso As Double, ByVal varDescricaoInstrumento As String, ByVal varCodigoInstrumento As Integer, ByVal varFk_Dominio As Integer, ByVal varFk_Modulo As Integer, ByVal varAplicacaoOrigem As Integer, ByVal varPublicarObservacao As Boolean, ByVal varFk_Ano As Integer)
			' The constructor marks this instance as new; only the IsNew line below turns the Save
			' into an update.
			Dim item As ProfessorTeste = New ProfessorTeste()
			
				' The key value identifies which row the update targets.
				item.Pk_ProfessorTeste = varPk_ProfessorTeste
			
				item.Fk_OfertaProfessor_Unused = varFk_OfertaProfessor_Unused
			
				item.Data = varData
			
				item.Fk_TipoAvaliacao = varFk_TipoAvaliacao
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
				item.Fk_Turma = varFk_Turma
			
				item.Fk_Disciplina = varFk_Disciplina
			
				item.Fk_GrupoOpcaoDisciplinar = varFk_GrupoOpcaoDisciplinar
			
				item.NumeroTurno = varNumeroTurno
			
				item.Fk_TipoDisciplina = varFk_TipoDisciplina
			
				item.Fk_Professor = varFk_Professor
			
				item.Observacoes = varObservacoes
			
				item.Peso = varPeso
			
				item.DescricaoInstrumento = varDescricaoInstrumento
			
				item.CodigoInstrumento = varCodigoInstrumento
			
				item.Fk_Dominio = varFk_Dominio
			
				item.Fk_Modulo = varFk_Modulo
			
				item.AplicacaoOrigem = varAplicacaoOrigem
			
				item.PublicarObservacao = varPublicarObservacao
			
				item.Fk_Ano = varFk_Ano
			
			' Without this line the new state set by MarkNew would stand, and Save would insert a
			' row instead of updating the existing one.
			item.IsNew = False
			
			' Uses the same choice of identity name as Insert.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Typed Columns"
		
		
        ''' <summary>
        ''' Returns the schema column by position; index 0 is the first column added in
        ''' GetTableSchema. Going through Schema also triggers the one-time build when needed.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ProfessorTesteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        
        
        ''' <summary>
        ''' Index 1, the column named FK_OfertaProfessor_unused.
        ''' </summary>
        Public Shared ReadOnly Property Fk_OfertaProfessor_UnusedColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        
        
        ''' <summary>
        ''' Index 2, the Data column.
        ''' </summary>
        Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_TipoAvaliacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        
        
        ''' <summary>
        ''' Index 5, the 50-character CreatedBy column.
        ''' </summary>
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_GrupoOpcaoDisciplinarColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property NumeroTurnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_TipoDisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        
        
        
        ''' <summary>
        ''' Index 14, the 500-character Observacoes column.
        ''' </summary>
        Public Shared ReadOnly Property ObservacoesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property
        
        
        
        ''' <summary>
        ''' Index 15, the Double column Peso.
        ''' </summary>
        Public Shared ReadOnly Property PesoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property DescricaoInstrumentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property CodigoInstrumentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_DominioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property Fk_ModuloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property
        
        
        
        Public Shared ReadOnly Property AplicacaoOrigemColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property
        
        
        
        ''' <summary>
        ''' Index 21, the Boolean column.
        ''' </summary>
        Public Shared ReadOnly Property PublicarObservacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property
        
        
        
        ''' <summary>
        ''' Index 22, the last position, matching the final Add in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Fk_AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(22)
            End Get
        End Property
        
        
		#End Region	
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds each database column name as a shared string. The property accessors key on these
		''' names, and callers can pass them to the column-value constructor. Each value must
		''' therefore equal the ColumnName set in GetTableSchema character for character.
		''' </summary>
		Public Structure Columns
			
			 Public x As Integer

		 ''' <summary>
		 ''' Matches the database name PK_ProfessorTeste, which differs from the property name only
		 ''' in case.
		 ''' </summary>
		 Public Shared Pk_ProfessorTeste As String = "PK_ProfessorTeste"
		 ''' <summary>
		 ''' Keeps the database spelling with a lower-case unused.
		 ''' </summary>
		 Public Shared Fk_OfertaProfessor_Unused As String = "FK_OfertaProfessor_unused"
		 Public Shared Data As String = "Data"
		 Public Shared Fk_TipoAvaliacao As String = "FK_TipoAvaliacao"
		 Public Shared CreatedOn As String = "CreatedOn"
		 Public Shared CreatedBy As String = "CreatedBy"
		 Public Shared ModifiedOn As String = "ModifiedOn"
		 Public Shared ModifiedBy As String = "ModifiedBy"
		 Public Shared Fk_Turma As String = "FK_Turma"
		 Public Shared Fk_Disciplina As String = "FK_Disciplina"
		 Public Shared Fk_GrupoOpcaoDisciplinar As String = "FK_GrupoOpcaoDisciplinar"
		 Public Shared NumeroTurno As String = "NumeroTurno"
		 Public Shared Fk_TipoDisciplina As String = "FK_TipoDisciplina"
		 Public Shared Fk_Professor As String = "FK_Professor"
		 ''' <summary>
		 ''' Plain name with no FK_ prefix, identical in the database and in the property.
		 ''' </summary>
		 Public Shared Observacoes As String = "Observacoes"
		 Public Shared Peso As String = "Peso"
		 Public Shared DescricaoInstrumento As String = "DescricaoInstrumento"
		 Public Shared CodigoInstrumento As String = "CodigoInstrumento"
		 Public Shared Fk_Dominio As String = "FK_Dominio"
		 Public Shared Fk_Modulo As String = "FK_Modulo"
		 Public Shared AplicacaoOrigem As String = "AplicacaoOrigem"
		 Public Shared PublicarObservacao As String = "PublicarObservacao"
		 ''' <summary>
		 ''' Spelled Fk_Ano to match the schema, unlike the FK_ prefix of the other key-like
		 ''' columns.
		 ''' </summary>
		 Public Shared Fk_Ano As String = "Fk_Ano"
			
		End Structure
		#End Region	
		
	End Class
End Namespace
