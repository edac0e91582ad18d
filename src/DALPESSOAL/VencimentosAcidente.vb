' Maps a row of the VencimentosAcidentes table onto a SubSonic ActiveRecord object. The column
' schema is built lazily, once, by GetTableSchema and registered with the
' SubSonicProviderInovarPessoal provider. Every constructor, the Schema property and CreateQuery
' go through SetSQLProps, so the schema exists before any load, default or query runs. Typed
' properties read and write values by the names in the Columns structure, turning database nulls
' into 0 or 1 January 1900, with separate HasValue flags for nullability. The shared Insert and
' Update methods fill a fresh instance from their arguments and save it under the current web or
' thread identity name.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization

Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' This is an ActiveRecord class which wraps the VencimentosAcidentes table.
	''' </summary>
	<Serializable()> _
	Public Class VencimentosAcidente
		Inherits ActiveRecord(Of VencimentosAcidente)

#Region ".ctors and Default Settings"

		''' <summary>
		''' Creates an unsaved row: the schema is set up first because SetDefaults and MarkNew work
		''' against it, then defaults are applied and the object is flagged as new so a later Save
		''' inserts rather than updates.
		''' </summary>
		Public Sub New()
			SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

		''' <summary>
		''' Database defaults are applied only when asked for; with False neither ForceDefaults nor
		''' SetDefaults runs, so column values start empty.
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
		''' Loads an existing row by its primary key value (PK_VencimentoAcidente); defaults are
		''' applied before the load, so loaded values replace them.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads the row whose named column equals the given value; the name should be one of the
		''' strings in Columns so it matches the schema.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName, columnValue)
		End Sub

		''' <summary>
		''' Shared hook that makes sure the table schema is registered; safe to call repeatedly
		''' because GetTableSchema does nothing once the schema is initialized.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub

#End Region

#Region "Schema and Query Accessor"

	Public Shared ReadOnly Property Schema() As TableSchema.Table
	Get
		' Lazy initialisation: the first access to Schema builds it, later accesses return the
		' cached BaseSchema.
		If BaseSchema Is Nothing Then
			SetSQLProps()
		End If
		Return BaseSchema
	End Get
	End Property

	Private Shared Sub GetTableSchema()
		
		' Guard so the schema is built and added to the provider only once per process.
		If Not IsSchemaInitialized Then
		'Schema declaration
		Dim schema As New TableSchema.Table("VencimentosAcidentes", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
        schema.Columns = New TableSchema.TableColumnCollection
        schema.SchemaName = "dbo"
        '0
        Dim colvarPkVencimentoAcidente As New TableSchema.TableColumn(schema)
        colvarPkVencimentoAcidente.ColumnName = "PK_VencimentoAcidente"
        colvarPkVencimentoAcidente.DataType = DbType.Int32
        colvarPkVencimentoAcidente.MaxLength = 0
        ' Identity column: the database generates the key, which is why Insert never assigns
        ' Pk_VencimentoAcidente.
        colvarPkVencimentoAcidente.AutoIncrement = True
        colvarPkVencimentoAcidente.IsNullable = False
        colvarPkVencimentoAcidente.IsPrimaryKey = True
        colvarPkVencimentoAcidente.IsForeignKey = False
        colvarPkVencimentoAcidente.IsReadOnly = False
        schema.Columns.Add(colvarPkVencimentoAcidente)

        '1
        Dim colvarFkVencimento As New TableSchema.TableColumn(schema)
        colvarFkVencimento.ColumnName = "FK_Vencimento"
        colvarFkVencimento.DataType = DbType.Int32
        colvarFkVencimento.MaxLength = 0
        colvarFkVencimento.AutoIncrement = False
        ' Every column except the key is nullable, which is why the value-type properties below
        ' pair with HasValue flags.
        colvarFkVencimento.IsNullable = True
        colvarFkVencimento.IsPrimaryKey = False
        colvarFkVencimento.IsForeignKey = False
        colvarFkVencimento.IsReadOnly = False
        schema.Columns.Add(colvarFkVencimento)

        '2
        Dim colvarValorFixo As New TableSchema.TableColumn(schema)
        colvarValorFixo.ColumnName = "ValorFixo"
        ' Both monetary-looking values are stored as Double, so the properties expose Double
        ' rather than Decimal.
        colvarValorFixo.DataType = DbType.Double
        colvarValorFixo.MaxLength = 0
        colvarValorFixo.AutoIncrement = False
        colvarValorFixo.IsNullable = True
        colvarValorFixo.IsPrimaryKey = False
        colvarValorFixo.IsForeignKey = False
        colvarValorFixo.IsReadOnly = False
        schema.Columns.Add(colvarValorFixo)

        '3
        Dim colvarValorFixoR As New TableSchema.TableColumn(schema)
        colvarValorFixoR.ColumnName = "ValorFixoR"
        colvarValorFixoR.DataType = DbType.Double
        colvarValorFixoR.MaxLength = 0
        colvarValorFixoR.AutoIncrement = False
        colvarValorFixoR.IsNullable = True
        colvarValorFixoR.IsPrimaryKey = False
        colvarValorFixoR.IsForeignKey = False
        colvarValorFixoR.IsReadOnly = False
        schema.Columns.Add(colvarValorFixoR)

        '4
        Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
        colvarCreatedOn.ColumnName = "CreatedOn"
        colvarCreatedOn.DataType = DbType.DateTime
        colvarCreatedOn.MaxLength = 0
        colvarCreatedOn.AutoIncrement = False
        colvarCreatedOn.IsNullable = True
        colvarCreatedOn.IsPrimaryKey = False
        colvarCreatedOn.IsForeignKey = False
        colvarCreatedOn.IsReadOnly = False
        schema.Columns.Add(colvarCreatedOn)

        '5
        Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
        colvarCreatedBy.ColumnName = "CreatedBy"
        colvarCreatedBy.DataType = DbType.AnsiString
        ' The text audit columns are ANSI strings capped at 250 characters; longer values from
        ' CreatedBy, ModifiedBy or DeletedBy exceed the declared length.
        colvarCreatedBy.MaxLength = 250
        colvarCreatedBy.AutoIncrement = False
        colvarCreatedBy.IsNullable = True
        colvarCreatedBy.IsPrimaryKey = False
        colvarCreatedBy.IsForeignKey = False
        colvarCreatedBy.IsReadOnly = False
        schema.Columns.Add(colvarCreatedBy)

        '6
        Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
        colvarModifiedOn.ColumnName = "ModifiedOn"
        colvarModifiedOn.DataType = DbType.DateTime
        colvarModifiedOn.MaxLength = 0
        colvarModifiedOn.AutoIncrement = False
        colvarModifiedOn.IsNullable = True
        colvarModifiedOn.IsPrimaryKey = False
        colvarModifiedOn.IsForeignKey = False
        colvarModifiedOn.IsReadOnly = False
        schema.Columns.Add(colvarModifiedOn)

        '7
        Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
        colvarModifiedBy.ColumnName = "ModifiedBy"
        colvarModifiedBy.DataType = DbType.AnsiString
        colvarModifiedBy.MaxLength = 250
        colvarModifiedBy.AutoIncrement = False
        colvarModifiedBy.IsNullable = True
        colvarModifiedBy.IsPrimaryKey = False
        colvarModifiedBy.IsForeignKey = False
        colvarModifiedBy.IsReadOnly = False
        schema.Columns.Add(colvarModifiedBy)

        '8
        Dim colvarDeletedOn As New TableSchema.TableColumn(schema)
        colvarDeletedOn.ColumnName = "DeletedOn"
        colvarDeletedOn.DataType = DbType.DateTime
        colvarDeletedOn.MaxLength = 0
        colvarDeletedOn.AutoIncrement = False
        colvarDeletedOn.IsNullable = True
        colvarDeletedOn.IsPrimaryKey = False
        colvarDeletedOn.IsForeignKey = False
        colvarDeletedOn.IsReadOnly = False
        schema.Columns.Add(colvarDeletedOn)

        '9
        Dim colvarDeletedBy As New TableSchema.TableColumn(schema)
        colvarDeletedBy.ColumnName = "DeletedBy"
        colvarDeletedBy.DataType = DbType.AnsiString
        colvarDeletedBy.MaxLength = 250
        colvarDeletedBy.AutoIncrement = False
        colvarDeletedBy.IsNullable = True
        colvarDeletedBy.IsPrimaryKey = False
        colvarDeletedBy.IsForeignKey = False
        colvarDeletedBy.IsReadOnly = False
        schema.Columns.Add(colvarDeletedBy)

        ' The order of the Add calls above fixes each column's index, and the typed column
        ' properties at the end of the class read Schema.Columns by those indexes, so inserting or
        ' reordering a column here shifts them all.
        BaseSchema = schema
        'add this schema to the provider
        'so we can query it later
        DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("VencimentosAcidentes", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
		''' <summary>
		''' Returns a query bound to this table's schema; going through Schema guarantees the schema
		''' is built first.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region

