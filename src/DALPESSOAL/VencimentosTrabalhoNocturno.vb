' Maps rows of the dbo.VencimentosTrabalhoNocturno table to a SubSonic ActiveRecord. A one-time
' schema build describes eleven columns, typed properties read and write those columns through the
' base class's column store, and shared helpers insert or update a row from loose arguments. Every
' constructor calls SetSQLProps first, so the schema exists before defaults are applied, a row is
' loaded or the object is marked new. Nullable numeric and date columns are exposed as plain
' values that fall back to 0 or 1 January 1900, with a companion HasValue property that reports or
' sets the null state. Column names live in the Columns structure, and column metadata is reached
' by position through the schema.
Option Strict On
Option Explicit On

Imports SubSonic
Imports SubSonic.Utilities
Imports System
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL
	''' <summary>
	''' This is an ActiveRecord class which wraps the VencimentosTrabalhoNocturno table.
	''' </summary>
    <Serializable()>
    Public Class VencimentosTrabalhoNocturno
        Inherits ActiveRecord(Of VencimentosTrabalhoNocturno)

#Region "Constructors"
		''' <summary>
		''' Builds an empty record for insertion: schema first, then the base-class defaults, then
		''' MarkNew so a later Save performs an insert rather than an update.
		''' </summary>
		Public Sub New()
            SetSQLProps()
			InitSetDefaults()
			MarkNew()
		End Sub

        ''' <summary>
        ''' Alternative to the parameterless constructor that skips SetDefaults. When
        ''' useDatabaseDefaults is True the base ForceDefaults is applied instead; when it is False
        ''' no defaults are applied at all before the record is marked new.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

		''' <summary>
		''' Wrapper shared by the parameterless and loading constructors so they apply defaults the
		''' same way before any row data is read over them.
		''' </summary>
		Private Sub InitSetDefaults()
			SetDefaults()
		End Sub

		''' <summary>
		''' Loads an existing row by primary key. Defaults are applied before LoadByKey, so anything
		''' the load supplies overwrites them, and the record is not marked new here.
		''' </summary>
		Public Sub New(keyID As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByKey(keyID)
		End Sub

		''' <summary>
		''' Loads by matching one named column against a value; pass a name from the Columns
		''' structure, e.g. Columns.Fk_Vencimento, so it matches the column name declared in the
		''' schema.
		''' </summary>
		Public Sub New(columnName As String, columnValue As Object)
			SetSQLProps()
			InitSetDefaults()
			LoadByParam(columnName,columnValue)
		End Sub

#End Region

