' Maps one row of the JustificacaoFaltas table (schema dbo, provider
' SubSonicProviderInovarPessoal) to an object through SubSonic's ActiveRecord base class. Every
' constructor first builds or reuses the shared table schema, then either marks the record as new
' or loads it by key or by a column value. Typed properties read and write column values using the
' names in Columns, turning database nulls into 0, False or 1 Jan 1900, and companion HasValue
' properties tell a null apart from those values. The shared Insert and Update methods fill a
' fresh instance from their arguments and save it under the current web or thread user. The Column
' accessors return schema columns by position.
Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Xml.Serialization


Namespace LorroTix.DALPESSOAL
''' <summary>
''' This is an ActiveRecord class which wraps the JustificacaoFaltas table.
''' </summary>
<Serializable()> _
Public Class JustificacaoFalta
		Inherits ActiveRecord(Of JustificacaoFalta)
	
#Region ".ctors and Default Settings"
	
	''' <summary>
	''' Creates an unsaved record with the schema's column defaults applied. The schema has to be
	''' prepared first because the defaults come from it.
	''' </summary>
	Public Sub New()
		SetSQLProps
		InitSetDefaults
		MarkNew
	End Sub
	
	''' <summary>
	''' With True, database-side defaults are forced instead of the schema defaults. With False, no
	''' defaults are applied at all, unlike the parameterless constructor.
	''' </summary>
	Public Sub New(useDatabaseDefaults As Boolean)
		SetSQLProps
		If useDatabaseDefaults = True Then
			ForceDefaults
		End If
		MarkNew
	End Sub
	
	Private Sub InitSetDefaults()
		SetDefaults
	End Sub
	
	''' <summary>
	''' Loads the row whose primary key PK_JustificacaoFalta equals keyID. The schema is prepared
	''' before the load because the key column and the query come from it.
	''' </summary>
	Public Sub New(keyID As Object)
		SetSQLProps
		InitSetDefaults
		LoadByKey(keyID)
	End Sub
	
	''' <summary>
	''' Loads by any column name and value, for example (Columns.Fk_FaltaFuncionario, 42). The name
	''' has to match one of the ColumnName values declared in GetTableSchema.
	''' </summary>
	Public Sub New(columnName As String, columnValue As Object)
		SetSQLProps
		InitSetDefaults
		LoadByParam(columnName,columnValue)
	End Sub
	
	''' <summary>
	''' This is shared so that the static Schema accessor and every constructor can trigger schema
	''' setup without needing an instance.
	''' </summary>
	Protected Shared Sub SetSQLProps()
		GetTableSchema
	End Sub
	
#End Region
	
	
#Region "Schema Accessor"
	''' <summary>
	''' Builds the schema lazily on first access, so CreateQuery and the Column accessors work
	''' before any record has been constructed.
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
		' This guard makes schema construction happen once; later calls leave the existing
		' BaseSchema and provider registration in place.
		If Not IsSchemaInitialized Then
			'Schema declaration
			Dim schema As TableSchema.Table = New TableSchema.Table("JustificacaoFaltas", TableType.Table, SubSonic.DataService.GetInstance("SubSonicProviderInovarPessoal"))
			schema.Columns = New TableSchema.TableColumnCollection
			schema.SchemaName = "dbo"
			'columns
			
			Dim colvarPkJustificacaoFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Identity primary key. Because AutoIncrement is set, the database assigns the value
			' on insert, and Insert never sets it.
			colvarPkJustificacaoFalta.ColumnName = "PK_JustificacaoFalta"
			colvarPkJustificacaoFalta.DataType = DbType.Int32
			' MaxLength 0 is used for every non-string column here; only the AnsiString columns
			' carry a length.
			colvarPkJustificacaoFalta.MaxLength = 0
			colvarPkJustificacaoFalta.AutoIncrement = true
			colvarPkJustificacaoFalta.IsNullable = false
			colvarPkJustificacaoFalta.IsPrimaryKey = true
			colvarPkJustificacaoFalta.IsForeignKey = false
			colvarPkJustificacaoFalta.IsReadOnly = false
			schema.Columns.Add(colvarPkJustificacaoFalta)
			
			Dim colvarFkFaltaFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Declared nullable and with IsForeignKey false, so the record exposes it as a plain
			' integer plus a HasValue companion.
			colvarFkFaltaFuncionario.ColumnName = "FK_FaltaFuncionario"
			colvarFkFaltaFuncionario.DataType = DbType.Int32
			colvarFkFaltaFuncionario.MaxLength = 0
			colvarFkFaltaFuncionario.AutoIncrement = false
			colvarFkFaltaFuncionario.IsNullable = true
			colvarFkFaltaFuncionario.IsPrimaryKey = false
			colvarFkFaltaFuncionario.IsForeignKey = false
			colvarFkFaltaFuncionario.IsReadOnly = false
			schema.Columns.Add(colvarFkFaltaFuncionario)
			
			Dim colvarJustificacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarJustificacao.ColumnName = "Justificacao"
			' Non-Unicode text declared with room for 500 characters.
			colvarJustificacao.DataType = DbType.AnsiString
			colvarJustificacao.MaxLength = 500
			colvarJustificacao.AutoIncrement = false
			colvarJustificacao.IsNullable = true
			colvarJustificacao.IsPrimaryKey = false
			colvarJustificacao.IsForeignKey = false
			colvarJustificacao.IsReadOnly = false
			schema.Columns.Add(colvarJustificacao)
			
			Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' The six audit columns that follow all share one pattern: a nullable DateTime "On"
			' column paired with a nullable 250-character AnsiString "By" column.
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
			
			Dim colvarFkExpMunicJustifPosterior As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Another nullable integer, read the same way as FK_FaltaFuncionario: null comes back
			' as 0, and there is a HasValue companion.
			colvarFkExpMunicJustifPosterior.ColumnName = "FK_ExpMunicJustifPosterior"
			colvarFkExpMunicJustifPosterior.DataType = DbType.Int32
			colvarFkExpMunicJustifPosterior.MaxLength = 0
			colvarFkExpMunicJustifPosterior.AutoIncrement = false
			colvarFkExpMunicJustifPosterior.IsNullable = true
			colvarFkExpMunicJustifPosterior.IsPrimaryKey = false
			colvarFkExpMunicJustifPosterior.IsForeignKey = false
			colvarFkExpMunicJustifPosterior.IsReadOnly = false
			schema.Columns.Add(colvarFkExpMunicJustifPosterior)
			
			Dim colvarJustificacaoAceite As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' A nullable Boolean. The property reads null as False, so use
			' JustificacaoAceiteHasValue to tell a null apart from a stored False.
			colvarJustificacaoAceite.ColumnName = "JustificacaoAceite"
			colvarJustificacaoAceite.DataType = DbType.Boolean
			colvarJustificacaoAceite.MaxLength = 0
			colvarJustificacaoAceite.AutoIncrement = false
			colvarJustificacaoAceite.IsNullable = true
			colvarJustificacaoAceite.IsPrimaryKey = false
			colvarJustificacaoAceite.IsForeignKey = false
			colvarJustificacaoAceite.IsReadOnly = false
			schema.Columns.Add(colvarJustificacaoAceite)
			
			Dim colvarGrupoComunicacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarGrupoComunicacao.ColumnName = "GrupoComunicacao"
			colvarGrupoComunicacao.DataType = DbType.Int32
			colvarGrupoComunicacao.MaxLength = 0
			colvarGrupoComunicacao.AutoIncrement = false
			colvarGrupoComunicacao.IsNullable = true
			colvarGrupoComunicacao.IsPrimaryKey = false
			colvarGrupoComunicacao.IsForeignKey = false
			colvarGrupoComunicacao.IsReadOnly = false
			schema.Columns.Add(colvarGrupoComunicacao)
			
			Dim colvarDataJustificacaoAceite As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDataJustificacaoAceite.ColumnName = "DataJustificacaoAceite"
			colvarDataJustificacaoAceite.DataType = DbType.DateTime
			colvarDataJustificacaoAceite.MaxLength = 0
			colvarDataJustificacaoAceite.AutoIncrement = false
			colvarDataJustificacaoAceite.IsNullable = true
			colvarDataJustificacaoAceite.IsPrimaryKey = false
			colvarDataJustificacaoAceite.IsForeignKey = false
			colvarDataJustificacaoAceite.IsReadOnly = false
			schema.Columns.Add(colvarDataJustificacaoAceite)
			
			' Columns are added in a fixed order that the Table Fields accessors depend on by
			' index, from 0 for PK_JustificacaoFalta through 12 for DataJustificacaoAceite.
			BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("JustificacaoFaltas",schema)
		End If
	End Sub
	
