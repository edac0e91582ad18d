' Maps rows of the dbo table I_PreRegistoAluno, reached through the SubSonic provider
' SubSonicProviderIdentificacao, onto a SubSonic ActiveRecord class. GetTableSchema builds the
' column schema once into the shared BaseSchema and registers it with the provider, and every
' constructor, the Schema property and CreateQuery pass through SetSQLProps so it exists before
' any column is touched. Typed properties wrap GetColumnValue and SetColumnValue using names from
' the Columns structure, with HasValue companions that expose or set NULL for nullable value
' columns. Shared Insert and Update save a record built from flat arguments, and typed column
' accessors return schema columns by position.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.TORMERIO

	''' <summary>
	''' Marked Serializable so instances can be carried through binary serialization; the
	''' XmlAttribute and XmlIgnore marks on the properties separately control how the record looks
	''' under XmlSerializer.
	''' </summary>
	<Serializable()> _
	Public Class PreRegistoAluno
		Inherits ActiveRecord(Of PreRegistoAluno)
		
#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates an unsaved record: the schema is ensured first because SetDefaults and MarkNew
		''' work against the column collection, then the in-code defaults are applied and the record
		''' is flagged as new so a later Save inserts rather than updates.
		''' </summary>
		Public Sub New()
		  SetSQLProps()
		  InitSetDefaults()
		  MarkNew()
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, this one never calls InitSetDefaults; passing
		''' False yields a new record with no defaults applied at all, while True asks the base
		''' class to apply the database-side defaults through ForceDefaults instead.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
    
		''' <summary>
		''' Thin wrapper so the constructors that want in-code defaults share one call site for the
		''' base SetDefaults.
		''' </summary>
		Private Sub InitSetDefaults()
		SetDefaults()
		End Sub
		
		''' <summary>
		''' Loads an existing row by primary key value; MarkNew is deliberately not called, so the
		''' loaded record is treated as existing and a Save after changes takes the update path.
		''' Defaults are set before loading so any column the load does not fill keeps a default.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads the row whose column matches the given value; columnName should be one of the
		''' database names held in the Columns structure, such as "NOME" rather than the property
		''' name Nome.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Entry point every constructor and the Schema getter use to guarantee the shared schema
		''' is built; it is shared because the schema belongs to the type, not to an instance.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
#End Region
		
#Region "Schema and Query Accessor"
	''' <summary>
	''' Lazily initialised accessor for the table schema: the first read triggers GetTableSchema,
	''' later reads return the cached BaseSchema directly. Query building and the typed column
	''' accessors all depend on it.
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
		''' Builds the table definition only once per type, guarded by IsSchemaInitialized, so
		''' repeated constructor calls do not rebuild or re-register the schema.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("I_PreRegistoAluno", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
				' The column collection starts empty; columns are appended below in a fixed order
				' that the typed column accessors later rely on by index, so position zero is the
				' primary key and position twenty is the last column added here.
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				' The schema owner is set explicitly so generated SQL can qualify the table name
				' with it.
				schemaTable.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_PreRegistoAluno As New TableSchema.TableColumn(schemaTable)
				' The primary key is an auto-incrementing Int32 that may not be null; Insert
				' therefore never assigns it and leaves the database to generate the value, while
				' Update must supply it to target an existing row.
				colvarPk_PreRegistoAluno.ColumnName = "PK_PreRegistoAluno"
				colvarPk_PreRegistoAluno.DataType = DbType.Int32
				colvarPk_PreRegistoAluno.MaxLength = 0
				colvarPk_PreRegistoAluno.AutoIncrement = true
				colvarPk_PreRegistoAluno.IsNullable = False
				colvarPk_PreRegistoAluno.IsPrimaryKey = True
				colvarPk_PreRegistoAluno.IsForeignKey = False
				colvarPk_PreRegistoAluno.IsReadOnly = False
				' Moving or inserting an Add call here shifts every later index, which would make
				' the positional typed column accessors return the wrong column; add new columns
				' at the end and extend the accessors to match.
				schemaTable.Columns.Add(colvarPk_PreRegistoAluno)
				
				Dim colvarNProcesso As New TableSchema.TableColumn(schemaTable)
				colvarNProcesso.ColumnName = "NProcesso"
				' Numeric, boolean and date columns carry MaxLength 0 because length only applies
				' to the character columns; every column after the key is declared nullable, which
				' is why their properties come with HasValue companions.
				colvarNProcesso.DataType = DbType.Int32
				colvarNProcesso.MaxLength = 0
				colvarNProcesso.AutoIncrement = false
				colvarNProcesso.IsNullable = True
				colvarNProcesso.IsPrimaryKey = false
				colvarNProcesso.IsForeignKey = false
				colvarNProcesso.IsReadOnly = false
				schemaTable.Columns.Add(colvarNProcesso)
				
				Dim colvarDocID As New TableSchema.TableColumn(schemaTable)
				colvarDocID.ColumnName = "DocID"
				' Character columns are non-Unicode AnsiString with lengths of 50 or 255; values
				' longer than the declared MaxLength are not trimmed by the setters in this class.
				colvarDocID.DataType = DbType.AnsiString
				colvarDocID.MaxLength = 50
				colvarDocID.AutoIncrement = false
				colvarDocID.IsNullable = True
				colvarDocID.IsPrimaryKey = false
				colvarDocID.IsForeignKey = false
				colvarDocID.IsReadOnly = false
				schemaTable.Columns.Add(colvarDocID)
				
				Dim colvarNome As New TableSchema.TableColumn(schemaTable)
				' The database name of this column is upper case "NOME", while the property and
				' XML attribute use Nome; code that passes column names to SubSonic must use the
				' database spelling held in Columns.Nome.
				colvarNome.ColumnName = "NOME"
				colvarNome.DataType = DbType.AnsiString
				colvarNome.MaxLength = 255
				colvarNome.AutoIncrement = false
				colvarNome.IsNullable = True
				colvarNome.IsPrimaryKey = false
				colvarNome.IsForeignKey = false
				colvarNome.IsReadOnly = false
				schemaTable.Columns.Add(colvarNome)
				
				Dim colvarAnoAnterior As New TableSchema.TableColumn(schemaTable)
				colvarAnoAnterior.ColumnName = "AnoAnterior"
				colvarAnoAnterior.DataType = DbType.Int32
				colvarAnoAnterior.MaxLength = 0
				colvarAnoAnterior.AutoIncrement = false
				colvarAnoAnterior.IsNullable = True
				colvarAnoAnterior.IsPrimaryKey = false
				colvarAnoAnterior.IsForeignKey = false
				colvarAnoAnterior.IsReadOnly = false
				schemaTable.Columns.Add(colvarAnoAnterior)
				
				Dim colvarTransita As New TableSchema.TableColumn(schemaTable)
				colvarTransita.ColumnName = "Transita"
				' Boolean columns are nullable in the schema, so the Transita and Rm properties
				' distinguish a stored False from NULL only through their HasValue companions.
				colvarTransita.DataType = DbType.Boolean
				colvarTransita.MaxLength = 0
				colvarTransita.AutoIncrement = false
				colvarTransita.IsNullable = True
				colvarTransita.IsPrimaryKey = false
				colvarTransita.IsForeignKey = false
				colvarTransita.IsReadOnly = false
				schemaTable.Columns.Add(colvarTransita)
				
				Dim colvarLei As New TableSchema.TableColumn(schemaTable)
				colvarLei.ColumnName = "LEI"
				colvarLei.DataType = DbType.Int32
				colvarLei.MaxLength = 0
				colvarLei.AutoIncrement = false
				colvarLei.IsNullable = True
				colvarLei.IsPrimaryKey = false
				colvarLei.IsForeignKey = false
				colvarLei.IsReadOnly = false
				schemaTable.Columns.Add(colvarLei)
				
				Dim colvarLeii As New TableSchema.TableColumn(schemaTable)
				colvarLeii.ColumnName = "LEII"
				colvarLeii.DataType = DbType.Int32
				colvarLeii.MaxLength = 0
				colvarLeii.AutoIncrement = false
				colvarLeii.IsNullable = True
				colvarLeii.IsPrimaryKey = false
				colvarLeii.IsForeignKey = false
				colvarLeii.IsReadOnly = false
				schemaTable.Columns.Add(colvarLeii)
				
				Dim colvarRm As New TableSchema.TableColumn(schemaTable)
				colvarRm.ColumnName = "RM"
				colvarRm.DataType = DbType.Boolean
				colvarRm.MaxLength = 0
				colvarRm.AutoIncrement = false
				colvarRm.IsNullable = True
				colvarRm.IsPrimaryKey = false
				colvarRm.IsForeignKey = false
				colvarRm.IsReadOnly = false
				schemaTable.Columns.Add(colvarRm)
				
				Dim colvarRMDesc As New TableSchema.TableColumn(schemaTable)
				colvarRMDesc.ColumnName = "RMDesc"
				colvarRMDesc.DataType = DbType.AnsiString
				colvarRMDesc.MaxLength = 255
				colvarRMDesc.AutoIncrement = false
				colvarRMDesc.IsNullable = True
				colvarRMDesc.IsPrimaryKey = false
				colvarRMDesc.IsForeignKey = false
				colvarRMDesc.IsReadOnly = false
				schemaTable.Columns.Add(colvarRMDesc)
				
				Dim colvarDistrito As New TableSchema.TableColumn(schemaTable)
				colvarDistrito.ColumnName = "Distrito"
				colvarDistrito.DataType = DbType.Int32
				colvarDistrito.MaxLength = 0
				colvarDistrito.AutoIncrement = false
				colvarDistrito.IsNullable = True
				colvarDistrito.IsPrimaryKey = false
				colvarDistrito.IsForeignKey = false
				colvarDistrito.IsReadOnly = false
				schemaTable.Columns.Add(colvarDistrito)
				
				Dim colvarConcelho As New TableSchema.TableColumn(schemaTable)
				colvarConcelho.ColumnName = "Concelho"
				colvarConcelho.DataType = DbType.Int32
				colvarConcelho.MaxLength = 0
				colvarConcelho.AutoIncrement = false
				colvarConcelho.IsNullable = True
				colvarConcelho.IsPrimaryKey = false
				colvarConcelho.IsForeignKey = false
				colvarConcelho.IsReadOnly = false
				schemaTable.Columns.Add(colvarConcelho)
				
				Dim colvarFreguesia As New TableSchema.TableColumn(schemaTable)
				colvarFreguesia.ColumnName = "Freguesia"
				colvarFreguesia.DataType = DbType.Int32
				colvarFreguesia.MaxLength = 0
				colvarFreguesia.AutoIncrement = false
				colvarFreguesia.IsNullable = True
				colvarFreguesia.IsPrimaryKey = false
				colvarFreguesia.IsForeignKey = false
				colvarFreguesia.IsReadOnly = false
				schemaTable.Columns.Add(colvarFreguesia)
				
				Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are ordinary nullable columns in
				' this schema; Insert and Update write whatever values the caller passes into
				' them.
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				schemaTable.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				schemaTable.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				schemaTable.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				schemaTable.Columns.Add(colvarModifiedBy)
				
				Dim colvarAnoLectivo As New TableSchema.TableColumn(schemaTable)
				colvarAnoLectivo.ColumnName = "AnoLectivo"
				colvarAnoLectivo.DataType = DbType.Int32
				colvarAnoLectivo.MaxLength = 0
				colvarAnoLectivo.AutoIncrement = false
				colvarAnoLectivo.IsNullable = True
				colvarAnoLectivo.IsPrimaryKey = false
				colvarAnoLectivo.IsForeignKey = false
				colvarAnoLectivo.IsReadOnly = false
				schemaTable.Columns.Add(colvarAnoLectivo)
				
				Dim colvarId_TipoDocID As New TableSchema.TableColumn(schemaTable)
				' The database name uses the upper case prefix "ID_" while the property is
				' Id_TipoDocID; Columns.Id_TipoDocID carries the database spelling.
				colvarId_TipoDocID.ColumnName = "ID_TipoDocID"
				colvarId_TipoDocID.DataType = DbType.Int32
				colvarId_TipoDocID.MaxLength = 0
				colvarId_TipoDocID.AutoIncrement = false
				colvarId_TipoDocID.IsNullable = True
				colvarId_TipoDocID.IsPrimaryKey = false
				colvarId_TipoDocID.IsForeignKey = false
				colvarId_TipoDocID.IsReadOnly = false
				schemaTable.Columns.Add(colvarId_TipoDocID)
				
				Dim colvarCodMisiEscolaOrigem As New TableSchema.TableColumn(schemaTable)
				colvarCodMisiEscolaOrigem.ColumnName = "CodMisiEscolaOrigem"
				colvarCodMisiEscolaOrigem.DataType = DbType.Int32
				colvarCodMisiEscolaOrigem.MaxLength = 0
				colvarCodMisiEscolaOrigem.AutoIncrement = false
				colvarCodMisiEscolaOrigem.IsNullable = True
				colvarCodMisiEscolaOrigem.IsPrimaryKey = false
				colvarCodMisiEscolaOrigem.IsForeignKey = false
				colvarCodMisiEscolaOrigem.IsReadOnly = false
				schemaTable.Columns.Add(colvarCodMisiEscolaOrigem)
				
				Dim colvarNomeEscolaOrigem As New TableSchema.TableColumn(schemaTable)
				colvarNomeEscolaOrigem.ColumnName = "NomeEscolaOrigem"
				colvarNomeEscolaOrigem.DataType = DbType.AnsiString
				colvarNomeEscolaOrigem.MaxLength = 255
				colvarNomeEscolaOrigem.AutoIncrement = false
				colvarNomeEscolaOrigem.IsNullable = True
				colvarNomeEscolaOrigem.IsPrimaryKey = false
				colvarNomeEscolaOrigem.IsForeignKey = false
				colvarNomeEscolaOrigem.IsReadOnly = false
				schemaTable.Columns.Add(colvarNomeEscolaOrigem)
				
				' The finished definition is stored as the shared schema; from here on the Schema
				' property returns it without calling SetSQLProps again.
				BaseSchema = schemaTable
				' Registers the same schema under the same table name with the provider used
				' above, so provider-level lookups of I_PreRegistoAluno resolve to this
				' definition; the provider name must stay identical in both places.
				DataService.Providers("SubSonicProviderIdentificacao").AddSchema("I_PreRegistoAluno",schemaTable)
			End If
		End Sub
		
		''' <summary>
		''' Returns a SubSonic Query bound to this table; reading Schema first guarantees the schema
		''' is built even when no instance has been created yet.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region
		
