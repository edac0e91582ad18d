' Maps rows of the D_EscolaParalelismoMISI table onto a SubSonic ActiveRecord object, with one
' typed property per column. Every constructor first calls SetSQLProps, which builds the table
' schema once, stores it in BaseSchema and registers it with the provider named
' SubSonicProviderEnsinoBasico, so column lookups by name work before any value is read or
' written. Nullable integer and date columns are exposed as plain values with fallback defaults,
' and each is paired with a HasValue flag that reports or clears the database null. The shared
' Insert and Update methods build a record from their arguments and save it under the current
' user's name, and the typed column accessors return schema columns by position.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
''' <summary>
''' This is an ActiveRecord class which wraps the D_EscolaParalelismoMISI table.
''' </summary>
<Serializable()> _
Public Class EscolaParalelismoMISI
    Inherits ActiveRecord(Of EscolaParalelismoMISI)
#Region ". Default Constructor ."
    ''' <summary>
    ''' Creates an empty record in a fixed order: schema first, then defaults from SetDefaults, then
    ''' MarkNew so that a later Save inserts a row rather than updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Passing True applies ForceDefaults, and passing False leaves the columns unset, because
    ''' SetDefaults is never called on this path; in both cases the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        Me.SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row through LoadByKey using the primary key PK_EscolaParalelismoMISI;
    ''' defaults are set before the load, so values read from the row replace them.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row where columnName equals columnValue, through LoadByParam; columnName should be
    ''' one of the database names held in the Columns structure, such as "FK_Escola".
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region
#Region ". Prompt Constructors ."
#End Region

#Region ". Schema and Query Accessor  ."
    ''' <summary>
    ''' Protected and shared so each constructor can make sure the schema exists before any column
    ''' is touched; it only forwards to GetTableSchema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema on first access, so shared callers such as CreateQuery and the typed
    ''' column accessors work even when no instance has been constructed yet.
    ''' </summary>
    Public Shared ReadOnly Property [Schema]() As TableSchema.Table
        Get
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' The body runs only while IsSchemaInitialized is false, so repeated calls from constructors
    ''' neither rebuild nor re-register the schema. The order of the Add calls below fixes the
    ''' column positions 0 to 8, and the typed column accessors rely on those positions.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("D_EscolaParalelismoMISI", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPkEscolaParalelismoMISI As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' The key is auto-increment and non-nullable, which is why Insert never assigns it and
            ' Update must receive it.
            colvarPkEscolaParalelismoMISI.ColumnName = "PK_EscolaParalelismoMISI"
            colvarPkEscolaParalelismoMISI.DataType = DbType.Int32
            colvarPkEscolaParalelismoMISI.MaxLength = 0
            colvarPkEscolaParalelismoMISI.AutoIncrement = True
            colvarPkEscolaParalelismoMISI.IsNullable = False
            colvarPkEscolaParalelismoMISI.IsPrimaryKey = True
            colvarPkEscolaParalelismoMISI.IsForeignKey = False
            colvarPkEscolaParalelismoMISI.IsReadOnly = False
            schema.Columns.Add(colvarPkEscolaParalelismoMISI)

            Dim colvarFkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkEscola.ColumnName = "FK_Escola"
            colvarFkEscola.DataType = DbType.Int32
            colvarFkEscola.MaxLength = 0
            colvarFkEscola.AutoIncrement = False
            colvarFkEscola.IsNullable = True
            colvarFkEscola.IsPrimaryKey = False
            colvarFkEscola.IsForeignKey = False
            colvarFkEscola.IsReadOnly = False
            schema.Columns.Add(colvarFkEscola)

            Dim colvarParalelismo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarParalelismo.ColumnName = "Paralelismo"
            ' AnsiString with MaxLength 50 declares a non-Unicode text column of up to 50
            ' characters; CreatedBy and ModifiedBy below use the same settings.
            colvarParalelismo.DataType = DbType.AnsiString
            colvarParalelismo.MaxLength = 50
            colvarParalelismo.AutoIncrement = False
            colvarParalelismo.IsNullable = True
            colvarParalelismo.IsPrimaryKey = False
            colvarParalelismo.IsForeignKey = False
            colvarParalelismo.IsReadOnly = False
            schema.Columns.Add(colvarParalelismo)

            Dim colvarNivelEnsino As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarNivelEnsino.ColumnName = "NivelEnsino"
            colvarNivelEnsino.DataType = DbType.Int32
            colvarNivelEnsino.MaxLength = 0
            colvarNivelEnsino.AutoIncrement = False
            colvarNivelEnsino.IsNullable = True
            colvarNivelEnsino.IsPrimaryKey = False
            colvarNivelEnsino.IsForeignKey = False
            colvarNivelEnsino.IsReadOnly = False
            schema.Columns.Add(colvarNivelEnsino)

            Dim colvarDataParalelismo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarDataParalelismo.ColumnName = "DataParalelismo"
            colvarDataParalelismo.DataType = DbType.DateTime
            colvarDataParalelismo.MaxLength = 0
            colvarDataParalelismo.AutoIncrement = False
            colvarDataParalelismo.IsNullable = True
            colvarDataParalelismo.IsPrimaryKey = False
            colvarDataParalelismo.IsForeignKey = False
            colvarDataParalelismo.IsReadOnly = False
            schema.Columns.Add(colvarDataParalelismo)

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
            colvarCreatedBy.MaxLength = 50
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
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            ' BaseSchema is assigned before registration, so from this point on the Schema
            ' property sees a non-null value and does not call SetSQLProps again.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_EscolaParalelismoMISI", schema)
        End If
    End Sub
#End Region
#Region ". Query Accessor  ."
    ''' <summary>
    ''' Reading Schema here makes sure the schema is built before the Query is constructed over it.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region ". Object Properties  ."

    <XmlAttribute("Pk_EscolaParalelismoMISI")> _
    Public Property  Pk_EscolaParalelismoMISI As Integer
        Get
            ' The key column is non-nullable, so it is read directly as Integer with no null
            ' fallback.
            Return GetColumnValue(Of Integer)(Columns.Pk_EscolaParalelismoMISI)
        End Get
        Set(ByVal value As Integer) 
            SetColumnValue(Columns.Pk_EscolaParalelismoMISI, value)
        End Set
    End Property

    <XmlAttribute("Fk_Escola")> _
    Public Property  Fk_Escola As Integer
        Get
            ' Reads the column as Integer? and returns 0 for a database null, so this getter
            ' cannot tell a null from a stored 0; Fk_EscolaHasValue makes that distinction.
            Dim tempValueOut As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
            If Not tempValueOut.HasValue Then
                Return 0
            Else
                Return tempValueOut.Value
            End If
        End Get
        Set(ByVal value As Integer) 
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property
    ''' <summary>
    ''' True when FK_Escola holds a value. Setting it to False stores a null. Setting it to True
    ''' stores 0 only when the column is currently null and otherwise keeps the stored number: a
    ''' null FK_Escola becomes 0, while a stored 12 stays 12. XmlIgnore keeps this flag out of XML
    ''' serialization.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean 
        Get
            If Not GetColumnValue(Of Integer?)(Columns.Fk_Escola) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean) 
            ' The current value is read before the branch because the True case must know whether
            ' the column is null, so that it does not overwrite a real value.
            Dim tempValueIn As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Escola)
            If Not value Then 
                SetColumnValue(Columns.Fk_Escola, Nothing)
            Else If value and tempValueIn Is Nothing Then 
                SetColumnValue(Columns.Fk_Escola, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Paralelismo")> _
    Public Property  Paralelismo As string
        Get
            ' Strings come back with no substitute value, unlike the integer and date properties,
            ' which replace a null with 0 or with 1 January 1900.
            Return GetColumnValue(Of String)(Columns.Paralelismo)
        End Get
        Set(ByVal value As String) 
            SetColumnValue(Columns.Paralelismo, value)
        End Set
    End Property

    <XmlAttribute("NivelEnsino")> _
    Public Property  NivelEnsino As Integer
        Get
            ' Follows the same null-to-0 rule as Fk_Escola: a null NivelEnsino reads as 0 while
            ' NivelEnsinoHasValue reads False.
            Dim tempValueOut As Integer? = GetColumnValue(Of Integer?)(Columns.NivelEnsino)
            If Not tempValueOut.HasValue Then
                Return 0
            Else
                Return tempValueOut.Value
            End If
        End Get
        Set(ByVal value As Integer) 
            SetColumnValue(Columns.NivelEnsino, value)
        End Set
    End Property
    ''' <summary>
    ''' Behaves like Fk_EscolaHasValue: False stores a null, and True stores 0 only when the column
    ''' is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NivelEnsinoHasValue() As Boolean 
        Get
            If Not GetColumnValue(Of Integer?)(Columns.NivelEnsino) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean) 
            Dim tempValueIn As Integer? = GetColumnValue(Of Integer?)(Columns.NivelEnsino)
            If Not value Then 
                SetColumnValue(Columns.NivelEnsino, Nothing)
            Else If value and tempValueIn Is Nothing Then 
                SetColumnValue(Columns.NivelEnsino, 0)
            End If
        End Set
    End Property

    <XmlAttribute("DataParalelismo")> _
    Public Property  DataParalelismo As DateTime
        Get
            ' A null DataParalelismo is reported as 1 January 1900 rather than DateTime.MinValue,
            ' so a caller who sees that date must check DataParalelismoHasValue to know whether
            ' the column is really null.
            Dim tempValueOut As DateTime
            Dim tempValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataParalelismo)
            If Not tempValue.HasValue Then
                tempValueOut = New DateTime(1900, 1, 1)
            Else
                tempValueOut = tempValue.Value
            End If
            Return tempValueOut
        End Get
        Set(ByVal value As DateTime) 
            SetColumnValue(Columns.DataParalelismo, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DataParalelismoHasValue() As Boolean 
        Get
            If Not GetColumnValue(Of DateTime?)(Columns.DataParalelismo) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean) 
            Dim tempValueIn As DateTime? = GetColumnValue(Of DateTime?)(Columns.DataParalelismo)
            If Not value Then 
                SetColumnValue(Columns.DataParalelismo, Nothing)
            Else If value and tempValueIn Is Nothing Then 
                ' Turning the flag on for a null column stores 1 January 1900, the same date the
                ' getter already reports for a null. The visible value therefore does not change,
                ' but the column stops being null.
                SetColumnValue(Columns.DataParalelismo, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' CreatedOn follows the same null-to-1900 rule as DataParalelismo, and so does ModifiedOn
    ''' below.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property  CreatedOn As DateTime
        Get
            Dim tempValueOut As DateTime
            Dim tempValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not tempValue.HasValue Then
                tempValueOut = New DateTime(1900, 1, 1)
            Else
                tempValueOut = tempValue.Value
            End If
            Return tempValueOut
        End Get
        Set(ByVal value As DateTime) 
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Works like DataParalelismoHasValue; ModifiedOnHasValue below does the same for ModifiedOn.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean 
        Get
            If Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean) 
            Dim tempValueIn As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then 
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else If value and tempValueIn Is Nothing Then 
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property  CreatedBy As string
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String) 
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property  ModifiedOn As DateTime
        Get
            Dim tempValueOut As DateTime
            Dim tempValue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not tempValue.HasValue Then
                tempValueOut = New DateTime(1900, 1, 1)
            Else
                tempValueOut = tempValue.Value
            End If
            Return tempValueOut
        End Get
        Set(ByVal value As DateTime) 
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean 
        Get
            If Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean) 
            Dim tempValueIn As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then 
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else If value and tempValueIn Is Nothing Then 
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property  ModifiedBy As string
        Get
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String) 
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

#End Region


#Region ". Inserts and Updates  ."
    '''<summary>
    ''' Inserts a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varParalelismo As String, ByVal varNivelEnsino As Integer, ByVal varDataParalelismo As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
    ' The integer and date parameters are plain values, so each nullable integer and date column
    ' receives a value; a 0 or a date passed in is saved as given, never as a null. The
    ' constructor has already marked the item new, so Save inserts it.
    Dim item As New EscolaParalelismoMISI()

        item.Fk_Escola = varFk_Escola

        item.Paralelismo = varParalelismo

        item.NivelEnsino = varNivelEnsino

        item.DataParalelismo = varDataParalelismo

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy


        ' The user name passed to Save comes from the web request when an ASP.NET HttpContext
        ' exists, and otherwise from the current thread's principal, as in a service or desktop
        ' process.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    '''<summary>
    ''' Updates a record, can be used with the Object Data Source
    '''</summary>
    Public Shared Sub Update(ByVal varPk_EscolaParalelismoMISI As Integer, ByVal varFk_Escola As Integer, ByVal varParalelismo As String, ByVal varNivelEnsino As Integer, ByVal varDataParalelismo As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        ' Builds a fresh object instead of loading the existing row, so every non-key column is
        ' overwritten with the arguments; no column can be kept as it is in the database by
        ' leaving it out.
        Dim item As New EscolaParalelismoMISI()

        item.Pk_EscolaParalelismoMISI = varPk_EscolaParalelismoMISI

        item.Fk_Escola = varFk_Escola

        item.Paralelismo = varParalelismo

        item.NivelEnsino = varNivelEnsino

        item.DataParalelismo = varDataParalelismo

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Clearing IsNew makes Save update the row identified by varPk_EscolaParalelismoMISI;
        ' without this line the new object would be inserted as an extra record.
        item.IsNew = False

        ' The user name comes from the same source as in Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region ". Deletes  ."
#End Region

#Region ". Fetch By Param  ."
#End Region

#Region ". Helpers  ."
#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Position 0 is the first column added in GetTableSchema, and each accessor below pairs a
    ''' position with a column in the same way. Adding or reordering columns there means updating
    ''' these indexes.
    ''' </summary>
    Public Shared ReadOnly Property Pk_EscolaParalelismoMISIColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property ParalelismoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property NivelEnsinoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property DataParalelismoColumn() As TableSchema.TableColumn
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

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names used as keys for GetColumnValue and SetColumnValue; each
    ''' string must equal the ColumnName set in GetTableSchema. Note that they can differ in case
    ''' from the property names, as "PK_EscolaParalelismoMISI" does from the property
    ''' Pk_EscolaParalelismoMISI.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        Public Shared Pk_EscolaParalelismoMISI As String = "PK_EscolaParalelismoMISI"
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared Paralelismo As String = "Paralelismo"
        Public Shared NivelEnsino As String = "NivelEnsino"
        Public Shared DataParalelismo As String = "DataParalelismo"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
#End Region
End Class
End Namespace
