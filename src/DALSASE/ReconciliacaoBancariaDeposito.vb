' Maps one row of the dbo table R_ReconciliacaoBancariaDeposito to a SubSonic ActiveRecord, with a
' companion collection that can filter loaded rows in memory. Each constructor first ensures the
' shared table schema exists, since every property reads and writes columns by name through that
' schema. The schema is built once, stored in BaseSchema and registered with the
' SubSonicProviderGallerex provider so that queries can resolve the table. Nullable columns are
' exposed as non-nullable properties with fallback values, plus a paired HasValue property that
' reports or clears the null. The shared Insert and Update helpers fill a fresh instance and save
' it under the current user's name.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the ReconciliacaoBancariaDeposito class.
''' </summary>
<Serializable()> _
Public Partial Class ReconciliacaoBancariaDepositoCollection
	Inherits ActiveList(Of ReconciliacaoBancariaDeposito, ReconciliacaoBancariaDepositoCollection)
	''' <summary>
	''' Removes, in place, every loaded item that fails an Equals condition in the collection's
	''' where list, then returns the same collection so calls can be chained. Conditions with any
	''' other comparison never cause a removal here. Nothing is queried from the database.
	''' </summary>
	Public Function Filter() As ReconciliacaoBancariaDepositoCollection
		' Walks from the last index down so that removing an item never shifts the positions of
		' items not yet visited.
		For i As Integer = Me.Count - 1 To 0 Step -1
			Dim item As ReconciliacaoBancariaDeposito = Me(i)
			For Each where As SubSonic.Where In wheres
				Dim shouldRemove As Boolean = False
				' The lookup ignores case, so a where built on the schema name
				' "PK_ReconciliacaoBancariaDeposito" still finds the property
				' Pk_ReconciliacaoBancariaDeposito.
				Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
				If pi.CanRead Then
					Dim val As Object = pi.GetValue(item, Nothing)
					If where.Comparison <> SubSonic.Comparison.Equals Then
					Else
						' Object.Equals also compares the boxed types, so a property value of
						' Integer 5 does not match a parameter of Long 5, and that item is
						' removed.
						If Not Object.Equals(val, where.ParameterValue) Then
							shouldRemove = True
						End If
					End If
				End If
				If shouldRemove Then
					Me.Remove(item)
					' The item is already gone, so its remaining conditions are skipped and the
					' outer loop moves to the next lower index.
					Exit For
				End If
			Next
		Next
		Return Me
	End Function


