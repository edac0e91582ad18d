Imports SubSonic
Imports System.Xml.Serialization
Imports System.Web

Namespace LorroTix.DALENSINOBASICO

	''' <summary>
    ''' Table: MatriculaTransporte
    ''' Primary Key: Pk_MatriculaTransporte
    ''' </summary>
    <Serializable()> _
Public Class MatriculaTransporte
        Inherits ActiveRecord(Of MatriculaTransporte)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' This is the active record for the table M_MatriculaTransporte. It holds one row per
		''' enrolment, with a bus and a stop key for each weekday, three schedule texts, stop and
		''' locality texts, and audit fields. This constructor applies the class defaults and marks
		''' the instance as new, so Save inserts it.
		''' </summary>
		Public Sub New()
          SetSQLProps
          ' Defaults are applied before MarkNew, so the instance already holds its default column
          ' values when it is flagged as new. The Boolean constructor takes a different path and
          ' never calls this helper.
          InitSetDefaults
        ' After this call the instance counts as new. Update builds its record with this same
        ' constructor and then clears the flag by hand, which turns what would have been an insert
        ' into an update.
        MarkNew()
        End Sub
		
		''' <summary>
		''' With useDatabaseDefaults set to False no defaults are applied at all, unlike the
		''' parameterless constructor. With True the column defaults are forced onto the new
		''' instance.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps
			' The flag decides only whether ForceDefaults runs. The schema setup before it and the
			' MarkNew after it happen in both cases.
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			' Both branches end here, so an instance from this constructor is always marked new,
			' whether or not defaults were forced onto it.
			MarkNew()
		End Sub

		''' <summary>
		''' A thin wrapper around the base SetDefaults, used by the parameterless, key and column
		''' constructors. The Boolean constructor is the only one that does not call it.
		''' </summary>
		Private Sub InitSetDefaults()
		    SetDefaults
		End Sub

		''' <summary>
		''' Loads the row whose primary key equals keyID. Defaults are set first and then replaced
		''' by the loaded values, and the instance is not marked new.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults
			' keyID is passed on as Object, with no check or conversion in this class. The column
			' it is matched against is PK_MatriculaTransporte, an Int32 and the only primary key
			' in the schema.
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by a single column. columnName should be one of the names in Columns, which use
		''' the database spelling such as FK_Matricula.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps
            InitSetDefaults
            ' Like the key constructor, this one does not call MarkNew. columnName is a plain
            ' string and is not checked here, so passing a field of the Columns structure is the
            ' way to get a name that matches the schema spelling.
            LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Every constructor calls this first, so the shared schema exists before any column is
		''' read or written.
		''' </summary>
		Protected Shared Sub SetSQLProps()
		    ' Kept as its own shared step so the Schema property can trigger the same one-time
		    ' build without first creating an instance.
		    GetTableSchema()
		End Sub

		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Shared by every instance and read by CreateQuery and by each Column accessor below. All
		''' of them therefore see one column collection, in the order GetTableSchema added it.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' Schema can be read before any instance exists, because it builds the schema on
				' first use.
				If BaseSchema Is Nothing Then
					SetSQLProps
				End If
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' Builds one TableSchema.Table for M_MatriculaTransporte in schema dbo on the
		''' SubSonicProviderEnsinoBasico provider. It adds twenty-three columns in a fixed order,
		''' stores the result in BaseSchema and registers it with that provider, so both the Schema
		''' property and provider-based queries find the same object.
		''' </summary>
		Private Shared Sub GetTableSchema()
			' The schema is built once and kept in the shared BaseSchema. Later calls, including
			' the one made by every constructor, return at once.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("M_MatriculaTransporte", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                ' The collection has to exist before the first Add. Each column added below goes
                ' in at the next index, and the Column accessors later rely on that position.
                schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
                
                ' The primary key is auto-increment, so the database assigns it on insert and
                ' Insert never sets it.
                Dim colvarPkMatriculaTransporte As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPkMatriculaTransporte.ColumnName = "PK_MatriculaTransporte"
				colvarPkMatriculaTransporte.DataType = DbType.Int32
				colvarPkMatriculaTransporte.MaxLength = 0
				colvarPkMatriculaTransporte.AutoIncrement = True
				colvarPkMatriculaTransporte.IsNullable = False
                ' PK_MatriculaTransporte is the only one of the twenty-three columns with
                ' IsPrimaryKey True. It is also the only column declared not nullable.
                colvarPkMatriculaTransporte.IsPrimaryKey = True
                ' Every column here has IsForeignKey False, including the ones whose names begin
                ' with FK_. The schema therefore describes no link to any other table, and the key
                ' columns are plain integers as far as this class is concerned.
                colvarPkMatriculaTransporte.IsForeignKey = False
                ' No column in this schema is marked read-only, the auto-increment key included.
                ' Update depends on that when it assigns the key through its setter.
                colvarPkMatriculaTransporte.IsReadOnly = False
				
				schema.Columns.Add(colvarPkMatriculaTransporte)
				
				' All columns after the key are nullable. Each nullable integer or date is exposed
				' as a typed property paired with a HasValue property that carries NULL.
				Dim colvarFkMatricula As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' First of eleven nullable Int32 key columns. Together with the ten weekday
				' columns that follow, these keys fill indices 1 to 11.
				colvarFkMatricula.ColumnName = "FK_Matricula"
				colvarFkMatricula.DataType = DbType.Int32
				colvarFkMatricula.MaxLength = 0
				colvarFkMatricula.AutoIncrement = False
				colvarFkMatricula.IsNullable = True
                colvarFkMatricula.IsPrimaryKey = False
                colvarFkMatricula.IsForeignKey = False
                colvarFkMatricula.IsReadOnly = False
				
				schema.Columns.Add(colvarFkMatricula)
				
				' The weekday columns are added in pairs, bus then stop, from Segunda to Sexta.
				' Each day's bus key sits at an even index and its stop key at the next odd one:
				' Segunda 2 and 3, Terca 4 and 5, Quarta 6 and 7, Quinta 8 and 9, Sexta 10 and 11.
				Dim colvarFkAutocarroEscolarSegunda As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkAutocarroEscolarSegunda.ColumnName = "FK_AutocarroEscolarSegunda"
				colvarFkAutocarroEscolarSegunda.DataType = DbType.Int32
				colvarFkAutocarroEscolarSegunda.MaxLength = 0
				colvarFkAutocarroEscolarSegunda.AutoIncrement = False
				colvarFkAutocarroEscolarSegunda.IsNullable = True
                colvarFkAutocarroEscolarSegunda.IsPrimaryKey = False
                colvarFkAutocarroEscolarSegunda.IsForeignKey = False
                colvarFkAutocarroEscolarSegunda.IsReadOnly = False
				
				schema.Columns.Add(colvarFkAutocarroEscolarSegunda)
				
				Dim colvarFkParagemAutocarroSegunda As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkParagemAutocarroSegunda.ColumnName = "FK_ParagemAutocarroSegunda"
				colvarFkParagemAutocarroSegunda.DataType = DbType.Int32
				colvarFkParagemAutocarroSegunda.MaxLength = 0
				colvarFkParagemAutocarroSegunda.AutoIncrement = False
				colvarFkParagemAutocarroSegunda.IsNullable = True
                colvarFkParagemAutocarroSegunda.IsPrimaryKey = False
                colvarFkParagemAutocarroSegunda.IsForeignKey = False
                colvarFkParagemAutocarroSegunda.IsReadOnly = False
				
				schema.Columns.Add(colvarFkParagemAutocarroSegunda)
				
				' Terca opens the second pair. Swapping the bus and stop Add calls of any day
				' would swap what that day's two Column accessors return, with no error raised.
				Dim colvarFkAutocarroEscolarTerca As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkAutocarroEscolarTerca.ColumnName = "FK_AutocarroEscolarTerca"
				colvarFkAutocarroEscolarTerca.DataType = DbType.Int32
				colvarFkAutocarroEscolarTerca.MaxLength = 0
				colvarFkAutocarroEscolarTerca.AutoIncrement = False
				colvarFkAutocarroEscolarTerca.IsNullable = True
                colvarFkAutocarroEscolarTerca.IsPrimaryKey = False
                colvarFkAutocarroEscolarTerca.IsForeignKey = False
                colvarFkAutocarroEscolarTerca.IsReadOnly = False
				
				schema.Columns.Add(colvarFkAutocarroEscolarTerca)
				
				Dim colvarFkParagemAutocarroTerca As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkParagemAutocarroTerca.ColumnName = "FK_ParagemAutocarroTerca"
				colvarFkParagemAutocarroTerca.DataType = DbType.Int32
				colvarFkParagemAutocarroTerca.MaxLength = 0
				colvarFkParagemAutocarroTerca.AutoIncrement = False
				colvarFkParagemAutocarroTerca.IsNullable = True
                colvarFkParagemAutocarroTerca.IsPrimaryKey = False
                colvarFkParagemAutocarroTerca.IsForeignKey = False
                colvarFkParagemAutocarroTerca.IsReadOnly = False
				
				schema.Columns.Add(colvarFkParagemAutocarroTerca)
				
				Dim colvarFkAutocarroEscolarQuarta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkAutocarroEscolarQuarta.ColumnName = "FK_AutocarroEscolarQuarta"
				colvarFkAutocarroEscolarQuarta.DataType = DbType.Int32
				colvarFkAutocarroEscolarQuarta.MaxLength = 0
				colvarFkAutocarroEscolarQuarta.AutoIncrement = False
				colvarFkAutocarroEscolarQuarta.IsNullable = True
                colvarFkAutocarroEscolarQuarta.IsPrimaryKey = False
                colvarFkAutocarroEscolarQuarta.IsForeignKey = False
                colvarFkAutocarroEscolarQuarta.IsReadOnly = False
				
				schema.Columns.Add(colvarFkAutocarroEscolarQuarta)
				
				Dim colvarFkParagemAutocarroQuarta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkParagemAutocarroQuarta.ColumnName = "FK_ParagemAutocarroQuarta"
				colvarFkParagemAutocarroQuarta.DataType = DbType.Int32
				colvarFkParagemAutocarroQuarta.MaxLength = 0
				colvarFkParagemAutocarroQuarta.AutoIncrement = False
				colvarFkParagemAutocarroQuarta.IsNullable = True
                colvarFkParagemAutocarroQuarta.IsPrimaryKey = False
                colvarFkParagemAutocarroQuarta.IsForeignKey = False
                colvarFkParagemAutocarroQuarta.IsReadOnly = False
				
				schema.Columns.Add(colvarFkParagemAutocarroQuarta)
				
				Dim colvarFkAutocarroEscolarQuinta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkAutocarroEscolarQuinta.ColumnName = "FK_AutocarroEscolarQuinta"
				colvarFkAutocarroEscolarQuinta.DataType = DbType.Int32
				colvarFkAutocarroEscolarQuinta.MaxLength = 0
				colvarFkAutocarroEscolarQuinta.AutoIncrement = False
				colvarFkAutocarroEscolarQuinta.IsNullable = True
                colvarFkAutocarroEscolarQuinta.IsPrimaryKey = False
                colvarFkAutocarroEscolarQuinta.IsForeignKey = False
                colvarFkAutocarroEscolarQuinta.IsReadOnly = False
				
				schema.Columns.Add(colvarFkAutocarroEscolarQuinta)
				
				Dim colvarFkParagemAutocarroQuinta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkParagemAutocarroQuinta.ColumnName = "FK_ParagemAutocarroQuinta"
				colvarFkParagemAutocarroQuinta.DataType = DbType.Int32
				colvarFkParagemAutocarroQuinta.MaxLength = 0
				colvarFkParagemAutocarroQuinta.AutoIncrement = False
				colvarFkParagemAutocarroQuinta.IsNullable = True
                colvarFkParagemAutocarroQuinta.IsPrimaryKey = False
                colvarFkParagemAutocarroQuinta.IsForeignKey = False
                colvarFkParagemAutocarroQuinta.IsReadOnly = False
				
				schema.Columns.Add(colvarFkParagemAutocarroQuinta)
				
				' Sexta closes the weekday block. Its stop key, added next, is the last integer
				' column, at index 11.
				Dim colvarFkAutocarroEscolarSexta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkAutocarroEscolarSexta.ColumnName = "FK_AutocarroEscolarSexta"
				colvarFkAutocarroEscolarSexta.DataType = DbType.Int32
				colvarFkAutocarroEscolarSexta.MaxLength = 0
				colvarFkAutocarroEscolarSexta.AutoIncrement = False
				colvarFkAutocarroEscolarSexta.IsNullable = True
                colvarFkAutocarroEscolarSexta.IsPrimaryKey = False
                colvarFkAutocarroEscolarSexta.IsForeignKey = False
                colvarFkAutocarroEscolarSexta.IsReadOnly = False
				
				schema.Columns.Add(colvarFkAutocarroEscolarSexta)
				
				Dim colvarFkParagemAutocarroSexta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkParagemAutocarroSexta.ColumnName = "FK_ParagemAutocarroSexta"
				colvarFkParagemAutocarroSexta.DataType = DbType.Int32
				colvarFkParagemAutocarroSexta.MaxLength = 0
				colvarFkParagemAutocarroSexta.AutoIncrement = False
				colvarFkParagemAutocarroSexta.IsNullable = True
                colvarFkParagemAutocarroSexta.IsPrimaryKey = False
                colvarFkParagemAutocarroSexta.IsForeignKey = False
                colvarFkParagemAutocarroSexta.IsReadOnly = False
				
				schema.Columns.Add(colvarFkParagemAutocarroSexta)
				
				' The schedule columns are AnsiString with MaxLength 50. Paragem and Localidade
				' allow 250 characters and the user name columns allow 255. MaxLength 0 on integer
				' and date columns means no length applies.
				Dim colvarHorarioManha As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' The three schedule texts come next: HorarioManha, HorarioTarde_1 and
				' HorarioTarde_2 take indices 12, 13 and 14.
				colvarHorarioManha.ColumnName = "HorarioManha"
				' DbType.AnsiString marks the column as non-Unicode text, unlike DbType.String.
				' The same type is used for every text column in this table.
				colvarHorarioManha.DataType = DbType.AnsiString
				' No property setter in this class checks this length. The 50 is carried in the
				' schema for the library and the database and is not enforced by this class.
				colvarHorarioManha.MaxLength = 50
				colvarHorarioManha.AutoIncrement = False
				colvarHorarioManha.IsNullable = True
                colvarHorarioManha.IsPrimaryKey = False
                colvarHorarioManha.IsForeignKey = False
                colvarHorarioManha.IsReadOnly = False
				
				schema.Columns.Add(colvarHorarioManha)
				
				Dim colvarHorarioTarde_1 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarHorarioTarde_1.ColumnName = "HorarioTarde_1"
				colvarHorarioTarde_1.DataType = DbType.AnsiString
				colvarHorarioTarde_1.MaxLength = 50
				colvarHorarioTarde_1.AutoIncrement = False
				colvarHorarioTarde_1.IsNullable = True
                colvarHorarioTarde_1.IsPrimaryKey = False
                colvarHorarioTarde_1.IsForeignKey = False
                colvarHorarioTarde_1.IsReadOnly = False
				
				schema.Columns.Add(colvarHorarioTarde_1)
				
				Dim colvarHorarioTarde_2 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarHorarioTarde_2.ColumnName = "HorarioTarde_2"
				colvarHorarioTarde_2.DataType = DbType.AnsiString
				colvarHorarioTarde_2.MaxLength = 50
				colvarHorarioTarde_2.AutoIncrement = False
				colvarHorarioTarde_2.IsNullable = True
                colvarHorarioTarde_2.IsPrimaryKey = False
                colvarHorarioTarde_2.IsForeignKey = False
                colvarHorarioTarde_2.IsReadOnly = False
				
				schema.Columns.Add(colvarHorarioTarde_2)
				
				Dim colvarParagem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Paragem and Localidade are free text at indices 15 and 16. They sit beside the
				' per-day stop key columns, but nothing in this class ties the text to those keys.
				colvarParagem.ColumnName = "Paragem"
				colvarParagem.DataType = DbType.AnsiString
				colvarParagem.MaxLength = 250
				colvarParagem.AutoIncrement = False
				colvarParagem.IsNullable = True
                colvarParagem.IsPrimaryKey = False
                colvarParagem.IsForeignKey = False
                colvarParagem.IsReadOnly = False
				
				schema.Columns.Add(colvarParagem)
				
				Dim colvarLocalidade As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Localidade has the same 250-character limit as Paragem, and it is the last
				' non-audit column.
				colvarLocalidade.ColumnName = "Localidade"
				colvarLocalidade.DataType = DbType.AnsiString
				colvarLocalidade.MaxLength = 250
				colvarLocalidade.AutoIncrement = False
				colvarLocalidade.IsNullable = True
                colvarLocalidade.IsPrimaryKey = False
                colvarLocalidade.IsForeignKey = False
                colvarLocalidade.IsReadOnly = False
				
				schema.Columns.Add(colvarLocalidade)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' The audit columns are added as three pairs, created, modified and deleted. Each
				' pair is a DateTime followed by a user name of up to 255 characters.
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
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 255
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
				colvarModifiedBy.MaxLength = 255
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
				
				schema.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' DeletedOn is an ordinary nullable date here. This class never filters on it, and
				' Save does not treat a row with a date in it any differently.
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
				
				schema.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' DeletedBy is added last, so it has the highest index. A column appended after it
				' would take the next index and leave every existing Column accessor pointing at
				' the right column.
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 255
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
				
				schema.Columns.Add(colvarDeletedBy)
				
				' BaseSchema is assigned before the provider registration, so from this point on
				' Schema returns this table.
				BaseSchema = schema
				'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_MatriculaTransporte",schema)
			End If
		End Sub
		
		''' <summary>
		''' Each call returns a new Query over this table, building the schema first if needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		
''' <summary>
''' The XML attribute is spelled Pk_ while the column is PK_MatriculaTransporte. Serialized data
''' uses this spelling, not the column name.
''' </summary>
<XmlAttribute("Pk_MatriculaTransporte")> _
        Public Property Pk_MatriculaTransporte() As Integer
            Get
                ' Unlike the other key columns, the primary key is read as a plain Integer with no
                ' Nullable step and has no HasValue companion, in line with the column being
                ' declared not nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_MatriculaTransporte)
            End Get
            Set(ByVal Value As Integer)
                ' Update uses this setter to point a freshly built instance at an existing row.
                ' Insert never calls it, because the database supplies the value.
                SetColumnValue(Columns.Pk_MatriculaTransporte, Value)
            End Set
        End Property
        
		<XmlAttribute("Fk_Matricula")> _
        Public Property Fk_Matricula() As Integer
            Get
                ' A NULL column reads as 0 here, because Nothing converts to the Integer default.
                ' Through this property, a row with no enrolment looks the same as a row pointing
                ' at key 0. Check Fk_MatriculaHasValue to tell them apart.
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Matricula)
                ' Example: a row with FK_Matricula NULL gives result.HasValue False, so Nothing is
                ' returned and VB turns it into 0 for the Integer return. A row holding 37 returns
                ' 37.
                Return If(result.HasValue, result.Value, Nothing)
            End Get
            Set(ByVal Value As Integer)
                ' The parameter is a non-nullable Integer, so this setter can only store a number.
                ' The only way in this class to put NULL back into the column is
                ' Fk_MatriculaHasValue = False.
                SetColumnValue(Columns.Fk_Matricula, Value)
            End Set
        End Property
      
        ''' <summary>
        ''' This property is excluded from XML, so a NULL key serializes as the 0 the getter returns
        ''' and is read back as 0, not NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_MatriculaHasValue() As Boolean
            Get
             ' Reads the column as Nullable(Of Integer) directly, bypassing the 0 substitution in
             ' Fk_Matricula. That is why this property can report NULL when the typed getter
             ' cannot.
             Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Matricula).HasValue
             End Get
            Set(ByVal value As Boolean)
               ' The current value is read before anything is written, so the True branch can tell
               ' whether the column is NULL and leave a stored key alone.
               Dim oldValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Matricula)
               ' False clears the column to NULL. True acts only when the column is NULL, and then
               ' stores 0 through the typed setter. An existing value is left untouched, so
               ' setting True never overwrites a real key.
               If Not value Then
                  ' Nothing is passed as an Object straight to SetColumnValue, not through the
                  ' Integer setter. The column therefore really becomes NULL instead of 0.
                  SetColumnValue(Columns.Fk_Matricula, Nothing)
               ElseIf value And Not oldValue.HasValue Then 
                 Me.Fk_Matricula = Nothing      
               End If
            End Set
        End Property
		''' <summary>
		''' Each weekday from Segunda to Sexta has a bus key and a stop key that follow the
		''' Fk_Matricula pattern. NULL reads as 0, and the matching HasValue property tells NULL
		''' apart from 0.
		''' </summary>
		<XmlAttribute("Fk_AutocarroEscolarSegunda")> _
        Public Property Fk_AutocarroEscolarSegunda() As Integer
            Get
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AutocarroEscolarSegunda)
                ' Same NULL-to-0 rule as Fk_Matricula. A row whose FK_AutocarroEscolarSegunda is
                ' NULL and a row holding 0 both return 0 here, and only
                ' Fk_AutocarroEscolarSegundaHasValue tells them apart.
                Return If(result.HasValue, result.Value, Nothing)
            End Get
            Set(ByVal Value As Integer)
                SetColumnValue(Columns.Fk_AutocarroEscolarSegunda, Value)
            End Set
        End Property
      
        <XmlIgnore()> _
        Public Property Fk_AutocarroEscolarSegundaHasValue() As Boolean
            Get
             Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AutocarroEscolarSegunda).HasValue
             End Get
            Set(ByVal value As Boolean)
               Dim oldValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AutocarroEscolarSegunda)
               If Not value Then
                  ' Clearing here affects only the Segunda bus key. The Segunda stop key has its
                  ' own HasValue property and keeps its value.
                  SetColumnValue(Columns.Fk_AutocarroEscolarSegunda, Nothing)
               ElseIf value And Not oldValue.HasValue Then 
                 ' Example: with the column NULL, setting this property True stores 0. The getter
                 ' still returns 0, but Fk_AutocarroEscolarSegundaHasValue now reads True, and a
                 ' later save writes 0 instead of NULL.
                 Me.Fk_AutocarroEscolarSegunda = Nothing      
               End If
            End Set
        End Property
		<XmlAttribute("Fk_ParagemAutocarroSegunda")> _
        Public Property Fk_ParagemAutocarroSegunda() As Integer
            Get
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ParagemAutocarroSegunda)
                Return If(result.HasValue, result.Value, Nothing)
            End Get
            Set(ByVal Value As Integer)
                SetColumnValue(Columns.Fk_ParagemAutocarroSegunda, Value)
            End Set
        End Property
      
        <XmlIgnore()> _
        Public Property Fk_ParagemAutocarroSegundaHasValue() As Boolean
            Get
             Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ParagemAutocarroSegunda).HasValue
             End Get
            Set(ByVal value As Boolean)
               Dim oldValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ParagemAutocarroSegunda)
               If Not value Then
                  ' Clearing the Segunda stop key leaves the Paragem and Localidade text columns
                  ' untouched, because those are separate columns with their own properties.
                  SetColumnValue(Columns.Fk_ParagemAutocarroSegunda, Nothing)
               ElseIf value And Not oldValue.HasValue Then 
                 Me.Fk_ParagemAutocarroSegunda = Nothing      
               End If
            End Set
        End Property
		<XmlAttribute("Fk_AutocarroEscolarTerca")> _
        Public Property Fk_AutocarroEscolarTerca() As Integer
            Get
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AutocarroEscolarTerca)
                Return If(result.HasValue, result.Value, Nothing)
            End Get
            Set(ByVal Value As Integer)
                SetColumnValue(Columns.Fk_AutocarroEscolarTerca, Value)
            End Set
        End Property
      
        <XmlIgnore()> _
        Public Property Fk_AutocarroEscolarTercaHasValue() As Boolean
            Get
             Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AutocarroEscolarTerca).HasValue
             End Get
            Set(ByVal value As Boolean)
               Dim oldValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AutocarroEscolarTerca)
               If Not value Then
                  SetColumnValue(Columns.Fk_AutocarroEscolarTerca, Nothing)
               ElseIf value And Not oldValue.HasValue Then 
                 Me.Fk_AutocarroEscolarTerca = Nothing      
               End If
            End Set
        End Property
		<XmlAttribute("Fk_ParagemAutocarroTerca")> _
        Public Property Fk_ParagemAutocarroTerca() As Integer
            Get
                ' Each weekday getter reads only its own column, so a NULL stored for one day
                ' never changes the value reported for another day.
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ParagemAutocarroTerca)
                Return If(result.HasValue, result.Value, Nothing)
            End Get
            Set(ByVal Value As Integer)
                SetColumnValue(Columns.Fk_ParagemAutocarroTerca, Value)
            End Set
        End Property
      
        <XmlIgnore()> _
        Public Property Fk_ParagemAutocarroTercaHasValue() As Boolean
            Get
             Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ParagemAutocarroTerca).HasValue
             End Get
            Set(ByVal value As Boolean)
               Dim oldValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ParagemAutocarroTerca)
               If Not value Then
                  SetColumnValue(Columns.Fk_ParagemAutocarroTerca, Nothing)
               ElseIf value And Not oldValue.HasValue Then 
                 Me.Fk_ParagemAutocarroTerca = Nothing      
               End If
            End Set
        End Property
		<XmlAttribute("Fk_AutocarroEscolarQuarta")> _
        Public Property Fk_AutocarroEscolarQuarta() As Integer
            Get
                ' As with every weekday key, 0 here may mean a stored 0 or a NULL column. Code
                ' that filters rows by bus should test Fk_AutocarroEscolarQuartaHasValue before
                ' trusting the number.
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AutocarroEscolarQuarta)
                Return If(result.HasValue, result.Value, Nothing)
            End Get
            Set(ByVal Value As Integer)
                SetColumnValue(Columns.Fk_AutocarroEscolarQuarta, Value)
            End Set
        End Property
      
        <XmlIgnore()> _
        Public Property Fk_AutocarroEscolarQuartaHasValue() As Boolean
            Get
             Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AutocarroEscolarQuarta).HasValue
             End Get
            Set(ByVal value As Boolean)
               Dim oldValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AutocarroEscolarQuarta)
               If Not value Then
                  SetColumnValue(Columns.Fk_AutocarroEscolarQuarta, Nothing)
               ElseIf value And Not oldValue.HasValue Then 
                 Me.Fk_AutocarroEscolarQuarta = Nothing      
               End If
            End Set
        End Property
		<XmlAttribute("Fk_ParagemAutocarroQuarta")> _
        Public Property Fk_ParagemAutocarroQuarta() As Integer
            Get
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ParagemAutocarroQuarta)
                Return If(result.HasValue, result.Value, Nothing)
            End Get
            Set(ByVal Value As Integer)
                SetColumnValue(Columns.Fk_ParagemAutocarroQuarta, Value)
            End Set
        End Property
      
        <XmlIgnore()> _
        Public Property Fk_ParagemAutocarroQuartaHasValue() As Boolean
            Get
             Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ParagemAutocarroQuarta).HasValue
             End Get
            Set(ByVal value As Boolean)
               Dim oldValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ParagemAutocarroQuarta)
               If Not value Then
                  SetColumnValue(Columns.Fk_ParagemAutocarroQuarta, Nothing)
               ElseIf value And Not oldValue.HasValue Then 
                 Me.Fk_ParagemAutocarroQuarta = Nothing      
               End If
            End Set
        End Property
		<XmlAttribute("Fk_AutocarroEscolarQuinta")> _
        Public Property Fk_AutocarroEscolarQuinta() As Integer
            Get
                ' Insert and Update both assign this property from an Integer argument, so any row
                ' written by them holds a number for the Quinta bus, never NULL.
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AutocarroEscolarQuinta)
                Return If(result.HasValue, result.Value, Nothing)
            End Get
            Set(ByVal Value As Integer)
                SetColumnValue(Columns.Fk_AutocarroEscolarQuinta, Value)
            End Set
        End Property
      
        <XmlIgnore()> _
        Public Property Fk_AutocarroEscolarQuintaHasValue() As Boolean
            Get
             Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AutocarroEscolarQuinta).HasValue
             End Get
            Set(ByVal value As Boolean)
               Dim oldValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AutocarroEscolarQuinta)
               If Not value Then
                  SetColumnValue(Columns.Fk_AutocarroEscolarQuinta, Nothing)
               ElseIf value And Not oldValue.HasValue Then 
                 Me.Fk_AutocarroEscolarQuinta = Nothing      
               End If
            End Set
        End Property
		<XmlAttribute("Fk_ParagemAutocarroQuinta")> _
        Public Property Fk_ParagemAutocarroQuinta() As Integer
            Get
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ParagemAutocarroQuinta)
                Return If(result.HasValue, result.Value, Nothing)
            End Get
            Set(ByVal Value As Integer)
                SetColumnValue(Columns.Fk_ParagemAutocarroQuinta, Value)
            End Set
        End Property
      
        <XmlIgnore()> _
        Public Property Fk_ParagemAutocarroQuintaHasValue() As Boolean
            Get
             Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ParagemAutocarroQuinta).HasValue
             End Get
            Set(ByVal value As Boolean)
               Dim oldValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ParagemAutocarroQuinta)
               If Not value Then
                  SetColumnValue(Columns.Fk_ParagemAutocarroQuinta, Nothing)
               ElseIf value And Not oldValue.HasValue Then 
                 Me.Fk_ParagemAutocarroQuinta = Nothing      
               End If
            End Set
        End Property
		<XmlAttribute("Fk_AutocarroEscolarSexta")> _
        Public Property Fk_AutocarroEscolarSexta() As Integer
            Get
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AutocarroEscolarSexta)
                Return If(result.HasValue, result.Value, Nothing)
            End Get
            Set(ByVal Value As Integer)
                SetColumnValue(Columns.Fk_AutocarroEscolarSexta, Value)
            End Set
        End Property
      
        <XmlIgnore()> _
        Public Property Fk_AutocarroEscolarSextaHasValue() As Boolean
            Get
             Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AutocarroEscolarSexta).HasValue
             End Get
            Set(ByVal value As Boolean)
               Dim oldValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_AutocarroEscolarSexta)
               If Not value Then
                  SetColumnValue(Columns.Fk_AutocarroEscolarSexta, Nothing)
               ElseIf value And Not oldValue.HasValue Then 
                 ' The True path passes Nothing to the typed setter. Because that setter's
                 ' parameter is Integer, VB converts Nothing to 0 before SetColumnValue runs, so a
                 ' number is stored rather than NULL.
                 Me.Fk_AutocarroEscolarSexta = Nothing      
               End If
            End Set
        End Property
		<XmlAttribute("Fk_ParagemAutocarroSexta")> _
        Public Property Fk_ParagemAutocarroSexta() As Integer
            Get
                Dim result As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ParagemAutocarroSexta)
                Return If(result.HasValue, result.Value, Nothing)
            End Get
            Set(ByVal Value As Integer)
                SetColumnValue(Columns.Fk_ParagemAutocarroSexta, Value)
            End Set
        End Property
      
        <XmlIgnore()> _
        Public Property Fk_ParagemAutocarroSextaHasValue() As Boolean
            Get
             Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ParagemAutocarroSexta).HasValue
             End Get
            Set(ByVal value As Boolean)
               Dim oldValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ParagemAutocarroSexta)
               If Not value Then
                  SetColumnValue(Columns.Fk_ParagemAutocarroSexta, Nothing)
               ElseIf value And Not oldValue.HasValue Then 
                 ' Last of the ten weekday HasValue properties. All ten, and Fk_MatriculaHasValue,
                 ' share this exact getter and setter shape, so a change to one has to be repeated
                 ' in the others to keep their behaviour the same.
                 Me.Fk_ParagemAutocarroSexta = Nothing      
               End If
            End Set
        End Property
		''' <summary>
		''' String columns have no HasValue companion; the getter returns whatever the record holds.
		''' </summary>
		<XmlAttribute("HorarioManha")> _
        Public Property HorarioManha() As String
            Get
                ' Text is read with no Nullable step and no substitute value. Unlike the key and
                ' date properties, there is no fixed placeholder that stands in for NULL.
                Return GetColumnValue(Of String)(Columns.HorarioManha)
            End Get
            Set(ByVal Value As String)
                ' The value is stored as given. This setter does not check the 50-character length
                ' from the schema, and it does not trim the text.
                SetColumnValue(Columns.HorarioManha, Value)
            End Set
        End Property
		<XmlAttribute("HorarioTarde_1")> _
        Public Property HorarioTarde_1() As String
            Get
                Return GetColumnValue(Of String)(Columns.HorarioTarde_1)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.HorarioTarde_1, Value)
            End Set
        End Property
		<XmlAttribute("HorarioTarde_2")> _
        Public Property HorarioTarde_2() As String
            Get
                Return GetColumnValue(Of String)(Columns.HorarioTarde_2)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.HorarioTarde_2, Value)
            End Set
        End Property
		<XmlAttribute("Paragem")> _
        Public Property Paragem() As String
            Get
                ' Paragem has a 250-character limit in the schema, the same as Localidade. This
                ' setter passes the text on without checking it.
                Return GetColumnValue(Of String)(Columns.Paragem)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.Paragem, Value)
            End Set
        End Property
		<XmlAttribute("Localidade")> _
        Public Property Localidade() As String
            Get
                Return GetColumnValue(Of String)(Columns.Localidade)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.Localidade, Value)
            End Set
        End Property
		<XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                ' A NULL CreatedOn reads as 1 January 1900 rather than raising an error. Code that
                ' compares dates therefore sees every unset row as older than any real one. Use
                ' CreatedOnHasValue to detect NULL.
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal Value As DateTime)
                ' The parameter is a plain DateTime, so this setter always stores a date. Only
                ' CreatedOnHasValue can clear the column.
                SetColumnValue(Columns.CreatedOn, Value)
            End Set
        End Property
      
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
             ' Reads the raw Nullable(Of DateTime), so it is the only way through this class to
             ' see that CreatedOn is NULL rather than 1 January 1900.
             Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue
             End Get
            Set(ByVal value As Boolean)
               Dim oldValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
               If Not value Then
                  ' Nothing goes to SetColumnValue as an Object, which stores NULL. Assigning
                  ' Nothing to the CreatedOn property instead would store 1 January 0001, the
                  ' default DateTime.
                  SetColumnValue(Columns.CreatedOn, Nothing)
               ElseIf value And Not oldValue.HasValue Then 
                 ' This writes 1 January 1900, the same value the getter reports for NULL. The
                 ' reported date does not change, but the column stops being NULL.
                 Me.CreatedOn = New DateTime(1900, 1, 1)      
               End If
            End Set
        End Property
		<XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Insert and Update set this from their own arguments. The user name they hand to
                ' Save is passed separately and is not copied into this property by any code in
                ' this class.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.CreatedBy, Value)
            End Set
        End Property
		''' <summary>
		''' A NULL ModifiedOn also reads as 1 January 1900; ModifiedOnHasValue tells it apart from a
		''' stored date.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal Value As DateTime)
                SetColumnValue(Columns.ModifiedOn, Value)
            End Set
        End Property
      
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
             Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
             End Get
            Set(ByVal value As Boolean)
               Dim oldValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
               If Not value Then
                  SetColumnValue(Columns.ModifiedOn, Nothing)
               ElseIf value And Not oldValue.HasValue Then 
                 ' Same placeholder as CreatedOnHasValue. A real stored ModifiedOn of 1 January
                 ' 1900 and a NULL one read alike through ModifiedOn; only this property separates
                 ' them.
                 Me.ModifiedOn = New DateTime(1900, 1, 1)      
               End If
            End Set
        End Property
		<XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.ModifiedBy, Value)
            End Set
        End Property
		''' <summary>
		''' DeletedOn follows the same 1 January 1900 rule as CreatedOn. Code that looks for deleted
		''' rows should test DeletedOnHasValue, because the getter reports NULL only as that date.
		''' </summary>
		<XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim result As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
                ' Example: for a row whose DeletedOn is NULL, this returns 1 January 1900 and
                ' DeletedOnHasValue returns False. For a row holding a real date, the date is
                ' returned and DeletedOnHasValue is True.
                Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
            End Get
            Set(ByVal Value As DateTime)
                SetColumnValue(Columns.DeletedOn, Value)
            End Set
        End Property
      
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
             Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn).HasValue
             End Get
            Set(ByVal value As Boolean)
               Dim oldValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
               If Not value Then
                  ' Example: a record holding a real DeletedOn date, after DeletedOnHasValue =
                  ' False, reads 1 January 1900 through DeletedOn and False through
                  ' DeletedOnHasValue.
                  SetColumnValue(Columns.DeletedOn, Nothing)
               ElseIf value And Not oldValue.HasValue Then 
                 Me.DeletedOn = New DateTime(1900, 1, 1)      
               End If
            End Set
        End Property
		<XmlAttribute("DeletedBy")> _
        Public Property DeletedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal Value As String)
                SetColumnValue(Columns.DeletedBy, Value)
            End Set
        End Property
		
			
		#End Region
		
		#Region "Shared Finder Methods"
		
		''' <summary>
		''' Every key parameter is Integer and every date parameter is DateTime, so Insert writes a
		''' value to each of those columns and never leaves one NULL; passing 0 stores 0. To keep a
		''' column NULL, build an instance, set its HasValue property to False and save it. The
		''' primary key is not a parameter because it is an auto-increment column filled by the
		''' database.
		''' </summary>
		Public Shared Sub Insert(varFk_Matricula As Integer,varFk_AutocarroEscolarSegunda As Integer,varFk_ParagemAutocarroSegunda As Integer,varFk_AutocarroEscolarTerca As Integer,varFk_ParagemAutocarroTerca As Integer,varFk_AutocarroEscolarQuarta As Integer,varFk_ParagemAutocarroQuarta As Integer,varFk_AutocarroEscolarQuinta As Integer,varFk_ParagemAutocarroQuinta As Integer,varFk_AutocarroEscolarSexta As Integer,varFk_ParagemAutocarroSexta As Integer,varHorarioManha As String,varHorarioTarde_1 As String,varHorarioTarde_2 As String,varParagem As String,varLocalidade As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
			' The parameterless constructor applies defaults and marks the record new, so the Save
			' at the end inserts a row. The assignments that follow replace every default except
			' the auto-increment key.
			Dim item As New MatriculaTransporte()
			
			item.Fk_Matricula = varFk_Matricula
			
			item.Fk_AutocarroEscolarSegunda = varFk_AutocarroEscolarSegunda
			
			item.Fk_ParagemAutocarroSegunda = varFk_ParagemAutocarroSegunda
			
			item.Fk_AutocarroEscolarTerca = varFk_AutocarroEscolarTerca
			
			item.Fk_ParagemAutocarroTerca = varFk_ParagemAutocarroTerca
			
			item.Fk_AutocarroEscolarQuarta = varFk_AutocarroEscolarQuarta
			
			item.Fk_ParagemAutocarroQuarta = varFk_ParagemAutocarroQuarta
			
			item.Fk_AutocarroEscolarQuinta = varFk_AutocarroEscolarQuinta
			
			item.Fk_ParagemAutocarroQuinta = varFk_ParagemAutocarroQuinta
			
			item.Fk_AutocarroEscolarSexta = varFk_AutocarroEscolarSexta
			
			item.Fk_ParagemAutocarroSexta = varFk_ParagemAutocarroSexta
			
			' String arguments are stored as given. Passing Nothing makes the same SetColumnValue
			' call with Nothing that the HasValue setters use to clear a column, so, unlike the
			' key and date columns, a text column can be left NULL through Insert.
			item.HorarioManha = varHorarioManha
			
			item.HorarioTarde_1 = varHorarioTarde_1
			
			item.HorarioTarde_2 = varHorarioTarde_2
			
			item.Paragem = varParagem
			
			item.Localidade = varLocalidade
			
			' A DateTime argument left at Nothing arrives as 1 January 0001, not the 1 January
			' 1900 placeholder the getters use for NULL. The column then holds that value instead
			' of NULL.
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
		    ' Outside a web request HttpContext.Current is Nothing, so the user name comes from
		    ' the thread principal instead. Reading HttpContext.Current.User without this check
		    ' would throw a NullReferenceException in services, tests or background threads.
		    If HttpContext.Current IsNot Nothing Then
		       ' The name of the user on the current web request is handed to Save together with
		       ' the record.
		       item.Save(HttpContext.Current.User.Identity.Name)
		    Else
		       ' Thread.CurrentPrincipal supplies the name when there is no web request. Update
		       ' uses the same fallback.
		       item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
		    End If
		End Sub
		
		''' <summary>
		''' Writes all twenty-two non-key columns of the row whose key is varPk_MatriculaTransporte.
		''' It takes the same arguments in the same order as Insert, with the key added in front,
		''' and like Insert it can store NULL only in the text columns.
		''' </summary>
		Public Shared Sub Update(varPk_MatriculaTransporte As Integer,varFk_Matricula As Integer,varFk_AutocarroEscolarSegunda As Integer,varFk_ParagemAutocarroSegunda As Integer,varFk_AutocarroEscolarTerca As Integer,varFk_ParagemAutocarroTerca As Integer,varFk_AutocarroEscolarQuarta As Integer,varFk_ParagemAutocarroQuarta As Integer,varFk_AutocarroEscolarQuinta As Integer,varFk_ParagemAutocarroQuinta As Integer,varFk_AutocarroEscolarSexta As Integer,varFk_ParagemAutocarroSexta As Integer,varHorarioManha As String,varHorarioTarde_1 As String,varHorarioTarde_2 As String,varParagem As String,varLocalidade As String,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
			' The record is built from scratch rather than loaded, so every column is overwritten
			' with the arguments, including CreatedOn and CreatedBy. Pass the stored values for
			' any field that should stay the same.
			Dim item As New MatriculaTransporte()
			
			' This key chooses which row is written; it must be the key of an existing row.
			item.Pk_MatriculaTransporte = varPk_MatriculaTransporte
			
			item.Fk_Matricula = varFk_Matricula
			
			item.Fk_AutocarroEscolarSegunda = varFk_AutocarroEscolarSegunda
			
			item.Fk_ParagemAutocarroSegunda = varFk_ParagemAutocarroSegunda
			
			item.Fk_AutocarroEscolarTerca = varFk_AutocarroEscolarTerca
			
			item.Fk_ParagemAutocarroTerca = varFk_ParagemAutocarroTerca
			
			item.Fk_AutocarroEscolarQuarta = varFk_AutocarroEscolarQuarta
			
			item.Fk_ParagemAutocarroQuarta = varFk_ParagemAutocarroQuarta
			
			item.Fk_AutocarroEscolarQuinta = varFk_AutocarroEscolarQuinta
			
			item.Fk_ParagemAutocarroQuinta = varFk_ParagemAutocarroQuinta
			
			item.Fk_AutocarroEscolarSexta = varFk_AutocarroEscolarSexta
			
			item.Fk_ParagemAutocarroSexta = varFk_ParagemAutocarroSexta
			
			item.HorarioManha = varHorarioManha
			
			item.HorarioTarde_1 = varHorarioTarde_1
			
			item.HorarioTarde_2 = varHorarioTarde_2
			
			item.Paragem = varParagem
			
			item.Localidade = varLocalidade
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			' A date is always written here, so Update cannot clear DeletedOn. To clear it, load
			' an instance, set DeletedOnHasValue to False and save it.
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
			' The constructor marked this instance as new. Clearing the flag makes Save treat it
			' as the existing row keyed by varPk_MatriculaTransporte rather than as a row to
			' insert.
			item.IsNew = false
			
		    ' Same choice of user name as Insert: the web request user when a request exists,
		    ' otherwise the thread principal.
		    If HttpContext.Current IsNot Nothing Then
		       item.Save(HttpContext.Current.User.Identity.Name)
		    Else
		       item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
		    End If
		End Sub
		
		#End Region
		
		#Region "Shared Query methods"
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Each of these accessors picks a column by its position, so they all depend on the order
		''' of the Add calls in GetTableSchema. Index 0 is PK_MatriculaTransporte and index 22 is
		''' DeletedBy. Inserting, removing or reordering a column there shifts every index after it,
		''' and these then return the wrong column without any error.
		''' </summary>
		Public Shared ReadOnly Property Pk_MatriculaTransporteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
		
		Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is FK_Matricula, the first Add after the primary key and the only key
                ' column outside the weekday block.
                Return Schema.Columns(1)
            End Get
        End Property
		
		Public Shared ReadOnly Property Fk_AutocarroEscolarSegundaColumn() As TableSchema.TableColumn
            Get
                ' Each of these accessors reads the Schema property, which builds the schema if
                ' needed. They therefore work even before any instance has been created.
                Return Schema.Columns(2)
            End Get
        End Property
		
		Public Shared ReadOnly Property Fk_ParagemAutocarroSegundaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
		
		Public Shared ReadOnly Property Fk_AutocarroEscolarTercaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
		
		Public Shared ReadOnly Property Fk_ParagemAutocarroTercaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
		
		Public Shared ReadOnly Property Fk_AutocarroEscolarQuartaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
		
		Public Shared ReadOnly Property Fk_ParagemAutocarroQuartaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
		
		Public Shared ReadOnly Property Fk_AutocarroEscolarQuintaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
		
		Public Shared ReadOnly Property Fk_ParagemAutocarroQuintaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
		
		Public Shared ReadOnly Property Fk_AutocarroEscolarSextaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
		
		Public Shared ReadOnly Property Fk_ParagemAutocarroSextaColumn() As TableSchema.TableColumn
            Get
                ' Index 11 closes the weekday block with the Sexta stop key. The schedule texts
                ' start at the next index.
                Return Schema.Columns(11)
            End Get
        End Property
		
		Public Shared ReadOnly Property HorarioManhaColumn() As TableSchema.TableColumn
            Get
                ' Index 12 is HorarioManha, the first AnsiString column. The two HorarioTarde
                ' columns follow at 13 and 14.
                Return Schema.Columns(12)
            End Get
        End Property
		
		Public Shared ReadOnly Property HorarioTarde_1Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
		
		Public Shared ReadOnly Property HorarioTarde_2Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property
		
		Public Shared ReadOnly Property ParagemColumn() As TableSchema.TableColumn
            Get
                ' Index 15 is the Paragem text column. Localidade follows at 16, just before the
                ' audit block.
                Return Schema.Columns(15)
            End Get
        End Property
		
		Public Shared ReadOnly Property LocalidadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property
		
		''' <summary>
		''' Indices 17 to 22 are the audit columns and must stay in the same order as their Add
		''' calls.
		''' </summary>
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                ' Each audit name column comes right after its date, so CreatedBy is 18,
                ' ModifiedBy is 20 and DeletedBy is 22.
                Return Schema.Columns(18)
            End Get
        End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(19)
            End Get
        End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(20)
            End Get
        End Property
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(21)
            End Get
        End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                ' DeletedByColumn uses the last index. A column appended after DeletedBy would
                ' take the next index and leave every accessor here unchanged.
                Return Schema.Columns(22)
            End Get
        End Property
		
		#End Region	
		
		#Region "Columns Struct"
		''' <summary>
		''' These are the column names as spelled in the database, used by every property accessor.
		''' Each must equal the ColumnName given in GetTableSchema, including the PK_ and FK_
		''' capitals, or the accessor misses its column.
		''' </summary>
		Public Structure Columns
			 ''' <summary>
			 ''' A Visual Basic structure must declare at least one instance member, so this field
			 ''' exists only to let the structure compile. It holds no data.
			 ''' </summary>
			 Dim x As Integer
			 ''' <summary>
			 ''' These fields are Shared and not ReadOnly, so assigning a new string to one changes
			 ''' the column that the matching property reads and writes, for every instance at once.
			 ''' </summary>
			 Public Shared Pk_MatriculaTransporte As String = "PK_MatriculaTransporte"
			 ''' <summary>
			 ''' The split seen in the primary key repeats here: the field names start with Fk_
			 ''' while their values start with FK_, and only the value reaches the column lookup.
			 ''' </summary>
			 Public Shared Fk_Matricula As String = "FK_Matricula"
			 Public Shared Fk_AutocarroEscolarSegunda As String = "FK_AutocarroEscolarSegunda"
			 Public Shared Fk_ParagemAutocarroSegunda As String = "FK_ParagemAutocarroSegunda"
			 Public Shared Fk_AutocarroEscolarTerca As String = "FK_AutocarroEscolarTerca"
			 Public Shared Fk_ParagemAutocarroTerca As String = "FK_ParagemAutocarroTerca"
			 Public Shared Fk_AutocarroEscolarQuarta As String = "FK_AutocarroEscolarQuarta"
			 Public Shared Fk_ParagemAutocarroQuarta As String = "FK_ParagemAutocarroQuarta"
			 Public Shared Fk_AutocarroEscolarQuinta As String = "FK_AutocarroEscolarQuinta"
			 Public Shared Fk_ParagemAutocarroQuinta As String = "FK_ParagemAutocarroQuinta"
			 Public Shared Fk_AutocarroEscolarSexta As String = "FK_AutocarroEscolarSexta"
			 Public Shared Fk_ParagemAutocarroSexta As String = "FK_ParagemAutocarroSexta"
			 Public Shared HorarioManha As String = "HorarioManha"
			 Public Shared HorarioTarde_1 As String = "HorarioTarde_1"
			 Public Shared HorarioTarde_2 As String = "HorarioTarde_2"
			 Public Shared Paragem As String = "Paragem"
			 Public Shared Localidade As String = "Localidade"
			 ''' <summary>
			 ''' The audit names carry no prefix, and each value matches its ColumnName in
			 ''' GetTableSchema letter for letter.
			 ''' </summary>
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
			 Public Shared DeletedOn As String = "DeletedOn"
			 Public Shared DeletedBy As String = "DeletedBy"
		End Structure
		#End Region
		
    End Class
End Namespace
