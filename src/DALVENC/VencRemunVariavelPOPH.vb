' Maps the dbo.VencRemunVariavelPOPH table to a SubSonic ActiveRecord entity. The table holds two
' integer references, a year and a month, six double amounts and hour counts, and six audit
' columns. A shared table schema is built once on first need and registered with the
' SubSonicProviderVencimentosP provider. Every constructor and the Schema property go through
' SetSQLProps, so the schema exists before any load or query. Typed properties read and write
' values by the names in the Columns structure, turn database NULL into 0 or New DateTime(1900, 1,
' 1), and have companion HasValue flags. Shared Insert and Update build a record from arguments
' and save it under the current web or thread user's name.
Option Strict Off
Imports System
Imports System.Xml.Serialization
Imports SubSonic


Namespace LorroTix.DALVENC
	''' <summary>
	''' ActiveRecord class which wraps the VencRemunVariavelPOPH table.
	''' </summary>
	<Serializable()> _
	Public Class VencRemunVariavelPOPH
		Inherits ActiveRecord(Of VencRemunVariavelPOPH)

#Region "Constructors"
		''' <summary>
		''' Parameterless constructor for a fresh record. It builds the schema first, then applies
		''' defaults through SetDefaults, then calls MarkNew so the instance counts as unsaved and a
		''' later Save inserts it.
		''' </summary>
		Public Sub New()
			SetSQLProps
			InitSetDefaults
			MarkNew
		End Sub

		''' <summary>
		''' Unlike the parameterless constructor, this one never calls SetDefaults. ForceDefaults
		''' runs only when useDatabaseDefaults is True. With False, the record skips both default
		''' steps but is still marked new.
		''' </summary>
		Public Sub New(ByVal useDatabaseDefaults As Boolean)
			SetSQLProps
			If useDatabaseDefaults Then
				ForceDefaults
			End If
			MarkNew()
		End Sub

		''' <summary>
		''' Thin wrapper so the constructors share one call to the base class SetDefaults.
		''' </summary>
		Private Sub InitSetDefaults()
		    SetDefaults()
		End Sub

		''' <summary>
		''' Loads the existing row whose ID, the one column flagged IsPrimaryKey in GetTableSchema,
		''' equals keyID. SetSQLProps runs first so that table definition exists before LoadByKey
		''' uses it.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
		    SetSQLProps
			InitSetDefaults
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads a row by matching any single column to a value. The columnName passed should be
		''' one of the strings in the Columns structure so it matches a ColumnName registered in the
		''' schema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
		    SetSQLProps
			InitSetDefaults
			LoadByParam(columnName,columnValue)
		End Sub
