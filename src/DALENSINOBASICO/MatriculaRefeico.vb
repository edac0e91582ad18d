'Generated with My Generation

'***********************************************************************************************************************************
'S️C️H️E️M️A de Alterações
'Versão  Roteiro     Solução     Data        Alteração
'2.0.0   MN.XXXV/24  152          01/06/2024  Criação das constantes para facilitar a criação de queries.
'***********************************************************************************************************************************

#Region "Using directives"
Imports System
Imports SubSonic
Imports System.Data
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Web

Imports System.Xml.Serialization
#End Region

Namespace LorroTix.DALENSINOBASICO
	''' <summary>
	''' Strongly-typed collection for the MatriculaRefeico class.
	''' </summary>
	<Serializable()> _
	Public Class MatriculaRefeico
    Inherits ActiveRecord(Of MatriculaRefeico)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates a new <see cref="MatriculaRefeico"/> instance.
		''' </summary>
    Public Sub New()
      ' Builds or reuses the shared table schema first, because the column getters and setters and
      ' SetDefaults work against it. Then it applies the defaults and calls MarkNew, so a later
      ' Save inserts a new row instead of updating one.
      SetSQLProps()
      InitSetDefaults()
      MarkNew()
    End Sub
		
    ''' <summary>
    ''' When useDatabaseDefaults is True, ForceDefaults is used instead of SetDefaults. When it is
    ''' False, neither runs, so the columns start with no defaults at all. Both paths end in
    ''' MarkNew, so Save treats the record as new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
      SetSQLProps()
      If useDatabaseDefaults Then
        ForceDefaults()
      End If
      MarkNew()
    End Sub
		
 
    ''' <summary>
    ''' Thin private wrapper around the inherited SetDefaults, shared by the parameterless, key and
    ''' column constructors.
    ''' </summary>
    Private Sub InitSetDefaults()
   SetDefaults()
    End Sub
		
        
		''' <summary>
		''' Initializes a new instance for the MatriculaRefeico class.
		''' </summary>
		''' <param name="keyID">The key ID.</param>
    Public Sub New(ByVal keyID As Object)
      ' Builds the schema and applies defaults, then loads the row whose primary key equals keyID.
      ' Unlike the other constructors it does not call MarkNew, so the record's new or loaded
      ' state is left to LoadByKey.
      SetSQLProps()
      InitSetDefaults()
      LoadByKey(keyID)
    End Sub
		
		''' <summary>
		''' Initializes a new instance for the MatriculaRefeico class.
		''' </summary>
		''' <param name="columnName">Name of the column.</param>
		''' <param name="columnValue">The value on which the filter is based.</param>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
      ' Loads by an arbitrary column filter. Pass a name from the Columns structure, for example
      ' Columns.Fk_Matricula, so that it matches a ColumnName registered in GetTableSchema.
      SetSQLProps()
      InitSetDefaults()
      LoadByParam(columnName,columnValue)
    End Sub
		
		''' <summary>
		''' Shared entry point that every constructor calls first and that Schema falls back to. It
		''' only delegates to GetTableSchema, whose IsSchemaInitialized guard keeps repeated calls
		''' from rebuilding the table.
		''' </summary>
		Protected Shared Sub SetSQLProps()
