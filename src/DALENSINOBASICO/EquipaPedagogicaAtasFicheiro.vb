' Maps one row of table M_EquipaPedagogicaAtasFicheiro in provider SubSonicProviderEnsinoBasico as
' a SubSonic ActiveRecord with nine columns: an auto-increment integer key, two nullable integer
' links and three date/user audit pairs. GetTableSchema builds the table description once, keeps
' it in BaseSchema and registers it with the provider. The constructors, Schema, CreateQuery and
' the positional column accessors all reach it through SetSQLProps. Typed properties read and
' write by the names in Columns, turning nulls into 0 or 1 January 1900, while HasValue companions
' show or set real nulls. Shared Insert and Update fill a fresh instance and save it under the
' current web or thread user name.
#Region "Usings"

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic

Imports System.Web
Imports System.Xml.Linq
Imports System.Threading

Imports InovarMais.Core

#End Region


Namespace LorroTix.DALENSINOBASICO
#Region "EquipaPedagogicaAtasFicheiro Class"
	<Serializable()> _
	Public Class EquipaPedagogicaAtasFicheiro
		Inherits ActiveRecord(Of EquipaPedagogicaAtasFicheiro)
		
		#Region ".ctors and Default Settings"
		''' <summary>
		''' Schema setup must come first so SetDefaults and MarkNew act on a known column set;
		''' MarkNew flags the object as new, so a later Save inserts a row.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults
			MarkNew()
		End Sub
		
		''' <summary>
		''' Unlike the parameterless constructor, SetDefaults is not run here: with True
		''' ForceDefaults runs instead, and with False no default step runs, so columns start unset.
		''' </summary>
		Public  Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		
		''' <summary>
		''' Shared by the parameterless, key and column-value constructors so they all apply
		''' defaults the same way.
		''' </summary>
		Private  Sub InitSetDefaults()
		SetDefaults
		End Sub
		
		''' <summary>
		''' Defaults are applied before LoadByKey, so loaded values replace them; unlike the first
		''' two constructors, MarkNew is not called here.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by any column name and value instead of the key; the column names are the strings
		''' held in Columns.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		    SetSQLProps()
		    InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		''' <summary>
		''' Runs at the start of every constructor and from Schema on first use, so the table
		''' description exists before any column is read or written.
		''' </summary>
		Protected Shared Sub SetSQLProps()
            GetTableSchema()
		End Sub
		
		''' <summary>
		''' Lazy entry point for shared callers such as CreateQuery and the typed column properties,
		''' which may run before any instance has been created.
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
			' The IsSchemaInitialized guard makes the build happen once; later calls reuse the
			' table already stored in BaseSchema.
			If Not IsSchemaInitialized Then        
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("M_EquipaPedagogicaAtasFicheiro", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
				' The column list starts empty and is filled in the exact order below, which fixes
				' each column's index.
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPk_EquipaPedagogicaAtasFicheiro As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPk_EquipaPedagogicaAtasFicheiro.ColumnName = "PK_EquipaPedagogicaAtasFicheiro"
				colvarPk_EquipaPedagogicaAtasFicheiro.DataType = DbType.Int32
				colvarPk_EquipaPedagogicaAtasFicheiro.MaxLength = 0
				' The database assigns this key on insert, which is why Insert takes no key
				' argument and Update must be given one.
				colvarPk_EquipaPedagogicaAtasFicheiro.AutoIncrement = True
				colvarPk_EquipaPedagogicaAtasFicheiro.IsNullable = False
				colvarPk_EquipaPedagogicaAtasFicheiro.IsPrimaryKey = True
				colvarPk_EquipaPedagogicaAtasFicheiro.IsForeignKey = False
				colvarPk_EquipaPedagogicaAtasFicheiro.IsReadOnly = False
				
					' Index 0; the typed column properties at the end of the class depend on this
					' position.
					schema.Columns.Add(colvarPk_EquipaPedagogicaAtasFicheiro)
				
				Dim colvarFk_FicheirosEquipaPedagogicaActas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_FicheirosEquipaPedagogicaActas.ColumnName = "FK_FicheirosEquipaPedagogicaActas"
				colvarFk_FicheirosEquipaPedagogicaActas.DataType = DbType.Int32
				colvarFk_FicheirosEquipaPedagogicaActas.MaxLength = 0
				colvarFk_FicheirosEquipaPedagogicaActas.AutoIncrement = false
				' Nullable, which is why the property getter maps a null to 0 and a HasValue
				' companion exists; IsForeignKey is False, so the schema records no relation.
				colvarFk_FicheirosEquipaPedagogicaActas.IsNullable = True
				colvarFk_FicheirosEquipaPedagogicaActas.IsPrimaryKey = False
				colvarFk_FicheirosEquipaPedagogicaActas.IsForeignKey = False
				colvarFk_FicheirosEquipaPedagogicaActas.IsReadOnly = False
				
					schema.Columns.Add(colvarFk_FicheirosEquipaPedagogicaActas)
				
				Dim colvarFk_EquipaPedagogicaAta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFk_EquipaPedagogicaAta.ColumnName = "FK_EquipaPedagogicaAta"
				colvarFk_EquipaPedagogicaAta.DataType = DbType.Int32
				colvarFk_EquipaPedagogicaAta.MaxLength = 0
				colvarFk_EquipaPedagogicaAta.AutoIncrement = false
				' Also nullable with no relation recorded; this column is index 2.
				colvarFk_EquipaPedagogicaAta.IsNullable = True
				colvarFk_EquipaPedagogicaAta.IsPrimaryKey = False
				colvarFk_EquipaPedagogicaAta.IsForeignKey = False
				colvarFk_EquipaPedagogicaAta.IsReadOnly = False
				
					schema.Columns.Add(colvarFk_EquipaPedagogicaAta)
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				' Nullable DateTime; the CreatedOn getter returns 1 January 1900 when it is null.
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				
					schema.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				' AnsiString capped at 255 characters, the same limit as ModifiedBy and DeletedBy.
				colvarCreatedBy.MaxLength = 255
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				
					schema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				
					schema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 255
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				
					schema.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = false
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				
					schema.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 255
				colvarDeletedBy.AutoIncrement = false
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				
					schema.Columns.Add(colvarDeletedBy)
				
				' Stored so Schema and the typed column properties return this table on every
				' later call.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_EquipaPedagogicaAtasFicheiro",schema)
			End If
		End Sub
		
		#End Region
		
		#Region "Query Accessor"
		''' <summary>
		''' Goes through Schema rather than BaseSchema, so the table is built if this is the first
		''' use of the class.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
		
		<XmlAttribute("Pk_EquipaPedagogicaAtasFicheiro")> _
		Public Property Pk_EquipaPedagogicaAtasFicheiro As Integer
			Get
				' The key is read as a plain Integer with no null handling, matching its
				' non-nullable column.
				Return GetColumnValue(Of Integer)(Columns.Pk_EquipaPedagogicaAtasFicheiro)
			End Get
			Set
				SetColumnValue(Columns.Pk_EquipaPedagogicaAtasFicheiro, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_FicheirosEquipaPedagogicaActas")> _
		Public Property Fk_FicheirosEquipaPedagogicaActas As Integer
			Get
				' A null link reads as 0, so 0 and null look the same here; use
				' Fk_FicheirosEquipaPedagogicaActasHasValue to tell them apart.
				Dim result As Integer? = GetColumnValue(Of integer?)(columns.Fk_FicheirosEquipaPedagogicaActas)
				If(not result.HasValue)
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set
				' Always writes a concrete value: assigning 0 stores 0, never null.
				SetColumnValue(columns.Fk_FicheirosEquipaPedagogicaActas, value)
			End Set
		End Property
		
		<XmlIgnore> _
		Public Property Fk_FicheirosEquipaPedagogicaActasHasValue As Boolean
			Get
				Return GetColumnValue(Of integer?)(Columns.Fk_FicheirosEquipaPedagogicaActas).HasValue
			End Get
			Set
				' Current null state, read before any change so that True does not overwrite an
				' existing value.
				Dim result As Boolean = GetColumnValue(Of integer?)(Columns.Fk_FicheirosEquipaPedagogicaActas).HasValue

				' Example: False writes null; True on a stored 42 leaves 42; True on a null writes
				' 0.
				If not value Then
				 SetColumnValue(Columns.Fk_FicheirosEquipaPedagogicaActas, Nothing)
				elseIf value and not result
					SetColumnValue(Columns.Fk_FicheirosEquipaPedagogicaActas, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_EquipaPedagogicaAta")> _
		Public Property Fk_EquipaPedagogicaAta As Integer
			Get
				' Same null-to-0 mapping as the other link; check Fk_EquipaPedagogicaAtaHasValue
				' to distinguish null.
				Dim result As Integer? = GetColumnValue(Of integer?)(columns.Fk_EquipaPedagogicaAta)
				If(not result.HasValue)
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set
				SetColumnValue(columns.Fk_EquipaPedagogicaAta, value)
			End Set
		End Property
		
		<XmlIgnore> _
		Public Property Fk_EquipaPedagogicaAtaHasValue As Boolean
			Get
				Return GetColumnValue(Of integer?)(Columns.Fk_EquipaPedagogicaAta).HasValue
			End Get
			Set
				Dim result As Boolean = GetColumnValue(Of integer?)(Columns.Fk_EquipaPedagogicaAta).HasValue

				If not value Then
				 SetColumnValue(Columns.Fk_EquipaPedagogicaAta, Nothing)
				elseIf value and not result
					SetColumnValue(Columns.Fk_EquipaPedagogicaAta, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As Date
			Get
				Dim result As Date? = GetColumnValue(Of date?)(columns.CreatedOn)
				If(not result.HasValue)
					' Null dates read as 1 January 1900, so callers compare against that date or
					' use CreatedOnHasValue.
					Return new Date(1900,1,1)
				Else
					Return result.Value
				End If
			End Get
			Set
				SetColumnValue(columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore> _
		Public Property CreatedOnHasValue As Boolean
			Get
				Return GetColumnValue(Of date?)(Columns.CreatedOn).HasValue
			End Get
			Set
				Dim result As Boolean = GetColumnValue(Of date?)(Columns.CreatedOn).HasValue

				If not value Then
				 SetColumnValue(Columns.CreatedOn, Nothing)
				elseIf value and not result
					' Turning a null date on stores the same 1900 date the getter returns, so get
					' and set agree.
					SetColumnValue(Columns.CreatedOn, new Date(1900,1,1))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				' Strings get no substitute value: whatever GetColumnValue gives for a null is
				' returned as is.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As Date
			Get
				Dim result As Date? = GetColumnValue(Of date?)(columns.ModifiedOn)
				If(not result.HasValue)
					' Same 1900 fallback as CreatedOn.
					Return new Date(1900,1,1)
				Else
					Return result.Value
				End If
			End Get
			Set
				SetColumnValue(columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				Return GetColumnValue(Of date?)(Columns.ModifiedOn).HasValue
			End Get
			Set
				Dim result As Boolean = GetColumnValue(Of date?)(Columns.ModifiedOn).HasValue

				If not value Then
				 SetColumnValue(Columns.ModifiedOn, Nothing)
				elseIf value and not result
					' Same rule as CreatedOnHasValue: only a null date becomes 1 January 1900.
					SetColumnValue(Columns.ModifiedOn, new Date(1900,1,1))
				End If
			End Set
		End Property
		
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set
				' The value is passed through as given, including Nothing.
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn As Date
			Get
				Dim result As Date? = GetColumnValue(Of date?)(columns.DeletedOn)
				If(not result.HasValue)
					' Same 1900 fallback, so a stored DeletedOn of 1 January 1900 cannot be told
					' from null without DeletedOnHasValue.
					Return new Date(1900,1,1)
				Else
					Return result.Value
				End If
			End Get
			Set
				SetColumnValue(columns.DeletedOn, value)
			End Set
		End Property
		
		<XmlIgnore> _
		Public Property DeletedOnHasValue As Boolean
			Get
				Return GetColumnValue(Of date?)(Columns.DeletedOn).HasValue
			End Get
			Set
				Dim result As Boolean = GetColumnValue(Of date?)(Columns.DeletedOn).HasValue

				If not value Then
				 ' False clears the date back to null.
				 SetColumnValue(Columns.DeletedOn, Nothing)
				elseIf value and not result
					SetColumnValue(Columns.DeletedOn, new Date(1900,1,1))
				End If
			End Set
		End Property
		
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set
				' Passed through unchanged, like CreatedBy and ModifiedBy.
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Column-name strings used as keys by every property getter and setter; each must match a
		''' ColumnName in GetTableSchema exactly.
		''' </summary>
		Public Structure Columns
			
            	
			Dim x As Integer
			
			
			''' <summary>
			''' Spelled with upper-case PK, as in the schema, while the property name uses Pk.
			''' </summary>
			Public Shared Pk_EquipaPedagogicaAtasFicheiro As String ="PK_EquipaPedagogicaAtasFicheiro"
    	
			Public Shared Fk_FicheirosEquipaPedagogicaActas As String ="FK_FicheirosEquipaPedagogicaActas"
    	
			Public Shared Fk_EquipaPedagogicaAta As String ="FK_EquipaPedagogicaAta"
    	
			Public Shared CreatedOn As String = "CreatedOn"
			
			Public Shared CreatedBy As String = "CreatedBy"
			
			Public Shared ModifiedOn As String = "ModifiedOn"
			
			Public Shared ModifiedBy As String = "ModifiedBy"
			
			Public Shared DeletedOn As String = "DeletedOn"
			
			Public Shared DeletedBy As String = "DeletedBy"
						
			End Structure
		#End Region
		
		
	    #Region "Shared Insert"
		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(varFk_FicheirosEquipaPedagogicaActas As Integer,varFk_EquipaPedagogicaAta As Integer,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String,varDeletedOn As Date,varDeletedBy As String)
			' Uses the parameterless constructor, so the item is marked new and Save inserts,
			' leaving the key to the database. Every argument is written as a concrete value, so
			' this method never stores null in the link or date columns.
			Dim item As EquipaPedagogicaAtasFicheiro = New EquipaPedagogicaAtasFicheiro()
			
				item.Fk_FicheirosEquipaPedagogicaActas = varFk_FicheirosEquipaPedagogicaActas
					
				item.Fk_EquipaPedagogicaAta = varFk_EquipaPedagogicaAta
					
				item.CreatedOn = varCreatedOn
					
				item.CreatedBy = varCreatedBy
					
				item.ModifiedOn = varModifiedOn
					
				item.ModifiedBy = varModifiedBy
					
				item.DeletedOn = varDeletedOn
					
				item.DeletedBy = varDeletedBy
					
		 ' The user name handed to Save comes from the current ASP.NET request when there is one,
		 ' otherwise from the thread's principal, so the method also works outside a web request.
		 If(System.Web.HttpContext.Current IsNot Nothing) Then
      item.Save(HttpContext.Current.User.Identity.Name)
    Else
        item.Save(Thread.CurrentPrincipal.Identity.Name)
    End If
    End Sub
		#End Region
		
		#Region "Shared Update"
		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(varPk_EquipaPedagogicaAtasFicheiro As Integer,varFk_FicheirosEquipaPedagogicaActas As Integer,varFk_EquipaPedagogicaAta As Integer,varCreatedOn As Date,varCreatedBy As String,varModifiedOn As Date,varModifiedBy As String,varDeletedOn As Date,varDeletedBy As String)
			' Builds an unloaded instance rather than reading the row, so every column, including
			' the created fields, is overwritten with the arguments.
			Dim item As EquipaPedagogicaAtasFicheiro = New EquipaPedagogicaAtasFicheiro()
				
                ' The key identifies the row to update.
                item.Pk_EquipaPedagogicaAtasFicheiro = varPk_EquipaPedagogicaAtasFicheiro
				
				item.Fk_FicheirosEquipaPedagogicaActas = varFk_FicheirosEquipaPedagogicaActas
				
				item.Fk_EquipaPedagogicaAta = varFk_EquipaPedagogicaAta
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
				item.DeletedOn = varDeletedOn
				
				item.DeletedBy = varDeletedBy
				
				' Clears the new flag the constructor set; without it Save would insert a second
				' row instead of updating.
				item.IsNew = false
				
		 If(System.Web.HttpContext.Current IsNot Nothing) Then
      item.Save(HttpContext.Current.User.Identity.Name)
    Else
        item.Save(Thread.CurrentPrincipal.Identity.Name)
    End If
    End Sub
		
		
        #End Region
        
	#Region "Typed Columns"
	
        
        ''' <summary>
        ''' Each typed column property reads Schema.Columns by position, so indexes 0 to 8 must
        ''' follow the Add order in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_EquipaPedagogicaAtasFicheiroColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property Fk_FicheirosEquipaPedagogicaActasColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property Fk_EquipaPedagogicaAtaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        
        
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 3 is CreatedOn because it was the fourth column added.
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
                ' Index 8, the last of the nine columns added.
                Return Schema.Columns(8)
            End Get
        End Property
        
	#End Region	

	End Class

#End Region
End Namespace
