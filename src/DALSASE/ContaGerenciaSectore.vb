' Maps one row of the dbo table C_ContaGerenciaSectores onto a SubSonic ActiveRecord. The table
' schema is built once and shared by every instance and query. GetTableSchema builds it on first
' use, keeps it in BaseSchema and registers it with the SubSonicProviderGallerex provider. Typed
' properties read and write columns through GetColumnValue and SetColumnValue, using the names in
' the Columns structure. The shared Insert and Update methods fill a new instance and call Save
' with the current user's name, and the Schema Accessor properties pick columns by their position
' in the schema.
Option Explicit On 
Option Strict On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
	''' <summary>
	''' This is an ActiveRecord class which wraps the C_ContaGerenciaSectores table.
	''' </summary>
    <Serializable()> _
	Public Class ContaGerenciaSectore
        Inherits ActiveRecord(Of ContaGerenciaSectore)
		#Region ".ctors and Default Settings"
		#Disable Warning BC42014 ' XML-style comment is invalid. Invalid content in documentation comment.
		''' <summary>
		''' Builds an empty record for insertion. The schema must exist before SetDefaults runs, so
		''' SetSQLProps comes first, and MarkNew makes a later Save insert a row.
		''' </summary>
		Public Sub New()
		SetSQLProps()
		InitSetDefaults()
		MarkNew()
		End Sub
		
		''' <summary>
		''' Kept separate so that the constructors which load an existing row also apply the
		''' defaults before the load overwrites them.
		''' </summary>
		Private Sub InitSetDefaults()
		SetDefaults()
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, this one skips SetDefaults. Passing True applies
		''' ForceDefaults, and passing False leaves every column unset until it is assigned.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
		SetSQLProps()
		If useDatabaseDefaults Then
			ForceDefaults()
		End If
		MarkNew()
		End Sub
		
		''' <summary>
		''' Loads the row whose primary key equals keyID. Defaults are set first, so columns the
		''' load does not fill keep their default values.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
			
		''' <summary>
		''' Loads by matching a single column, named as in the Columns structure, against
		''' columnValue.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Only builds the shared schema. Every constructor calls it first, because the column
		''' accessors and loaders need BaseSchema to be present.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		#Enable Warning BC42014 ' XML-style comment is invalid. Invalid content in documentation comment.
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema on demand, so shared callers such as CreateQuery and the column
		''' accessors work before any instance has been created.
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
		''' Runs only while IsSchemaInitialized is false, so later calls neither rebuild the schema
		''' nor register it a second time.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If(Not IsSchemaInitialized) Then
			'Schema declaration
			Dim schema As TableSchema.Table = New TableSchema.Table("C_ContaGerenciaSectores", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
			' Columns are added in a fixed order of eleven, and the Schema Accessor properties
			' depend on that order through indexes 0 to 10. Inserting, removing or reordering a
			' column here shifts every index below it.
			schema.Columns = New TableSchema.TableColumnCollection()
			schema.SchemaName = "dbo"
			'columns
            
			Dim colvarPk_ContaGerenciaBufete As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' This is the only key column. It is auto-incremented, so Insert never assigns it and
			' the database generates it.
			colvarPk_ContaGerenciaBufete.ColumnName = "PK_ContaGerenciaBufete"
			colvarPk_ContaGerenciaBufete.DataType = DbType.Int32
			colvarPk_ContaGerenciaBufete.MaxLength = 0
			colvarPk_ContaGerenciaBufete.AutoIncrement = true
			colvarPk_ContaGerenciaBufete.IsNullable = false
			colvarPk_ContaGerenciaBufete.IsPrimaryKey = true
			colvarPk_ContaGerenciaBufete.IsForeignKey = false
			colvarPk_ContaGerenciaBufete.IsReadOnly = false
			
			schema.Columns.Add(colvarPk_ContaGerenciaBufete)
			
			Dim colvarFk_ContaGerencia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			' Nullable integer that is not marked as a foreign key in this schema, so the schema
			' records no relation for it.
			colvarFk_ContaGerencia.ColumnName = "FK_ContaGerencia"
			colvarFk_ContaGerencia.DataType = DbType.Int32
			colvarFk_ContaGerencia.MaxLength = 0
			colvarFk_ContaGerencia.AutoIncrement = false
			colvarFk_ContaGerencia.IsNullable = true
			colvarFk_ContaGerencia.IsPrimaryKey = false
			colvarFk_ContaGerencia.IsForeignKey = false
			colvarFk_ContaGerencia.IsReadOnly = false
			
			schema.Columns.Add(colvarFk_ContaGerencia)
			
			Dim colvarNomeCategoria As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarNomeCategoria.ColumnName = "NomeCategoria"
			' AnsiString maps to non-Unicode text, and MaxLength caps the value at 255 characters.
			colvarNomeCategoria.DataType = DbType.AnsiString
			colvarNomeCategoria.MaxLength = 255
			colvarNomeCategoria.AutoIncrement = false
			colvarNomeCategoria.IsNullable = true
			colvarNomeCategoria.IsPrimaryKey = false
			colvarNomeCategoria.IsForeignKey = false
			colvarNomeCategoria.IsReadOnly = false
			
			schema.Columns.Add(colvarNomeCategoria)
			
			Dim colvarAbreviaturaSector As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarAbreviaturaSector.ColumnName = "AbreviaturaSector"
			colvarAbreviaturaSector.DataType = DbType.AnsiString
			' The tightest limit in this table: at most 10 characters.
			colvarAbreviaturaSector.MaxLength = 10
			colvarAbreviaturaSector.AutoIncrement = false
			colvarAbreviaturaSector.IsNullable = true
			colvarAbreviaturaSector.IsPrimaryKey = false
			colvarAbreviaturaSector.IsForeignKey = false
			colvarAbreviaturaSector.IsReadOnly = false
			
			schema.Columns.Add(colvarAbreviaturaSector)
			
			Dim colvarDescriminacao As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDescriminacao.ColumnName = "Descriminacao"
			colvarDescriminacao.DataType = DbType.AnsiString
			colvarDescriminacao.MaxLength = 255
			colvarDescriminacao.AutoIncrement = false
			colvarDescriminacao.IsNullable = true
			colvarDescriminacao.IsPrimaryKey = false
			colvarDescriminacao.IsForeignKey = false
			colvarDescriminacao.IsReadOnly = false
			
			schema.Columns.Add(colvarDescriminacao)
			
			Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarValor.ColumnName = "Valor"
			' Stored as a floating-point double, so the values are not exact decimals.
			colvarValor.DataType = DbType.Double
			colvarValor.MaxLength = 0
			colvarValor.AutoIncrement = false
			colvarValor.IsNullable = true
			colvarValor.IsPrimaryKey = false
			colvarValor.IsForeignKey = false
			colvarValor.IsReadOnly = false
			
			schema.Columns.Add(colvarValor)
			
			Dim colvarDebito As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
			colvarDebito.ColumnName = "Debito"
			' Nullable boolean. The Debito property turns NULL into False.
			colvarDebito.DataType = DbType.Boolean
			colvarDebito.MaxLength = 0
			colvarDebito.AutoIncrement = false
			colvarDebito.IsNullable = true
			colvarDebito.IsPrimaryKey = false
			colvarDebito.IsForeignKey = false
			colvarDebito.IsReadOnly = false
			
			schema.Columns.Add(colvarDebito)
			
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
			
			' BaseSchema is assigned before the provider registration. Registering under the table
			' name lets queries built elsewhere find this schema by name.
			BaseSchema = schema
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderGallerex").AddSchema("C_ContaGerenciaSectores",schema)
			End If
		End Sub
		
		''' <summary>
		''' Going through Schema ensures the table definition exists before the Query is built on
		''' it.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		  <XmlAttribute("Pk_ContaGerenciaBufete")> _
		  Public Property Pk_ContaGerenciaBufete As Integer
			  Get
				  ' Reads the key as a plain Integer. The column is not nullable, so no HasValue
				  ' companion exists for it.
				  Return GetColumnValue(Of Integer)(Columns.Pk_ContaGerenciaBufete)
			  End Get
			  Set(ByVal value As Integer)
				  SetColumnValue (Columns.Pk_ContaGerenciaBufete, value)
			  End Set
		  End Property
		
		<XmlAttribute("Fk_ContaGerencia")>
		Public Property Fk_ContaGerencia As Integer
			Get
				' Returning Nothing from an Integer property yields 0, so a NULL column reads as
				' 0. Fk_ContaGerenciaHasValue tells a stored 0 apart from NULL.
				Dim l_value As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ContaGerencia)
				If Not l_value.HasValue() Then
				Return Nothing
				Else
				Return l_value.Value
				End If 
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_ContaGerencia, Value)
			End Set
		End Property

		<XmlIgnore()>
		Public Property Fk_ContaGerenciaHasValue() As Boolean
			Get
				' True only when the column holds a non-NULL value.
				If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ContaGerencia).HasValue()) Then
				Return(True)
			Else
				Return(False)
			End If
			End Get
			Set(ByVal value As Boolean)

				' Setting False writes NULL. Setting True writes 0 only if the column is NULL and
				' otherwise keeps the current value: if the column is NULL it becomes 0, and if it
				' holds 7 it stays 7.
				Dim l_value As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ContaGerencia)

				If Not value Then
					SetColumnValue(Columns.Fk_ContaGerencia, Nothing)
				ElseIf value And Not l_value.HasValue Then
					SetColumnValue(Columns.Fk_ContaGerencia, 0)
				End If

			End Set

		End Property

		<XmlAttribute("NomeCategoria")>
		Public Property NomeCategoria As String
			Get
				Return GetColumnValue(Of String)(Columns.NomeCategoria)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NomeCategoria, Value)
			End Set
		End Property

		<XmlAttribute("AbreviaturaSector")>
		Public Property AbreviaturaSector As String
			Get
				Return GetColumnValue(Of String)(Columns.AbreviaturaSector)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.AbreviaturaSector, Value)
			End Set
		End Property

		<XmlAttribute("Descriminacao")>
		Public Property Descriminacao As String
			Get
				Return GetColumnValue(Of String)(Columns.Descriminacao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Descriminacao, Value)
			End Set
		End Property

		<XmlAttribute("Valor")>
		Public Property Valor As Double
			Get
				' NULL reads as 0.0, the Double default for Nothing. Use ValorHasValue to tell it
				' apart from a stored zero.
				Dim l_value As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
				If Not l_value.HasValue() Then
				Return Nothing
				Else
				Return l_value.Value
				End If 
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Valor, Value)
			End Set
		End Property

		<XmlIgnore()>
		Public Property ValorHasValue() As Boolean
			Get
				If(GetColumnValue(Of Nullable(Of Double))(Columns.Valor).HasValue()) Then
				Return(True)
			Else
				Return(False)
			End If
			End Get
			Set(ByVal value As Boolean)

				' Same rule as the other HasValue setters: if Valor is NULL, setting True stores
				' 0.0, and if Valor is 12.5 it stays 12.5. Setting False always clears it to NULL.
				Dim l_value As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)

				If Not value Then
					SetColumnValue(Columns.Valor, Nothing)
				ElseIf value And Not l_value.HasValue Then
					SetColumnValue(Columns.Valor, 0)
				End If

			End Set

		End Property

		<XmlAttribute("Debito")>
		Public Property Debito As Boolean
			Get
				' NULL reads as False, so a missing value looks the same as an explicit False
				' unless DebitoHasValue is checked.
				Dim l_value As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Debito)
				If Not l_value.HasValue() Then
				Return Nothing
				Else
				Return l_value.Value
				End If 
			End Get
			Set(ByVal value As Boolean)
				SetColumnValue(Columns.Debito, Value)
			End Set
		End Property

		<XmlIgnore()>
		Public Property DebitoHasValue() As Boolean
			Get
				If(GetColumnValue(Of Nullable(Of Boolean))(Columns.Debito).HasValue()) Then
				Return(True)
			Else
				Return(False)
			End If
			End Get
			Set(ByVal value As Boolean)

				Dim l_value As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Debito)

				If Not value Then
					SetColumnValue(Columns.Debito, Nothing)
				ElseIf value And Not l_value.HasValue Then
					' Turning on a NULL Debito stores False, which leaves the getter's result
					' unchanged but makes the column non-NULL.
					SetColumnValue(Columns.Debito, False)
				End If

			End Set

		End Property

		<XmlAttribute("CreatedOn")>
		Public Property CreatedOn As Date
			Get
				' A NULL date returns a fixed sentinel date built here rather than Date.MinValue.
				' Callers that compare dates should check CreatedOnHasValue first.
				Dim l_value As Nullable(Of Date) = GetColumnValue(Of Nullable(Of date))(Columns.CreatedOn)
				If Not l_value.HasValue() Then
				Return New Date(1900,1,1)
				Else
				Return l_value.Value
				End If
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.CreatedOn, Value)
			End Set
		End Property

		<XmlIgnore()>
		Public Property CreatedOnHasValue() As Boolean
			Get
				If(GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).HasValue()) Then
				Return(True)
			Else
				Return(False)
			End If
			End Get
			Set(ByVal value As Boolean)

				Dim l_value As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)

				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not l_value.HasValue Then
					' The same sentinel that the getter returns for NULL is written as a real
					' value, so afterwards HasValue reports True even though the date reads the
					' same.
					SetColumnValue(Columns.CreatedOn, New Date(1900,1,1))
				End If

			End Set

		End Property

		<XmlAttribute("CreatedBy")>
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, Value)
			End Set
		End Property

		<XmlAttribute("ModifiedOn")>
		Public Property ModifiedOn As Date
			Get
				' Same NULL-to-sentinel rule as CreatedOn, paired with ModifiedOnHasValue.
				Dim l_value As Nullable(Of Date) = GetColumnValue(Of Nullable(Of date))(Columns.ModifiedOn)
				If Not l_value.HasValue() Then
				Return New Date(1900,1,1)
				Else
				Return l_value.Value
				End If
			End Get
			Set(ByVal value As Date)
				SetColumnValue(Columns.ModifiedOn, Value)
			End Set
		End Property

		<XmlIgnore()>
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If(GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).HasValue()) Then
				Return(True)
			Else
				Return(False)
			End If
			End Get
			Set(ByVal value As Boolean)

				Dim l_value As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)

				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not l_value.HasValue Then
					' Stores the sentinel date only when ModifiedOn is NULL, and an existing date
					' is kept.
					SetColumnValue(Columns.ModifiedOn, New Date(1900,1,1))
				End If

			End Set

		End Property

		<XmlAttribute("ModifiedBy")>
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, Value)
			End Set
		End Property

		#End Region
		
		
		
		#Region "Columns Struct"
		''' <summary>
		''' Column-name strings shared by the property accessors. They must match the ColumnName
		''' values set in GetTableSchema exactly, or reads and writes will target a column that does
		''' not exist.
		''' </summary>
		Public Structure Columns
			
			 Dim x As Integer
			 Shared Pk_ContaGerenciaBufete As String = "PK_ContaGerenciaBufete"
			 Shared Fk_ContaGerencia As String = "FK_ContaGerencia"
			 Shared NomeCategoria As String = "NomeCategoria"
			 Shared AbreviaturaSector As String = "AbreviaturaSector"
			 Shared Descriminacao As String = "Descriminacao"
			 Shared Valor As String = "Valor"
			 Shared Debito As String = "Debito"
			 Shared CreatedOn As String = "CreatedOn"
			 Shared CreatedBy As String = "CreatedBy"
			 Shared ModifiedOn As String = "ModifiedOn"
			 Shared ModifiedBy As String = "ModifiedBy"
			
		End Structure
		#End Region
		
		#Region "Shared Query Methods"
		''' <summary>
		''' The parameterless constructor marks the item as new, so Save inserts it. The key is left
		''' unset for the database to generate. Every non-key column is written, so nullable columns
		''' receive 0, False or the given values, never NULL.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_ContaGerencia As Integer, ByVal varNomeCategoria As String, ByVal varAbreviaturaSector As String, ByVal varDescriminacao As String, ByVal varValor As Double, ByVal varDebito As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
		Dim item As New ContaGerenciaSectore()
		item.Fk_ContaGerencia = varFk_ContaGerencia
		
		item.NomeCategoria = varNomeCategoria
		
		item.AbreviaturaSector = varAbreviaturaSector
		
		item.Descriminacao = varDescriminacao
		
		item.Valor = varValor
		
		item.Debito = varDebito
		
		item.CreatedOn = varCreatedOn
		
		item.CreatedBy = varCreatedBy
		
		item.ModifiedOn = varModifiedOn
		
		item.ModifiedBy = varModifiedBy
		
	' In a web request the audit name comes from the HTTP context user, and otherwise from the
	' current thread's principal.
	If System.Web.HttpContext.Current IsNot Nothing Then
		item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	Else
		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	End If
	   
		End Sub
		''' <summary>
		''' Builds a detached instance instead of loading the row, assigns the key and every column,
		''' and then forces update mode. The existing row is overwritten with exactly these values.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_ContaGerenciaBufete As Integer, ByVal varFk_ContaGerencia As Integer, ByVal varNomeCategoria As String, ByVal varAbreviaturaSector As String, ByVal varDescriminacao As String, ByVal varValor As Double, ByVal varDebito As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
		Dim item As New ContaGerenciaSectore()
		item.Pk_ContaGerenciaBufete = varPk_ContaGerenciaBufete
		item.Fk_ContaGerencia = varFk_ContaGerencia
		item.NomeCategoria = varNomeCategoria
		item.AbreviaturaSector = varAbreviaturaSector
		item.Descriminacao = varDescriminacao
		item.Valor = varValor
		item.Debito = varDebito
		item.CreatedOn = varCreatedOn
		item.CreatedBy = varCreatedBy
		item.ModifiedOn = varModifiedOn
		item.ModifiedBy = varModifiedBy
		' Without this, MarkNew from the constructor would make Save attempt an insert with the
		' given key instead of updating the matching row.
		item.IsNew = False
		
	If System.Web.HttpContext.Current IsNot Nothing Then
		item.Save(System.Web.HttpContext.Current.User.Identity.Name)
	Else
		item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
	End If
	 
		End Sub
		
		
		#End Region
		
		
		#Region "Schema Accessor"
	
		Public Shared ReadOnly Property Pk_ContaGerenciaBufeteColumn() As TableSchema.TableColumn
			Get
				' Positional lookup: index 0 is the primary key only because GetTableSchema adds
				' that column first.
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_ContaGerenciaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property NomeCategoriaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property AbreviaturaSectorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property DescriminacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property

		Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property

		Public Shared ReadOnly Property DebitoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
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
				' Index 10 is the last of the eleven columns added in GetTableSchema.
				Return Schema.Columns(10)
			End Get
		End Property

		
		#End Region


End Class
End Namespace
