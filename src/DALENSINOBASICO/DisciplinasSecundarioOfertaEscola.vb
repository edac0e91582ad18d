' Maps one row of the C_DisciplinasSecundarioOfertaEscola table onto a SubSonic ActiveRecord
' object with typed properties. A shared table definition, built once by GetTableSchema and
' registered with the SubSonicProviderEnsinoBasico provider, drives every constructor, property,
' query and typed column accessor. It must exist before any column is read or written, which is
' why both Schema and each constructor build it first. Properties go through GetColumnValue and
' SetColumnValue with the names in the Columns structure, read database nulls as 0, False or 1
' January 1900, and leave the null state to paired HasValue properties. The shared Insert and
' Update helpers fill a record from plain arguments and save it under the current web or thread
' user name.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' ActiveRecord class which wraps the C_DisciplinasSecundarioOfertaEscola table.
''' </summary>
<Serializable()> _
Public Class DisciplinasSecundarioOfertaEscola
        Inherits ActiveRecord(Of DisciplinasSecundarioOfertaEscola)
#Region ".ctors and Default Settings"
        
        ''' <summary>
        ''' Creates an unsaved record. The schema is ensured first because SetDefaults and all later
        ''' column access depend on it. The class defaults are then applied, and MarkNew flags the
        ''' object so that a later Save inserts a row rather than updating one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub
        
        ''' <summary>
        ''' Creates an unsaved record whose defaults come from ForceDefaults only when
        ''' useDatabaseDefaults is True. With False, neither ForceDefaults nor SetDefaults runs, so
        ''' the columns start without the defaults that the parameterless constructor would give
        ''' them.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub
        
        ''' <summary>
        ''' Only the parameterless, key and parameter constructors route through here. The two
        ''' loading constructors call it before their load, so values read from the database take
        ''' the place of these defaults.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub
        
        ''' <summary>
        ''' Loads an existing row by its primary key, Pk_DisciplinaSecundarioOferta. Unlike the two
        ''' creating constructors it never calls MarkNew, so the object's new or loaded state is
        ''' whatever LoadByKey leaves behind.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub
        
        ''' <summary>
        ''' Loads by an arbitrary column match. columnName should be one of the strings in the
        ''' Columns structure, for example Columns.Fk_Curso, so that it names a column the schema
        ''' declares.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName,columnValue)
        End Sub
        
        ''' <summary>
        ''' Shared entry point that the constructors and Schema use to make sure the table
        ''' definition exists. The actual work, and the guard that makes it run only once, live in
        ''' GetTableSchema.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region
