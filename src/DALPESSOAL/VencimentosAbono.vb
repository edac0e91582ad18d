' Maps the VencimentosAbonos table to a SubSonic active record, VencimentosAbono, plus a list type
' that holds loaded rows. The record builds its column schema lazily, once, on the first
' construction or Schema access, and registers it with the provider so queries can find it. Every
' typed property then reads and writes through GetColumnValue/SetColumnValue, keyed by the names
' in the Columns structure. The shared Insert and Update helpers fill a fresh record and save it
' under the current web user, or the thread principal outside a web request. The collection's
' Filter prunes items that are already loaded, without querying again.
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL

	''' <summary>
	''' Collection of VencimentosAbono
	''' </summary>
	<Serializable()> _
	Public Class VencimentosAbonoCollection
		Inherits ActiveList(Of VencimentosAbono, VencimentosAbonoCollection)
		Public Sub New()
		End Sub
		
		''' <summary>
		''' Filters an existing collection based on the set criteria. This is an in-memory filter
		''' </summary>
		''' <returns>VencimentosAbonoCollection</returns>
		Public Function Filter() As VencimentosAbonoCollection
			' Walks from the last index down to 0, so removing item i never shifts the items still
			' to be visited. A forward loop would skip the element that slides into a removed
			' slot.
			For i As Integer = Me.Count - 1 To 0 Step -1
				Dim item As VencimentosAbono = Me(i)
				' Uses the where list inherited from ActiveList. An item is kept only if it passes
				' every where, and an empty list keeps all items.
				For Each test As SubSonic.Where In wheres
					Dim mismatch As Boolean = False
					' The property is found by the where's column name, ignoring case. So the
					' column name "PK_VencimentoAbono" resolves to the property
					' Pk_VencimentoAbono.
					Dim pi As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(test.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
					If pi.CanRead Then
						Dim val As Object = pi.GetValue(item, Nothing)
						' Only the Equals comparison is evaluated. A where with any other
						' comparison never sets mismatch, so it never removes an item.
						Select Case test.Comparison
							Case SubSonic.Comparison.Equals
								' Object.Equals compares the boxed values, type included. A boxed
								' Integer 5 therefore does not equal the Double 5.0 that Valor
								' returns, and that item is removed. Null columns come back as 0
								' from the getters, so a where value of Nothing also mismatches.
								If Not Object.Equals(val, test.ParameterValue) Then
									mismatch = True
								End If
						End Select
					End If
					If mismatch Then
						' Removes by reference, then stops checking the remaining wheres for this
						' item. Example: Valor values 5, 7, 5 with the where Valor = 5.0 give i=2
						' kept, i=1 removed, i=0 kept.
						Me.Remove(item)
						Exit For
					End If
				Next
			Next
			' Returns the same instance, now changed, so the caller's original list loses the
			' removed items too.
			Return Me
		End Function
	End Class
	''' <summary>
	''' An ActiveRecord class which can be used as an easy way to reference &lt;myTable&gt;
	''' and wrap each &lt;myTable&gt; column into a property
	''' </summary>
	<Serializable()> _
	Public Class VencimentosAbono
		Inherits ActiveRecord(Of VencimentosAbono)
#Region "Default Settings"
		''' <summary>
		''' Every constructor calls this first, so the schema exists before defaults are applied or
		''' a row is loaded by column name.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub
		''' <summary>
		''' Applies the schema's column defaults to the new in-memory record, using the base class's
		''' SetDefaults.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub
#End Region
#Region "Constructors"
		''' <summary>
		''' Creates an unsaved record with defaults applied. MarkNew makes a later Save insert a
		''' row.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub
		''' <summary>
		''' Skips InitSetDefaults. Passing True calls ForceDefaults instead, and passing False
		''' leaves the columns without defaults. Either way the record is marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps()
			If useDatabaseDefaults Then
				ForceDefaults()
			End If
			MarkNew()
		End Sub
		''' <summary>
		''' Loads the row whose primary key equals keyID. This record is not marked new, so Save on
		''' it updates.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub
		''' <summary>
		''' Loads the row whose named column equals columnValue, through the base class's
		''' LoadByParam.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub
#End Region
#Region "Schema and Query Accessor"
	''' <summary>
	''' Lazily builds the schema if no constructor has run yet. CreateQuery and the typed column
	''' properties depend on this.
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
		' The guard makes the build run once. Later calls reuse the schema already assigned to
		' BaseSchema.
		If Not IsSchemaInitialized Then
		'Schema declaration
		Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosAbonos", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
		schema.Columns = New TableSchema.TableColumnCollection()
		schema.SchemaName = "dbo"
		'columns
		Dim colvarPk_VencimentoAbono As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		colvarPk_VencimentoAbono.ColumnName = "PK_VencimentoAbono"
		colvarPk_VencimentoAbono.DataType = DbType.[Int32]
		colvarPk_VencimentoAbono.MaxLength = 0
		colvarPk_VencimentoAbono.AutoIncrement = True
		colvarPk_VencimentoAbono.IsNullable = False
		colvarPk_VencimentoAbono.IsPrimaryKey = True
		colvarPk_VencimentoAbono.IsForeignKey = False
		colvarPk_VencimentoAbono.IsReadOnly = False
		schema.Columns.Add(colvarPk_VencimentoAbono)
		
		' This column and FK_Abono are nullable Int32 and not flagged as foreign keys, so no
		' related-table accessors are generated for them.
		Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		colvarFk_Vencimento.ColumnName = "FK_Vencimento"
		colvarFk_Vencimento.DataType = DbType.[Int32]
		colvarFk_Vencimento.MaxLength = 0
		colvarFk_Vencimento.AutoIncrement = False
		colvarFk_Vencimento.IsNullable = True
		colvarFk_Vencimento.IsPrimaryKey = False
		colvarFk_Vencimento.IsForeignKey = False
		colvarFk_Vencimento.IsReadOnly = False
		schema.Columns.Add(colvarFk_Vencimento)
		
		Dim colvarFk_Abono As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		colvarFk_Abono.ColumnName = "FK_Abono"
		colvarFk_Abono.DataType = DbType.[Int32]
		colvarFk_Abono.MaxLength = 0
		colvarFk_Abono.AutoIncrement = False
		colvarFk_Abono.IsNullable = True
		colvarFk_Abono.IsPrimaryKey = False
		colvarFk_Abono.IsForeignKey = False
		colvarFk_Abono.IsReadOnly = False
		schema.Columns.Add(colvarFk_Abono)
		
		Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		colvarValor.ColumnName = "Valor"
		colvarValor.DataType = DbType.[Double]
		colvarValor.MaxLength = 0
		colvarValor.AutoIncrement = False
		colvarValor.IsNullable = True
		colvarValor.IsPrimaryKey = False
		colvarValor.IsForeignKey = False
		colvarValor.IsReadOnly = False
		schema.Columns.Add(colvarValor)
		
		Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		colvarCreatedOn.ColumnName = "CreatedOn"
		colvarCreatedOn.DataType = DbType.DateTime
		colvarCreatedOn.MaxLength = 0
		colvarCreatedOn.AutoIncrement = False
		colvarCreatedOn.IsNullable = True
		colvarCreatedOn.IsPrimaryKey = False
		colvarCreatedOn.IsForeignKey = False
		colvarCreatedOn.IsReadOnly = False
		schema.Columns.Add(colvarCreatedOn)
		
		' AnsiString with MaxLength 255 describes a non-Unicode text column. The same shape is
		' used for ModifiedBy.
		Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		colvarCreatedBy.ColumnName = "CreatedBy"
		colvarCreatedBy.DataType = DbType.AnsiString
		colvarCreatedBy.MaxLength = 255
		colvarCreatedBy.AutoIncrement = False
		colvarCreatedBy.IsNullable = True
		colvarCreatedBy.IsPrimaryKey = False
		colvarCreatedBy.IsForeignKey = False
		colvarCreatedBy.IsReadOnly = False
		schema.Columns.Add(colvarCreatedBy)
		
		Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		colvarModifiedOn.ColumnName = "ModifiedOn"
		colvarModifiedOn.DataType = DbType.DateTime
		colvarModifiedOn.MaxLength = 0
		colvarModifiedOn.AutoIncrement = False
		colvarModifiedOn.IsNullable = True
		colvarModifiedOn.IsPrimaryKey = False
		colvarModifiedOn.IsForeignKey = False
		colvarModifiedOn.IsReadOnly = False
		schema.Columns.Add(colvarModifiedOn)
		
		Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		colvarModifiedBy.ColumnName = "ModifiedBy"
		colvarModifiedBy.DataType = DbType.AnsiString
		colvarModifiedBy.MaxLength = 255
		colvarModifiedBy.AutoIncrement = False
		colvarModifiedBy.IsNullable = True
		colvarModifiedBy.IsPrimaryKey = False
		colvarModifiedBy.IsForeignKey = False
		colvarModifiedBy.IsReadOnly = False
		schema.Columns.Add(colvarModifiedBy)
		
		Dim colvarValorAntesReducaoSalarial As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		colvarValorAntesReducaoSalarial.ColumnName = "ValorAntesReducaoSalarial"
		colvarValorAntesReducaoSalarial.DataType = DbType.[Double]
		colvarValorAntesReducaoSalarial.MaxLength = 0
		colvarValorAntesReducaoSalarial.AutoIncrement = False
		colvarValorAntesReducaoSalarial.IsNullable = True
		colvarValorAntesReducaoSalarial.IsPrimaryKey = False
		colvarValorAntesReducaoSalarial.IsForeignKey = False
		colvarValorAntesReducaoSalarial.IsReadOnly = False
		schema.Columns.Add(colvarValorAntesReducaoSalarial)
		
		Dim colvarValorAbon_MultiMoeda As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
		colvarValorAbon_MultiMoeda.ColumnName = "ValorAbon_MultiMoeda"
		colvarValorAbon_MultiMoeda.DataType = DbType.[Double]
		colvarValorAbon_MultiMoeda.MaxLength = 0
		colvarValorAbon_MultiMoeda.AutoIncrement = False
		colvarValorAbon_MultiMoeda.IsNullable = True
		colvarValorAbon_MultiMoeda.IsPrimaryKey = False
		colvarValorAbon_MultiMoeda.IsForeignKey = False
		colvarValorAbon_MultiMoeda.IsReadOnly = False
		schema.Columns.Add(colvarValorAbon_MultiMoeda)
		
		' The order in which columns were added above fixes their positions in schema.Columns. The
		' typed *Column properties below read those positions by number.
		BaseSchema = schema
		'add this schema to the provider
		'so we can query it later
		DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosAbonos",schema)
		End If
	End Sub
		
	''' <summary>
	''' Builds a SubSonic Query over this table's schema. Schema initialises the schema first if
	''' needed.
	''' </summary>
	Public Shared Function CreateQuery() As Query
		Return New Query(Schema)
	End Function
