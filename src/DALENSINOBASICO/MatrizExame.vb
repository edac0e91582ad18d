' Maps rows of the C_MatrizExame table, reached through the SubSonicProviderEnsinoBasico provider,
' to an ActiveRecord object. The shared table schema is built once by GetTableSchema, stored in
' BaseSchema and registered with the provider. Every constructor calls SetSQLProps first, so the
' schema exists before defaults are set or a row is loaded. Properties read and write column
' values by name through the Columns string constants, and the nullable date columns are exposed
' as plain DateTime values with separate HasValue flags. The shared Insert and Update methods each
' build a fresh instance and save it under the current web user's name, or the thread principal's
' name outside a web request.
Option Strict Off
Option Explicit On

Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlGenerator
Imports System.Collections.Generic
Imports System.Data
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
#Region "MatrizExame Class"
	<Serializable()> _
	Public Class MatrizExame
		Inherits ActiveRecord(Of MatrizExame)
#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Applies SetDefaults and then MarkNew, so a later Save on this instance inserts a row
		''' instead of updating one.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is False, no defaults are applied at all, unlike the
		''' parameterless constructor; when True, ForceDefaults is used instead of SetDefaults.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' MarkNew is not called here, so the record's state comes from LoadByKey rather than being
		''' forced to new.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads through LoadByParam with a column name and value; the name should be one of the
		''' Columns constants.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Cheap to call from every constructor, because GetTableSchema does its work only while
		''' IsSchemaInitialized is false.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
#End Region
		
#Region "Schema Accessor"
		''' <summary>
		''' Builds the schema on first access, so shared members such as CreateQuery and the typed
		''' column accessors work before any instance exists.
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
		''' Columns are added in a fixed order, and the Typed Columns accessors read them back by
		''' position 0 to 6, so reordering these blocks changes what those accessors return.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("C_MatrizExame", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
             
				schemaTable.SchemaName = "dbo"
				'columns
				Dim colvarPkMatrizExame As TableSchema.TableColumn = new TableSchema.TableColumn(schemaTable)
				colvarPkMatrizExame.ColumnName = "Pk_MatrizExame"
				colvarPkMatrizExame.DataType = DbType.Int32
				colvarPkMatrizExame.MaxLength = 0
				colvarPkMatrizExame.AutoIncrement = True
				colvarPkMatrizExame.IsNullable = False
				colvarPkMatrizExame.IsPrimaryKey = True
				colvarPkMatrizExame.IsForeignKey = False
				colvarPkMatrizExame.IsReadOnly = False
				schemaTable.Columns.Add(colvarPkMatrizExame)
				
				' This column is non-nullable and is declared here as a plain column, not a
				' foreign key.
				Dim colvarFkMatrizCurricular As TableSchema.TableColumn = new TableSchema.TableColumn(schemaTable)
				colvarFkMatrizCurricular.ColumnName = "Fk_MatrizCurricular"
				colvarFkMatrizCurricular.DataType = DbType.Int32
				colvarFkMatrizCurricular.MaxLength = 0
				colvarFkMatrizCurricular.AutoIncrement = False
				colvarFkMatrizCurricular.IsNullable = False
				colvarFkMatrizCurricular.IsPrimaryKey = False
				colvarFkMatrizCurricular.IsForeignKey = False
				colvarFkMatrizCurricular.IsReadOnly = False
				schemaTable.Columns.Add(colvarFkMatrizCurricular)
				
				Dim colvarTemExame As TableSchema.TableColumn = new TableSchema.TableColumn(schemaTable)
				colvarTemExame.ColumnName = "TemExame"
				colvarTemExame.DataType = DbType.Boolean
				colvarTemExame.MaxLength = 0
				colvarTemExame.AutoIncrement = False
				colvarTemExame.IsNullable = False
				colvarTemExame.IsPrimaryKey = False
				colvarTemExame.IsForeignKey = False
				colvarTemExame.IsReadOnly = False
				schemaTable.Columns.Add(colvarTemExame)
				
				' The four audit columns are nullable, while their DateTime getters hide null
				' behind a fallback date.
				Dim colvarCreatedOn As TableSchema.TableColumn = new TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedOn)
				
				' MaxLength 50 bounds the user name that Save may record here.
				Dim colvarCreatedBy As TableSchema.TableColumn = new TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.String
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = new TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = new TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.String
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedBy)
				
				' The schema is stored before it is registered, and registering it under the table
				' name lets provider-level queries resolve this table later.
				BaseSchema = schemaTable
				'add this schema to the provider.
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("C_MatrizExame",schemaTable)
			End If
		End Sub