#Region "Schema and Query Accessor"
	    ''' <summary>
	    ''' Builds the definition on first use whenever BaseSchema is still Nothing. This lets
	    ''' shared callers such as CreateQuery and the typed column properties work before any
	    ''' instance has been constructed.
	    ''' </summary>
	    Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                If BaseSchema Is Nothing Then
                    SetSQLProps
                End If
                Return BaseSchema
            End Get
        End Property
        
        Private Shared Sub GetTableSchema()
            ' Guard so the definition is assembled only once. Later calls fall straight through
            ' and keep the schema that was already registered.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("C_DisciplinasSecundarioOfertaEscola", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                ' The table is bound to the SubSonicProviderEnsinoBasico provider, so every read
                ' and write for this record goes through that data service. Columns are then added
                ' in a fixed order, and the typed column properties further down rely on that
                ' order by index.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns
                
                Dim colvarPkDisciplinaSecundarioOferta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 0 is the auto-increment, non-nullable primary key, and the database
                ' assigns it on insert. That is why Insert never sets it, while Update must.
                colvarPkDisciplinaSecundarioOferta.ColumnName = "Pk_DisciplinaSecundarioOferta"
                colvarPkDisciplinaSecundarioOferta.DataType = DbType.Int32
                ' MaxLength is 0 for every fixed-size type in this table. Only the two AnsiString
                ' audit columns declare a length.
                colvarPkDisciplinaSecundarioOferta.MaxLength = 0
                colvarPkDisciplinaSecundarioOferta.AutoIncrement = true
                colvarPkDisciplinaSecundarioOferta.IsNullable = false
                colvarPkDisciplinaSecundarioOferta.IsPrimaryKey = true
                colvarPkDisciplinaSecundarioOferta.IsForeignKey = false
                colvarPkDisciplinaSecundarioOferta.IsReadOnly = false
                schema.Columns.Add(colvarPkDisciplinaSecundarioOferta)
                
                Dim colvarFkDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Index 1. The declared name is FK_Disciplina with a capital K, unlike the Fk_
                ' prefix on the other key-like columns. Columns.Fk_Disciplina uses the same
                ' spelling, and any lookup by name has to keep it.
                colvarFkDisciplina.ColumnName = "FK_Disciplina"
                colvarFkDisciplina.DataType = DbType.Int32
                colvarFkDisciplina.MaxLength = 0
                colvarFkDisciplina.AutoIncrement = false
                colvarFkDisciplina.IsNullable = true
                colvarFkDisciplina.IsPrimaryKey = false
                colvarFkDisciplina.IsForeignKey = false
                colvarFkDisciplina.IsReadOnly = false
                schema.Columns.Add(colvarFkDisciplina)
                
                Dim colvarUso10Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Indexes 2 to 4 are the Uso10Ano, Uso11Ano and Uso12Ano flags, all nullable
                ' Booleans. A null in any of them reads as False through its property getter.
                colvarUso10Ano.ColumnName = "Uso10Ano"
                colvarUso10Ano.DataType = DbType.Boolean
                colvarUso10Ano.MaxLength = 0
                colvarUso10Ano.AutoIncrement = false
                colvarUso10Ano.IsNullable = true
                colvarUso10Ano.IsPrimaryKey = false
                colvarUso10Ano.IsForeignKey = false
                colvarUso10Ano.IsReadOnly = false
                schema.Columns.Add(colvarUso10Ano)
                
                Dim colvarUso11Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarUso11Ano.ColumnName = "Uso11Ano"
                colvarUso11Ano.DataType = DbType.Boolean
                colvarUso11Ano.MaxLength = 0
                colvarUso11Ano.AutoIncrement = false
                colvarUso11Ano.IsNullable = true
                colvarUso11Ano.IsPrimaryKey = false
                colvarUso11Ano.IsForeignKey = false
                colvarUso11Ano.IsReadOnly = false
                schema.Columns.Add(colvarUso11Ano)
                
                Dim colvarUso12Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarUso12Ano.ColumnName = "Uso12Ano"
                colvarUso12Ano.DataType = DbType.Boolean
                colvarUso12Ano.MaxLength = 0
                colvarUso12Ano.AutoIncrement = false
                colvarUso12Ano.IsNullable = true
                colvarUso12Ano.IsPrimaryKey = false
                colvarUso12Ano.IsForeignKey = false
                colvarUso12Ano.IsReadOnly = false
                schema.Columns.Add(colvarUso12Ano)
                
                Dim colvarBloq10Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Indexes 5 to 7 are the Bloq10Ano, Bloq11Ano and Bloq12Ano flags, also nullable
                ' Booleans that read as False when null.
                colvarBloq10Ano.ColumnName = "Bloq10Ano"
                colvarBloq10Ano.DataType = DbType.Boolean
                colvarBloq10Ano.MaxLength = 0
                colvarBloq10Ano.AutoIncrement = false
                colvarBloq10Ano.IsNullable = true
                colvarBloq10Ano.IsPrimaryKey = false
                colvarBloq10Ano.IsForeignKey = false
                colvarBloq10Ano.IsReadOnly = false
                schema.Columns.Add(colvarBloq10Ano)
                
                Dim colvarBloq11Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarBloq11Ano.ColumnName = "Bloq11Ano"
                colvarBloq11Ano.DataType = DbType.Boolean
                colvarBloq11Ano.MaxLength = 0
                colvarBloq11Ano.AutoIncrement = false
                colvarBloq11Ano.IsNullable = true
                colvarBloq11Ano.IsPrimaryKey = false
                colvarBloq11Ano.IsForeignKey = false
                colvarBloq11Ano.IsReadOnly = false
                schema.Columns.Add(colvarBloq11Ano)
                
                Dim colvarBloq12Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarBloq12Ano.ColumnName = "Bloq12Ano"
                colvarBloq12Ano.DataType = DbType.Boolean
                colvarBloq12Ano.MaxLength = 0
                colvarBloq12Ano.AutoIncrement = false
                colvarBloq12Ano.IsNullable = true
                colvarBloq12Ano.IsPrimaryKey = false
                colvarBloq12Ano.IsForeignKey = false
                colvarBloq12Ano.IsReadOnly = false
                schema.Columns.Add(colvarBloq12Ano)
                
                Dim colvarFkCurso As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Indexes 8 to 11 are the nullable integers Fk_Curso, Fk_GrupoOpcaoDisciplinar,
                ' Fk_TipoDisciplina and AnoLectivo. None of them is flagged as a foreign key in
                ' this schema, and each of their getters returns 0 for null.
                colvarFkCurso.ColumnName = "Fk_Curso"
                colvarFkCurso.DataType = DbType.Int32
                colvarFkCurso.MaxLength = 0
                colvarFkCurso.AutoIncrement = false
                colvarFkCurso.IsNullable = true
                colvarFkCurso.IsPrimaryKey = false
                colvarFkCurso.IsForeignKey = false
                colvarFkCurso.IsReadOnly = false
                schema.Columns.Add(colvarFkCurso)
                
                Dim colvarFkGrupoOpcaoDisciplinar As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkGrupoOpcaoDisciplinar.ColumnName = "Fk_GrupoOpcaoDisciplinar"
                colvarFkGrupoOpcaoDisciplinar.DataType = DbType.Int32
                colvarFkGrupoOpcaoDisciplinar.MaxLength = 0
                colvarFkGrupoOpcaoDisciplinar.AutoIncrement = false
                colvarFkGrupoOpcaoDisciplinar.IsNullable = true
                colvarFkGrupoOpcaoDisciplinar.IsPrimaryKey = false
                colvarFkGrupoOpcaoDisciplinar.IsForeignKey = false
                colvarFkGrupoOpcaoDisciplinar.IsReadOnly = false
                schema.Columns.Add(colvarFkGrupoOpcaoDisciplinar)
                
                Dim colvarFkTipoDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkTipoDisciplina.ColumnName = "Fk_TipoDisciplina"
                colvarFkTipoDisciplina.DataType = DbType.Int32
                colvarFkTipoDisciplina.MaxLength = 0
                colvarFkTipoDisciplina.AutoIncrement = false
                colvarFkTipoDisciplina.IsNullable = true
                colvarFkTipoDisciplina.IsPrimaryKey = false
                colvarFkTipoDisciplina.IsForeignKey = false
                colvarFkTipoDisciplina.IsReadOnly = false
                schema.Columns.Add(colvarFkTipoDisciplina)
                
                Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoLectivo.ColumnName = "AnoLectivo"
                colvarAnoLectivo.DataType = DbType.Int32
                colvarAnoLectivo.MaxLength = 0
                colvarAnoLectivo.AutoIncrement = false
                colvarAnoLectivo.IsNullable = true
                colvarAnoLectivo.IsPrimaryKey = false
                colvarAnoLectivo.IsForeignKey = false
                colvarAnoLectivo.IsReadOnly = false
                schema.Columns.Add(colvarAnoLectivo)
                
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Indexes 12 to 15 are the audit columns: CreatedOn, CreatedBy, ModifiedOn and
                ' ModifiedBy, with both dates nullable.
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = false
                colvarCreatedOn.IsNullable = true
                colvarCreatedOn.IsPrimaryKey = false
                colvarCreatedOn.IsForeignKey = false
                colvarCreatedOn.IsReadOnly = false
                schema.Columns.Add(colvarCreatedOn)
                
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                ' AnsiString with MaxLength 50 makes this a non-Unicode text column. User names
                ' passed in through Insert or Update should fit within 50 characters.
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = false
                colvarCreatedBy.IsNullable = true
                colvarCreatedBy.IsPrimaryKey = false
                colvarCreatedBy.IsForeignKey = false
                colvarCreatedBy.IsReadOnly = false
                schema.Columns.Add(colvarCreatedBy)
                
                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = false
                colvarModifiedOn.IsNullable = true
                colvarModifiedOn.IsPrimaryKey = false
                colvarModifiedOn.IsForeignKey = false
                colvarModifiedOn.IsReadOnly = false
                schema.Columns.Add(colvarModifiedOn)
                
                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = false
                colvarModifiedBy.IsNullable = true
                colvarModifiedBy.IsPrimaryKey = false
                colvarModifiedBy.IsForeignKey = false
                colvarModifiedBy.IsReadOnly = false
                schema.Columns.Add(colvarModifiedBy)
                
                ' BaseSchema is assigned before the provider registration. From here on, Schema
                ' returns this table instead of calling SetSQLProps again.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_DisciplinasSecundarioOfertaEscola",schema)
            End If
        End Sub
        
        ''' <summary>
        ''' Starts a SubSonic Query against this table. Going through Schema guarantees the
        ''' definition is built before the query uses it.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"
          
        ''' <summary>
        ''' Typed as a plain Integer because the column is declared non-nullable. This is the value
        ''' that LoadByKey looks up and that Update uses to target the row.
        ''' </summary>
        <XmlAttribute("Pk_DisciplinaSecundarioOferta")> _
        Public Property Pk_DisciplinaSecundarioOferta() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_DisciplinaSecundarioOferta)
            End Get
            Set
                SetColumnValue(Columns.Pk_DisciplinaSecundarioOferta, value)
            End Set
        End Property
        
          
        ''' <summary>
        ''' Reads the nullable FK_Disciplina column and returns 0 when it is null, so a stored 0 and
        ''' a null look the same here. Fk_DisciplinaHasValue tells them apart. The setter always
        ''' stores a non-null value.
        ''' </summary>
        <XmlAttribute("Fk_Disciplina")> _
        Public Property Fk_Disciplina() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Disciplina)
                If Not temp.HasValue Then
					Return 0
				else
					Return temp.Value
				End If
            End Get
            Set
                SetColumnValue(Columns.Fk_Disciplina, value)
            End Set
        End Property
        
		''' <summary>
		''' Exposes and controls the null state of FK_Disciplina. Setting False writes Nothing,
		''' which nulls the column. Setting True on a null column stores 0, and setting True when a
		''' value exists leaves it unchanged. For example, with the column null,
		''' Fk_DisciplinaHasValue = True makes Fk_Disciplina read 0 and this property read True.
		''' XmlIgnore keeps it out of serialized XML.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_DisciplinaHasValue() As Boolean
		Get
		    Return GetColumnValue(Of Integer?)(Columns.Fk_Disciplina) IsNot Nothing
		End Get
		Set
		    If Not value Then
		        SetColumnValue(Columns.Fk_Disciplina, Nothing)
		    ElseIf value And Not GetColumnValue(Of Integer?)(Columns.Fk_Disciplina).HasValue Then
		        SetColumnValue(Columns.Fk_Disciplina, 0)
			End If
		End Set
		End Property	  
          
        ''' <summary>
        ''' A null column reads as False. XML serialization goes through this getter, so a null
        ''' Uso10Ano is written out as False and comes back as a stored False, not a null.
        ''' </summary>
        <XmlAttribute("Uso10Ano")> _
        Public Property Uso10Ano() As Boolean
            Get
                Dim temp As Boolean? = GetColumnValue(Of Boolean?)(Columns.Uso10Ano)
                If Not temp.HasValue Then
					Return False
				else
					Return temp.Value
				End If
            End Get
            Set
                SetColumnValue(Columns.Uso10Ano, value)
            End Set
        End Property
        
		''' <summary>
		''' Setting True on a null Uso10Ano stores False, so HasValue turns True while the flag
		''' still reads False. Setting False clears the column back to null.
		''' </summary>
		<XmlIgnore()> _
		Public Property Uso10AnoHasValue() As Boolean
		Get
		    Return GetColumnValue(Of Boolean?)(Columns.Uso10Ano) IsNot Nothing
		End Get
		Set
		    If Not value Then
		        SetColumnValue(Columns.Uso10Ano, Nothing)
		    ElseIf value And Not GetColumnValue(Of Boolean?)(Columns.Uso10Ano).HasValue Then
		        SetColumnValue(Columns.Uso10Ano, False)
			End If
		End Set
		End Property	  
          
        ''' <summary>
        ''' Same null-as-False reading as Uso10Ano, applied to the Uso11Ano column.
        ''' </summary>
        <XmlAttribute("Uso11Ano")> _
        Public Property Uso11Ano() As Boolean
            Get
                Dim temp As Boolean? = GetColumnValue(Of Boolean?)(Columns.Uso11Ano)
                If Not temp.HasValue Then
					Return False
				else
					Return temp.Value
				End If
            End Get
            Set
                SetColumnValue(Columns.Uso11Ano, value)
            End Set
        End Property
        
		''' <summary>
		''' False nulls Uso11Ano. True writes False only if the column is currently null, and
		''' otherwise keeps the existing flag.
		''' </summary>
		<XmlIgnore()> _
		Public Property Uso11AnoHasValue() As Boolean
		Get
		    Return GetColumnValue(Of Boolean?)(Columns.Uso11Ano) IsNot Nothing
		End Get
		Set
		    If Not value Then
		        SetColumnValue(Columns.Uso11Ano, Nothing)
		    ElseIf value And Not GetColumnValue(Of Boolean?)(Columns.Uso11Ano).HasValue Then
		        SetColumnValue(Columns.Uso11Ano, False)
			End If
		End Set
		End Property	  
          
        ''' <summary>
        ''' Returns False both for a stored False and for a null Uso12Ano. Use Uso12AnoHasValue when
        ''' the difference matters.
        ''' </summary>
        <XmlAttribute("Uso12Ano")> _
        Public Property Uso12Ano() As Boolean
            Get
                Dim temp As Boolean? = GetColumnValue(Of Boolean?)(Columns.Uso12Ano)
                If Not temp.HasValue Then
					Return False
				else
					Return temp.Value
				End If
            End Get
            Set
                SetColumnValue(Columns.Uso12Ano, value)
            End Set
        End Property
        
		''' <summary>
		''' Turning HasValue on for a null Uso12Ano fills it with False. Turning it off clears
		''' whatever was stored.
		''' </summary>
		<XmlIgnore()> _
		Public Property Uso12AnoHasValue() As Boolean
		Get
		    Return GetColumnValue(Of Boolean?)(Columns.Uso12Ano) IsNot Nothing
		End Get
		Set
		    If Not value Then
		        SetColumnValue(Columns.Uso12Ano, Nothing)
		    ElseIf value And Not GetColumnValue(Of Boolean?)(Columns.Uso12Ano).HasValue Then
		        SetColumnValue(Columns.Uso12Ano, False)
			End If
		End Set
		End Property	  
          
        ''' <summary>
        ''' Null reads as False here too. The setter always writes a definite True or False, never a
        ''' null.
        ''' </summary>
        <XmlAttribute("Bloq10Ano")> _
        Public Property Bloq10Ano() As Boolean
            Get
                Dim temp As Boolean? = GetColumnValue(Of Boolean?)(Columns.Bloq10Ano)
                If Not temp.HasValue Then
					Return False
				else
					Return temp.Value
				End If
            End Get
            Set
                SetColumnValue(Columns.Bloq10Ano, value)
            End Set
        End Property
        
		''' <summary>
		''' The only way to put Bloq10Ano back to null is to set this property to False. True on a
		''' null column stores False.
		''' </summary>
		<XmlIgnore()> _
		Public Property Bloq10AnoHasValue() As Boolean
		Get
		    Return GetColumnValue(Of Boolean?)(Columns.Bloq10Ano) IsNot Nothing
		End Get
		Set
		    If Not value Then
		        SetColumnValue(Columns.Bloq10Ano, Nothing)
		    ElseIf value And Not GetColumnValue(Of Boolean?)(Columns.Bloq10Ano).HasValue Then
		        SetColumnValue(Columns.Bloq10Ano, False)
			End If
		End Set
		End Property	  
          
        ''' <summary>
        ''' Bloq11Ano follows the same null-as-False rule as the other flags.
        ''' </summary>
        <XmlAttribute("Bloq11Ano")> _
        Public Property Bloq11Ano() As Boolean
            Get
                Dim temp As Boolean? = GetColumnValue(Of Boolean?)(Columns.Bloq11Ano)
                If Not temp.HasValue Then
					Return False
				else
					Return temp.Value
				End If
            End Get
            Set
                SetColumnValue(Columns.Bloq11Ano, value)
            End Set
        End Property
        
		''' <summary>
		''' Keeps an existing Bloq11Ano value when set to True. It writes False only when the column
		''' is null, and writes Nothing when set to False.
		''' </summary>
		<XmlIgnore()> _
		Public Property Bloq11AnoHasValue() As Boolean
		Get
		    Return GetColumnValue(Of Boolean?)(Columns.Bloq11Ano) IsNot Nothing
		End Get
		Set
		    If Not value Then
		        SetColumnValue(Columns.Bloq11Ano, Nothing)
		    ElseIf value And Not GetColumnValue(Of Boolean?)(Columns.Bloq11Ano).HasValue Then
		        SetColumnValue(Columns.Bloq11Ano, False)
			End If
		End Set
		End Property	  
          
        ''' <summary>
        ''' A null Bloq12Ano returns False. Assigning through this setter always leaves the column
        ''' non-null.
        ''' </summary>
        <XmlAttribute("Bloq12Ano")> _
        Public Property Bloq12Ano() As Boolean
            Get
                Dim temp As Boolean? = GetColumnValue(Of Boolean?)(Columns.Bloq12Ano)
                If Not temp.HasValue Then
					Return False
				else
					Return temp.Value
				End If
            End Get
            Set
                SetColumnValue(Columns.Bloq12Ano, value)
            End Set
        End Property
        
		''' <summary>
		''' For example, with Bloq12Ano null, setting this to True makes Bloq12Ano read False and
		''' this property read True. Setting it to False then returns both to the null state.
		''' </summary>
		<XmlIgnore()> _
		Public Property Bloq12AnoHasValue() As Boolean
		Get
		    Return GetColumnValue(Of Boolean?)(Columns.Bloq12Ano) IsNot Nothing
		End Get
		Set
		    If Not value Then
		        SetColumnValue(Columns.Bloq12Ano, Nothing)
		    ElseIf value And Not GetColumnValue(Of Boolean?)(Columns.Bloq12Ano).HasValue Then
		        SetColumnValue(Columns.Bloq12Ano, False)
			End If
		End Set
		End Property	  
          
        ''' <summary>
        ''' Returns 0 for a null Fk_Curso. Callers that must tell an unset course from a stored 0
        ''' should check Fk_CursoHasValue.
        ''' </summary>
        <XmlAttribute("Fk_Curso")> _
        Public Property Fk_Curso() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Curso)
                If Not temp.HasValue Then
					Return 0
				else
					Return temp.Value
				End If
            End Get
            Set
                SetColumnValue(Columns.Fk_Curso, value)
            End Set
        End Property
        
		''' <summary>
		''' False nulls Fk_Curso. True on a null column writes 0, and otherwise the current value is
		''' kept.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_CursoHasValue() As Boolean
		Get
		    Return GetColumnValue(Of Integer?)(Columns.Fk_Curso) IsNot Nothing
		End Get
		Set
		    If Not value Then
		        SetColumnValue(Columns.Fk_Curso, Nothing)
		    ElseIf value And Not GetColumnValue(Of Integer?)(Columns.Fk_Curso).HasValue Then
		        SetColumnValue(Columns.Fk_Curso, 0)
			End If
		End Set
		End Property	  
          
        ''' <summary>
        ''' Null reads as 0. Any integer assigned here, including 0, is stored as a real value.
        ''' </summary>
        <XmlAttribute("Fk_GrupoOpcaoDisciplinar")> _
        Public Property Fk_GrupoOpcaoDisciplinar() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_GrupoOpcaoDisciplinar)
                If Not temp.HasValue Then
					Return 0
				else
					Return temp.Value
				End If
            End Get
            Set
                SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, value)
            End Set
        End Property
        
		''' <summary>
		''' Controls only the null state of Fk_GrupoOpcaoDisciplinar. Setting True never overwrites
		''' a value that is already there.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_GrupoOpcaoDisciplinarHasValue() As Boolean
		Get
		    Return GetColumnValue(Of Integer?)(Columns.Fk_GrupoOpcaoDisciplinar) IsNot Nothing
		End Get
		Set
		    If Not value Then
		        SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, Nothing)
		    ElseIf value And Not GetColumnValue(Of Integer?)(Columns.Fk_GrupoOpcaoDisciplinar).HasValue Then
		        SetColumnValue(Columns.Fk_GrupoOpcaoDisciplinar, 0)
			End If
		End Set
		End Property	  
          
        ''' <summary>
        ''' A null Fk_TipoDisciplina comes back as 0, the same as a stored 0.
        ''' </summary>
        <XmlAttribute("Fk_TipoDisciplina")> _
        Public Property Fk_TipoDisciplina() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_TipoDisciplina)
                If Not temp.HasValue Then
					Return 0
				else
					Return temp.Value
				End If
            End Get
            Set
                SetColumnValue(Columns.Fk_TipoDisciplina, value)
            End Set
        End Property
        
		''' <summary>
		''' Clearing with False nulls Fk_TipoDisciplina. Setting True on a null column stores 0.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_TipoDisciplinaHasValue() As Boolean
		Get
		    Return GetColumnValue(Of Integer?)(Columns.Fk_TipoDisciplina) IsNot Nothing
		End Get
		Set
		    If Not value Then
		        SetColumnValue(Columns.Fk_TipoDisciplina, Nothing)
		    ElseIf value And Not GetColumnValue(Of Integer?)(Columns.Fk_TipoDisciplina).HasValue Then
		        SetColumnValue(Columns.Fk_TipoDisciplina, 0)
			End If
		End Set
		End Property	  
          
        ''' <summary>
        ''' Null reads as 0. For example, an unset row and a row holding 0 in AnoLectivo both return
        ''' 0 here.
        ''' </summary>
        <XmlAttribute("AnoLectivo")> _
        Public Property AnoLectivo() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
                If Not temp.HasValue Then
					Return 0
				else
					Return temp.Value
				End If
            End Get
            Set
                SetColumnValue(Columns.AnoLectivo, value)
            End Set
        End Property
        
		''' <summary>
		''' Use this to detect an unset AnoLectivo. Setting it True on a null column stores 0, which
		''' the getter already returned.
		''' </summary>
		<XmlIgnore()> _
		Public Property AnoLectivoHasValue() As Boolean
		Get
		    Return GetColumnValue(Of Integer?)(Columns.AnoLectivo) IsNot Nothing
		End Get
		Set
		    If Not value Then
		        SetColumnValue(Columns.AnoLectivo, Nothing)
		    ElseIf value And Not GetColumnValue(Of Integer?)(Columns.AnoLectivo).HasValue Then
		        SetColumnValue(Columns.AnoLectivo, 0)
			End If
		End Set
		End Property	  
          
        ''' <summary>
        ''' A null CreatedOn reads as 1 January 1900, a fixed fallback date. Compare against that
        ''' value, or use CreatedOnHasValue, to detect an unset timestamp.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not temp.HasValue Then 
					Return New DateTime(1900,1,1)
				else
					Return temp.Value
				End If
            End Get
            Set
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        
		''' <summary>
		''' Setting True on a null CreatedOn stores the same 1 January 1900 value the getter falls
		''' back to. The reading does not change; only the null state does.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
		Get
		    Return GetColumnValue(Of DateTime?)(Columns.CreatedOn) IsNot Nothing
		End Get
		Set
		    If Not value Then
		        SetColumnValue(Columns.CreatedOn, Nothing)
		    ElseIf value And Not GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
		        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
			End If
		End Set
		End Property	  
          
        ''' <summary>
        ''' The String property can itself carry Nothing, so no HasValue companion is declared for
        ''' this column or for ModifiedBy.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property
          
        ''' <summary>
        ''' Same 1 January 1900 fallback as CreatedOn, applied to a null ModifiedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not temp.HasValue Then 
					Return New DateTime(1900,1,1)
				else
					Return temp.Value
				End If
            End Get
            Set
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        
		''' <summary>
		''' False nulls ModifiedOn. True on a null column writes 1 January 1900, and an existing
		''' date is left untouched.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
		Get
		    Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn) IsNot Nothing
		End Get
		Set
		    If Not value Then
		        SetColumnValue(Columns.ModifiedOn, Nothing)
		    ElseIf value And Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
		        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
			End If
		End Set
		End Property	  
          
        ''' <summary>
        ''' Text is stored as given. The column's MaxLength of 50 is declared in the schema, not
        ''' checked in this setter.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property
