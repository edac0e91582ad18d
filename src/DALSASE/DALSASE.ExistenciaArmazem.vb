' Maps the E_ExistenciaArmazem table to SubSonic ActiveRecord objects, and also supplies a
' collection of ExistenciaFinal items that can be filtered in memory. The table schema is built
' lazily, only once, by GetTableSchema and registered with the SubSonicProviderGallerex provider.
' Every constructor, the Schema property and CreateQuery pass through that path first. Each typed
' property reads and writes through GetColumnValue and SetColumnValue, keyed by the names in the
' Columns structure. The shared Insert and Update helpers build a fresh object and save it under
' the current user's name. The column accessors return schema columns by position, so they depend
' on the order in which GetTableSchema adds the columns.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
	''' <summary>
	''' Strongly-typed collection for the ExistenciaFinal class.
	''' </summary>
    <Serializable()> _
	Public Class ExistenciaFinalCollection
        Inherits ActiveList(Of ExistenciaFinal, ExistenciaFinalCollection)
		''' <summary>
		''' The ActiveList base needs a parameterless constructor here; the list starts empty and is
		''' filled by the base class or the caller.
		''' </summary>
		Public Sub New()
		End Sub
		
        ''' <summary>
        ''' Removes, in place, every item that fails any condition in the inherited wheres list,
        ''' then returns the same instance so calls can be chained. Only Comparison.Equals is
        ''' evaluated; an item never fails a condition with any other comparison type.
        ''' </summary>
        Public Function Filter() As ExistenciaFinalCollection
            ' Walks backwards so that removing the item at index i shifts only entries that have
            ' already been visited, and no item is skipped.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ExistenciaFinal = Me(i)
                For Each w As Where In wheres
                    Dim remove As Boolean = False
                    ' Finds the property by column name, ignoring case, so a condition on
                    ' "fk_armazem" matches a property named Fk_Armazem.
                    Dim column As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If column.CanRead Then
                        Dim value = column.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares boxed values including their type, so a
                                ' property value of Integer 5 matches a ParameterValue of Integer
                                ' 5 but not one of Long 5 or String "5".
                                If Not Object.Equals(value, w.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If
                    ' One failed condition is enough to drop the item, so the remaining conditions
                    ' for that item are not checked.
                    If remove Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returns the filtered collection itself, not a copy.
            Return Me
        End Function
		
	End Class

	''' <summary>
	''' This is an ActiveRecord class which wraps the E_ExistenciaArmazem table.
	''' </summary>
    <Serializable()> _
	Public Class ExistenciaArmazem
        Inherits ActiveRecord(Of ExistenciaArmazem)
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' Creates a new, unsaved record: the schema is ensured first, default values are applied,
		''' and MarkNew makes a later Save insert a row.
		''' </summary>
		Public Sub New()
			Me.SetSQLProps()
			Me.InitSetDefaults()
			MarkNew()
		End Sub
		
		''' <summary>
		''' Passing False skips all default-setting, so every column starts unset; passing True
		''' applies the defaults through ForceDefaults. In both cases the record is marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			Me.SetSQLProps()
			if useDatabaseDefaults then
				ForceDefaults()
			End If			
			MarkNew()
		End Sub
		
		''' <summary>
		''' Wraps SetDefaults so that the constructors share one call point for default
		''' initialisation.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
		
		''' <summary>
		''' Sets defaults before loading, so any column the load does not fill keeps its default.
		''' MarkNew is not called here, so the loaded record is treated as existing.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			Me.SetSQLProps()
            Me.InitSetDefaults()	
			LoadByKey(keyID)
		End Sub
		 
		''' <summary>
		''' Loads the record whose column columnName equals columnValue; the column name is expected
		''' to match one of the names in Columns.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			Me.SetSQLProps()
			Me.InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Every constructor calls this first so that the shared schema exists before any column is
		''' read or written.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessors"
		''' <summary>
		''' Builds the schema on first access when BaseSchema is still Nothing; the shared column
		''' accessors and CreateQuery depend on this lazy path.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If (BaseSchema Is Nothing) Then
					SetSQLProps()
				End If
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' IsSchemaInitialized guards against building and registering the schema more than once
		''' across instances.
		''' </summary>
		Private Shared Sub GetTableSchema()           
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("E_ExistenciaArmazem", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
				' Columns are added in a fixed order, and the shared column accessors below rely
				' on those positions, from 0 for PK_ExistenciaArmazem to 9 for ModifiedBy.
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns
				
				Dim colvarPkExistenciaArmazem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPkExistenciaArmazem.ColumnName = "PK_ExistenciaArmazem"
				colvarPkExistenciaArmazem.DataType = DbType.Int32
				colvarPkExistenciaArmazem.MaxLength = 0
				' The primary key is generated by the database, so inserts do not need to supply
				' it.
				colvarPkExistenciaArmazem.AutoIncrement = true
				colvarPkExistenciaArmazem.IsNullable = false
				colvarPkExistenciaArmazem.IsPrimaryKey = true
				colvarPkExistenciaArmazem.IsForeignKey = false
				colvarPkExistenciaArmazem.IsReadOnly = false
				
				schema.Columns.Add(colvarPkExistenciaArmazem)
				
				Dim colvarFkExistenciaFinalProduto As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkExistenciaFinalProduto.ColumnName = "FK_ExistenciaFinalProduto"
				colvarFkExistenciaFinalProduto.DataType = DbType.Int32
				colvarFkExistenciaFinalProduto.MaxLength = 0
				colvarFkExistenciaFinalProduto.AutoIncrement = false
				' All non-key columns are nullable, which is why the properties below read them as
				' Nullable values and pair each one with a HasValue flag.
				colvarFkExistenciaFinalProduto.IsNullable = true
				colvarFkExistenciaFinalProduto.IsPrimaryKey = false
				colvarFkExistenciaFinalProduto.IsForeignKey = false
				colvarFkExistenciaFinalProduto.IsReadOnly = false
				
				schema.Columns.Add(colvarFkExistenciaFinalProduto)
				
				Dim colvarFkArmazem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkArmazem.ColumnName = "FK_Armazem"
				colvarFkArmazem.DataType = DbType.Int32
				colvarFkArmazem.MaxLength = 0
				colvarFkArmazem.AutoIncrement = false
				colvarFkArmazem.IsNullable = true
				colvarFkArmazem.IsPrimaryKey = false
				colvarFkArmazem.IsForeignKey = false
				colvarFkArmazem.IsReadOnly = false
				
				schema.Columns.Add(colvarFkArmazem)
				
				Dim colvarQuantidadeExistente As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarQuantidadeExistente.ColumnName = "QuantidadeExistente"
				colvarQuantidadeExistente.DataType = DbType.Double
				colvarQuantidadeExistente.MaxLength = 0
				colvarQuantidadeExistente.AutoIncrement = false
				colvarQuantidadeExistente.IsNullable = true
				colvarQuantidadeExistente.IsPrimaryKey = false
				colvarQuantidadeExistente.IsForeignKey = false
				colvarQuantidadeExistente.IsReadOnly = false
				
				schema.Columns.Add(colvarQuantidadeExistente)
				
				Dim colvarPrecoUnitario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPrecoUnitario.ColumnName = "PrecoUnitario"
				colvarPrecoUnitario.DataType = DbType.Double
				colvarPrecoUnitario.MaxLength = 0
				colvarPrecoUnitario.AutoIncrement = false
				colvarPrecoUnitario.IsNullable = true
				colvarPrecoUnitario.IsPrimaryKey = false
				colvarPrecoUnitario.IsForeignKey = false
				colvarPrecoUnitario.IsReadOnly = false
				
				schema.Columns.Add(colvarPrecoUnitario)
				
				Dim colvarTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarTotal.ColumnName = "Total"
				colvarTotal.DataType = DbType.Double
				colvarTotal.MaxLength = 0
				colvarTotal.AutoIncrement = false
				colvarTotal.IsNullable = true
				colvarTotal.IsPrimaryKey = false
				colvarTotal.IsForeignKey = false
				colvarTotal.IsReadOnly = false
				
				schema.Columns.Add(colvarTotal)
				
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
				' CreatedBy and ModifiedBy are ANSI strings with a limit of 50 characters,
				' matching the user names that Save receives from the helpers.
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
				
				' Stores the schema as the shared base schema, so every instance of this class
				' reuses it.
				BaseSchema = schema
				'add this schema to the provider.
				'so we can query it later
				DataService.Providers("SubSonicProviderGallerex").AddSchema("E_ExistenciaArmazem",schema)
			End If
		End Sub
		
		''' <summary>
		''' Using the Schema property, not BaseSchema, ensures the schema is built before the query
		''' is created.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
		#End Region
		
		#Region "Props"
        <XmlAttribute("Pk_ExistenciaArmazem")> _
		Public Property Pk_ExistenciaArmazem As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_ExistenciaArmazem)
			End Get
			Set (value As Integer)
				SetColumnValue(Columns.Pk_ExistenciaArmazem, value)
			End Set
		End Property
		
        <XmlAttribute("Fk_ExistenciaFinalProduto")> _
		Public Property Fk_ExistenciaFinalProduto As Integer
			Get
				' A NULL column reads as 0, so NULL and a stored 0 look the same here; use
				' Fk_ExistenciaFinalProdutoHasValue to tell them apart.
				Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ExistenciaFinalProduto)
				Return If(result.HasValue, result, 0)
			End Get
			Set (value As Integer)
				SetColumnValue(Columns.Fk_ExistenciaFinalProduto, value)
			End Set
		End Property
		
        <XmlIgnore()> _
		Public Property Fk_ExistenciaFinalProdutoHasValue() As Boolean
			Get
				' True only when the column holds a non-NULL value.
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ExistenciaFinalProduto).HasValue
			End Get
			Set (value As Boolean)
				' Setting False writes NULL. Setting True keeps an existing value and writes 0
				' only when the column is NULL; for example, 7 stays 7, but NULL becomes 0.
				If Not value Then
					SetColumnValue(Columns.Fk_ExistenciaFinalProduto,  Nothing)
				Else
					Dim currentValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ExistenciaFinalProduto)
					If value And Not currentValue.HasValue Then
						' only auto-assign a value if the property doesn't already have a value available
						SetColumnValue(Columns.Fk_ExistenciaFinalProduto, 0)
					End If
				End If
			End Set		
		End Property
        <XmlAttribute("Fk_Armazem")> _
		Public Property Fk_Armazem As Integer
			Get
				' A NULL warehouse key reads as 0; check Fk_ArmazemHasValue to tell NULL apart
				' from a stored 0.
				Dim result = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Armazem)
				Return If(result.HasValue, result, 0)
			End Get
			Set (value As Integer)
				SetColumnValue(Columns.Fk_Armazem, value)
			End Set
		End Property
		
        <XmlIgnore()> _
		Public Property Fk_ArmazemHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Armazem).HasValue
			End Get
			Set (value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Fk_Armazem,  Nothing)
				Else
					Dim currentValue = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Armazem)
					If value And Not currentValue.HasValue Then
						' only auto-assign a value if the property doesn't already have a value available
						SetColumnValue(Columns.Fk_Armazem, 0)
					End If
				End If
			End Set		
		End Property
        <XmlAttribute("QuantidadeExistente")> _
		Public Property QuantidadeExistente As Double
			Get
				' A NULL quantity reads as 0.0.
				Dim result = GetColumnValue(Of Nullable(Of Double))(Columns.QuantidadeExistente)
				Return If(result.HasValue, result, 0)
			End Get
			Set (value As Double)
				SetColumnValue(Columns.QuantidadeExistente, value)
			End Set
		End Property
		
        <XmlIgnore()> _
		Public Property QuantidadeExistenteHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Double))(Columns.QuantidadeExistente).HasValue
			End Get
			Set (value As Boolean)
				' Setting False clears the quantity to NULL; setting True fills in 0.0 only when
				' no value is present.
				If Not value Then
					SetColumnValue(Columns.QuantidadeExistente,  Nothing)
				Else
					Dim currentValue = GetColumnValue(Of Nullable(Of Double))(Columns.QuantidadeExistente)
					If value And Not currentValue.HasValue Then
						' only auto-assign a value if the property doesn't already have a value available
						SetColumnValue(Columns.QuantidadeExistente, 0)
					End If
				End If
			End Set		
		End Property
        <XmlAttribute("PrecoUnitario")> _
		Public Property PrecoUnitario As Double
			Get
				' A NULL unit price reads as 0.0.
				Dim result = GetColumnValue(Of Nullable(Of Double))(Columns.PrecoUnitario)
				Return If(result.HasValue, result, 0)
			End Get
			Set (value As Double)
				SetColumnValue(Columns.PrecoUnitario, value)
			End Set
		End Property
		
        <XmlIgnore()> _
		Public Property PrecoUnitarioHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Double))(Columns.PrecoUnitario).HasValue
			End Get
			Set (value As Boolean)
				If Not value Then
					SetColumnValue(Columns.PrecoUnitario,  Nothing)
				Else
					Dim currentValue = GetColumnValue(Of Nullable(Of Double))(Columns.PrecoUnitario)
					If value And Not currentValue.HasValue Then
						' only auto-assign a value if the property doesn't already have a value available
						SetColumnValue(Columns.PrecoUnitario, 0)
					End If
				End If
			End Set		
		End Property
        <XmlAttribute("Total")> _
		Public Property Total As Double
			Get
				' Total is stored as its own column and is not computed from quantity and unit
				' price anywhere in this class.
				Dim result = GetColumnValue(Of Nullable(Of Double))(Columns.Total)
				Return If(result.HasValue, result, 0)
			End Get
			Set (value As Double)
				SetColumnValue(Columns.Total, value)
			End Set
		End Property
		
        <XmlIgnore()> _
		Public Property TotalHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Double))(Columns.Total).HasValue
			End Get
			Set (value As Boolean)
				If Not value Then
					SetColumnValue(Columns.Total,  Nothing)
				Else
					Dim currentValue = GetColumnValue(Of Nullable(Of Double))(Columns.Total)
					If value And Not currentValue.HasValue Then
						' only auto-assign a value if the property doesn't already have a value available
						SetColumnValue(Columns.Total, 0)
					End If
				End If
			End Set		
		End Property
        <XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
                ' A NULL creation date reads as 1 January 1900, so callers should test
                ' CreatedOnHasValue rather than compare against that date.
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                Return If(result.HasValue, result, New DateTime(1900, 1, 1))
			End Get
			Set (value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
        <XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
			End Get
			Set (value As Boolean)
				' Setting True on a NULL date stores 1 January 1900, the same value the getter
				' reports for NULL; an existing date is left unchanged.
				If Not value Then
					SetColumnValue(Columns.CreatedOn,  Nothing)
				Else
                    Dim currentValue = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                    If value And Not currentValue.HasValue Then
                        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                    End If
                End If
			End Set		
		End Property
        <XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				' Unlike the numeric and date properties, a NULL string column is returned as is,
				' with no substituted value.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set (value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
        <XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
                ' A NULL modification date reads as 1 January 1900.
                Dim result = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                Return If(result.HasValue, result, New DateTime(1900, 1, 1))
			End Get
			Set (value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
        <XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
			End Get
			Set (value As Boolean)
				' Setting False writes NULL; setting True stores 1 January 1900 only if the date
				' is currently NULL.
				If Not value Then
					SetColumnValue(Columns.ModifiedOn,  Nothing)
				Else
                    Dim currentValue = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                    If value And Not currentValue.HasValue Then
                        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                    End If
                End If
			End Set		
		End Property
        <XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set (value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		#End Region
        ''' <summary>
        ''' Creates and saves a new row in one call. Each setter writes a non-NULL value, so every
        ''' column in the saved row gets the passed value, including 0 or 1 January 1900 when the
        ''' caller passes those.
        ''' </summary>
        Public Shared Sub Insert(varFk_ExistenciaFinalProduto As Integer, varFk_Armazem As Integer, varQuantidadeExistente As Double, varPrecoUnitario As Double, varTotal As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            ' The parameterless constructor marks the record as new, so Save performs an insert
            ' and the database assigns the key.
            Dim item As New ExistenciaArmazem()

            item.Fk_ExistenciaFinalProduto = varFk_ExistenciaFinalProduto
            item.Fk_Armazem = varFk_Armazem
            item.QuantidadeExistente = varQuantidadeExistente
            item.PrecoUnitario = varPrecoUnitario
            item.Total = varTotal
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' Inside a web request, the user name comes from the HTTP context; otherwise, it comes
            ' from the current thread's principal. Either name is passed to Save.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites an existing row without loading it first: every column is set from the
        ''' arguments, so any column the caller passes as a default value replaces the stored data.
        ''' </summary>
        Public Shared Sub Update(varPk_ExistenciaArmazem As Integer, varFk_ExistenciaFinalProduto As Integer, varFk_Armazem As Integer, varQuantidadeExistente As Double, varPrecoUnitario As Double, varTotal As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            Dim item As New ExistenciaArmazem()

            ' The key chooses which row is updated; it must match an existing
            ' PK_ExistenciaArmazem.
            item.Pk_ExistenciaArmazem = varPk_ExistenciaArmazem
            item.Fk_ExistenciaFinalProduto = varFk_ExistenciaFinalProduto
            item.Fk_Armazem = varFk_Armazem
            item.QuantidadeExistente = varQuantidadeExistente
            item.PrecoUnitario = varPrecoUnitario
            item.Total = varTotal
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' The constructor marked the record as new; clearing IsNew makes Save treat it as an
            ' existing record instead of inserting it.
            item.IsNew = False

            ' The user name is taken in the same way as in Insert: from the HTTP context when one
            ' exists, and otherwise from the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        #Region "Columns Struct"
        ''' <summary>
        ''' Positional lookup: index 0 must stay the first column added in GetTableSchema, and the
        ''' same holds for each accessor below.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ExistenciaArmazemColumn() As TableSchema.TableColumn
            Get
                ' Reading Schema builds the schema if needed, so these shared accessors work
                ' before any instance has been created.
                Return Schema.Columns(0)
            End Get
        End Property
		
        Public Shared ReadOnly Property Fk_ExistenciaFinalProdutoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
		
        Public Shared ReadOnly Property Fk_ArmazemColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
		
        Public Shared ReadOnly Property QuantidadeExistenteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
		
        Public Shared ReadOnly Property PrecoUnitarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
		
        Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
		
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
		
        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
		
        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
		
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 9 is the last column added; adding or reordering columns in GetTableSchema
                ' shifts every index used here.
                Return Schema.Columns(9)
            End Get
        End Property
		
		''' <summary>
		''' Holds the column names used as keys by the properties and by LoadByParam; each name must
		''' match the ColumnName set in GetTableSchema.
		''' </summary>
		Public Structure Columns
			 Public x As Integer
			 ''' <summary>
			 ''' The key column name keeps the uppercase "PK_" spelling of the table, while the
			 ''' property name uses "Pk_".
			 ''' </summary>
			 Public Shared Pk_ExistenciaArmazem As String = "PK_ExistenciaArmazem"
			 Public Shared Fk_ExistenciaFinalProduto As String = "FK_ExistenciaFinalProduto"
			 Public Shared Fk_Armazem As String = "FK_Armazem"
			 Public Shared QuantidadeExistente As String = "QuantidadeExistente"
			 Public Shared PrecoUnitario As String = "PrecoUnitario"
			 Public Shared Total As String = "Total"
			 Public Shared CreatedOn As String = "CreatedOn"
			 Public Shared CreatedBy As String = "CreatedBy"
			 Public Shared ModifiedOn As String = "ModifiedOn"
			 Public Shared ModifiedBy As String = "ModifiedBy"
		End Structure
		#End Region
		
	End Class
	
End Namespace