GetTableSchema()
		End Sub
		
        #End Region
		
		#Region "Schema Access"
		
		''' <summary>
		''' Return the schema for this Model Object
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
			' Lazy initialisation: the first access from a static context, such as CreateQuery or
			' a typed column property, builds the schema even if no instance has been constructed
			' yet.
			If BaseSchema Is Nothing Then
				SetSQLProps
			End If
			Return BaseSchema
			End Get
		End Property
		
		
		''' <summary>
		''' Describes the M_MatriculaRefeicoes table in code through the
		''' SubSonicProviderEnsinoBasico provider. It stores the result in BaseSchema and registers
		''' it with that provider, so queries can later resolve the table by name.
		''' </summary>
		Private Shared Sub GetTableSchema()
			
			' The schema is built once and reused by every instance, because BaseSchema is shared.
			If(Not IsSchemaInitialized)Then
				
				'Build the Schema for this table in code
				Dim tblSchema As New TableSchema.Table("M_MatriculaRefeicoes",TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
        ' The order of the Add calls below fixes each column's index in Columns. The typed column
        ' properties at the end of the class read Schema.Columns(0) to Schema.Columns(17) by that
        ' index, so inserting or reordering an Add shifts every later index.
        tblSchema.Columns = New TableSchema.TableColumnCollection()
				tblSchema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkMatriculaRefeicoes As New TableSchema.TableColumn(tblSchema)
				' Identity primary key: AutoIncrement is True and it is not nullable. Insert never
				' assigns it and leaves its value to the database. Update must supply it to target
				' an existing row.
				colvarPkMatriculaRefeicoes.ColumnName = "PK_MatriculaRefeicoes"
				colvarPkMatriculaRefeicoes.DataType = DbType.Int32
				colvarPkMatriculaRefeicoes.MaxLength = 0
				colvarPkMatriculaRefeicoes.AutoIncrement = True
				colvarPkMatriculaRefeicoes.IsNullable = False
				colvarPkMatriculaRefeicoes.IsPrimaryKey = True
				colvarPkMatriculaRefeicoes.IsForeignKey = False
				colvarPkMatriculaRefeicoes.IsReadOnly = False
				
        tblSchema.Columns.Add(colvarPkMatriculaRefeicoes)
				
				Dim colvarFkMatricula As New TableSchema.TableColumn(tblSchema)
				' Nullable Int32 with IsForeignKey False, so the schema itself declares no
				' relation to another table for this column.
				colvarFkMatricula.ColumnName = "FK_Matricula"
				colvarFkMatricula.DataType = DbType.Int32
				colvarFkMatricula.MaxLength = 0
				colvarFkMatricula.AutoIncrement = False
				colvarFkMatricula.IsNullable = True
				colvarFkMatricula.IsPrimaryKey = False
				colvarFkMatricula.IsForeignKey = False
				colvarFkMatricula.IsReadOnly = False
				
        tblSchema.Columns.Add(colvarFkMatricula)
				
				Dim colvarRefeicaoSegunda As New TableSchema.TableColumn(tblSchema)
				' First of five nullable Int32 meal columns, Segunda through Sexta. They are
				' identical apart from ColumnName, and each one is exposed as an Integer property
				' plus a HasValue companion.
				colvarRefeicaoSegunda.ColumnName = "RefeicaoSegunda"
				colvarRefeicaoSegunda.DataType = DbType.Int32
				colvarRefeicaoSegunda.MaxLength = 0
				colvarRefeicaoSegunda.AutoIncrement = False
				colvarRefeicaoSegunda.IsNullable = True
				colvarRefeicaoSegunda.IsPrimaryKey = False
				colvarRefeicaoSegunda.IsForeignKey = False
				colvarRefeicaoSegunda.IsReadOnly = False
				
        tblSchema.Columns.Add(colvarRefeicaoSegunda)
				
				Dim colvarRefeicaoTerca As New TableSchema.TableColumn(tblSchema)
				colvarRefeicaoTerca.ColumnName = "RefeicaoTerca"
				colvarRefeicaoTerca.DataType = DbType.Int32
				colvarRefeicaoTerca.MaxLength = 0
				colvarRefeicaoTerca.AutoIncrement = False
				colvarRefeicaoTerca.IsNullable = True
				colvarRefeicaoTerca.IsPrimaryKey = False
				colvarRefeicaoTerca.IsForeignKey = False
				colvarRefeicaoTerca.IsReadOnly = False
				
        tblSchema.Columns.Add(colvarRefeicaoTerca)
				
				Dim colvarRefeicaoQuarta As New TableSchema.TableColumn(tblSchema)
				colvarRefeicaoQuarta.ColumnName = "RefeicaoQuarta"
				colvarRefeicaoQuarta.DataType = DbType.Int32
				colvarRefeicaoQuarta.MaxLength = 0
				colvarRefeicaoQuarta.AutoIncrement = False
				colvarRefeicaoQuarta.IsNullable = True
				colvarRefeicaoQuarta.IsPrimaryKey = False
				colvarRefeicaoQuarta.IsForeignKey = False
				colvarRefeicaoQuarta.IsReadOnly = False
				
        tblSchema.Columns.Add(colvarRefeicaoQuarta)
				
				Dim colvarRefeicaoQuinta As New TableSchema.TableColumn(tblSchema)
				colvarRefeicaoQuinta.ColumnName = "RefeicaoQuinta"
				colvarRefeicaoQuinta.DataType = DbType.Int32
				colvarRefeicaoQuinta.MaxLength = 0
				colvarRefeicaoQuinta.AutoIncrement = False
				colvarRefeicaoQuinta.IsNullable = True
				colvarRefeicaoQuinta.IsPrimaryKey = False
				colvarRefeicaoQuinta.IsForeignKey = False
				colvarRefeicaoQuinta.IsReadOnly = False
				
        tblSchema.Columns.Add(colvarRefeicaoQuinta)
				
				Dim colvarRefeicaoSexta As New TableSchema.TableColumn(tblSchema)
				colvarRefeicaoSexta.ColumnName = "RefeicaoSexta"
				colvarRefeicaoSexta.DataType = DbType.Int32
				colvarRefeicaoSexta.MaxLength = 0
				colvarRefeicaoSexta.AutoIncrement = False
				colvarRefeicaoSexta.IsNullable = True
				colvarRefeicaoSexta.IsPrimaryKey = False
				colvarRefeicaoSexta.IsForeignKey = False
				colvarRefeicaoSexta.IsReadOnly = False
				
        tblSchema.Columns.Add(colvarRefeicaoSexta)
				
				Dim colvarCreatedOn As New TableSchema.TableColumn(tblSchema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				' Start of six audit columns: three nullable DateTime columns (CreatedOn,
				' ModifiedOn, DeletedOn) alternating with three AnsiString user-name columns.
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				
        tblSchema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As New TableSchema.TableColumn(tblSchema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				' AnsiString with MaxLength 255 maps to a non-Unicode string column of up to 255
				' characters. The same settings apply to ModifiedBy and DeletedBy.
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 255
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				
        tblSchema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As New TableSchema.TableColumn(tblSchema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				
        tblSchema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As New TableSchema.TableColumn(tblSchema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 255
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				
        tblSchema.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As New TableSchema.TableColumn(tblSchema)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				
        tblSchema.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As New TableSchema.TableColumn(tblSchema)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 255
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				
        tblSchema.Columns.Add(colvarDeletedBy)
				
				Dim colvarLancheSegunda As New TableSchema.TableColumn(tblSchema)
				' First of five nullable Int32 snack columns, Segunda through Sexta. They are
				' added after the audit columns, which is why their typed column indexes run from
				' 13 to 17.
				colvarLancheSegunda.ColumnName = "LancheSegunda"
				colvarLancheSegunda.DataType = DbType.Int32
				colvarLancheSegunda.MaxLength = 0
				colvarLancheSegunda.AutoIncrement = False
				colvarLancheSegunda.IsNullable = True
				colvarLancheSegunda.IsPrimaryKey = False
				colvarLancheSegunda.IsForeignKey = False
				colvarLancheSegunda.IsReadOnly = False
				
        tblSchema.Columns.Add(colvarLancheSegunda)
				
				Dim colvarLancheTerca As New TableSchema.TableColumn(tblSchema)
				colvarLancheTerca.ColumnName = "LancheTerca"
				colvarLancheTerca.DataType = DbType.Int32
				colvarLancheTerca.MaxLength = 0
				colvarLancheTerca.AutoIncrement = False
				colvarLancheTerca.IsNullable = True
				colvarLancheTerca.IsPrimaryKey = False
				colvarLancheTerca.IsForeignKey = False
				colvarLancheTerca.IsReadOnly = False
				
        tblSchema.Columns.Add(colvarLancheTerca)
				
				Dim colvarLancheQuarta As New TableSchema.TableColumn(tblSchema)
				colvarLancheQuarta.ColumnName = "LancheQuarta"
				colvarLancheQuarta.DataType = DbType.Int32
				colvarLancheQuarta.MaxLength = 0
				colvarLancheQuarta.AutoIncrement = False
				colvarLancheQuarta.IsNullable = True
				colvarLancheQuarta.IsPrimaryKey = False
				colvarLancheQuarta.IsForeignKey = False
				colvarLancheQuarta.IsReadOnly = False
				
        tblSchema.Columns.Add(colvarLancheQuarta)
				
				Dim colvarLancheQuinta As New TableSchema.TableColumn(tblSchema)
				colvarLancheQuinta.ColumnName = "LancheQuinta"
				colvarLancheQuinta.DataType = DbType.Int32
				colvarLancheQuinta.MaxLength = 0
				colvarLancheQuinta.AutoIncrement = False
				colvarLancheQuinta.IsNullable = True
				colvarLancheQuinta.IsPrimaryKey = False
				colvarLancheQuinta.IsForeignKey = False
				colvarLancheQuinta.IsReadOnly = False
				
        tblSchema.Columns.Add(colvarLancheQuinta)
				
				Dim colvarLancheSexta As New TableSchema.TableColumn(tblSchema)
				colvarLancheSexta.ColumnName = "LancheSexta"
				colvarLancheSexta.DataType = DbType.Int32
				colvarLancheSexta.MaxLength = 0
				colvarLancheSexta.AutoIncrement = False
				colvarLancheSexta.IsNullable = True
				colvarLancheSexta.IsPrimaryKey = False
				colvarLancheSexta.IsForeignKey = False
				colvarLancheSexta.IsReadOnly = False
				
        tblSchema.Columns.Add(colvarLancheSexta)
				
				' BaseSchema is set before the provider registration, so the Schema property
				' returns this table from here on even though the schema is built only once.
				BaseSchema = tblSchema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_MatriculaRefeicoes",tblSchema)
			End If
		End Sub
		
		#End Region
		
		#Region "Query Accessor"
	''' <summary>
	''' Returns a SubSonic Query bound to this table. Reading Schema builds the table definition if
	''' nothing has done so yet.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
		#End Region
		
		#Region "Props"
		
		''' <summary>
		''' The key is read as a plain Integer rather than Integer?, so it has no HasValue
		''' companion. On a new record it holds whatever the defaults produced until Save assigns
		''' the identity value.
		''' </summary>
		<XmlAttribute("Pk_MatriculaRefeicoes")> _
		Public Property Pk_MatriculaRefeicoes() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_MatriculaRefeicoes)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_MatriculaRefeicoes, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_Matricula")> _
		Public Property Fk_Matricula() As Integer
			Get
				' The column is nullable but the property is not: a database NULL is returned as 0
				' by GetValueOrDefault. A caller therefore cannot tell NULL from a stored 0
				' through this property and must check Fk_MatriculaHasValue.
				Return GetColumnValue(Of Integer?)(Columns.Fk_Matricula).GetValueOrDefault()
			End Get
			Set(ByVal value As Integer)
				' Always writes a concrete number. Only Fk_MatriculaHasValue = False can put NULL
				' back into the column.
				SetColumnValue(Columns.Fk_Matricula, value)
			End Set
		End Property
		

		''' <summary>
		''' XmlIgnore keeps this helper out of XML serialisation, which carries only the value
		''' attribute. Reading it reports whether the column currently holds a non-null value.
		''' </summary>
		<XmlIgnore> _
		Public Property [Fk_MatriculaHasValue]() As Boolean
			Get
				return GetColumnValue(Of Integer?)(Columns.Fk_Matricula).hasValue
			End Get
			Set(ByVal value As Boolean)
				' The setter has three outcomes. False clears the column to NOTHING. True on a
				' NULL column seeds 0. True on a column already holding a value, say 3, leaves the
				' 3 untouched.
				Dim vValue = GetColumnValue(Of Integer?)(Columns.Fk_Matricula)
				If Not (value) then 
					SetColumnValue(Columns.Fk_Matricula, nothing)
				elseif value and not vValue.hasvalue
					SetColumnValue(Columns.Fk_Matricula, 0)
				end if
			End Set
		End Property
		
		<XmlAttribute("RefeicaoSegunda")> _
		Public Property RefeicaoSegunda() As Integer
			Get
				' Same NULL-to-0 mapping as Fk_Matricula. A NULL RefeicaoSegunda reads as 0, and
				' RefeicaoSegundaHasValue tells it apart from a stored 0.
				Return GetColumnValue(Of Integer?)(Columns.RefeicaoSegunda).GetValueOrDefault()
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.RefeicaoSegunda, value)
			End Set
		End Property
		

		<XmlIgnore> _
		Public Property [RefeicaoSegundaHasValue]() As Boolean
			Get
				return GetColumnValue(Of Integer?)(Columns.RefeicaoSegunda).hasValue
			End Get
			Set(ByVal value As Boolean)
				' Same three-way setter as Fk_MatriculaHasValue. Setting True after False gives 0,
				' not the earlier value, because False discarded it.
				Dim vValue = GetColumnValue(Of Integer?)(Columns.RefeicaoSegunda)
				If Not (value) then 
					SetColumnValue(Columns.RefeicaoSegunda, nothing)
				elseif value and not vValue.hasvalue
					SetColumnValue(Columns.RefeicaoSegunda, 0)
				end if
			End Set
		End Property
		
		<XmlAttribute("RefeicaoTerca")> _
		Public Property RefeicaoTerca() As Integer
			Get
				' The Terca, Quarta, Quinta and Sexta meal properties repeat the Segunda pattern
				' against their own column names.
				Return GetColumnValue(Of Integer?)(Columns.RefeicaoTerca).GetValueOrDefault()
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.RefeicaoTerca, value)
			End Set
		End Property
		

		<XmlIgnore> _
		Public Property [RefeicaoTercaHasValue]() As Boolean
			Get
				return GetColumnValue(Of Integer?)(Columns.RefeicaoTerca).hasValue
			End Get
			Set(ByVal value As Boolean)
				Dim vValue = GetColumnValue(Of Integer?)(Columns.RefeicaoTerca)
				If Not (value) then 
					SetColumnValue(Columns.RefeicaoTerca, nothing)
				elseif value and not vValue.hasvalue
					SetColumnValue(Columns.RefeicaoTerca, 0)
				end if
			End Set
		End Property
		
		<XmlAttribute("RefeicaoQuarta")> _
		Public Property RefeicaoQuarta() As Integer
			Get
				Return GetColumnValue(Of Integer?)(Columns.RefeicaoQuarta).GetValueOrDefault()
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.RefeicaoQuarta, value)
			End Set
		End Property
		

		<XmlIgnore> _
		Public Property [RefeicaoQuartaHasValue]() As Boolean
			Get
				return GetColumnValue(Of Integer?)(Columns.RefeicaoQuarta).hasValue
			End Get
			Set(ByVal value As Boolean)
				Dim vValue = GetColumnValue(Of Integer?)(Columns.RefeicaoQuarta)
				If Not (value) then 
					SetColumnValue(Columns.RefeicaoQuarta, nothing)
				elseif value and not vValue.hasvalue
					SetColumnValue(Columns.RefeicaoQuarta, 0)
				end if
			End Set
		End Property
		
		<XmlAttribute("RefeicaoQuinta")> _
		Public Property RefeicaoQuinta() As Integer
			Get
				' Like every Integer? column here, RefeicaoQuinta returns 0 for NULL, so 0 should
				' not be used as a meaningful stored value where NULL also matters.
				Return GetColumnValue(Of Integer?)(Columns.RefeicaoQuinta).GetValueOrDefault()
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.RefeicaoQuinta, value)
			End Set
		End Property
		

		<XmlIgnore> _
		Public Property [RefeicaoQuintaHasValue]() As Boolean
			Get
				return GetColumnValue(Of Integer?)(Columns.RefeicaoQuinta).hasValue
			End Get
			Set(ByVal value As Boolean)
				Dim vValue = GetColumnValue(Of Integer?)(Columns.RefeicaoQuinta)
				If Not (value) then 
					SetColumnValue(Columns.RefeicaoQuinta, nothing)
				elseif value and not vValue.hasvalue
					SetColumnValue(Columns.RefeicaoQuinta, 0)
				end if
			End Set
		End Property
		
		<XmlAttribute("RefeicaoSexta")> _
		Public Property RefeicaoSexta() As Integer
			Get
				Return GetColumnValue(Of Integer?)(Columns.RefeicaoSexta).GetValueOrDefault()
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.RefeicaoSexta, value)
			End Set
		End Property
		

		<XmlIgnore> _
		Public Property [RefeicaoSextaHasValue]() As Boolean
			Get
				return GetColumnValue(Of Integer?)(Columns.RefeicaoSexta).hasValue
			End Get
			Set(ByVal value As Boolean)
				Dim vValue = GetColumnValue(Of Integer?)(Columns.RefeicaoSexta)
				If Not (value) then 
					SetColumnValue(Columns.RefeicaoSexta, nothing)
				elseif value and not vValue.hasvalue
					SetColumnValue(Columns.RefeicaoSexta, 0)
				end if
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' A NULL date does not read as DateTime.MinValue. It reads as the fixed fallback
				' date built here, and the ModifiedOn and DeletedOn getters use that same date.
				Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).GetValueOrDefault(New DateTime(1900,1,1))
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		

		<XmlIgnore> _
		Public Property [CreatedOnHasValue]() As Boolean
			Get
				return GetColumnValue(Of DateTime?)(Columns.CreatedOn).hasValue
			End Get
			Set(ByVal value As Boolean)
				' True on a NULL column writes the same fallback date the getter returns. The
				' getter therefore shows the same date before and after the seed, and only the
				' HasValue flag changes, from False to True.
				Dim vValue = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not (value) then 
					SetColumnValue(Columns.CreatedOn, nothing)
				elseif value and not vValue.hasvalue
					SetColumnValue(Columns.CreatedOn, (New DateTime(1900,1,1)))
				end if
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' String columns have no HasValue companion, because Nothing passes straight
				' through the getter and setter and stands for NULL.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				' ModifiedOn follows the CreatedOn pattern: NULL reads as the fixed fallback date.
				Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).GetValueOrDefault(New DateTime(1900,1,1))
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		

		<XmlIgnore> _
		Public Property [ModifiedOnHasValue]() As Boolean
			Get
				return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).hasValue
			End Get
			Set(ByVal value As Boolean)
				Dim vValue = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not (value) then 
					SetColumnValue(Columns.ModifiedOn, nothing)
				elseif value and not vValue.hasvalue
					SetColumnValue(Columns.ModifiedOn, (New DateTime(1900,1,1)))
				end if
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
		
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime
			Get
				' DeletedOn uses the same fallback date. The property cannot express "not deleted"
				' on its own, so check DeletedOnHasValue.
				Return GetColumnValue(Of DateTime?)(Columns.DeletedOn).GetValueOrDefault(New DateTime(1900,1,1))
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		

		<XmlIgnore> _
		Public Property [DeletedOnHasValue]() As Boolean
			Get
				return GetColumnValue(Of DateTime?)(Columns.DeletedOn).hasValue
			End Get
			Set(ByVal value As Boolean)
				' Clearing with False stores NOTHING. Seeding with True on NULL stores the
				' fallback date, not the current time.
				Dim vValue = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				If Not (value) then 
					SetColumnValue(Columns.DeletedOn, nothing)
				elseif value and not vValue.hasvalue
					SetColumnValue(Columns.DeletedOn, (New DateTime(1900,1,1)))
				end if
			End Set
		End Property
		
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy() As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property
		
		<XmlAttribute("LancheSegunda")> _
		Public Property LancheSegunda() As Integer
			Get
				' The snack properties mirror the meal properties exactly: a NULL reads as 0, with
				' a HasValue companion for each day.
				Return GetColumnValue(Of Integer?)(Columns.LancheSegunda).GetValueOrDefault()
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.LancheSegunda, value)
			End Set
		End Property
		

		<XmlIgnore> _
		Public Property [LancheSegundaHasValue]() As Boolean
			Get
				return GetColumnValue(Of Integer?)(Columns.LancheSegunda).hasValue
			End Get
			Set(ByVal value As Boolean)
				' Same three-way setter as the meal helpers: False clears to NOTHING, True seeds 0
				' only when the column is NULL.
				Dim vValue = GetColumnValue(Of Integer?)(Columns.LancheSegunda)
				If Not (value) then 
					SetColumnValue(Columns.LancheSegunda, nothing)
				elseif value and not vValue.hasvalue
					SetColumnValue(Columns.LancheSegunda, 0)
				end if
			End Set
		End Property
		
		<XmlAttribute("LancheTerca")> _
		Public Property LancheTerca() As Integer
			Get
				Return GetColumnValue(Of Integer?)(Columns.LancheTerca).GetValueOrDefault()
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.LancheTerca, value)
			End Set
		End Property
		

		<XmlIgnore> _
		Public Property [LancheTercaHasValue]() As Boolean
			Get
				return GetColumnValue(Of Integer?)(Columns.LancheTerca).hasValue
			End Get
			Set(ByVal value As Boolean)
				Dim vValue = GetColumnValue(Of Integer?)(Columns.LancheTerca)
				If Not (value) then 
					SetColumnValue(Columns.LancheTerca, nothing)
				elseif value and not vValue.hasvalue
					SetColumnValue(Columns.LancheTerca, 0)
				end if
			End Set
		End Property
		
		<XmlAttribute("LancheQuarta")> _
		Public Property LancheQuarta() As Integer
			Get
				Return GetColumnValue(Of Integer?)(Columns.LancheQuarta).GetValueOrDefault()
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.LancheQuarta, value)
			End Set
		End Property
		

		<XmlIgnore> _
		Public Property [LancheQuartaHasValue]() As Boolean
			Get
				return GetColumnValue(Of Integer?)(Columns.LancheQuarta).hasValue
			End Get
			Set(ByVal value As Boolean)
				Dim vValue = GetColumnValue(Of Integer?)(Columns.LancheQuarta)
				If Not (value) then 
					SetColumnValue(Columns.LancheQuarta, nothing)
				elseif value and not vValue.hasvalue
					SetColumnValue(Columns.LancheQuarta, 0)
				end if
			End Set
		End Property
		
		<XmlAttribute("LancheQuinta")> _
		Public Property LancheQuinta() As Integer
			Get
				' LancheQuinta has the same NULL-to-0 behaviour as the other weekday columns.
				Return GetColumnValue(Of Integer?)(Columns.LancheQuinta).GetValueOrDefault()
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.LancheQuinta, value)
			End Set
		End Property
		

		<XmlIgnore> _
		Public Property [LancheQuintaHasValue]() As Boolean
			Get
				return GetColumnValue(Of Integer?)(Columns.LancheQuinta).hasValue
			End Get
			Set(ByVal value As Boolean)
				Dim vValue = GetColumnValue(Of Integer?)(Columns.LancheQuinta)
				If Not (value) then 
					SetColumnValue(Columns.LancheQuinta, nothing)
				elseif value and not vValue.hasvalue
					SetColumnValue(Columns.LancheQuinta, 0)
				end if
			End Set
		End Property
		
		<XmlAttribute("LancheSexta")> _
		Public Property LancheSexta() As Integer
			Get
				Return GetColumnValue(Of Integer?)(Columns.LancheSexta).GetValueOrDefault()
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.LancheSexta, value)
			End Set
		End Property
		

		<XmlIgnore> _
		Public Property [LancheSextaHasValue]() As Boolean
			Get
				return GetColumnValue(Of Integer?)(Columns.LancheSexta).hasValue
			End Get
			Set(ByVal value As Boolean)
				' The last HasValue helper. Like the others it never changes an existing non-null
				' value when set to True.
				Dim vValue = GetColumnValue(Of Integer?)(Columns.LancheSexta)
				If Not (value) then 
					SetColumnValue(Columns.LancheSexta, nothing)
				elseif value and not vValue.hasvalue
					SetColumnValue(Columns.LancheSexta, 0)
				end if
			End Set
		End Property
		
		
		#End Region
		
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names used by every GetColumnValue and SetColumnValue call
		''' above. Each string equals the ColumnName given in GetTableSchema, including the
		''' upper-case PK_ and FK_ prefixes that the property names do not share.
		''' </summary>
		Public Structure Columns
			
			''' <summary>
			''' A Visual Basic Structure must declare at least one instance member, so this field
			''' exists only to make the otherwise all-Shared structure legal.
			''' </summary>
			Dim x As Integer
			
			
			''' <summary>
			''' These are Shared fields, not constants or ReadOnly values. Assigning a different
			''' string to one would change the column every matching property reads and writes, for
			''' all instances.
			''' </summary>
			Public Shared Pk_MatriculaRefeicoes As String = "PK_MatriculaRefeicoes"
			
			Public Shared Fk_Matricula As String = "FK_Matricula"
			
			Public Shared RefeicaoSegunda As String = "RefeicaoSegunda"
			
			Public Shared RefeicaoTerca As String = "RefeicaoTerca"
			
			Public Shared RefeicaoQuarta As String = "RefeicaoQuarta"
			
			Public Shared RefeicaoQuinta As String = "RefeicaoQuinta"
			
			Public Shared RefeicaoSexta As String = "RefeicaoSexta"
			
			Public Shared CreatedOn As String = "CreatedOn"
			
			Public Shared CreatedBy As String = "CreatedBy"
			
			Public Shared ModifiedOn As String = "ModifiedOn"
			
			Public Shared ModifiedBy As String = "ModifiedBy"
			
			Public Shared DeletedOn As String = "DeletedOn"
			
			Public Shared DeletedBy As String = "DeletedBy"
			
			Public Shared LancheSegunda As String = "LancheSegunda"
			
			Public Shared LancheTerca As String = "LancheTerca"
			
			Public Shared LancheQuarta As String = "LancheQuarta"
			
			Public Shared LancheQuinta As String = "LancheQuinta"
			
			Public Shared LancheSexta As String = "LancheSexta"
			
		End Structure
		#End Region
		
		
		#Region "Shared Insert Helper"
		''' <summary>
		''' Creates a new record and saves it in one call. Every parameter is a non-nullable value
		''' type or String, so each Integer and DateTime column ends up with a concrete value and
		''' never NULL. The primary key is not set, because the identity column supplies it on
		''' insert.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Matricula As Integer,varRefeicaoSegunda As Integer,varRefeicaoTerca As Integer,varRefeicaoQuarta As Integer,varRefeicaoQuinta As Integer,varRefeicaoSexta As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String,varLancheSegunda As Integer,varLancheTerca As Integer,varLancheQuarta As Integer,varLancheQuinta As Integer,varLancheSexta As Integer)
			' The parameterless constructor runs SetDefaults and MarkNew, so the Save below
			' inserts rather than updates.
			Dim instance As New MatriculaRefeico()
			instance.Fk_Matricula = varFk_Matricula
			instance.RefeicaoSegunda = varRefeicaoSegunda
			instance.RefeicaoTerca = varRefeicaoTerca
			instance.RefeicaoQuarta = varRefeicaoQuarta
			instance.RefeicaoQuinta = varRefeicaoQuinta
			instance.RefeicaoSexta = varRefeicaoSexta
			instance.CreatedOn = varCreatedOn
			instance.CreatedBy = varCreatedBy
			instance.ModifiedOn = varModifiedOn
			instance.ModifiedBy = varModifiedBy
			instance.DeletedOn = varDeletedOn
			instance.DeletedBy = varDeletedBy
			instance.LancheSegunda = varLancheSegunda
			instance.LancheTerca = varLancheTerca
			instance.LancheQuarta = varLancheQuarta
			instance.LancheQuinta = varLancheQuinta
			instance.LancheSexta = varLancheSexta
			' HttpContext.Current is Nothing outside an ASP.NET request, for example in a service
			' or test. The user name passed to Save then comes from the thread principal instead
			' of the web user.
			If HttpContext.Current IsNot Nothing Then
				instance.Save(HttpContext.Current.User.Identity.Name)
			Else
				instance.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
    #End Region
		
	#Region "Shared Update Helper"
