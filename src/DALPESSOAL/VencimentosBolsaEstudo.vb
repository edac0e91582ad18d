' Maps the dbo.VencimentosBolsaEstudo table to an ActiveRecord entity served by the
' SubSonicProviderInovarPessoal data provider. A shared schema describes nine columns. It is built
' once on first need and registered with that provider. Every constructor builds the schema before
' it applies defaults or loads a row, and the typed column properties read that schema by
' position. Instance properties read and write column values through the ActiveRecord base,
' turning database nulls into fixed fallback values, while paired HasValue properties expose and
' control the null state. Shared Insert and Update helpers fill a fresh instance from their
' arguments and save it under the current user's name.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' ActiveRecord class which wraps the VencimentosBolsaEstudo table.
	''' </summary>
  <Serializable()> _
	Public Class VencimentosBolsaEstudo
	  Inherits ActiveRecord(Of VencimentosBolsaEstudo)
		#Region " .ctors and Default Settings "

		''' <summary>
		''' Builds a blank record for insertion: the schema first, then the class defaults, then
		''' MarkNew so that a later Save inserts a row.
		''' </summary>
		Public Sub New()
				SetSQLProps()
				InitSetDefaults()
						MarkNew()
		End Sub

		''' <summary>
		''' When useDatabaseDefaults is True, ForceDefaults supplies the defaults instead of
		''' SetDefaults. When it is False, no defaults are applied at all before MarkNew.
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
		''' Loads the row whose primary key equals keyID. Unlike the two new-record constructors,
		''' there is no MarkNew call here.
		''' </summary>
		Public Sub New(ByVal keyID As Object)
				SetSQLProps()
				InitSetDefaults()
				LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads a record whose column columnName holds columnValue, using LoadByParam from the
		''' base. The Columns structure holds the database column names to pass.
		''' </summary>
		Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
				SetSQLProps()
				InitSetDefaults()
				LoadByParam(columnName,columnValue)
		End Sub

		''' <summary>
		''' Single entry point for schema setup. It can be called repeatedly because GetTableSchema
		''' does its work only while IsSchemaInitialized is False.
		''' </summary>
		Protected Shared Sub SetSQLProps()
			GetTableSchema()
		End Sub


#End Region

		#Region " Schema and Query Accessor  "
		''' <summary>
		''' Creates the schema lazily on first access, so shared callers such as CreateQuery and the
		''' typed column properties work before any instance exists.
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
		''' Builds the column list in a fixed order, with the key at index 0 through BolsaDeEstagio
		''' at index 8. The typed column properties depend on that order, so inserting or reordering
		''' Add calls shifts their indexes.
		''' </summary>
		Private Shared Sub GetTableSchema()     
			If Not IsSchemaInitialized Then
				'Schema declaration
				Dim schema As TableSchema.Table = New TableSchema.Table("VencimentosBolsaEstudo", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
				schema.Columns = New TableSchema.TableColumnCollection()
				schema.SchemaName = "dbo"
				'columns

				Dim colvarPkVencimentoBolsaEstudo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarPkVencimentoBolsaEstudo.ColumnName = "PK_VencimentoBolsaEstudo"
				colvarPkVencimentoBolsaEstudo.DataType = DbType.Int32
				colvarPkVencimentoBolsaEstudo.MaxLength = 0
				colvarPkVencimentoBolsaEstudo.AutoIncrement = True
				colvarPkVencimentoBolsaEstudo.IsNullable = False
				colvarPkVencimentoBolsaEstudo.IsPrimaryKey = True
				colvarPkVencimentoBolsaEstudo.IsForeignKey = False
				colvarPkVencimentoBolsaEstudo.IsReadOnly = False

				schema.Columns.Add(colvarPkVencimentoBolsaEstudo)

				' IsForeignKey is False here despite the column name, so the schema records no
				' relation to another table.
				Dim colvarFkVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarFkVencimento.ColumnName = "FK_Vencimento"
				colvarFkVencimento.DataType = DbType.Int32
				colvarFkVencimento.MaxLength = 0
				colvarFkVencimento.AutoIncrement = False
				colvarFkVencimento.IsNullable = True
				colvarFkVencimento.IsPrimaryKey = False
				colvarFkVencimento.IsForeignKey = False
				colvarFkVencimento.IsReadOnly = False

				schema.Columns.Add(colvarFkVencimento)

				' ValorFixo and ValorFixoR are nullable doubles, and their properties read a null
				' as 0.
				Dim colvarValorFixo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarValorFixo.ColumnName = "ValorFixo"
				colvarValorFixo.DataType = DbType.Double
				colvarValorFixo.MaxLength = 0
				colvarValorFixo.AutoIncrement = False
				colvarValorFixo.IsNullable = True
				colvarValorFixo.IsPrimaryKey = False
				colvarValorFixo.IsForeignKey = False
				colvarValorFixo.IsReadOnly = False

				schema.Columns.Add(colvarValorFixo)

				Dim colvarValorFixoR As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarValorFixoR.ColumnName = "ValorFixoR"
				colvarValorFixoR.DataType = DbType.Double
				colvarValorFixoR.MaxLength = 0
				colvarValorFixoR.AutoIncrement = False
				colvarValorFixoR.IsNullable = True
				colvarValorFixoR.IsPrimaryKey = False
				colvarValorFixoR.IsForeignKey = False
				colvarValorFixoR.IsReadOnly = False

				schema.Columns.Add(colvarValorFixoR)

				' Audit columns: the dates are nullable DateTime values, and the user names are
				' AnsiString values limited to 255 characters.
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

				' Nullable bit column; a null reads as False through the BolsaDeEstagio property.
				Dim colvarBolsaDeEstagio As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
				colvarBolsaDeEstagio.ColumnName = "BolsaDeEstagio"
				colvarBolsaDeEstagio.DataType = DbType.Boolean
				colvarBolsaDeEstagio.MaxLength = 0
				colvarBolsaDeEstagio.AutoIncrement = False
				colvarBolsaDeEstagio.IsNullable = True
				colvarBolsaDeEstagio.IsPrimaryKey = False
				colvarBolsaDeEstagio.IsForeignKey = False
				colvarBolsaDeEstagio.IsReadOnly = False

				schema.Columns.Add(colvarBolsaDeEstagio)

				' Assigning BaseSchema makes the Schema property return this object. Registering
				' it with the provider under the table name lets queries that go through the
				' provider find it.
				BaseSchema = schema
				'add this schema to the provider
				'so we can query it later
				DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("VencimentosBolsaEstudo",schema)
			End If
		End Sub

		''' <summary>
		''' Returns a new Query bound to this table; the Schema getter initialises the schema first
		''' if needed.
		''' </summary>
		Public Shared Function CreateQuery() As Query
			Return New Query(Schema)
		End Function
#End Region
#Region "Props"

	''' <summary>
	''' Read without a nullable wrapper because the key column is declared not nullable.
	''' </summary>
	<XmlAttribute("Pk_VencimentoBolsaEstudo")> _
	Public Property Pk_VencimentoBolsaEstudo() As Integer
		Get
			Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoBolsaEstudo)
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Pk_VencimentoBolsaEstudo, value)
		End Set
	End Property

	''' <summary>
	''' Reads through Integer? so that a database null comes back as 0. Use Fk_VencimentoHasValue to
	''' tell a null apart from a stored 0.
	''' </summary>
	<XmlAttribute("Fk_Vencimento")> _
	Public Property Fk_Vencimento() As Integer
		Get
			Dim t As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
			If Not t.HasValue Then
				Return 0
			Else
				Return t.Value
			End If
		End Get
		Set(ByVal value As Integer)
			SetColumnValue(Columns.Fk_Vencimento, value)
		End Set
	End Property

	''' <summary>
	''' Excluded from XML. Setting False stores null. Setting True stores 0 only when the column is
	''' null and leaves an existing value untouched. Example: with 7 stored, setting True keeps 7;
	''' setting False then stores null, and Fk_Vencimento reads 0.
	''' </summary>
	<System.Xml.Serialization.XmlIgnore()> _
	Public Property Fk_VencimentoHasValue() As Boolean
		Get
			If GetColumnValue(Of Integer?)(Columns.Fk_Vencimento).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			Dim val As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
			If Not value Then
				SetColumnValue(Columns.Fk_Vencimento, Nothing)
			ElseIf value And Not val.HasValue Then
				SetColumnValue(Columns.Fk_Vencimento, 0)
			End If
		End Set
	End Property
	''' <summary>
	''' A null column reads as 0. XML serialization writes that 0, because the HasValue companion is
	''' ignored.
	''' </summary>
	<XmlAttribute("ValorFixo")> _
	Public Property ValorFixo() As Double
		Get
			Dim t As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
			If Not t.HasValue Then
				Return 0
			Else
				Return t.Value
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.ValorFixo, value)
		End Set
	End Property

	''' <summary>
	''' Follows the Fk_VencimentoHasValue rules, with 0 stored when True is set on a null ValorFixo.
	''' </summary>
	<System.Xml.Serialization.XmlIgnore()> _
	Public Property ValorFixoHasValue() As Boolean
		Get
			If GetColumnValue(Of Double?)(Columns.ValorFixo).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			Dim val As Double? = GetColumnValue(Of Double?)(Columns.ValorFixo)
			If Not value Then
				SetColumnValue(Columns.ValorFixo, Nothing)
			ElseIf value And Not val.HasValue Then
				SetColumnValue(Columns.ValorFixo, 0)
			End If
		End Set
	End Property
	''' <summary>
	''' Same null-to-0 reading as ValorFixo, applied to the ValorFixoR column.
	''' </summary>
	<XmlAttribute("ValorFixoR")> _
	Public Property ValorFixoR() As Double
		Get
			Dim t As Double? = GetColumnValue(Of Double?)(Columns.ValorFixoR)
			If Not t.HasValue Then
				Return 0
			Else
				Return t.Value
			End If
		End Get
		Set(ByVal value As Double)
			SetColumnValue(Columns.ValorFixoR, value)
		End Set
	End Property

	''' <summary>
	''' Setting True on a null ValorFixoR stores 0; setting False clears it to null.
	''' </summary>
	<System.Xml.Serialization.XmlIgnore()> _
	Public Property ValorFixoRHasValue() As Boolean
		Get
			If GetColumnValue(Of Double?)(Columns.ValorFixoR).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			Dim val As Double? = GetColumnValue(Of Double?)(Columns.ValorFixoR)
			If Not value Then
				SetColumnValue(Columns.ValorFixoR, Nothing)
			ElseIf value And Not val.HasValue Then
				SetColumnValue(Columns.ValorFixoR, 0)
			End If
		End Set
	End Property
	''' <summary>
	''' A null column reads as the fixed fallback DateTime built below. Test CreatedOnHasValue
	''' instead of comparing against that value.
	''' </summary>
	<XmlAttribute("CreatedOn")> _
	Public Property CreatedOn() As DateTime
		Get
			Dim t As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
			If Not t.HasValue Then
				Return New DateTime(1900, 1, 1)
			Else
				Return t.Value
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.CreatedOn, value)
		End Set
	End Property

	''' <summary>
	''' Setting True on a null column stores the same fallback DateTime, which a later Save then
	''' writes as a real value.
	''' </summary>
	<System.Xml.Serialization.XmlIgnore()> _
	Public Property CreatedOnHasValue() As Boolean
		Get
			If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
			If Not value Then
				SetColumnValue(Columns.CreatedOn, Nothing)
			ElseIf value And Not val.HasValue Then
				SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property
	''' <summary>
	''' Returns the stored string as is, which is Nothing when the column is null. There is no
	''' HasValue companion for this column.
	''' </summary>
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
	''' Same fallback DateTime for a null ModifiedOn as CreatedOn uses.
	''' </summary>
	<XmlAttribute("ModifiedOn")> _
	Public Property ModifiedOn() As DateTime
		Get
			Dim t As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
			If Not t.HasValue Then
				Return New DateTime(1900, 1, 1)
			Else
				Return t.Value
			End If
		End Get
		Set(ByVal value As DateTime)
			SetColumnValue(Columns.ModifiedOn, value)
		End Set
	End Property

	''' <summary>
	''' Setting True on a null ModifiedOn stores the fallback DateTime; setting False stores null.
	''' </summary>
	<System.Xml.Serialization.XmlIgnore()> _
	Public Property ModifiedOnHasValue() As Boolean
		Get
			If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			Dim val As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
			If Not value Then
				SetColumnValue(Columns.ModifiedOn, Nothing)
			ElseIf value And Not val.HasValue Then
				SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
			End If
		End Set
	End Property
	''' <summary>
	''' Plain string column, so Nothing comes back for a null value.
	''' </summary>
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
	''' A null reads as False, so a null and a stored False look the same unless
	''' BolsaDeEstagioHasValue is checked.
	''' </summary>
	<XmlAttribute("BolsaDeEstagio")> _
	Public Property BolsaDeEstagio() As Boolean
		Get
			Dim t As Boolean? = GetColumnValue(Of Boolean?)(Columns.BolsaDeEstagio)
			If Not t.HasValue Then
				Return False
			Else
				Return t.Value
			End If
		End Get
		Set(ByVal value As Boolean)
			SetColumnValue(Columns.BolsaDeEstagio, value)
		End Set
	End Property

	''' <summary>
	''' Setting True on a null column stores False, so it still reads False but now holds a value.
	''' </summary>
	<System.Xml.Serialization.XmlIgnore()> _
	Public Property BolsaDeEstagioHasValue() As Boolean
		Get
			If GetColumnValue(Of Boolean?)(Columns.BolsaDeEstagio).HasValue Then
				Return True
			Else
				Return False
			End If
		End Get
		Set(ByVal value As Boolean)
			Dim val As Boolean? = GetColumnValue(Of Boolean?)(Columns.BolsaDeEstagio)
			If Not value Then
				SetColumnValue(Columns.BolsaDeEstagio, Nothing)
			ElseIf value And Not val.HasValue Then
				SetColumnValue(Columns.BolsaDeEstagio, False)
			End If
		End Set
	End Property

#End Region


		#Region " ActiveRecord Support "


		''' <summary>
		''' Creates and saves a new row from the arguments; every nullable column receives a
		''' non-null value on this path. The user name for Save comes from the current HTTP
		''' request's identity when one exists, otherwise from the thread's principal, so it also
		''' runs outside a web request.
		''' </summary>
		Public Shared Sub Insert(ByVal varFk_Vencimento As Integer,varValorFixo As Double,varValorFixoR As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varBolsaDeEstagio As Boolean)
				Dim item As New VencimentosBolsaEstudo()

				item.Fk_Vencimento = varFk_Vencimento
				item.ValorFixo = varValorFixo
				item.ValorFixoR = varValorFixoR
				item.CreatedOn = varCreatedOn
				item.CreatedBy = varCreatedBy
				item.ModifiedOn = varModifiedOn
				item.ModifiedBy = varModifiedBy
				item.BolsaDeEstagio = varBolsaDeEstagio

			If System.Web.HttpContext.Current IsNot Nothing Then
					item.Save(System.Web.HttpContext.Current.User.Identity.Name)
			Else
					item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
			End If
		End Sub


		''' <summary>
		''' Saves the row identified by varPk_VencimentoBolsaEstudo without loading it first. Every
		''' column is assigned from the arguments, so callers must pass the current values of fields
		''' they mean to keep.
		''' </summary>
		Public Shared Sub Update(ByVal varPk_VencimentoBolsaEstudo As Integer,varFk_Vencimento As Integer,varValorFixo As Double,varValorFixoR As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varBolsaDeEstagio As Boolean)
				Dim item As New VencimentosBolsaEstudo()

				item.Pk_VencimentoBolsaEstudo = varPk_VencimentoBolsaEstudo
				item.Fk_Vencimento = varFk_Vencimento
				item.ValorFixo = varValorFixo
				item.ValorFixoR = varValorFixoR
				item.CreatedOn = varCreatedOn
				item.CreatedBy = varCreatedBy
				item.ModifiedOn = varModifiedOn
				item.ModifiedBy = varModifiedBy
				item.BolsaDeEstagio = varBolsaDeEstagio
			' Clearing IsNew makes Save update the row with this key instead of inserting a new
			' one.
			item.IsNew = False

				If System.Web.HttpContext.Current IsNot Nothing Then
					item.Save(System.Web.HttpContext.Current.User.Identity.Name)
				Else
					item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
				End If
		End Sub
		#End Region

		#Region " Typed Columns "

		''' <summary>
		''' Each typed column property indexes Schema.Columns by position, matching the Add order in
		''' GetTableSchema.
		''' </summary>
		Public Shared ReadOnly Property Pk_VencimentoBolsaEstudoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(0)
			End Get
		End Property

		Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(1)
			End Get
		End Property

		Public Shared ReadOnly Property ValorFixoColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(2)
			End Get
		End Property

		Public Shared ReadOnly Property ValorFixoRColumn() As TableSchema.TableColumn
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

		Public Shared ReadOnly Property BolsaDeEstagioColumn() As TableSchema.TableColumn
			Get
				Return Schema.Columns(8)
			End Get
		End Property

		#End Region

		#Region "Columns Struct"
		''' <summary>
		''' Database column names for GetColumnValue, SetColumnValue, LoadByParam and Where
		''' conditions. The key names differ in case from their property names, which the
		''' collection's Filter tolerates by matching property names case-insensitively.
		''' </summary>
		Public Structure Columns
			Dim x As Integer
		Public Shared Pk_VencimentoBolsaEstudo As String = "PK_VencimentoBolsaEstudo"
		Public Shared Fk_Vencimento As String = "FK_Vencimento"
		Public Shared ValorFixo As String = "ValorFixo"
		Public Shared ValorFixoR As String = "ValorFixoR"
		Public Shared CreatedOn As String = "CreatedOn"
		Public Shared CreatedBy As String = "CreatedBy"
		Public Shared ModifiedOn As String = "ModifiedOn"
		Public Shared ModifiedBy As String = "ModifiedBy"
		Public Shared BolsaDeEstagio As String = "BolsaDeEstagio"
		End Structure
		#End Region

	End Class
End Namespace