#Region "Schema and Query Accessor"
		''' <summary>
		''' Shared entry point used by every constructor and by Schema; it only delegates, and the
		''' guard inside GetTableSchema makes calls after initialization do nothing.
		''' </summary>
		Protected Shared Sub SetSQLProps()
            GetTableSchema()
		End Sub

	Public Shared ReadOnly Property Schema() As TableSchema.Table
		Get
            ' Lazily builds the schema on first access, so shared members such as CreateQuery and
            ' the column accessors work before any instance has been constructed.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
		End Get
	End Property

    Private Shared Sub GetTableSchema()
        ' IsSchemaInitialized guards the build, so calls after initialization leave BaseSchema and
        ' the provider registration untouched.
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("VencimentosTrabalhoNocturno", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            ' The column collection must exist before any TableColumn is added below; the order of
            ' the Add calls fixes the positions that the Column accessors read by index.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPk_VencimentoTrabalhoNocturno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            ' Identity primary key: AutoIncrement marks it as database-generated, which is why
            ' Insert never assigns it while Update must.
            colvarPk_VencimentoTrabalhoNocturno.ColumnName = "PK_VencimentoTrabalhoNocturno"
            colvarPk_VencimentoTrabalhoNocturno.DataType = DbType.Int32
            colvarPk_VencimentoTrabalhoNocturno.MaxLength = 0
            colvarPk_VencimentoTrabalhoNocturno.AutoIncrement = True
            colvarPk_VencimentoTrabalhoNocturno.IsNullable = False
            colvarPk_VencimentoTrabalhoNocturno.IsPrimaryKey = True
            colvarPk_VencimentoTrabalhoNocturno.IsForeignKey = False
            colvarPk_VencimentoTrabalhoNocturno.IsReadOnly = False
            schemaTable.Columns.Add(colvarPk_VencimentoTrabalhoNocturno)

            ' Nullable integer declared with IsForeignKey False despite its name, so the schema
            ' records no relation for it.
            Dim colvarFk_Vencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarFk_Vencimento.ColumnName = "FK_Vencimento"
            colvarFk_Vencimento.DataType = DbType.Int32
            colvarFk_Vencimento.MaxLength = 0
            colvarFk_Vencimento.AutoIncrement = False
            colvarFk_Vencimento.IsNullable = True
            colvarFk_Vencimento.IsPrimaryKey = False
            colvarFk_Vencimento.IsForeignKey = False
            colvarFk_Vencimento.IsReadOnly = False
            schemaTable.Columns.Add(colvarFk_Vencimento)

            ' MaxLength is 0 for every non-string column in this schema; only the two AnsiString
            ' columns carry a length.
            Dim colvarValorFixo As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValorFixo.ColumnName = "ValorFixo"
            colvarValorFixo.DataType = DbType.Double
            colvarValorFixo.MaxLength = 0
            colvarValorFixo.AutoIncrement = False
            colvarValorFixo.IsNullable = True
            colvarValorFixo.IsPrimaryKey = False
            colvarValorFixo.IsForeignKey = False
            colvarValorFixo.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorFixo)

            Dim colvarValorFixoR As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValorFixoR.ColumnName = "ValorFixoR"
            colvarValorFixoR.DataType = DbType.Double
            colvarValorFixoR.MaxLength = 0
            colvarValorFixoR.AutoIncrement = False
            colvarValorFixoR.IsNullable = True
            colvarValorFixoR.IsPrimaryKey = False
            colvarValorFixoR.IsForeignKey = False
            colvarValorFixoR.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorFixoR)

            ' Audit columns: two nullable DateTime and two AnsiString columns, all writable like
            ' the data columns.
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
            ' AnsiString declares a non-Unicode text column, here with a declared length of 255.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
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
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            ' The last three Double columns keep the same nullable pattern and occupy positions 8
            ' to 10 in the collection.
            Dim colvarNumeroHoras As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarNumeroHoras.ColumnName = "NumeroHoras"
            colvarNumeroHoras.DataType = DbType.Double
            colvarNumeroHoras.MaxLength = 0
            colvarNumeroHoras.AutoIncrement = False
            colvarNumeroHoras.IsNullable = True
            colvarNumeroHoras.IsPrimaryKey = False
            colvarNumeroHoras.IsForeignKey = False
            colvarNumeroHoras.IsReadOnly = False
            schemaTable.Columns.Add(colvarNumeroHoras)

            Dim colvarHorarioCompleto As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarHorarioCompleto.ColumnName = "HorarioCompleto"
            colvarHorarioCompleto.DataType = DbType.Double
            colvarHorarioCompleto.MaxLength = 0
            colvarHorarioCompleto.AutoIncrement = False
            colvarHorarioCompleto.IsNullable = True
            colvarHorarioCompleto.IsPrimaryKey = False
            colvarHorarioCompleto.IsForeignKey = False
            colvarHorarioCompleto.IsReadOnly = False
            schemaTable.Columns.Add(colvarHorarioCompleto)

            Dim colvarValorTotalHoras As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
            colvarValorTotalHoras.ColumnName = "ValorTotalHoras"
            colvarValorTotalHoras.DataType = DbType.Double
            colvarValorTotalHoras.MaxLength = 0
            colvarValorTotalHoras.AutoIncrement = False
            colvarValorTotalHoras.IsNullable = True
            colvarValorTotalHoras.IsPrimaryKey = False
            colvarValorTotalHoras.IsForeignKey = False
            colvarValorTotalHoras.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorTotalHoras)

            ' BaseSchema is assigned before registration, so Schema returns this table from now
            ' on; registering with the provider lets queries resolve the table by name.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("VencimentosTrabalhoNocturno",schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Returns a SubSonic Query bound to this table, forcing schema creation through the Schema
    ''' property if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"
	  ''' <summary>
	  ''' Read as a plain Integer because the key column is not nullable, so there is no HasValue
	  ''' companion.
	  ''' </summary>
	  <XmlAttribute("Pk_VencimentoTrabalhoNocturno")> _
        Public Property Pk_VencimentoTrabalhoNocturno() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoTrabalhoNocturno)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_VencimentoTrabalhoNocturno, value)
            End Set
        End Property

	  <XmlAttribute("Fk_Vencimento")> _
        Public Property Fk_Vencimento() As Integer
            Get
                ' A null column yields 0 because CInt(Nothing) converts to zero, so a stored 0 and
                ' a null look the same here; check Fk_VencimentoHasValue to tell them apart.
                Return If(Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento) Is Nothing, CInt(CInt(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento))), CInt(Nothing))
            End Get
            Set(ByVal value As Integer)
                ' Setting any Integer, including 0, makes the column non-null.
                SetColumnValue(Columns.Fk_Vencimento, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_VencimentoHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                ' False writes Nothing, making the column null; True writes 0 only when the column
                ' is currently null, so an existing value such as 42 is kept.
                If Not value Then
                    Call SetColumnValue(Columns.Fk_Vencimento, Nothing)
                ElseIf value And GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento) Is Nothing Then
                    Call SetColumnValue(Columns.Fk_Vencimento, 0)
                End If
            End Set
        End Property

	  <XmlAttribute("ValorFixo")> _
        Public Property ValorFixo() As Double
            Get
                ' Same null-to-zero rule for Double: a null ValorFixo reads as 0.0,
                ' indistinguishable from a stored 0.0 without ValorFixoHasValue.
                Return If(Not GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo) Is Nothing, CType(CType(GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo),Double), Double), CType(Nothing,Double))
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorFixo, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorFixoHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    Call SetColumnValue(Columns.ValorFixo, Nothing)
                ElseIf value And GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixo) Is Nothing Then
                    Call SetColumnValue(Columns.ValorFixo, 0)
                End If
            End Set
        End Property

	  <XmlAttribute("ValorFixoR")> _
        Public Property ValorFixoR() As Double
            Get
                Return If(Not GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixoR) Is Nothing, CType(CType(GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixoR),Double), Double), CType(Nothing,Double))
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorFixoR, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorFixoRHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixoR) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    Call SetColumnValue(Columns.ValorFixoR, Nothing)
                ElseIf value And GetColumnValue(Of Nullable(Of Double))(Columns.ValorFixoR) Is Nothing Then
                    Call SetColumnValue(Columns.ValorFixoR, 0)
                End If
            End Set
        End Property

	  <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' Date columns fall back to 1 January 1900 when null; that same date is what
                ' CreatedOnHasValue writes when switched on, so the read value stays the same when
                ' the flag goes from False to True.
                Return If(Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing, CDate(CDate(GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn))), New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                ' Any DateTime, including 1 January 1900 itself, is stored as a real value and
                ' makes CreatedOnHasValue True.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    Call SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                    Call SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

	  <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' String columns have no HasValue companion because the property type itself can
                ' carry Nothing.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

	  <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' Uses the same 1 January 1900 fallback as CreatedOn.
                Return If(Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing, CDate(CDate(GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn))), New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    Call SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                    Call SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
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

	  <XmlAttribute("NumeroHoras")> _
        Public Property NumeroHoras() As Double
            Get
                ' Hours read as 0.0 when null, so missing hours and zero hours look alike unless
                ' NumeroHorasHasValue is checked.
                Return If(Not GetColumnValue(Of Nullable(Of Double))(Columns.NumeroHoras) Is Nothing, CType(CType(GetColumnValue(Of Nullable(Of Double))(Columns.NumeroHoras),Double), Double), CType(Nothing,Double))
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.NumeroHoras, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NumeroHorasHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Double))(Columns.NumeroHoras) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    Call SetColumnValue(Columns.NumeroHoras, Nothing)
                ElseIf value And GetColumnValue(Of Nullable(Of Double))(Columns.NumeroHoras) Is Nothing Then
                    Call SetColumnValue(Columns.NumeroHoras, 0)
                End If
            End Set
        End Property

	  <XmlAttribute("HorarioCompleto")> _
        Public Property HorarioCompleto() As Double
            Get
                Return If(Not GetColumnValue(Of Nullable(Of Double))(Columns.HorarioCompleto) Is Nothing, CType(CType(GetColumnValue(Of Nullable(Of Double))(Columns.HorarioCompleto),Double), Double), CType(Nothing,Double))
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.HorarioCompleto, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property HorarioCompletoHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Double))(Columns.HorarioCompleto) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    Call SetColumnValue(Columns.HorarioCompleto, Nothing)
                ElseIf value And GetColumnValue(Of Nullable(Of Double))(Columns.HorarioCompleto) Is Nothing Then
                    Call SetColumnValue(Columns.HorarioCompleto, 0)
                End If
            End Set
        End Property

	  <XmlAttribute("ValorTotalHoras")> _
        Public Property ValorTotalHoras() As Double
            Get
                ' ValorTotalHoras is a stored column, not computed here from NumeroHoras or the
                ' fixed values; whatever is set is what gets saved.
                Return If(Not GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalHoras) Is Nothing, CType(CType(GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalHoras),Double), Double), CType(Nothing,Double))
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.ValorTotalHoras, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ValorTotalHorasHasValue() As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalHoras) Is Nothing, False, True)
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    Call SetColumnValue(Columns.ValorTotalHoras, Nothing)
                ElseIf value And GetColumnValue(Of Nullable(Of Double))(Columns.ValorTotalHoras) Is Nothing Then
                    Call SetColumnValue(Columns.ValorTotalHoras, 0)
                End If
            End Set
        End Property


#End Region

#Region "ForeignKey Properties"

#End Region


#Region "Shared Methods"
'''<summary>
''' Inserts a record, can be used with the Object Data Source
'''</summary>
Public Shared Sub Insert(varFk_Vencimento As Integer,varValorFixo As Double,varValorFixoR As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varNumeroHoras As Double,varHorarioCompleto As Double,varValorTotalHoras As Double)
	' Builds a fresh record through the parameterless constructor, so it is marked new and Save
	' inserts; the primary key is left for the database to generate.
	Dim item As New VencimentosTrabalhoNocturno()

	' Every value parameter is assigned, so each nullable numeric and date column is saved
	' non-null; e.g. passing 0 for varNumeroHoras stores 0, not null.
	item.Fk_Vencimento = varFk_Vencimento

	item.ValorFixo = varValorFixo

	item.ValorFixoR = varValorFixoR

	item.CreatedOn = varCreatedOn

	' Only the string parameters can carry Nothing, so CreatedBy and ModifiedBy are the only
	' columns this helper can leave empty.
	item.CreatedBy = varCreatedBy

	item.ModifiedOn = varModifiedOn

	item.ModifiedBy = varModifiedBy

	item.NumeroHoras = varNumeroHoras

	item.HorarioCompleto = varHorarioCompleto

	item.ValorTotalHoras = varValorTotalHoras

    ' Picks the acting user name passed to Save: the web request's user when an ASP.NET context
    ' exists, otherwise the current thread principal's name.
    If System.Web.HttpContext.Current IsNot Nothing Then
	    item.Save(System.Web.HttpContext.Current.User.Identity.Name)
    Else
        item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
    End If
