' Maps one row of the dbo table D_LogCtrAcessoSigeDetail, reached through the
' SubSonicProviderInovarPessoal provider, onto a SubSonic ActiveRecord object. The table schema is
' built once in GetTableSchema, cached in BaseSchema and registered with the provider. Every
' constructor and the Schema property pass through SetSQLProps, so the schema always exists before
' values are read or loaded. Each property reads and writes the record's column store by the
' database column name held in the Columns structure. Nullable int, date and bool columns are
' shown as plain values with fixed substitutes for NULL, and a HasValue companion reports or
' clears the NULL. The shared Insert and Update methods fill a fresh instance and save it under
' the current identity's name.
Imports System
Imports System.Data
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL

	<Serializable()> _
	 Public Class D_LogCtrAcessoSigeDetail
		Inherits ActiveRecord(Of D_LogCtrAcessoSigeDetail)
		#Region ".ctors and Default Settings"

		''' <summary>
		''' Builds an empty record for insertion: the schema is ensured first, then local defaults
		''' are applied, then MarkNew flags it so that Save inserts rather than updates.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Unlike the parameterless constructor, this overload never calls InitSetDefaults. With
		''' True it asks ForceDefaults to take the defaults from the database, and with False the
		''' record keeps only what the base class gives it.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults as Boolean)
			SetSQLProps
			if (useDatabaseDefaults) then
				ForceDefaults()
			end if
			' The record is marked new whichever branch ran, so a later Save inserts a row.
			MarkNew
		End Sub


		''' <summary>
		''' Forwards to the base SetDefaults. It is kept separate so that the constructors which
		''' apply defaults share a single call.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads an existing row by its primary key value. MarkNew is not called, so the record
		''' keeps the state LoadByKey gives it. Defaults are applied first, so any column the load
		''' does not fill keeps its default.
		''' </summary>
		Public Sub New(ByVal keyID as Object )
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads by an arbitrary column. columnName must be a database column name such as those in
		''' the Columns structure (for example "IDSIGE"), not a property name.
		''' </summary>
		Public Sub New(ByVal columnName as String, ByVal columnValue as Object )
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

		''' <summary>
		''' Every constructor calls this before touching column values, because GetColumnValue and
		''' SetColumnValue rely on the table schema that it builds.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

		#End Region


		#Region "Schema and Query Accessor"
	''' <summary>
	''' Lazily triggers the schema build, so shared members such as CreateQuery and the typed column
	''' accessors work before any instance exists.
	''' </summary>
	public  Shared ReadOnly Property Schema() As TableSchema.Table
		Get
		If BaseSchema Is Nothing Then
			SetSQLProps()
		End If
		Return BaseSchema
		End Get
	End Property

	''' <summary>
	''' The IsSchemaInitialized guard makes the build run only while no schema is recorded. After
	''' that, callers reuse the cached BaseSchema.
	''' </summary>
	Private Shared Sub GetTableSchema()
		If (Not IsSchemaInitialized) Then
			'Schema declaration
			Dim tblSchema As TableSchema.Table = New TableSchema.Table("D_LogCtrAcessoSigeDetail", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
			' The order of the Columns.Add calls below fixes each column's index. The typed column
			' accessors further down read Schema.Columns(0) to Schema.Columns(19) by position, so
			' reordering or inserting a column here shifts every one of them.
			tblSchema.Columns = New TableSchema.TableColumnCollection()
			tblSchema.SchemaName = "dbo"
			'columns

			Dim colvarPk_LogControloAcessoSigeDetail As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			' The primary key is the only column declared non-nullable, and it is
			' auto-incremented, so Insert never assigns it and the database supplies it.
			colvarPk_LogControloAcessoSigeDetail.ColumnName = "PK_LogControloAcessoSigeDetail"
			colvarPk_LogControloAcessoSigeDetail.DataType = DbType.Int32
			colvarPk_LogControloAcessoSigeDetail.MaxLength = 0
			colvarPk_LogControloAcessoSigeDetail.AutoIncrement = True
			colvarPk_LogControloAcessoSigeDetail.IsNullable = false
			colvarPk_LogControloAcessoSigeDetail.IsPrimaryKey = true
			colvarPk_LogControloAcessoSigeDetail.IsForeignKey = false
			colvarPk_LogControloAcessoSigeDetail.IsReadOnly = false
			tblSchema.Columns.Add(colvarPk_LogControloAcessoSigeDetail)

			Dim colvarFk_LogCtrAcessoSige As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			' Declared as a nullable int and not flagged as a foreign key in this schema, so
			' SubSonic records no relation for it.
			colvarFk_LogCtrAcessoSige.ColumnName = "FK_LogCtrAcessoSige"
			colvarFk_LogCtrAcessoSige.DataType = DbType.Int32
			colvarFk_LogCtrAcessoSige.MaxLength = 0
			colvarFk_LogCtrAcessoSige.AutoIncrement = false
			colvarFk_LogCtrAcessoSige.IsNullable = true
			colvarFk_LogCtrAcessoSige.IsPrimaryKey = false
			colvarFk_LogCtrAcessoSige.IsForeignKey = false
			colvarFk_LogCtrAcessoSige.IsReadOnly = false
			tblSchema.Columns.Add(colvarFk_LogCtrAcessoSige)

			Dim colvarIdsige As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarIdsige.ColumnName = "IDSIGE"
			colvarIdsige.DataType = DbType.AnsiString
			' A varchar (AnsiString) column limited to 50 characters. The string properties do not
			' check length themselves.
			colvarIdsige.MaxLength = 50
			colvarIdsige.AutoIncrement = false
			colvarIdsige.IsNullable = true
			colvarIdsige.IsPrimaryKey = false
			colvarIdsige.IsForeignKey = false
			colvarIdsige.IsReadOnly = false
			tblSchema.Columns.Add(colvarIdsige)

			' Dia is one of four nullable DateTime columns. Its property getter substitutes
			' 1/1/1900 when the stored value is NULL.
			Dim colvarDia As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarDia.ColumnName = "Dia"
			colvarDia.DataType = DbType.DateTime
			colvarDia.MaxLength = 0
			colvarDia.AutoIncrement = false
			colvarDia.IsNullable = true
			colvarDia.IsPrimaryKey = false
			colvarDia.IsForeignKey = false
			colvarDia.IsReadOnly = false
			tblSchema.Columns.Add(colvarDia)

			' Autorizado is a nullable bit column, shown through a Boolean property that reads
			' False for NULL.
			Dim colvarAutorizado As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarAutorizado.ColumnName = "Autorizado"
			colvarAutorizado.DataType = DbType.Boolean
			colvarAutorizado.MaxLength = 0
			colvarAutorizado.AutoIncrement = false
			colvarAutorizado.IsNullable = true
			colvarAutorizado.IsPrimaryKey = false
			colvarAutorizado.IsForeignKey = false
			colvarAutorizado.IsReadOnly = false
			tblSchema.Columns.Add(colvarAutorizado)

			Dim colvarLocal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarLocal.ColumnName = "Local"
			colvarLocal.DataType = DbType.AnsiString
			colvarLocal.MaxLength = 200
			colvarLocal.AutoIncrement = false
			colvarLocal.IsNullable = true
			colvarLocal.IsPrimaryKey = false
			colvarLocal.IsForeignKey = false
			colvarLocal.IsReadOnly = false
			tblSchema.Columns.Add(colvarLocal)

			Dim colvarPontoAcesso As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarPontoAcesso.ColumnName = "PontoAcesso"
			colvarPontoAcesso.DataType = DbType.AnsiString
			colvarPontoAcesso.MaxLength = 200
			colvarPontoAcesso.AutoIncrement = false
			colvarPontoAcesso.IsNullable = true
			colvarPontoAcesso.IsPrimaryKey = false
			colvarPontoAcesso.IsForeignKey = false
			colvarPontoAcesso.IsReadOnly = false
			tblSchema.Columns.Add(colvarPontoAcesso)

			Dim colvarResultado As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarResultado.ColumnName = "Resultado"
			colvarResultado.DataType = DbType.AnsiString
			colvarResultado.MaxLength = 100
			colvarResultado.AutoIncrement = false
			colvarResultado.IsNullable = true
			colvarResultado.IsPrimaryKey = false
			colvarResultado.IsForeignKey = false
			colvarResultado.IsReadOnly = false
			tblSchema.Columns.Add(colvarResultado)

			Dim colvarSentido As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarSentido.ColumnName = "Sentido"
			colvarSentido.DataType = DbType.AnsiString
			colvarSentido.MaxLength = 100
			colvarSentido.AutoIncrement = false
			colvarSentido.IsNullable = true
			colvarSentido.IsPrimaryKey = false
			colvarSentido.IsForeignKey = false
			colvarSentido.IsReadOnly = false
			tblSchema.Columns.Add(colvarSentido)

			Dim colvarUtilizadorExternalID As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarUtilizadorExternalID.ColumnName = "UtilizadorExternalID"
			colvarUtilizadorExternalID.DataType = DbType.AnsiString
			colvarUtilizadorExternalID.MaxLength = 100
			colvarUtilizadorExternalID.AutoIncrement = false
			colvarUtilizadorExternalID.IsNullable = true
			colvarUtilizadorExternalID.IsPrimaryKey = false
			colvarUtilizadorExternalID.IsForeignKey = false
			colvarUtilizadorExternalID.IsReadOnly = false
			tblSchema.Columns.Add(colvarUtilizadorExternalID)

			Dim colvarFk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			' Like FK_LogCtrAcessoSige, this nullable int carries no foreign key flag in the
			' schema.
			colvarFk_Pessoal.ColumnName = "FK_Pessoal"
			colvarFk_Pessoal.DataType = DbType.Int32
			colvarFk_Pessoal.MaxLength = 0
			colvarFk_Pessoal.AutoIncrement = false
			colvarFk_Pessoal.IsNullable = true
			colvarFk_Pessoal.IsPrimaryKey = false
			colvarFk_Pessoal.IsForeignKey = false
			colvarFk_Pessoal.IsReadOnly = false
			tblSchema.Columns.Add(colvarFk_Pessoal)

			Dim colvarNome As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarNome.ColumnName = "Nome"
			colvarNome.DataType = DbType.AnsiString
			colvarNome.MaxLength = 150
			colvarNome.AutoIncrement = false
			colvarNome.IsNullable = true
			colvarNome.IsPrimaryKey = false
			colvarNome.IsForeignKey = false
			colvarNome.IsReadOnly = false
			tblSchema.Columns.Add(colvarNome)

			Dim colvarNif As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarNif.ColumnName = "NIF"
			colvarNif.DataType = DbType.AnsiString
			colvarNif.MaxLength = 50
			colvarNif.AutoIncrement = false
			colvarNif.IsNullable = true
			colvarNif.IsPrimaryKey = false
			colvarNif.IsForeignKey = false
			colvarNif.IsReadOnly = false
			tblSchema.Columns.Add(colvarNif)

			Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			' CreatedOn, ModifiedOn and DeletedOn with their By columns are ordinary nullable
			' columns here. Nothing in this class fills them on its own; their values come from
			' the caller through the properties or the shared Insert and Update arguments.
			colvarCreatedOn.ColumnName = "CreatedOn"
			colvarCreatedOn.DataType = DbType.DateTime
			colvarCreatedOn.MaxLength = 0
			colvarCreatedOn.AutoIncrement = false
			colvarCreatedOn.IsNullable = true
			colvarCreatedOn.IsPrimaryKey = false
			colvarCreatedOn.IsForeignKey = false
			colvarCreatedOn.IsReadOnly = false
			tblSchema.Columns.Add(colvarCreatedOn)

			Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarCreatedBy.ColumnName = "CreatedBy"
			colvarCreatedBy.DataType = DbType.AnsiString
			colvarCreatedBy.MaxLength = 250
			colvarCreatedBy.AutoIncrement = false
			colvarCreatedBy.IsNullable = true
			colvarCreatedBy.IsPrimaryKey = false
			colvarCreatedBy.IsForeignKey = false
			colvarCreatedBy.IsReadOnly = false
			tblSchema.Columns.Add(colvarCreatedBy)

			Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarModifiedOn.ColumnName = "ModifiedOn"
			colvarModifiedOn.DataType = DbType.DateTime
			colvarModifiedOn.MaxLength = 0
			colvarModifiedOn.AutoIncrement = false
			colvarModifiedOn.IsNullable = true
			colvarModifiedOn.IsPrimaryKey = false
			colvarModifiedOn.IsForeignKey = false
			colvarModifiedOn.IsReadOnly = false
			tblSchema.Columns.Add(colvarModifiedOn)

			Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarModifiedBy.ColumnName = "ModifiedBy"
			colvarModifiedBy.DataType = DbType.AnsiString
			colvarModifiedBy.MaxLength = 250
			colvarModifiedBy.AutoIncrement = false
			colvarModifiedBy.IsNullable = true
			colvarModifiedBy.IsPrimaryKey = false
			colvarModifiedBy.IsForeignKey = false
			colvarModifiedBy.IsReadOnly = false
			tblSchema.Columns.Add(colvarModifiedBy)

			Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarDeletedOn.ColumnName = "DeletedOn"
			colvarDeletedOn.DataType = DbType.DateTime
			colvarDeletedOn.MaxLength = 0
			colvarDeletedOn.AutoIncrement = false
			colvarDeletedOn.IsNullable = true
			colvarDeletedOn.IsPrimaryKey = false
			colvarDeletedOn.IsForeignKey = false
			colvarDeletedOn.IsReadOnly = false
			tblSchema.Columns.Add(colvarDeletedOn)

			Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			colvarDeletedBy.ColumnName = "DeletedBy"
			colvarDeletedBy.DataType = DbType.AnsiString
			colvarDeletedBy.MaxLength = 250
			colvarDeletedBy.AutoIncrement = false
			colvarDeletedBy.IsNullable = true
			colvarDeletedBy.IsPrimaryKey = false
			colvarDeletedBy.IsForeignKey = false
			colvarDeletedBy.IsReadOnly = false
			tblSchema.Columns.Add(colvarDeletedBy)

			Dim colvarRegistoJaTratado As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
			' The last column, at index 19, which RegistoJaTratadoColumn reads.
			colvarRegistoJaTratado.ColumnName = "RegistoJaTratado"
			colvarRegistoJaTratado.DataType = DbType.Boolean
			colvarRegistoJaTratado.MaxLength = 0
			colvarRegistoJaTratado.AutoIncrement = false
			colvarRegistoJaTratado.IsNullable = true
			colvarRegistoJaTratado.IsPrimaryKey = false
			colvarRegistoJaTratado.IsForeignKey = false
			colvarRegistoJaTratado.IsReadOnly = false
			tblSchema.Columns.Add(colvarRegistoJaTratado)

			' BaseSchema is assigned before the provider registration, so the Schema property sees
			' a non-null value from this point on.
			BaseSchema = tblSchema
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("D_LogCtrAcessoSigeDetail",tblSchema)
		End If
	End Sub

	''' <summary>
	''' Returns a new SubSonic Query bound to this table's schema. Going through Schema builds the
	''' schema on first use.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		CreateQuery = New Query(Schema)
	End Function
		#End Region

		#Region "Props"
	  
		''' <summary>
		''' Reads the primary key as a plain Integer. It is auto-incremented, so a new unsaved
		''' record has no database-assigned value yet.
		''' </summary>
		<XmlAttribute("Pk_LogControloAcessoSigeDetail")> _
		Public Property [Pk_LogControloAcessoSigeDetail]() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_LogControloAcessoSigeDetail)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_LogControloAcessoSigeDetail, value)
			End Set
		End Property
  
		<XmlAttribute("Fk_LogCtrAcessoSige")> _
		Public Property [Fk_LogCtrAcessoSige]() As Integer
			Get
				' A NULL column reads as 0, so a stored 0 and a NULL cannot be told apart here.
				' Fk_LogCtrAcessoSigeHasValue makes the distinction.
				Dim d as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_LogCtrAcessoSige)
				If (Not d.HasValue) then 
					Return 0
				Else 
					Return d.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_LogCtrAcessoSige, value)
			End Set
		End Property
		''' <summary>
		''' Not serialized. Reading it reports whether the column holds a non-null value. Writing
		''' False stores NULL. Writing True stores 0 only if the column is currently NULL, and
		''' leaves any existing value untouched.
		''' </summary>
		<XmlIgnore()> _
		Public Property [Fk_LogCtrAcessoSigeHasValue]() As Boolean
			Get
				If (Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_LogCtrAcessoSige) Is Nothing) Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim isNull as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_LogCtrAcessoSige)

				' Example: the column holds 7. Setting HasValue to True changes nothing and the
				' value stays 7. If the column is NULL, it becomes 0. Setting False clears it to
				' NULL either way.
				If (Not value)  Then
					SetColumnValue(Columns.Fk_LogCtrAcessoSige, Nothing)
				Elseif ((value) And (Not isNull.HasValue))  Then
					SetColumnValue(Columns.Fk_LogCtrAcessoSige, 0)				
				End If
			End Set
		End Property
	  
		<XmlAttribute("Idsige")> _
		Public Property [Idsige]() As string
			Get
				' String columns have no HasValue companion and no substitute value. The getter
				' passes the stored value straight through.
				Return GetColumnValue(Of string)(Columns.Idsige)
			End Get
			Set(ByVal value As string)
				SetColumnValue(Columns.Idsige, value)
			End Set
		End Property
  
		<XmlAttribute("Dia")> _
		Public Property [Dia]() As DateTime
			Get
				Dim varResult As DateTime
				Dim d as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Dia)
				' NULL reads as 1/1/1900. A real value of 1/1/1900 looks the same, so callers
				' should test DiaHasValue to tell the two apart.
				If (d Is Nothing) then 
					varResult = #1/1/1900#
				Else 
					' Reached only when d is non-null, so the implicit conversion from Nullable(Of
					' DateTime) to DateTime cannot fail here.
					varResult = d
				End If
					
				Return varResult
			End Get
			Set(ByVal value As DateTime)
				' The setter takes a non-nullable DateTime, so it always stores a date. NULL can
				' only be restored through DiaHasValue = False.
				SetColumnValue(Columns.Dia, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property [DiaHasValue]() As Boolean
			Get
				If (Not GetColumnValue(Of Nullable(Of DateTime))(Columns.Dia) Is Nothing) Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim isNull as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Dia)

				If (Not value)  Then
					SetColumnValue(Columns.Dia, Nothing)
				Elseif ((value) And (Not isNull.HasValue))  Then
					' Switching HasValue on for a NULL date stores the same 1/1/1900 substitute
					' that the getter reports for NULL.
					SetColumnValue(Columns.Dia, #1/1/1900#)				
				End If
			End Set
		End Property
	  
		<XmlAttribute("Autorizado")> _
		Public Property [Autorizado]() As Boolean
			Get
				Dim varResult As Boolean
				Dim d as Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Autorizado)
				' NULL reads as False, which matches a stored False. AutorizadoHasValue tells them
				' apart.
				If (d Is Nothing) then 
					varResult = False
				Else 
					varResult = d
				End If
					
				Return varResult
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.Autorizado, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property [AutorizadoHasValue]() As Boolean
			Get
				If (Not GetColumnValue(Of Nullable(Of Boolean))(Columns.Autorizado) Is Nothing) Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim isNull as Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Autorizado)

				If (Not value)  Then
					SetColumnValue(Columns.Autorizado, Nothing)
				Elseif ((value) And (Not isNull.HasValue))  Then
					' Turning HasValue on for a NULL flag stores False, which matches what the
					' getter already showed.
					SetColumnValue(Columns.Autorizado, False)				
				End If
			End Set
		End Property
	  
		<XmlAttribute("Local")> _
		Public Property [Local]() As string
			Get
				' Like the other plain string properties, this one maps one-to-one onto its column
				' with no conversion.
				Return GetColumnValue(Of string)(Columns.Local)
			End Get
			Set(ByVal value As string)
				SetColumnValue(Columns.Local, value)
			End Set
		End Property
	  
		<XmlAttribute("PontoAcesso")> _
		Public Property [PontoAcesso]() As string
			Get
				Return GetColumnValue(Of string)(Columns.PontoAcesso)
			End Get
			Set(ByVal value As string)
				SetColumnValue(Columns.PontoAcesso, value)
			End Set
		End Property
	  
		<XmlAttribute("Resultado")> _
		Public Property [Resultado]() As string
			Get
				Return GetColumnValue(Of string)(Columns.Resultado)
			End Get
			Set(ByVal value As string)
				SetColumnValue(Columns.Resultado, value)
			End Set
		End Property
	  
		<XmlAttribute("Sentido")> _
		Public Property [Sentido]() As string
			Get
				Return GetColumnValue(Of string)(Columns.Sentido)
			End Get
			Set(ByVal value As string)
				SetColumnValue(Columns.Sentido, value)
			End Set
		End Property
	  
		<XmlAttribute("UtilizadorExternalID")> _
		Public Property [UtilizadorExternalID]() As string
			Get
				Return GetColumnValue(Of string)(Columns.UtilizadorExternalID)
			End Get
			Set(ByVal value As string)
				SetColumnValue(Columns.UtilizadorExternalID, value)
			End Set
		End Property
	  
		<XmlAttribute("Fk_Pessoal")> _
		Public Property [Fk_Pessoal]() As Integer
			Get
				' NULL reads as 0, the same convention as Fk_LogCtrAcessoSige.
				Dim d as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
				If (Not d.HasValue) then 
					Return 0
				Else 
					Return d.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Pessoal, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property [Fk_PessoalHasValue]() As Boolean
			Get
				If (Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal) Is Nothing) Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim isNull as Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)

				If (Not value)  Then
					' False always stores NULL. The True branch writes 0 only when the column is
					' empty, so an existing identifier survives.
					SetColumnValue(Columns.Fk_Pessoal, Nothing)
				Elseif ((value) And (Not isNull.HasValue))  Then
					SetColumnValue(Columns.Fk_Pessoal, 0)				
				End If
			End Set
		End Property
	  
		<XmlAttribute("Nome")> _
		Public Property [Nome]() As string
			Get
				Return GetColumnValue(Of string)(Columns.Nome)
			End Get
			Set(ByVal value As string)
				SetColumnValue(Columns.Nome, value)
			End Set
		End Property
	  
		<XmlAttribute("Nif")> _
		Public Property [Nif]() As string
			Get
				' The property is named Nif, but it reads the column stored as "NIF" (see
				' Columns.Nif).
				Return GetColumnValue(Of string)(Columns.Nif)
			End Get
			Set(ByVal value As string)
				SetColumnValue(Columns.Nif, value)
			End Set
		End Property
	  
		<XmlAttribute("CreatedOn")> _
		Public Property [CreatedOn]() As DateTime
			Get
				Dim varResult As DateTime
				Dim d as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				' NULL creation dates read as 1/1/1900, the same substitute used by the other date
				' properties.
				If (d Is Nothing) then 
					varResult = #1/1/1900#
				Else 
					varResult = d
				End If
					
				Return varResult
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property [CreatedOnHasValue]() As Boolean
			Get
				If (Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing) Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim isNull as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)

				If (Not value)  Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				Elseif ((value) And (Not isNull.HasValue))  Then
					' Sets the 1/1/1900 substitute only when the column was NULL, and leaves any
					' real timestamp as it is.
					SetColumnValue(Columns.CreatedOn, #1/1/1900#)				
				End If
			End Set
		End Property
	  
		<XmlAttribute("CreatedBy")> _
		Public Property [CreatedBy]() As string
			Get
				Return GetColumnValue(Of string)(Columns.CreatedBy)
			End Get
			Set(ByVal value As string)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
	  
		<XmlAttribute("ModifiedOn")> _
		Public Property [ModifiedOn]() As DateTime
			Get
				Dim varResult As DateTime
				Dim d as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				' Same NULL-to-1/1/1900 rule as Dia and CreatedOn. Use ModifiedOnHasValue to
				' detect an unset modification time.
				If (d Is Nothing) then 
					varResult = #1/1/1900#
				Else 
					varResult = d
				End If
					
				Return varResult
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property [ModifiedOnHasValue]() As Boolean
			Get
				If (Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing) Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim isNull as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)

				If (Not value)  Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				Elseif ((value) And (Not isNull.HasValue))  Then
					' For a NULL column, switching HasValue on writes 1/1/1900. An existing
					' timestamp is not reset.
					SetColumnValue(Columns.ModifiedOn, #1/1/1900#)				
				End If
			End Set
		End Property
	  
		<XmlAttribute("ModifiedBy")> _
		Public Property [ModifiedBy]() As string
			Get
				Return GetColumnValue(Of string)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As string)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
	  
		<XmlAttribute("DeletedOn")> _
		Public Property [DeletedOn]() As DateTime
			Get
				Dim varResult As DateTime
				Dim d as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				' A record never marked deleted reads 1/1/1900 here. DeletedOnHasValue is the
				' reliable test for a real deletion time.
				If (d Is Nothing) then 
					varResult = #1/1/1900#
				Else 
					varResult = d
				End If
					
				Return varResult
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property [DeletedOnHasValue]() As Boolean
			Get
				If (Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing) Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim isNull as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)

				If (Not value)  Then
					' Writing False clears the deletion time to NULL.
					SetColumnValue(Columns.DeletedOn, Nothing)
				Elseif ((value) And (Not isNull.HasValue))  Then
					SetColumnValue(Columns.DeletedOn, #1/1/1900#)				
				End If
			End Set
		End Property
	  
		<XmlAttribute("DeletedBy")> _
		Public Property [DeletedBy]() As string
			Get
				Return GetColumnValue(Of string)(Columns.DeletedBy)
			End Get
			Set(ByVal value As string)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property
	  
		<XmlAttribute("RegistoJaTratado")> _
		Public Property [RegistoJaTratado]() As Boolean
			Get
				Dim varResult As Boolean
				Dim d as Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoJaTratado)
				' NULL reads as False, so an unprocessed row and a NULL row look the same through
				' this property alone.
				If (d Is Nothing) then 
					varResult = False
				Else 
					varResult = d
				End If
					
				Return varResult
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.RegistoJaTratado, value)
			End Set
		End Property
		<XmlIgnore()> _
		Public Property [RegistoJaTratadoHasValue]() As Boolean
			Get
				If (Not GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoJaTratado) Is Nothing) Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim isNull as Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.RegistoJaTratado)

				If (Not value)  Then
					' Clearing stores NULL. Turning HasValue on from NULL stores False, which
					' leaves the visible value unchanged.
					SetColumnValue(Columns.RegistoJaTratado, Nothing)
				Elseif ((value) And (Not isNull.HasValue))  Then
					SetColumnValue(Columns.RegistoJaTratado, False)				
				End If
			End Set
		End Property
	 #End Region
	
	#Region "Shared Insert and Update"
    ''' <summary>
    ''' Creates and saves a new row from positional arguments. The int, date and bool parameters are
    ''' non-nullable and every one is assigned, so this route always writes a value to those columns
    ''' and never NULL. For example, passing 0 for varFk_Pessoal stores 0, not NULL. Only the string
    ''' arguments can carry Nothing. The primary key is left to auto-increment.
    ''' </summary>
    Public Shared Sub Insert(varFk_LogCtrAcessoSige As Integer,varIdsige As string,varDia As DateTime,varAutorizado As Boolean,varLocal As string,varPontoAcesso As string,varResultado As string,varSentido As string,varUtilizadorExternalID As string,varFk_Pessoal As Integer,varNome As string,varNif As string,varCreatedOn As DateTime,varCreatedBy As string,varModifiedOn As DateTime,varModifiedBy As string,varDeletedOn As DateTime,varDeletedBy As string,varRegistoJaTratado As Boolean) 
			' The parameterless constructor marks the record new, so Save below inserts.
			Dim item As D_LogCtrAcessoSigeDetail = New D_LogCtrAcessoSigeDetail()
				
		item.Fk_LogCtrAcessoSige = varFk_LogCtrAcessoSige
		item.Idsige = varIdsige
		item.Dia = varDia
		item.Autorizado = varAutorizado
		item.Local = varLocal
		item.PontoAcesso = varPontoAcesso
		item.Resultado = varResultado
		item.Sentido = varSentido
		item.UtilizadorExternalID = varUtilizadorExternalID
		item.Fk_Pessoal = varFk_Pessoal
		item.Nome = varNome
		item.Nif = varNif
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		item.DeletedOn = varDeletedOn
		item.DeletedBy = varDeletedBy
		item.RegistoJaTratado = varRegistoJaTratado
  
				' Save receives the name of the current identity: the web request's user when
				' running under ASP.NET, otherwise the thread's principal, which covers services
				' and console callers.
				If (HttpContext.Current IsNot Nothing) Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If			
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row whose primary key is varPk_LogControloAcessoSigeDetail.
    ''' The instance is built fresh and never loaded, so each argument replaces the stored value,
    ''' including the audit columns. The int, date and bool columns cannot be set to NULL through
    ''' this method.
    ''' </summary>
    Public Shared Sub Update(varPk_LogControloAcessoSigeDetail As Integer,varFk_LogCtrAcessoSige As Integer,varIdsige As string,varDia As DateTime,varAutorizado As Boolean,varLocal As string,varPontoAcesso As string,varResultado As string,varSentido As string,varUtilizadorExternalID As string,varFk_Pessoal As Integer,varNome As string,varNif As string,varCreatedOn As DateTime,varCreatedBy As string,varModifiedOn As DateTime,varModifiedBy As string,varDeletedOn As DateTime,varDeletedBy As string,varRegistoJaTratado As Boolean) 
			Dim item As D_LogCtrAcessoSigeDetail = New D_LogCtrAcessoSigeDetail()
			
			' Setting the key on an unloaded instance is what identifies the target row for the
			' update.
			item.Pk_LogControloAcessoSigeDetail = varPk_LogControloAcessoSigeDetail
    		    	
		item.Fk_LogCtrAcessoSige = varFk_LogCtrAcessoSige
		item.Idsige = varIdsige
		item.Dia = varDia
		item.Autorizado = varAutorizado
		item.Local = varLocal
		item.PontoAcesso = varPontoAcesso
		item.Resultado = varResultado
		item.Sentido = varSentido
		item.UtilizadorExternalID = varUtilizadorExternalID
		item.Fk_Pessoal = varFk_Pessoal
		item.Nome = varNome
		item.Nif = varNif
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		item.DeletedOn = varDeletedOn
		item.DeletedBy = varDeletedBy
		item.RegistoJaTratado = varRegistoJaTratado
	  ' The constructor marked the item new, so without this line Save would attempt an insert. It
	  ' has to run before Save.
	  item.IsNew = false
				' Chooses the saving identity the same way Insert does.
				If (HttpContext.Current IsNot Nothing) Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If		    
		End Sub
		#End Region
	
	#Region "Typed Columns"

		
		''' <summary>
		''' Each typed accessor returns the schema column at a fixed index that matches the Add
		''' order in GetTableSchema: 0 for the key through 19 for RegistoJaTratado.
		''' </summary>
		Public Shared ReadOnly Property Pk_LogControloAcessoSigeDetailColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property Fk_LogCtrAcessoSigeColumn() As TableSchema.TableColumn
			Get
				' Index 1 holds FK_LogCtrAcessoSige because it was the second column added.
				Return Schema.Columns(1)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property IdsigeColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property DiaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property AutorizadoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property LocalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property PontoAcessoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property ResultadoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property SentidoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property UtilizadorExternalIDColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
			Get
				' Index 10 is FK_Pessoal, the eleventh column added.
				Return Schema.Columns(10)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property
		
		
		
		Public Shared ReadOnly Property RegistoJaTratadoColumn() As TableSchema.TableColumn
			Get
				' Index 19 is the last column added. The schema holds twenty columns, indices 0 to
				' 19.
				Return Schema.Columns(19)
			End Get
		End Property
		#End Region


		''' <summary>
		''' Holds the database column names used as keys by every property getter and setter and by
		''' LoadByParam callers. The values are the exact names passed to ColumnName in
		''' GetTableSchema, including their case.
		''' </summary>
		Public Structure Columns		
	''' <summary>
	''' Visual Basic requires a Structure to declare at least one instance member. This field exists
	''' only to meet that rule; everything else here is Shared.
	''' </summary>
	Dim x As Integer
	 ' the benefit of the structure is nested dot notation for convenience
	 ' ie: D_LogCtrAcessoSigeDetail.Columns.Pk_LogControloAcessoSigeDetail
		
		 		Public Shared Pk_LogControloAcessoSigeDetail As String = "PK_LogControloAcessoSigeDetail"
				
				
		 		''' <summary>
		 		''' The field name uses Fk while the column name it holds uses FK. Lookups rely on
		 		''' the string value, not the field name.
		 		''' </summary>
		 		Public Shared Fk_LogCtrAcessoSige As String = "FK_LogCtrAcessoSige"
				
				
		 		''' <summary>
		 		''' The property is Idsige, but the column name is upper-case "IDSIGE". Code that
		 		''' passes column names to LoadByParam or to queries should use this field rather
		 		''' than the property name.
		 		''' </summary>
		 		Public Shared Idsige As String = "IDSIGE"
				
				
		 		Public Shared Dia As String = "Dia"
				
				
		 		Public Shared Autorizado As String = "Autorizado"
				
				
		 		Public Shared Local As String = "Local"
				
				
		 		Public Shared PontoAcesso As String = "PontoAcesso"
				
				
		 		Public Shared Resultado As String = "Resultado"
				
				
		 		Public Shared Sentido As String = "Sentido"
				
				
		 		Public Shared UtilizadorExternalID As String = "UtilizadorExternalID"
				
				
		 		''' <summary>
		 		''' Holds "FK_Pessoal", the name given to the column added at index 10.
		 		''' </summary>
		 		Public Shared Fk_Pessoal As String = "FK_Pessoal"
				
				
		 		Public Shared Nome As String = "Nome"
				
				
		 		''' <summary>
		 		''' Holds "NIF" in upper case, matching the schema column rather than the Nif
		 		''' property name.
		 		''' </summary>
		 		Public Shared Nif As String = "NIF"
				
				
		 		Public Shared CreatedOn As String = "CreatedOn"
				
				
		 		Public Shared CreatedBy As String = "CreatedBy"
				
				
		 		Public Shared ModifiedOn As String = "ModifiedOn"
				
				
		 		Public Shared ModifiedBy As String = "ModifiedBy"
				
				
		 		Public Shared DeletedOn As String = "DeletedOn"
				
				
		 		Public Shared DeletedBy As String = "DeletedBy"
				
				
		 		''' <summary>
		 		''' The last name in this structure, matching the column at index 19.
		 		''' </summary>
		 		Public Shared RegistoJaTratado As String = "RegistoJaTratado"
				
				
	End Structure
	End Class
End Namespace