#End Region
	
#Region "Query Accessor"
	''' <summary>
	''' Builds a SubSonic Query over this table. Going through Schema ensures the schema exists
	''' before the query is created.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region
	
	
#Region "Columns Struct"
	''' <summary>
	''' Column names held as shared strings, which every property accessor uses as lookup keys. Each
	''' one must match a ColumnName in GetTableSchema exactly.
	''' </summary>
	Public Structure Columns
		
		 Public x As Integer
		 Public Shared Pk_JustificacaoFalta As String = "PK_JustificacaoFalta"
		 Public Shared Fk_FaltaFuncionario As String = "FK_FaltaFuncionario"
		 Public Shared Justificacao As String = "Justificacao"
		 Public Shared CreatedOn As String = "CreatedOn"
		 Public Shared CreatedBy As String = "CreatedBy"
		 Public Shared ModifiedOn As String = "ModifiedOn"
		 Public Shared ModifiedBy As String = "ModifiedBy"
		 Public Shared DeletedOn As String = "DeletedOn"
		 Public Shared DeletedBy As String = "DeletedBy"
		 Public Shared Fk_ExpMunicJustifPosterior As String = "FK_ExpMunicJustifPosterior"
		 Public Shared JustificacaoAceite As String = "JustificacaoAceite"
		 Public Shared GrupoComunicacao As String = "GrupoComunicacao"
		 Public Shared DataJustificacaoAceite As String = "DataJustificacaoAceite"
	End Structure
	
#End Region
	
#Region "Properties"

	<XmlAttribute("Pk_JustificacaoFalta")> _
	Public Property Pk_JustificacaoFalta As Int32 
		Get
			' Read as a plain Int32 because the key column is declared not nullable.
			Return GetColumnValue(Of Int32)(Columns.Pk_JustificacaoFalta)
		End Get
		Set
			SetColumnValue(Columns.Pk_JustificacaoFalta, Value)
		End Set
	End Property

	
	<XmlAttribute("Fk_FaltaFuncionario")> _
	Public Property Fk_FaltaFuncionario As Integer 
		Get
			' Reads the value as nullable and then maps null to 0, so a null column and a stored 0
			' look the same here. Check Fk_FaltaFuncionarioHasValue to tell them apart.
			Dim prop As System.Nullable(Of Int32) = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_FaltaFuncionario)
			If Not prop.HasValue Then
				Return 0
			Else
				Return prop.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.Fk_FaltaFuncionario, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property [Fk_FaltaFuncionarioHasValue] As Boolean 
		Get
			' True when the column currently holds a non-null value.
			Return Not GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_FaltaFuncionario) Is Nothing
		End Get
		Set
			' Setting False writes Nothing, which makes the column null. Setting True fills in 0
			' only when the column is null and leaves any existing value alone. For example, a
			' null column becomes 0, while a column holding 7 stays 7.
			If Value = False Then
				SetColumnValue(Columns.Fk_FaltaFuncionario, Nothing)
			Else
				If value AndAlso GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_FaltaFuncionario) Is Nothing Then
					SetColumnValue(Columns.Fk_FaltaFuncionario, 0)
				End If
			End If
		End Set
	End Property
	<XmlAttribute("Justificacao")> _
	Public Property Justificacao As String 
		Get
			Return GetColumnValue(Of String)(Columns.Justificacao)
		End Get
		Set
			SetColumnValue(Columns.Justificacao, Value)
		End Set
	End Property

	
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn As DateTime 
		Get
			Dim ret As DateTime
			Dim prop As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
			If Not prop.HasValue Then
				' A null date comes back as 1 Jan 1900, the same filler value that
				' CreatedOnHasValue = True writes. Check CreatedOnHasValue rather than comparing
				' against that date.
				ret = New DateTime(1900,1,1)
			Else
				ret = prop.Value
			End If
			Return ret
		End Get
		Set
			SetColumnValue(Columns.CreatedOn, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property [CreatedOnHasValue] As Boolean 
		Get
			Return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			Else
				' Same rule as the integer HasValue setters, with 1 Jan 1900 as the value filled
				' in when the column is null.
				If value AndAlso GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
				End If
			End If
		End Set
	End Property
	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy As String 
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set
			SetColumnValue(Columns.CreatedBy, Value)
		End Set
	End Property

	
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn As DateTime 
		Get
			Dim ret As DateTime
			Dim prop As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
			' Uses the same null-to-1900 mapping as CreatedOn, so a missing modification date is
			' indistinguishable from a stored 1 Jan 1900 without ModifiedOnHasValue.
			If Not prop.HasValue Then
				ret = New DateTime(1900,1,1)
			Else
				ret = prop.Value
			End If
			Return ret
		End Get
		Set
			SetColumnValue(Columns.ModifiedOn, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property [ModifiedOnHasValue] As Boolean 
		Get
			Return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			Else
				' Fills 1 Jan 1900 only when the column is currently null; an existing date is
				' kept.
				If value AndAlso GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
				End If
			End If
		End Set
	End Property
	<XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy As String 
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set
			SetColumnValue(Columns.ModifiedBy, Value)
		End Set
	End Property

	
	<XmlAttribute("DeletedOn")> _
	Public Property DeletedOn As DateTime 
		Get
			Dim ret As DateTime
			Dim prop As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
			' Uses the same null-to-1900 mapping, so check DeletedOnHasValue to know whether a
			' deletion date was actually stored.
			If Not prop.HasValue Then
				ret = New DateTime(1900,1,1)
			Else
				ret = prop.Value
			End If
			Return ret
		End Get
		Set
			SetColumnValue(Columns.DeletedOn, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property [DeletedOnHasValue] As Boolean 
		Get
			Return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.DeletedOn, Nothing)
			Else
				If value AndAlso GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900,1,1))
				End If
			End If
		End Set
	End Property
	<XmlAttribute("DeletedBy")> _
	Public Property DeletedBy As String 
		Get
			Return GetColumnValue(Of String)(Columns.DeletedBy)
		End Get
		Set
			SetColumnValue(Columns.DeletedBy, Value)
		End Set
	End Property

	
	<XmlAttribute("Fk_ExpMunicJustifPosterior")> _
	Public Property Fk_ExpMunicJustifPosterior As Integer 
		Get
			Dim prop As System.Nullable(Of Int32) = GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_ExpMunicJustifPosterior)
			' Null reads as 0, the same pattern as Fk_FaltaFuncionario.
			If Not prop.HasValue Then
				Return 0
			Else
				Return prop.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.Fk_ExpMunicJustifPosterior, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property [Fk_ExpMunicJustifPosteriorHasValue] As Boolean 
		Get
			Return Not GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_ExpMunicJustifPosterior) Is Nothing
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.Fk_ExpMunicJustifPosterior, Nothing)
			Else
				' Writes 0 only when the column is null; an existing value is kept.
				If value AndAlso GetColumnValue(Of System.Nullable(Of Int32))(Columns.Fk_ExpMunicJustifPosterior) Is Nothing Then
					SetColumnValue(Columns.Fk_ExpMunicJustifPosterior, 0)
				End If
			End If
		End Set
	End Property
	<XmlAttribute("JustificacaoAceite")> _
	Public Property JustificacaoAceite As Boolean 
		Get
			Dim prop As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.JustificacaoAceite)
			If Not prop.HasValue Then
				Return False
			Else
				Return prop.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.JustificacaoAceite, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property [JustificacaoAceiteHasValue] As Boolean 
		Get
			Return Not GetColumnValue(Of System.Nullable(Of Boolean))(Columns.JustificacaoAceite) Is Nothing
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.JustificacaoAceite, Nothing)
			Else
				' Writes False only when the column is null, so an existing True is kept.
				If value AndAlso GetColumnValue(Of System.Nullable(Of Boolean))(Columns.JustificacaoAceite) Is Nothing Then
					SetColumnValue(Columns.JustificacaoAceite, False)
				End If
			End If
		End Set
	End Property

	
	<XmlAttribute("GrupoComunicacao")> _
	Public Property GrupoComunicacao As Integer 
		Get
			Dim prop As System.Nullable(Of Int32) = GetColumnValue(Of System.Nullable(Of Int32))(Columns.GrupoComunicacao)
			' Null reads as 0, so use GrupoComunicacaoHasValue to tell a null from a stored 0.
			If Not prop.HasValue Then
				Return 0
			Else
				Return prop.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.GrupoComunicacao, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property [GrupoComunicacaoHasValue] As Boolean 
		Get
			Return Not GetColumnValue(Of System.Nullable(Of Int32))(Columns.GrupoComunicacao) Is Nothing
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.GrupoComunicacao, Nothing)
			Else
				If value AndAlso GetColumnValue(Of System.Nullable(Of Int32))(Columns.GrupoComunicacao) Is Nothing Then
					SetColumnValue(Columns.GrupoComunicacao, 0)
				End If
			End If
		End Set
	End Property
	<XmlAttribute("DataJustificacaoAceite")> _
	Public Property DataJustificacaoAceite As DateTime 
		Get
			Dim ret As DateTime
			Dim prop As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataJustificacaoAceite)
			' A null acceptance date reads as 1 Jan 1900, the same as the other date columns.
			If Not prop.HasValue Then
				ret = New DateTime(1900,1,1)
			Else
				ret = prop.Value
			End If
			Return ret
		End Get
		Set
			SetColumnValue(Columns.DataJustificacaoAceite, Value)
		End Set
	End Property
	
	<XmlIgnore()> _
	Public Property [DataJustificacaoAceiteHasValue] As Boolean 
		Get
			Return Not GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DataJustificacaoAceite) Is Nothing
		End Get
		Set
			If Value = False Then
				SetColumnValue(Columns.DataJustificacaoAceite, Nothing)
			End If
		End Set
	End Property

#End Region
	
	
	
#Region "ForeignKey Properties"
	
#End Region
	
	
#Region "Objet Query Functions"
	
	
#End Region
	
	
#Region "Inserts & Updates"
	
	''' <summary>
	''' Builds a new record from the arguments and saves it as an insert. All the integer, Boolean
	''' and date arguments are value types, so those columns are always written with a value and
	''' never null. DataJustificacaoAceite is not among the parameters and is not set here.
	''' </summary>
	Public Shared Sub Insert(varFk_FaltaFuncionario As Integer ,varJustificacao As String ,varCreatedOn As DateTime ,varCreatedBy As String ,varModifiedOn As DateTime ,varModifiedBy As String ,varDeletedOn As DateTime ,varDeletedBy As String ,varFk_ExpMunicJustifPosterior As Integer ,varJustificacaoAceite As Boolean ,varGrupoComunicacao As Integer )
		Dim item As JustificacaoFalta = New JustificacaoFalta()
		
		item.Fk_FaltaFuncionario = varFk_FaltaFuncionario
			
		item.Justificacao = varJustificacao
			
		item.CreatedOn = varCreatedOn
			
		item.CreatedBy = varCreatedBy
			
		item.ModifiedOn = varModifiedOn
			
		item.ModifiedBy = varModifiedBy
			
		item.DeletedOn = varDeletedOn
			
		item.DeletedBy = varDeletedBy
			
		item.Fk_ExpMunicJustifPosterior = varFk_ExpMunicJustifPosterior
			
		item.JustificacaoAceite = varJustificacaoAceite
			
		item.GrupoComunicacao = varGrupoComunicacao
			
	' The save records the acting user: the web request's user when an HTTP context exists,
	' otherwise the current thread's principal.
	If System.Web.HttpContext.Current IsNot Nothing Then
		item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	Else
		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	End If
	End Sub
	
	''' <summary>
	''' Writes every listed column of the row identified by varPk_JustificacaoFalta without reading
	''' it first. Each column passed is overwritten; for example, passing 0 for varGrupoComunicacao
	''' stores 0 rather than keeping the old value.
	''' </summary>
	Public Shared Sub Update(varPk_JustificacaoFalta As Int32 ,varFk_FaltaFuncionario As Integer ,varJustificacao As String ,varCreatedOn As DateTime ,varCreatedBy As String ,varModifiedOn As DateTime ,varModifiedBy As String ,varDeletedOn As DateTime ,varDeletedBy As String ,varFk_ExpMunicJustifPosterior As Integer ,varJustificacaoAceite As Boolean ,varGrupoComunicacao As Integer )
		Dim item As JustificacaoFalta = New JustificacaoFalta()
		
			item.Pk_JustificacaoFalta = varPk_JustificacaoFalta
				
			item.Fk_FaltaFuncionario = varFk_FaltaFuncionario
				
			item.Justificacao = varJustificacao
				
			item.CreatedOn = varCreatedOn
				
			item.CreatedBy = varCreatedBy
				
			item.ModifiedOn = varModifiedOn
				
			item.ModifiedBy = varModifiedBy
				
			item.DeletedOn = varDeletedOn
				
			item.DeletedBy = varDeletedBy
				
			item.Fk_ExpMunicJustifPosterior = varFk_ExpMunicJustifPosterior
				
			item.JustificacaoAceite = varJustificacaoAceite
				
			item.GrupoComunicacao = varGrupoComunicacao
				
		' Marking the instance as not new makes Save treat it as an existing row keyed on the
		' primary key, instead of inserting it.
		item.IsNew = False
	
	' The same user selection as in Insert: the HTTP user when a web context exists, otherwise the
	' thread principal.
	If System.Web.HttpContext.Current IsNot Nothing Then
		item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	Else
		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	End If
	End Sub
	
#End Region
	
	
	
#Region "Table Fields"
	
	
	''' <summary>
	''' Lookup by index. The positions match the order in which GetTableSchema adds columns, so
	''' adding or reordering columns there means renumbering these accessors.
	''' </summary>
	Public Shared ReadOnly Property Pk_JustificacaoFaltaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property Fk_FaltaFuncionarioColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property JustificacaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(3)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(4)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(5)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(6)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(7)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(8)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property Fk_ExpMunicJustifPosteriorColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(9)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property JustificacaoAceiteColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(10)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property GrupoComunicacaoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(11)
		End Get
	End Property
	
	
	Public Shared ReadOnly Property DataJustificacaoAceiteColumn() As TableSchema.TableColumn
		Get
			' The last column, at index 12; the schema holds 13 columns in total.
			Return Schema.Columns(12)
		End Get
	End Property
	
#End Region
	
End Class
End Namespace