#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Single entry point for schema setup, called by every constructor and by Schema. It
        ''' delegates to GetTableSchema, whose IsSchemaInitialized guard turns repeat calls into
        ''' no-ops after the first build.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
        
		''' <summary>
		''' Lazily builds the shared schema on first access. CreateQuery and all typed column
		''' accessors read through here, so they work even if no instance has ever been constructed.
		''' </summary>
		Public Shared ReadOnly Property Schema() As TableSchema.Table
			Get
				If BaseSchema Is Nothing Then
					SetSQLProps
				End If
				Return BaseSchema
			End Get
		End Property
		
		''' <summary>
		''' Builds the column definitions once. The order of the Columns.Add calls below fixes each
		''' column's position, and the typed column properties further down depend on those
		''' positions by index.
		''' </summary>
		Private Shared Sub GetTableSchema()
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim tblSchema As TableSchema.Table = New TableSchema.Table("VencRemunVariavelPOPH", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
				tblSchema.Columns = New TableSchema.TableColumnCollection()
				tblSchema.SchemaName = "dbo"
				'columns
				
				Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarId.ColumnName = "ID"
				colvarId.DataType = DbType.Int32
				colvarId.MaxLength = 0
				colvarId.AutoIncrement = true
				colvarId.IsNullable = false
				colvarId.IsPrimaryKey = true
				colvarId.IsForeignKey = false
				colvarId.IsReadOnly = false
				
				tblSchema.Columns.Add(colvarId)
				
				' From here on every column is nullable and none is a key or foreign key. That is
				' why each of their typed properties maps a NULL to a fallback value and has a
				' HasValue companion.
				Dim colvarIDVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarIDVencimento.ColumnName = "IDVencimento"
				colvarIDVencimento.DataType = DbType.Int32
				colvarIDVencimento.MaxLength = 0
				colvarIDVencimento.AutoIncrement = false
				colvarIDVencimento.IsNullable = true
				colvarIDVencimento.IsPrimaryKey = false
				colvarIDVencimento.IsForeignKey = false
				colvarIDVencimento.IsReadOnly = false
				
				tblSchema.Columns.Add(colvarIDVencimento)
				
				Dim colvarIDFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarIDFuncionario.ColumnName = "IDFuncionario"
				colvarIDFuncionario.DataType = DbType.Int32
				colvarIDFuncionario.MaxLength = 0
				colvarIDFuncionario.AutoIncrement = false
				colvarIDFuncionario.IsNullable = true
				colvarIDFuncionario.IsPrimaryKey = false
				colvarIDFuncionario.IsForeignKey = false
				colvarIDFuncionario.IsReadOnly = false
				
				tblSchema.Columns.Add(colvarIDFuncionario)
				
				' AnoCivil and Mes are plain Int32 columns with no range declared here. Any
				' integer, including 0 or 13 for the month, passes through the schema unchecked.
				Dim colvarAnoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarAnoCivil.ColumnName = "AnoCivil"
				colvarAnoCivil.DataType = DbType.Int32
				colvarAnoCivil.MaxLength = 0
				colvarAnoCivil.AutoIncrement = false
				colvarAnoCivil.IsNullable = true
				colvarAnoCivil.IsPrimaryKey = false
				colvarAnoCivil.IsForeignKey = false
				colvarAnoCivil.IsReadOnly = false
				
				tblSchema.Columns.Add(colvarAnoCivil)
				
				Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarMes.ColumnName = "Mes"
				colvarMes.DataType = DbType.Int32
				colvarMes.MaxLength = 0
				colvarMes.AutoIncrement = false
				colvarMes.IsNullable = true
				colvarMes.IsPrimaryKey = false
				colvarMes.IsForeignKey = false
				colvarMes.IsReadOnly = false
				
				tblSchema.Columns.Add(colvarMes)
				
				' Valor opens a run of six Double columns: Valor, ValorR, NumHoras, ValorHora,
				' NumHorasR and ValorHoraR, at positions 5 to 10. Their properties read them
				' through Nullable(Of Double).
				Dim colvarValor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarValor.ColumnName = "Valor"
				colvarValor.DataType = DbType.Double
				colvarValor.MaxLength = 0
				colvarValor.AutoIncrement = false
				colvarValor.IsNullable = true
				colvarValor.IsPrimaryKey = false
				colvarValor.IsForeignKey = false
				colvarValor.IsReadOnly = false
				
				tblSchema.Columns.Add(colvarValor)
				
				Dim colvarValorR As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarValorR.ColumnName = "ValorR"
				colvarValorR.DataType = DbType.Double
				colvarValorR.MaxLength = 0
				colvarValorR.AutoIncrement = false
				colvarValorR.IsNullable = true
				colvarValorR.IsPrimaryKey = false
				colvarValorR.IsForeignKey = false
				colvarValorR.IsReadOnly = false
				
				tblSchema.Columns.Add(colvarValorR)
				
				Dim colvarNumHoras As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarNumHoras.ColumnName = "NumHoras"
				colvarNumHoras.DataType = DbType.Double
				colvarNumHoras.MaxLength = 0
				colvarNumHoras.AutoIncrement = false
				colvarNumHoras.IsNullable = true
				colvarNumHoras.IsPrimaryKey = false
				colvarNumHoras.IsForeignKey = false
				colvarNumHoras.IsReadOnly = false
				
				tblSchema.Columns.Add(colvarNumHoras)
				
				Dim colvarValorHora As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarValorHora.ColumnName = "ValorHora"
				colvarValorHora.DataType = DbType.Double
				colvarValorHora.MaxLength = 0
				colvarValorHora.AutoIncrement = false
				colvarValorHora.IsNullable = true
				colvarValorHora.IsPrimaryKey = false
				colvarValorHora.IsForeignKey = false
				colvarValorHora.IsReadOnly = false
				
				tblSchema.Columns.Add(colvarValorHora)
				
				Dim colvarNumHorasR As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarNumHorasR.ColumnName = "NumHorasR"
				colvarNumHorasR.DataType = DbType.Double
				colvarNumHorasR.MaxLength = 0
				colvarNumHorasR.AutoIncrement = false
				colvarNumHorasR.IsNullable = true
				colvarNumHorasR.IsPrimaryKey = false
				colvarNumHorasR.IsForeignKey = false
				colvarNumHorasR.IsReadOnly = false
				
				tblSchema.Columns.Add(colvarNumHorasR)
				
				Dim colvarValorHoraR As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarValorHoraR.ColumnName = "ValorHoraR"
				colvarValorHoraR.DataType = DbType.Double
				colvarValorHoraR.MaxLength = 0
				colvarValorHoraR.AutoIncrement = false
				colvarValorHoraR.IsNullable = true
				colvarValorHoraR.IsPrimaryKey = false
				colvarValorHoraR.IsForeignKey = false
				colvarValorHoraR.IsReadOnly = false
				
				tblSchema.Columns.Add(colvarValorHoraR)
				
				' Audit columns follow in pairs: a DateTime timestamp and an AnsiString name for
				' creation, modification and deletion. They occupy positions 11 to 16.
				Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarCreatedOn.ColumnName = "CreatedOn"
				colvarCreatedOn.DataType = DbType.DateTime
				colvarCreatedOn.MaxLength = 0
				colvarCreatedOn.AutoIncrement = false
				colvarCreatedOn.IsNullable = true
				colvarCreatedOn.IsPrimaryKey = false
				colvarCreatedOn.IsForeignKey = false
				colvarCreatedOn.IsReadOnly = false
				
				tblSchema.Columns.Add(colvarCreatedOn)
				
				' The name columns are AnsiString, meaning non-Unicode text, with MaxLength 100.
				' Longer names or characters outside the database code page may not be stored as
				' given.
				Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarCreatedBy.ColumnName = "CreatedBy"
				colvarCreatedBy.DataType = DbType.AnsiString
				colvarCreatedBy.MaxLength = 100
				colvarCreatedBy.AutoIncrement = false
				colvarCreatedBy.IsNullable = true
				colvarCreatedBy.IsPrimaryKey = false
				colvarCreatedBy.IsForeignKey = false
				colvarCreatedBy.IsReadOnly = false
				
				tblSchema.Columns.Add(colvarCreatedBy)
				
				Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarModifiedOn.ColumnName = "ModifiedOn"
				colvarModifiedOn.DataType = DbType.DateTime
				colvarModifiedOn.MaxLength = 0
				colvarModifiedOn.AutoIncrement = false
				colvarModifiedOn.IsNullable = true
				colvarModifiedOn.IsPrimaryKey = false
				colvarModifiedOn.IsForeignKey = false
				colvarModifiedOn.IsReadOnly = false
				
				tblSchema.Columns.Add(colvarModifiedOn)
				
				Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarModifiedBy.ColumnName = "ModifiedBy"
				colvarModifiedBy.DataType = DbType.AnsiString
				colvarModifiedBy.MaxLength = 100
				colvarModifiedBy.AutoIncrement = false
				colvarModifiedBy.IsNullable = true
				colvarModifiedBy.IsPrimaryKey = false
				colvarModifiedBy.IsForeignKey = false
				colvarModifiedBy.IsReadOnly = false
				
				tblSchema.Columns.Add(colvarModifiedBy)
				
				Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarDeletedOn.ColumnName = "DeletedOn"
				colvarDeletedOn.DataType = DbType.DateTime
				colvarDeletedOn.MaxLength = 0
				colvarDeletedOn.AutoIncrement = false
				colvarDeletedOn.IsNullable = true
				colvarDeletedOn.IsPrimaryKey = false
				colvarDeletedOn.IsForeignKey = false
				colvarDeletedOn.IsReadOnly = false
				
				tblSchema.Columns.Add(colvarDeletedOn)
				
				Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
				colvarDeletedBy.ColumnName = "DeletedBy"
				colvarDeletedBy.DataType = DbType.AnsiString
				colvarDeletedBy.MaxLength = 100
				colvarDeletedBy.AutoIncrement = false
				colvarDeletedBy.IsNullable = true
				colvarDeletedBy.IsPrimaryKey = false
				colvarDeletedBy.IsForeignKey = false
				colvarDeletedBy.IsReadOnly = false
				
				tblSchema.Columns.Add(colvarDeletedBy)
				
				' BaseSchema is what the Schema property returns. Once it is set, Schema stops
				' calling SetSQLProps and hands back this same instance to every caller.
				BaseSchema = tblSchema
				'add this schema to the provider.
				'so we can query it later
				DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencRemunVariavelPOPH",tblSchema)
			End If
		End Sub
		
		''' <summary>
		''' Returns a SubSonic Query bound to this table. Going through Schema guarantees the table
		''' definition is built before the query is created.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region