End Sub

'''<summary>
''' Updates a record, can be used with the Object Data Source
'''</summary>
Public Shared Sub Update(varPk_VencimentoTrabalhoNocturno As Integer,varFk_Vencimento As Integer,varValorFixo As Double,varValorFixoR As Double,varCreatedOn As DateTime,varCreatedBy As String,varModifiedOn As DateTime,varModifiedBy As String,varNumeroHoras As Double,varHorarioCompleto As Double,varValorTotalHoras As Double)
	' Update does not load the row: it builds a new record, fills every column from the arguments
	' and clears IsNew so Save issues an update keyed on varPk_VencimentoTrabalhoNocturno.
	Dim item As New VencimentosTrabalhoNocturno()

		' The key must identify an existing row; every other column is overwritten, so callers
		' must pass current values for columns they do not mean to change.
		item.Pk_VencimentoTrabalhoNocturno = varPk_VencimentoTrabalhoNocturno

		item.Fk_Vencimento = varFk_Vencimento

		item.ValorFixo = varValorFixo

		item.ValorFixoR = varValorFixoR

		item.CreatedOn = varCreatedOn

		item.CreatedBy = varCreatedBy

		item.ModifiedOn = varModifiedOn

		item.ModifiedBy = varModifiedBy

		item.NumeroHoras = varNumeroHoras

		item.HorarioCompleto = varHorarioCompleto

		item.ValorTotalHoras = varValorTotalHoras

		' Must come after the constructor's MarkNew; without it Save would treat the object as new
		' and insert instead of update.
		item.IsNew = False

    If System.Web.HttpContext.Current IsNot Nothing Then
        item.Save(System.Web.HttpContext.Current.User.Identity.Name)
    Else
        item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
    End If
End Sub
#End Region

#Region "Columns Struct"
''' <summary>
''' Positions 0 to 10 follow the order of Columns.Add in GetTableSchema, so reordering or inserting
''' a column there requires renumbering every accessor below.
''' </summary>
Public Shared ReadOnly Property Pk_VencimentoTrabalhoNocturnoColumn() As TableSchema.TableColumn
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
Public Shared ReadOnly Property NumeroHorasColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(8)
    End Get
End Property
Public Shared ReadOnly Property HorarioCompletoColumn() As TableSchema.TableColumn
    Get
        Return Schema.Columns(9)
    End Get
End Property
Public Shared ReadOnly Property ValorTotalHorasColumn() As TableSchema.TableColumn
    Get
        ' Position 10 is the last column added, ValorTotalHoras, making eleven columns in all.
        Return Schema.Columns(10)
    End Get
End Property
#End Region

#Region "Columns Struct"
	''' <summary>
	''' Column name constants used by the property getters and setters; each value must equal the
	''' ColumnName set in GetTableSchema.
	''' </summary>
	Public Structure Columns

		 ''' <summary>
		 ''' Visual Basic requires a Structure to declare at least one instance member, and every
		 ''' other member here is Shared.
		 ''' </summary>
		 Public x as Integer

		  ''' <summary>
		  ''' Property names use Pk_ and Fk_ while the stored names use PK_ and FK_; the string
		  ''' values here are what reach the column store.
		  ''' </summary>
		  Public Shared Pk_VencimentoTrabalhoNocturno As String = "PK_VencimentoTrabalhoNocturno"
		  Public Shared Fk_Vencimento As String = "FK_Vencimento"
		  Public Shared ValorFixo As String = "ValorFixo"
		  Public Shared ValorFixoR As String = "ValorFixoR"
		  Public Shared CreatedOn As String = "CreatedOn"
		  Public Shared CreatedBy As String = "CreatedBy"
		  Public Shared ModifiedOn As String = "ModifiedOn"
		  Public Shared ModifiedBy As String = "ModifiedBy"
		  Public Shared NumeroHoras As String = "NumeroHoras"
		  Public Shared HorarioCompleto As String = "HorarioCompleto"
		  Public Shared ValorTotalHoras As String = "ValorTotalHoras"

	End Structure
#End Region


End Class
End Namespace
