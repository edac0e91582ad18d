' Maps each row of the dbo.CA_Avaliacoes table, reached through the SubSonicProviderEnsinoBasico
' provider, to a SubSonic ActiveRecord object. Each constructor first builds the shared table
' schema through SetSQLProps and GetTableSchema. It then applies defaults, loads a row or marks
' the object new. The typed properties read and write values by the column-name strings held in
' Columns, while the typed column accessors fetch schema columns by position, so both depend on
' the names and order used in GetTableSchema. Insert and Update are static entry points that fill
' a fresh object from their arguments and save it under the current user's name.
Imports System
Imports System.Data
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' This is an ActiveRecord class which wraps the CA_Avaliacoes table.
	''' </summary>
	<Serializable()> _
	Public Class Avaliaco
		Inherits ActiveRecord(Of Avaliaco)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds a blank record. The schema comes first because SetDefaults works against the
		''' columns it defines, and MarkNew comes last so that a later Save treats the object as a
		''' new row.
		''' </summary>
		Public Sub New()
			SetSQLProps
			InitSetDefaults
			MarkNew
		End Sub
				
		''' <summary>
		''' Unlike the parameterless constructor, this one never calls InitSetDefaults. With True it
		''' takes database defaults through ForceDefaults; with False no defaults are applied at
		''' all. In both cases the record is marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps
			If useDatabaseDefaults Then
				ForceDefaults
			End If
			MarkNew
		End Sub
		
		''' <summary>
		''' Shared by the parameterless, key and column constructors; the Boolean constructor
		''' bypasses it.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
		
		''' <summary>
		''' The schema and defaults are set up before LoadByKey, which needs the schema to map the
		''' row. Unlike the blank-record constructors, this one does not call MarkNew.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
		
		
		''' <summary>
		''' columnName is a database column name, such as the strings in Columns (for example
		''' "PK_Avaliacao"), and not a property name.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Shared, so it only ensures the schema exists. Every constructor calls it first, and
		''' Schema calls it whenever BaseSchema is still Nothing.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema
		End Sub
					
		#End Region
		
		#Region "Schema Accessor"
		''' <summary>
		''' Shared callers such as CreateQuery and the typed column accessors can run before any
		''' instance exists, so the schema is built on first use here instead of relying on a
		''' constructor having run.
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
		''' The body runs only while IsSchemaInitialized is false, so repeated construction reuses
		''' one schema. Columns are added in a fixed order that the typed column accessors rely on:
		''' PK_Avaliacao is index 0 and ModifiedBy is index 8. Inserting or reordering an Add shifts
		''' every accessor after it.
		''' </summary>
		Private Shared Sub GetTableSchema()		
			If Not IsSchemaInitialized Then
				' The provider name given here must match the one used to register the schema at
				' the end of this method.
				Dim schemaTable As New TableSchema.Table("CA_Avaliacoes",TableType.Table,DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schemaTable.Columns = new TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_Avaliacao As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				' AutoIncrement means the database assigns the key on insert, which is why Insert
				' never sets Pk_Avaliacao while Update must.
				colvarPk_Avaliacao.ColumnName = "PK_Avaliacao"
				colvarPk_Avaliacao.DataType = DbType.Int32
				colvarPk_Avaliacao.MaxLength = 	0
				colvarPk_Avaliacao.AutoIncrement = True
				colvarPk_Avaliacao.IsNullable = False
				colvarPk_Avaliacao.IsPrimaryKey = True
				colvarPk_Avaliacao.IsForeignKey = False
				colvarPk_Avaliacao.IsReadOnly = False
				schemaTable.Columns.Add(colvarPk_Avaliacao)
				
				Dim colvarSigla As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarSigla.ColumnName = "Sigla"
				' String columns carry a real MaxLength (50 here, 1000 for Texto); the Int32 and
				' DateTime columns use 0.
				colvarSigla.DataType = DbType.AnsiString
				colvarSigla.MaxLength = 	50
				colvarSigla.AutoIncrement = False
				' Sigla is required while Texto is nullable, so a Sigla of Nothing cannot satisfy
				' the declared schema.
				colvarSigla.IsNullable = False
				colvarSigla.IsPrimaryKey = False
				colvarSigla.IsForeignKey = False
				colvarSigla.IsReadOnly = False
				schemaTable.Columns.Add(colvarSigla)
				
				Dim colvarTexto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarTexto.ColumnName = "Texto"
				colvarTexto.DataType = DbType.AnsiString
				colvarTexto.MaxLength = 	1000
				colvarTexto.AutoIncrement = False
				colvarTexto.IsNullable = True
				colvarTexto.IsPrimaryKey = False
				colvarTexto.IsForeignKey = False
				colvarTexto.IsReadOnly = False
				schemaTable.Columns.Add(colvarTexto)
				
				Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAnoLectivo.ColumnName = "AnoLectivo"
				colvarAnoLectivo.DataType = DbType.Int32
				colvarAnoLectivo.MaxLength = 	0
				colvarAnoLectivo.AutoIncrement = False
				colvarAnoLectivo.IsNullable = False
				colvarAnoLectivo.IsPrimaryKey = False
				colvarAnoLectivo.IsForeignKey = False
				colvarAnoLectivo.IsReadOnly = False
				schemaTable.Columns.Add(colvarAnoLectivo)
				
				' IsForeignKey is False, so the schema declares no relation for this column; it is
				' described only as a required Int32.
				Dim colvarFk_NivelDeEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFk_NivelDeEnsino.ColumnName = "FK_NivelDeEnsino"
				colvarFk_NivelDeEnsino.DataType = DbType.Int32
				colvarFk_NivelDeEnsino.MaxLength = 	0
				colvarFk_NivelDeEnsino.AutoIncrement = False
				colvarFk_NivelDeEnsino.IsNullable = False
				colvarFk_NivelDeEnsino.IsPrimaryKey = False
				colvarFk_NivelDeEnsino.IsForeignKey = False
				colvarFk_NivelDeEnsino.IsReadOnly = False
				schemaTable.Columns.Add(colvarFk_NivelDeEnsino)
				
				' From here on the four columns are nullable, which is why the date properties
				' below pair with HasValue properties.
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 	0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 	50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 	0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 	50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedBy)
				
				' Setting BaseSchema is what the Schema property checks, so later calls return
				' this table without rebuilding it.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_Avaliacoes",schemaTable)
			End If
		End Sub
		
		#End Region
	
		#Region "Query Accessor"
		''' <summary>
		''' Going through Schema rather than BaseSchema guarantees the schema exists even when no
		''' Avaliaco has been constructed yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
		<XmlAttribute("Pk_Avaliacao")> _
		Public Property Pk_Avaliacao As Integer
			Get
				' The column is non-nullable, so it is read straight as Integer with no null
				' substitute.
				Return GetColumnValue(Of Integer)(Columns.Pk_Avaliacao)
			End Get
			Set (ByVal value As Integer)
				SetColumnValue(Columns.Pk_Avaliacao, value)
			End Set
		End Property
		
		<XmlAttribute("Sigla")> _
		Public Property Sigla As String
			Get
				Return GetColumnValue(Of String)(Columns.Sigla)
			End Get
			Set (ByVal value As String)
				SetColumnValue(Columns.Sigla, value)
			End Set
		End Property
		
		<XmlAttribute("Texto")> _
		Public Property Texto As String
			Get
				Return GetColumnValue(Of String)(Columns.Texto)
			End Get
			Set (ByVal value As String)
				SetColumnValue(Columns.Texto, value)
			End Set
		End Property
		
		<XmlAttribute("AnoLectivo")> _
		Public Property AnoLectivo As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.AnoLectivo)
			End Get
			Set (ByVal value As Integer)
				SetColumnValue(Columns.AnoLectivo, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_NivelDeEnsino")> _
		Public Property Fk_NivelDeEnsino As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Fk_NivelDeEnsino)
			End Get
			Set (ByVal value As Integer)
				SetColumnValue(Columns.Fk_NivelDeEnsino, value)
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				' A null CreatedOn is reported as 1 January 1900, so this getter cannot tell a
				' null from a stored 1900-01-01; CreatedOnHasValue makes that distinction.
				Dim actualVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				Return If(actualVal, New System.DateTime(1900, 1, 1))
			End Get
			Set (ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				' The result depends only on whether the stored value is null, not on what date it
				' holds.
				If Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' False clears the column to null. True fills in 1900-01-01 only when the column
				' is null and leaves an existing date untouched. For example, with CreatedOn null,
				' setting True stores 1900-01-01, after which CreatedOn reads that date and
				' CreatedOnHasValue reads True.
				Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And currentValue Is Nothing Then
					SetColumnValue(Columns.CreatedOn, New System.DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set (ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				' ModifiedOn follows the same rule as CreatedOn: null reads as 1 January 1900.
				Dim actualVal As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				Return If(actualVal, New System.DateTime(1900, 1, 1))
			End Get
			Set (ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				If Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' Same rules as CreatedOnHasValue: False stores null, and True only replaces a
				' null with 1900-01-01.
				Dim currentValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And currentValue Is Nothing Then
					SetColumnValue(Columns.ModifiedOn, New System.DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set (ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		#End Region
		
		#Region "ObjectDataSource support"
		
		''' <summary>
		''' Pk_Avaliacao is left to the database. Because the DateTime parameters are not nullable,
		''' CreatedOn and ModifiedOn are never left null by this path.
		''' </summary>
		Public Shared Sub Insert(ByVal varSigla As String, ByVal varTexto As String, ByVal varAnoLectivo As Integer, ByVal varFk_NivelDeEnsino As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			Dim item As Avaliaco = New Avaliaco()
			item.Sigla = varSigla
			item.Texto = varTexto
			item.AnoLectivo = varAnoLectivo
			item.Fk_NivelDeEnsino = varFk_NivelDeEnsino
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			' Saves under the web request's user name when running inside a request, and otherwise
			' under the current thread principal's name.
			If Not System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Builds a fresh record instead of loading the existing row, so every column, including
		''' CreatedOn and CreatedBy, is overwritten with the arguments. A caller that passes only
		''' the changed fields overwrites the rest with whatever values it passed.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_Avaliacao As Integer, ByVal varSigla As String, ByVal varTexto As String, ByVal varAnoLectivo As Integer, ByVal varFk_NivelDeEnsino As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			Dim item As Avaliaco = New Avaliaco()
			item.Pk_Avaliacao = varPk_Avaliacao
			item.Sigla = varSigla
			item.Texto = varTexto
			item.AnoLectivo = varAnoLectivo
			item.Fk_NivelDeEnsino = varFk_NivelDeEnsino
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			' The constructor called MarkNew, so without this reset Save would insert a new row
			' instead of targeting the row with varPk_Avaliacao.
			item.IsNew = False
			If Not System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
	
		#Region "Typed Columns"
		
		
        ''' <summary>
        ''' Indexes follow the Add order in GetTableSchema; 0 is PK_Avaliacao.
        ''' </summary>
        Public Shared ReadOnly Property Pk_AvaliacaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        
                
        Public Shared ReadOnly Property SiglaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        
                
        Public Shared ReadOnly Property TextoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        
                
        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        
        
                
        Public Shared ReadOnly Property Fk_NivelDeEnsinoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        
        
                
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        
        
                
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        
        
                
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        
        
                
        ''' <summary>
        ''' Index 8 is the last column added, ModifiedBy.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        
		#End Region	
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names passed to GetColumnValue and SetColumnValue. Each must
		''' equal a ColumnName in GetTableSchema: for example, the property Pk_Avaliacao uses
		''' "PK_Avaliacao" and Fk_NivelDeEnsino uses "FK_NivelDeEnsino".
		''' </summary>
		Public Structure Columns
		
			Public x As Integer
			Public Shared Pk_Avaliacao As String = "PK_Avaliacao"
			Public Shared Sigla As String = "Sigla"
			Public Shared Texto As String = "Texto"
			Public Shared AnoLectivo As String = "AnoLectivo"
			Public Shared Fk_NivelDeEnsino As String = "FK_NivelDeEnsino"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
						
		End Structure
		#End Region
	
    End Class

End Namespace
