' Maps the M_EncargoProdutoRelNecessidadesProduto table in the dbo schema to a record class and a
' list class built on SubSonic's ActiveRecord and ActiveList. The record's shared GetTableSchema
' builds the column definitions once and registers them with the data provider. The constructors,
' the Schema property, CreateQuery and the positional column accessors all depend on that schema
' being in place. Typed properties read and write values through GetColumnValue and
' SetColumnValue, with companion HasValue properties that expose and control null state. Shared
' Insert and Update build a record from arguments and save it under the current user's name, while
' the collection's Filter prunes already-loaded items in memory against its where conditions.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Collections.Generic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
	''' <summary>
	''' Strongly-typed collection for the M_EncargoProdutoRelNecessidadesProduto table.
	''' </summary>
	<Serializable()> _
	Public Class EncargoProdutoRelNecessidadesProdutoCollection
		Inherits ActiveList(Of EncargoProdutoRelNecessidadesProduto, EncargoProdutoRelNecessidadesProdutoCollection)
		''' <summary>
		''' Removes from this collection every loaded item that fails an Equals condition in wheres,
		''' then returns this same collection rather than a copy. For example, with one condition
		''' FK_EncargoProduto Equals 5, an item whose property holds 7 is removed and an item
		''' holding 5 stays.
		''' </summary>
		Public Function Filter() As EncargoProdutoRelNecessidadesProdutoCollection
			' Walks from the last index down, so removing an item only shifts positions that have
			' already been visited.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As EncargoProdutoRelNecessidadesProduto = Me(i)
				' Each item is tested against the conditions in turn until one fails; if wheres is
				' empty, no item is removed.
				For Each col As SubSonic.Where In Me.wheres
					Dim remove As Boolean = False
					' The property is looked up by the condition's column name, so that name must
					' match a public property of the record, ignoring case.
					Dim propertyInfo As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If propertyInfo.CanRead Then
						Dim val As Object = propertyInfo.GetValue(item, Nothing)
							
						' Only the Equals comparison is handled, so a condition with any other
						' comparison never causes a removal.
						Select Case col.Comparison
							Case SubSonic.Comparison.Equals
								' Object.Equals compares the boxed values, so the parameter must
								' have the same type as the property: an Integer 5 against a Long
								' 5 counts as unequal and the item is removed.
								If Not Object.Equals(val, col.ParameterValue) Then
									remove = True
								End If
						End Select
					End If
					If remove Then
						Me.Remove(item)
						' Once an item is removed, its remaining conditions are skipped, which
						' also prevents a second Remove of the same object.
						Exit For
					End If
				Next
			Next
			Return Me
		End Function
		
	End Class
	
	''' <summary>
	''' This is an ActiveRecord class which wraps the M_EncargoProdutoRelNecessidadesProduto table.
	''' </summary>
	<Serializable()> _
	Public Class EncargoProdutoRelNecessidadesProduto
		Inherits ActiveRecord(Of EncargoProdutoRelNecessidadesProduto)
		
		#Region ".ctors and Default Settings"
		
		''' <summary>
		''' SetSQLProps runs first so the table schema exists before SetDefaults applies defaults
		''' and the record is marked as unsaved.
		''' </summary>
		Public Sub New()
		  SetSQLProps()
		  InitSetDefaults()
		  MarkNew()
		End Sub
		
		''' <summary>
		''' With useDatabaseDefaults True, defaults come from ForceDefaults instead of SetDefaults;
		''' with False, no defaults are applied before the record is marked new.
		''' </summary>
		Public Sub New(useDatabaseDefaults As Boolean)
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
		''' Builds the schema and applies defaults, then loads the row whose primary key equals
		''' keyID; unlike the other constructors, it does not call MarkNew.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
			 
		''' <summary>
		''' Loads by matching columnName against columnValue, after the schema is built and defaults
		''' are set.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
		
		''' <summary>
		''' Declared Shared so that Schema can build the table definition before any instance
		''' exists.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		
		#End Region
		
		#Region "Schema and Query Accessor"
		
		''' <summary>
		''' Builds the schema lazily on first access, so CreateQuery and the column accessors work
		''' even when no record has been constructed yet.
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
		''' Does the build only once, guarded by IsSchemaInitialized, so later calls do nothing.
		''' Columns are added in a fixed order that the positional accessors near the end of the
		''' class rely on, so inserting, removing or reordering an Add here shifts every index
		''' there.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				' The table is bound to the provider obtained by this name, the same one the
				' finished schema is added to below.
				Dim schemaTable As TableSchema.Table = New TableSchema.Table("M_EncargoProdutoRelNecessidadesProduto", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
				schemaTable.Columns = New TableSchema.TableColumnCollection()
				schemaTable.SchemaName = "dbo"
				Dim colvarPkEncargoProdutoRelNecessidadesProduto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarPkEncargoProdutoRelNecessidadesProduto.ColumnName = "PK_EncargoProdutoRelNecessidadesProduto"
				colvarPkEncargoProdutoRelNecessidadesProduto.DataType = DbType.Int32
				colvarPkEncargoProdutoRelNecessidadesProduto.MaxLength = 0
				' The primary key is auto-increment and non-nullable, so Insert never sets it and
				' its value comes from the database.
				colvarPkEncargoProdutoRelNecessidadesProduto.AutoIncrement = True
				colvarPkEncargoProdutoRelNecessidadesProduto.IsNullable = False
				colvarPkEncargoProdutoRelNecessidadesProduto.IsPrimaryKey = True
				colvarPkEncargoProdutoRelNecessidadesProduto.IsForeignKey = False
				colvarPkEncargoProdutoRelNecessidadesProduto.IsReadOnly = False
				schemaTable.Columns.Add(colvarPkEncargoProdutoRelNecessidadesProduto)
				
				Dim colvarFkEncargoProduto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkEncargoProduto.ColumnName = "FK_EncargoProduto"
				colvarFkEncargoProduto.DataType = DbType.Int32
				colvarFkEncargoProduto.MaxLength = 0
				colvarFkEncargoProduto.AutoIncrement = False
				' This column and every column added after it is nullable, which is why their
				' properties read through nullable types.
				colvarFkEncargoProduto.IsNullable = True
				colvarFkEncargoProduto.IsPrimaryKey = False
				colvarFkEncargoProduto.IsForeignKey = False
				colvarFkEncargoProduto.IsReadOnly = False
				schemaTable.Columns.Add(colvarFkEncargoProduto)
				
				Dim colvarFkRelacaoNecessidadesValor As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarFkRelacaoNecessidadesValor.ColumnName = "FK_RelacaoNecessidadesValor"
				colvarFkRelacaoNecessidadesValor.DataType = DbType.Int32
				colvarFkRelacaoNecessidadesValor.MaxLength = 0
				colvarFkRelacaoNecessidadesValor.AutoIncrement = False
				colvarFkRelacaoNecessidadesValor.IsNullable = True
				colvarFkRelacaoNecessidadesValor.IsPrimaryKey = False
				colvarFkRelacaoNecessidadesValor.IsForeignKey = False
				colvarFkRelacaoNecessidadesValor.IsReadOnly = False
				schemaTable.Columns.Add(colvarFkRelacaoNecessidadesValor)
				
				Dim colvarQuantidadeUsada As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarQuantidadeUsada.ColumnName = "QuantidadeUsada"
				colvarQuantidadeUsada.DataType = DbType.Double
				colvarQuantidadeUsada.MaxLength = 0
				colvarQuantidadeUsada.AutoIncrement = False
				colvarQuantidadeUsada.IsNullable = True
				colvarQuantidadeUsada.IsPrimaryKey = False
				colvarQuantidadeUsada.IsForeignKey = False
				colvarQuantidadeUsada.IsReadOnly = False
				schemaTable.Columns.Add(colvarQuantidadeUsada)
				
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
				' AnsiString columns are limited to 250 characters; every other column uses
				' MaxLength 0.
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
				
				Dim colvarValorAcertoIvaEncargo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
				colvarValorAcertoIvaEncargo.ColumnName = "ValorAcertoIvaEncargo"
				colvarValorAcertoIvaEncargo.DataType = DbType.Double
				colvarValorAcertoIvaEncargo.MaxLength = 0
				colvarValorAcertoIvaEncargo.AutoIncrement = False
				colvarValorAcertoIvaEncargo.IsNullable = True
				colvarValorAcertoIvaEncargo.IsPrimaryKey = False
				colvarValorAcertoIvaEncargo.IsForeignKey = False
				colvarValorAcertoIvaEncargo.IsReadOnly = False
				schemaTable.Columns.Add(colvarValorAcertoIvaEncargo)
				
				' BaseSchema is assigned before registration, so from here on Schema returns this
				' table without rebuilding it.
				BaseSchema = schemaTable
				' Add this schema to the provider.
				DataService.Providers("SubSonicProviderGallerex").AddSchema("M_EncargoProdutoRelNecessidadesProduto",schemaTable)
			End If
		End Sub
		
		''' <summary>
		''' Starts a query bound to this table's schema, building the schema first if needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(EncargoProdutoRelNecessidadesProduto.Schema)
		End Function
		
		#End Region
		
		#Region "Props"
		
		<XmlAttribute("Pk_EncargoProdutoRelNecessidadesProduto")> _
		Public Property Pk_EncargoProdutoRelNecessidadesProduto() As Integer
			Get
				' The key column is non-nullable, so it is read directly as Integer with no null
				' check.
				Return GetColumnValue(Of Integer)(Columns.Pk_EncargoProdutoRelNecessidadesProduto)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_EncargoProdutoRelNecessidadesProduto, value)
			End Set
		End Property
		
		<XmlAttribute("Fk_EncargoProduto")> _
		Public Property Fk_EncargoProduto() As Integer
			Get
				' Reads the value as Integer? so that a database null can be detected.
				Dim tempValue = GetColumnValue(Of Integer?)(Columns.Fk_EncargoProduto)
				If Not tempValue.HasValue Then
					' Returning Nothing from an Integer property yields 0, so a null foreign key
					' and a stored 0 read the same here; Fk_EncargoProdutoHasValue tells them
					' apart.
					Return Nothing
				End If
				' The nullable value is known to be set at this point, so converting it back to
				' Integer cannot fail.
				Return tempValue
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_EncargoProduto, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_EncargoProdutoHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_EncargoProduto).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim columnHasValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_EncargoProduto)
				 
				' Setting False clears the column to null. Setting True stores 0 only when the
				' column is currently null, so an existing value such as 12 is kept.
				If value = False Then
					SetColumnValue(Columns.Fk_EncargoProduto, Nothing)
				ElseIf value = True And Not columnHasValue.HasValue Then
					SetColumnValue(Columns.Fk_EncargoProduto, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("Fk_RelacaoNecessidadesValor")> _
		Public Property Fk_RelacaoNecessidadesValor() As Integer
			Get
				' Same null handling as Fk_EncargoProduto: a null column reads as 0.
				Dim tempValue = GetColumnValue(Of Integer?)(Columns.Fk_RelacaoNecessidadesValor)
				If Not tempValue.HasValue Then
					Return Nothing
				End If
				Return tempValue
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_RelacaoNecessidadesValor, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_RelacaoNecessidadesValorHasValue() As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_RelacaoNecessidadesValor).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim columnHasValue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_RelacaoNecessidadesValor)
				 
				' As with the other HasValue setters, True never overwrites a value that is
				' already present.
				If value = False Then
					SetColumnValue(Columns.Fk_RelacaoNecessidadesValor, Nothing)
				ElseIf value = True And Not columnHasValue.HasValue Then
					SetColumnValue(Columns.Fk_RelacaoNecessidadesValor, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("QuantidadeUsada")> _
		Public Property QuantidadeUsada() As Double
			Get
				Dim tempValue = GetColumnValue(Of Double?)(Columns.QuantidadeUsada)
				If Not tempValue.HasValue Then
					' Nothing in a Double property yields 0.0, so a null quantity reads as zero;
					' QuantidadeUsadaHasValue distinguishes the two.
					Return Nothing
				End If
				Return tempValue
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.QuantidadeUsada, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property QuantidadeUsadaHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.QuantidadeUsada).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim columnHasValue As Double? = GetColumnValue(Of Double?)(Columns.QuantidadeUsada)
				 
				If value = False Then
					SetColumnValue(Columns.QuantidadeUsada, Nothing)
				ElseIf value = True And Not columnHasValue.HasValue Then
					SetColumnValue(Columns.QuantidadeUsada, 0)
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				Dim tempValue = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not tempValue.HasValue Then
					' A null CreatedOn reads as the fixed date constructed here rather than
					' DateTime.MinValue; CreatedOnHasValue distinguishes a stored copy of that
					' date from a null.
					Return New DateTime(1900, 1, 1)
				End If
				Return tempValue
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim columnHasValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				 
				If value = False Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value = True And Not columnHasValue.HasValue Then
					' Setting True on a null column stores the same fixed date the getter falls
					' back to, so the read value does not change but the column is no longer null.
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property
		
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' Unlike the typed columns, the string columns get no HasValue companion and no
				' fallback value.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim tempValue = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not tempValue.HasValue Then
					' Same fixed-date fallback as CreatedOn, with ModifiedOnHasValue reporting the
					' real null state.
					Return New DateTime(1900, 1, 1)
				End If
				Return tempValue
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim columnHasValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				 
				If value = False Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value = True And Not columnHasValue.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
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
				Dim tempValue = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				If Not tempValue.HasValue Then
					' Same fixed-date fallback as CreatedOn; DeletedOnHasValue is the way to tell
					' whether the column is null.
					Return New DateTime(1900, 1, 1)
				End If
				Return tempValue
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim columnHasValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				 
				If value = False Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value = True And Not columnHasValue.HasValue Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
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
		
		<XmlAttribute("ValorAcertoIvaEncargo")> _
		Public Property ValorAcertoIvaEncargo() As Double
			Get
				Dim tempValue = GetColumnValue(Of Double?)(Columns.ValorAcertoIvaEncargo)
				If Not tempValue.HasValue Then
					' A null value reads as 0.0, the same as QuantidadeUsada.
					Return Nothing
				End If
				Return tempValue
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorAcertoIvaEncargo, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorAcertoIvaEncargoHasValue() As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.ValorAcertoIvaEncargo).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim columnHasValue As Double? = GetColumnValue(Of Double?)(Columns.ValorAcertoIvaEncargo)
				 
				If value = False Then
					SetColumnValue(Columns.ValorAcertoIvaEncargo, Nothing)
				ElseIf value = True And Not columnHasValue.HasValue Then
					SetColumnValue(Columns.ValorAcertoIvaEncargo, 0)
				End If
			End Set
		End Property
		
		#End Region
		
		#Region "Columns Struct"
		''' <summary>
		''' Holds the database column names used as keys by every property getter and setter. The
		''' property names differ only in case from some column names (Pk_ against PK_), so a Filter
		''' condition naming PK_EncargoProdutoRelNecessidadesProduto finds the property only because
		''' that lookup ignores case.
		''' </summary>
		Public Structure Columns
			
			Public x As Integer
			''' <summary>
			''' Each name is Shared, so it is a single value used by all records of this class.
			''' </summary>
			Public Shared Pk_EncargoProdutoRelNecessidadesProduto As String = "PK_EncargoProdutoRelNecessidadesProduto"
			Public Shared Fk_EncargoProduto As String = "FK_EncargoProduto"
			Public Shared Fk_RelacaoNecessidadesValor As String = "FK_RelacaoNecessidadesValor"
			Public Shared QuantidadeUsada As String = "QuantidadeUsada"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			Public Shared DeletedBy As String = "DeletedBy"
			Public Shared ValorAcertoIvaEncargo As String = "ValorAcertoIvaEncargo"
			
		End Structure
		
		#End Region
		
		
		#Region "Shared Insert, Update, & Delete Methods"
		
		''' <summary>
		''' Builds a new record from the arguments and saves it as an insert, leaving the key to the
		''' database. The numeric and date setters take non-nullable arguments, so those columns
		''' always receive a value here and cannot be stored as null through Insert.
		''' </summary>
		Public Shared Sub Insert(varFk_EncargoProduto As Integer,varFk_RelacaoNecessidadesValor As Integer,varQuantidadeUsada As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String,varValorAcertoIvaEncargo As Double    )
			Dim newItem As New EncargoProdutoRelNecessidadesProduto()
			newItem.Fk_EncargoProduto = varFk_EncargoProduto
			newItem.Fk_RelacaoNecessidadesValor = varFk_RelacaoNecessidadesValor
			newItem.QuantidadeUsada = varQuantidadeUsada
			newItem.CreatedOn = varCreatedOn
			newItem.CreatedBy = varCreatedBy
			newItem.ModifiedOn = varModifiedOn
			newItem.ModifiedBy = varModifiedBy
			newItem.DeletedOn = varDeletedOn
			newItem.DeletedBy = varDeletedBy
			newItem.ValorAcertoIvaEncargo = varValorAcertoIvaEncargo
		
			' Inside a web request the record is saved under the request user's name; otherwise it
			' is saved under the current thread principal's name.
			If HttpContext.Current IsNot Nothing Then
			    newItem.Save(HttpContext.Current.User.Identity.Name)
			Else
			    newItem.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		''' <summary>
		''' Builds a fresh record instead of loading the row, so every column of the row with this
		''' key is overwritten with the arguments, including the created fields.
		''' </summary>
		Public Shared Sub Update(varPk_EncargoProdutoRelNecessidadesProduto As Integer,varFk_EncargoProduto As Integer,varFk_RelacaoNecessidadesValor As Integer,varQuantidadeUsada As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varDeletedOn As DateTime,varDeletedBy As String,varValorAcertoIvaEncargo As Double    )
			Dim newItem As New EncargoProdutoRelNecessidadesProduto()
			newItem.Pk_EncargoProdutoRelNecessidadesProduto = varPk_EncargoProdutoRelNecessidadesProduto
			newItem.Fk_EncargoProduto = varFk_EncargoProduto
			newItem.Fk_RelacaoNecessidadesValor = varFk_RelacaoNecessidadesValor
			newItem.QuantidadeUsada = varQuantidadeUsada
			newItem.CreatedOn = varCreatedOn
			newItem.CreatedBy = varCreatedBy
			newItem.ModifiedOn = varModifiedOn
			newItem.ModifiedBy = varModifiedBy
			newItem.DeletedOn = varDeletedOn
			newItem.DeletedBy = varDeletedBy
			newItem.ValorAcertoIvaEncargo = varValorAcertoIvaEncargo
			' The constructor marked the record new, so without this line Save would insert a row
			' instead of updating the one with this key.
			newItem.IsNew = False
		
			If HttpContext.Current IsNot Nothing Then
			    newItem.Save(HttpContext.Current.User.Identity.Name)
			Else
			    newItem.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
		
		#End Region
		
			
		#Region "Columns"
		
			
		''' <summary>
		''' Each accessor returns a column by its position in the order GetTableSchema added them;
		''' index 0 is the primary key.
		''' </summary>
		Public Shared ReadOnly Property Pk_EncargoProdutoRelNecessidadesProdutoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_EncargoProdutoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_RelacaoNecessidadesValorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property
		
		Public Shared ReadOnly Property QuantidadeUsadaColumn() As TableSchema.TableColumn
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
		
		Public Shared ReadOnly Property ValorAcertoIvaEncargoColumn() As TableSchema.TableColumn
			Get
				' Index 10 is the last column added, ValorAcertoIvaEncargo.
				Return Schema.Columns(10)
			End Get
		End Property
		
		#End Region
	End Class
End Namespace
