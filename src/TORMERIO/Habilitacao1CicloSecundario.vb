' Maps one row of the D_Habilitacao1CicloSecundario table, in schema dbo and reached through the
' SubSonicProviderIdentificacao provider, onto a SubSonic ActiveRecord with typed properties.
' GetTableSchema builds the shared table schema once, stores it in BaseSchema and registers it
' with the provider. Every constructor calls SetSQLProps first, so the schema exists before any
' column is read, written or loaded. Typed properties read and write column values by the names
' held in Columns: nullable numbers read back as zero and nullable dates as the fixed fallback
' date DateTime(1900, 1, 1), while paired HasValue properties report and control the null state.
' Shared Insert and Update build a fresh record from plain arguments and save it under the current
' web or thread identity name, and the shared column properties return schema columns by the
' position in which GetTableSchema adds them.
Option Strict Off
Option Explicit On

Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization


Namespace LorroTix.TORMERIO
''' <summary>
''' Strongly-typed ActiveRecord class for the D_Habilitacao1CicloSecundario table.
''' </summary>
<Serializable()> _
Public Class Habilitacao1CicloSecundario
    Inherits ActiveRecord(Of Habilitacao1CicloSecundario)

#Region "Constructors"

    ''' <summary>
    ''' Builds a blank record for inserting. It builds the schema first, then applies the class
    ''' defaults through InitSetDefaults, and only then calls MarkNew, so a later Save writes a new
    ''' row instead of updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        ' The basic insert loads default data and marks all columns as dirty
        MarkNew()
    End Sub


    ''' <summary>
    ''' Unlike the parameterless constructor, this one never calls SetDefaults. With True it calls
    ''' ForceDefaults instead; with False the record gets neither kind of default before MarkNew
    ''' flags it as new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        ' The basic insert loads default data and marks all columns as dirty
        MarkNew()
    End Sub

    ''' <summary>
    ''' Wraps SetDefaults so that the parameterless and loading constructors apply defaults through
    ''' one call, always after SetSQLProps has built the schema.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key value. Defaults are applied before LoadByKey, so the
    ''' loaded values replace them. MarkNew is not called here, unlike the first two constructors.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by an arbitrary column and value. The column name should be one of the names held in
    ''' Columns, which match the ColumnName values set in GetTableSchema, for example
    ''' Columns.Fk_Aluno, which holds "FK_Aluno".
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Shared entry point used by every constructor and by Schema. It only forwards to
    ''' GetTableSchema, whose guard makes repeat calls skip the build.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    ''' <summary>
    ''' Builds the schema lazily: if BaseSchema is still Nothing when the property is first read,
    ''' SetSQLProps runs first. So CreateQuery and the shared column properties work even before any
    ''' instance exists.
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
        ' The IsSchemaInitialized guard means the column list below is built and registered only
        ' on the first call. Later calls return at once, and BaseSchema keeps the table built the
        ' first time.
        If (Not IsSchemaInitialized) Then
            'Schema declaration
            Dim schemaTable As New TableSchema.Table("D_Habilitacao1CicloSecundario", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            ' Starts an empty column collection. The Add calls below fill it in a fixed order, and
            ' that order gives each column the index the shared column properties rely on.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPkHabilitacao1CicloSecundario As New TableSchema.TableColumn(schemaTable)
            ' The primary key is an auto-increment, non-nullable Int32, so the database supplies
            ' its value on insert. Insert never sets it, while Update must set it to choose the
            ' row it overwrites.
            colvarPkHabilitacao1CicloSecundario.ColumnName = "PK_Habilitacao1CicloSecundario"
            colvarPkHabilitacao1CicloSecundario.DataType = DbType.Int32
            colvarPkHabilitacao1CicloSecundario.MaxLength = 0
            colvarPkHabilitacao1CicloSecundario.AutoIncrement = True
            colvarPkHabilitacao1CicloSecundario.IsNullable = False
            colvarPkHabilitacao1CicloSecundario.IsPrimaryKey = True
            colvarPkHabilitacao1CicloSecundario.IsForeignKey = False
            colvarPkHabilitacao1CicloSecundario.IsReadOnly = False

            ' This first Add puts the key at index 0. Each later Add takes the next index, up to
            ' 16 for DeletedBy. Inserting or reordering an Add shifts every index used by the
            ' shared column properties.
            schemaTable.Columns.Add(colvarPkHabilitacao1CicloSecundario)

            Dim colvarCodInterno As New TableSchema.TableColumn(schemaTable)
            ' A nullable Int32. This is why its property pair uses Nullable(Of Integer) and maps
            ' null to 0.
            colvarCodInterno.ColumnName = "CodInterno"
            colvarCodInterno.DataType = DbType.Int32
            colvarCodInterno.MaxLength = 0
            colvarCodInterno.AutoIncrement = False
            colvarCodInterno.IsNullable = True
            colvarCodInterno.IsPrimaryKey = False
            colvarCodInterno.IsForeignKey = False
            colvarCodInterno.IsReadOnly = False

            schemaTable.Columns.Add(colvarCodInterno)

            Dim colvarFk_Aluno As New TableSchema.TableColumn(schemaTable)
            ' Declared with IsForeignKey False, so the schema records no relation for this column
            ' despite its name. It is a nullable Int32 like CodInterno.
            colvarFk_Aluno.ColumnName = "FK_Aluno"
            colvarFk_Aluno.DataType = DbType.Int32
            colvarFk_Aluno.MaxLength = 0
            colvarFk_Aluno.AutoIncrement = False
            colvarFk_Aluno.IsNullable = True
            colvarFk_Aluno.IsPrimaryKey = False
            colvarFk_Aluno.IsForeignKey = False
            colvarFk_Aluno.IsReadOnly = False

            schemaTable.Columns.Add(colvarFk_Aluno)

            Dim colvarCurso As New TableSchema.TableColumn(schemaTable)
            colvarCurso.ColumnName = "Curso"
            ' A nullable AnsiString up to 500 characters. Its property hands strings through as
            ' they are, with no null substitution and no HasValue partner.
            colvarCurso.DataType = DbType.AnsiString
            colvarCurso.MaxLength = 500
            colvarCurso.AutoIncrement = False
            colvarCurso.IsNullable = True
            colvarCurso.IsPrimaryKey = False
            colvarCurso.IsForeignKey = False
            colvarCurso.IsReadOnly = False

            schemaTable.Columns.Add(colvarCurso)

            Dim colvarConclusao7 As New TableSchema.TableColumn(schemaTable)
            colvarConclusao7.ColumnName = "Conclusao7"
            ' The first of three nullable DateTime columns, Conclusao7 to Conclusao9. Each is read
            ' through the 1900 fallback pattern in the Props region.
            colvarConclusao7.DataType = DbType.DateTime
            colvarConclusao7.MaxLength = 0
            colvarConclusao7.AutoIncrement = False
            colvarConclusao7.IsNullable = True
            colvarConclusao7.IsPrimaryKey = False
            colvarConclusao7.IsForeignKey = False
            colvarConclusao7.IsReadOnly = False

            schemaTable.Columns.Add(colvarConclusao7)

            Dim colvarConclusao8 As New TableSchema.TableColumn(schemaTable)
            colvarConclusao8.ColumnName = "Conclusao8"
            colvarConclusao8.DataType = DbType.DateTime
            colvarConclusao8.MaxLength = 0
            colvarConclusao8.AutoIncrement = False
            colvarConclusao8.IsNullable = True
            colvarConclusao8.IsPrimaryKey = False
            colvarConclusao8.IsForeignKey = False
            colvarConclusao8.IsReadOnly = False

            schemaTable.Columns.Add(colvarConclusao8)

            Dim colvarConclusao9 As New TableSchema.TableColumn(schemaTable)
            colvarConclusao9.ColumnName = "Conclusao9"
            colvarConclusao9.DataType = DbType.DateTime
            colvarConclusao9.MaxLength = 0
            colvarConclusao9.AutoIncrement = False
            colvarConclusao9.IsNullable = True
            colvarConclusao9.IsPrimaryKey = False
            colvarConclusao9.IsForeignKey = False
            colvarConclusao9.IsReadOnly = False

            schemaTable.Columns.Add(colvarConclusao9)

            Dim colvarTransita7 As New TableSchema.TableColumn(schemaTable)
            colvarTransita7.ColumnName = "Transita7"
            ' The first of three nullable Int32 columns, Transita7 to Transita9. Like CodInterno,
            ' each reads back as 0 when null.
            colvarTransita7.DataType = DbType.Int32
            colvarTransita7.MaxLength = 0
            colvarTransita7.AutoIncrement = False
            colvarTransita7.IsNullable = True
            colvarTransita7.IsPrimaryKey = False
            colvarTransita7.IsForeignKey = False
            colvarTransita7.IsReadOnly = False

            schemaTable.Columns.Add(colvarTransita7)

            Dim colvarTransita8 As New TableSchema.TableColumn(schemaTable)
            colvarTransita8.ColumnName = "Transita8"
            colvarTransita8.DataType = DbType.Int32
            colvarTransita8.MaxLength = 0
            colvarTransita8.AutoIncrement = False
            colvarTransita8.IsNullable = True
            colvarTransita8.IsPrimaryKey = False
            colvarTransita8.IsForeignKey = False
            colvarTransita8.IsReadOnly = False

            schemaTable.Columns.Add(colvarTransita8)

            Dim colvarTransita9 As New TableSchema.TableColumn(schemaTable)
            colvarTransita9.ColumnName = "Transita9"
            colvarTransita9.DataType = DbType.Int32
            colvarTransita9.MaxLength = 0
            colvarTransita9.AutoIncrement = False
            colvarTransita9.IsNullable = True
            colvarTransita9.IsPrimaryKey = False
            colvarTransita9.IsForeignKey = False
            colvarTransita9.IsReadOnly = False

            schemaTable.Columns.Add(colvarTransita9)

            Dim colvarMedia As New TableSchema.TableColumn(schemaTable)
            colvarMedia.ColumnName = "Media"
            ' A nullable Double. Its property returns 0.0 when the stored value is null.
            colvarMedia.DataType = DbType.Double
            colvarMedia.MaxLength = 0
            colvarMedia.AutoIncrement = False
            colvarMedia.IsNullable = True
            colvarMedia.IsPrimaryKey = False
            colvarMedia.IsForeignKey = False
            colvarMedia.IsReadOnly = False

            schemaTable.Columns.Add(colvarMedia)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
            ' Starts the six audit columns: three nullable DateTime columns (CreatedOn,
            ' ModifiedOn, DeletedOn) and three nullable AnsiString columns of length 250
            ' (CreatedBy, ModifiedBy, DeletedBy). They are declared like ordinary data columns.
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
            ' Same 250-character AnsiString shape as ModifiedBy and DeletedBy below.
            colvarCreatedBy.MaxLength = 250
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
            colvarModifiedBy.MaxLength = 250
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
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False

            schemaTable.Columns.Add(colvarDeletedBy)

            ' BaseSchema is assigned before the provider registration. From this point the Schema
            ' property stops rebuilding, and Schema.Columns(n) resolves against this table.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_Habilitacao1CicloSecundario", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Query accessor for the class
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        ' Reads Schema rather than BaseSchema, so a query created before any instance still
        ' triggers the schema build.
        Return New Query(Schema)
    End Function

#End Region

#Region "Props"

    <XmlAttribute("Pk_Habilitacao1CicloSecundario")> _
    Public Property Pk_Habilitacao1CicloSecundario() As Integer
        Get
            ' The key column is not nullable, so it is read straight as Integer with no null
            ' check.
            Return GetColumnValue(Of Integer)(Columns.Pk_Habilitacao1CicloSecundario)
        End Get
        Set
            SetColumnValue(Columns.Pk_Habilitacao1CicloSecundario, value)
        End Set
    End Property

    <XmlAttribute("CodInterno")> _
    Public Property CodInterno() As Integer
        Get
            ' A null column reads as 0, so 0 cannot be told apart from a missing value here. Use
            ' CodInternoHasValue to tell them apart.
            Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodInterno)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.CodInterno, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CodInternoHasValue() As Boolean
        Get
            ' Reports whether the stored value is non-null, independent of the 0 that the
            ' CodInterno getter returns for null.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.CodInterno).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' Setting False stores Nothing, making the column null. Setting True stores 0 only if
            ' the column is currently null, and leaves an existing value alone. For example, with
            ' CodInterno = 42, setting True keeps 42, and setting False clears it.
            Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.CodInterno)
            If Not value Then
                SetColumnValue(Columns.CodInterno, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.CodInterno, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Aluno")> _
    Public Property Fk_Aluno() As Integer
        Get
            ' Same null-to-0 rule as CodInterno. A record whose FK_Aluno is null reports 0 here,
            ' so check Fk_AlunoHasValue before treating 0 as a real value.
            Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Fk_Aluno, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_AlunoHasValue() As Boolean
        Get
            ' Tests the raw nullable value, so it stays False for a null column even though the
            ' Fk_Aluno getter returns 0.
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' False nulls the column. True fills in 0 only when the column is null, so an existing
            ' value survives.
            Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
            If Not value Then
                SetColumnValue(Columns.Fk_Aluno, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.Fk_Aluno, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Curso")> _
    Public Property Curso() As String
        Get
            ' Returns the stored string unchanged and has no substitute for null.
            Return GetColumnValue(Of String)(Columns.Curso)
        End Get
        Set
            SetColumnValue(Columns.Curso, value)
        End Set
    End Property

    <XmlAttribute("Conclusao7")> _
    Public Property Conclusao7() As DateTime
        Get
            Dim c As DateTime
            ' A null date reads as DateTime(1900, 1, 1). The setter stores whatever it is given,
            ' so writing that same date stores a real value that Conclusao7HasValue will report as
            ' present.
            Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao7)
            If Not d.HasValue Then
                c = New DateTime(1900, 1, 1)
            Else
                c = d.Value
            End If
            Return c
        End Get
        Set
            SetColumnValue(Columns.Conclusao7, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Conclusao7HasValue() As Boolean
        Get
            ' This is the only way to tell a null Conclusao7 from one that truly holds the 1900
            ' fallback date, because both read the same through the getter.
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao7).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' True on a null column stores DateTime(1900, 1, 1) as a real value. After that the
            ' getter returns the same date as before, but HasValue now reads True.
            Dim c As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao7)
            If Not value Then
                SetColumnValue(Columns.Conclusao7, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.Conclusao7, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("Conclusao8")> _
    Public Property Conclusao8() As DateTime
        Get
            Dim c As DateTime
            ' Same fallback as Conclusao7: null reads as DateTime(1900, 1, 1).
            Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao8)
            If Not d.HasValue Then
                c = New DateTime(1900, 1, 1)
            Else
                c = d.Value
            End If
            Return c
        End Get
        Set
            SetColumnValue(Columns.Conclusao8, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Conclusao8HasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao8).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' False nulls the column. True writes the 1900 date only when the column is null.
            Dim c As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao8)
            If Not value Then
                SetColumnValue(Columns.Conclusao8, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.Conclusao8, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("Conclusao9")> _
    Public Property Conclusao9() As DateTime
        Get
            Dim c As DateTime
            ' Same fallback as Conclusao7: null reads as DateTime(1900, 1, 1).
            Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao9)
            If Not d.HasValue Then
                c = New DateTime(1900, 1, 1)
            Else
                c = d.Value
            End If
            Return c
        End Get
        Set
            SetColumnValue(Columns.Conclusao9, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Conclusao9HasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao9).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' False nulls the column. True writes the 1900 date only when the column is null, and
            ' keeps an existing date otherwise.
            Dim c As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.Conclusao9)
            If Not value Then
                SetColumnValue(Columns.Conclusao9, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.Conclusao9, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("Transita7")> _
    Public Property Transita7() As Integer
        Get
            ' Null reads as 0, the same rule as CodInterno. Transita8 and Transita9 below repeat
            ' it.
            Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita7)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Transita7, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Transita7HasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Transita7).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' False nulls the column. True writes 0 only when the column is null.
            Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita7)
            If Not value Then
                SetColumnValue(Columns.Transita7, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.Transita7, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Transita8")> _
    Public Property Transita8() As Integer
        Get
            ' Null reads as 0.
            Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita8)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Transita8, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Transita8HasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Transita8).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' False nulls the column. True writes 0 only when the column is null.
            Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita8)
            If Not value Then
                SetColumnValue(Columns.Transita8, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.Transita8, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Transita9")> _
    Public Property Transita9() As Integer
        Get
            ' Null reads as 0.
            Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita9)
            If Not c.HasValue Then
                Return 0
            Else
                Return c.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Transita9, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Transita9HasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Transita9).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' False nulls the column. True writes 0 only when the column is null.
            Dim c As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Transita9)
            If Not value Then
                SetColumnValue(Columns.Transita9, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.Transita9, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Media")> _
    Public Property Media() As Double
        Get
            ' Null reads as 0.0, so an unset average and a true zero average look alike here.
            ' MediaHasValue separates them.
            Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
            If Not c.HasValue Then
                Return 0.0
            Else
                Return c.Value
            End If
        End Get
        Set
            SetColumnValue(Columns.Media, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property MediaHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Double))(Columns.Media).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' False nulls the column. True writes zero only when the column is null, so a stored
            ' value such as 12.5 is kept.
            Dim c As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Media)
            If Not value Then
                SetColumnValue(Columns.Media, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.Media, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim c As DateTime
            ' Null reads as DateTime(1900, 1, 1), the same as the Conclusao dates.
            Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not d.HasValue Then
                c = New DateTime(1900, 1, 1)
            Else
                c = d.Value
            End If
            Return c
        End Get
        Set
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' False nulls the column. True writes the 1900 date only when the column is null.
            Dim c As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' Returns the stored string unchanged, with no null substitution.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim c As DateTime
            ' Null reads as DateTime(1900, 1, 1).
            Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not d.HasValue Then
                c = New DateTime(1900, 1, 1)
            Else
                c = d.Value
            End If
            Return c
        End Get
        Set
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' False nulls the column. True writes the 1900 date only when the column is null.
            Dim c As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            ' Returns the stored string unchanged.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            Dim c As DateTime
            ' Null reads as DateTime(1900, 1, 1).
            Dim d As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not d.HasValue Then
                c = New DateTime(1900, 1, 1)
            Else
                c = d.Value
            End If
            Return c
        End Get
        Set
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set
            ' False nulls the column. True writes the 1900 date only when the column is null.
            Dim c As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not c.HasValue Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy() As String
        Get
            ' Returns the stored string unchanged. This is the last column, index 16, in the
            ' schema order.
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names that the property accessors pass to GetColumnValue and
    ''' SetColumnValue. Each value must equal the ColumnName set in GetTableSchema, or reads and
    ''' writes will not reach the right column.
    ''' </summary>
    Public Structure Columns

        Public x As Integer

        ''' <summary>
        ''' The field name is spelled Pk_, but its value keeps the schema's spelling
        ''' "PK_Habilitacao1CicloSecundario". The value, not the field name, is what matches the
        ''' column. Fk_Aluno below follows the same pattern.
        ''' </summary>
        Public Shared Pk_Habilitacao1CicloSecundario As String = "PK_Habilitacao1CicloSecundario"
        Public Shared CodInterno As String = "CodInterno"
        Public Shared Fk_Aluno As String = "FK_Aluno"
        Public Shared Curso As String = "Curso"
        Public Shared Conclusao7 As String = "Conclusao7"
        Public Shared Conclusao8 As String = "Conclusao8"
        Public Shared Conclusao9 As String = "Conclusao9"
        Public Shared Transita7 As String = "Transita7"
        Public Shared Transita8 As String = "Transita8"
        Public Shared Transita9 As String = "Transita9"
        Public Shared Media As String = "Media"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"

    End Structure

#End Region

    ''' <summary>
    ''' Creates the record with the parameterless constructor, so it is marked new, and then assigns
    ''' every non-key column. Because the typed setters store the arguments as given, no nullable
    ''' column is left null. For example, passing 0 for varFk_Aluno stores 0, not null, and passing
    ''' DateTime(1900, 1, 1) stores that date.
    ''' </summary>
    Public Shared Sub Insert(ByVal varCodInterno As Integer, ByVal varFk_Aluno As Integer, ByVal varCurso As String, ByVal varConclusao7 As DateTime, ByVal varConclusao8 As DateTime, ByVal varConclusao9 As DateTime, ByVal varTransita7 As Integer, ByVal varTransita8 As Integer, ByVal varTransita9 As Integer, ByVal varMedia As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As New Habilitacao1CicloSecundario()

        item.CodInterno = varCodInterno

        item.Fk_Aluno = varFk_Aluno

        item.Curso = varCurso

        item.Conclusao7 = varConclusao7

        item.Conclusao8 = varConclusao8

        item.Conclusao9 = varConclusao9

        item.Transita7 = varTransita7

        item.Transita8 = varTransita8

        item.Transita9 = varTransita9

        item.Media = varMedia

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Inside a web request, the save is attributed to the request user's identity name.
        ' Otherwise it uses the current thread principal's identity name.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Also starts from a parameterless, new-marked record, but sets the key from
    ''' varPk_Habilitacao1CicloSecundario. Every other column is overwritten from the arguments, so
    ''' a caller changing one field must still pass current values for all the rest.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_Habilitacao1CicloSecundario As Integer, ByVal varCodInterno As Integer, ByVal varFk_Aluno As Integer, ByVal varCurso As String, ByVal varConclusao7 As DateTime, ByVal varConclusao8 As DateTime, ByVal varConclusao9 As DateTime, ByVal varTransita7 As Integer, ByVal varTransita8 As Integer, ByVal varTransita9 As Integer, ByVal varMedia As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        Dim item As New Habilitacao1CicloSecundario()

        item.Pk_Habilitacao1CicloSecundario = varPk_Habilitacao1CicloSecundario

        item.CodInterno = varCodInterno

        item.Fk_Aluno = varFk_Aluno

        item.Curso = varCurso

        item.Conclusao7 = varConclusao7

        item.Conclusao8 = varConclusao8

        item.Conclusao9 = varConclusao9

        item.Transita7 = varTransita7

        item.Transita8 = varTransita8

        item.Transita9 = varTransita9

        item.Media = varMedia

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Clears the new flag set by the constructor so Save treats the record as existing and
        ' writes to the row matching the key. Without this line the call would go down the insert
        ' path instead.
        item.IsNew = False
        ' Same identity choice as Insert: the web request user when an HttpContext exists,
        ' otherwise the thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#Region "Shared Column Properties"

    Public Shared ReadOnly Property Pk_Habilitacao1CicloSecundarioColumn() As TableSchema.TableColumn
        Get
            ' Index 0 is the key because it is the first column added in GetTableSchema. Each
            ' property below uses the next index in the same order.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property CodInternoColumn() As TableSchema.TableColumn
        Get
            ' Index 1, matching the second Add (CodInterno).
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
        Get
            ' Index 2, matching FK_Aluno.
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property CursoColumn() As TableSchema.TableColumn
        Get
            ' Index 3, matching Curso.
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Conclusao7Column() As TableSchema.TableColumn
        Get
            ' Indexes 4 to 6 are Conclusao7, Conclusao8 and Conclusao9, in the order they are
            ' added.
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property Conclusao8Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Conclusao9Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property Transita7Column() As TableSchema.TableColumn
        Get
            ' Indexes 7 to 9 are Transita7, Transita8 and Transita9.
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property Transita8Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property Transita9Column() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property MediaColumn() As TableSchema.TableColumn
        Get
            ' Index 10, matching Media, the eleventh column added.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Indexes 11 to 16 cover the six audit columns in the order CreatedOn, CreatedBy,
            ' ModifiedOn, ModifiedBy, DeletedOn, DeletedBy.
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

    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' Index 16 is the last of the 17 columns added. Adding a column at the end would need
            ' a new index 17 here, while adding one earlier would shift this and other indexes.
            Return Schema.Columns(16)
        End Get
    End Property

#End Region

End Class
End Namespace