#Region "Props"
		
		  ''' <summary>
		  ''' The key property reads the column as a plain Integer with no null handling, since the
		  ''' schema declares the key not nullable.
		  ''' </summary>
		  <XmlAttribute("Pk_PreRegistoAluno")> _
		  Public Property Pk_PreRegistoAluno As Integer
		    Get
		      Return GetColumnValue(Of Integer)(Columns.Pk_PreRegistoAluno)
		    End Get
		    Set(ByVal value As Integer)
		      SetColumnValue(Columns.Pk_PreRegistoAluno, value)
		    End Set
		  End Property
		
		''' <summary>
		''' Nullable Int32 columns are exposed as plain Integer: a NULL in the record reads as 0, so
		''' a stored 0 and a NULL look the same here. Use NProcessoHasValue to tell them apart.
		''' Setting the property always stores a value, never NULL.
		''' </summary>
		<XmlAttribute("NProcesso")> _
		Public Property NProcesso As Integer
			Get
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NProcesso)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.NProcesso, Value)
			End Set
		End Property
		
		''' <summary>
		''' Excluded from XML so the serialized form carries only the column value. Reading reports
		''' whether the column currently holds a non-NULL value.
		''' </summary>
		<XmlIgnore()> _
		Public Property NProcessoHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.NProcesso).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' Writing False clears the column to NULL; writing True fills 0 only when the
				' column is currently NULL and leaves an existing value alone. For example, with
				' NProcesso at 42, setting True keeps 42; with NProcesso NULL, setting True stores
				' 0, after which NProcesso reads 0 and NProcessoHasValue reads True.
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NProcesso)
				If Not value Then
					SetColumnValue(Columns.NProcesso, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.NProcesso, 0)
				End If
			End Set
		End Property
			
		''' <summary>
		''' String columns have no HasValue companion because the value itself can already carry the
		''' absence of data; the getter passes through whatever GetColumnValue returns for the
		''' column.
		''' </summary>
		<XmlAttribute("DocID")> _
		Public Property DocID() As String
			Get
				Return GetColumnValue(Of String)(Columns.DocID)
			End Get
			Set
				SetColumnValue(Columns.DocID, Value)
			End Set
		End Property
		
		''' <summary>
		''' The XML attribute name Nome differs in case from the database column NOME; XML names and
		''' database names are independent of each other in this class.
		''' </summary>
		<XmlAttribute("Nome")> _
		Public Property Nome() As String
			Get
				Return GetColumnValue(Of String)(Columns.Nome)
			End Get
			Set
				SetColumnValue(Columns.Nome, Value)
			End Set
		End Property
		
		''' <summary>
		''' Same pattern as NProcesso: NULL reads as 0, and AnoAnteriorHasValue is the only way to
		''' see whether the column is actually NULL.
		''' </summary>
		<XmlAttribute("AnoAnterior")> _
		Public Property AnoAnterior As Integer
			Get
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoAnterior)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.AnoAnterior, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AnoAnteriorHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.AnoAnterior).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoAnterior)
				If Not value Then
					SetColumnValue(Columns.AnoAnterior, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.AnoAnterior, 0)
				End If
			End Set
		End Property
			
		''' <summary>
		''' A NULL boolean column reads as False, so False from this getter may mean either a stored
		''' False or no value; check TransitaHasValue when the difference matters.
		''' </summary>
		<XmlAttribute("Transita")> _
		Public Property Transita As Boolean
			Get
				Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita)
				If Not columnValue.HasValue Then
					Return False
				Else
					Return columnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Transita, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property TransitaHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' Mirrors the integer companions: False writes NULL, True on a NULL column stores
				' False, and True on a column that already holds True or False changes nothing.
				Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Transita)
				If Not value Then
					SetColumnValue(Columns.Transita, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Transita, False)
				End If
			End Set
		End Property
			
		''' <summary>
		''' NULL reads as 0 and any assignment stores a value; LeiHasValue reports or clears the
		''' NULL state.
		''' </summary>
		<XmlAttribute("Lei")> _
		Public Property Lei As Integer
			Get
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Lei)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Lei, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property LeiHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Lei).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Lei)
				If Not value Then
					SetColumnValue(Columns.Lei, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Lei, 0)
				End If
			End Set
		End Property
			
		''' <summary>
		''' Behaves exactly like Lei but maps to the separate column LEII; the XML attribute name is
		''' Leii.
		''' </summary>
		<XmlAttribute("Leii")> _
		Public Property Leii As Integer
			Get
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Leii)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Leii, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property LeiiHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Leii).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Leii)
				If Not value Then
					SetColumnValue(Columns.Leii, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Leii, 0)
				End If
			End Set
		End Property
			
		''' <summary>
		''' A NULL value reads as False; RmHasValue distinguishes NULL from a stored False, and
		''' setting it to True on a NULL column stores False.
		''' </summary>
		<XmlAttribute("Rm")> _
		Public Property Rm As Boolean
			Get
				Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Rm)
				If Not columnValue.HasValue Then
					Return False
				Else
					Return columnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Rm, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property RmHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.Rm).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Rm)
				If Not value Then
					SetColumnValue(Columns.Rm, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Rm, False)
				End If
			End Set
		End Property
			
		''' <summary>
		''' Maps to the 255-character RMDesc column; no link to the Rm flag is enforced here, so
		''' either can be set without the other.
		''' </summary>
		<XmlAttribute("RMDesc")> _
		Public Property RMDesc() As String
			Get
				Return GetColumnValue(Of String)(Columns.RMDesc)
			End Get
			Set
				SetColumnValue(Columns.RMDesc, Value)
			End Set
		End Property
		
		''' <summary>
		''' Distrito, Concelho and Freguesia follow the same nullable Integer pattern: NULL reads as
		''' 0, and the matching HasValue property reports or clears the NULL state.
		''' </summary>
		<XmlAttribute("Distrito")> _
		Public Property Distrito As Integer
			Get
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Distrito)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Distrito, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DistritoHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Distrito).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Distrito)
				If Not value Then
					SetColumnValue(Columns.Distrito, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Distrito, 0)
				End If
			End Set
		End Property
			
		<XmlAttribute("Concelho")> _
		Public Property Concelho As Integer
			Get
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Concelho)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Concelho, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ConcelhoHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Concelho).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Concelho)
				If Not value Then
					SetColumnValue(Columns.Concelho, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Concelho, 0)
				End If
			End Set
		End Property
			
		<XmlAttribute("Freguesia")> _
		Public Property Freguesia As Integer
			Get
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Freguesia)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Freguesia, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property FreguesiaHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Freguesia).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Freguesia)
				If Not value Then
					SetColumnValue(Columns.Freguesia, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Freguesia, 0)
				End If
			End Set
		End Property
			
		''' <summary>
		''' A NULL date reads as the fixed fallback DateTime built here rather than
		''' DateTime.MinValue, so callers comparing against MinValue will not detect NULL; use
		''' CreatedOnHasValue instead.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				Dim result As DateTime
				Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not columnValue.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = columnValue.Value
				End If
				Return result
			End Get
			Set
				SetColumnValue(Columns.CreatedOn, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' Setting True on a NULL column stores the same fallback DateTime the getter
				' returns, so reading CreatedOn before and after the call gives the same value
				' while CreatedOnHasValue changes from False to True.
				Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
			
		''' <summary>
		''' Plain string pass-through with a declared length of 50 in the schema.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, Value)
			End Set
		End Property
		
		''' <summary>
		''' Same fallback as CreatedOn: NULL reads as the fixed DateTime from the getter, and
		''' ModifiedOnHasValue exposes the real NULL state.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				Dim result As DateTime
				Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not columnValue.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = columnValue.Value
				End If
				Return result
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not current.HasValue Then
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
		
		''' <summary>
		''' NULL reads as 0; AnoLectivoHasValue reports or clears the NULL state.
		''' </summary>
		<XmlAttribute("AnoLectivo")> _
		Public Property AnoLectivo As Integer
			Get
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.AnoLectivo, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property AnoLectivoHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
				If Not value Then
					SetColumnValue(Columns.AnoLectivo, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.AnoLectivo, 0)
				End If
			End Set
		End Property
			
		''' <summary>
		''' Maps to the database column ID_TipoDocID; NULL reads as 0, and the schema marks the
		''' column as not a foreign key.
		''' </summary>
		<XmlAttribute("Id_TipoDocID")> _
		Public Property Id_TipoDocID As Integer
			Get
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_TipoDocID)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.Id_TipoDocID, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Id_TipoDocIDHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Id_TipoDocID).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Id_TipoDocID)
				If Not value Then
					SetColumnValue(Columns.Id_TipoDocID, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.Id_TipoDocID, 0)
				End If
			End Set
		End Property
			
		''' <summary>
		''' NULL reads as 0; CodMisiEscolaOrigemHasValue reports or clears the NULL state.
		''' </summary>
		<XmlAttribute("CodMisiEscolaOrigem")> _
		Public Property CodMisiEscolaOrigem As Integer
			Get
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodMisiEscolaOrigem)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set
				SetColumnValue(Columns.CodMisiEscolaOrigem, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CodMisiEscolaOrigemHasValue As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.CodMisiEscolaOrigem).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodMisiEscolaOrigem)
				If Not value Then
					SetColumnValue(Columns.CodMisiEscolaOrigem, Nothing)
				ElseIf value And Not current.HasValue Then
					SetColumnValue(Columns.CodMisiEscolaOrigem, 0)
				End If
			End Set
		End Property
			
		''' <summary>
		''' Plain string pass-through for a 255-character column.
		''' </summary>
		<XmlAttribute("NomeEscolaOrigem")> _
		Public Property NomeEscolaOrigem() As String
			Get
				Return GetColumnValue(Of String)(Columns.NomeEscolaOrigem)
			End Get
			Set
				SetColumnValue(Columns.NomeEscolaOrigem, Value)
			End Set
		End Property
	