#End Region
    
#Region "ForeignKey Properties"
	
#End Region
		
		
#Region "Associated Views"

#End Region

#Region "Update/Insert/Delete Methods"
		 ''' <summary>
		 ''' Builds a new record from every column value except the auto-increment key, then saves
		 ''' it. All parameters are non-nullable, so no column can be left null through this path: a
		 ''' 0, False or date argument is stored as that value. The user name for the save comes
		 ''' from the web request when one exists, and otherwise from the thread principal.
		 ''' </summary>
		 Public Shared Sub Insert(varFk_Disciplina as Int32,varUso10Ano as Boolean,varUso11Ano as Boolean,varUso12Ano as Boolean,varBloq10Ano as Boolean,varBloq11Ano as Boolean,varBloq12Ano as Boolean,varFk_Curso as Int32,varFk_GrupoOpcaoDisciplinar as Int32,varFk_TipoDisciplina as Int32,varAnoLectivo as Int32,varCreatedOn as DateTime,varCreatedBy as String,varModifiedOn as DateTime,varModifiedBy as String)
	' The parameterless constructor applies defaults and marks the object new, so the Save below
	' performs an insert.
	Dim item As New DisciplinasSecundarioOfertaEscola()
	
	item.Fk_Disciplina = varFk_Disciplina
	
	item.Uso10Ano = varUso10Ano
	
	item.Uso11Ano = varUso11Ano
	
	item.Uso12Ano = varUso12Ano
	
	item.Bloq10Ano = varBloq10Ano
	
	item.Bloq11Ano = varBloq11Ano
	
	item.Bloq12Ano = varBloq12Ano
	
	item.Fk_Curso = varFk_Curso
	
	item.Fk_GrupoOpcaoDisciplinar = varFk_GrupoOpcaoDisciplinar
	
	item.Fk_TipoDisciplina = varFk_TipoDisciplina
	
	item.AnoLectivo = varAnoLectivo
	
	item.CreatedOn = varCreatedOn
	
	item.CreatedBy = varCreatedBy
	
	item.ModifiedOn = varModifiedOn
	
	item.ModifiedBy = varModifiedBy
	
		' Inside an ASP.NET request, the request user's name is passed to Save. Outside one,
		' HttpContext.Current is Nothing and the thread principal's name is used instead.
		If HttpContext.Current IsNot Nothing Then
			item.Save(HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
    End Sub
    
	 ''' <summary>
	 ''' Overwrites the row identified by varPk_DisciplinaSecundarioOferta without reading it first.
	 ''' Every column is assigned from the arguments, including CreatedOn and CreatedBy, so callers
	 ''' must pass in any existing audit values they want to keep. As with Insert, no column can be
	 ''' set to null here.
	 ''' </summary>
	 Public Shared Sub Update(varPk_DisciplinaSecundarioOferta as Int32,varFk_Disciplina as Int32,varUso10Ano as Boolean,varUso11Ano as Boolean,varUso12Ano as Boolean,varBloq10Ano as Boolean,varBloq11Ano as Boolean,varBloq12Ano as Boolean,varFk_Curso as Int32,varFk_GrupoOpcaoDisciplinar as Int32,varFk_TipoDisciplina as Int32,varAnoLectivo as Int32,varCreatedOn as DateTime,varCreatedBy as String,varModifiedOn as DateTime,varModifiedBy as String)
	Dim item As New DisciplinasSecundarioOfertaEscola()
	
		' The key is what the save targets. Since the object is never loaded, its values are only
		' those assigned in this method.
		item.Pk_DisciplinaSecundarioOferta = varPk_DisciplinaSecundarioOferta
	
		item.Fk_Disciplina = varFk_Disciplina
	
		item.Uso10Ano = varUso10Ano
	
		item.Uso11Ano = varUso11Ano
	
		item.Uso12Ano = varUso12Ano
	
		item.Bloq10Ano = varBloq10Ano
	
		item.Bloq11Ano = varBloq11Ano
	
		item.Bloq12Ano = varBloq12Ano
	
		item.Fk_Curso = varFk_Curso
	
		item.Fk_GrupoOpcaoDisciplinar = varFk_GrupoOpcaoDisciplinar
	
		item.Fk_TipoDisciplina = varFk_TipoDisciplina
	
		item.AnoLectivo = varAnoLectivo
	
		item.CreatedOn = varCreatedOn
	
		item.CreatedBy = varCreatedBy
	
		item.ModifiedOn = varModifiedOn
	
		item.ModifiedBy = varModifiedBy
	
		' The parameterless constructor called MarkNew. Resetting IsNew to False makes Save treat
		' the object as an existing row keyed by the value set above, instead of inserting it.
		item.IsNew = false
		If HttpContext.Current IsNot Nothing Then
			item.Save(HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	    End If
	End Sub
    
#End Region

#Region "Typed Columns"

          
        ''' <summary>
        ''' The typed column accessors fetch schema columns by position. This relies on the Add
        ''' order in GetTableSchema, so reordering or inserting a column there shifts every index
        ''' that follows.
        ''' </summary>
        Public Shared ReadOnly Property Pk_DisciplinaSecundarioOfertaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
          
        Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is FK_Disciplina, the second column added after the primary key.
                Return Schema.Columns(1)
            End Get
        End Property
        
          
        Public Shared ReadOnly Property Uso10AnoColumn() As TableSchema.TableColumn
            Get
                ' Indexes 2, 3 and 4 hold the three Uso flags in year order.
                Return Schema.Columns(2)
            End Get
        End Property
        
          
        Public Shared ReadOnly Property Uso11AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
          
        Public Shared ReadOnly Property Uso12AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
          
        Public Shared ReadOnly Property Bloq10AnoColumn() As TableSchema.TableColumn
            Get
                ' Indexes 5, 6 and 7 hold the three Bloq flags in year order.
                Return Schema.Columns(5)
            End Get
        End Property
        
          
        Public Shared ReadOnly Property Bloq11AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
          
        Public Shared ReadOnly Property Bloq12AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
          
        Public Shared ReadOnly Property Fk_CursoColumn() As TableSchema.TableColumn
            Get
                ' Worked count: the key (0), FK_Disciplina (1), the three Uso flags (2 to 4) and
                ' the three Bloq flags (5 to 7) put Fk_Curso at 8.
                Return Schema.Columns(8)
            End Get
        End Property
        
          
        Public Shared ReadOnly Property Fk_GrupoOpcaoDisciplinarColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        
          
        Public Shared ReadOnly Property Fk_TipoDisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property
        
          
        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
            Get
                ' AnoLectivo follows Fk_Curso (8), Fk_GrupoOpcaoDisciplinar (9) and
                ' Fk_TipoDisciplina (10), which puts it at 11.
                Return Schema.Columns(11)
            End Get
        End Property
        
          
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' The audit columns occupy indexes 12 to 15, in the order CreatedOn, CreatedBy,
                ' ModifiedOn, ModifiedBy.
                Return Schema.Columns(12)
            End Get
        End Property
        
          
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        
          
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property
        
          
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 15 is the last of the sixteen columns added in GetTableSchema.
                Return Schema.Columns(15)
            End Get
        End Property
        
#End Region
	
#Region "Columns Struct"
	''' <summary>
	''' Holds the column-name strings that the properties pass to GetColumnValue and SetColumnValue.
	''' Each must equal the ColumnName declared in GetTableSchema, including the FK_Disciplina
	''' capitalisation.
	''' </summary>
	Public Structure Columns
		
		
		''' <summary>
		''' A Visual Basic structure must declare at least one instance member. Every field below is
		''' Shared, so this field is what lets the structure compile.
		''' </summary>
		Dim x As Integer
        
        ''' <summary>
        ''' Each field is named after its property and holds the schema column name. Only
        ''' Fk_Disciplina differs in spelling from the column it names.
        ''' </summary>
        Public Shared Pk_DisciplinaSecundarioOferta As String = "Pk_DisciplinaSecundarioOferta"
        Public Shared Fk_Disciplina As String = "FK_Disciplina"
        Public Shared Uso10Ano As String = "Uso10Ano"
        Public Shared Uso11Ano As String = "Uso11Ano"
        Public Shared Uso12Ano As String = "Uso12Ano"
        Public Shared Bloq10Ano As String = "Bloq10Ano"
        Public Shared Bloq11Ano As String = "Bloq11Ano"
        Public Shared Bloq12Ano As String = "Bloq12Ano"
        Public Shared Fk_Curso As String = "Fk_Curso"
        Public Shared Fk_GrupoOpcaoDisciplinar As String = "Fk_GrupoOpcaoDisciplinar"
        Public Shared Fk_TipoDisciplina As String = "Fk_TipoDisciplina"
        Public Shared AnoLectivo As String = "AnoLectivo"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        
	End Structure
#End Region
	
End Class
End Namespace