''' <summary>
''' Overwrites every column of the row identified by varPk_MatriculaRefeicoes without loading it
''' first. Audit fields such as CreatedOn and CreatedBy are replaced with whatever the caller
''' passes. Nullable columns cannot be set to NULL here, because each argument is a value.
''' </summary>
Public Shared Sub Update(ByVal varPk_MatriculaRefeicoes As Integer,varFk_Matricula As Integer,varRefeicaoSegunda As Integer,varRefeicaoTerca As Integer,varRefeicaoQuarta As Integer,varRefeicaoQuinta As Integer,varRefeicaoSexta As Integer,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String,varLancheSegunda As Integer,varLancheTerca As Integer,varLancheQuarta As Integer,varLancheQuinta As Integer,varLancheSexta As Integer)
				' The constructor marks this instance as new. The key and IsNew assignments below
				' are what turn the Save into an update.
				Dim instance As New MatriculaRefeico()
				instance.Pk_MatriculaRefeicoes = varPk_MatriculaRefeicoes
				instance.Fk_Matricula = varFk_Matricula
				instance.RefeicaoSegunda = varRefeicaoSegunda
				instance.RefeicaoTerca = varRefeicaoTerca
				instance.RefeicaoQuarta = varRefeicaoQuarta
				instance.RefeicaoQuinta = varRefeicaoQuinta
				instance.RefeicaoSexta = varRefeicaoSexta
				instance.CreatedOn = varCreatedOn
				instance.CreatedBy = varCreatedBy
				instance.ModifiedOn = varModifiedOn
				instance.ModifiedBy = varModifiedBy
				instance.DeletedOn = varDeletedOn
				instance.DeletedBy = varDeletedBy
				instance.LancheSegunda = varLancheSegunda
				instance.LancheTerca = varLancheTerca
				instance.LancheQuarta = varLancheQuarta
				instance.LancheQuinta = varLancheQuinta
				instance.LancheSexta = varLancheSexta
				' Without this line the MarkNew from the constructor would stand, and Save would
				' attempt an insert carrying the given key instead of an update.
				instance.IsNew = False
				' Same user-name choice as in Insert: the web request's identity when one exists,
				' otherwise the thread principal.
				If HttpContext.Current IsNot Nothing Then
        instance.Save(HttpContext.Current.User.Identity.Name)
        Else
        instance.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
			End Sub
			#End Region
		
		#Region "Typed Columns"
		
		Public Shared ReadOnly Property Pk_MatriculaRefeicoesColumn() As TableSchema.TableColumn
			Get
				' Index 0 is the primary key because it was the first column added in
				' GetTableSchema. Every typed column property depends on that Add order, not on
				' the column name.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
			Get
				' Index 1 matches FK_Matricula, the second Add.
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property RefeicaoSegundaColumn() As TableSchema.TableColumn
			Get
				' Indexes 2 through 6 are the five meal columns in weekday order, Segunda to
				' Sexta.
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property RefeicaoTercaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property RefeicaoQuartaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property RefeicaoQuintaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property RefeicaoSextaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				' Index 7 is CreatedOn, the first audit column. The audit columns occupy indexes 7
				' to 12, alternating date and user name.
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
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				' Index 12, DeletedBy, is the last audit column. Anything added between it and
				' LancheSegunda in GetTableSchema would shift the snack indexes below.
				Return Schema.Columns(12)
			End Get
		End Property
		
		Public Shared ReadOnly Property LancheSegundaColumn() As TableSchema.TableColumn
			Get
				' Index 13 is LancheSegunda. The snack columns take indexes 13 to 17 because they
				' were added after the six audit columns.
				Return Schema.Columns(13)
			End Get
		End Property
		
		Public Shared ReadOnly Property LancheTercaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property
		
		Public Shared ReadOnly Property LancheQuartaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property
		
		Public Shared ReadOnly Property LancheQuintaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
		
		Public Shared ReadOnly Property LancheSextaColumn() As TableSchema.TableColumn
			Get
				' Index 17 is the last of the 18 columns added. An index beyond that would not
				' match any column in this schema.
				Return Schema.Columns(17)
			End Get
		End Property
		
		#End Region
		
	End Class
End Namespace
