' Maps the dbo.T_EmpresaLocalEntrada table to an ActiveRecord object, where each instance holds
' one row whose column values are read and written through typed properties. The table schema is
' built once, on the first constructor call or Schema access. It is stored in BaseSchema and
' registered with the provider so later queries can find it. Nullable integer and date columns
' appear as plain values, each with a companion HasValue property that reports or clears the null.
' The shared Insert and Update helpers fill a fresh instance from their arguments and save it
' under the current web or thread user name.
Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlGeneration.Schema
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
	''' <summary>
	''' This is an ActiveRecord class which wraps the T_EmpresaLocalEntrada table.
	''' </summary>
	<Serializable()> _
	Public Class EmpresaLocalEntrada
	    Inherits ActiveRecord(Of EmpresaLocalEntrada)
	    #Region ".ctors and Default Settings"
	    
	    ''' <summary>
	    ''' Builds an unsaved row in a set order: schema first so column access works, then
	    ''' defaults, then MarkNew so Save issues an INSERT.
	    ''' </summary>
	    Public Sub New()
	        SetSQLProps
		    InitSetDefaults
		    MarkNew
	    End Sub
		
	    ''' <summary>
	    ''' With useDatabaseDefaults True, ForceDefaults applies the defaults; with False no
	    ''' defaults are set at all, unlike the parameterless constructor. Either way the row is
	    ''' marked new.
	    ''' </summary>
	    Public Sub New(ByVal useDatabaseDefaults As Boolean)
	        SetSQLProps
	        If useDatabaseDefaults Then
	            ForceDefaults
			End If
			MarkNew
	    End Sub
		
		Private Sub InitSetDefaults()
			SetDefaults
		End Sub
	    
	    ''' <summary>
	    ''' Loads the row whose primary key equals keyID; defaults are applied before the load, so
	    ''' any loaded value overwrites its default.
	    ''' </summary>
	    Public Sub New(ByVal keyID As Object)
			SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
	    End Sub
		 
	    ''' <summary>
	    ''' Loads by matching one column to a value, with the column named as in the Columns
	    ''' structure, e.g. New EmpresaLocalEntrada(Columns.Fk_Escola, 3).
	    ''' </summary>
	    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
	        SetSQLProps
	        InitSetDefaults
	        LoadByParam(columnName,columnValue)
	    End Sub
	    
	    ''' <summary>
	    ''' Every constructor and the Schema property funnel through this shared method into the
	    ''' same one-time schema build.
	    ''' </summary>
	    Protected Shared Sub SetSQLProps()
		    GetTableSchema()
	    End Sub
	    
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Builds the schema lazily when BaseSchema is still Nothing, so shared callers such as
		''' CreateQuery and the typed column properties work before any instance exists.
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
			' The IsSchemaInitialized guard makes repeat calls cheap and keeps the table from
			' being registered with the provider again.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("T_EmpresaLocalEntrada", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
				' Columns are added in a fixed order, and the typed column properties below read
				' them by index 0 to 7, so inserting or reordering a column here shifts those
				' indexes.
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns
				
				Dim colvarPkEmpresaLocalEntrada As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPkEmpresaLocalEntrada.ColumnName = "PK_EmpresaLocalEntrada"
				colvarPkEmpresaLocalEntrada.DataType = DbType.Int32
				colvarPkEmpresaLocalEntrada.MaxLength = 0
				' Identity key assigned by the database on insert, which is why Insert never sets
				' it.
				colvarPkEmpresaLocalEntrada.AutoIncrement = true
				colvarPkEmpresaLocalEntrada.IsNullable = false
				colvarPkEmpresaLocalEntrada.IsPrimaryKey = true
				colvarPkEmpresaLocalEntrada.IsForeignKey = false
				colvarPkEmpresaLocalEntrada.IsReadOnly = false
				
					schemaTable.Columns.Add(colvarPkEmpresaLocalEntrada)
				
				Dim colvarFkEmpresa As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkEmpresa.ColumnName = "FK_Empresa"
				colvarFkEmpresa.DataType = DbType.Int32
				colvarFkEmpresa.MaxLength = 0
				colvarFkEmpresa.AutoIncrement = false
				' Nullable in the database; the Fk_Empresa property reads that null as 0, and
				' Fk_EmpresaHasValue tells the two apart.
				colvarFkEmpresa.IsNullable = true
				colvarFkEmpresa.IsPrimaryKey = false
				colvarFkEmpresa.IsForeignKey = false
				colvarFkEmpresa.IsReadOnly = false
				
					schemaTable.Columns.Add(colvarFkEmpresa)
				
				Dim colvarFkLocalEntrada As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkLocalEntrada.ColumnName = "FK_LocalEntrada"
				colvarFkLocalEntrada.DataType = DbType.Int32
				colvarFkLocalEntrada.MaxLength = 0
				colvarFkLocalEntrada.AutoIncrement = false
				colvarFkLocalEntrada.IsNullable = true
				colvarFkLocalEntrada.IsPrimaryKey = false
				colvarFkLocalEntrada.IsForeignKey = false
				colvarFkLocalEntrada.IsReadOnly = false
				
					schemaTable.Columns.Add(colvarFkLocalEntrada)
				
				Dim colvarFkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkEscola.ColumnName = "FK_Escola"
				colvarFkEscola.DataType = DbType.Int32
				colvarFkEscola.MaxLength = 0
				colvarFkEscola.AutoIncrement = false
				colvarFkEscola.IsNullable = true
				colvarFkEscola.IsPrimaryKey = false
				colvarFkEscola.IsForeignKey = false
				colvarFkEscola.IsReadOnly = false
				
					schemaTable.Columns.Add(colvarFkEscola)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				
					schemaTable.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				' Non-Unicode text column limited to 50 characters; ModifiedBy uses the same
				' definition.
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				
					schemaTable.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				
					schemaTable.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				
					schemaTable.Columns.Add(colvarModifiedBy)
				
				' Stored before registration so that Schema returns this table from now on.
				BaseSchema = schemaTable
				' add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderGallerex").AddSchema("T_EmpresaLocalEntrada",schemaTable)
			End If
		End Sub
		
		''' <summary>
		''' Starts a query over this table, building the schema first if needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region	
		
		#Region "Props"
		
		<XmlAttribute("Pk_EmpresaLocalEntrada")> _
		Public Property Pk_EmpresaLocalEntrada() As Integer 
			Get
				' Non-nullable identity, so it is read directly as Integer with no null handling.
				Return GetColumnValue(Of Integer)(Columns.Pk_EmpresaLocalEntrada)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_EmpresaLocalEntrada, value)
			End Set
		End Property
		  
		<XmlAttribute("Fk_Empresa")> _
		Public Property Fk_Empresa() As Integer 
			Get
				' Null reads as 0, so a caller cannot tell a null from a stored 0 without
				' Fk_EmpresaHasValue.
				Dim varFk_Empresa As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Empresa)
				If Not varFk_Empresa.HasValue Then
					Return 0
				Else 
					Return varFk_Empresa.Value
				End If 
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Empresa, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_EmpresaHasValue() As Boolean
			Get
				If Not GetColumnValue(Of Integer?)(Columns.Fk_Empresa).HasValue Then
					Return false
				Else 
					Return true
				End If 
			End Get
			
			Set(ByVal value As Boolean)
				' Setting False stores a database null. Setting True writes 0 only when the column
				' is currently null and leaves any existing value alone, e.g. a stored 7 stays 7
				' after Fk_EmpresaHasValue = True.
				Dim varFk_Empresa As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Empresa)
				If value = false Then
					SetColumnValue(Columns.Fk_Empresa, Nothing)
				ElseIf value And Not varFk_Empresa.HasValue Then
					SetColumnValue(Columns.Fk_Empresa,0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Fk_LocalEntrada")> _
		Public Property Fk_LocalEntrada() As Integer 
			Get
				' Same null-to-0 mapping as Fk_Empresa.
				Dim varFk_LocalEntrada As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_LocalEntrada)
				If Not varFk_LocalEntrada.HasValue Then
					Return 0
				Else 
					Return varFk_LocalEntrada.Value
				End If 
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_LocalEntrada, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_LocalEntradaHasValue() As Boolean
			Get
				If Not GetColumnValue(Of Integer?)(Columns.Fk_LocalEntrada).HasValue Then
					Return false
				Else 
					Return true
				End If 
			End Get
			
			Set(ByVal value As Boolean)
				' Same rule as Fk_EmpresaHasValue: False clears to null, and True fills in 0 only
				' when the column is null.
				Dim varFk_LocalEntrada As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_LocalEntrada)
				If value = false Then
					SetColumnValue(Columns.Fk_LocalEntrada, Nothing)
				ElseIf value And Not varFk_LocalEntrada.HasValue Then
					SetColumnValue(Columns.Fk_LocalEntrada,0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Fk_Escola")> _
		Public Property Fk_Escola() As Integer 
			Get
				' Null reads as 0; use Fk_EscolaHasValue to tell it from a stored 0.
				Dim varFk_Escola As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
				If Not varFk_Escola.HasValue Then
					Return 0
				Else 
					Return varFk_Escola.Value
				End If 
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Escola, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_EscolaHasValue() As Boolean
			Get
				If Not GetColumnValue(Of Integer?)(Columns.Fk_Escola).HasValue Then
					Return false
				Else 
					Return true
				End If 
			End Get
			
			Set(ByVal value As Boolean)
				' False clears to null; True writes 0 only into a null column.
				Dim varFk_Escola As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
				If value = false Then
					SetColumnValue(Columns.Fk_Escola, Nothing)
				ElseIf value And Not varFk_Escola.HasValue Then
					SetColumnValue(Columns.Fk_Escola,0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime 
			Get
				' A null date reads as 1 January 1900, the same value CreatedOnHasValue = True
				' writes into an empty column, so the getter and setter agree on the placeholder.
				Dim varCreatedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not varCreatedOn.HasValue Then
					Return new DateTime(1900, 1, 1)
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
				If Not GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
					Return false
				Else 
					Return true
				End If 
			End Get
			
			Set(ByVal value As Boolean)
				' True on a null column stores 1900-01-01, so the getter returns the same date
				' before and after; a date already set is kept.
				Dim varCreatedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If value = false Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not varCreatedOn.HasValue Then
					SetColumnValue(Columns.CreatedOn,new DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String 
			Get
				' Text columns are returned as stored, so a null comes back as Nothing, and there
				' is no HasValue companion.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime 
			Get
				' Uses the same 1900-01-01 placeholder for null as CreatedOn.
				Dim varModifiedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not varModifiedOn.HasValue Then
					Return new DateTime(1900, 1, 1)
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
				If Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
					Return false
				Else 
					Return true
				End If 
			End Get
			
			Set(ByVal value As Boolean)
				' False clears to null; True writes 1900-01-01 only when the column is null.
				Dim varModifiedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If value = false Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not varModifiedOn.HasValue Then
					SetColumnValue(Columns.ModifiedOn,new DateTime(1900, 1, 1))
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
		
		
		#Region "Inserts, Updates, Deletes and ExecuteScalars"
		
		''' <summary>
		''' The plain setters store exactly what is passed, so every nullable column receives a
		''' concrete value here, and a 0 or a 1900 date is written as given rather than as null.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Empresa As Integer,ByVal varFk_LocalEntrada As Integer,ByVal varFk_Escola As Integer,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String)
			Dim item As New EmpresaLocalEntrada()
			
			item.Fk_Empresa = varFk_Empresa
			
			item.Fk_LocalEntrada = varFk_LocalEntrada
			
			item.Fk_Escola = varFk_Escola
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
		    ' Under ASP.NET, Save receives the web request's user name; otherwise it receives the
		    ' current thread principal's name.
		    If System.Web.HttpContext.Current IsNot Nothing Then
		        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		    Else
		        item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
		    End If
		End Sub
		
		''' <summary>
		''' Writes over the row with this key without loading it first. Every column is set from the
		''' arguments, so each is overwritten with what the caller passes, including CreatedOn and
		''' CreatedBy.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_EmpresaLocalEntrada As Integer,ByVal varFk_Empresa As Integer,ByVal varFk_LocalEntrada As Integer,ByVal varFk_Escola As Integer,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String)
			Dim item As New EmpresaLocalEntrada()
			
				item.Pk_EmpresaLocalEntrada = varPk_EmpresaLocalEntrada
			
				item.Fk_Empresa = varFk_Empresa
			
				item.Fk_LocalEntrada = varFk_LocalEntrada
			
				item.Fk_Escola = varFk_Escola
			
				item.CreatedOn = varCreatedOn
			
				item.CreatedBy = varCreatedBy
			
				item.ModifiedOn = varModifiedOn
			
				item.ModifiedBy = varModifiedBy
			
			' Clearing IsNew makes Save issue an UPDATE keyed on the primary key instead of an
			' INSERT.
			item.IsNew = false
			If System.Web.HttpContext.Current IsNot Nothing Then
		        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		    Else
		        item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
		    End If
		End Sub
		
		#End Region
		
			
		#Region "Typed Columns"
		
		
        ''' <summary>
        ''' Index 0 matches the first column added in GetTableSchema, and each following property
        ''' relies on that same order.
        ''' </summary>
        Public Shared ReadOnly Property Pk_EmpresaLocalEntradaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
				
		Public Shared ReadOnly Property Fk_EmpresaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
				
		Public Shared ReadOnly Property Fk_LocalEntradaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
				
		Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
				
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
				
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
				
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
				
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
				
		#End Region

	#Region "Columns Struct"
	''' <summary>
	''' Column-name constants that the properties use to address values; each must match the
	''' ColumnName string set in GetTableSchema.
	''' </summary>
	Public Structure Columns
		
		 Dim x As Integer
		 Public Shared Pk_EmpresaLocalEntrada As String = "PK_EmpresaLocalEntrada"
		 Public Shared Fk_Empresa As String = "FK_Empresa"
		 Public Shared Fk_LocalEntrada As String = "FK_LocalEntrada"
		 Public Shared Fk_Escola As String = "FK_Escola"
		 Public Shared CreatedOn As String = "CreatedOn"
		 Public Shared CreatedBy As String = "CreatedBy"
		 Public Shared ModifiedOn As String = "ModifiedOn"
		 Public Shared ModifiedBy As String = "ModifiedBy"
		
	End Structure
	#End Region
	
	End Class
End Namespace
