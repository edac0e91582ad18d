' Maps one row of dbo.M_RoteiroSybeniaDetalhe to a SubSonic active record. A shared table schema
' is built once and registered with the provider, then used by the typed properties, the query
' helper and the positional column accessors. Each property reads or writes a column value by the
' name held in the Columns structure. The shared Insert and Update methods fill a fresh record
' from plain arguments and save it under the current user's name. The schema must exist before any
' column access, so every constructor and the Schema accessor build it first.
Imports System
Imports System.Data
Imports SubSonic
Imports System.ComponentModel
Imports System.Xml.Serialization


Namespace LorroTix.TORMERIO
	''' <summary>
	''' Active record over dbo.M_RoteiroSybeniaDetalhe on the "SubSonicProviderIdentificacao"
	''' provider. Nullable columns appear as non-nullable properties that read a fallback on NULL.
	''' The paired ...HasValue properties are the only way to see or store NULL.
	''' </summary>
	<Serializable()> _
	Public Class M_RoteiroSybeniaDetalhe
		Inherits ActiveRecord(Of M_RoteiroSybeniaDetalhe)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved record with the library's default values applied; MarkNew makes a
		''' later Save insert a row rather than update one.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' With useDatabaseDefaults False no defaults are applied at all, so columns start unset;
		''' with True, ForceDefaults is used instead of SetDefaults. Either way the record is marked
		''' new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' Single place where the constructors apply defaults.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Defaults are applied before LoadByKey, so the loaded values overwrite them. Unlike the
		''' parameterless constructor, this one does not call MarkNew.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by any column instead of the key; columnName is expected to be one of the Columns
		''' names, such as Columns.Ordem.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Cheap to call from every constructor, because GetTableSchema does its work only while
		''' the schema is not yet initialized.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema Accessor"
		
		''' <summary>
		''' Builds the schema lazily on first access, so shared members such as CreateQuery and the
		''' Column accessors work before any instance exists.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' BaseSchema stays Nothing until GetTableSchema has completed once.
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		
		Private Shared Sub GetTableSchema()
			' Guard so the schema is built and registered with the provider only once; later calls
			' leave BaseSchema as it is.
			If (Not IsSchemaInitialized) Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("M_RoteiroSybeniaDetalhe", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_RoteiroSybeniaDetalhe As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_RoteiroSybeniaDetalhe.ColumnName = "PK_RoteiroSybeniaDetalhe"
				colvarPk_RoteiroSybeniaDetalhe.DataType = DbType.Int32
				colvarPk_RoteiroSybeniaDetalhe.MaxLength = 0
				' The database generates the key on insert, which is why Insert never assigns
				' Pk_RoteiroSybeniaDetalhe.
				colvarPk_RoteiroSybeniaDetalhe.AutoIncrement = true
				colvarPk_RoteiroSybeniaDetalhe.IsNullable = false
				colvarPk_RoteiroSybeniaDetalhe.IsPrimaryKey = true
				colvarPk_RoteiroSybeniaDetalhe.IsForeignKey = false
				colvarPk_RoteiroSybeniaDetalhe.IsReadOnly = false
				' Columns are added in a fixed order, and the Column accessors further down read
				' them by position. PK_RoteiroSybeniaDetalhe must stay at index 0, and inserting
				' or reordering an Add shifts every accessor after it.
				schema.Columns.Add(colvarPk_RoteiroSybeniaDetalhe)
				
				Dim colvarFk_RoteiroSybenia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_RoteiroSybenia.ColumnName = "FK_RoteiroSybenia"
				colvarFk_RoteiroSybenia.DataType = DbType.Int32
				colvarFk_RoteiroSybenia.MaxLength = 0
				colvarFk_RoteiroSybenia.AutoIncrement = false
				colvarFk_RoteiroSybenia.IsNullable = true
				colvarFk_RoteiroSybenia.IsPrimaryKey = false
				colvarFk_RoteiroSybenia.IsForeignKey = false
				colvarFk_RoteiroSybenia.IsReadOnly = false
				schema.Columns.Add(colvarFk_RoteiroSybenia)
				
				Dim colvarFk_Dominio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_Dominio.ColumnName = "FK_Dominio"
				colvarFk_Dominio.DataType = DbType.Int32
				colvarFk_Dominio.MaxLength = 0
				colvarFk_Dominio.AutoIncrement = false
				colvarFk_Dominio.IsNullable = true
				colvarFk_Dominio.IsPrimaryKey = false
				colvarFk_Dominio.IsForeignKey = false
				colvarFk_Dominio.IsReadOnly = false
				schema.Columns.Add(colvarFk_Dominio)
				
				Dim colvarObjetivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarObjetivo.ColumnName = "Objetivo"
				colvarObjetivo.DataType = DbType.AnsiString
				' MaxLength is set only for AnsiString columns: 500 here, 8000 for Descritores and
				' Instrumentos, and 250 for the CreatedBy, ModifiedBy and DeletedBy columns.
				' Numeric, boolean and date columns use 0.
				colvarObjetivo.MaxLength = 500
				colvarObjetivo.AutoIncrement = false
				colvarObjetivo.IsNullable = true
				colvarObjetivo.IsPrimaryKey = false
				colvarObjetivo.IsForeignKey = false
				colvarObjetivo.IsReadOnly = false
				schema.Columns.Add(colvarObjetivo)
				
				Dim colvarDescritores As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDescritores.ColumnName = "Descritores"
				colvarDescritores.DataType = DbType.AnsiString
				colvarDescritores.MaxLength = 8000
				colvarDescritores.AutoIncrement = false
				colvarDescritores.IsNullable = true
				colvarDescritores.IsPrimaryKey = false
				colvarDescritores.IsForeignKey = false
				colvarDescritores.IsReadOnly = false
				schema.Columns.Add(colvarDescritores)
				
				Dim colvarInstrumentos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarInstrumentos.ColumnName = "Instrumentos"
				colvarInstrumentos.DataType = DbType.AnsiString
				colvarInstrumentos.MaxLength = 8000
				colvarInstrumentos.AutoIncrement = false
				colvarInstrumentos.IsNullable = true
				colvarInstrumentos.IsPrimaryKey = false
				colvarInstrumentos.IsForeignKey = false
				colvarInstrumentos.IsReadOnly = false
				schema.Columns.Add(colvarInstrumentos)
				
				Dim colvarPublicado As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPublicado.ColumnName = "Publicado"
				colvarPublicado.DataType = DbType.Boolean
				colvarPublicado.MaxLength = 0
				colvarPublicado.AutoIncrement = false
				colvarPublicado.IsNullable = true
				colvarPublicado.IsPrimaryKey = false
				colvarPublicado.IsForeignKey = false
				colvarPublicado.IsReadOnly = false
				schema.Columns.Add(colvarPublicado)
				
				Dim colvarOrdem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarOrdem.ColumnName = "Ordem"
				colvarOrdem.DataType = DbType.Int32
				colvarOrdem.MaxLength = 0
				colvarOrdem.AutoIncrement = false
				colvarOrdem.IsNullable = true
				colvarOrdem.IsPrimaryKey = false
				colvarOrdem.IsForeignKey = false
				colvarOrdem.IsReadOnly = false
				schema.Columns.Add(colvarOrdem)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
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
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 250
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
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				schema.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = false
				colvarDeletedOn.IsNullable = true
				colvarDeletedOn.IsPrimaryKey = false
				colvarDeletedOn.IsForeignKey = false
				colvarDeletedOn.IsReadOnly = false
				schema.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = false
				colvarDeletedBy.IsNullable = true
				colvarDeletedBy.IsPrimaryKey = false
				colvarDeletedBy.IsForeignKey = false
				colvarDeletedBy.IsReadOnly = false
				schema.Columns.Add(colvarDeletedBy)
				
				' The Schema accessor checks BaseSchema, so once it is assigned that accessor
				' stops calling SetSQLProps.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderIdentificacao").AddSchema("M_RoteiroSybeniaDetalhe",schema)
			End If
		End Sub
		
		#End Region
		
		#Region "Query Accessor"
		Public Shared Function CreateQuery() As Query
			' Reading Schema here builds the table schema if no record has been created yet, so
			' the query always has column metadata.
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
		<XmlAttribute("Pk_RoteiroSybeniaDetalhe")> _
		Public Property Pk_RoteiroSybeniaDetalhe() As Integer
			Get
				' Read as a plain Integer because this is the non-nullable key column; the other
				' numeric columns go through Nullable instead.
				Return GetColumnValue(Of Integer)(Columns.Pk_RoteiroSybeniaDetalhe)
			End Get
			Set
				SetColumnValue(Columns.Pk_RoteiroSybeniaDetalhe, Value)
			End Set
		End Property
		
		<XmlAttribute("Fk_RoteiroSybenia")> _
		Public Property Fk_RoteiroSybenia() As Integer
			Get
				' A NULL column reads as 0, so 0 and NULL look the same here. Check
				' Fk_RoteiroSybeniaHasValue to tell them apart.
				Dim varFk_RoteiroSybenia As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_RoteiroSybenia)
				Return If(varFk_RoteiroSybenia.HasValue, varFk_RoteiroSybenia.Value, 0)
			End Get
			Set
				' Assigning any Integer, including 0, stores a non-NULL value. The only way back
				' to NULL is setting Fk_RoteiroSybeniaHasValue to False.
				SetColumnValue(Columns.Fk_RoteiroSybenia, Value)
			End Set
		End Property
		
		''' <summary>
		''' Like every HasValue property here, it is XmlIgnore, so XML serialization keeps only the
		''' Fk_RoteiroSybenia attribute. A NULL column serializes as 0, and deserializing assigns 0,
		''' which stores a value rather than NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_RoteiroSybeniaHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_RoteiroSybenia).HasValue
			End Get
			Set
				' Setting False writes NULL. Setting True writes 0 only when the column is
				' currently NULL and otherwise keeps the existing value. For example, with the
				' column at 12, setting True leaves 12; with NULL, it becomes 0.
				Dim varFk_RoteiroSybenia As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_RoteiroSybenia)
				If (Value = false) Then
					SetColumnValue(Columns.Fk_RoteiroSybenia, Nothing)
				ElseIf(Value = true And Not varFk_RoteiroSybenia.HasValue) Then
					SetColumnValue(Columns.Fk_RoteiroSybenia, New Integer())
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_Dominio")> _
		Public Property Fk_Dominio() As Integer
			Get
				Dim varFk_Dominio As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Dominio)
				' Same NULL-to-0 fallback as Fk_RoteiroSybenia.
				Return If(varFk_Dominio.HasValue, varFk_Dominio.Value, 0)
			End Get
			Set
				SetColumnValue(Columns.Fk_Dominio, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_DominioHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Dominio).HasValue
			End Get
			Set
				' Same rule as Fk_RoteiroSybeniaHasValue: False stores NULL, and True stores 0
				' only if the column is NULL.
				Dim varFk_Dominio As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Dominio)
				If (Value = false) Then
					SetColumnValue(Columns.Fk_Dominio, Nothing)
				ElseIf(Value = true And Not varFk_Dominio.HasValue) Then
					SetColumnValue(Columns.Fk_Dominio, New Integer())
				End If
			End Set
		End Property
		
		<XmlAttribute("Objetivo")> _
		Public Property Objetivo() As String
			Get
				' String columns have no fallback and no HasValue pair, so the value passes
				' straight to and from the column.
				Return GetColumnValue(Of String)(Columns.Objetivo)
			End Get
			Set
				SetColumnValue(Columns.Objetivo, Value)
			End Set
		End Property
		
		<XmlAttribute("Descritores")> _
		Public Property Descritores() As String
			Get
				Return GetColumnValue(Of String)(Columns.Descritores)
			End Get
			Set
				SetColumnValue(Columns.Descritores, Value)
			End Set
		End Property
		
		<XmlAttribute("Instrumentos")> _
		Public Property Instrumentos() As String
			Get
				Return GetColumnValue(Of String)(Columns.Instrumentos)
			End Get
			Set
				SetColumnValue(Columns.Instrumentos, Value)
			End Set
		End Property
		
		<XmlAttribute("Publicado")> _
		Public Property Publicado() As Boolean
			Get
				Dim varPublicado As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Publicado)
				' NULL reads as False, so an unset flag and an explicit False look alike;
				' PublicadoHasValue tells them apart.
				Return If(varPublicado.HasValue, varPublicado.Value, False)
			End Get
			Set
				SetColumnValue(Columns.Publicado, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property PublicadoHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Publicado).HasValue
			End Get
			Set
				' Setting True on a NULL column stores False (New Boolean()). The flag becomes
				' set, yet Publicado still reads False.
				Dim varPublicado As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Publicado)
				If (Value = false) Then
					SetColumnValue(Columns.Publicado, Nothing)
				ElseIf(Value = true And Not varPublicado.HasValue) Then
					SetColumnValue(Columns.Publicado, New Boolean())
				End If
			End Set
		End Property
		
		<XmlAttribute("Ordem")> _
		Public Property Ordem() As Integer
			Get
				Dim varOrdem As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem)
				' NULL reads as 0, the same as a stored 0.
				Return If(varOrdem.HasValue, varOrdem.Value, 0)
			End Get
			Set
				SetColumnValue(Columns.Ordem, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property OrdemHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem).HasValue
			End Get
			Set
				' False stores NULL, and True stores 0 only if Ordem is NULL. For example, Ordem
				' at 5 stays 5 when True is set again.
				Dim varOrdem As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem)
				If (Value = false) Then
					SetColumnValue(Columns.Ordem, Nothing)
				ElseIf(Value = true And Not varOrdem.HasValue) Then
					SetColumnValue(Columns.Ordem, New Integer())
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim varCreatedOn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				' NULL reads as 1 January 1900, so a row that really stores that date looks like
				' NULL unless CreatedOnHasValue is checked.
				Return If(varCreatedOn.HasValue, varCreatedOn.Value, New DateTime(1900, 1, 1))
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue
			End Get
			Set
				' Setting True on a NULL column stores 1 January 1900, the same value the getter
				' falls back to. CreatedOn reads the same before and after, but CreatedOnHasValue
				' turns True.
				Dim varCreatedOn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
				If (Value = false) Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf(Value = true And Not varCreatedOn.HasValue) Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, Value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim varModifiedOn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				' Same 1 January 1900 fallback as CreatedOn.
				Return If(varModifiedOn.HasValue, varModifiedOn.Value, New DateTime(1900, 1, 1))
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
			End Get
			Set
				' Same rule as CreatedOnHasValue: True on NULL stores 1 January 1900, and False
				' stores NULL.
				Dim varModifiedOn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
				If (Value = false) Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf(Value = true And Not varModifiedOn.HasValue) Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				SetColumnValue(Columns.ModifiedBy, Value)
			End Set
		End Property
		
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime
			Get
				Dim varDeletedOn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
				' Same 1 January 1900 fallback as CreatedOn and ModifiedOn.
				Return If(varDeletedOn.HasValue, varDeletedOn.Value, New DateTime(1900, 1, 1))
			End Get
			Set
				SetColumnValue(Columns.DeletedOn, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn).HasValue
			End Get
			Set
				' Same rule as the other date HasValue setters.
				Dim varDeletedOn As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
				If (Value = false) Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf(Value = true And Not varDeletedOn.HasValue) Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set
				SetColumnValue(Columns.DeletedBy, Value)
			End Set
		End Property
		
		#End Region
		
		#Region "ObjectDataSource support"
		
		''' <summary>
		''' Builds a record from plain arguments and saves it as an insert, because the
		''' parameterless constructor calls MarkNew. The numeric, boolean and date parameters are
		''' not nullable, so each of those columns is saved with a value; for example, varOrdem = 0
		''' stores 0, not NULL.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_RoteiroSybenia As Integer, ByVal varFk_Dominio As Integer, ByVal varObjetivo As String, ByVal varDescritores As String, ByVal varInstrumentos As String, ByVal varPublicado As Boolean, ByVal varOrdem As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
			' SetDefaults runs inside this constructor; the assignments that follow overwrite
			' those defaults.
			Dim item As M_RoteiroSybeniaDetalhe = New M_RoteiroSybeniaDetalhe()
			item.Fk_RoteiroSybenia = varFk_RoteiroSybenia
			item.Fk_Dominio = varFk_Dominio
			item.Objetivo = varObjetivo
			item.Descritores = varDescritores
			item.Instrumentos = varInstrumentos
			item.Publicado = varPublicado
			item.Ordem = varOrdem
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			' Save receives a user name: the web request's identity when an HttpContext is
			' present, otherwise the thread's current principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Writes an existing row without reading it first. Every column is assigned from an
		''' argument, so callers must pass the current values of columns they do not mean to change.
		''' varPk_RoteiroSybeniaDetalhe selects the row.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_RoteiroSybeniaDetalhe As Integer, ByVal varFk_RoteiroSybenia As Integer, ByVal varFk_Dominio As Integer, ByVal varObjetivo As String, ByVal varDescritores As String, ByVal varInstrumentos As String, ByVal varPublicado As Boolean, ByVal varOrdem As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
			' The parameterless constructor marks the record new; IsNew = False further down
			' reverses that before saving.
			Dim item As M_RoteiroSybeniaDetalhe = New M_RoteiroSybeniaDetalhe()
			item.Pk_RoteiroSybeniaDetalhe = varPk_RoteiroSybeniaDetalhe
			item.Fk_RoteiroSybenia = varFk_RoteiroSybenia
			item.Fk_Dominio = varFk_Dominio
			item.Objetivo = varObjetivo
			item.Descritores = varDescritores
			item.Instrumentos = varInstrumentos
			item.Publicado = varPublicado
			item.Ordem = varOrdem
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			' Marks the object as existing so that Save updates the row whose key is
			' varPk_RoteiroSybeniaDetalhe rather than inserting a new one.
			item.IsNew = False
			' Same choice of user name as in Insert.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Mapped Columns"
		
		''' <summary>
		''' Index 0 is the first column added in GetTableSchema. Each accessor below takes the next
		''' index, so these must follow the Add order.
		''' </summary>
		Public Shared ReadOnly Property Pk_RoteiroSybeniaDetalheColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_RoteiroSybeniaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_DominioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property ObjetivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property DescritoresColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property InstrumentosColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property PublicadoColumn() As TableSchema.TableColumn
			Get
				' Index 6 is Publicado because it is the seventh Add, after the key, the two FK
				' columns, Objetivo, Descritores and Instrumentos.
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				' Index 13, the last of the fourteen columns added.
				Return Schema.Columns(13)
			End Get
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Column names passed to GetColumnValue and SetColumnValue. Each string matches the
		''' ColumnName set in GetTableSchema letter for letter and keeps the PK_ and FK_ spelling,
		''' even where the properties use Pk_ and Fk_.
		''' </summary>
		Public Structure Columns
			Dim x As Integer
			Public Shared Pk_RoteiroSybeniaDetalhe As String = "PK_RoteiroSybeniaDetalhe"
			Public Shared Fk_RoteiroSybenia As String = "FK_RoteiroSybenia"
			Public Shared Fk_Dominio As String = "FK_Dominio"
			Public Shared Objetivo As String = "Objetivo"
			Public Shared Descritores As String = "Descritores"
			Public Shared Instrumentos As String = "Instrumentos"
			Public Shared Publicado As String = "Publicado"
			Public Shared Ordem As String = "Ordem"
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