End Class
''' <summary>
''' This is an ActiveRecord class which wraps the R_ReconciliacaoBancariaDeposito table.
''' </summary>
<Serializable()> _
Public Partial Class ReconciliacaoBancariaDeposito
	Inherits ActiveRecord(Of ReconciliacaoBancariaDeposito)
#Region ".ctors and Default Settings"

	''' <summary>
	''' Builds a new unsaved record: the schema first, because SetDefaults and MarkNew rely on the
	''' column definitions, then the default values.
	''' </summary>
	Public Sub New()
		SetSQLProps()
		InitSetDefaults()
		MarkNew()
	End Sub

	''' <summary>
	''' Skips SetDefaults; only when useDatabaseDefaults is True does it call ForceDefaults instead,
	''' and either way the record is marked new.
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
	''' Loads an existing row by primary key, so unlike the parameterless constructor it does not
	''' call MarkNew.
	''' </summary>
	Public Sub New(ByVal keyID As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByKey(keyID)
	End Sub

	''' <summary>
	''' Loads the row whose named column equals columnValue; the name should be one of the Columns
	''' strings.
	''' </summary>
	Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		SetSQLProps()
		InitSetDefaults()
		LoadByParam(columnName,columnValue)
	End Sub

	Protected Shared Sub SetSQLProps()
		GetTableSchema()
	End Sub

#End Region

#Region "Schema and Query Accessor"
	''' <summary>
	''' Callers may reach Schema before any instance exists, so it builds the schema on demand when
	''' BaseSchema is still Nothing.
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
		' The IsSchemaInitialized guard keeps the columns from being added and registered a second
		' time on later constructor calls.
		If Not IsSchemaInitialized Then
			'Schema declaration
			Dim tblSchema As TableSchema.Table = New TableSchema.Table("R_ReconciliacaoBancariaDeposito", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
			tblSchema.Columns = New TableSchema.TableColumnCollection()
			tblSchema.SchemaName = "dbo"
			'columns
			
				Dim colvarPk_ReconciliacaoBancariaDeposito As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarPk_ReconciliacaoBancariaDeposito.ColumnName = "PK_ReconciliacaoBancariaDeposito"
				colvarPk_ReconciliacaoBancariaDeposito.DataType = DbType.Int32
				colvarPk_ReconciliacaoBancariaDeposito.MaxLength = 0
				' The database assigns the key on insert, so a new record is saved without a
				' meaningful value in this column.
				colvarPk_ReconciliacaoBancariaDeposito.AutoIncrement = True
				colvarPk_ReconciliacaoBancariaDeposito.IsNullable = False
				colvarPk_ReconciliacaoBancariaDeposito.IsPrimaryKey = True
				colvarPk_ReconciliacaoBancariaDeposito.IsForeignKey = False
				colvarPk_ReconciliacaoBancariaDeposito.IsReadOnly = False
				
					tblSchema.Columns.Add(colvarPk_ReconciliacaoBancariaDeposito)
				
				
				Dim colvarFk_ReconciliacaoBancaria As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarFk_ReconciliacaoBancaria.ColumnName = "FK_ReconciliacaoBancaria"
				colvarFk_ReconciliacaoBancaria.DataType = DbType.Int32
				colvarFk_ReconciliacaoBancaria.MaxLength = 0
				colvarFk_ReconciliacaoBancaria.AutoIncrement = False
				colvarFk_ReconciliacaoBancaria.IsNullable = True
				colvarFk_ReconciliacaoBancaria.IsPrimaryKey = False
				colvarFk_ReconciliacaoBancaria.IsForeignKey = False
				colvarFk_ReconciliacaoBancaria.IsReadOnly = False
				
					tblSchema.Columns.Add(colvarFk_ReconciliacaoBancaria)
				
				
				Dim colvarDeposito As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarDeposito.ColumnName = "Deposito"
				colvarDeposito.DataType = DbType.AnsiString
				' Deposito is a non-Unicode string of at most 255 characters; CreatedBy and
				' ModifiedBy below allow 50.
				colvarDeposito.MaxLength = 255
				colvarDeposito.AutoIncrement = False
				colvarDeposito.IsNullable = True
				colvarDeposito.IsPrimaryKey = False
				colvarDeposito.IsForeignKey = False
				colvarDeposito.IsReadOnly = False
				
					tblSchema.Columns.Add(colvarDeposito)
				
				
				Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarValor.ColumnName = "Valor"
				colvarValor.DataType = DbType.Double
				colvarValor.MaxLength = 0
				colvarValor.AutoIncrement = False
				colvarValor.IsNullable = True
				colvarValor.IsPrimaryKey = False
				colvarValor.IsForeignKey = False
				colvarValor.IsReadOnly = False
				
					tblSchema.Columns.Add(colvarValor)
				
				
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = False
				colvarCreatedOn.IsNullable = True
				colvarCreatedOn.IsPrimaryKey = False
				colvarCreatedOn.IsForeignKey = False
				colvarCreatedOn.IsReadOnly = False
				
					tblSchema.Columns.Add(colvarCreatedOn)
				
				
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 50
				colvarCreatedBy.AutoIncrement = False
				colvarCreatedBy.IsNullable = True
				colvarCreatedBy.IsPrimaryKey = False
				colvarCreatedBy.IsForeignKey = False
				colvarCreatedBy.IsReadOnly = False
				
					tblSchema.Columns.Add(colvarCreatedBy)
				
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = False
				colvarModifiedOn.IsNullable = True
				colvarModifiedOn.IsPrimaryKey = False
				colvarModifiedOn.IsForeignKey = False
				colvarModifiedOn.IsReadOnly = False
				
					tblSchema.Columns.Add(colvarModifiedOn)
				
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 50
				colvarModifiedBy.AutoIncrement = False
				colvarModifiedBy.IsNullable = True
				colvarModifiedBy.IsPrimaryKey = False
				colvarModifiedBy.IsForeignKey = False
				colvarModifiedBy.IsReadOnly = False
				
					tblSchema.Columns.Add(colvarModifiedBy)
				
				
			' Setting BaseSchema is what lets the Schema property stop rebuilding, and registering
			' it under the table name lets provider queries find its columns.
			BaseSchema = tblSchema
			'add this schema to the provider
			'so we can query it later
			DataService.Providers("SubSonicProviderGallerex").AddSchema("R_ReconciliacaoBancariaDeposito",tblSchema)
		End If
	End Sub

	''' <summary>
	''' Returns a query bound to this table's schema, building the schema first if needed.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region

#Region "Props"

  
	<XmlAttribute("Pk_ReconciliacaoBancariaDeposito")> _
	Public Property Pk_ReconciliacaoBancariaDeposito() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_ReconciliacaoBancariaDeposito)
		End Get
		Set
			SetColumnValue(Columns.Pk_ReconciliacaoBancariaDeposito, value)
		End Set
	End Property

	<XmlAttribute("Fk_ReconciliacaoBancaria")> _
	Public Property Fk_ReconciliacaoBancaria() As Integer
		Get
			' A database null is reported as 0, so a stored 0 and a null look the same here; check
			' Fk_ReconciliacaoBancariaHasValue to tell them apart.
			Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ReconciliacaoBancaria)
			If Not tmpValue.HasValue Then
				Return 0
			Else
				Return tmpValue.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.Fk_ReconciliacaoBancaria, value)
		End Set
	End Property
    ''' <summary>
    ''' Getting it reports whether the column is non-null. Setting False writes null; setting True
    ''' on a null column writes 0; setting True when a value exists leaves that value untouched.
    ''' </summary>
    <XmlIgnore()> _
	Public Property [Fk_ReconciliacaoBancariaHasValue]() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ReconciliacaoBancaria).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set
			Dim tmpValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_ReconciliacaoBancaria)
			If Not value Then
				SetColumnValue(Columns.Fk_ReconciliacaoBancaria, Nothing)
			Else If value And Not tmpValue.HasValue Then
				SetColumnValue(Columns.Fk_ReconciliacaoBancaria, 0)
			End If
		End Set
	End Property

	<XmlAttribute("Deposito")> _
	Public Property Deposito() As String
		Get
			Return GetColumnValue(Of String)(Columns.Deposito)
		End Get
		Set
			SetColumnValue(Columns.Deposito, value)
		End Set
	End Property

	<XmlAttribute("Valor")> _
	Public Property Valor() As Double
		Get
			' A null Valor is returned as 0.0; ValorHasValue distinguishes it from a stored zero.
			Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
			If Not tmpValue.HasValue Then
				Return 0
			Else
				Return tmpValue.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.Valor, value)
		End Set
	End Property
    <XmlIgnore()> _
	Public Property [ValorHasValue]() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of Double))(Columns.Valor).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set
			Dim tmpValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
			If Not value Then
				SetColumnValue(Columns.Valor, Nothing)
			Else If value And Not tmpValue.HasValue Then
				SetColumnValue(Columns.Valor, 0)
			End If
		End Set
	End Property

	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() As DateTime
		Get
			Dim tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			If Not tmpValue.HasValue Then
				' A null date comes back as 1900-01-01 rather than DateTime.MinValue, so a stored
				' 1900-01-01 cannot be told apart from null without CreatedOnHasValue.
				Return New DateTime(1900, 1, 1)
			Else
				Return tmpValue.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property
    <XmlIgnore()> _
	Public Property [CreatedOnHasValue]() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set
			Dim tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
			If Not value Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			Else If value And Not tmpValue.HasValue Then
				' The value written when marking the column present matches the getter's null
				' fallback of 1900-01-01.
				SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property

	<XmlAttribute("CreatedBy")> _
	Public Property CreatedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.CreatedBy)
		End Get
		Set
			SetColumnValue(Columns.CreatedBy, value)
		End Set
	End Property

	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn() As DateTime
		Get
			Dim tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			If Not tmpValue.HasValue Then
				Return New DateTime(1900, 1, 1)
			Else
				Return tmpValue.Value
			End If
		End Get
		Set
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property
    <XmlIgnore()> _
	Public Property [ModifiedOnHasValue]() As Boolean
		Get
			If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set
			Dim tmpValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
			If Not value Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			Else If value And Not tmpValue.HasValue Then
				SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property

	<XmlAttribute("ModifiedBy")> _
	Public Property ModifiedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.ModifiedBy)
		End Get
		Set
			SetColumnValue(Columns.ModifiedBy, value)
		End Set
	End Property

