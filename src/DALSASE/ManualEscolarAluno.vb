' Maps each row of the ME_ManualEscolarAluno table onto a SubSonic ActiveRecord object, with one
' typed property per column and static Insert and Update helpers for data-bound forms.
' GetTableSchema builds the column layout once, keeps it in BaseSchema and registers it with the
' named provider, and every constructor runs it before touching any column. Every typed property
' reads and writes through GetColumnValue and SetColumnValue, keyed by the name strings in the
' Columns structure. Those strings must match the ColumnName values declared in GetTableSchema.
' The index-based *Column properties rely on the order in which the columns are added there.
Imports System
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Namespace LorroTix.DALSASE
    <Serializable> _
	Partial Public Class ManualEscolarAluno
        Inherits ActiveRecord(Of ManualEscolarAluno)
		
#Region " Default Settings "
		
		''' <summary>
		''' Builds a new, unsaved row: the schema is ensured first, then the base class's
		''' SetDefaults fills the column defaults, and MarkNew flags the object so a later Save
		''' inserts instead of updating.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults
			MarkNew()
		End Sub
		
        ''' <summary>
        ''' Lets the caller choose the base class's ForceDefaults instead of SetDefaults; when
        ''' useDatabaseDefaults is False, neither runs and the columns start without defaults,
        ''' though the object is still marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ' Runs only on the True branch, so passing False skips every default-filling step.
                ForceDefaults()
            End If
            MarkNew()
        End Sub
		
		
		''' <summary>
		''' Wraps SetDefaults so the loading constructors share the same default step as the
		''' parameterless one.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
		
#End Region
		
#Region " Initialize Collection "
		
		''' <summary>
		''' Loads an existing row by primary key; defaults are applied before LoadByKey so any
		''' column the load does not fill keeps its default value.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads the row whose columnName equals columnValue through LoadByParam, after the same
		''' schema and default steps as the key constructor.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
#End Region
		
#Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Called at the top of every constructor so the shared schema exists before any column
        ''' value is read or written.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
		
		''' <summary>
		''' Lazy accessor used by CreateQuery and by every *Column property, so the schema is built
		''' on first use even when no instance has been constructed.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' BaseSchema stays Nothing until GetTableSchema assigns it, so the first caller
				' here triggers the build.
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' Declares the table's 16 columns in a fixed order, publishes the result as BaseSchema and
		''' adds it to the provider under the table name so queries by that name can resolve it.
		''' </summary>
		Private Shared Sub GetTableSchema()
			' Guards the build so later constructors reuse the layout instead of redeclaring and
			' re-registering the columns.
			If (Not IsSchemaInitialized) Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("ME_ManualEscolarAluno", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
				' Columns are added to this collection in declaration order, which is what makes
				' Schema.Columns(0) through Schema.Columns(15) resolve to the matching *Column
				' properties further down.
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns

				Dim colvarPkManualEscolarAluno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				' Index 0: the only column that is not nullable, flagged as the auto-incrementing
				' primary key, so the database supplies its value on insert.
				colvarPkManualEscolarAluno.ColumnName = "PK_ManualEscolarAluno"
				colvarPkManualEscolarAluno.DataType = DbType.Int32
				colvarPkManualEscolarAluno.MaxLength = 0
				colvarPkManualEscolarAluno.AutoIncrement = True
				colvarPkManualEscolarAluno.IsNullable = False
				colvarPkManualEscolarAluno.IsPrimaryKey = True
				colvarPkManualEscolarAluno.IsForeignKey = False
				colvarPkManualEscolarAluno.IsReadOnly = False
				schema.Columns.Add(colvarPkManualEscolarAluno)

				' Index 1: nullable Int32; like every FK_ column here it is declared with
				' IsForeignKey False, so the schema records no relationship for it.
				Dim colvarFkManualEscolar_Unused As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkManualEscolar_Unused.ColumnName = "FK_ManualEscolar_Unused"
				colvarFkManualEscolar_Unused.DataType = DbType.Int32
				colvarFkManualEscolar_Unused.MaxLength = 0
				colvarFkManualEscolar_Unused.AutoIncrement = False
				colvarFkManualEscolar_Unused.IsNullable = True
				colvarFkManualEscolar_Unused.IsPrimaryKey = False
				colvarFkManualEscolar_Unused.IsForeignKey = False
				colvarFkManualEscolar_Unused.IsReadOnly = False
				schema.Columns.Add(colvarFkManualEscolar_Unused)

				' Index 2: nullable Int32 read through Fk_Candidatura, which reports NULL as 0.
				Dim colvarFkCandidatura As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkCandidatura.ColumnName = "FK_Candidatura"
				colvarFkCandidatura.DataType = DbType.Int32
				colvarFkCandidatura.MaxLength = 0
				colvarFkCandidatura.AutoIncrement = False
				colvarFkCandidatura.IsNullable = True
				colvarFkCandidatura.IsPrimaryKey = False
				colvarFkCandidatura.IsForeignKey = False
				colvarFkCandidatura.IsReadOnly = False
				schema.Columns.Add(colvarFkCandidatura)

				' Index 3: nullable Int32 exposed by NRegisto.
				Dim colvarNRegisto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarNRegisto.ColumnName = "NRegisto"
				colvarNRegisto.DataType = DbType.Int32
				colvarNRegisto.MaxLength = 0
				colvarNRegisto.AutoIncrement = False
				colvarNRegisto.IsNullable = True
				colvarNRegisto.IsPrimaryKey = False
				colvarNRegisto.IsForeignKey = False
				colvarNRegisto.IsReadOnly = False
				schema.Columns.Add(colvarNRegisto)

				' Index 4: the database name is upper-case DATA, which is why Columns.Data holds
				' "DATA" rather than the property name.
				Dim colvarData As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarData.ColumnName = "DATA"
				colvarData.DataType = DbType.DateTime
				colvarData.MaxLength = 0
				colvarData.AutoIncrement = False
				colvarData.IsNullable = True
				colvarData.IsPrimaryKey = False
				colvarData.IsForeignKey = False
				colvarData.IsReadOnly = False
				schema.Columns.Add(colvarData)

				' Index 5: AnsiString with MaxLength 50, one of three 50-character text columns
				' alongside CreatedBy and ModifiedBy.
				Dim colvarTurma As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTurma.ColumnName = "Turma"
				colvarTurma.DataType = DbType.AnsiString
				colvarTurma.MaxLength = 50
				colvarTurma.AutoIncrement = False
				colvarTurma.IsNullable = True
				colvarTurma.IsPrimaryKey = False
				colvarTurma.IsForeignKey = False
				colvarTurma.IsReadOnly = False
				schema.Columns.Add(colvarTurma)

				' Index 6: nullable Int32 exposed by Fk_Estado.
				Dim colvarFkEstado As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkEstado.ColumnName = "FK_Estado"
				colvarFkEstado.DataType = DbType.Int32
				colvarFkEstado.MaxLength = 0
				colvarFkEstado.AutoIncrement = False
				colvarFkEstado.IsNullable = True
				colvarFkEstado.IsPrimaryKey = False
				colvarFkEstado.IsForeignKey = False
				colvarFkEstado.IsReadOnly = False
				schema.Columns.Add(colvarFkEstado)

				' Index 7: DbType.Double, so Valor round-trips as a floating-point number rather
				' than a decimal type.
				Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarValor.ColumnName = "Valor"
				colvarValor.DataType = DbType.Double
				colvarValor.MaxLength = 0
				colvarValor.AutoIncrement = False
				colvarValor.IsNullable = True
				colvarValor.IsPrimaryKey = False
				colvarValor.IsForeignKey = False
				colvarValor.IsReadOnly = False
				schema.Columns.Add(colvarValor)

				' Index 8: nullable Boolean; the Subsidio property turns NULL into False.
				Dim colvarSubsidio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarSubsidio.ColumnName = "Subsidio"
				colvarSubsidio.DataType = DbType.Boolean
				colvarSubsidio.MaxLength = 0
				colvarSubsidio.AutoIncrement = False
				colvarSubsidio.IsNullable = True
				colvarSubsidio.IsPrimaryKey = False
				colvarSubsidio.IsForeignKey = False
				colvarSubsidio.IsReadOnly = False
				schema.Columns.Add(colvarSubsidio)

				' Index 9: nullable DateTime read through Devolucao with the same fallback date as
				' the other date columns.
				Dim colvarDevolucao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDevolucao.ColumnName = "Devolucao"
				colvarDevolucao.DataType = DbType.DateTime
				colvarDevolucao.MaxLength = 0
				colvarDevolucao.AutoIncrement = False
				colvarDevolucao.IsNullable = True
				colvarDevolucao.IsPrimaryKey = False
				colvarDevolucao.IsForeignKey = False
				colvarDevolucao.IsReadOnly = False
				schema.Columns.Add(colvarDevolucao)

				' Indexes 10 to 13 are the audit columns; their values come only from the
				' properties and the Insert and Update parameters shown here.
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

				Dim colvarFkManualEscolarAnoLetivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkManualEscolarAnoLetivo.ColumnName = "FK_ManualEscolarAnoLetivo"
				colvarFkManualEscolarAnoLetivo.DataType = DbType.Int32
				colvarFkManualEscolarAnoLetivo.MaxLength = 0
				colvarFkManualEscolarAnoLetivo.AutoIncrement = False
				colvarFkManualEscolarAnoLetivo.IsNullable = True
				colvarFkManualEscolarAnoLetivo.IsPrimaryKey = False
				colvarFkManualEscolarAnoLetivo.IsForeignKey = False
				colvarFkManualEscolarAnoLetivo.IsReadOnly = False
				schema.Columns.Add(colvarFkManualEscolarAnoLetivo)

				Dim colvarBolsa As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarBolsa.ColumnName = "Bolsa"
				colvarBolsa.DataType = DbType.Boolean
				colvarBolsa.MaxLength = 0
				colvarBolsa.AutoIncrement = False
				colvarBolsa.IsNullable = True
				colvarBolsa.IsPrimaryKey = False
				colvarBolsa.IsForeignKey = False
				colvarBolsa.IsReadOnly = False
				schema.Columns.Add(colvarBolsa)

				' Assigned before provider registration, so the Schema property sees a non-Nothing
				' value from this point on.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("ME_ManualEscolarAluno", schema)
            End If
        End Sub
		
		''' <summary>
		''' Returns a SubSonic Query over this table; reading Schema here builds the layout if
		''' nothing else has yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
