' Maps one row of the U_ChangePasswordToken table, in the dbo schema of the
' SubSonicProviderIdentificacao provider, to an object that reads and writes its columns through
' the SubSonic ActiveRecord base. Each constructor first builds the shared table schema, which
' happens only once, and then either marks the record as new or loads an existing row. Typed
' properties read and write column values by the names held in the Columns structure. Null dates
' and null flags come back as fixed fallback values. The shared Insert and Update methods fill a
' fresh record from their arguments and save it under the current web or thread user's name.
Imports System.Threading
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.TORMERIO
	''' <summary>
	''' This is an ActiveRecord class which wraps the U_ChangePasswordToken table.
	''' </summary>
	<Serializable()> _
	Public Class U_ChangePasswordToken
        Inherits ActiveRecord(Of U_ChangePasswordToken)
		#Region ".ctors and Default Settings"

		''' <summary>
		''' The order of steps is the same in every constructor: the shared schema is built first
		''' and only then do defaults or loading run. Here MarkNew flags the record as not yet
		''' stored.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' When useDatabaseDefaults is True, the defaults come from ForceDefaults. When it is
		''' False, no defaults are applied at all, unlike the parameterless constructor, but the
		''' record is still marked new.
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
		''' Loads the row whose primary key PK_ChangePasswordToken equals keyID. Defaults are
		''' applied before loading, and MarkNew is not called, unlike the two constructors above.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads the record by matching one column against columnValue. The column is named as in
		''' the Columns structure, for example Columns.Token.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
        End Sub

		''' <summary>
		''' Called from each constructor and from Schema. The real work happens once, because
		''' GetTableSchema does nothing after the schema is initialized.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

		#End Region

		#Region "Schema and Query Accessor"

		''' <summary>
		''' Builds the schema on first use if it has not been set yet. This lets shared callers such
		''' as CreateQuery and the column properties use it before any instance exists.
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
		''' Builds the column list only while IsSchemaInitialized is false, then stores it in
		''' BaseSchema and registers it with the provider under the table name. The order in which
		''' columns are added fixes the indexes 0 to 9 used by the column properties further down,
		''' so inserting or reordering a column here shifts those indexes.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("U_ChangePasswordToken", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"

                ' Primary key, marked auto-increment and not nullable, so its value comes from the
                ' database rather than from Insert.
                Dim colvarPkChangePasswordToken As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPkChangePasswordToken.ColumnName = "PK_ChangePasswordToken"
				colvarPkChangePasswordToken.DataType = DbType.Int32
				colvarPkChangePasswordToken.MaxLength = 0
				colvarPkChangePasswordToken.AutoIncrement = True
				colvarPkChangePasswordToken.IsNullable = False
				colvarPkChangePasswordToken.IsPrimaryKey = True
				colvarPkChangePasswordToken.IsForeignKey = False
				colvarPkChangePasswordToken.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarPkChangePasswordToken)
				
				' Email and Token are variable ANSI strings of up to 255 characters, and both may
				' be null.
				Dim colvarEmail As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarEmail.ColumnName = "Email"
				colvarEmail.DataType = DbType.AnsiString
				colvarEmail.MaxLength = 255
				colvarEmail.AutoIncrement = False
				colvarEmail.IsNullable = True
				colvarEmail.IsPrimaryKey = False
				colvarEmail.IsForeignKey = False
				colvarEmail.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarEmail)
				
				Dim colvarToken As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarToken.ColumnName = "Token"
				colvarToken.DataType = DbType.AnsiString
				colvarToken.MaxLength = 255
				colvarToken.AutoIncrement = False
				colvarToken.IsNullable = True
				colvarToken.IsPrimaryKey = False
				colvarToken.IsForeignKey = False
				colvarToken.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarToken)
				
				' Nullable flag. The Ativo property reads null as False, and AtivoHasValue is the
				' way to tell null apart from a stored False.
				Dim colvarAtivo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarAtivo.ColumnName = "Ativo"
				colvarAtivo.DataType = DbType.Boolean
				colvarAtivo.MaxLength = 0
				colvarAtivo.AutoIncrement = False
				colvarAtivo.IsNullable = True
				colvarAtivo.IsPrimaryKey = False
				colvarAtivo.IsForeignKey = False
				colvarAtivo.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarAtivo)
				
				' The six audit columns pair a nullable DateTime with a nullable ANSI name of up
				' to 250 characters, one pair each for creation, modification and deletion.
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarCreatedOn)
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 250
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				
				schemaTable.Columns.Add(colvarDeletedBy)
				
				BaseSchema = schemaTable
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderIdentificacao").AddSchema("U_ChangePasswordToken",schemaTable)
			End If
		End Sub

		''' <summary>
		''' Starts a SubSonic Query against this table, building the schema first if needed through
		''' Schema.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function

		#End Region	

		#Region "Props"

		''' <summary>
		''' Auto-increment key. Setting it matters for Update, which uses it to address the existing
		''' row.
		''' </summary>
		<XmlAttribute("Pk_ChangePasswordToken")> _
		Public Property Pk_ChangePasswordToken() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_ChangePasswordToken)
			End Get
			Set(ByVal value As Integer)
			    SetColumnValue(Columns.Pk_ChangePasswordToken, value)
            End Set
		End Property
		  
		<XmlAttribute("Email")> _
		Public Property Email() As String
			Get
				Return GetColumnValue(Of String)(Columns.Email)
			End Get
			Set(ByVal value As String)
			    SetColumnValue(Columns.Email, value)
            End Set
		End Property
		  
		<XmlAttribute("Token")> _
		Public Property Token() As String
			Get
				Return GetColumnValue(Of String)(Columns.Token)
			End Get
			Set(ByVal value As String)
			    SetColumnValue(Columns.Token, value)
            End Set
		End Property
		  
		''' <summary>
		''' A null column reads as False, so a False result here does not show whether a value is
		''' stored. Use AtivoHasValue for that.
		''' </summary>
		<XmlAttribute("Ativo")> _
		Public Property Ativo() As Boolean
			Get
				Dim columnValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo)
				If Not columnValue.HasValue Then
					Return False
				Else
					Return columnValue.Value
				End If
			End Get
			Set(ByVal value As Boolean)
			    SetColumnValue(Columns.Ativo, value)
			End Set
		End Property
        ''' <summary>
        ''' Reports whether Ativo holds a non-null value. Setting it to False writes null into the
        ''' column. Setting it to True stores False only when the column is null and leaves an
        ''' existing value unchanged. Example: starting from null, AtivoHasValue = True stores
        ''' False; starting from a stored True, AtivoHasValue = True keeps True.
        ''' </summary>
        <XmlIgnore()> _
		  Public Property AtivoHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo)  Is Nothing Then
					Return false
				else
					Return true
				End If
			End Get
			Set(ByVal value As Boolean)
			    Dim originalValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Ativo)
			    If not value Then 
			        SetColumnValue(Columns.Ativo, Nothing)
				elseIf value And originalValue is Nothing Then
			        SetColumnValue(Columns.Ativo, False)
				End If
			End Set
		End Property
		  
		''' <summary>
		''' A null CreatedOn reads as DateTime(1900, 1, 1), so a genuinely stored 1900-01-01 cannot
		''' be told apart from a missing value without CreatedOnHasValue.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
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
			Set(ByVal value As DateTime)
			    SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
        ''' <summary>
        ''' Same pattern as AtivoHasValue. False clears the column to null, and True fills a null
        ''' column with the 1900-01-01 fallback while keeping any stored date.
        ''' </summary>
        <XmlIgnore()> _
		  Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)  Is Nothing Then
					Return false
				else
					Return true
				End If
			End Get
			Set(ByVal value As Boolean)
			    Dim originalValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			    If not value Then 
			        SetColumnValue(Columns.CreatedOn, Nothing)
				elseIf value And originalValue is Nothing Then
			        SetColumnValue(Columns.CreatedOn, new DateTime(1900,1,1))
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
		  
		''' <summary>
		''' Reads null as the same 1900-01-01 fallback that CreatedOn and DeletedOn use.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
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
			Set(ByVal value As DateTime)
			    SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
        ''' <summary>
        ''' False sets ModifiedOn to null. True writes the fallback date only when the column is
        ''' null.
        ''' </summary>
        <XmlIgnore()> _
		  Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)  Is Nothing Then
					Return false
				else
					Return true
				End If
			End Get
			Set(ByVal value As Boolean)
			    Dim originalValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			    If not value Then 
			        SetColumnValue(Columns.ModifiedOn, Nothing)
				elseIf value And originalValue is Nothing Then
			        SetColumnValue(Columns.ModifiedOn, new DateTime(1900,1,1))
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
		  
		''' <summary>
		''' A null DeletedOn comes back as the 1900 fallback. Callers testing for a deletion date
		''' should therefore check DeletedOnHasValue rather than the date itself.
		''' </summary>
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime
			Get
				Dim result As DateTime
				Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If Not columnValue.HasValue Then
					result = New DateTime(1900, 1, 1)
				Else
					result = columnValue.Value
				End If
				Return result
			End Get
			Set(ByVal value As DateTime)
			    SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
        ''' <summary>
        ''' False sets DeletedOn to null. True writes the fallback date only when the column is
        ''' null.
        ''' </summary>
        <XmlIgnore()> _
		  Public Property DeletedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)  Is Nothing Then
					Return false
				else
					Return true
				End If
			End Get
			Set(ByVal value As Boolean)
			    Dim originalValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
			    If not value Then 
			        SetColumnValue(Columns.DeletedOn, Nothing)
				elseIf value And originalValue is Nothing Then
			        SetColumnValue(Columns.DeletedOn, new DateTime(1900,1,1))
				End If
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
		

		#End Region

		#Region "ObjectDataSource support"

		''' <summary>
		''' Inserts a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Insert(ByVal varEmail As String,varToken As String,varAtivo As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
			' Every argument is written into the new record through the typed setters, so the
			' non-nullable parameters store real values. Ativo is saved as False rather than null,
			' and a date passed as 1900-01-01 is stored as that date, not as null.
			Dim item As U_ChangePasswordToken = New U_ChangePasswordToken()
			
			item.Email = varEmail
			
			item.Token = varToken
			
			item.Ativo = varAtivo
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.DeletedOn = varDeletedOn
			
			item.DeletedBy = varDeletedBy
			
		    ' The audit user name comes from the web request's user when HttpContext.Current
		    ' exists, and otherwise from the current thread's principal.
		    if HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			else
				item.Save(Thread.CurrentPrincipal.Identity.Name)
			end if
		End Sub

		''' <summary>
		''' Updates a record, can be used with the Object Data Source
		''' </summary>
		Public Shared Sub Update(ByVal varPk_ChangePasswordToken As Integer,varEmail As String,varToken As String,varAtivo As Boolean,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String)
			' Builds a detached record instead of loading the row. Every column, the audit fields
			' included, is therefore overwritten with the given arguments.
			Dim item As U_ChangePasswordToken = New U_ChangePasswordToken()
			
				item.Pk_ChangePasswordToken = varPk_ChangePasswordToken
				
				item.Email = varEmail
				
				item.Token = varToken
				
				item.Ativo = varAtivo
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
				item.DeletedOn = varDeletedOn
				
				item.DeletedBy = varDeletedBy
				
			' Clearing IsNew makes Save treat the record as an existing row, addressed by the key
			' set above, instead of a new one.
			item.IsNew = False
				
		    ' The user name is chosen the same way as in Insert.
		    if HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			else
				item.Save(Thread.CurrentPrincipal.Identity.Name)
		    End If
		End Sub
		
		#End Region
	
		#Region "Columns Struct"
		''' <summary>
		''' Each column accessor returns the schema column by position. These positions match the
		''' order in GetTableSchema: 0 is the key and 9 is DeletedBy.
		''' </summary>
		Public Shared ReadOnly Property Pk_ChangePasswordTokenColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property EmailColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property TokenColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property AtivoColumn() As TableSchema.TableColumn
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
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		#End Region	

		#Region "Columns Strings"

		''' <summary>
		''' Database column names, used as keys for GetColumnValue, SetColumnValue and LoadByParam.
		''' The key column is spelled PK_ in the table but Pk_ in the field and property names.
		''' </summary>
		Public Structure Columns

			
			Public Shared Pk_ChangePasswordToken As String = "PK_ChangePasswordToken"
			
			Public Shared Email As String = "Email"
			
			Public Shared Token As String = "Token"
			
			Public Shared Ativo As String = "Ativo"
			
			Public Shared CreatedOn As String = "CreatedOn"
			
			Public Shared CreatedBy As String = "CreatedBy"
			
			Public Shared ModifiedOn As String = "ModifiedOn"
			
			Public Shared ModifiedBy As String = "ModifiedBy"
			
			Public Shared DeletedOn As String = "DeletedOn"
			
			Public Shared DeletedBy As String = "DeletedBy"
			
			
        	Public x as int32
		
		End Structure

		#End Region

	End Class

End Namespace
