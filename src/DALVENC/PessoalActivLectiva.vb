' Maps one row of the PessoalActivLectiva table, reached through the SubSonic provider
' "SubSonicProviderVencimentosP", onto a SubSonic ActiveRecord object. Every constructor calls
' SetSQLProps first, so the shared table schema exists before any defaults are applied or any row
' is loaded. The schema is built once, kept in BaseSchema and registered with the provider. The
' typed properties read and write column values by the names in the Columns structure, and each
' nullable column gets a companion HasValue property that tells a real database null apart from
' the fallback value the getter returns. The shared Insert and Update methods fill a fresh record
' and save it under the current user's name, and the typed column accessors pick schema columns by
' position, so the order of the Columns.Add calls is part of the contract.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
	''' <summary>
	''' This is an ActiveRecord class which wraps the PessoalActivLectiva table.
	''' </summary>
    <Serializable>
	Public Class PessoalActivLectiva
		Inherits ActiveRecord(Of PessoalActivLectiva)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds a record for a new row: the schema comes first, then SetDefaults applies the base
		''' class defaults, and MarkNew flags the record so that a later Save inserts it rather than
		''' updating.
		''' </summary>
		Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is True, ForceDefaults applies the database defaults. When it
		''' is False, no defaults are applied at all, because this overload never calls
		''' InitSetDefaults. In both cases the record is marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
			End If
            MarkNew()
        End Sub
        
		''' <summary>
		''' Wraps the base SetDefaults so that the constructors share one call.
		''' </summary>
		Private Sub InitSetDefaults()
		SetDefaults()
		End Sub
		
        ''' <summary>
        ''' Loads an existing row by primary key. Defaults are set first and then replaced by
        ''' whatever LoadByKey reads. MarkNew is not called here, so the record's new or old state
        ''' is left to the load.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
			InitSetDefaults()
            LoadByKey(keyID)
        End Sub
		
		''' <summary>
		''' Loads by an arbitrary column, for example New PessoalActivLectiva(Columns.IDFuncionario,
		''' 42). columnName should be one of the Columns strings so that it matches a ColumnName in
		''' the schema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
			InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub
		
		''' <summary>
		''' Only triggers GetTableSchema. After the first call, later calls do nothing because of
		''' the IsSchemaInitialized guard, so every constructor can call it without rebuilding the
		''' schema.
		''' </summary>
		Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
	    ''' <summary>
	    ''' Gives static access to the table definition without creating an instance. If BaseSchema
	    ''' has not been built yet, it builds it on the first read, which is why CreateQuery and the
	    ''' typed column accessors always see a populated schema.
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
		''' Builds the column list at most once, guarded by the base class flag. The order of the
		''' Add calls sets the indices 0 to 16 that the typed column accessors depend on.
		''' </summary>
		Private Shared Sub GetTableSchema()		
            If Not IsSchemaInitialized Then		
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("PessoalActivLectiva", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				' Starts from an empty collection, so the columns added below are the complete
				' column set of the table.
				schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarId.ColumnName = "ID"
				colvarId.DataType = DbType.Int32
				colvarId.MaxLength = 0
				colvarId.AutoIncrement = true
				colvarId.IsNullable = false
				colvarId.IsPrimaryKey = true
				colvarId.IsForeignKey = False
				colvarId.IsReadOnly = False
				
                schema.Columns.Add(colvarId)
				
				' IDFuncionario and the other integer ID columns are plain nullable Int32 values
				' and are not declared as foreign keys, so the schema enforces no link to other
				' tables.
				Dim colvarIDFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarIDFuncionario.ColumnName = "IDFuncionario"
				colvarIDFuncionario.DataType = DbType.Int32
				colvarIDFuncionario.MaxLength = 0
				colvarIDFuncionario.AutoIncrement = false
				colvarIDFuncionario.IsNullable = true
				colvarIDFuncionario.IsPrimaryKey = false
				colvarIDFuncionario.IsForeignKey = False
				colvarIDFuncionario.IsReadOnly = False
				
                schema.Columns.Add(colvarIDFuncionario)
				
				' Turma is a non-Unicode string (AnsiString) limited to 50 characters.
				Dim colvarTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTurma.ColumnName = "Turma"
				colvarTurma.DataType = DbType.AnsiString
				colvarTurma.MaxLength = 50
				colvarTurma.AutoIncrement = false
				colvarTurma.IsNullable = true
				colvarTurma.IsPrimaryKey = false
				colvarTurma.IsForeignKey = False
				colvarTurma.IsReadOnly = False
				
                schema.Columns.Add(colvarTurma)
				
				Dim colvarIDCurso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarIDCurso.ColumnName = "IDCurso"
				colvarIDCurso.DataType = DbType.Int32
				colvarIDCurso.MaxLength = 0
				colvarIDCurso.AutoIncrement = false
				colvarIDCurso.IsNullable = true
				colvarIDCurso.IsPrimaryKey = false
				colvarIDCurso.IsForeignKey = False
				colvarIDCurso.IsReadOnly = False
				
                schema.Columns.Add(colvarIDCurso)
				
				Dim colvarIDDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarIDDisciplina.ColumnName = "IDDisciplina"
				colvarIDDisciplina.DataType = DbType.Int32
				colvarIDDisciplina.MaxLength = 0
				colvarIDDisciplina.AutoIncrement = false
				colvarIDDisciplina.IsNullable = true
				colvarIDDisciplina.IsPrimaryKey = false
				colvarIDDisciplina.IsForeignKey = False
				colvarIDDisciplina.IsReadOnly = False
				
                schema.Columns.Add(colvarIDDisciplina)
				
				' Disciplina holds free text of up to 255 characters, stored next to the numeric
				' IDDisciplina.
				Dim colvarDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDisciplina.ColumnName = "Disciplina"
				colvarDisciplina.DataType = DbType.AnsiString
				colvarDisciplina.MaxLength = 255
				colvarDisciplina.AutoIncrement = false
				colvarDisciplina.IsNullable = true
				colvarDisciplina.IsPrimaryKey = false
				colvarDisciplina.IsForeignKey = False
				colvarDisciplina.IsReadOnly = False
				
                schema.Columns.Add(colvarDisciplina)
				
				' The three hour columns, HorasTeoricas, HorasPraticas and HorasPCT, are nullable
				' integers. Their getters below turn a database null into 0.
				Dim colvarHorasTeoricas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarHorasTeoricas.ColumnName = "HorasTeoricas"
				colvarHorasTeoricas.DataType = DbType.Int32
				colvarHorasTeoricas.MaxLength = 0
				colvarHorasTeoricas.AutoIncrement = false
				colvarHorasTeoricas.IsNullable = true
				colvarHorasTeoricas.IsPrimaryKey = false
				colvarHorasTeoricas.IsForeignKey = False
				colvarHorasTeoricas.IsReadOnly = False
				
                schema.Columns.Add(colvarHorasTeoricas)
				
				Dim colvarHorasPraticas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarHorasPraticas.ColumnName = "HorasPraticas"
				colvarHorasPraticas.DataType = DbType.Int32
				colvarHorasPraticas.MaxLength = 0
				colvarHorasPraticas.AutoIncrement = false
				colvarHorasPraticas.IsNullable = true
				colvarHorasPraticas.IsPrimaryKey = false
				colvarHorasPraticas.IsForeignKey = False
				colvarHorasPraticas.IsReadOnly = False
				
                schema.Columns.Add(colvarHorasPraticas)
				
				Dim colvarHorasPCT As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarHorasPCT.ColumnName = "HorasPCT"
				colvarHorasPCT.DataType = DbType.Int32
				colvarHorasPCT.MaxLength = 0
				colvarHorasPCT.AutoIncrement = false
				colvarHorasPCT.IsNullable = true
				colvarHorasPCT.IsPrimaryKey = false
				colvarHorasPCT.IsForeignKey = False
				colvarHorasPCT.IsReadOnly = False
				
                schema.Columns.Add(colvarHorasPCT)
				
				' AnoLectivo is stored as a 50-character string, not as a number or a date.
				Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAnoLectivo.ColumnName = "AnoLectivo"
				colvarAnoLectivo.DataType = DbType.AnsiString
				colvarAnoLectivo.MaxLength = 50
				colvarAnoLectivo.AutoIncrement = false
				colvarAnoLectivo.IsNullable = true
				colvarAnoLectivo.IsPrimaryKey = false
				colvarAnoLectivo.IsForeignKey = False
				colvarAnoLectivo.IsReadOnly = False
				
                schema.Columns.Add(colvarAnoLectivo)
				
				' The Created, Modified and Deleted audit columns are all nullable. Each one pairs
				' a DateTime with a user name string of up to 100 characters.
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				
                schema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 100
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				
                schema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				
                schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 100
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				
                schema.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = false
				colvarDeletedOn.IsNullable = true
				colvarDeletedOn.IsPrimaryKey = false
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				
                schema.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 100
				colvarDeletedBy.AutoIncrement = false
				colvarDeletedBy.IsNullable = true
				colvarDeletedBy.IsPrimaryKey = false
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				
                schema.Columns.Add(colvarDeletedBy)
				
				' DiretorDeTurma is a nullable Boolean, so it has three states in the database:
				' true, false and null.
				Dim colvarDiretorDeTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDiretorDeTurma.ColumnName = "DiretorDeTurma"
				colvarDiretorDeTurma.DataType = DbType.Boolean
				colvarDiretorDeTurma.MaxLength = 0
				colvarDiretorDeTurma.AutoIncrement = false
				colvarDiretorDeTurma.IsNullable = true
				colvarDiretorDeTurma.IsPrimaryKey = false
				colvarDiretorDeTurma.IsForeignKey = False
				colvarDiretorDeTurma.IsReadOnly = False
				
                schema.Columns.Add(colvarDiretorDeTurma)
				
                ' BaseSchema is assigned first, so the Schema property stops calling SetSQLProps.
                ' Registering the schema with the provider under the table name then lets SubSonic
                ' queries resolve this table.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("PessoalActivLectiva",schema)
            End If
        End Sub
        
		''' <summary>
		''' Returns a new SubSonic Query bound to this table's schema. Reading Schema guarantees
		''' that the schema is built first.
		''' </summary>
		Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
        #End Region
		
		#Region "Props"
        
        ''' <summary>
        ''' ID is read as a non-nullable Integer, because the schema declares the column as not
        ''' nullable.
        ''' </summary>
        <XmlAttribute("Id")>
		Public Property Id() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Id)
		End Get
		Set
			SetColumnValue(Columns.Id, Value)
		End Set
		End Property
		
		''' <summary>
		''' A database null comes back as 0, so the value 0 alone is ambiguous. For example, a null
		''' column gives 0 with IDFuncionarioHasValue False, while a stored 0 gives 0 with
		''' IDFuncionarioHasValue True.
		''' </summary>
		<XmlAttribute("IDFuncionario")>
		Public Property IDFuncionario() As Integer
		Get
			Dim columnValue As Int32? = GetColumnValue(Of Int32?)(Columns.IDFuncionario)
			If Not columnValue.HasValue Then
				Return 0
			Else
				Return columnValue.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.IDFuncionario, Value)
		End Set
		End Property
		
		''' <summary>
		''' Setting this to True only fills in 0 when the column is null and keeps any existing
		''' value. Setting it to False writes Nothing, which clears the column to null.
		''' </summary>
		<XmlIgnore> _
        Public Property IDFuncionarioHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Int32?)(Columns.IDFuncionario) Is Nothing
		End Get
			Set
				If Value Then
					If GetColumnValue(Of Int32?)(Columns.IDFuncionario) Is Nothing Then
						' New Int32 is 0, the same value the getter returns for null.
						SetColumnValue(Columns.IDFuncionario, New Int32)
					End If 
				Else
					SetColumnValue(Columns.IDFuncionario, Nothing)
				End If
			End Set
        End Property
		
		''' <summary>
		''' Returns the stored string as it is, including Nothing when the column is null. Unlike
		''' the numeric properties, there is no fallback value.
		''' </summary>
		<XmlAttribute("Turma")>
		Public Property Turma() As String
		Get
			Return GetColumnValue(Of String)(Columns.Turma)
		End Get
		Set
			SetColumnValue(Columns.Turma, Value)
		End Set
		End Property
		
		''' <summary>
		''' Same null-to-0 mapping as IDFuncionario. Use IDCursoHasValue to tell a missing course ID
		''' apart from 0.
		''' </summary>
		<XmlAttribute("IDCurso")>
		Public Property IDCurso() As Integer
		Get
			Dim columnValue As Int32? = GetColumnValue(Of Int32?)(Columns.IDCurso)
			If Not columnValue.HasValue Then
				Return 0
			Else
				Return columnValue.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.IDCurso, Value)
		End Set
		End Property
		
		''' <summary>
		''' True keeps an existing value or sets 0. False clears the column to null.
		''' </summary>
		<XmlIgnore> _
        Public Property IDCursoHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Int32?)(Columns.IDCurso) Is Nothing
		End Get
			Set
				If Value Then
					If GetColumnValue(Of Int32?)(Columns.IDCurso) Is Nothing Then
						SetColumnValue(Columns.IDCurso, New Int32)
					End If 
				Else
					SetColumnValue(Columns.IDCurso, Nothing)
				End If
			End Set
        End Property
		
		''' <summary>
		''' A null IDDisciplina reads as 0. Check IDDisciplinaHasValue before treating 0 as a real
		''' ID.
		''' </summary>
		<XmlAttribute("IDDisciplina")>
		Public Property IDDisciplina() As Integer
		Get
			Dim columnValue As Int32? = GetColumnValue(Of Int32?)(Columns.IDDisciplina)
			If Not columnValue.HasValue Then
				Return 0
			Else
				Return columnValue.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.IDDisciplina, Value)
		End Set
		End Property
		
		<XmlIgnore> _
        Public Property IDDisciplinaHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Int32?)(Columns.IDDisciplina) Is Nothing
		End Get
			Set
				If Value Then
					If GetColumnValue(Of Int32?)(Columns.IDDisciplina) Is Nothing Then
						SetColumnValue(Columns.IDDisciplina, New Int32)
					End If 
				Else
					SetColumnValue(Columns.IDDisciplina, Nothing)
				End If
			End Set
        End Property
		
		<XmlAttribute("Disciplina")>
		Public Property Disciplina() As String
		Get
			Return GetColumnValue(Of String)(Columns.Disciplina)
		End Get
		Set
			SetColumnValue(Columns.Disciplina, Value)
		End Set
		End Property
		
		''' <summary>
		''' A null hour count reads as 0, so summing HorasTeoricas across records counts missing
		''' values as zero hours.
		''' </summary>
		<XmlAttribute("HorasTeoricas")>
		Public Property HorasTeoricas() As Integer
		Get
			Dim columnValue As Int32? = GetColumnValue(Of Int32?)(Columns.HorasTeoricas)
			If Not columnValue.HasValue Then
				Return 0
			Else
				Return columnValue.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.HorasTeoricas, Value)
		End Set
		End Property
		
		''' <summary>
		''' Clearing through this property is the only way to write null back, because the Integer
		''' setter always stores a number.
		''' </summary>
		<XmlIgnore> _
        Public Property HorasTeoricasHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Int32?)(Columns.HorasTeoricas) Is Nothing
		End Get
			Set
				If Value Then
					If GetColumnValue(Of Int32?)(Columns.HorasTeoricas) Is Nothing Then
						SetColumnValue(Columns.HorasTeoricas, New Int32)
					End If 
				Else
					SetColumnValue(Columns.HorasTeoricas, Nothing)
				End If
			End Set
        End Property
		
		''' <summary>
		''' Same null-to-0 mapping as the other hour columns.
		''' </summary>
		<XmlAttribute("HorasPraticas")>
		Public Property HorasPraticas() As Integer
		Get
			Dim columnValue As Int32? = GetColumnValue(Of Int32?)(Columns.HorasPraticas)
			If Not columnValue.HasValue Then
				Return 0
			Else
				Return columnValue.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.HorasPraticas, Value)
		End Set
		End Property
		
		<XmlIgnore> _
        Public Property HorasPraticasHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Int32?)(Columns.HorasPraticas) Is Nothing
		End Get
			Set
				If Value Then
					If GetColumnValue(Of Int32?)(Columns.HorasPraticas) Is Nothing Then
						SetColumnValue(Columns.HorasPraticas, New Int32)
					End If 
				Else
					SetColumnValue(Columns.HorasPraticas, Nothing)
				End If
			End Set
        End Property
		
		''' <summary>
		''' Same null-to-0 mapping. Only HorasPCTHasValue shows whether the value was ever recorded.
		''' </summary>
		<XmlAttribute("HorasPCT")>
		Public Property HorasPCT() As Integer
		Get
			Dim columnValue As Int32? = GetColumnValue(Of Int32?)(Columns.HorasPCT)
			If Not columnValue.HasValue Then
				Return 0
			Else
				Return columnValue.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.HorasPCT, Value)
		End Set
		End Property
		
		<XmlIgnore> _
        Public Property HorasPCTHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Int32?)(Columns.HorasPCT) Is Nothing
		End Get
			Set
				If Value Then
					If GetColumnValue(Of Int32?)(Columns.HorasPCT) Is Nothing Then
						SetColumnValue(Columns.HorasPCT, New Int32)
					End If 
				Else
					SetColumnValue(Columns.HorasPCT, Nothing)
				End If
			End Set
        End Property
		
		<XmlAttribute("AnoLectivo")>
		Public Property AnoLectivo() As String
		Get
			Return GetColumnValue(Of String)(Columns.AnoLectivo)
		End Get
		Set
			SetColumnValue(Columns.AnoLectivo, Value)
		End Set
		End Property
		
		''' <summary>
		''' A null date reads as 1900-01-01. Assigning that date back through the setter stores a
		''' real 1900-01-01 value, not null. Use CreatedOnHasValue = False to store null.
		''' </summary>
		<XmlAttribute("CreatedOn")>
		Public Property CreatedOn() As DateTime
		Get
			Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
			If Not columnValue.HasValue Then
				Return New DateTime(1900, 1, 1)
			Else
				Return columnValue.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.CreatedOn, Value)
		End Set
		End Property
		
		<XmlIgnore> _
        Public Property CreatedOnHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
		End Get
			Set
				If Value Then
					If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
						' The date filled in on True is the same 1900-01-01 that the getter
						' reports for null, so the visible value does not change while the column
						' goes from null to set.
						SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
					End If 
				Else
					SetColumnValue(Columns.CreatedOn, Nothing)
				End If
			End Set
        End Property
		
		<XmlAttribute("CreatedBy")>
		Public Property CreatedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set
			SetColumnValue(Columns.CreatedBy, Value)
		End Set
		End Property
		
		''' <summary>
		''' Same 1900-01-01 fallback as CreatedOn.
		''' </summary>
		<XmlAttribute("ModifiedOn")>
		Public Property ModifiedOn() As DateTime
		Get
			Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
			If Not columnValue.HasValue Then
				Return New DateTime(1900, 1, 1)
			Else
				Return columnValue.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.ModifiedOn, Value)
		End Set
		End Property
		
		<XmlIgnore> _
        Public Property ModifiedOnHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
		End Get
			Set
				If Value Then
					If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
						SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
					End If 
				Else
					SetColumnValue(Columns.ModifiedOn, Nothing)
				End If
			End Set
        End Property
		
		<XmlAttribute("ModifiedBy")>
		Public Property ModifiedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set
			SetColumnValue(Columns.ModifiedBy, Value)
		End Set
		End Property
		
		''' <summary>
		''' Same 1900-01-01 fallback. Check DeletedOnHasValue rather than comparing dates to find
		''' rows that carry a deletion time.
		''' </summary>
		<XmlAttribute("DeletedOn")>
		Public Property DeletedOn() As DateTime
		Get
			Dim columnValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
			If Not columnValue.HasValue Then
				Return New DateTime(1900, 1, 1)
			Else
				Return columnValue.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.DeletedOn, Value)
		End Set
		End Property
		
		<XmlIgnore> _
        Public Property DeletedOnHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing
		End Get
			Set
				If Value Then
					If GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing Then
						SetColumnValue(Columns.DeletedOn, New DateTime(1900,1,1))
					End If 
				Else
					SetColumnValue(Columns.DeletedOn, Nothing)
				End If
			End Set
        End Property
		
		<XmlAttribute("DeletedBy")>
		Public Property DeletedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.DeletedBy)
		End Get
		Set
			SetColumnValue(Columns.DeletedBy, Value)
		End Set
		End Property
		
		''' <summary>
		''' A null DiretorDeTurma reads as False, the same as a stored false. Only
		''' DiretorDeTurmaHasValue tells the two apart.
		''' </summary>
		<XmlAttribute("DiretorDeTurma")>
		Public Property DiretorDeTurma() As Boolean
		Get
			Dim columnValue As Boolean? = GetColumnValue(Of Boolean?)(Columns.DiretorDeTurma)
			If Not columnValue.HasValue Then
				Return False
			Else
				Return columnValue.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.DiretorDeTurma, Value)
		End Set
		End Property
		
		<XmlIgnore> _
        Public Property DiretorDeTurmaHasValue() As Boolean
		Get
			Return Not GetColumnValue(Of Boolean?)(Columns.DiretorDeTurma) Is Nothing
		End Get
			Set
				If Value Then
					If GetColumnValue(Of Boolean?)(Columns.DiretorDeTurma) Is Nothing Then
						' New Boolean is False, which matches the getter's fallback for null.
						SetColumnValue(Columns.DiretorDeTurma, New Boolean)
					End If 
				Else
					SetColumnValue(Columns.DiretorDeTurma, Nothing)
				End If
			End Set
        End Property
		
		#End Region
		
		#Region "Insert"
        ''' <summary>
        ''' Creates and saves one row from every column except ID. Because the Integer, DateTime and
        ''' Boolean parameters cannot be Nothing, those nullable columns always receive a value
        ''' here, so passing an unset DateTime stores its default rather than null. Only the string
        ''' columns can be written as null.
        ''' </summary>
        Public Shared Sub Insert(ByVal varIDFuncionario As Integer _
	,ByVal varTurma As String _
	,ByVal varIDCurso As Integer _
	,ByVal varIDDisciplina As Integer _
	,ByVal varDisciplina As String _
	,ByVal varHorasTeoricas As Integer _
	,ByVal varHorasPraticas As Integer _
	,ByVal varHorasPCT As Integer _
	,ByVal varAnoLectivo As String _
	,ByVal varCreatedOn As DateTime _
	,ByVal varCreatedBy As String _
	,ByVal varModifiedOn As DateTime _
	,ByVal varModifiedBy As String _
	,ByVal varDeletedOn As DateTime _
	,ByVal varDeletedBy As String _
	,ByVal varDiretorDeTurma As Boolean _
	)
        ' The parameterless constructor marks the record new and applies the base defaults, and
        ' the assignments below then overwrite every non-key column.
        Dim newItem As New PessoalActivLectiva()
		
		newItem.IDFuncionario = varIDFuncionario
		
		newItem.Turma = varTurma
		
		newItem.IDCurso = varIDCurso
		
		newItem.IDDisciplina = varIDDisciplina
		
		newItem.Disciplina = varDisciplina
		
		newItem.HorasTeoricas = varHorasTeoricas
		
		newItem.HorasPraticas = varHorasPraticas
		
		newItem.HorasPCT = varHorasPCT
		
		newItem.AnoLectivo = varAnoLectivo
		
		newItem.CreatedOn = varCreatedOn
		
		newItem.CreatedBy = varCreatedBy
		
		newItem.ModifiedOn = varModifiedOn
		
		newItem.ModifiedBy = varModifiedBy
		
		newItem.DeletedOn = varDeletedOn
		
		newItem.DeletedBy = varDeletedBy
		
		newItem.DiretorDeTurma = varDiretorDeTurma
		
        ' Save receives the name of the acting user: the web request's user when an HttpContext
        ' exists, otherwise the current thread principal, for example in a service or test.
        If System.Web.HttpContext.Current IsNot Nothing Then
            newItem.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            newItem.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
		#End Region

		#Region "Update"
       ''' <summary>
       ''' Replaces every non-key column of the row with the given ID. It does not load the row
       ''' first, so any column the caller passes stale or default values for is overwritten with
       ''' those values.
       ''' </summary>
       Public Shared Sub Update(ByVal varId As Integer, ByVal varIDFuncionario As Integer _
	,ByVal varTurma As String _
	,ByVal varIDCurso As Integer _
	,ByVal varIDDisciplina As Integer _
	,ByVal varDisciplina As String _
	,ByVal varHorasTeoricas As Integer _
	,ByVal varHorasPraticas As Integer _
	,ByVal varHorasPCT As Integer _
	,ByVal varAnoLectivo As String _
	,ByVal varCreatedOn As DateTime _
	,ByVal varCreatedBy As String _
	,ByVal varModifiedOn As DateTime _
	,ByVal varModifiedBy As String _
	,ByVal varDeletedOn As DateTime _
	,ByVal varDeletedBy As String _
	,ByVal varDiretorDeTurma As Boolean _
	)
	   ' A fresh object is used, so only the values assigned below reach the save, and nothing is
	   ' read from the database.
	   Dim newItem As New PessoalActivLectiva()

		newItem.Id = varId
		
		newItem.IDFuncionario = varIDFuncionario
		
		newItem.Turma = varTurma
		
		newItem.IDCurso = varIDCurso
		
		newItem.IDDisciplina = varIDDisciplina
		
		newItem.Disciplina = varDisciplina
		
		newItem.HorasTeoricas = varHorasTeoricas
		
		newItem.HorasPraticas = varHorasPraticas
		
		newItem.HorasPCT = varHorasPCT
		
		newItem.AnoLectivo = varAnoLectivo
		
		newItem.CreatedOn = varCreatedOn
		
		newItem.CreatedBy = varCreatedBy
		
		newItem.ModifiedOn = varModifiedOn
		
		newItem.ModifiedBy = varModifiedBy
		
		newItem.DeletedOn = varDeletedOn
		
		newItem.DeletedBy = varDeletedBy
		
		newItem.DiretorDeTurma = varDiretorDeTurma
		
        ' Clearing IsNew after the constructor's MarkNew makes Save issue an update keyed by varId
        ' instead of inserting a new row.
        newItem.IsNew = False

        ' The same user-name choice as Insert, so audit attribution behaves the same for both
        ' paths.
        If System.Web.HttpContext.Current IsNot Nothing Then
            newItem.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            newItem.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
		End Sub
		#End Region

		#Region "Typed Columns"
		
		''' <summary>
		''' Index 0 is the first column added in GetTableSchema. If the Add order changes, these
		''' positional accessors return the wrong columns.
		''' </summary>
		Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		''' <summary>
		''' Index 1 corresponds to the second column added, IDFuncionario.
		''' </summary>
		Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property TurmaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property IDCursoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property IDDisciplinaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property DisciplinaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		''' <summary>
		''' Indices 6 to 8 are the hour columns, in the order they were added.
		''' </summary>
		Public Shared ReadOnly Property HorasTeoricasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property HorasPraticasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property HorasPCTColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		''' <summary>
		''' Indices 10 to 15 are the audit columns, each date added before its user name.
		''' </summary>
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		''' <summary>
		''' Index 16 is the last column added, so the schema holds 17 columns in all.
		''' </summary>
		Public Shared ReadOnly Property DiretorDeTurmaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' These names are the keys passed to GetColumnValue and SetColumnValue and to LoadByParam.
		''' Each one must equal a ColumnName set in GetTableSchema, or the lookup will not find the
		''' column.
		''' </summary>
		Public Structure Columns
			
			Dim x As Integer
			Public Shared Id As String = "ID"
			Public Shared IDFuncionario As String = "IDFuncionario"
			Public Shared Turma As String = "Turma"
			Public Shared IDCurso As String = "IDCurso"
			Public Shared IDDisciplina As String = "IDDisciplina"
			Public Shared Disciplina As String = "Disciplina"
			Public Shared HorasTeoricas As String = "HorasTeoricas"
			Public Shared HorasPraticas As String = "HorasPraticas"
			Public Shared HorasPCT As String = "HorasPCT"
			Public Shared AnoLectivo As String = "AnoLectivo"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			Public Shared DeletedBy As String = "DeletedBy"
			Public Shared DiretorDeTurma As String = "DiretorDeTurma"
			
		End Structure
		#End Region

	End Class
End Namespace
