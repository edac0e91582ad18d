' Maps one database table into a SubSonic ActiveRecord class. The class builds a shared column
' schema once and registers it with the named data provider. Typed properties read and write the
' record's column values, and static Insert and Update helpers save a whole row in one call. Every
' constructor first makes sure the schema exists, then either marks the record new or loads it by
' key or by column value. Nullable columns appear as plain values with fallback defaults, and
' companion HasValue flags report or set database null. The typed column accessors depend on the
' order in which columns are added to the schema.
Option Explicit On 
Option Strict Off

Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL

	''' <summary>
	''' This is an ActiveRecord class which wraps the PessoalEstagio table.
	''' </summary>
	<Serializable()> _
	Public Class PessoalEstagio
		Inherits ActiveRecord(Of PessoalEstagio)
#Region "Constructors"
		''' <summary>
		''' Builds a blank record. The schema is loaded first so that the column definitions exist
		''' before defaults are applied. The record is then marked new, so a later Save inserts a
		''' row.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Unlike the parameterless constructor, this one never calls InitSetDefaults. When
		''' useDatabaseDefaults is True it calls ForceDefaults instead; when it is False the record
		''' is marked new with no defaults applied at all.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub


		''' <summary>
		''' Thin wrapper over the base SetDefaults, shared by the parameterless, key and
		''' column-value constructors.
		''' </summary>
		Private Sub InitSetDefaults()
		    SetDefaults()
		End Sub

		''' <summary>
		''' Defaults are applied before LoadByKey, so the load runs against a record that already
		''' holds default values.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads by any column name and value through LoadByParam, for example Columns.Entidade
		''' with a text value. It follows the same order as the key constructor.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

#End Region

#Region "Schema and Query Accessor"

		''' <summary>
		''' Called at the start of every constructor and from Schema. Calls after the first are
		''' cheap because GetTableSchema checks IsSchemaInitialized before building anything.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		''' <summary>
		''' Builds the schema on demand while BaseSchema is still Nothing. This lets shared callers
		''' such as CreateQuery and the typed column properties work before any instance has been
		''' constructed.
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
		''' Builds the table definition once. The IsSchemaInitialized guard keeps repeated calls
		''' from creating and registering a second copy.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As New TableSchema.Table("PessoalEstagio", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns

				Dim colvarPkPessoalEstagio As New TableSchema.TableColumn(schemaTable)
				' Auto-increment integer key, so the database assigns it on insert. The order of
				' the Add calls fixes each column's position used by the typed column properties;
				' this one is index 0.
				colvarPkPessoalEstagio.ColumnName = "PK_PessoalEstagio"
				colvarPkPessoalEstagio.DataType = DbType.Int32
				colvarPkPessoalEstagio.MaxLength = 0
				colvarPkPessoalEstagio.AutoIncrement = True
				colvarPkPessoalEstagio.IsNullable = False
				colvarPkPessoalEstagio.IsPrimaryKey = True
				colvarPkPessoalEstagio.IsForeignKey = False
				colvarPkPessoalEstagio.IsReadOnly = False
				schemaTable.Columns.Add(colvarPkPessoalEstagio)

				' Index 1. Because it is a nullable integer, the TipoEstagio property maps null to
				' 0.
				Dim colvarTipoEstagio As New TableSchema.TableColumn(schemaTable)
				colvarTipoEstagio.ColumnName = "TipoEstagio"
				colvarTipoEstagio.DataType = DbType.Int32
				colvarTipoEstagio.MaxLength = 0
				colvarTipoEstagio.AutoIncrement = False
				colvarTipoEstagio.IsNullable = True
				colvarTipoEstagio.IsPrimaryKey = False
				colvarTipoEstagio.IsForeignKey = False
				colvarTipoEstagio.IsReadOnly = False
				schemaTable.Columns.Add(colvarTipoEstagio)

				' AnsiString with MaxLength 255 describes non-Unicode text of up to 255
				' characters; index 2, with Classificacao at 3 and Entidade at 5 declared the same
				' way.
				Dim colvarDesignacao As New TableSchema.TableColumn(schemaTable)
				colvarDesignacao.ColumnName = "Designacao"
				colvarDesignacao.DataType = DbType.AnsiString
				colvarDesignacao.MaxLength = 255
				colvarDesignacao.AutoIncrement = False
				colvarDesignacao.IsNullable = True
				colvarDesignacao.IsPrimaryKey = False
				colvarDesignacao.IsForeignKey = False
				colvarDesignacao.IsReadOnly = False
				schemaTable.Columns.Add(colvarDesignacao)

				Dim colvarClassificacao As New TableSchema.TableColumn(schemaTable)
				colvarClassificacao.ColumnName = "Classificacao"
				colvarClassificacao.DataType = DbType.AnsiString
				colvarClassificacao.MaxLength = 255
				colvarClassificacao.AutoIncrement = False
				colvarClassificacao.IsNullable = True
				colvarClassificacao.IsPrimaryKey = False
				colvarClassificacao.IsForeignKey = False
				colvarClassificacao.IsReadOnly = False
				schemaTable.Columns.Add(colvarClassificacao)

				' Nullable DateTime, index 4. The DataConclusao property returns 1/1/1900 when
				' this column is null.
				Dim colvarDataConclusao As New TableSchema.TableColumn(schemaTable)
				colvarDataConclusao.ColumnName = "DataConclusao"
				colvarDataConclusao.DataType = DbType.DateTime
				colvarDataConclusao.MaxLength = 0
				colvarDataConclusao.AutoIncrement = False
				colvarDataConclusao.IsNullable = True
				colvarDataConclusao.IsPrimaryKey = False
				colvarDataConclusao.IsForeignKey = False
				colvarDataConclusao.IsReadOnly = False
				schemaTable.Columns.Add(colvarDataConclusao)

				Dim colvarEntidade As New TableSchema.TableColumn(schemaTable)
				colvarEntidade.ColumnName = "Entidade"
				colvarEntidade.DataType = DbType.AnsiString
				colvarEntidade.MaxLength = 255
				colvarEntidade.AutoIncrement = False
				colvarEntidade.IsNullable = True
				colvarEntidade.IsPrimaryKey = False
				colvarEntidade.IsForeignKey = False
				colvarEntidade.IsReadOnly = False
				schemaTable.Columns.Add(colvarEntidade)

				Dim colvarDataDR As New TableSchema.TableColumn(schemaTable)
				colvarDataDR.ColumnName = "DataDR"
				colvarDataDR.DataType = DbType.DateTime
				colvarDataDR.MaxLength = 0
				colvarDataDR.AutoIncrement = False
				colvarDataDR.IsNullable = True
				colvarDataDR.IsPrimaryKey = False
				colvarDataDR.IsForeignKey = False
				colvarDataDR.IsReadOnly = False
				schemaTable.Columns.Add(colvarDataDR)

				' Integer column declared with IsForeignKey False, so the schema itself records no
				' relation for it; index 7.
				Dim colvarFkPessoal As New TableSchema.TableColumn(schemaTable)
				colvarFkPessoal.ColumnName = "FK_Pessoal"
				colvarFkPessoal.DataType = DbType.Int32
				colvarFkPessoal.MaxLength = 0
				colvarFkPessoal.AutoIncrement = False
				colvarFkPessoal.IsNullable = True
				colvarFkPessoal.IsPrimaryKey = False
				colvarFkPessoal.IsForeignKey = False
				colvarFkPessoal.IsReadOnly = False
				schemaTable.Columns.Add(colvarFkPessoal)

				' The four trailing columns, indexes 8 to 11, hold creation and modification times
				' and user names. CreatedBy and ModifiedBy allow 100 characters.
				Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedOn)

				Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 100
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedBy)

				Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedOn)

				Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 100
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedBy)

				' Stored before registration so that Schema and the typed column accessors return
				' this table. AddSchema lets the provider resolve the table by name for later
				' queries.
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("PessoalEstagio", schemaTable)
			End If
		End Sub

		''' <summary>
		''' Returns a query bound to this table's schema, building the schema first through the
		''' Schema property if needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
		  Return New Query(Schema)
		End Function

		''' <summary>
		''' Column name constants used by the typed properties, and available to callers for
		''' LoadByParam or queries. Each value must match the ColumnName string in GetTableSchema
		''' exactly.
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' A Visual Basic structure needs at least one instance field or event to compile, and
			''' every other member here is Shared.
			''' </summary>
			Dim x As Integer
			Public Shared Pk_PessoalEstagio As String = "PK_PessoalEstagio"
			Public Shared TipoEstagio As String = "TipoEstagio"
			Public Shared Designacao As String = "Designacao"
			Public Shared Classificacao As String = "Classificacao"
			Public Shared DataConclusao As String = "DataConclusao"
			Public Shared Entidade As String = "Entidade"
			Public Shared DataDR As String = "DataDR"
			Public Shared Fk_Pessoal As String = "FK_Pessoal"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"

		End Structure

#End Region

#Region "Properties"
		''' <summary>
		''' The key is read directly as Integer, with no null mapping. Setting it is how Update
		''' identifies the row to change.
		''' </summary>
		<XmlAttribute("Pk_PessoalEstagio")> _
		Public Property Pk_PessoalEstagio() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_PessoalEstagio)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_PessoalEstagio, value)
			End Set
		End Property

		<XmlAttribute("TipoEstagio")> _
		Public Property TipoEstagio() As Integer
			Get
				' Reads the column as a nullable integer and maps database null to 0. A caller
				' cannot tell null from a stored 0 without checking TipoEstagioHasValue.
				Dim varTipoEstagio As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoEstagio)
				If varTipoEstagio Is Nothing Then
					Return 0
				Else
					Return varTipoEstagio.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.TipoEstagio, value)
			End Set
		End Property

		''' <summary>
		''' Excluded from XML, so only the value attribute is serialized.
		''' </summary>
		<XmlIgnore()> _
		Public Property TipoEstagioHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.TipoEstagio) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				' Setting False writes null. Setting True writes 0 only when the column is
				' currently null and leaves an existing value as it is. For example, a stored 5
				' stays 5 after TipoEstagioHasValue = True, while a null becomes 0.
				Dim hasValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoEstagio)
				If (Not value) Then
					SetColumnValue(Columns.TipoEstagio, Nothing)
				ElseIf (value = True) And (Not hasValue.HasValue) Then
					SetColumnValue(Columns.TipoEstagio, 0)
				End If
			End Set
		End Property

		<XmlAttribute("Designacao")> _
		Public Property Designacao() As String
			Get
				' Text columns pass null straight through, so this may return Nothing.
				Return GetColumnValue(Of String)(Columns.Designacao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Designacao, value)
			End Set
		End Property

		<XmlAttribute("Classificacao")> _
		Public Property Classificacao() As String
			Get
				Return GetColumnValue(Of String)(Columns.Classificacao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Classificacao, value)
			End Set
		End Property

		<XmlAttribute("DataConclusao")> _
		Public Property DataConclusao() As DateTime
			Get
				' Maps database null to 1/1/1900. A stored 1/1/1900 reads the same way, so check
				' DataConclusaoHasValue to tell the two apart.
				Dim varDataConclusao As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConclusao)
				If varDataConclusao Is Nothing Then
					Return #1/1/1900#
				Else
					Return varDataConclusao.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DataConclusao, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DataConclusaoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConclusao) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				' Same rule as TipoEstagioHasValue: False clears the column to null, and True
				' fills an empty column with 1/1/1900 while leaving an existing date untouched.
				Dim hasValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataConclusao)
				If (Not value) Then
					SetColumnValue(Columns.DataConclusao, Nothing)
				ElseIf (value = True) And (Not hasValue.HasValue) Then
					SetColumnValue(Columns.DataConclusao, #1/1/1900#)
				End If
			End Set
		End Property

		<XmlAttribute("Entidade")> _
		Public Property Entidade() As String
			Get
				Return GetColumnValue(Of String)(Columns.Entidade)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Entidade, value)
			End Set
		End Property

		<XmlAttribute("DataDR")> _
		Public Property DataDR() As DateTime
			Get
				' Same null-to-1/1/1900 mapping as DataConclusao.
				Dim varDataDR As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDR)
				If varDataDR Is Nothing Then
					Return #1/1/1900#
				Else
					Return varDataDR.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DataDR, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DataDRHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDR) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim hasValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataDR)
				If (Not value) Then
					SetColumnValue(Columns.DataDR, Nothing)
				ElseIf (value = True) And (Not hasValue.HasValue) Then
					SetColumnValue(Columns.DataDR, #1/1/1900#)
				End If
			End Set
		End Property

		<XmlAttribute("Fk_Pessoal")> _
		Public Property Fk_Pessoal() As Integer
			Get
				' Null becomes 0, so a row with no stored value here reads as 0.
				Dim varFk_Pessoal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
				If varFk_Pessoal Is Nothing Then
					Return 0
				Else
					Return varFk_Pessoal.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Pessoal, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_PessoalHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				' True writes 0 only when the column is null; an existing value is kept.
				Dim hasValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
				If (Not value) Then
					SetColumnValue(Columns.Fk_Pessoal, Nothing)
				ElseIf (value = True) And (Not hasValue.HasValue) Then
					SetColumnValue(Columns.Fk_Pessoal, 0)
				End If
			End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' CreatedOn and ModifiedOn use the same 1/1/1900 fallback as the other date
				' columns.
				Dim varCreatedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If varCreatedOn Is Nothing Then
					Return #1/1/1900#
				Else
					Return varCreatedOn.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim hasValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If (Not value) Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf (value = True) And (Not hasValue.HasValue) Then
					SetColumnValue(Columns.CreatedOn, #1/1/1900#)
				End If
			End Set
		End Property

		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim varModifiedOn As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If varModifiedOn Is Nothing Then
					Return #1/1/1900#
				Else
					Return varModifiedOn.Value
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim hasValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If (Not value) Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf (value = True) And (Not hasValue.HasValue) Then
					SetColumnValue(Columns.ModifiedOn, #1/1/1900#)
				End If
			End Set
		End Property

		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property

#End Region

#Region "Methods"


		''' <summary>
		''' Creates and saves a new row in one call, with no key argument because the key column is
		''' auto-increment. Every argument goes through a typed setter that stores the value as
		''' given and never null. Passing 0 or a 1/1/1900 date therefore writes those values rather
		''' than database null.
		''' </summary>
		Public Shared Sub Insert(ByVal varTipoEstagio As Integer, ByVal varDesignacao As String, ByVal varClassificacao As String, ByVal varDataConclusao As DateTime, ByVal varEntidade As String, ByVal varDataDR As DateTime, ByVal varFk_Pessoal As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			Dim item As New PessoalEstagio()

			item.TipoEstagio = varTipoEstagio
			
			item.Designacao = varDesignacao
			
			item.Classificacao = varClassificacao
			
			item.DataConclusao = varDataConclusao
			
			item.Entidade = varEntidade
			
			item.DataDR = varDataDR
			
			item.Fk_Pessoal = varFk_Pessoal
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			' Save receives the current user name. Inside an ASP.NET request this is the request's
			' user; otherwise it is the name from the thread's principal.
			If System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			Else
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			End If
		End Sub

		''' <summary>
		''' Overwrites an existing row identified by varPk_PessoalEstagio without loading it first.
		''' Every column is assigned from the arguments, so callers must pass the current values of
		''' any fields they do not mean to change.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_PessoalEstagio As Integer, ByVal varTipoEstagio As Integer, ByVal varDesignacao As String, ByVal varClassificacao As String, ByVal varDataConclusao As DateTime, ByVal varEntidade As String, ByVal varDataDR As DateTime, ByVal varFk_Pessoal As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			Dim item As New PessoalEstagio()

			item.Pk_PessoalEstagio = varPk_PessoalEstagio
			
			item.TipoEstagio = varTipoEstagio
			
			item.Designacao = varDesignacao
			
			item.Classificacao = varClassificacao
			
			item.DataConclusao = varDataConclusao
			
			item.Entidade = varEntidade
			
			item.DataDR = varDataDR
			
			item.Fk_Pessoal = varFk_Pessoal
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			' The constructor marked the record new; clearing IsNew makes Save update the row with
			' the given key instead of inserting one. This must happen before Save.
			item.IsNew = False
			If System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			Else
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			End If
		End Sub
#End Region

#Region "Typed Columns"

		Public Shared ReadOnly Property Pk_PessoalEstagioColumn() As TableSchema.TableColumn
			Get
				' Each typed column accessor returns the schema column by position, so these
				' indexes depend on the Add order in GetTableSchema. Inserting a column there
				' shifts every later index.
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property TipoEstagioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property ClassificacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property DataConclusaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property

		Public Shared ReadOnly Property EntidadeColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property

		Public Shared ReadOnly Property DataDRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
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
				' Index 11 is the last of the twelve columns added.
				Return Schema.Columns(11)
			End Get
		End Property
#End Region

	End Class

End Namespace