#End Region
		
#Region "Query Accessor"
		''' <summary>
		''' Going through Schema ensures the table is defined before the Query is built.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region
		
#Region "Props"
		  
		<XmlAttribute("Pk_MatrizExame")> _
		Public Property Pk_MatrizExame() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_MatrizExame)
			End Get
			Set
				SetColumnValue(Columns.Pk_MatrizExame, Value)
			End Set
		End Property
		
		  
		<XmlAttribute("Fk_MatrizCurricular")> _
		Public Property Fk_MatrizCurricular() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Fk_MatrizCurricular)
			End Get
			Set
				SetColumnValue(Columns.Fk_MatrizCurricular, Value)
			End Set
		End Property
		
		  
		<XmlAttribute("TemExame")> _
		Public Property TemExame() As Boolean
			Get
				Return GetColumnValue(Of Boolean)(Columns.TemExame)
			End Get
			Set
				SetColumnValue(Columns.TemExame, Value)
			End Set
		End Property
		
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' A null column returns the fallback New DateTime(1900,1,1), so a real value equal
				' to it and a null look the same here; use CreatedOnHasValue to tell them apart.
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).GetValueOrDefault(New DateTime(1900,1,1))
			End Get
			Set
				' This always stores a non-null date; the only way to write null is to set
				' CreatedOnHasValue to False.
				SetColumnValue(Columns.CreatedOn, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
			End Get
			Set
				' False clears the column to Nothing. True writes the fallback date only when the
				' column is currently null. For example, with a stored date the value is kept;
				' with null it becomes the fallback date.
				Dim hasValue as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If (Not value) Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf (value And Not hasValue.HasValue) Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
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
				' Same null handling as CreatedOn: null reads back as the fallback date.
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).GetValueOrDefault(New DateTime(1900,1,1))
			End Get
			Set
				SetColumnValue(Columns.ModifiedOn, Value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
			End Get
			Set
				' Mirrors CreatedOnHasValue: False clears the column, and True fills in the
				' fallback date only when it is null.
				Dim hasValue as Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If (Not value) Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf (value And Not hasValue.HasValue) Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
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
#End Region
		
		
#Region "ForeignKey Properties"
		
#End Region
		
		
		
#Region "Utility Methods"
		
		
#End Region
		
#Region "Insert overloads"
		''' <summary>
		''' The new instance is marked new by its constructor, so Save inserts. All six values are
		''' written, so the audit dates are never null on this path.
		''' </summary>
		Overloads Shared Sub Insert(ByVal varFk_MatrizCurricular As Integer, ByVal varTemExame As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			Dim item As New MatrizExame
			item.Fk_MatrizCurricular = varFk_MatrizCurricular
			item.TemExame = varTemExame
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			
			' Inside an ASP.NET request the web user's name is passed to Save; otherwise the
			' current thread principal's name is used.
			If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
#End Region
		
#Region "Update overloads"
		''' <summary>
		''' No row is loaded first. Every column is overwritten with the arguments, and the row is
		''' matched by varPk_MatrizExame.
		''' </summary>
		Overloads Shared Sub Update(ByVal varPk_MatrizExame As Integer, ByVal varFk_MatrizCurricular As Integer, ByVal varTemExame As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
			Dim item As New MatrizExame
			item.Pk_MatrizExame = varPk_MatrizExame
			item.Fk_MatrizCurricular = varFk_MatrizCurricular
			item.TemExame = varTemExame
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			
			' Needed because the constructor called MarkNew; without this line, Save would attempt
			' an insert instead of an update.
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
		''' Positional lookup: index 0 is the first column added in GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property Pk_MatrizExameColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_MatrizCurricularColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property TemExameColumn() As TableSchema.TableColumn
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
		
#End Region
		
#Region "Delete overloads"
		
#End Region
		
		
#Region "Columns Struct"
		''' <summary>
		''' These shared strings are the column names the property getters and setters pass to
		''' GetColumnValue and SetColumnValue.
		''' </summary>
		Public Structure Columns
		
			Public x as Integer
			
			''' <summary>
			''' Each value must match the ColumnName set in GetTableSchema, or the property
			''' accessors will address a column that does not exist in the schema.
			''' </summary>
			Public Shared Pk_MatrizExame As String = "Pk_MatrizExame"
			Public Shared Fk_MatrizCurricular As String = "Fk_MatrizCurricular"
			Public Shared TemExame As String = "TemExame"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
		End Structure
#End Region
		
	End Class
#End Region
End Namespace
