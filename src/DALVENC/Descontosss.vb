' Maps the DescontosSS table onto a SubSonic ActiveRecord, so one row can be loaded, edited and
' saved as an object. The table schema is built once, lazily, into the shared BaseSchema and
' registered with the "SubSonicProviderVencimentosP" provider. All four constructors and the
' Schema property go through SetSQLProps first, so column metadata exists before any load, save or
' query. Typed properties read and write column values by name through the Columns structure,
' turning database nulls into 0 or 1900-01-01, and companion HasValue properties expose and set
' the null state. The shared Insert and Update methods build a record from plain arguments and
' save it under the current web or thread user name, while the positional column accessors depend
' on the order in which GetTableSchema adds columns.
Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALVENC
#Region "Class"
''' <summary>
''' This is an ActiveRecord class which wraps the DescontosSS table.
''' </summary>
<Serializable()> _
Partial Public Class Descontosss
    Inherits ActiveRecord(Of Descontosss)
#Region ".ctors and Default Settings"
    ''' <summary>
    ''' .ctor
    ''' </summary>
    Public Sub New()
        ' The schema must be in place before defaults are applied. MarkNew then flags the record
        ' as new, so a later Save inserts a row rather than updating one.
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' .ctor
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        ' With True, the base ForceDefaults is used instead of SetDefaults; with False, no
        ' defaults are applied at all, and the record is only marked new.
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Wraps the base SetDefaults; three of the four constructors use it, and only the Boolean
    ''' constructor skips it.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' .ctor
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        ' Defaults are applied before loading, so any column the load does not fill keeps its
        ' default. The key is matched against ID, the only column flagged IsPrimaryKey.
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' .ctor
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        ' Fills this record from a row whose named column matches the value. The name should be
        ' one of the strings in the Columns structure so it resolves against the schema.
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Declared Shared so the Schema getter can call it without an instance; it simply delegates to
    ''' GetTableSchema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Lazy accessor: the first access while BaseSchema is still Nothing builds the schema, and
    ''' later calls return the cached table. Every ...Column accessor and CreateQuery reach the
    ''' schema through here.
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
        ' The IsSchemaInitialized guard makes the build and provider registration happen once;
        ' without it, every constructor call would rebuild the column list and register it again.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As New TableSchema.Table("DescontosSS", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schemaTable.Columns = New TableSchema.TableColumnCollection()
			' Qualifies the table with the dbo schema when the provider builds SQL against it.
			schemaTable.SchemaName = "dbo"
            'columns
            
            Dim colvarIDVencimento As New TableSchema.TableColumn(schemaTable)
            ' The order in which columns are added fixes their positions: IDVencimento is 0, Total
            ' is 6, ID is 7 and DeletedBy is 13. The ...Column accessors read these positions, so
            ' inserting or reordering a column here shifts every later index.
            colvarIDVencimento.ColumnName = "IDVencimento"
            colvarIDVencimento.DataType = DbType.Int32
            ' MaxLength stays 0 for numeric and date columns; only Soma (1) and the three ...By
            ' text columns (100) carry a length.
            colvarIDVencimento.MaxLength = 0
            colvarIDVencimento.AutoIncrement = False
            colvarIDVencimento.IsNullable = True
            colvarIDVencimento.IsPrimaryKey = False
            colvarIDVencimento.IsForeignKey = False
            colvarIDVencimento.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarIDVencimento)
            
            Dim colvarIDAbono As New TableSchema.TableColumn(schemaTable)
            colvarIDAbono.ColumnName = "IDAbono"
            colvarIDAbono.DataType = DbType.Int32
            colvarIDAbono.MaxLength = 0
            colvarIDAbono.AutoIncrement = False
            colvarIDAbono.IsNullable = True
            colvarIDAbono.IsPrimaryKey = False
            colvarIDAbono.IsForeignKey = False
            colvarIDAbono.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarIDAbono)
            
            Dim colvarIDFuncionario As New TableSchema.TableColumn(schemaTable)
            colvarIDFuncionario.ColumnName = "IDFuncionario"
            colvarIDFuncionario.DataType = DbType.Int32
            colvarIDFuncionario.MaxLength = 0
            colvarIDFuncionario.AutoIncrement = False
            colvarIDFuncionario.IsNullable = True
            colvarIDFuncionario.IsPrimaryKey = False
            colvarIDFuncionario.IsForeignKey = False
            colvarIDFuncionario.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarIDFuncionario)
            
            Dim colvarDesconto As New TableSchema.TableColumn(schemaTable)
            colvarDesconto.ColumnName = "Desconto"
            colvarDesconto.DataType = DbType.Double
            colvarDesconto.MaxLength = 0
            colvarDesconto.AutoIncrement = False
            colvarDesconto.IsNullable = True
            colvarDesconto.IsPrimaryKey = False
            colvarDesconto.IsForeignKey = False
            colvarDesconto.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarDesconto)
            
            Dim colvarSoma As New TableSchema.TableColumn(schemaTable)
            colvarSoma.ColumnName = "Soma"
            colvarSoma.DataType = DbType.AnsiStringFixedLength
            ' Soma is a single-character, fixed-length ANSI column. Its String property does no
            ' length check, so the one-character limit is held only by this column definition.
            colvarSoma.MaxLength = 1
            colvarSoma.AutoIncrement = False
            colvarSoma.IsNullable = True
            colvarSoma.IsPrimaryKey = False
            colvarSoma.IsForeignKey = False
            colvarSoma.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarSoma)
            
            Dim colvarAcerto As New TableSchema.TableColumn(schemaTable)
            colvarAcerto.ColumnName = "Acerto"
            colvarAcerto.DataType = DbType.Double
            colvarAcerto.MaxLength = 0
            colvarAcerto.AutoIncrement = False
            colvarAcerto.IsNullable = True
            colvarAcerto.IsPrimaryKey = False
            colvarAcerto.IsForeignKey = False
            colvarAcerto.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarAcerto)
            
            Dim colvarTotal As New TableSchema.TableColumn(schemaTable)
            colvarTotal.ColumnName = "Total"
            colvarTotal.DataType = DbType.Double
            colvarTotal.MaxLength = 0
            colvarTotal.AutoIncrement = False
            colvarTotal.IsNullable = True
            colvarTotal.IsPrimaryKey = False
            colvarTotal.IsForeignKey = False
            colvarTotal.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarTotal)
            
            Dim colvarId As New TableSchema.TableColumn(schemaTable)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            ' ID is the only column that is auto-increment, non-nullable and primary key. This is
            ' why Insert takes no Id argument, while Update needs one to target the row.
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarId)
            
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
            colvarCreatedBy.MaxLength = 100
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
            colvarModifiedBy.MaxLength = 100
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
            colvarDeletedBy.MaxLength = 100
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            
            schemaTable.Columns.Add(colvarDeletedBy)
            
            ' Setting BaseSchema is what the Schema getter checks. Registering the table with the
            ' provider under "DescontosSS" lets queries on that provider find the table by name.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("DescontosSS", schemaTable)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Building the Query through Schema ensures the schema exists even if no record has been
    ''' constructed yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"


	''' <summary>
	''' The getter turns a NULL column into 0, so 0 cannot be told apart from NULL here; use
	''' IDVencimentoHasValue for that.
	''' </summary>
	<XmlAttribute("IDVencimento")> _
	Public Property IDVencimento() As Integer
		Get
			Dim oValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDVencimento)
			' Example: a stored 42 returns 42, and a NULL returns 0.
			Return If(oValue Is Nothing, 0, oValue)
		End Get
		Set
			' The setter always stores a non-null integer, so any assignment clears a NULL. Making
			' the column NULL again requires IDVencimentoHasValue = False.
			SetColumnValue(Columns.IDVencimento, value)
		End Set
	End Property

	''' <summary>
	''' XmlIgnore keeps this flag out of XML output; only the value property is serialised as an
	''' attribute.
	''' </summary>
	<XmlIgnore()> _
	Public Property IDVencimentoHasValue() As Boolean
		Get
			Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDVencimento).HasValue
		End Get
		Set
			Dim dataExists as Boolean = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDVencimento).HasValue
			' False writes Nothing, which makes the column NULL. True writes 0 only when the
			' column is currently NULL, so an existing value survives. Example: 7 set True stays
			' 7; NULL set True becomes 0; either set False becomes NULL. Every other ...HasValue
			' property below follows this same pattern.
			If value = False Then
				SetColumnValue(Columns.IDVencimento, Nothing)
			ElseIf value And Not dataExists then
				SetColumnValue(Columns.IDVencimento, 0)	
			End If
		End Set
	End Property
	<XmlAttribute("IDAbono")> _
	Public Property IDAbono() As Integer
		Get
			Dim oValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDAbono)
			Return If(oValue Is Nothing, 0, oValue)
		End Get
		Set
			SetColumnValue(Columns.IDAbono, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property IDAbonoHasValue() As Boolean
		Get
			Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDAbono).HasValue
		End Get
		Set
			Dim dataExists as Boolean = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDAbono).HasValue
			If value = False Then
				SetColumnValue(Columns.IDAbono, Nothing)
			ElseIf value And Not dataExists then
				SetColumnValue(Columns.IDAbono, 0)	
			End If
		End Set
	End Property
	<XmlAttribute("IDFuncionario")> _
	Public Property IDFuncionario() As Integer
		Get
			Dim oValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDFuncionario)
			Return If(oValue Is Nothing, 0, oValue)
		End Get
		Set
			SetColumnValue(Columns.IDFuncionario, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property IDFuncionarioHasValue() As Boolean
		Get
			Return GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDFuncionario).HasValue
		End Get
		Set
			Dim dataExists as Boolean = GetColumnValue(Of System.Nullable(Of Integer))(Columns.IDFuncionario).HasValue
			If value = False Then
				SetColumnValue(Columns.IDFuncionario, Nothing)
			ElseIf value And Not dataExists then
				SetColumnValue(Columns.IDFuncionario, 0)	
			End If
		End Set
	End Property
	''' <summary>
	''' Desconto, Acerto and Total are Double columns handled like the integer ones: NULL reads as
	''' 0, and the matching HasValue flag tells the two apart.
	''' </summary>
	<XmlAttribute("Desconto")> _
	Public Property Desconto() As Double
		Get
			Dim oValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Desconto)
			Return If(oValue Is Nothing, 0, oValue)
		End Get
		Set
			SetColumnValue(Columns.Desconto, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property DescontoHasValue() As Boolean
		Get
			Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Desconto).HasValue
		End Get
		Set
			Dim dataExists as Boolean = GetColumnValue(Of System.Nullable(Of Double))(Columns.Desconto).HasValue
			If value = False Then
				SetColumnValue(Columns.Desconto, Nothing)
			ElseIf value And Not dataExists then
				SetColumnValue(Columns.Desconto, 0)	
			End If
		End Set
	End Property
	''' <summary>
	''' Unlike the numeric properties, Soma has no null substitute or HasValue companion; a NULL
	''' column reads back as Nothing.
	''' </summary>
	<XmlAttribute("Soma")> _
	Public Property Soma() As String
		Get
			Return GetColumnValue(Of String)(Columns.Soma)
		End Get
		Set
			SetColumnValue(Columns.Soma, value)
		End Set
	End Property

	<XmlAttribute("Acerto")> _
	Public Property Acerto() As Double
		Get
			Dim oValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Acerto)
			Return If(oValue Is Nothing, 0, oValue)
		End Get
		Set
			SetColumnValue(Columns.Acerto, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property AcertoHasValue() As Boolean
		Get
			Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Acerto).HasValue
		End Get
		Set
			Dim dataExists as Boolean = GetColumnValue(Of System.Nullable(Of Double))(Columns.Acerto).HasValue
			If value = False Then
				SetColumnValue(Columns.Acerto, Nothing)
			ElseIf value And Not dataExists then
				SetColumnValue(Columns.Acerto, 0)	
			End If
		End Set
	End Property
	<XmlAttribute("Total")> _
	Public Property Total() As Double
		Get
			Dim oValue As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.Total)
			Return If(oValue Is Nothing, 0, oValue)
		End Get
		Set
			SetColumnValue(Columns.Total, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property TotalHasValue() As Boolean
		Get
			Return GetColumnValue(Of System.Nullable(Of Double))(Columns.Total).HasValue
		End Get
		Set
			Dim dataExists as Boolean = GetColumnValue(Of System.Nullable(Of Double))(Columns.Total).HasValue
			If value = False Then
				SetColumnValue(Columns.Total, Nothing)
			ElseIf value And Not dataExists then
				SetColumnValue(Columns.Total, 0)	
			End If
		End Set
	End Property
	<XmlAttribute("Id")> _
	Public Property Id() As Integer
		Get
			' Read as a plain Integer rather than a Nullable because ID is the non-nullable key.
			Return GetColumnValue(Of Integer)(Columns.Id)
		End Get
		Set
			SetColumnValue(Columns.Id, value)
		End Set
	End Property

	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() As DateTime
		Get
			Dim oValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
			' DateTime columns substitute 1900-01-01 for NULL, so a stored 1900-01-01 reads the
			' same as NULL; CreatedOnHasValue distinguishes the two. ModifiedOn and DeletedOn work
			' the same way.
			Return If(oValue Is Nothing, New DateTime(1900, 1, 1), oValue)
		End Get
		Set
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
		Get
			Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue
		End Get
		Set
			Dim dataExists as Boolean = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue
			If value = False Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			ElseIf value And Not dataExists then
				' Switching the flag on for a NULL date stores the same 1900-01-01 that the getter
				' uses as its null substitute.
				SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))	
			End If
		End Set
	End Property
	''' <summary>
	''' The ...By text columns, like Soma, return Nothing for NULL and have no HasValue companion.
	''' </summary>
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
			Dim oValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
			Return If(oValue Is Nothing, New DateTime(1900, 1, 1), oValue)
		End Get
		Set
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
		Get
			Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
		End Get
		Set
			Dim dataExists as Boolean = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
			If value = False Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			ElseIf value And Not dataExists then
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

	<XmlAttribute("DeletedOn")> _
	Public Property DeletedOn() As DateTime
		Get
			Dim oValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn)
			Return If(oValue Is Nothing, New DateTime(1900, 1, 1), oValue)
		End Get
		Set
			SetColumnValue(Columns.DeletedOn, value)
		End Set
	End Property

	<XmlIgnore()> _
	Public Property DeletedOnHasValue() As Boolean
		Get
			Return GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn).HasValue
		End Get
		Set
			Dim dataExists as Boolean = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.DeletedOn).HasValue
			If value = False Then
				SetColumnValue(Columns.DeletedOn, Nothing)
			ElseIf value And Not dataExists then
				SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))	
			End If
		End Set
	End Property
	<XmlAttribute("DeletedBy")> _
	Public Property DeletedBy() As String
		Get
			Return GetColumnValue(Of String)(Columns.DeletedBy)
		End Get
		Set
			SetColumnValue(Columns.DeletedBy, value)
		End Set
	End Property

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "Methods"
#Region "Insert/Update"

    ''' <summary>
    ''' Builds a new record, which the constructor marks as new, copies in every argument and saves
    ''' it as an insert. Because each typed setter takes a non-nullable value, every column is
    ''' written non-null; inserting a NULL requires an instance with the matching HasValue set to
    ''' False. ID is left to the database.
    ''' </summary>
    Public Shared Sub Insert(ByVal varIDVencimento As Integer, ByVal varIDAbono As Integer, ByVal varIDFuncionario As Integer, ByVal varDesconto As Double, ByVal varSoma As String, ByVal varAcerto As Double, ByVal varTotal As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
		Dim item As New Descontosss()
	
		item.IDVencimento = varIDVencimento

		item.IDAbono = varIDAbono

		item.IDFuncionario = varIDFuncionario

		item.Desconto = varDesconto

		item.Soma = varSoma

		item.Acerto = varAcerto

		item.Total = varTotal

		item.CreatedOn = varCreatedOn

		item.CreatedBy = varCreatedBy

		item.ModifiedOn = varModifiedOn

		item.ModifiedBy = varModifiedBy

		item.DeletedOn = varDeletedOn

		item.DeletedBy = varDeletedBy

	
		' The name passed to Save as the acting user is the web request's user when an HttpContext
		' exists, and the current thread principal's name otherwise.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	
	End Sub

    ''' <summary>
    ''' Does not load the existing row. It builds a fresh record holding every column, including Id,
    ''' so every column is written from the arguments, and the caller must supply unchanged values
    ''' too.
    ''' </summary>
    Public Shared Sub Update(ByVal varIDVencimento As Integer, ByVal varIDAbono As Integer, ByVal varIDFuncionario As Integer, ByVal varDesconto As Double, ByVal varSoma As String, ByVal varAcerto As Double, ByVal varTotal As Double, ByVal varId As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
		Dim item As New Descontosss()
	
		item.IDVencimento = varIDVencimento

		item.IDAbono = varIDAbono

		item.IDFuncionario = varIDFuncionario

		item.Desconto = varDesconto

		item.Soma = varSoma

		item.Acerto = varAcerto

		item.Total = varTotal

		item.Id = varId

		item.CreatedOn = varCreatedOn

		item.CreatedBy = varCreatedBy

		item.ModifiedOn = varModifiedOn

		item.ModifiedBy = varModifiedBy

		item.DeletedOn = varDeletedOn

		item.DeletedBy = varDeletedBy

		' Without this, the constructor's MarkNew would make Save insert a new row instead of
		' updating the row with this Id.
		item.IsNew = False
	
		' Picks the acting user the same way Insert does.
		If System.Web.HttpContext.Current IsNot Nothing Then
			item.Save(System.Web.HttpContext.Current.User.Identity.Name)
		else
			item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
		End If
	
	End Sub


#End Region

#End Region

#Region "Columns Struct"
    Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
        Get
            ' Positional lookup: the index must match the order of Columns.Add calls in
            ' GetTableSchema. Going through Schema ensures the table is built first.
            Return Schema.Columns(0)
        End Get
    End Property
    
    Public Shared ReadOnly Property IDAbonoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    
    Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    
    Public Shared ReadOnly Property DescontoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    
    Public Shared ReadOnly Property SomaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    
    Public Shared ReadOnly Property AcertoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    
    Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            ' ID is at 7 rather than 0 because it was added after Total.
            Return Schema.Columns(7)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property
    
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property
    
    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property
    
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property
    
#End Region
#Region "Columns Struct"
	''' <summary>
	''' Holds the column names that the properties pass to GetColumnValue and SetColumnValue. They
	''' must match the ColumnName values set in GetTableSchema.
	''' </summary>
	Public Structure Columns
		Dim x As Integer
		 Public Shared IDVencimento As String = "IDVencimento"

		 Public Shared IDAbono As String = "IDAbono"

		 Public Shared IDFuncionario As String = "IDFuncionario"

		 Public Shared Desconto As String = "Desconto"

		 Public Shared Soma As String = "Soma"

		 Public Shared Acerto As String = "Acerto"

		 Public Shared Total As String = "Total"

		 ''' <summary>
		 ''' The property is named Id, but the column name is "ID", matching the schema definition.
		 ''' </summary>
		 Public Shared Id As String = "ID"

		 Public Shared CreatedOn As String = "CreatedOn"

		 Public Shared CreatedBy As String = "CreatedBy"

		 Public Shared ModifiedOn As String = "ModifiedOn"

		 Public Shared ModifiedBy As String = "ModifiedBy"

		 Public Shared DeletedOn As String = "DeletedOn"

		 Public Shared DeletedBy As String = "DeletedBy"

	End Structure


#End Region
End Class
#End Region
End Namespace