#Region "Props"
		
		''' <summary>
		''' Id is read straight as Integer with no NULL fallback, matching the non-nullable primary
		''' key column.
		''' </summary>
		<XmlAttribute("Id")> _
		Public Property Id As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Id)
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Id, value)
			End Set
		End Property
		
		''' <summary>
		''' The getter returns 0 when the column is NULL, so a stored 0 and a missing value look the
		''' same here. IDVencimentoHasValue tells them apart. The setter always stores a non-NULL
		''' integer.
		''' </summary>
		<XmlAttribute("IDVencimento")> _
		Public Property IDVencimento As Integer
			Get
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.IDVencimento, value)
			End Set
		End Property
		
		
		''' <summary>
		''' The getter is True only when the stored value is not Nothing. Setting False writes NULL.
		''' Setting True writes 0 only if the column is currently NULL, so an existing value such as
		''' 42 is left untouched.
		''' </summary>
		<XmlIgnore()> _
		Public Property IDVencimentoHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento) IsNot Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim t As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
				If Not value Then
					SetColumnValue(Columns.IDVencimento, Nothing)
				ElseIf value And t Is Nothing
					SetColumnValue(Columns.IDVencimento, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' IDFuncionario follows the same rule as IDVencimento: NULL reads as 0, and only the
		''' HasValue flag distinguishes it from a real 0.
		''' </summary>
		<XmlAttribute("IDFuncionario")> _
		Public Property IDFuncionario As Integer
			Get
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.IDFuncionario, value)
			End Set
		End Property
		
		
		''' <summary>
		''' False clears IDFuncionario to NULL. True fills in 0 only when the column is NULL, and
		''' otherwise keeps the current value.
		''' </summary>
		<XmlIgnore()> _
		Public Property IDFuncionarioHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario) IsNot Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim t As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFuncionario)
				If Not value Then
					SetColumnValue(Columns.IDFuncionario, Nothing)
				ElseIf value And t Is Nothing
					SetColumnValue(Columns.IDFuncionario, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' AnoCivil reads as 0 when NULL. A year of 0 therefore means the column is missing unless
		''' AnoCivilHasValue says otherwise.
		''' </summary>
		<XmlAttribute("AnoCivil")> _
		Public Property AnoCivil As Integer
			Get
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.AnoCivil, value)
			End Set
		End Property
		
		
		''' <summary>
		''' Same NULL toggle for AnoCivil: False writes NULL, and True writes 0 only over a NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property AnoCivilHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil) IsNot Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim t As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
				If Not value Then
					SetColumnValue(Columns.AnoCivil, Nothing)
				ElseIf value And t Is Nothing
					SetColumnValue(Columns.AnoCivil, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Mes reads as 0 when NULL. For example, a row with Mes NULL gives Mes = 0 and MesHasValue
		''' = False, while a row with Mes 5 gives 5 and True.
		''' </summary>
		<XmlAttribute("Mes")> _
		Public Property Mes As Integer
			Get
				Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(value As Integer)
				SetColumnValue(Columns.Mes, value)
			End Set
		End Property
		
		
		''' <summary>
		''' Tracing the setter: with Mes NULL, setting MesHasValue True stores 0. With Mes 5,
		''' setting True keeps 5. In either case, setting False stores NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property MesHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Integer))(Columns.Mes) IsNot Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim t As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Mes)
				If Not value Then
					SetColumnValue(Columns.Mes, Nothing)
				ElseIf value And t Is Nothing
					SetColumnValue(Columns.Mes, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Valor is a Double read through Nullable(Of Double). A NULL reads as 0 and would be
		''' written back as a real 0.0 if the property value is reassigned.
		''' </summary>
		<XmlAttribute("Valor")> _
		Public Property Valor As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.Valor, value)
			End Set
		End Property
		
		
		''' <summary>
		''' For Valor, True over a NULL writes 0, a Double zero, and False writes NULL. This is the
		''' same pattern as the integer flags.
		''' </summary>
		<XmlIgnore()> _
		Public Property ValorHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Double))(Columns.Valor) IsNot Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim t As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Valor)
				If Not value Then
					SetColumnValue(Columns.Valor, Nothing)
				ElseIf value And t Is Nothing
					SetColumnValue(Columns.Valor, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' ValorR uses the same NULL-to-0 mapping as Valor, stored in its own Double column at
		''' position 6.
		''' </summary>
		<XmlAttribute("ValorR")> _
		Public Property ValorR As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorR)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.ValorR, value)
			End Set
		End Property
		
		
		''' <summary>
		''' False clears ValorR to NULL, and True writes 0 only when ValorR is NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property ValorRHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Double))(Columns.ValorR) IsNot Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim t As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorR)
				If Not value Then
					SetColumnValue(Columns.ValorR, Nothing)
				ElseIf value And t Is Nothing
					SetColumnValue(Columns.ValorR, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NumHoras reads as 0 when NULL. No relation to ValorHora or Valor is computed or enforced
		''' by this class.
		''' </summary>
		<XmlAttribute("NumHoras")> _
		Public Property NumHoras As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumHoras)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.NumHoras, value)
			End Set
		End Property
		
		
		''' <summary>
		''' Same toggle for NumHoras: True over a NULL writes 0, and any existing hour count is
		''' kept.
		''' </summary>
		<XmlIgnore()> _
		Public Property NumHorasHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Double))(Columns.NumHoras) IsNot Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim t As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumHoras)
				If Not value Then
					SetColumnValue(Columns.NumHoras, Nothing)
				ElseIf value And t Is Nothing
					SetColumnValue(Columns.NumHoras, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' ValorHora reads as 0 when NULL, and the setter stores exactly the Double it receives.
		''' </summary>
		<XmlAttribute("ValorHora")> _
		Public Property ValorHora As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorHora)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.ValorHora, value)
			End Set
		End Property
		
		
		''' <summary>
		''' False clears ValorHora to NULL, and True fills 0 only into a NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property ValorHoraHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Double))(Columns.ValorHora) IsNot Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim t As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorHora)
				If Not value Then
					SetColumnValue(Columns.ValorHora, Nothing)
				ElseIf value And t Is Nothing
					SetColumnValue(Columns.ValorHora, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' NumHorasR maps NULL to 0 like the other Double columns.
		''' </summary>
		<XmlAttribute("NumHorasR")> _
		Public Property NumHorasR As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumHorasR)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.NumHorasR, value)
			End Set
		End Property
		
		
		''' <summary>
		''' Same NULL toggle for NumHorasR.
		''' </summary>
		<XmlIgnore()> _
		Public Property NumHorasRHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Double))(Columns.NumHorasR) IsNot Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim t As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumHorasR)
				If Not value Then
					SetColumnValue(Columns.NumHorasR, Nothing)
				ElseIf value And t Is Nothing
					SetColumnValue(Columns.NumHorasR, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' ValorHoraR is the last Double column, at position 10, and reads as 0 when NULL.
		''' </summary>
		<XmlAttribute("ValorHoraR")> _
		Public Property ValorHoraR As Double
			Get
				Dim result As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorHoraR)
				If Not result.HasValue Then
					Return 0
				Else
					Return result.Value
				End If
			End Get
			Set(value As Double)
				SetColumnValue(Columns.ValorHoraR, value)
			End Set
		End Property
		
		
		''' <summary>
		''' False clears ValorHoraR to NULL, and True writes 0 only when it is currently NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property ValorHoraRHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of Double))(Columns.ValorHoraR) IsNot Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim t As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorHoraR)
				If Not value Then
					SetColumnValue(Columns.ValorHoraR, Nothing)
				ElseIf value And t Is Nothing
					SetColumnValue(Columns.ValorHoraR, 0)
				End If
			End Set
		End Property
		
		''' <summary>
		''' A NULL CreatedOn reads as New DateTime(1900, 1, 1). If that value is assigned back
		''' through the setter, it is stored as a real date, so a read-then-write round trip
		''' replaces NULL with that date.
		''' </summary>
		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not result.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return result.Value
				End If
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property
		
		
		''' <summary>
		''' Setting True over a NULL writes the same New DateTime(1900, 1, 1) fallback the getter
		''' reports. Setting False writes NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property CreatedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) IsNot Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim t As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And t Is Nothing
					SetColumnValue(Columns.CreatedOn, new DateTime(1900,1,1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' CreatedBy passes the stored String through with no fallback substitution, unlike the
		''' numeric and date properties, and it has no HasValue companion.
		''' </summary>
		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property
		
		''' <summary>
		''' ModifiedOn uses the same New DateTime(1900, 1, 1) fallback for NULL as CreatedOn.
		''' </summary>
		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not result.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return result.Value
				End If
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property
		
		
		''' <summary>
		''' False clears ModifiedOn to NULL, and True writes the 1900 fallback date only over a
		''' NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property ModifiedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) IsNot Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim t As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And t Is Nothing
					SetColumnValue(Columns.ModifiedOn, new DateTime(1900,1,1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' ModifiedBy is a plain String pass-through with no NULL substitution.
		''' </summary>
		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property
		
		''' <summary>
		''' DeletedOn reads as New DateTime(1900, 1, 1) when NULL. Code checking whether a row was
		''' deleted should use DeletedOnHasValue rather than comparing this value.
		''' </summary>
		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn As DateTime
			Get
				Dim result As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If Not result.HasValue Then
					Return New DateTime(1900, 1, 1)
				Else
					Return result.Value
				End If
			End Get
			Set(value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property
		
		
		''' <summary>
		''' Same toggle for DeletedOn: False writes NULL, and True writes the 1900 fallback date
		''' only over a NULL.
		''' </summary>
		<XmlIgnore()> _
		Public Property DeletedOnHasValue() As Boolean
			Get
				Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) IsNot Nothing
			End Get
			Set(ByVal value As Boolean)
				Dim t As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
				If Not value Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value And t Is Nothing
					SetColumnValue(Columns.DeletedOn, new DateTime(1900,1,1))
				End If
			End Set
		End Property
		
		''' <summary>
		''' DeletedBy is a plain String pass-through, with no fallback and no HasValue flag.
		''' </summary>
		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property
		
#End Region

#Region "ObjectDataSource support"
		''' <summary>
		''' Builds a new record and assigns every column except Id, then saves it. Because the typed
		''' setters store what they are given, numeric arguments of 0 and date arguments become real
		''' stored values, never NULL.
		''' </summary>
		Public Shared Sub Insert(ByVal varIDVencimento As Integer, ByVal varIDFuncionario As Integer, ByVal varAnoCivil As Integer, ByVal varMes As Integer, ByVal varValor As Double, ByVal varValorR As Double, ByVal varNumHoras As Double, ByVal varValorHora As Double, ByVal varNumHorasR As Double, ByVal varValorHoraR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
			Dim item As VencRemunVariavelPOPH = New VencRemunVariavelPOPH()
			item.IDVencimento = varIDVencimento
			item.IDFuncionario = varIDFuncionario
			item.AnoCivil = varAnoCivil
			item.Mes = varMes
			item.Valor = varValor
			item.ValorR = varValorR
			item.NumHoras = varNumHoras
			item.ValorHora = varValorHora
			item.NumHorasR = varNumHorasR
			item.ValorHoraR = varValorHoraR
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			' Chooses the name handed to Save. Inside an ASP.NET request it uses the request
			' user's identity name; otherwise it uses the identity of the current thread
			' principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

		''' <summary>
		''' Builds a fresh instance without loading the row, copies in every column including Id,
		''' and saves. The row to change is identified by varId, and every column is overwritten
		''' from the arguments, so callers must pass the current values of columns they do not mean
		''' to change.
		''' </summary>
		Public Shared Sub Update(ByVal varId As Integer, ByVal varIDVencimento As Integer, ByVal varIDFuncionario As Integer, ByVal varAnoCivil As Integer, ByVal varMes As Integer, ByVal varValor As Double, ByVal varValorR As Double, ByVal varNumHoras As Double, ByVal varValorHora As Double, ByVal varNumHorasR As Double, ByVal varValorHoraR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
			Dim item As VencRemunVariavelPOPH = New VencRemunVariavelPOPH()
			item.Id = varId
			item.IDVencimento = varIDVencimento
			item.IDFuncionario = varIDFuncionario
			item.AnoCivil = varAnoCivil
			item.Mes = varMes
			item.Valor = varValor
			item.ValorR = varValorR
			item.NumHoras = varNumHoras
			item.ValorHora = varValorHora
			item.NumHorasR = varNumHorasR
			item.ValorHoraR = varValorHoraR
			item.CreatedOn = varCreatedOn
			item.CreatedBy = varCreatedBy
			item.ModifiedOn = varModifiedOn
			item.ModifiedBy = varModifiedBy
			item.DeletedOn = varDeletedOn
			item.DeletedBy = varDeletedBy
			' The constructor marked the instance as new. Clearing IsNew afterwards makes Save
			' treat it as the existing row with the assigned Id, instead of inserting a duplicate.
			item.IsNew = False
			' Same user-name choice as in Insert: the request user when an HttpContext exists,
			' otherwise the thread principal.
			If System.Web.HttpContext.Current IsNot Nothing Then
				item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub
#End Region

#Region "Typed Columns"
		''' <summary>
		''' These accessors fetch columns by position, not by name. For example, index 0 is ID and
		''' index 10 is ValorHoraR, because that is the order of the Add calls in GetTableSchema;
		''' reordering those calls would shift every accessor below.
		''' </summary>
		Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		''' <summary>
		''' Position 1 is IDVencimento, the second column added.
		''' </summary>
		Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(3)
			End Get
		End Property

		Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(4)
			End Get
		End Property

		''' <summary>
		''' Position 5 is Valor, the first of the six Double columns.
		''' </summary>
		Public Shared ReadOnly Property ValorColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(5)
			End Get
		End Property

		Public Shared ReadOnly Property ValorRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(6)
			End Get
		End Property

		Public Shared ReadOnly Property NumHorasColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(7)
			End Get
		End Property

		Public Shared ReadOnly Property ValorHoraColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property

		Public Shared ReadOnly Property NumHorasRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(9)
			End Get
		End Property

		Public Shared ReadOnly Property ValorHoraRColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(10)
			End Get
		End Property

		''' <summary>
		''' Position 11 is CreatedOn, the first audit column added.
		''' </summary>
		Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(11)
			End Get
		End Property

		Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(12)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(13)
			End Get
		End Property

		Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(14)
			End Get
		End Property

		Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(15)
			End Get
		End Property

		''' <summary>
		''' Position 16 is DeletedBy, the seventeenth and last column added.
		''' </summary>
		Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(16)
			End Get
		End Property
#End Region

#Region "Inner classes"
		''' <summary>
		''' Holds the column-name strings used by every typed property. Each must equal the
		''' ColumnName set in GetTableSchema, or the property reads and writes a column the schema
		''' does not define.
		''' </summary>
		Public Structure Columns
			''' <summary>
			''' A Visual Basic Structure must declare at least one instance member. This field meets
			''' that requirement while the useful members are all Shared.
			''' </summary>
			Dim x As Integer
			Public Shared Id As String = "ID"
			Public Shared IDVencimento As String = "IDVencimento"
			Public Shared IDFuncionario As String = "IDFuncionario"
			Public Shared AnoCivil As String = "AnoCivil"
			Public Shared Mes As String = "Mes"
			Public Shared Valor As String = "Valor"
			Public Shared ValorR As String = "ValorR"
			Public Shared NumHoras As String = "NumHoras"
			Public Shared ValorHora As String = "ValorHora"
			Public Shared NumHorasR As String = "NumHorasR"
			Public Shared ValorHoraR As String = "ValorHoraR"
			Public Shared CreatedOn As String = "CreatedOn"
			Public Shared CreatedBy As String = "CreatedBy"
			Public Shared ModifiedOn As String = "ModifiedOn"
			Public Shared ModifiedBy As String = "ModifiedBy"
			Public Shared DeletedOn As String = "DeletedOn"
			Public Shared DeletedBy As String = "DeletedBy"
			
		End Structure
#End Region

#Region "Update PK Collections"

#End Region

#Region "Deep Save"

#End Region
	End Class
End Namespace