#End Region
#Region "Props"
	  
		<XmlAttribute("Pk_VencimentoAbono")> _
		Public Property Pk_VencimentoAbono() As Integer
			Get
				' The key column is read as a plain Integer, because the schema marks it
				' non-nullable.
				Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoAbono)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_VencimentoAbono, value)
			End Set
		End Property
		  
		<XmlAttribute("Fk_Vencimento")> _
		Public Property Fk_Vencimento() As Integer
			Get
				' A null database value is returned as 0, which cannot be told apart from a stored
				' 0. Callers check Fk_VencimentoHasValue to tell them apart.
				Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
				If (Not temp.HasValue) Then
					Return 0
				Else
					Return temp.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Vencimento, value)
			End Set
		End Property
		
		''' <summary>
		''' XmlIgnore keeps this flag out of XML serialization. Only the value attribute is written.
		''' </summary>
		<XmlIgnore()> _
		Public Property Fk_VencimentoHasValue() As Boolean
			Get
			' Reads the raw nullable column, so this is True only when the stored value is not
			' null, even if that value is 0.
			Return GetColumnValue(Of Integer?)(Columns.Fk_Vencimento).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim myVar As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
				' Setting False writes Nothing, which makes the column null. Setting True only
				' fills a null column with 0 and leaves an existing value alone. Example: if
				' Fk_Vencimento is 42 and True is set, it stays 42.
				If Not value Then
					SetColumnValue(Columns.Fk_Vencimento, Nothing)
				ElseIf value And Not myVar.HasValue Then
					SetColumnValue(Columns.Fk_Vencimento, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Fk_Abono")> _
		Public Property Fk_Abono() As Integer
			Get
				Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Abono)
				If (Not temp.HasValue) Then
					Return 0
				Else
					Return temp.Value
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Abono, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property Fk_AbonoHasValue() As Boolean
			Get
			Return GetColumnValue(Of Integer?)(Columns.Fk_Abono).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim myVar As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Abono)
				If Not value Then
					SetColumnValue(Columns.Fk_Abono, Nothing)
				ElseIf value And Not myVar.HasValue Then
					SetColumnValue(Columns.Fk_Abono, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("Valor")> _
		Public Property Valor() As Double
			Get
				' Double columns follow the same rule as the integer keys: null reads as 0, and
				' ValorHasValue tells a stored 0 from null.
				Dim temp As [Double]? = GetColumnValue(Of [Double]?)(Columns.Valor)
				If (Not temp.HasValue) Then
					Return 0
				Else
					Return temp.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.Valor, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorHasValue() As Boolean
			Get
			Return GetColumnValue(Of [Double]?)(Columns.Valor).HasValue
			End Get
			Set(ByVal value As Boolean)
				' Example: with Valor null, setting True stores 0.0. With Valor 12.5, setting True
				' keeps 12.5, and setting False clears it to null.
				Dim myVar As [Double]? = GetColumnValue(Of [Double]?)(Columns.Valor)
				If Not value Then
					SetColumnValue(Columns.Valor, Nothing)
				ElseIf value And Not myVar.HasValue Then
					SetColumnValue(Columns.Valor, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn() As DateTime
			Get
				' A null CreatedOn reads as a fixed sentinel date, not as DateTime.MinValue. The
				' HasValue setter writes that same sentinel when it fills a null column.
				Dim temp As DateTime?=GetColumnValue(of DateTime?)(Columns.CreatedOn)
				if (Not temp.HasValue) then
					Return New DateTime(1900,1,1)
				Else
					Return temp.Value
				End if
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
			Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim myVar As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not myVar.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900,1,1))
				End If
			End Set
		End Property
		  
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy() As String
			Get
				' String columns have no HasValue companion. A null column simply returns Nothing.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		  
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn() As DateTime
			Get
				Dim temp As DateTime?=GetColumnValue(of DateTime?)(Columns.ModifiedOn)
				if (Not temp.HasValue) then
					Return New DateTime(1900,1,1)
				Else
					Return temp.Value
				End if
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
			Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim myVar As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not myVar.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900,1,1))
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
		  
		<XmlAttribute("ValorAntesReducaoSalarial")> _
		Public Property ValorAntesReducaoSalarial() As Double
			Get
				' ValorAntesReducaoSalarial and ValorAbon_MultiMoeda use the same rule as Valor: a
				' null column reads as 0.
				Dim temp As [Double]? = GetColumnValue(Of [Double]?)(Columns.ValorAntesReducaoSalarial)
				If (Not temp.HasValue) Then
					Return 0
				Else
					Return temp.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorAntesReducaoSalarial, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorAntesReducaoSalarialHasValue() As Boolean
			Get
			Return GetColumnValue(Of [Double]?)(Columns.ValorAntesReducaoSalarial).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim myVar As [Double]? = GetColumnValue(Of [Double]?)(Columns.ValorAntesReducaoSalarial)
				If Not value Then
					SetColumnValue(Columns.ValorAntesReducaoSalarial, Nothing)
				ElseIf value And Not myVar.HasValue Then
					SetColumnValue(Columns.ValorAntesReducaoSalarial, 0)
				End If
			End Set
		End Property
		  
		<XmlAttribute("ValorAbon_MultiMoeda")> _
		Public Property ValorAbon_MultiMoeda() As Double
			Get
				Dim temp As [Double]? = GetColumnValue(Of [Double]?)(Columns.ValorAbon_MultiMoeda)
				If (Not temp.HasValue) Then
					Return 0
				Else
					Return temp.Value
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorAbon_MultiMoeda, value)
			End Set
		End Property
		
		<XmlIgnore()> _
		Public Property ValorAbon_MultiMoedaHasValue() As Boolean
			Get
			Return GetColumnValue(Of [Double]?)(Columns.ValorAbon_MultiMoeda).HasValue
			End Get
			Set(ByVal value As Boolean)
				Dim myVar As [Double]? = GetColumnValue(Of [Double]?)(Columns.ValorAbon_MultiMoeda)
				If Not value Then
					SetColumnValue(Columns.ValorAbon_MultiMoeda, Nothing)
				ElseIf value And Not myVar.HasValue Then
					SetColumnValue(Columns.ValorAbon_MultiMoeda, 0)
				End If
			End Set
		End Property
		
#End Region
	
		'no foreign key tables defined (0)
		
		
		
		''' <summary>
		''' Inserts a record, can be used with the Object Query Builder
		''' </summary>
		Public Shared Sub Insert(varFk_Vencimento As Integer,varFk_Abono As Integer,varValor As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varValorAntesReducaoSalarial As Double,varValorAbon_MultiMoeda As Double)
			' Uses the default constructor, so the record is new, has its defaults applied, and
			' leaves the key to the database. Every other column is then overwritten from the
			' arguments. Because the parameters are not nullable, this method cannot store null.
			Dim item As VencimentosAbono = New VencimentosAbono()
			
			item.Fk_Vencimento = varFk_Vencimento
			
			item.Fk_Abono = varFk_Abono
			
			item.Valor = varValor
			
			item.CreatedOn = varCreatedOn
			
			item.CreatedBy = varCreatedBy
			
			item.ModifiedOn = varModifiedOn
			
			item.ModifiedBy = varModifiedBy
			
			item.ValorAntesReducaoSalarial = varValorAntesReducaoSalarial
			
			item.ValorAbon_MultiMoeda = varValorAbon_MultiMoeda
			
		' The audit user name passed to Save comes from the web request when one exists. Otherwise
		' it comes from the current thread's principal.
		If HttpContext.Current IsNot Nothing Then
			item.Save(HttpContext.Current.User.Identity.Name)
		Else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
		End Sub
		
		
		''' <summary>
		''' Updates a record, can be used with the Object Query Builder
		''' </summary>
		Public Shared Sub Update(varPk_VencimentoAbono As Integer,varFk_Vencimento As Integer,varFk_Abono As Integer,varValor As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varValorAntesReducaoSalarial As Double,varValorAbon_MultiMoeda As Double)
			' Builds a detached record instead of loading the row. Every column, CreatedOn and
			' CreatedBy included, is written from the arguments, so omitted values overwrite what
			' is stored.
			Dim item As VencimentosAbono = New VencimentosAbono()
			
				item.Pk_VencimentoAbono = varPk_VencimentoAbono
				
				item.Fk_Vencimento = varFk_Vencimento
				
				item.Fk_Abono = varFk_Abono
				
				item.Valor = varValor
				
				item.CreatedOn = varCreatedOn
				
				item.CreatedBy = varCreatedBy
				
				item.ModifiedOn = varModifiedOn
				
				item.ModifiedBy = varModifiedBy
				
				item.ValorAntesReducaoSalarial = varValorAntesReducaoSalarial
				
				item.ValorAbon_MultiMoeda = varValorAbon_MultiMoeda
				
			' Clearing IsNew makes Save treat the record as an existing row, identified by
			' Pk_VencimentoAbono, rather than inserting a new one.
			item.IsNew = False
			If HttpContext.Current IsNot Nothing Then
				item.Save(HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If

		End Sub
	
#Region "Typed Columns"
		
		''' <summary>
		''' Each typed column returns Schema.Columns by fixed position, from 0 for the key through
		''' 9. Adding or reordering columns in GetTableSchema requires renumbering these.
		''' </summary>
		Public Shared ReadOnly Property Pk_VencimentoAbonoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fk_AbonoColumn() As TableSchema.TableColumn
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
		
		Public Shared ReadOnly Property ValorAntesReducaoSalarialColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property
		
		Public Shared ReadOnly Property ValorAbon_MultiMoedaColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property
		
#End Region
#Region "Columns Struct"
	''' <summary>
	''' Holds the real database column names that the properties pass to GetColumnValue and
	''' SetColumnValue. They differ from the property names only in case, as in PK_ for Pk_.
	''' </summary>
	Public Structure Columns
		
		''' <summary>
		''' A Visual Basic Structure must declare at least one instance field. This field meets that
		''' rule, and the shared names are the only real content.
		''' </summary>
		Dim x As Integer
		  
		Public Shared Pk_VencimentoAbono As String = "PK_VencimentoAbono"
		  
		Public Shared Fk_Vencimento As String = "FK_Vencimento"
		  
		Public Shared Fk_Abono As String = "FK_Abono"
		  
		Public Shared Valor As String = "Valor"
		  
		Public Shared CreatedOn As String = "CreatedOn"
		  
		Public Shared CreatedBy As String = "CreatedBy"
		  
		Public Shared ModifiedOn As String = "ModifiedOn"
		  
		Public Shared ModifiedBy As String = "ModifiedBy"
		  
		Public Shared ValorAntesReducaoSalarial As String = "ValorAntesReducaoSalarial"
		  
		Public Shared ValorAbon_MultiMoeda As String = "ValorAbon_MultiMoeda"
		
	End Structure
#End Region
	End Class
End Namespace