#Region "Columns Struct"
	''' <summary>
	''' Column names as shared strings, used by every property getter and setter so the names are
	''' spelled in one place.
	''' </summary>
	Public Structure Columns
		 ''' <summary>
		 ''' A Visual Basic Structure must declare at least one instance member, so this field
		 ''' exists only to make the type legal; it holds no data.
		 ''' </summary>
		 Dim x as integer
		Public Shared Pk_VencimentoAcidente As String = "PK_VencimentoAcidente"
		Public Shared Fk_Vencimento As String = "FK_Vencimento"
		Public Shared ValorFixo As String = "ValorFixo"
		Public Shared ValorFixoR As String = "ValorFixoR"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
		Public Shared DeletedOn As String = "DeletedOn"
		Public Shared DeletedBy As String = "DeletedBy"
	End Structure

#End Region

#Region "Properties"

		''' <summary>
		''' Serialised as an XML attribute; the HasValue flags below are marked XmlIgnore so they
		''' stay out of the XML.
		''' </summary>
		<XmlAttribute("Pk_VencimentoAcidente")> _
		Public Property Pk_VencimentoAcidente As Integer
			Get
				Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoAcidente)
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Pk_VencimentoAcidente, value)
			End Set
		End Property

		<XmlAttribute("Fk_Vencimento")> _
		Public Property Fk_Vencimento As Integer
			Get
				' The column is nullable, so it is read as Integer? and a null becomes 0; callers
				' cannot tell null from a stored 0 without Fk_VencimentoHasValue.
				Dim temp = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
				If temp.HasValue Then
					Return temp.Value
				Else
					Return 0
				End If
			End Get
			Set(ByVal value As Integer)
				SetColumnValue(Columns.Fk_Vencimento, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property Fk_VencimentoHasValue As Boolean
			Get
				If GetColumnValue(Of Integer?)(Columns.Fk_Vencimento).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' Setting False writes a database null; setting True writes 0 only when the column
				' is currently null, so an existing value is kept. For example, a stored 7 stays 7
				' after setting True.
				Dim temp = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
				If Not value Then
					SetColumnValue(Columns.Fk_Vencimento, Nothing)
				ElseIf value And Not temp.HasValue Then
					SetColumnValue(Columns.Fk_Vencimento, 0)
				End If
			End Set
		End Property

		<XmlAttribute("ValorFixo")> _
		Public Property ValorFixo As Double
			Get
				' Null reads back as 0.0; ValorFixoHasValue tells a null apart from a real zero.
				Dim temp = GetColumnValue(Of Double?)(Columns.ValorFixo)
				If temp.HasValue Then
					Return temp.Value
				Else
					Return 0
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorFixo, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ValorFixoHasValue As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.ValorFixo).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' Same rule as the other flags: False clears to null, True fills a null with 0 and
				' leaves a present value untouched.
				Dim temp = GetColumnValue(Of Double?)(Columns.ValorFixo)
				If Not value Then
					SetColumnValue(Columns.ValorFixo, Nothing)
				ElseIf value And Not temp.HasValue Then
					SetColumnValue(Columns.ValorFixo, 0)
				End If
			End Set
		End Property

		<XmlAttribute("ValorFixoR")> _
		Public Property ValorFixoR As Double
			Get
				' Null reads back as 0.0; check ValorFixoRHasValue to tell it apart from a stored
				' zero.
				Dim temp = GetColumnValue(Of Double?)(Columns.ValorFixoR)
				If temp.HasValue Then
					Return temp.Value
				Else
					Return 0
				End If
			End Get
			Set(ByVal value As Double)
				SetColumnValue(Columns.ValorFixoR, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ValorFixoRHasValue As Boolean
			Get
				If GetColumnValue(Of Double?)(Columns.ValorFixoR).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				Dim temp = GetColumnValue(Of Double?)(Columns.ValorFixoR)
				If Not value Then
					SetColumnValue(Columns.ValorFixoR, Nothing)
				ElseIf value And Not temp.HasValue Then
					SetColumnValue(Columns.ValorFixoR, 0)
				End If
			End Set
		End Property

		<XmlAttribute("CreatedOn")> _
		Public Property CreatedOn As DateTime
			Get
				' A null date reads back as 1 January 1900, so that date acts as the "no value"
				' marker for callers that ignore CreatedOnHasValue.
				Dim temp = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If temp.HasValue Then
					Return temp.Value
				Else
					Return New DateTime(1900, 1, 1)
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.CreatedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property CreatedOnHasValue As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' True on a null column stores 1 January 1900, the same marker the getter returns,
				' so reading after setting True gives that date either way.
				Dim temp = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
				If Not value Then
					SetColumnValue(Columns.CreatedOn, Nothing)
				ElseIf value And Not temp.HasValue Then
					SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("CreatedBy")> _
		Public Property CreatedBy As String
			Get
				' Returned as stored, so a null column comes back as Nothing rather than an empty
				' string.
				Return GetColumnValue(Of String)(Columns.CreatedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.CreatedBy, value)
			End Set
		End Property

		<XmlAttribute("ModifiedOn")> _
		Public Property ModifiedOn As DateTime
			Get
				' Null reads back as 1 January 1900, the same marker used for CreatedOn and
				' DeletedOn.
				Dim temp = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If temp.HasValue Then
					Return temp.Value
				Else
					Return New DateTime(1900, 1, 1)
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.ModifiedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property ModifiedOnHasValue As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' False clears the column to null; True fills a null with 1 January 1900 and
				' leaves an existing date unchanged.
				Dim temp = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
				If Not value Then
					SetColumnValue(Columns.ModifiedOn, Nothing)
				ElseIf value And Not temp.HasValue Then
					SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("ModifiedBy")> _
		Public Property ModifiedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.ModifiedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.ModifiedBy, value)
			End Set
		End Property

		<XmlAttribute("DeletedOn")> _
		Public Property DeletedOn As DateTime
			Get
				' Null reads back as 1 January 1900; DeletedOnHasValue is the reliable way to see
				' whether a deletion date is stored.
				Dim temp = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				If temp.HasValue Then
					Return temp.Value
				Else
					Return New DateTime(1900, 1, 1)
				End If
			End Get
			Set(ByVal value As DateTime)
				SetColumnValue(Columns.DeletedOn, value)
			End Set
		End Property

		<XmlIgnore()> _
		Public Property DeletedOnHasValue As Boolean
			Get
				If GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal value As Boolean)
				' False clears the column to null; True fills a null with 1 January 1900 and
				' leaves an existing date unchanged.
				Dim temp = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
				If Not value Then
					SetColumnValue(Columns.DeletedOn, Nothing)
				ElseIf value And Not temp.HasValue Then
					SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
				End If
			End Set
		End Property

		<XmlAttribute("DeletedBy")> _
		Public Property DeletedBy As String
			Get
				Return GetColumnValue(Of String)(Columns.DeletedBy)
			End Get
			Set(ByVal value As String)
				SetColumnValue(Columns.DeletedBy, value)
			End Set
		End Property

