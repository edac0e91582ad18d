' Maps the D_LogIdentificacao table onto a SubSonic ActiveRecord class, with a separate collection
' type for D_LogVersao records. A shared table schema with eleven columns is built once, cached in
' the base class and registered with the "SubSonicProviderGalmelioPessoal" provider. Every
' constructor, query and typed-column accessor reaches that schema through SetSQLProps or Schema.
' Instance properties read and write values by the column-name strings in the Columns structure,
' and nullable columns are exposed as a plain value plus a HasValue flag. The shared Insert and
' Update helpers fill a fresh record from their arguments and save it under the current user's
' name.
Imports System
Imports System.Data
Imports SubSonic
Imports SubSonic.DataService
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' Strongly-typed collection for the D_LogVersao class.
	''' </summary>
	<Serializable()> _
	Public Class D_LogVersaoCollection
		Inherits ActiveList(Of D_LogVersao, D_LogVersaoCollection)

		Public Sub New()
		End Sub

		''' <summary>
		''' Removes items in place that fail any of the base list's where clauses, and returns the
		''' same collection instance rather than a filtered copy. Items are compared to the clause
		''' values in memory, with no database call.
		''' </summary>
		Public Function Filter() As D_LogVersaoCollection
			' Walks from the last index down to zero so that removing an item does not shift the
			' positions of items not yet visited. A forward loop would skip the element after each
			' removal.
			For i As Integer = Count - 1 To 0 Step -1
				Dim item As D_LogVersao = Me(i)
				For Each whereClause As Where In wheres
					Dim removeItem As Boolean = False
					' Looks up the property named after the clause's column name, ignoring case.
					Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereClause.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim value As Object = pi.GetValue(item, Nothing)
						' Only Comparison.Equals is evaluated. A clause with any other comparison
						' never marks an item for removal, so such clauses have no effect here.
						Select Case whereClause.Comparison
							Case Comparison.Equals
								' Object.Equals compares the boxed values, so types must match.
								' For example, an Int32 property value of 5 against an Int64
								' parameter of 5 counts as unequal and the item is removed.
								If Not Object.Equals(value, whereClause.ParameterValue) Then
									removeItem = True
								End If
						End Select
					End If
					If removeItem Then
						Remove(item)
						' Once one clause fails, the item is gone, so the remaining clauses are
						' skipped and the outer loop moves on. This also avoids calling Remove
						' twice for the same item.
						Exit For
					End If
				Next
			Next
			Return Me
		End Function

	End Class
	''' <summary>
	''' This is an ActiveRecord class which wraps the D_LogIdentificacao table.
	''' </summary>
	<Serializable()> _
	Public Class D_LogIdentificacao
		Inherits ActiveRecord(Of D_LogIdentificacao)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Builds an unsaved record with the class's own defaults applied. MarkNew makes a later
		''' Save insert a row rather than update one.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' When useDatabaseDefaults is False, no defaults are applied at all, because
		''' InitSetDefaults is not called on this path. When it is True, ForceDefaults supplies them
		''' instead.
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
		''' Loads an existing row by primary key. MarkNew is not called, so the record's new or
		''' existing state is whatever LoadByKey leaves it in.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		
		''' <summary>
		''' Loads by matching a single column to a value. columnName should be one of the strings in
		''' the Columns structure.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		
		''' <summary>
		''' Every constructor calls this first, so the schema exists before any column value is read
		''' or written.
		''' </summary>
		Protected Shared Sub SetSQLProps() 
			GetTableSchema()
		End Sub
		
		''' <summary>
		''' Builds the schema on first access when BaseSchema is still empty. Shared accessors such
		''' as CreateQuery and the typed columns can therefore be used before any instance exists.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		
		Private Shared Sub GetTableSchema() 
			' Guards against rebuilding the schema and re-registering it with the provider on
			' every construction.
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schemaTable As New TableSchema.Table("D_LogIdentificacao", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				'columns

				Dim colvarPk_LogIdentificacao As New TableSchema.TableColumn(schemaTable)
				colvarPk_LogIdentificacao.ColumnName = "PK_LogIdentificacao"
				colvarPk_LogIdentificacao.DataType = DbType.Int32
				colvarPk_LogIdentificacao.MaxLength = 0
				' The key is auto-increment, so Insert leaves Pk_LogIdentificacao unset and the
				' database assigns it.
				colvarPk_LogIdentificacao.AutoIncrement = True
				colvarPk_LogIdentificacao.IsNullable = False
				colvarPk_LogIdentificacao.IsPrimaryKey = True
				colvarPk_LogIdentificacao.IsForeignKey = False
				colvarPk_LogIdentificacao.IsReadOnly = False
				schemaTable.Columns.Add(colvarPk_LogIdentificacao)
				
				Dim colvarFk_Pessoal As New TableSchema.TableColumn(schemaTable)
				colvarFk_Pessoal.ColumnName = "FK_Pessoal"
				colvarFk_Pessoal.DataType = DbType.Int32
				colvarFk_Pessoal.MaxLength = 0
				colvarFk_Pessoal.AutoIncrement = False
				colvarFk_Pessoal.IsNullable = True
				colvarFk_Pessoal.IsPrimaryKey = False
				colvarFk_Pessoal.IsForeignKey = False
				colvarFk_Pessoal.IsReadOnly = False
				schemaTable.Columns.Add(colvarFk_Pessoal)
				
				Dim colvarTipoRegisto As New TableSchema.TableColumn(schemaTable)
				colvarTipoRegisto.ColumnName = "TipoRegisto"
				colvarTipoRegisto.DataType = DbType.AnsiString
				colvarTipoRegisto.MaxLength = 100
				colvarTipoRegisto.AutoIncrement = False
				colvarTipoRegisto.IsNullable = True
				colvarTipoRegisto.IsPrimaryKey = False
				colvarTipoRegisto.IsForeignKey = False
				colvarTipoRegisto.IsReadOnly = False
				schemaTable.Columns.Add(colvarTipoRegisto)
				
				Dim colvarSituacaoAnterior As New TableSchema.TableColumn(schemaTable)
				colvarSituacaoAnterior.ColumnName = "SituacaoAnterior"
				colvarSituacaoAnterior.DataType = DbType.AnsiString
				colvarSituacaoAnterior.MaxLength = 250
				colvarSituacaoAnterior.AutoIncrement = False
				colvarSituacaoAnterior.IsNullable = True
				colvarSituacaoAnterior.IsPrimaryKey = False
				colvarSituacaoAnterior.IsForeignKey = False
				colvarSituacaoAnterior.IsReadOnly = False
				schemaTable.Columns.Add(colvarSituacaoAnterior)
				
				Dim colvarSituacaoAtual As New TableSchema.TableColumn(schemaTable)
				colvarSituacaoAtual.ColumnName = "SituacaoAtual"
				colvarSituacaoAtual.DataType = DbType.AnsiString
				colvarSituacaoAtual.MaxLength = 250
				colvarSituacaoAtual.AutoIncrement = False
				colvarSituacaoAtual.IsNullable = True
				colvarSituacaoAtual.IsPrimaryKey = False
				colvarSituacaoAtual.IsForeignKey = False
				colvarSituacaoAtual.IsReadOnly = False
				schemaTable.Columns.Add(colvarSituacaoAtual)
				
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
				colvarCreatedBy.MaxLength = 250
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
				colvarModifiedBy.MaxLength = 250
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As New TableSchema.TableColumn(schemaTable)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = False
				colvarDeletedOn.IsNullable = True
				colvarDeletedOn.IsPrimaryKey = False
				colvarDeletedOn.IsForeignKey = False
				colvarDeletedOn.IsReadOnly = False
				schemaTable.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As New TableSchema.TableColumn(schemaTable)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 250
				colvarDeletedBy.AutoIncrement = False
				colvarDeletedBy.IsNullable = True
				colvarDeletedBy.IsPrimaryKey = False
				colvarDeletedBy.IsForeignKey = False
				colvarDeletedBy.IsReadOnly = False
				schemaTable.Columns.Add(colvarDeletedBy)
				
				' Publishing the schema to BaseSchema and then to the named provider lets later
				' queries resolve "D_LogIdentificacao" by name. The provider name here must match
				' the one used to build the table.
				BaseSchema = schemaTable
				' add this schema to the provider
				' so we can query it later
				DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("D_LogIdentificacao", schemaTable)
			End If
		End Sub
		
		''' <summary>
		''' Each call returns a new Query bound to the cached schema. Touching Schema first
		''' guarantees that the schema has been initialised.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		  
		<XmlAttribute("Pk_LogIdentificacao")> _
		Public Property Pk_LogIdentificacao() As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_LogIdentificacao)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_LogIdentificacao, value)
			End Set
		End Property
		  
		<XmlAttribute("Fk_Pessoal")> _
		Public Property Fk_Pessoal() As Integer
			Get
				' A null FK_Pessoal is reported as 0, so the getter alone cannot tell a null from
				' a stored zero. Use Fk_PessoalHasValue for that.
				Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
				If temp Is Nothing Then
					Return 0
				Else
					Return temp.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Pessoal, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_PessoalHasValue() As Boolean
			Get
				Return (Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				' False clears the column to null. True only writes 0 when the column is currently
				' null, so an existing value such as 42 is kept.
				If Not value Then
					SetColumnValue(Columns.Fk_Pessoal, Nothing)
				Else
					Dim temp As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Pessoal)
					If value And temp Is Nothing Then
						SetColumnValue(Columns.Fk_Pessoal, 0)
					End If
				End If
			End Set
		End Property
		  
		<XmlAttribute("TipoRegisto")> _
		Public Property TipoRegisto() As String
			Get
				Return GetColumnValue(Of String)(Columns.TipoRegisto)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.TipoRegisto, value)
			End Set
		End Property
		  
		<XmlAttribute("SituacaoAnterior")> _
		Public Property SituacaoAnterior() As String
			Get
				Return GetColumnValue(Of String)(Columns.SituacaoAnterior)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.SituacaoAnterior, value)
			End Set
		End Property
		  
		<XmlAttribute("SituacaoAtual")> _
		Public Property SituacaoAtual() As String
			Get
				Return GetColumnValue(Of String)(Columns.SituacaoAtual)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.SituacaoAtual, value)
			End Set
		End Property
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' A null date is reported as 1 January 1900, not as an error. For example, a
				' freshly constructed record with no CreatedOn returns 1900-01-01 here, while
				' CreatedOnHasValue returns False.
				If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
					Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
				Else
					Return New DateTime(1900, 1, 1)
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return (Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				Else
					Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
					If value And temp Is Nothing Then
						' Setting the flag to True on a null date stores the same 1900-01-01
						' sentinel that the getter reports for null. After that the column is no
						' longer null in the database.
						SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
					End If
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
				If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
					Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
				Else
					Return New DateTime(1900, 1, 1)
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				' True only when the stored ModifiedOn is not null. This is the only way to tell a
				' real 1900-01-01 apart from a missing value.
				Return (Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				Else
					Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
					If value And temp Is Nothing Then
						SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
					End If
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
		  
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn() As DateTime
			Get
				If Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then
					Return GetColumnValue(Of DateTime)(Columns.DeletedOn)
				Else
					Return New DateTime(1900, 1, 1)
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				Return (Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing)
			End Get
			Set(ByVal value As Boolean)
				' False clears DeletedOn to null. True leaves an existing date untouched and fills
				' in 1900-01-01 only when the column is empty.
				If Not value Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				Else
					Dim temp As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
					If value And temp Is Nothing Then
						SetColumnValue(Columns.DeletedOn, New DateTime(1900,1,1))
					End If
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
		
		
		#Region "Columns Struct"
		''' <summary>
		''' The strings here are the keys passed to GetColumnValue and SetColumnValue. Each must
		''' equal a ColumnName added in GetTableSchema, including its casing, such as
		''' "PK_LogIdentificacao".
		''' </summary>
		Public Structure Columns
			
			Dim x As Integer

			
			Public Shared Pk_LogIdentificacao As String = "PK_LogIdentificacao"
			
			Public Shared Fk_Pessoal As String = "FK_Pessoal"
			
			Public Shared TipoRegisto As String = "TipoRegisto"
			
			Public Shared SituacaoAnterior As String = "SituacaoAnterior"
			
			Public Shared SituacaoAtual As String = "SituacaoAtual"
			
			Public Shared CreatedOn As String = "CreatedOn"
			
			Public Shared CreatedBy As String = "CreatedBy"
			
			Public Shared ModifiedOn As String = "ModifiedOn"
			
			Public Shared ModifiedBy As String = "ModifiedBy"
			
			Public Shared DeletedOn As String = "DeletedOn"
			
			Public Shared DeletedBy As String = "DeletedBy"
			
		End Structure
		
		#End Region	
		
		#Region "Update/Insert PK Methods"
		''' <summary>
		''' Creates a new record, assigns every non-key column and saves it as an insert. The date
		''' parameters are non-nullable DateTime values, so this helper always writes a date into
		''' CreatedOn, ModifiedOn and DeletedOn and never leaves them null.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Pessoal As Integer,ByVal varTipoRegisto As String,ByVal varSituacaoAnterior As String,ByVal varSituacaoAtual As String,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varDeletedOn As DateTime,ByVal varDeletedBy As String)
			Dim item As New D_LogIdentificacao()

			
			item.Fk_Pessoal = varFk_Pessoal

			
			item.TipoRegisto = varTipoRegisto

			
			item.SituacaoAnterior = varSituacaoAnterior

			
			item.SituacaoAtual = varSituacaoAtual

			
			item.CreatedOn = varCreatedOn

			
			item.CreatedBy = varCreatedBy

			
			item.ModifiedOn = varModifiedOn

			
			item.ModifiedBy = varModifiedBy

			
			item.DeletedOn = varDeletedOn

			
			item.DeletedBy = varDeletedBy

			
			' Outside a web request, HttpContext.Current is Nothing and the thread principal's
			' name is used. Inside a request, the web user's name is passed to Save instead.
			If System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			Else
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			End If
		End Sub
	
		''' <summary>
		''' Overwrites every column of the row identified by varPk_LogIdentificacao without loading
		''' it first. Values not passed in are not preserved, and the date columns cannot be set to
		''' null through this method.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_LogIdentificacao As Integer,ByVal varFk_Pessoal As Integer,ByVal varTipoRegisto As String,ByVal varSituacaoAnterior As String,ByVal varSituacaoAtual As String,ByVal varCreatedOn As DateTime,ByVal varCreatedBy As String,ByVal varModifiedOn As DateTime,ByVal varModifiedBy As String,ByVal varDeletedOn As DateTime,ByVal varDeletedBy As String)
			Dim item As New D_LogIdentificacao()
			item.Pk_LogIdentificacao = varPk_LogIdentificacao
				
			item.Fk_Pessoal = varFk_Pessoal

			
			item.TipoRegisto = varTipoRegisto

			
			item.SituacaoAnterior = varSituacaoAnterior

			
			item.SituacaoAtual = varSituacaoAtual

			
			item.CreatedOn = varCreatedOn

			
			item.CreatedBy = varCreatedBy

			
			item.ModifiedOn = varModifiedOn

			
			item.ModifiedBy = varModifiedBy

			
			item.DeletedOn = varDeletedOn

			
			item.DeletedBy = varDeletedBy

			' Clearing IsNew after MarkNew in the constructor makes Save issue an update keyed on
			' the assigned primary key rather than an insert.
			item.IsNew = False
			
			If System.Web.HttpContext.Current Is Nothing Then
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			Else
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			End If
		End Sub
		
		#End Region
		
		#Region "Typed Columns"
		
		''' <summary>
		''' These accessors select columns by position, which depends on the order of the
		''' Columns.Add calls in GetTableSchema. For example, index 0 is PK_LogIdentificacao and
		''' index 10 is DeletedBy, so reordering the schema would silently change what each accessor
		''' returns.
		''' </summary>
		Public Shared ReadOnly Property Pk_LogIdentificacaoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property TipoRegistoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property SituacaoAnteriorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property
		
		Public Shared ReadOnly Property SituacaoAtualColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property
		
		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property
		
		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property
		
		#End Region
		
	End Class
End Namespace
