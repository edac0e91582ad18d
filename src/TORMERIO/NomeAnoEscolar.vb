' Maps one row of the dbo.D_NomeAnoEscolar table onto a SubSonic ActiveRecord and describes its
' six columns once in a shared schema, which is registered with the
' "SubSonicProviderIdentificacao" provider. Every constructor builds or reuses that schema before
' touching values, then either marks the record as new or loads it by key or by one column value.
' The typed properties read and write the base class's column store through the names held in the
' Columns structure. The shared Insert and Update helpers fill a fresh record and save it under
' the current web or thread user name.
Option Strict On
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel

Namespace LorroTix.TORMERIO
	''' <summary>
	''' ActiveRecord class which wraps the D_NomeAnoEscolar table.
	''' </summary>
	
	<Serializable()> _
	Public Class NomeAnoEscolar
		Inherits ActiveRecord(Of NomeAnoEscolar)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Sets the schema first, then applies the base class defaults, and finally calls MarkNew
		''' so that a later Save inserts a row instead of updating one.
		''' </summary>
		Public Sub New()
		
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
			
		End Sub
	
		''' <summary>
		''' When useDatabaseDefaults is False, no defaults are applied at all, unlike the
		''' parameterless constructor. When it is True, ForceDefaults applies the schema's
		''' DefaultSetting values, such as "('')" on the two name columns.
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
		''' Defaults are set before LoadByKey runs, so any column the load fills replaces its
		''' default value.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			 
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
			 
		End Sub
		
		''' <summary>
		''' Pass one of the Columns constants as columnName so that it matches a column declared in
		''' GetTableSchema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
			
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
	
		''' <summary>
		''' This is shared so that the static Schema property can build the schema without an
		''' instance.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
	
		Public Overloads Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				' Builds the schema lazily, so static members such as CreateQuery and the typed
				' column accessors work before any record has been constructed.
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		
		Private Shared Sub GetTableSchema()
			
			' The IsSchemaInitialized guard means the table description is built once for the
			' type, and later constructors reuse BaseSchema.
			If Not IsSchemaInitialized Then 
				'Schema declaration
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("D_NomeAnoEscolar", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns
				
				Dim colvarPkNomeAnoEscolar as TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPkNomeAnoEscolar.ColumnName = "PK_NomeAnoEscolar"
				colvarPkNomeAnoEscolar.DataType = DbType.Int32
				colvarPkNomeAnoEscolar.MaxLength = 0
				' The database generates this key on insert, which is why Insert never sets
				' Pk_NomeAnoEscolar.
				colvarPkNomeAnoEscolar.AutoIncrement = true
				colvarPkNomeAnoEscolar.IsNullable = false
				colvarPkNomeAnoEscolar.IsPrimaryKey = true
				colvarPkNomeAnoEscolar.IsForeignKey = false
				colvarPkNomeAnoEscolar.IsReadOnly = false
				
					schemaTable.Columns.Add(colvarPkNomeAnoEscolar)
				
				Dim colvarDesignacao as TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDesignacao.ColumnName = "Designacao"
				colvarDesignacao.DataType = DbType.AnsiString
				' Designacao is limited to 10 ANSI characters, while the two name columns allow
				' 250.
				colvarDesignacao.MaxLength = 10
				colvarDesignacao.AutoIncrement = false
				colvarDesignacao.IsNullable = true
				colvarDesignacao.IsPrimaryKey = false
				colvarDesignacao.IsForeignKey = false
				colvarDesignacao.IsReadOnly = false
				
					schemaTable.Columns.Add(colvarDesignacao)
				
				Dim colvarOrdemNoNivel as TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarOrdemNoNivel.ColumnName = "OrdemNoNivel"
				colvarOrdemNoNivel.DataType = DbType.Int32
				colvarOrdemNoNivel.MaxLength = 0
				colvarOrdemNoNivel.AutoIncrement = false
				colvarOrdemNoNivel.IsNullable = true
				colvarOrdemNoNivel.IsPrimaryKey = false
				colvarOrdemNoNivel.IsForeignKey = false
				colvarOrdemNoNivel.IsReadOnly = false
				
					schemaTable.Columns.Add(colvarOrdemNoNivel)
				
				Dim colvarFkNivelEnsino as TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkNivelEnsino.ColumnName = "FK_NivelEnsino"
				colvarFkNivelEnsino.DataType = DbType.Int32
				colvarFkNivelEnsino.MaxLength = 0
				colvarFkNivelEnsino.AutoIncrement = false
				colvarFkNivelEnsino.IsNullable = true
				colvarFkNivelEnsino.IsPrimaryKey = false
				colvarFkNivelEnsino.IsForeignKey = false
				colvarFkNivelEnsino.IsReadOnly = false
				
					schemaTable.Columns.Add(colvarFkNivelEnsino)
				
				Dim colvarNomeAbreviadoParaTurma as TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNomeAbreviadoParaTurma.ColumnName = "NomeAbreviadoParaTurma"
				colvarNomeAbreviadoParaTurma.DataType = DbType.AnsiString
				colvarNomeAbreviadoParaTurma.MaxLength = 250
				colvarNomeAbreviadoParaTurma.AutoIncrement = false
				' The column is not nullable, and its DefaultSetting "('')" is the database
				' default expression that ForceDefaults relies on.
				colvarNomeAbreviadoParaTurma.IsNullable = false
				colvarNomeAbreviadoParaTurma.IsPrimaryKey = false
				colvarNomeAbreviadoParaTurma.IsForeignKey = false
				colvarNomeAbreviadoParaTurma.IsReadOnly = false
				colvarNomeAbreviadoParaTurma.DefaultSetting = "('')"
				
					schemaTable.Columns.Add(colvarNomeAbreviadoParaTurma)
				
				Dim colvarNomeExtensoParaTurma as TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarNomeExtensoParaTurma.ColumnName = "NomeExtensoParaTurma"
				colvarNomeExtensoParaTurma.DataType = DbType.AnsiString
				colvarNomeExtensoParaTurma.MaxLength = 250
				colvarNomeExtensoParaTurma.AutoIncrement = false
				colvarNomeExtensoParaTurma.IsNullable = false
				colvarNomeExtensoParaTurma.IsPrimaryKey = false
				colvarNomeExtensoParaTurma.IsForeignKey = false
				colvarNomeExtensoParaTurma.IsReadOnly = false
				colvarNomeExtensoParaTurma.DefaultSetting = "('')"
				
					schemaTable.Columns.Add(colvarNomeExtensoParaTurma)
				
				' BaseSchema is assigned before the schema is added to the provider, so the Schema
				' property and provider-side queries by table name both see the same instance.
				BaseSchema = schemaTable
				' Add this schema to the provider.
				' So we can query it later.
				DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_NomeAnoEscolar",schemaTable)
			End If
		End Sub
		
		''' <summary>
		''' Going through Schema guarantees the table description exists before the query is built.
		''' </summary>
		Public shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
			
		#Region "Props"
		  
		<XmlAttribute("Pk_NomeAnoEscolar")> _
		Public Property Pk_NomeAnoEscolar() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_NomeAnoEscolar)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_NomeAnoEscolar, value)
			End Set
		End Property
		  
		<XmlAttribute("Designacao")> _
		Public Property Designacao() As String
			Get
				Return GetColumnValue(Of String)(Columns.Designacao)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.Designacao, value)
			End Set
		End Property
		  
		<XmlAttribute("OrdemNoNivel")> _
		Public Property OrdemNoNivel() As Integer
			Get
				' A NULL in the column comes back as 0, so a stored 0 and a NULL cannot be told
				' apart here. Check OrdemNoNivelHasValue when that matters.
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.OrdemNoNivel)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.OrdemNoNivel, value)
			End Set
		End Property
		
		<XmlIgnore()> _   
		Public Property OrdemNoNivelHasValue() As Boolean
		    Get
		        ' Reports whether the nullable column currently holds a value, without the 0
		        ' substitution done by OrdemNoNivel.
		        If GetColumnValue(Of Nullable(Of Integer))(Columns.OrdemNoNivel) Is Nothing Then
		            Return False
		        Else
		            Return True
		        End If
		    End Get
		    Set(ByVal value As Boolean)
		        Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.OrdemNoNivel)
		        ' Setting False writes NULL. Setting True only acts when the column is NULL, where
		        ' it writes 0. Setting True on a column that already holds a value such as 5
		        ' leaves the 5 unchanged.
		        If value = False Then
		            SetColumnValue(Columns.OrdemNoNivel, Nothing)
		        ElseIf value And currentValue Is Nothing Then
					 ' New Integer() is 0, so the column becomes non-NULL with a zero value.
					 SetColumnValue(Columns.OrdemNoNivel, New Integer())
		        End If
		    End Set
		End Property
		  
		<XmlAttribute("Fk_NivelEnsino")> _
		Public Property Fk_NivelEnsino() As Integer
			Get
				' This getter follows the same NULL-to-0 rule as OrdemNoNivel, so an unset
				' FK_NivelEnsino also reads as 0.
				Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino)
				If Not columnValue.HasValue Then
					Return 0
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_NivelEnsino, value)
			End Set
		End Property
		
		<XmlIgnore()> _   
		Public Property Fk_NivelEnsinoHasValue() As Boolean
		    Get
		        If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino) Is Nothing Then
		            Return False
		        Else
		            Return True
		        End If
		    End Get
		    Set(ByVal value As Boolean)
		        Dim currentValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_NivelEnsino)
		        ' This setter follows the same rules as OrdemNoNivelHasValue: False stores NULL,
		        ' and True stores 0 only when the column was NULL.
		        If value = False Then
		            SetColumnValue(Columns.Fk_NivelEnsino, Nothing)
		        ElseIf value And currentValue Is Nothing Then
					 SetColumnValue(Columns.Fk_NivelEnsino, New Integer())
		        End If
		    End Set
		End Property
		  
		<XmlAttribute("NomeAbreviadoParaTurma")> _
		Public Property NomeAbreviadoParaTurma() As String
			Get
				Return GetColumnValue(Of String)(Columns.NomeAbreviadoParaTurma)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NomeAbreviadoParaTurma, value)
			End Set
		End Property
		  
		<XmlAttribute("NomeExtensoParaTurma")> _
		Public Property NomeExtensoParaTurma() As String
			Get
				Return GetColumnValue(Of String)(Columns.NomeExtensoParaTurma)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.NomeExtensoParaTurma, value)
			End Set
		End Property
		
		#End Region
		
		
		#Region "Columns"
		
		''' <summary>
		''' The record comes from the parameterless constructor, so it is marked new and saved as an
		''' insert. Because both integer arguments are plain Integer, this path always stores a
		''' number in OrdemNoNivel and FK_NivelEnsino, never NULL.
		''' </summary>
		Public Shared Sub Insert( varDesignacao as String,varOrdemNoNivel as Integer,varFk_NivelEnsino as Integer,varNomeAbreviadoParaTurma as String,varNomeExtensoParaTurma as String)
		
			Dim item As new NomeAnoEscolar() 
		
			item.Designacao = varDesignacao
			
			item.OrdemNoNivel = varOrdemNoNivel
			
			item.Fk_NivelEnsino = varFk_NivelEnsino
			
			item.NomeAbreviadoParaTurma = varNomeAbreviadoParaTurma
			
			item.NomeExtensoParaTurma = varNomeExtensoParaTurma

			' Inside a web request, the audit name passed to Save comes from the request's user.
			' Otherwise it comes from the current thread's principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If

		End Sub
		
		
	    ''' <summary>
	    ''' Nothing is loaded from the database first. Every column is overwritten with the
	    ''' arguments, so a caller must pass the current values of any fields it does not mean to
	    ''' change.
	    ''' </summary>
	    Public Shared Overloads Sub Update(varPk_NomeAnoEscolar as Integer,varDesignacao as String,varOrdemNoNivel as Integer,varFk_NivelEnsino as Integer,varNomeAbreviadoParaTurma as String,varNomeExtensoParaTurma as String)
			Dim item As new NomeAnoEscolar()
	    
			item.Pk_NomeAnoEscolar = varPk_NomeAnoEscolar
				
			item.Designacao = varDesignacao
	
			item.OrdemNoNivel = varOrdemNoNivel
	
			item.Fk_NivelEnsino = varFk_NivelEnsino
	
			item.NomeAbreviadoParaTurma = varNomeAbreviadoParaTurma
	
			item.NomeExtensoParaTurma = varNomeExtensoParaTurma
	
			' Clearing IsNew makes Save issue an update keyed by Pk_NomeAnoEscolar instead of an
			' insert.
			item.IsNew = false
		   
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
	    End Sub
	    
	    
		#End Region
		
    	
		#Region "Typed Columns"
    	
		Public Shared ReadOnly Property Pk_NomeAnoEscolarColumn() As TableSchema.TableColumn
			Get
				' The indexes 0 to 5 follow the order in which GetTableSchema adds the columns, so
				' reordering those Add calls would change what each accessor returns.
				Return Schema.Columns(0)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property DesignacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property OrdemNoNivelColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property Fk_NivelEnsinoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property NomeAbreviadoParaTurmaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		
		Public Shared ReadOnly Property NomeExtensoParaTurmaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		#End Region	
    	
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names used by the property getters and setters. The values
		''' must match the ColumnName strings in GetTableSchema, such as "PK_NomeAnoEscolar", even
		''' where the property name differs in case.
		''' </summary>
		Public Structure Columns
			
			 ''' <summary>
			 ''' A Visual Basic structure must declare at least one instance member, and this field
			 ''' fills that requirement alongside the shared names.
			 ''' </summary>
			 Dim x As Integer
			 Public Shared Pk_NomeAnoEscolar As String = "PK_NomeAnoEscolar"
			 Public Shared Designacao As String = "Designacao"
			 Public Shared OrdemNoNivel As String = "OrdemNoNivel"
			 Public Shared Fk_NivelEnsino As String = "FK_NivelEnsino"
			 Public Shared NomeAbreviadoParaTurma As String = "NomeAbreviadoParaTurma"
			 Public Shared NomeExtensoParaTurma As String = "NomeExtensoParaTurma"
		End Structure
		#End Region
	End Class
End Namespace
