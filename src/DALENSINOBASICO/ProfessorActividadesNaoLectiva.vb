' Maps rows of the dbo.P_ProfessorActividadesNaoLectivas table, reached through the
' SubSonicProviderEnsinoBasico data provider, onto a SubSonic ActiveRecord object with one typed
' property per column. A shared schema is built by GetTableSchema, stored in BaseSchema and
' registered with the provider. Every constructor, the Schema property and CreateQuery go through
' SetSQLProps first, so the schema exists before any load, query or save. Properties read and
' write column values by the names held in the Columns structure, and nullable columns get
' companion HasValue flags. The shared Insert and Update methods copy parameter lists onto a fresh
' instance and save it under the current user's name.
Imports SubSonic
Imports System.Xml.Serialization
Namespace LorroTix.DALENSINOBASICO
    ''' <summary>
    ''' Marked Serializable and given XmlAttribute mappings so instances can pass through binary or
    ''' XML serialization. The HasValue flags are excluded from XML, so a null column is written as
    ''' its fallback value (0, False or 1 January 1900) and reads back as a real value.
    ''' </summary>
    <Serializable()> _
	Public Class ProfessorActividadesNaoLectiva
        Inherits ActiveRecord(Of ProfessorActividadesNaoLectiva)


#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved row. The schema is prepared first, then the class defaults are
		''' applied, and MarkNew flags the object so that a later Save inserts a row rather than
		''' updating one.
		''' </summary>
		Public Sub New()
			SetSQLProps
			InitSetDefaults
			MarkNew
		End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is True, ForceDefaults applies the column defaults. When it is
		''' False, neither ForceDefaults nor SetDefaults runs, so every column starts unset. In both
		''' cases the object is marked new.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
			SetSQLProps
			If useDatabaseDefaults Then
				ForceDefaults
			End If
			MarkNew
		End Sub
		
		''' <summary>
		''' Wrapper that lets the parameterless, key and column constructors share the same
		''' default-setting step.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
		
		''' <summary>
		''' Loads an existing row whose PK_ProfessorActividadeNaoLectiva equals keyID, after the
		''' schema and defaults are in place.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' columnName is matched as a database column name, such as the "FK_Turma" value held in
		''' Columns.Fk_Turma, rather than the property name.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
        ''' <summary>
        ''' Shared entry point called at the start of every constructor and from Schema. It only
        ''' delegates, so the build-once guard lives in GetTableSchema.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
		
		#End Region
		
		
		#Region ".Properties"
		''' <summary>
		''' Builds the schema lazily on first access, so shared callers such as CreateQuery and the
		''' typed column properties work before any instance has been constructed.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps
				End If
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' Builds the column descriptions only while IsSchemaInitialized is False, then publishes
		''' them in BaseSchema and registers them with the provider. The order of the Columns.Add
		''' calls below fixes each column's index. The typed column properties at the end of the
		''' class read columns by that position, so inserting or reordering a column here shifts
		''' their results.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As New TableSchema.Table("P_ProfessorActividadesNaoLectivas", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_ProfessorActividadeNaoLectiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_ProfessorActividadeNaoLectiva.ColumnName = "PK_ProfessorActividadeNaoLectiva"
				colvarPk_ProfessorActividadeNaoLectiva.DataType = DbType.Int32
				colvarPk_ProfessorActividadeNaoLectiva.MaxLength = 0
				colvarPk_ProfessorActividadeNaoLectiva.AutoIncrement = True
				colvarPk_ProfessorActividadeNaoLectiva.IsNullable = False
				colvarPk_ProfessorActividadeNaoLectiva.IsPrimaryKey = True
				colvarPk_ProfessorActividadeNaoLectiva.IsForeignKey = False
				colvarPk_ProfessorActividadeNaoLectiva.IsReadOnly = False
				
				schema.Columns.Add(colvarPk_ProfessorActividadeNaoLectiva)
				
				' Indexes 1 to 4 are nullable Int32 columns. None of them is flagged IsForeignKey,
				' so this schema records no link to other tables for FK_Professor,
				' FK_ActividadeNaoLectiva or FK_Turma.
				Dim colvarFk_Professor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_Professor.ColumnName = "FK_Professor"
				colvarFk_Professor.DataType = DbType.Int32
				colvarFk_Professor.MaxLength = 0
				colvarFk_Professor.AutoIncrement = False
				colvarFk_Professor.IsNullable = True
				colvarFk_Professor.IsPrimaryKey = False
				colvarFk_Professor.IsForeignKey = False
				colvarFk_Professor.IsReadOnly = False
				
				schema.Columns.Add(colvarFk_Professor)
				
				Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAnoLectivo.ColumnName = "AnoLectivo"
				colvarAnoLectivo.DataType = DbType.Int32
				colvarAnoLectivo.MaxLength = 0
				colvarAnoLectivo.AutoIncrement = False
				colvarAnoLectivo.IsNullable = True
				colvarAnoLectivo.IsPrimaryKey = False
				colvarAnoLectivo.IsForeignKey = False
				colvarAnoLectivo.IsReadOnly = False
				
				schema.Columns.Add(colvarAnoLectivo)
				
				Dim colvarFk_ActividadeNaoLectiva As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_ActividadeNaoLectiva.ColumnName = "FK_ActividadeNaoLectiva"
				colvarFk_ActividadeNaoLectiva.DataType = DbType.Int32
				colvarFk_ActividadeNaoLectiva.MaxLength = 0
				colvarFk_ActividadeNaoLectiva.AutoIncrement = False
				colvarFk_ActividadeNaoLectiva.IsNullable = True
				colvarFk_ActividadeNaoLectiva.IsPrimaryKey = False
				colvarFk_ActividadeNaoLectiva.IsForeignKey = False
				colvarFk_ActividadeNaoLectiva.IsReadOnly = False
				
				schema.Columns.Add(colvarFk_ActividadeNaoLectiva)
				
				Dim colvarFk_Turma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_Turma.ColumnName = "FK_Turma"
				colvarFk_Turma.DataType = DbType.Int32
				colvarFk_Turma.MaxLength = 0
				colvarFk_Turma.AutoIncrement = False
				colvarFk_Turma.IsNullable = True
				colvarFk_Turma.IsPrimaryKey = False
				colvarFk_Turma.IsForeignKey = False
				colvarFk_Turma.IsReadOnly = False
				
				schema.Columns.Add(colvarFk_Turma)
				
				' Indexes 5 and 6 are nullable DateTime columns. Their properties substitute 1
				' January 1900 when the stored value is null.
				Dim colvarInicio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarInicio.ColumnName = "Inicio"
				colvarInicio.DataType = DbType.DateTime
				colvarInicio.MaxLength = 0
				colvarInicio.AutoIncrement = False
				colvarInicio.IsNullable = True
				colvarInicio.IsPrimaryKey = False
				colvarInicio.IsForeignKey = False
				colvarInicio.IsReadOnly = False
				
				schema.Columns.Add(colvarInicio)
				
				Dim colvarTermo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTermo.ColumnName = "Termo"
				colvarTermo.DataType = DbType.DateTime
				colvarTermo.MaxLength = 0
				colvarTermo.AutoIncrement = False
				colvarTermo.IsNullable = True
				colvarTermo.IsPrimaryKey = False
				colvarTermo.IsForeignKey = False
				colvarTermo.IsReadOnly = False
				
				schema.Columns.Add(colvarTermo)
				
				' Audit columns sit at indexes 7 to 10. The two By columns are AnsiString
				' (non-Unicode) declared with a 50-character limit, so a longer user name exceeds
				' the declared length.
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
				
				' Index 11 is a non-Unicode text column declared up to 8000 characters. The class
				' treats its contents as an opaque string.
				Dim colvarAlunosInscritos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAlunosInscritos.ColumnName = "AlunosInscritos"
				colvarAlunosInscritos.DataType = DbType.AnsiString
				colvarAlunosInscritos.MaxLength = 8000
				colvarAlunosInscritos.AutoIncrement = False
				colvarAlunosInscritos.IsNullable = True
				colvarAlunosInscritos.IsPrimaryKey = False
				colvarAlunosInscritos.IsForeignKey = False
				colvarAlunosInscritos.IsReadOnly = False
				
				schema.Columns.Add(colvarAlunosInscritos)
				
				' Index 12 is a nullable Boolean, so AtividadeAberta needs a HasValue flag to tell
				' null apart from False.
				Dim colvarAtividadeAberta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAtividadeAberta.ColumnName = "AtividadeAberta"
				colvarAtividadeAberta.DataType = DbType.Boolean
				colvarAtividadeAberta.MaxLength = 0
				colvarAtividadeAberta.AutoIncrement = False
				colvarAtividadeAberta.IsNullable = True
				colvarAtividadeAberta.IsPrimaryKey = False
				colvarAtividadeAberta.IsForeignKey = False
				colvarAtividadeAberta.IsReadOnly = False
				
				schema.Columns.Add(colvarAtividadeAberta)
				
				' Index 13 is the last column added, and AplicacaoOrigemColumn reads it as
				' Schema.Columns(13).
				Dim colvarAplicacaoOrigem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarAplicacaoOrigem.ColumnName = "AplicacaoOrigem"
				colvarAplicacaoOrigem.DataType = DbType.Int32
				colvarAplicacaoOrigem.MaxLength = 0
				colvarAplicacaoOrigem.AutoIncrement = False
				colvarAplicacaoOrigem.IsNullable = True
				colvarAplicacaoOrigem.IsPrimaryKey = False
				colvarAplicacaoOrigem.IsForeignKey = False
				colvarAplicacaoOrigem.IsReadOnly = False
				
				schema.Columns.Add(colvarAplicacaoOrigem)
				
				' Assigning BaseSchema before registration means later Schema reads find it
				' non-null and return this instance instead of rebuilding it.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_ProfessorActividadesNaoLectivas",schema)
			End If
		End Sub
		
		''' <summary>
		''' Starts a SubSonic Query against this table. Reading Schema here builds the schema first
		''' if nothing else has done so.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region ".Props"
		''' <summary>
		''' Read as a plain Integer because the column is declared non-nullable. Update sets it to
		''' choose the row to overwrite, while Insert leaves it for the database to assign.
		''' </summary>
		<XmlAttribute("Pk_ProfessorActividadeNaoLectiva")>
		Public Property Pk_ProfessorActividadeNaoLectiva() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorActividadeNaoLectiva)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Pk_ProfessorActividadeNaoLectiva, value)
			End Set
		End Property
		
		  
		''' <summary>
		''' A nullable column exposed as a non-nullable Integer. A database null reads as 0, so 0
		''' and null look the same here, and Fk_ProfessorHasValue tells them apart. Setting any
		''' Integer stores a value, never null.
		''' </summary>
		<XmlAttribute("Fk_Professor")>
		Public Property Fk_Professor() As Integer
			Get
				Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Professor)
				
				Return If(result.HasValue, result.Value, CType(Nothing, Integer))
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_Professor, value)
			End Set
		End Property

		''' <summary>
		''' Reports and controls whether FK_Professor is null. Setting False writes null. Setting
		''' True writes 0 only when the column is currently null and leaves an existing value alone:
		''' a column holding 17 keeps 17, and a null column becomes 0.
		''' </summary>
		<XmlIgnore()>
		Public Property Fk_ProfessorHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_Professor).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
			    Dim v As Integer? = Me.GetColumnValue(Of Integer?)(Columns.Fk_Professor)
				If Not value Then
                    SetColumnValue(Columns.Fk_Professor, CType(Nothing, Integer?))
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.Fk_Professor, CType(0, Integer?))
				End If
			End Set
		End Property

		  
		''' <summary>
		''' Uses the same null-to-0 mapping as Fk_Professor. A missing year reads as 0, and
		''' AnoLectivoHasValue distinguishes it from a stored 0.
		''' </summary>
		<XmlAttribute("AnoLectivo")>
		Public Property AnoLectivo() As Integer
			Get
				Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
				
				Return If(result.HasValue, result.Value, CType(Nothing, Integer))
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.AnoLectivo, value)
			End Set
		End Property

		''' <summary>
		''' Follows the same three-way rule: False clears the column to null, and True fills in 0
		''' only if the column is null.
		''' </summary>
		<XmlIgnore()>
		Public Property AnoLectivoHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.AnoLectivo).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
			    Dim v As Integer? = Me.GetColumnValue(Of Integer?)(Columns.AnoLectivo)
				If Not value Then
                    SetColumnValue(Columns.AnoLectivo, CType(Nothing, Integer?))
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.AnoLectivo, CType(0, Integer?))
				End If
			End Set
		End Property

		  
		''' <summary>
		''' A null activity reference reads as 0, the same as a stored 0. Check
		''' Fk_ActividadeNaoLectivaHasValue before treating 0 as a real reference.
		''' </summary>
		<XmlAttribute("Fk_ActividadeNaoLectiva")>
		Public Property Fk_ActividadeNaoLectiva() As Integer
			Get
				Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_ActividadeNaoLectiva)
				
				Return If(result.HasValue, result.Value, CType(Nothing, Integer))
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_ActividadeNaoLectiva, value)
			End Set
		End Property

		''' <summary>
		''' False stores null. True stores 0 only into a null column, and any existing value stays
		''' unchanged.
		''' </summary>
		<XmlIgnore()>
		Public Property Fk_ActividadeNaoLectivaHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_ActividadeNaoLectiva).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
			    Dim v As Integer? = Me.GetColumnValue(Of Integer?)(Columns.Fk_ActividadeNaoLectiva)
				If Not value Then
                    SetColumnValue(Columns.Fk_ActividadeNaoLectiva, CType(Nothing, Integer?))
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.Fk_ActividadeNaoLectiva, CType(0, Integer?))
				End If
			End Set
		End Property

		  
		''' <summary>
		''' A null class reference reads as 0. Fk_TurmaHasValue is the only way to tell null from 0
		''' through this class.
		''' </summary>
		<XmlAttribute("Fk_Turma")>
		Public Property Fk_Turma() As Integer
			Get
				Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Turma)
				
				Return If(result.HasValue, result.Value, CType(Nothing, Integer))
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Fk_Turma, value)
			End Set
		End Property

		''' <summary>
		''' False clears FK_Turma. True on a null column writes 0, so Fk_Turma still reads 0
		''' afterwards while HasValue now reports True.
		''' </summary>
		<XmlIgnore()>
		Public Property Fk_TurmaHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_Turma).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
			    Dim v As Integer? = Me.GetColumnValue(Of Integer?)(Columns.Fk_Turma)
				If Not value Then
                    SetColumnValue(Columns.Fk_Turma, CType(Nothing, Integer?))
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.Fk_Turma, CType(0, Integer?))
				End If
			End Set
		End Property

		  
		''' <summary>
		''' A null start date reads as 1 January 1900, the same placeholder the HasValue setter
		''' writes. Without InicioHasValue, a stored 1900-01-01 and a null cannot be told apart.
		''' </summary>
		<XmlAttribute("Inicio")>
		Public Property Inicio() As DateTime
			Get
				Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.Inicio)
				
				Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.Inicio, value)
			End Set
		End Property

		''' <summary>
		''' False stores null. True on a null column stores 1 January 1900: a cleared Inicio
		''' followed by InicioHasValue = True reads back as 1900-01-01 and now counts as having a
		''' value.
		''' </summary>
		<XmlIgnore()>
		Public Property InicioHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.Inicio).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
			    Dim v As DateTime? = Me.GetColumnValue(Of DateTime?)(Columns.Inicio)
				If Not value Then
                    SetColumnValue(Columns.Inicio, CType(Nothing, DateTime?))
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.Inicio, CType(New DateTime(1900, 1, 1), DateTime?))
				End If
			End Set
		End Property

		  
		''' <summary>
		''' Same 1 January 1900 fallback as Inicio. Nothing here checks that Termo falls after
		''' Inicio.
		''' </summary>
		<XmlAttribute("Termo")>
		Public Property Termo() As DateTime
			Get
				Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.Termo)
				
				Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.Termo, value)
			End Set
		End Property

		''' <summary>
		''' False clears Termo. True fills 1 January 1900 only when Termo is null and keeps any
		''' existing date.
		''' </summary>
		<XmlIgnore()>
		Public Property TermoHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.Termo).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
			    Dim v As DateTime? = Me.GetColumnValue(Of DateTime?)(Columns.Termo)
				If Not value Then
                    SetColumnValue(Columns.Termo, CType(Nothing, DateTime?))
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.Termo, CType(New DateTime(1900, 1, 1), DateTime?))
				End If
			End Set
		End Property

		  
		''' <summary>
		''' A null creation date reads as 1 January 1900 rather than raising an error or returning
		''' DateTime.MinValue.
		''' </summary>
		<XmlAttribute("CreatedOn")>
		Public Property CreatedOn() As DateTime
			Get
				Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				
				Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property

		''' <summary>
		''' Follows the same rule as the other date flags: True writes 1900-01-01 into a null column
		''' and otherwise leaves the value in place.
		''' </summary>
		<XmlIgnore()>
		Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
			    Dim v As DateTime? = Me.GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
                    SetColumnValue(Columns.CreatedOn, CType(Nothing, DateTime?))
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.CreatedOn, CType(New DateTime(1900, 1, 1), DateTime?))
				End If
			End Set
		End Property

		  
		''' <summary>
		''' A plain string column. A null database value passes straight through as a string, so no
		''' HasValue flag is needed.
		''' </summary>
		<XmlAttribute("CreatedBy")>
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		  
		''' <summary>
		''' A null modification date reads as 1 January 1900. ModifiedOnHasValue separates that
		''' placeholder from a real stored value.
		''' </summary>
		<XmlAttribute("ModifiedOn")>
		Public Property ModifiedOn() As DateTime
			Get
				Dim result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				
				Return If(result.HasValue, result.Value, New DateTime(1900, 1, 1))
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property

		''' <summary>
		''' False writes null. True writes 1 January 1900 only when ModifiedOn is null.
		''' </summary>
		<XmlIgnore()>
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
			    Dim v As DateTime? = Me.GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
                    SetColumnValue(Columns.ModifiedOn, CType(Nothing, DateTime?))
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.ModifiedOn, CType(New DateTime(1900, 1, 1), DateTime?))
				End If
			End Set
		End Property

		  
		<XmlAttribute("ModifiedBy")>
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		  
		''' <summary>
		''' Returned and stored as-is. The schema's 8000-character limit is not checked in this
		''' property.
		''' </summary>
		<XmlAttribute("AlunosInscritos")>
		Public Property AlunosInscritos() As String
			Get
				Return GetColumnValue(Of String)(Columns.AlunosInscritos)
			End Get
			Set(value As String)
				SetColumnValue(Columns.AlunosInscritos, value)
			End Set
		End Property
		
		  
		''' <summary>
		''' A null reads as False, so only AtividadeAbertaHasValue separates a null from an explicit
		''' False.
		''' </summary>
		<XmlAttribute("AtividadeAberta")>
		Public Property AtividadeAberta() As Boolean
			Get
				Dim result As Boolean? = GetColumnValue(Of Boolean?)(Columns.AtividadeAberta)
				
				Return If(result.HasValue, result.Value, CType(Nothing, Boolean))
			End Get
			Set(value As Boolean)
				SetColumnValue(Columns.AtividadeAberta, value)
			End Set
		End Property

		''' <summary>
		''' True on a null column writes False. The getter's result does not change, but HasValue
		''' now reports True.
		''' </summary>
		<XmlIgnore()>
		Public Property AtividadeAbertaHasValue() As Boolean
			Get
				If GetColumnValue(Of Boolean?)(Columns.AtividadeAberta).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
			    Dim v As Boolean? = Me.GetColumnValue(Of Boolean?)(Columns.AtividadeAberta)
				If Not value Then
                    SetColumnValue(Columns.AtividadeAberta, CType(Nothing, Boolean?))
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.AtividadeAberta, CType(False, Boolean?))
				End If
			End Set
		End Property

		  
		''' <summary>
		''' A null reads as 0. AplicacaoOrigemHasValue distinguishes a null from a stored 0.
		''' </summary>
		<XmlAttribute("AplicacaoOrigem")>
		Public Property AplicacaoOrigem() As Integer
			Get
				Dim result As Integer? = GetColumnValue(Of Integer?)(Columns.AplicacaoOrigem)
				
				Return If(result.HasValue, result.Value, CType(Nothing, Integer))
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.AplicacaoOrigem, value)
			End Set
		End Property

		''' <summary>
		''' False clears the column. True writes 0 only if the column is currently null.
		''' </summary>
		<XmlIgnore()>
		Public Property AplicacaoOrigemHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.AplicacaoOrigem).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(value As Boolean)
			    Dim v As Integer? = Me.GetColumnValue(Of Integer?)(Columns.AplicacaoOrigem)
				If Not value Then
                    SetColumnValue(Columns.AplicacaoOrigem, CType(Nothing, Integer?))
				ElseIf value And Not v.HasValue Then
					SetColumnValue(Columns.AplicacaoOrigem, CType(0, Integer?))
				End If
			End Set
		End Property

		
		#End Region
		
		
		#Region "ObjectDataSource support"
		
		''' <summary>
		''' Builds a new object (defaults applied, marked new), copies every parameter onto it and
		''' saves it. The primary key is not a parameter because the database assigns it. All
		''' Integer, Boolean and DateTime parameters are non-nullable, so each of those columns is
		''' written with a value.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Professor As Integer, ByVal varAnoLectivo As Integer, ByVal varFk_ActividadeNaoLectiva As Integer, ByVal varFk_Turma As Integer, ByVal varInicio As DateTime, ByVal varTermo As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varAlunosInscritos As String, ByVal varAtividadeAberta As Boolean, ByVal varAplicacaoOrigem As Integer)
			Dim item As ProfessorActividadesNaoLectiva = New ProfessorActividadesNaoLectiva()
			item.Fk_Professor = varFk_Professor
			item.AnoLectivo = varAnoLectivo
			item.Fk_ActividadeNaoLectiva = varFk_ActividadeNaoLectiva
			item.Fk_Turma = varFk_Turma
			item.Inicio = varInicio
			item.Termo = varTermo
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.AlunosInscritos = varAlunosInscritos
			item.AtividadeAberta = varAtividadeAberta
			item.AplicacaoOrigem = varAplicacaoOrigem
			' The user name given to Save comes from the web request when one exists and otherwise
			' from the thread's principal, so the method also runs outside an HTTP request.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Overwrites an existing row without loading it first. Every column is replaced with the
		''' given values, so callers must pass the current values of any columns they do not mean to
		''' change.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_ProfessorActividadeNaoLectiva As Integer, ByVal varFk_Professor As Integer, ByVal varAnoLectivo As Integer, ByVal varFk_ActividadeNaoLectiva As Integer, ByVal varFk_Turma As Integer, ByVal varInicio As DateTime, ByVal varTermo As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varAlunosInscritos As String, ByVal varAtividadeAberta As Boolean, ByVal varAplicacaoOrigem As Integer)
			Dim item As ProfessorActividadesNaoLectiva = New ProfessorActividadesNaoLectiva()
			item.Pk_ProfessorActividadeNaoLectiva = varPk_ProfessorActividadeNaoLectiva
			item.Fk_Professor = varFk_Professor
			item.AnoLectivo = varAnoLectivo
			item.Fk_ActividadeNaoLectiva = varFk_ActividadeNaoLectiva
			item.Fk_Turma = varFk_Turma
			item.Inicio = varInicio
			item.Termo = varTermo
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.AlunosInscritos = varAlunosInscritos
			item.AtividadeAberta = varAtividadeAberta
			item.AplicacaoOrigem = varAplicacaoOrigem
			' A freshly constructed object is marked new. Clearing IsNew makes Save update the row
			' keyed by varPk_ProfessorActividadeNaoLectiva instead of inserting another row.
			item.IsNew = False
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		
		#Region "Typed Columns"
		
        ''' <summary>
        ''' The typed column accessors read the schema by position, so each index must match the
        ''' order of Columns.Add in GetTableSchema. For example, index 5 is Inicio because Inicio
        ''' was the sixth column added.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ProfessorActividadeNaoLectivaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
        Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
        Public Shared ReadOnly Property Fk_ActividadeNaoLectivaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
        Public Shared ReadOnly Property InicioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
        Public Shared ReadOnly Property TermoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
        Public Shared ReadOnly Property AlunosInscritosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
        Public Shared ReadOnly Property AtividadeAbertaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
        Public Shared ReadOnly Property AplicacaoOrigemColumn() As TableSchema.TableColumn
			Get
				' Index 13 is the last of the fourteen columns added in GetTableSchema.
				Return Schema.Columns(13)
			End Get
		End Property
		
		#End Region
		
	#Region "Columns Struct"
	''' <summary>
	''' Holds the database column names that every property uses as lookup keys. The values keep the
	''' database spelling, with capital PK_ and FK_ prefixes, while the field names use mixed case.
	''' A lookup therefore works on the value, not on the field name.
	''' </summary>
	Public Structure Columns
		''' <summary>
		''' A Visual Basic Structure must declare at least one instance member, and x fills that
		''' role. The shared names below are read without any instance.
		''' </summary>
		Dim x As Integer
		Public Shared Pk_ProfessorActividadeNaoLectiva As String = "PK_ProfessorActividadeNaoLectiva"
		Public Shared Fk_Professor As String = "FK_Professor"
		Public Shared AnoLectivo As String = "AnoLectivo"
		Public Shared Fk_ActividadeNaoLectiva As String = "FK_ActividadeNaoLectiva"
		Public Shared Fk_Turma As String = "FK_Turma"
		Public Shared Inicio As String = "Inicio"
		Public Shared Termo As String = "Termo"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
		Public Shared AlunosInscritos As String = "AlunosInscritos"
		Public Shared AtividadeAberta As String = "AtividadeAberta"
		Public Shared AplicacaoOrigem As String = "AplicacaoOrigem"
	End Structure
	#End Region
	End Class
End Namespace
