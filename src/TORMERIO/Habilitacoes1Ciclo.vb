' Maps one row of the D_Habilitacoes1Ciclo table onto typed properties and shared helpers, using
' SubSonic's ActiveRecord base. Each constructor first calls SetSQLProps, which builds the
' 18-column table schema once, stores it in BaseSchema and registers it with the
' SubSonicProviderIdentificacao provider. The column accessors, CreateQuery and the index-based
' column properties all depend on that schema. Properties read and write through GetColumnValue
' and SetColumnValue, keyed by the name strings in the Columns structure. They turn database NULL
' into 0, False or a fixed date, and paired HasValue properties report or set the NULL state. The
' shared Insert and Update build an instance from flat arguments and save it under the current web
' or thread user name.
Option Explicit On
Option Strict On

Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.TORMERIO
	''' <summary>
	''' ActiveRecord class that wraps the D_Habilitacoes1Ciclo table.
	''' </summary>
	<Serializable()> _
	Public Class Habilitacoes1Ciclo
		Inherits ActiveRecord(Of Habilitacoes1Ciclo)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved record. The schema is built before SetDefaults runs, so that the
		''' defaults and the later MarkNew calls have the column collection to work against.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Alternative constructor that does not call SetDefaults at all. With True it applies
		''' ForceDefaults instead; with False the record starts with neither set of defaults. In
		''' both cases it is marked new, so a Save without changing IsNew inserts.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			' The choice between ForceDefaults and no defaults rests only on this flag. Callers
			' that pass False get whatever values the base class holds before any property is
			' assigned.
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' Private wrapper so that the parameterless, key and column/value constructors share one
		''' call point for SetDefaults.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row by primary key value. Defaults are applied first, so columns the
		''' load does not fill keep their default values. The schema must exist before LoadByKey can
		''' resolve the key column, which is why SetSQLProps comes first.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads the row that matches one column value; columnName should be one of the strings in
		''' Columns, such as Columns.Fk_Aluno. As with the key constructor, the schema and defaults
		''' are set up before the load.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Shared entry point used by every constructor and by the Schema property. It only
		''' delegates to GetTableSchema, whose IsSchemaInitialized guard makes repeated calls cheap.
		''' </summary>
		Protected Shared Sub SetSQLProps()
            GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Shared access to the table definition without creating an instance. It builds the schema
		''' on first use if nothing has populated BaseSchema yet.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' Lazy initialisation: CreateQuery or any column property may be reached before
				' any constructor has run, so a null BaseSchema triggers the build here.
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
        End Property

        ''' <summary>
        ''' Builds the column list in a fixed order: PK_Habilitacoes1Ciclo first and ModifiedBy
        ''' eighteenth. The column properties further down return entries by position, so they
        ''' depend on this order. Inserting, removing or reordering an Add call shifts every index
        ''' after it.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' Guard so the schema is assembled and registered at most once per the base class's
            ' initialisation flag. Later calls fall straight through and reuse BaseSchema.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("D_Habilitacoes1Ciclo", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                ' Starts from an empty collection, so the position of each column equals the order
                ' of the Add calls below.
                schema.Columns = New TableSchema.TableColumnCollection()
                ' Queries generated from this schema qualify the table with the dbo schema name.
                schema.SchemaName = "dbo"
                '/schema declaration

                Dim colvarPk_Habilitacoes1Ciclo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_Habilitacoes1Ciclo.ColumnName = "PK_Habilitacoes1Ciclo"
                colvarPk_Habilitacoes1Ciclo.DataType = DbType.Int32
                colvarPk_Habilitacoes1Ciclo.MaxLength = 0
                ' Auto-increment tells SubSonic the database assigns this value on insert. This is
                ' why Insert never sets Pk_Habilitacoes1Ciclo, while Update must supply it to find
                ' the row.
                colvarPk_Habilitacoes1Ciclo.AutoIncrement = True
                colvarPk_Habilitacoes1Ciclo.IsNullable = False
                ' Marks this column as the key that LoadByKey and update statements match against.
                colvarPk_Habilitacoes1Ciclo.IsPrimaryKey = True
                colvarPk_Habilitacoes1Ciclo.IsForeignKey = False
                colvarPk_Habilitacoes1Ciclo.IsReadOnly = False

                schema.Columns.Add(colvarPk_Habilitacoes1Ciclo)

                ' Integer column that allows NULL. The typed property below turns NULL into 0, and
                ' Fk_AlunoHasValue tells the two apart.
                Dim colvarFk_Aluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Aluno.ColumnName = "FK_Aluno"
                colvarFk_Aluno.DataType = DbType.Int32
                colvarFk_Aluno.MaxLength = 0
                colvarFk_Aluno.AutoIncrement = False
                ' Nullable in the schema. This is the reason the property getter reads it as
                ' Nullable(Of Integer) and not as a plain Integer.
                colvarFk_Aluno.IsNullable = True
                colvarFk_Aluno.IsPrimaryKey = False
                colvarFk_Aluno.IsForeignKey = False
                colvarFk_Aluno.IsReadOnly = False

                schema.Columns.Add(colvarFk_Aluno)

                Dim colvarFk_NivelEscolar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_NivelEscolar.ColumnName = "FK_NivelEscolar"
                colvarFk_NivelEscolar.DataType = DbType.Int32
                colvarFk_NivelEscolar.MaxLength = 0
                colvarFk_NivelEscolar.AutoIncrement = False
                colvarFk_NivelEscolar.IsNullable = True
                colvarFk_NivelEscolar.IsPrimaryKey = False
                colvarFk_NivelEscolar.IsForeignKey = False
                colvarFk_NivelEscolar.IsReadOnly = False

                schema.Columns.Add(colvarFk_NivelEscolar)

                Dim colvarFk_Curriculo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Curriculo.ColumnName = "FK_Curriculo"
                colvarFk_Curriculo.DataType = DbType.Int32
                colvarFk_Curriculo.MaxLength = 0
                colvarFk_Curriculo.AutoIncrement = False
                colvarFk_Curriculo.IsNullable = True
                colvarFk_Curriculo.IsPrimaryKey = False
                colvarFk_Curriculo.IsForeignKey = False
                colvarFk_Curriculo.IsReadOnly = False

                schema.Columns.Add(colvarFk_Curriculo)

                ' First text column, stored at position 4. Its string property returns whatever
                ' GetColumnValue yields for NULL, with no substitute value.
                Dim colvarNomeCurriculo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNomeCurriculo.ColumnName = "NomeCurriculo"
                ' AnsiString maps to a non-Unicode string type in the provider. Characters outside
                ' the database code page may not round-trip.
                colvarNomeCurriculo.DataType = DbType.AnsiString
                ' Length limit for NomeCurriculo; the AnoLect text columns, CreatedBy and
                ' ModifiedBy use 50 instead. Integer, Boolean and DateTime columns leave MaxLength
                ' at 0.
                colvarNomeCurriculo.MaxLength = 255
                colvarNomeCurriculo.AutoIncrement = False
                colvarNomeCurriculo.IsNullable = True
                colvarNomeCurriculo.IsPrimaryKey = False
                colvarNomeCurriculo.IsForeignKey = False
                colvarNomeCurriculo.IsReadOnly = False

                schema.Columns.Add(colvarNomeCurriculo)

                ' The four year groups each add an integer column followed by its text column. For
                ' example, AnoLect1Ano lands at index 5 and AnoLect1AnoTexto at 6, through
                ' AnoLect4AnoTexto at 12.
                Dim colvarAnoLect1Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoLect1Ano.ColumnName = "AnoLect1Ano"
                colvarAnoLect1Ano.DataType = DbType.Int32
                colvarAnoLect1Ano.MaxLength = 0
                colvarAnoLect1Ano.AutoIncrement = False
                colvarAnoLect1Ano.IsNullable = True
                colvarAnoLect1Ano.IsPrimaryKey = False
                colvarAnoLect1Ano.IsForeignKey = False
                colvarAnoLect1Ano.IsReadOnly = False

                schema.Columns.Add(colvarAnoLect1Ano)

                ' Text companion of AnoLect1Ano, limited to 50 characters. Nothing in this class
                ' keeps it in step with the integer column.
                Dim colvarAnoLect1AnoTexto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoLect1AnoTexto.ColumnName = "AnoLect1AnoTexto"
                colvarAnoLect1AnoTexto.DataType = DbType.AnsiString
                colvarAnoLect1AnoTexto.MaxLength = 50
                colvarAnoLect1AnoTexto.AutoIncrement = False
                colvarAnoLect1AnoTexto.IsNullable = True
                colvarAnoLect1AnoTexto.IsPrimaryKey = False
                colvarAnoLect1AnoTexto.IsForeignKey = False
                colvarAnoLect1AnoTexto.IsReadOnly = False

                schema.Columns.Add(colvarAnoLect1AnoTexto)

                Dim colvarAnoLect2Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoLect2Ano.ColumnName = "AnoLect2Ano"
                colvarAnoLect2Ano.DataType = DbType.Int32
                colvarAnoLect2Ano.MaxLength = 0
                colvarAnoLect2Ano.AutoIncrement = False
                colvarAnoLect2Ano.IsNullable = True
                colvarAnoLect2Ano.IsPrimaryKey = False
                colvarAnoLect2Ano.IsForeignKey = False
                colvarAnoLect2Ano.IsReadOnly = False

                schema.Columns.Add(colvarAnoLect2Ano)

                Dim colvarAnoLect2AnoTexto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoLect2AnoTexto.ColumnName = "AnoLect2AnoTexto"
                colvarAnoLect2AnoTexto.DataType = DbType.AnsiString
                colvarAnoLect2AnoTexto.MaxLength = 50
                colvarAnoLect2AnoTexto.AutoIncrement = False
                colvarAnoLect2AnoTexto.IsNullable = True
                colvarAnoLect2AnoTexto.IsPrimaryKey = False
                colvarAnoLect2AnoTexto.IsForeignKey = False
                colvarAnoLect2AnoTexto.IsReadOnly = False

                schema.Columns.Add(colvarAnoLect2AnoTexto)

                Dim colvarAnoLect3Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoLect3Ano.ColumnName = "AnoLect3Ano"
                colvarAnoLect3Ano.DataType = DbType.Int32
                colvarAnoLect3Ano.MaxLength = 0
                colvarAnoLect3Ano.AutoIncrement = False
                colvarAnoLect3Ano.IsNullable = True
                colvarAnoLect3Ano.IsPrimaryKey = False
                colvarAnoLect3Ano.IsForeignKey = False
                colvarAnoLect3Ano.IsReadOnly = False

                schema.Columns.Add(colvarAnoLect3Ano)

                Dim colvarAnoLect3AnoTexto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoLect3AnoTexto.ColumnName = "AnoLect3AnoTexto"
                colvarAnoLect3AnoTexto.DataType = DbType.AnsiString
                colvarAnoLect3AnoTexto.MaxLength = 50
                colvarAnoLect3AnoTexto.AutoIncrement = False
                colvarAnoLect3AnoTexto.IsNullable = True
                colvarAnoLect3AnoTexto.IsPrimaryKey = False
                colvarAnoLect3AnoTexto.IsForeignKey = False
                colvarAnoLect3AnoTexto.IsReadOnly = False

                schema.Columns.Add(colvarAnoLect3AnoTexto)

                Dim colvarAnoLect4Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoLect4Ano.ColumnName = "AnoLect4Ano"
                colvarAnoLect4Ano.DataType = DbType.Int32
                colvarAnoLect4Ano.MaxLength = 0
                colvarAnoLect4Ano.AutoIncrement = False
                colvarAnoLect4Ano.IsNullable = True
                colvarAnoLect4Ano.IsPrimaryKey = False
                colvarAnoLect4Ano.IsForeignKey = False
                colvarAnoLect4Ano.IsReadOnly = False

                schema.Columns.Add(colvarAnoLect4Ano)

                Dim colvarAnoLect4AnoTexto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoLect4AnoTexto.ColumnName = "AnoLect4AnoTexto"
                colvarAnoLect4AnoTexto.DataType = DbType.AnsiString
                colvarAnoLect4AnoTexto.MaxLength = 50
                colvarAnoLect4AnoTexto.AutoIncrement = False
                colvarAnoLect4AnoTexto.IsNullable = True
                colvarAnoLect4AnoTexto.IsPrimaryKey = False
                colvarAnoLect4AnoTexto.IsForeignKey = False
                colvarAnoLect4AnoTexto.IsReadOnly = False

                schema.Columns.Add(colvarAnoLect4AnoTexto)

                ' Nullable Boolean column at index 13. Its property maps NULL to False, so
                ' RegistoManualHasValue is the only way to tell "not set" from False.
                Dim colvarRegistoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarRegistoManual.ColumnName = "RegistoManual"
                colvarRegistoManual.DataType = DbType.Boolean
                colvarRegistoManual.MaxLength = 0
                colvarRegistoManual.AutoIncrement = False
                colvarRegistoManual.IsNullable = True
                colvarRegistoManual.IsPrimaryKey = False
                colvarRegistoManual.IsForeignKey = False
                colvarRegistoManual.IsReadOnly = False

                schema.Columns.Add(colvarRegistoManual)

                ' Audit-style columns follow at indexes 14 to 17. This class writes them only from
                ' the values passed in by callers; nothing here fills them automatically.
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

                ' User name column, limited to 50 characters like the other short text columns.
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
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

                ' Publishes the finished schema to the base class and then registers it with the
                ' provider under the table name. Both steps must happen after all eighteen Add
                ' calls, or readers of Schema and provider-side lookups would see an incomplete
                ' column list.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_Habilitacoes1Ciclo", schema)
            End If
        End Sub
        
        #End Region
		
		#Region "Query Accessor"
		''' <summary>
		''' Returns a SubSonic Query over this table's schema. Reading Schema here builds the schema
		''' if it does not exist yet, so this works before any instance is created.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' Primary key property. Reading it uses a non-nullable Integer, because the schema marks
		''' the column not nullable.
		''' </summary>
		<XmlAttribute("Pk_Habilitacoes1Ciclo")> _
		Public Property Pk_Habilitacoes1Ciclo() As Integer
			Get
				' Reads from the record's in-memory column values, not from the database. On a
				' new, unsaved record it returns whatever that store holds before any insert.
				Return GetColumnValue(Of Integer)(Habilitacoes1Ciclo.Columns.Pk_Habilitacoes1Ciclo)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Habilitacoes1Ciclo.Columns.Pk_Habilitacoes1Ciclo, value)
			End Set
		End Property
		
		''' <summary>
		''' Nullable foreign key exposed as a plain Integer for XML serialisation and data binding.
		''' NULL reads as 0, so callers must check Fk_AlunoHasValue when 0 could be a real value.
		''' </summary>
		<XmlAttribute("Fk_Aluno")> _
		Public Property Fk_Aluno() As Integer
			Get
				' Example: a row with FK_Aluno NULL gives HasValue False, and the getter returns
				' 0; a row with 57 returns 57.
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.Fk_Aluno)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Habilitacoes1Ciclo.Columns.Fk_Aluno, value)
			End Set
		End Property
		
		''' <summary>
		''' Reports or sets the NULL state of FK_Aluno. It is left out of XML serialisation, so only
		''' Fk_Aluno itself travels in XML.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_AlunoHasValue() As Boolean
			Get
				' True only when the stored value is not NULL. A stored 0 counts as having a
				' value.
				If GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.Fk_Aluno).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' The current value is read first so that setting True can keep an existing number
				' instead of overwriting it.
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.Fk_Aluno)
				' Setting False always clears the column to NULL. Setting True on a NULL column
				' stores 0, and setting True on a column that already holds a value, say 12,
				' changes nothing.
				If Not value Then
					SetColumnValue(Habilitacoes1Ciclo.Columns.Fk_Aluno, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					' Only reached when value is True and the column is NULL, because the first
					' branch has already handled False.
					SetColumnValue(Habilitacoes1Ciclo.Columns.Fk_Aluno, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Same pattern as Fk_Aluno: NULL reads as 0, and Fk_NivelEscolarHasValue exposes or
		''' controls the NULL state.
		''' </summary>
		<XmlAttribute("Fk_NivelEscolar")> _
		Public Property Fk_NivelEscolar() As Integer
			Get
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.Fk_NivelEscolar)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Habilitacoes1Ciclo.Columns.Fk_NivelEscolar, value)
			End Set
		End Property
		
		''' <summary>
		''' Setter rules match Fk_AlunoHasValue: False writes NULL, True on NULL writes 0, and True
		''' on a non-NULL value leaves it alone.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_NivelEscolarHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.Fk_NivelEscolar).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.Fk_NivelEscolar)
				If Not value Then
					SetColumnValue(Habilitacoes1Ciclo.Columns.Fk_NivelEscolar, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Habilitacoes1Ciclo.Columns.Fk_NivelEscolar, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Same pattern for FK_Curriculo. Assigning any Integer through this setter, including 0,
		''' stores that number and never NULL.
		''' </summary>
		<XmlAttribute("Fk_Curriculo")> _
		Public Property Fk_Curriculo() As Integer
			Get
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.Fk_Curriculo)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Habilitacoes1Ciclo.Columns.Fk_Curriculo, value)
			End Set
		End Property
		
		''' <summary>
		''' NULL-state companion of Fk_Curriculo; a column holding 0 still reports True.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_CurriculoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.Fk_Curriculo).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.Fk_Curriculo)
				If Not value Then
					SetColumnValue(Habilitacoes1Ciclo.Columns.Fk_Curriculo, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Habilitacoes1Ciclo.Columns.Fk_Curriculo, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' String property with no NULL handling of its own. The value comes back as the base class
		''' returns it, and the schema allows up to 255 characters.
		''' </summary>
		<XmlAttribute("NomeCurriculo")> _
		Public Property NomeCurriculo() As String
			Get
				Return GetColumnValue(Of String)(Habilitacoes1Ciclo.Columns.NomeCurriculo)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Habilitacoes1Ciclo.Columns.NomeCurriculo, value)
			End Set
		End Property
		
		''' <summary>
		''' Integer year column; NULL reads as 0 through the same pattern as the foreign keys.
		''' </summary>
		<XmlAttribute("AnoLect1Ano")> _
		Public Property AnoLect1Ano() As Integer
			Get
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.AnoLect1Ano)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Habilitacoes1Ciclo.Columns.AnoLect1Ano, value)
			End Set
		End Property
		
		''' <summary>
		''' NULL-state companion for AnoLect1Ano. Clearing it with False is the only way in this
		''' class to write NULL to the column.
		''' </summary>
		<XmlIgnore()> _
		Public Property AnoLect1AnoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.AnoLect1Ano).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.AnoLect1Ano)
				If Not value Then
					SetColumnValue(Habilitacoes1Ciclo.Columns.AnoLect1Ano, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Habilitacoes1Ciclo.Columns.AnoLect1Ano, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Free text for the first year group. Its 50-character schema limit is not checked here.
		''' </summary>
		<XmlAttribute("AnoLect1AnoTexto")> _
		Public Property AnoLect1AnoTexto() As String
			Get
				Return GetColumnValue(Of String)(Habilitacoes1Ciclo.Columns.AnoLect1AnoTexto)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Habilitacoes1Ciclo.Columns.AnoLect1AnoTexto, value)
			End Set
		End Property
		
		''' <summary>
		''' NULL reads as 0. To tell an unset year from an explicit 0, check AnoLect2AnoHasValue.
		''' </summary>
		<XmlAttribute("AnoLect2Ano")> _
		Public Property AnoLect2Ano() As Integer
			Get
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.AnoLect2Ano)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Habilitacoes1Ciclo.Columns.AnoLect2Ano, value)
			End Set
		End Property
		
		''' <summary>
		''' False writes NULL; True only writes 0 when the column is NULL at the time of the call.
		''' </summary>
		<XmlIgnore()> _
		Public Property AnoLect2AnoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.AnoLect2Ano).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.AnoLect2Ano)
				If Not value Then
					SetColumnValue(Habilitacoes1Ciclo.Columns.AnoLect2Ano, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Habilitacoes1Ciclo.Columns.AnoLect2Ano, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("AnoLect2AnoTexto")> _
		Public Property AnoLect2AnoTexto() As String
			Get
				Return GetColumnValue(Of String)(Habilitacoes1Ciclo.Columns.AnoLect2AnoTexto)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Habilitacoes1Ciclo.Columns.AnoLect2AnoTexto, value)
			End Set
		End Property
		
		''' <summary>
		''' Third year group integer; same NULL-to-0 mapping as the other year columns.
		''' </summary>
		<XmlAttribute("AnoLect3Ano")> _
		Public Property AnoLect3Ano() As Integer
			Get
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.AnoLect3Ano)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Habilitacoes1Ciclo.Columns.AnoLect3Ano, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AnoLect3AnoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.AnoLect3Ano).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.AnoLect3Ano)
				If Not value Then
					SetColumnValue(Habilitacoes1Ciclo.Columns.AnoLect3Ano, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Habilitacoes1Ciclo.Columns.AnoLect3Ano, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("AnoLect3AnoTexto")> _
		Public Property AnoLect3AnoTexto() As String
			Get
				Return GetColumnValue(Of String)(Habilitacoes1Ciclo.Columns.AnoLect3AnoTexto)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Habilitacoes1Ciclo.Columns.AnoLect3AnoTexto, value)
			End Set
		End Property
		
		''' <summary>
		''' Fourth year group integer, stored at index 11 of the schema.
		''' </summary>
		<XmlAttribute("AnoLect4Ano")> _
		Public Property AnoLect4Ano() As Integer
			Get
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.AnoLect4Ano)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Habilitacoes1Ciclo.Columns.AnoLect4Ano, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AnoLect4AnoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.AnoLect4Ano).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Habilitacoes1Ciclo.Columns.AnoLect4Ano)
				If Not value Then
					SetColumnValue(Habilitacoes1Ciclo.Columns.AnoLect4Ano, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Habilitacoes1Ciclo.Columns.AnoLect4Ano, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("AnoLect4AnoTexto")> _
		Public Property AnoLect4AnoTexto() As String
			Get
				Return GetColumnValue(Of String)(Habilitacoes1Ciclo.Columns.AnoLect4AnoTexto)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Habilitacoes1Ciclo.Columns.AnoLect4AnoTexto, value)
			End Set
		End Property
		
		''' <summary>
		''' Nullable Boolean exposed as a plain Boolean, so NULL reads as False.
		''' </summary>
		<XmlAttribute("RegistoManual")> _
		Public Property RegistoManual() As Boolean
			Get
				' Example: NULL gives False, a stored True gives True, and a stored False also
				' gives False. Only RegistoManualHasValue separates the first and last cases.
				Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Habilitacoes1Ciclo.Columns.RegistoManual)
				If Not columnValue.HasValue Then
					Return False
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Habilitacoes1Ciclo.Columns.RegistoManual, value)
			End Set
		End Property
		
		''' <summary>
		''' NULL-state companion of RegistoManual. It is not serialised to XML, in line with the
		''' other HasValue properties.
		''' </summary>
		<XmlIgnore()> _
		Public Property RegistoManualHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Habilitacoes1Ciclo.Columns.RegistoManual).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Habilitacoes1Ciclo.Columns.RegistoManual)
				If Not value Then
					SetColumnValue(Habilitacoes1Ciclo.Columns.RegistoManual, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					' Setting HasValue True on a NULL column stores False, the Boolean counterpart
					' of the 0 used for the integer columns.
					SetColumnValue(Habilitacoes1Ciclo.Columns.RegistoManual, False)
				End If
			End Set
		End Property
		
		''' <summary>
		''' DateTime property over a nullable column. NULL comes back as the fixed date built in the
		''' getter, not as DateTime.MinValue.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim result As DateTime
				Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Habilitacoes1Ciclo.Columns.CreatedOn)
				If Not columnValue.HasValue Then
					' Fallback used whenever CreatedOn is NULL. Code comparing against this date
					' should use CreatedOnHasValue, because a real row could hold the same value.
					result = New DateTime(1900, 1, 1)
				Else
					result = columnValue.Value
				End If
				Return result
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Habilitacoes1Ciclo.Columns.CreatedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' NULL-state companion of CreatedOn; False clears the column to NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Habilitacoes1Ciclo.Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Habilitacoes1Ciclo.Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Habilitacoes1Ciclo.Columns.CreatedOn, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					' Setting True on a NULL CreatedOn stores the same fallback date the getter
					' returns. After that, the getter's result is unchanged but HasValue reports
					' True.
					SetColumnValue(Habilitacoes1Ciclo.Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' User name text; the schema limits it to 50 characters, and NULL is passed through
		''' unchanged.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Habilitacoes1Ciclo.Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Habilitacoes1Ciclo.Columns.CreatedBy, value)
			End Set
		End Property
		
		''' <summary>
		''' Same NULL-to-fallback-date mapping as CreatedOn.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim result As DateTime
				Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Habilitacoes1Ciclo.Columns.ModifiedOn)
				If Not columnValue.HasValue Then
					' Same fallback date as CreatedOn, so both audit dates read alike when unset.
					result = New DateTime(1900, 1, 1)
				Else
					result = columnValue.Value
				End If
				Return result
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Habilitacoes1Ciclo.Columns.ModifiedOn, value)
			End Set
		End Property
		
		''' <summary>
		''' NULL-state companion of ModifiedOn, with the same True/False rules as CreatedOnHasValue.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Habilitacoes1Ciclo.Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Habilitacoes1Ciclo.Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Habilitacoes1Ciclo.Columns.ModifiedOn, Nothing)
				ElseIf value And Not columnValue.HasValue Then
					SetColumnValue(Habilitacoes1Ciclo.Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' Last column in the schema, index 17, read through ModifiedByColumn as Columns(17).
		''' </summary>
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Habilitacoes1Ciclo.Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Habilitacoes1Ciclo.Columns.ModifiedBy, value)
			End Set
		End Property
		
		#End Region
		
		#Region "Shared Finders"
		
		
		#End Region
		
		#Region "Shared Inserts"
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varFk_Aluno As Integer,varFk_NivelEscolar As Integer,varFk_Curriculo As Integer,varNomeCurriculo As String,varAnoLect1Ano As Integer,varAnoLect1AnoTexto As String,varAnoLect2Ano As Integer,varAnoLect2AnoTexto As String,varAnoLect3Ano As Integer,varAnoLect3AnoTexto As String,varAnoLect4Ano As Integer,varAnoLect4AnoTexto As String,varRegistoManual As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			' A fresh instance is marked new, so the Save at the end inserts a row and the
			' database assigns the auto-increment key.
			Dim item As New Habilitacoes1Ciclo()
			
			' Each assignment goes through the typed setter, so Integer and Boolean arguments are
			' stored as values. For example, passing 0 for varFk_Aluno writes 0, not NULL; this
			' method cannot insert NULL into those columns.
			item.Fk_Aluno = varFk_Aluno
			
			item.Fk_NivelEscolar = varFk_NivelEscolar
			
			item.Fk_Curriculo = varFk_Curriculo
			
			item.NomeCurriculo = varNomeCurriculo
			
			item.AnoLect1Ano = varAnoLect1Ano
			
			item.AnoLect1AnoTexto = varAnoLect1AnoTexto
			
			item.AnoLect2Ano = varAnoLect2Ano
			
			item.AnoLect2AnoTexto = varAnoLect2AnoTexto
			
			item.AnoLect3Ano = varAnoLect3Ano
			
			item.AnoLect3AnoTexto = varAnoLect3AnoTexto
			
			item.AnoLect4Ano = varAnoLect4Ano
			
			item.AnoLect4AnoTexto = varAnoLect4AnoTexto
			
			' Strings, by contrast, are passed through as given, so a Nothing argument for a text
			' field reaches SetColumnValue unchanged.
			item.RegistoManual = varRegistoManual
			
			' The audit dates and names come only from the arguments; this method does not stamp
			' the current time or user into them.
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
		' Picks the user name passed to Save: the web request's user when running inside an HTTP
		' context, otherwise the current thread principal's identity name.
		If (System.Web.HttpContext.Current IsNot Nothing) Then
		item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
		End Sub
		
	
		#End Region
	
		#Region "Shared Updates"
		''' <summary>
	''' Updates a record, can be used with the Object Data Source
	''' </summary>
		Public Shared Sub Update(varPk_Habilitacoes1Ciclo As Integer,varFk_Aluno As Integer,varFk_NivelEscolar As Integer,varFk_Curriculo As Integer,varNomeCurriculo As String,varAnoLect1Ano As Integer,varAnoLect1AnoTexto As String,varAnoLect2Ano As Integer,varAnoLect2AnoTexto As String,varAnoLect3Ano As Integer,varAnoLect3AnoTexto As String,varAnoLect4Ano As Integer,varAnoLect4AnoTexto As String,varRegistoManual As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String)
			' Builds a new in-memory object instead of loading the row, so every column, including
			' CreatedOn and CreatedBy, is overwritten with the arguments. None of the row's stored
			' values are kept.
			Dim item As New Habilitacoes1Ciclo()
			
				' The key is what ties this object to an existing row. A key that matches no row
				' means the update has nothing to change.
				item.Pk_Habilitacoes1Ciclo = varPk_Habilitacoes1Ciclo
				
				item.Fk_Aluno = varFk_Aluno
				
				item.Fk_NivelEscolar = varFk_NivelEscolar
				
				item.Fk_Curriculo = varFk_Curriculo
				
				item.NomeCurriculo = varNomeCurriculo
				
				item.AnoLect1Ano = varAnoLect1Ano
				
				item.AnoLect1AnoTexto = varAnoLect1AnoTexto
				
				item.AnoLect2Ano = varAnoLect2Ano
				
				item.AnoLect2AnoTexto = varAnoLect2AnoTexto
				
				item.AnoLect3Ano = varAnoLect3Ano
				
				item.AnoLect3AnoTexto = varAnoLect3AnoTexto
				
				item.AnoLect4Ano = varAnoLect4Ano
				
				item.AnoLect4AnoTexto = varAnoLect4AnoTexto
				
				item.RegistoManual = varRegistoManual
				
				' Audit fields are written from the arguments here too. A caller that passes the
				' fallback date or an empty name will store exactly that.
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
			' The constructor marked the object new. Clearing IsNew makes Save issue an update
			' against the key set above instead of an insert; without this line the call would add
			' a second row.
			item.IsNew = False
		' Same user name selection as in Insert: the HTTP context user when present, otherwise the
		' thread principal.
		If (System.Web.HttpContext.Current IsNot Nothing) Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
		End Sub
		
		#End Region
	
		#Region "Columns Struct"
		''' <summary>
		''' Positional accessor: index 0 matches PK_Habilitacoes1Ciclo only because it is the first
		''' Add in GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property Pk_Habilitacoes1CicloColumn() As TableSchema.TableColumn
			Get
				' Reading Schema builds it on first use, so this works before any instance exists.
				Return Schema.Columns(0)
			End Get
		End Property
		
		''' <summary>
		''' Index 1 is FK_Aluno, the second column added. Each accessor below moves one position
		''' further in the same order.
		''' </summary>
		Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_NivelEscolarColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_CurriculoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property NomeCurriculoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoLect1AnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoLect1AnoTextoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoLect2AnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoLect2AnoTextoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoLect3AnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoLect3AnoTextoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoLect4AnoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoLect4AnoTextoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		''' <summary>
		''' Index 17 is the eighteenth and last column added, ModifiedBy. An index past the last Add
		''' would fail when the collection is read.
		''' </summary>
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		
		''' <summary>
		''' Holds the database column names used as keys by every property getter and setter and by
		''' the column/value constructor.
		''' </summary>
		Public Structure Columns
			
			Public x As Integer
			''' <summary>
			''' Shared, not constant, so these strings could be reassigned at run time; every
			''' accessor reads them on each call.
			''' </summary>
			Public Shared Pk_Habilitacoes1Ciclo As String = "PK_Habilitacoes1Ciclo"
			Public Shared Fk_Aluno As String = "FK_Aluno"
			Public Shared Fk_NivelEscolar As String = "FK_NivelEscolar"
			Public Shared Fk_Curriculo As String = "FK_Curriculo"
			Public Shared NomeCurriculo As String = "NomeCurriculo"
			Public Shared AnoLect1Ano As String = "AnoLect1Ano"
			Public Shared AnoLect1AnoTexto As String = "AnoLect1AnoTexto"
			Public Shared AnoLect2Ano As String = "AnoLect2Ano"
			Public Shared AnoLect2AnoTexto As String = "AnoLect2AnoTexto"
			Public Shared AnoLect3Ano As String = "AnoLect3Ano"
			Public Shared AnoLect3AnoTexto As String = "AnoLect3AnoTexto"
			Public Shared AnoLect4Ano As String = "AnoLect4Ano"
			Public Shared AnoLect4AnoTexto As String = "AnoLect4AnoTexto"
			Public Shared RegistoManual As String = "RegistoManual"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			
		End Structure
		#End Region
	
	End Class
End Namespace