#End Region

#Region "ObjectDataSource support"
		
		''' <summary>
		''' Static insert used by data-source controls: it builds a fresh record with defaults,
		''' copies every non-key argument through the typed setters and saves it. Because the
		''' parameters are non-nullable, no column can be left NULL this way; for example passing 0
		''' for varNProcesso stores 0, not NULL.
		''' </summary>
		Public Shared Sub Insert(ByVal varNProcesso As Integer, ByVal varDocID As String, ByVal varNome As String, ByVal varAnoAnterior As Integer, ByVal varTransita As Boolean, ByVal varLei As Integer, ByVal varLeii As Integer, ByVal varRm As Boolean, ByVal varRMDesc As String, ByVal varDistrito As Integer, ByVal varConcelho As Integer, ByVal varFreguesia As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varAnoLectivo As Integer, ByVal varId_TipoDocID As Integer, ByVal varCodMisiEscolaOrigem As Integer, ByVal varNomeEscolaOrigem As String)
			' The parameterless constructor applies defaults and marks the record new, so the Save
			' below inserts a row and the auto-increment key is left to the database.
			Dim item As PreRegistoAluno = New PreRegistoAluno()
			item.NProcesso = varNProcesso
			item.DocID = varDocID
			item.Nome = varNome
			item.AnoAnterior = varAnoAnterior
			item.Transita = varTransita
			item.Lei = varLei
			item.Leii = varLeii
			item.Rm = varRm
			item.RMDesc = varRMDesc
			item.Distrito = varDistrito
			item.Concelho = varConcelho
			item.Freguesia = varFreguesia
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.AnoLectivo = varAnoLectivo
			item.Id_TipoDocID = varId_TipoDocID
			item.CodMisiEscolaOrigem = varCodMisiEscolaOrigem
			item.NomeEscolaOrigem = varNomeEscolaOrigem
			' The user name passed to Save comes from the web request when one is active, and from
			' the current thread principal otherwise, so the method also works outside a web
			' request.
			If Not System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Static update for data-source controls: it does not load the existing row first, so
		''' every column is overwritten with the supplied arguments, including the audit columns;
		''' callers must pass the full set of current values or they are lost.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_PreRegistoAluno As Integer, ByVal varNProcesso As Integer, ByVal varDocID As String, ByVal varNome As String, ByVal varAnoAnterior As Integer, ByVal varTransita As Boolean, ByVal varLei As Integer, ByVal varLeii As Integer, ByVal varRm As Boolean, ByVal varRMDesc As String, ByVal varDistrito As Integer, ByVal varConcelho As Integer, ByVal varFreguesia As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varAnoLectivo As Integer, ByVal varId_TipoDocID As Integer, ByVal varCodMisiEscolaOrigem As Integer, ByVal varNomeEscolaOrigem As String)
			Dim item As PreRegistoAluno = New PreRegistoAluno()
			' The key argument selects which row is written; it must match an existing primary key
			' value for the update to affect any row.
			item.Pk_PreRegistoAluno = varPk_PreRegistoAluno
			item.NProcesso = varNProcesso
			item.DocID = varDocID
			item.Nome = varNome
			item.AnoAnterior = varAnoAnterior
			item.Transita = varTransita
			item.Lei = varLei
			item.Leii = varLeii
			item.Rm = varRm
			item.RMDesc = varRMDesc
			item.Distrito = varDistrito
			item.Concelho = varConcelho
			item.Freguesia = varFreguesia
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.AnoLectivo = varAnoLectivo
			item.Id_TipoDocID = varId_TipoDocID
			item.CodMisiEscolaOrigem = varCodMisiEscolaOrigem
			item.NomeEscolaOrigem = varNomeEscolaOrigem
			' Clearing IsNew is what makes Save issue an update for the supplied key instead of an
			' insert, since the record was built with the constructor that marks it new.
			item.IsNew = False
			' Same user-name choice as Insert: the web request identity when present, otherwise
			' the thread principal.
			If Not System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