#End Region

#Region "Inserts and Updates"
    ''' <summary>
    ''' Creates and saves a new row from plain values. Because every argument except the strings is
    ''' non-nullable, the nullable numeric and date columns are always written with a value through
    ''' this path.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_ReconciliacaoBancaria As Integer, ByVal varDeposito As String, ByVal varValor As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        Dim item As ReconciliacaoBancariaDeposito = New ReconciliacaoBancariaDeposito()

        item.Fk_ReconciliacaoBancaria = varFk_ReconciliacaoBancaria

		item.Deposito = varDeposito

		item.Valor = varValor

		item.CreatedOn = varCreatedOn

		item.CreatedBy = varCreatedBy

		item.ModifiedOn = varModifiedOn

		item.ModifiedBy = varModifiedBy

	
        ' Inside a web request the save is stamped with the request user's name; otherwise the
        ' current thread principal's name is used.
        If HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
	
    ''' <summary>
    ''' Overwrites every column of the row identified by varPk_ReconciliacaoBancariaDeposito without
    ''' loading it first, so columns cannot be left unchanged or set to null through this helper.
    ''' </summary>
    Public Shared Sub Update(
        ByVal varPk_ReconciliacaoBancariaDeposito As Integer, 
        ByVal varFk_ReconciliacaoBancaria As Integer, 
        ByVal varDeposito As String, 
        ByVal varValor As Double, 
        ByVal varCreatedOn As DateTime, 
        ByVal varCreatedBy As String, 
        ByVal varModifiedOn As DateTime, 
        ByVal varModifiedBy As String)
        Dim item As ReconciliacaoBancariaDeposito = New ReconciliacaoBancariaDeposito()

        item.Pk_ReconciliacaoBancariaDeposito = varPk_ReconciliacaoBancariaDeposito

        item.Fk_ReconciliacaoBancaria = varFk_ReconciliacaoBancaria

        item.Deposito = varDeposito

        item.Valor = varValor

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Clearing IsNew makes Save issue an update keyed on the primary key instead of an insert.
        item.IsNew = false
		
        If Not System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Typed Columns"
	''' <summary>
	''' Position-based: relies on the primary key having been added first in GetTableSchema.
	''' </summary>
	Public Shared ReadOnly Property Pk_ReconciliacaoBancariaDepositoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(0)
		End Get
	End Property

	Public Shared ReadOnly Property Fk_ReconciliacaoBancariaColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(1)
		End Get
	End Property

	Public Shared ReadOnly Property DepositoColumn() As TableSchema.TableColumn
		Get
			Return Schema.Columns(2)
		End Get
	End Property

	Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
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
    ''' Holds the database column names used as keys by GetColumnValue and SetColumnValue; each
    ''' string must equal the ColumnName given in GetTableSchema.
    ''' </summary>
    Public Structure Columns
	 
		Public x As Integer
        ''' <summary>
        ''' These are Public Shared fields rather than constants, so reassigning one at run time
        ''' would break every property that uses it.
        ''' </summary>
        Public Shared Pk_ReconciliacaoBancariaDeposito As String = "PK_ReconciliacaoBancariaDeposito"
		Public Shared Fk_ReconciliacaoBancaria As String = "FK_ReconciliacaoBancaria"
		Public Shared Deposito As String = "Deposito"
		Public Shared Valor As String = "Valor"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
	End Structure
#End Region

End Class
End Namespace