#End Region

#Region "Shared Insert Methods"

		''' <summary>
		''' Inserts a new row from the given values. The key is left to the database, and because
		''' the typed setters take non-nullable values, FK_Vencimento, the two values and the three
		''' dates are always written as values, never null.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, ByVal varValorFixo As Double, ByVal varValorFixoR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
			Dim ent As New VencimentosAcidente()
			ent.Fk_Vencimento = varFk_Vencimento
			ent.ValorFixo = varValorFixo
			ent.ValorFixoR = varValorFixoR
			ent.CreatedOn = varCreatedOn
			ent.CreatedBy = varCreatedBy
			ent.ModifiedOn = varModifiedOn
			ent.ModifiedBy = varModifiedBy
			ent.DeletedOn = varDeletedOn
			ent.DeletedBy = varDeletedBy
			' Inside a web request the request user's name is passed to Save; otherwise the
			' thread's current principal supplies it, for example in a service or console host.
			If System.Web.HttpContext.Current IsNot Nothing Then
				ent.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				ent.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

#End Region

#Region "Shared Update Methods"

		''' <summary>
		''' Overwrites every column of the row with this primary key. The object is built from the
		''' arguments, not loaded, so a column that should keep its value must be passed in again.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_VencimentoAcidente As Integer, ByVal varFk_Vencimento As Integer, ByVal varValorFixo As Double, ByVal varValorFixoR As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
			Dim ent As New VencimentosAcidente()
			ent.Pk_VencimentoAcidente = varPk_VencimentoAcidente
			ent.Fk_Vencimento = varFk_Vencimento
			ent.ValorFixo = varValorFixo
			ent.ValorFixoR = varValorFixoR
			ent.CreatedOn = varCreatedOn
			ent.CreatedBy = varCreatedBy
			ent.ModifiedOn = varModifiedOn
			ent.ModifiedBy = varModifiedBy
			ent.DeletedOn = varDeletedOn
			ent.DeletedBy = varDeletedBy
			' Without this the new instance is still marked new and Save would insert a second row
			' instead of updating the one with this key.
			ent.IsNew = False
			If System.Web.HttpContext.Current IsNot Nothing Then
				ent.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
				ent.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Index 0 matches the first column added in GetTableSchema; each typed column property
        ''' relies on that add order.
        ''' </summary>
        Public Shared ReadOnly Property Pk_VencimentoAcidenteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
        End Property

        Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
        Get
            ' Index 1 is FK_Vencimento.
            Return Schema.Columns(1)
        End Get
        End Property

        Public Shared ReadOnly Property ValorFixoColumn() As TableSchema.TableColumn
        Get
            ' Index 2 is ValorFixo.
            Return Schema.Columns(2)
        End Get
        End Property

        Public Shared ReadOnly Property ValorFixoRColumn() As TableSchema.TableColumn
        Get
            ' Index 3 is ValorFixoR.
            Return Schema.Columns(3)
        End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 4 is CreatedOn.
            Return Schema.Columns(4)
        End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            ' Index 5 is CreatedBy.
            Return Schema.Columns(5)
        End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 6 is ModifiedOn.
            Return Schema.Columns(6)
        End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 7 is ModifiedBy.
            Return Schema.Columns(7)
        End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 8 is DeletedOn.
            Return Schema.Columns(8)
        End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' Index 9 is DeletedBy, the last column added, so the schema holds ten columns,
            ' numbered 0 to 9.
            Return Schema.Columns(9)
        End Get
        End Property

#End Region

	End Class
End Namespace