#End Region
		
	
#Region "Typed Columns"
	
	
		''' <summary>
		''' The typed column accessors return schema columns by position, matching the Add order in
		''' GetTableSchema; index 0 is the primary key column.
		''' </summary>
		Public Shared ReadOnly Property Pk_PreRegistoAlunoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property NProcessoColumn() As TableSchema.TableColumn
			Get
				' Index 1 is NProcesso because it was the second column added; every index below
				' depends on that order.
				Return Schema.Columns(1)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property DocIDColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property AnoAnteriorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property TransitaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property LeiColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property LeiiColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property RmColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property RMDescColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property DistritoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property ConcelhoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property FreguesiaColumn() As TableSchema.TableColumn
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
		
		
		Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(17)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property Id_TipoDocIDColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(18)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property CodMisiEscolaOrigemColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(19)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property NomeEscolaOrigemColumn() As TableSchema.TableColumn
			Get
				' Index 20 is the last column added in GetTableSchema; a new column appended there
				' would take index 21.
				Return Schema.Columns(20)
			End Get
		End Property
		
#End Region

#Region "Columns Struct"
	''' <summary>
	''' Holds the database column names used as keys by GetColumnValue, SetColumnValue and the
	''' constructor that loads by parameter; each string must match a ColumnName set in
	''' GetTableSchema exactly.
	''' </summary>
	Public Structure Columns
		 ''' <summary>
		 ''' A Visual Basic structure must declare at least one instance member, and every other
		 ''' member here is Shared, so this field satisfies that rule.
		 ''' </summary>
		 Dim x As Integer
		''' <summary>
		''' Shared fields rather than constants, so they are assignable at run time; changing one
		''' would make the matching property read and write a different column name.
		''' </summary>
		Public Shared Pk_PreRegistoAluno As String = "PK_PreRegistoAluno"
		Public Shared NProcesso As string = "NProcesso"
		Public Shared DocID As string = "DocID"
		''' <summary>
		''' Upper case to match the database column NOME, not the property name Nome.
		''' </summary>
		Public Shared Nome As string = "NOME"
		Public Shared AnoAnterior As string = "AnoAnterior"
		Public Shared Transita As string = "Transita"
		Public Shared Lei As string = "LEI"
		Public Shared Leii As string = "LEII"
		Public Shared Rm As string = "RM"
		Public Shared RMDesc As string = "RMDesc"
		Public Shared Distrito As string = "Distrito"
		Public Shared Concelho As string = "Concelho"
		Public Shared Freguesia As string = "Freguesia"
		Public Shared CreatedOn As string = "CreatedOn"
		Public Shared CreatedBy As string = "CreatedBy"
		Public Shared ModifiedOn As string = "ModifiedOn"
		Public Shared ModifiedBy As string = "ModifiedBy"
		Public Shared AnoLectivo As string = "AnoLectivo"
		''' <summary>
		''' Upper case ID_ prefix matches the database column, not the property spelling
		''' Id_TipoDocID.
		''' </summary>
		Public Shared Id_TipoDocID As string = "ID_TipoDocID"
		Public Shared CodMisiEscolaOrigem As string = "CodMisiEscolaOrigem"
		Public Shared NomeEscolaOrigem As string = "NomeEscolaOrigem"
	End Structure
	
#End Region
		
	End Class
	
End Namespace