#End Region
		
#Region " Props "
		
          
		''' <summary>
		''' Primary key as a plain Integer with no HasValue companion, because the column is
		''' declared not nullable.
		''' </summary>
		<XmlAttribute("Pk_ManualEscolarAluno")> _
		Public Property Pk_ManualEscolarAluno() As Integer
			Get
				' Read directly as Integer; on a new row before Save this holds whatever the
				' defaults step left, since the database assigns the real key on insert.
				Return GetColumnValue(Of Integer)(Columns.Pk_ManualEscolarAluno)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_ManualEscolarAluno, value)
			End Set
		End Property
		
		  
		''' <summary>
		''' Nullable integer column exposed as a plain Integer: a NULL reads back as 0, so 0 and
		''' NULL are indistinguishable without the matching HasValue property.
		''' </summary>
		<XmlAttribute("Fk_ManualEscolar_Unused")> _
		Public Property Fk_ManualEscolar_Unused() As Integer
			Get
				' Fetched as Nullable(Of Integer) first so a database NULL becomes an empty
				' nullable instead of failing a direct Integer conversion.
				Dim myVar as System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ManualEscolar_Unused)
                If (Not myVar.HasValue) Then
                  Return 0
                Else
                   Return myVar.Value
                End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_ManualEscolar_Unused, value)
			End Set
		End Property
		''' <summary>
		''' Companion flag that is XmlIgnore, so only the value property appears in XML output; it
		''' tells a stored 0 apart from NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_ManualEscolar_UnusedHasValue() As Boolean
			Get 
				' Compares the nullable result against Nothing, which is True only when the column
				' is NULL.
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ManualEscolar_Unused) IsNot Nothing Then
					Return True
				Else
					Return False
				End If
			End Get
		    Set(ByVal value As Boolean)
				' Setting False always writes NULL; setting True writes 0 only when the column is
				' currently NULL. For example, a column holding 7 stays 7 after HasValue = True,
				' while a NULL column becomes 0.
				Dim myVar As System.Nullable(Of Integer)  = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ManualEscolar_Unused)
		       If Not value Then 
		          SetColumnValue(Columns.Fk_ManualEscolar_Unused, Nothing)
		       Else If (value) and myVar Is nothing Then
		          ' Gives a previously NULL column a concrete zero so the value getter and the
		          ' stored value agree.
		          SetColumnValue(Columns.Fk_ManualEscolar_Unused, 0)
		       End If
		    End Set
		End Property
		  
		''' <summary>
		''' Same pattern as above: NULL reads as 0, and Fk_CandidaturaHasValue is the only way to
		''' tell the two apart.
		''' </summary>
		<XmlAttribute("Fk_Candidatura")> _
		Public Property Fk_Candidatura() As Integer
			Get
				Dim myVar as System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Candidatura)
                If (Not myVar.HasValue) Then
                  Return 0
                Else
                   Return myVar.Value
                End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Candidatura, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property Fk_CandidaturaHasValue() As Boolean
			Get 
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Candidatura) IsNot Nothing Then
					Return True
				Else
					Return False
				End If
			End Get
		    Set(ByVal value As Boolean)
				Dim myVar As System.Nullable(Of Integer)  = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Candidatura)
		       If Not value Then 
		          SetColumnValue(Columns.Fk_Candidatura, Nothing)
		       Else If (value) and myVar Is nothing Then
		          SetColumnValue(Columns.Fk_Candidatura, 0)
		       End If
		    End Set
		End Property
		  
		''' <summary>
		''' Integer view of NRegisto; a NULL registration number reads as 0.
		''' </summary>
		<XmlAttribute("NRegisto")> _
		Public Property NRegisto() As Integer
			Get
				Dim myVar as System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NRegisto)
                If (Not myVar.HasValue) Then
                  Return 0
                Else
                   Return myVar.Value
                End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.NRegisto, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property NRegistoHasValue() As Boolean
			Get 
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.NRegisto) IsNot Nothing Then
					Return True
				Else
					Return False
				End If
			End Get
		    Set(ByVal value As Boolean)
				Dim myVar As System.Nullable(Of Integer)  = GetColumnValue(Of System.Nullable(Of Integer))(Columns.NRegisto)
		       If Not value Then 
		          SetColumnValue(Columns.NRegisto, Nothing)
		       Else If (value) and myVar Is nothing Then
		          SetColumnValue(Columns.NRegisto, 0)
		       End If
		    End Set
		End Property
		  
		''' <summary>
		''' Date view of the DATA column: a NULL does not surface as Nothing but as the fixed
		''' fallback DateTime built in the getter.
		''' </summary>
		<XmlAttribute("Data")> _
		Public Property Data() As DateTime
			Get
				Dim myVar as System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Data)
                If (Not myVar.HasValue) Then
                  ' This fallback is only a read-time substitute; it is not written back unless a
                  ' caller assigns it or sets DataHasValue to True on a NULL column.
                  Return New DateTime(1900,1,1)
                Else
                   Return myVar.Value
                End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.Data, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property DataHasValue() As Boolean
			Get 
				If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Data) IsNot Nothing Then
					Return True
				Else
					Return False
				End If
			End Get
		    Set(ByVal value As Boolean)
				Dim myVar As System.Nullable(Of DateTime)  = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Data)
		       If Not value Then 
		          SetColumnValue(Columns.Data, Nothing)
		       Else If (value) and myVar Is nothing Then
				  ' Turning HasValue on for a NULL date stores that same fallback DateTime, so
				  ' after a save the column is no longer NULL.
				  SetColumnValue(Columns.Data, New DateTime(1900,1,1))
		       End If
		    End Set
		End Property
		  
		''' <summary>
		''' Strings carry their own absence, so Turma has no HasValue companion and passes the
		''' stored value through unchanged.
		''' </summary>
		<XmlAttribute("Turma")> _
		Public Property Turma() As String
			Get
				Return GetColumnValue(Of String)(Columns.Turma)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Turma, value)
			End Set
		End Property
		  
		''' <summary>
		''' NULL reads as 0; check Fk_EstadoHasValue before treating 0 as a real state.
		''' </summary>
		<XmlAttribute("Fk_Estado")> _
		Public Property Fk_Estado() As Integer
			Get
				Dim myVar as System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Estado)
                If (Not myVar.HasValue) Then
                  Return 0
                Else
                   Return myVar.Value
                End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Estado, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property Fk_EstadoHasValue() As Boolean
			Get 
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Estado) IsNot Nothing Then
					Return True
				Else
					Return False
				End If
			End Get
		    Set(ByVal value As Boolean)
				Dim myVar As System.Nullable(Of Integer)  = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Estado)
		       If Not value Then 
		          SetColumnValue(Columns.Fk_Estado, Nothing)
		       Else If (value) and myVar Is nothing Then
		          SetColumnValue(Columns.Fk_Estado, 0)
		       End If
		    End Set
		End Property
		  
		''' <summary>
		''' NULL reads as 0.0, so a missing value and a real zero amount look the same through this
		''' property.
		''' </summary>
		<XmlAttribute("Valor")> _
		Public Property Valor() As Double
			Get
				Dim myVar as System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor)
                If (Not myVar.HasValue) Then
                  Return 0
                Else
                   Return myVar.Value
                End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Valor, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ValorHasValue() As Boolean
			Get 
				If GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor) IsNot Nothing Then
					Return True
				Else
					Return False
				End If
			End Get
		    Set(ByVal value As Boolean)
				Dim myVar As System.Nullable(Of Double)  = GetColumnValue(Of System.Nullable(Of Double))(Columns.Valor)
		       If Not value Then 
		          SetColumnValue(Columns.Valor, Nothing)
		       Else If (value) and myVar Is nothing Then
		          SetColumnValue(Columns.Valor, 0)
		       End If
		    End Set
		End Property
		  
		''' <summary>
		''' Boolean view where NULL reads as False; SubsidioHasValue separates an explicit False
		''' from no value.
		''' </summary>
		<XmlAttribute("Subsidio")> _
		Public Property Subsidio() As Boolean
			Get
				Dim myVar as System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Subsidio)
                If (Not myVar.HasValue) Then
                  Return False
                Else
                   Return myVar.Value
                End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.Subsidio, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property SubsidioHasValue() As Boolean
			Get 
				If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Subsidio) IsNot Nothing Then
					Return True
				Else
					Return False
				End If
			End Get
		    Set(ByVal value As Boolean)
				Dim myVar As System.Nullable(Of Boolean)  = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Subsidio)
		       If Not value Then 
		          SetColumnValue(Columns.Subsidio, Nothing)
		       Else If (value) and myVar Is nothing Then
		          ' Enabling HasValue on a NULL column stores False, matching what the getter
		          ' already reported.
		          SetColumnValue(Columns.Subsidio, false)
		       End If
		    End Set
		End Property
		  
		''' <summary>
		''' Same fallback-date behaviour as Data: NULL reads as the fixed DateTime from the getter.
		''' </summary>
		<XmlAttribute("Devolucao")> _
		Public Property Devolucao() As DateTime
			Get
				Dim myVar as System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Devolucao)
                If (Not myVar.HasValue) Then
                  Return New DateTime(1900,1,1)
                Else
                   Return myVar.Value
                End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.Devolucao, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property DevolucaoHasValue() As Boolean
			Get 
				If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Devolucao) IsNot Nothing Then
					Return True
				Else
					Return False
				End If
			End Get
		    Set(ByVal value As Boolean)
				Dim myVar As System.Nullable(Of DateTime)  = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.Devolucao)
		       If Not value Then 
		          SetColumnValue(Columns.Devolucao, Nothing)
		       Else If (value) and myVar Is nothing Then
				  SetColumnValue(Columns.Devolucao, New DateTime(1900,1,1))
		       End If
		    End Set
		End Property
		  
		''' <summary>
		''' NULL reads as the fallback date; nothing in this class stamps the time itself, so the
		''' value comes from the caller.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim myVar as System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
                If (Not myVar.HasValue) Then
                  Return New DateTime(1900,1,1)
                Else
                   Return myVar.Value
                End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get 
				If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing Then
					Return True
				Else
					Return False
				End If
			End Get
		    Set(ByVal value As Boolean)
				Dim myVar As System.Nullable(Of DateTime)  = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
		       If Not value Then 
		          SetColumnValue(Columns.CreatedOn, Nothing)
		       Else If (value) and myVar Is nothing Then
				  SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
		       End If
		    End Set
		End Property
		  
		''' <summary>
		''' Stored as given, up to the 50-character AnsiString column declared in the schema.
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
		''' Same fallback-date pattern as CreatedOn; the value is supplied by callers.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim myVar as System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
                If (Not myVar.HasValue) Then
                  Return New DateTime(1900,1,1)
                Else
                   Return myVar.Value
                End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get 
				If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing Then
					Return True
				Else
					Return False
				End If
			End Get
		    Set(ByVal value As Boolean)
				Dim myVar As System.Nullable(Of DateTime)  = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
		       If Not value Then 
		          SetColumnValue(Columns.ModifiedOn, Nothing)
		       Else If (value) and myVar Is nothing Then
				  SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
		       End If
		    End Set
		End Property
		  
		''' <summary>
		''' Plain string pass-through with the same 50-character column limit as CreatedBy.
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
		''' NULL reads as 0; the matching HasValue property distinguishes the two.
		''' </summary>
		<XmlAttribute("Fk_ManualEscolarAnoLetivo")> _
		Public Property Fk_ManualEscolarAnoLetivo() As Integer
			Get
				Dim myVar as System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ManualEscolarAnoLetivo)
                If (Not myVar.HasValue) Then
                  Return 0
                Else
                   Return myVar.Value
                End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_ManualEscolarAnoLetivo, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property Fk_ManualEscolarAnoLetivoHasValue() As Boolean
			Get 
				If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ManualEscolarAnoLetivo) IsNot Nothing Then
					Return True
				Else
					Return False
				End If
			End Get
		    Set(ByVal value As Boolean)
				Dim myVar As System.Nullable(Of Integer)  = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_ManualEscolarAnoLetivo)
		       If Not value Then 
		          SetColumnValue(Columns.Fk_ManualEscolarAnoLetivo, Nothing)
		       Else If (value) and myVar Is nothing Then
		          SetColumnValue(Columns.Fk_ManualEscolarAnoLetivo, 0)
		       End If
		    End Set
		End Property
		  
		''' <summary>
		''' NULL reads as False, with BolsaHasValue to distinguish an explicit False.
		''' </summary>
		<XmlAttribute("Bolsa")> _
		Public Property Bolsa() As Boolean
			Get
				Dim myVar as System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Bolsa)
                If (Not myVar.HasValue) Then
                  Return False
                Else
                   Return myVar.Value
                End If
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.Bolsa, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property BolsaHasValue() As Boolean
			Get 
				If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Bolsa) IsNot Nothing Then
					Return True
				Else
					Return False
				End If
			End Get
		    Set(ByVal value As Boolean)
				Dim myVar As System.Nullable(Of Boolean)  = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Bolsa)
		       If Not value Then 
		          SetColumnValue(Columns.Bolsa, Nothing)
		       Else If (value) and myVar Is nothing Then
		          SetColumnValue(Columns.Bolsa, false)
		       End If
		    End Set
		End Property
		
#End Region
		
		
#Region " ObjectDataSource support "
		
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varFk_ManualEscolar_Unused As Integer,varFk_Candidatura As Integer,varNRegisto As Integer,varData As DateTime,varTurma As String,varFk_Estado As Integer,varValor As Double,varSubsidio As Boolean,varDevolucao As DateTime,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varFk_ManualEscolarAnoLetivo As Integer,varBolsa As Boolean)
			' A fresh instance is marked new, so the Save below inserts a row; the key is left to
			' the auto-increment column.
			Dim item As New ManualEscolarAluno()
			
			' Every parameter is a non-nullable type passed straight to a setter, so an insert
			' through this method never leaves these columns NULL. A caller passing 0 or the
			' fallback date stores that value literally.
			item.Fk_ManualEscolar_Unused = varFk_ManualEscolar_Unused
			
			item.Fk_Candidatura = varFk_Candidatura
			
			item.NRegisto = varNRegisto
			
			item.Data = varData
			
			item.Turma = varTurma
			
			item.Fk_Estado = varFk_Estado
			
			item.Valor = varValor
			
			item.Subsidio = varSubsidio
			
			item.Devolucao = varDevolucao
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.Fk_ManualEscolarAnoLetivo = varFk_ManualEscolarAnoLetivo
			
			item.Bolsa = varBolsa
			
			' The saving user name comes from the web request's identity when there is an
			' HttpContext, otherwise from the current thread's principal, so the same call works
			' inside and outside a web request.
			If System.Web.HttpContext.Current IsNot Nothing Then
			    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub
		
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_ManualEscolarAluno As Integer,varFk_ManualEscolar_Unused As Integer,varFk_Candidatura As Integer,varNRegisto As Integer,varData As DateTime,varTurma As String,varFk_Estado As Integer,varValor As Double,varSubsidio As Boolean,varDevolucao As DateTime,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varFk_ManualEscolarAnoLetivo As Integer,varBolsa As Boolean)
			' Builds the object in memory instead of loading the row, so every column is
			' overwritten with the supplied values.
			Dim item As New ManualEscolarAluno()
			
			' The supplied key identifies which existing row the save targets.
			item.Pk_ManualEscolarAluno = varPk_ManualEscolarAluno
			
			item.Fk_ManualEscolar_Unused = varFk_ManualEscolar_Unused
			
			item.Fk_Candidatura = varFk_Candidatura
			
			item.NRegisto = varNRegisto
			
			item.Data = varData
			
			item.Turma = varTurma
			
			item.Fk_Estado = varFk_Estado
			
			item.Valor = varValor
			
			item.Subsidio = varSubsidio
			
			item.Devolucao = varDevolucao
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.Fk_ManualEscolarAnoLetivo = varFk_ManualEscolarAnoLetivo
			
			item.Bolsa = varBolsa
			
			' Clearing IsNew after all setters makes Save treat the object as an existing row
			' keyed by varPk_ManualEscolarAluno and update it instead of inserting a new one.
			item.IsNew = False
			
			' Same user-name choice as in Insert: request identity when there is an HttpContext,
			' otherwise the thread principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
			    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
		End Sub
		
#End Region

		
		
		
		'columns
		
		Public Shared ReadOnly Property Pk_ManualEscolarAlunoColumn() As TableSchema.TableColumn
			Get
				' Index-based lookups: each number must match the position at which GetTableSchema
				' adds the column, so reordering those Add calls would silently point these
				' properties at the wrong columns.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ManualEscolar_UnusedColumn() As TableSchema.TableColumn
			Get
				' Position 1 in the Add sequence above.
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_CandidaturaColumn() As TableSchema.TableColumn
			Get
				' Position 2 in the Add sequence above.
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property NRegistoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
			Get
				' Position 4, the column named DATA.
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property TurmaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_EstadoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
			Get
				' Position 7, the Double column.
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property SubsidioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property DevolucaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Position 10, the first of the four audit columns.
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
		
		Public Shared ReadOnly Property Fk_ManualEscolarAnoLetivoColumn() As TableSchema.TableColumn
			Get
				' Position 14, added after ModifiedBy.
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property BolsaColumn() As TableSchema.TableColumn
			Get
				' Position 15, the last column added, so Schema.Columns holds 16 entries.
				Return Schema.Columns(15)
			End Get
		End Property
		
		
		
		
#Region "Columns Struct"
		''' <summary>
		''' Name strings passed to GetColumnValue and SetColumnValue by every property; each must
		''' equal the ColumnName set in GetTableSchema, or lookups miss the column.
		''' </summary>
		Public Structure Columns
        Public x As Integer
		''' <summary>
		''' Case follows the database names rather than the property names, for example "PK_" and
		''' "FK_" prefixes and "DATA" for the Data property.
		''' </summary>
		Public Shared Pk_ManualEscolarAluno As String = "PK_ManualEscolarAluno"
		Public Shared Fk_ManualEscolar_Unused As String = "FK_ManualEscolar_Unused"
		Public Shared Fk_Candidatura As String = "FK_Candidatura"
		Public Shared NRegisto As String = "NRegisto"
		''' <summary>
		''' The only entry whose text is all upper case, matching the DATA column declaration.
		''' </summary>
		Public Shared Data As String = "DATA"
		Public Shared Turma As String = "Turma"
		Public Shared Fk_Estado As String = "FK_Estado"
		Public Shared Valor As String = "Valor"
		Public Shared Subsidio As String = "Subsidio"
		Public Shared Devolucao As String = "Devolucao"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
		''' <summary>
		''' Matches the FK_ManualEscolarAnoLetivo column added at position 14.
		''' </summary>
		Public Shared Fk_ManualEscolarAnoLetivo As String = "FK_ManualEscolarAnoLetivo"
		''' <summary>
		''' Matches the last column added in GetTableSchema.
		''' </summary>
		Public Shared Bolsa As String = "Bolsa"
		End Structure
		
#End Region
	End Class
End Namespace
