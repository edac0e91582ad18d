' Maps one row of the dbo table MaternidadePaternidadeFaltas, reached through the SubSonic
' provider "SubSonicProviderVencimentosP", onto a SubSonic ActiveRecord object with typed
' properties. Every constructor first calls SetSQLProps, which builds the shared column schema and
' registers it with the provider. Only after that does a constructor set defaults, load a row or
' mark the object new, so the base class always has a schema to work against. Each nullable column
' is read through a plain property that replaces a database null with a fixed fallback, and is
' paired with a HasValue property that reports or clears the null. Insert and Update let a
' data-bound caller save a row from flat arguments. The Typed Columns properties and the Columns
' structure expose the schema columns by position and by name for building queries.
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations


Namespace LorroTix.DALVENC
    ''' <summary>
    ''' Table: MaternidadePaternidadeFaltas
    ''' Primary Key: ID
    ''' </summary>
    <Serializable()> _
    Public Class MaternidadePaternidadeFalta
        Inherits ActiveRecord(Of MaternidadePaternidadeFalta)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Creates a blank record for inserting. The schema has to exist before SetDefaults can
        ''' fill columns, which is why SetSQLProps comes first. MarkNew comes last so the next Save
        ''' inserts a row instead of updating one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Creates a blank record whose starting values come from ForceDefaults when
        ''' useDatabaseDefaults is True. Unlike the parameterless constructor it never calls
        ''' SetDefaults, so with False no defaulting step runs at all before MarkNew.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Wraps the base SetDefaults so the parameterless, keyed and column-value constructors
        ''' share one defaulting step. That step always runs after the schema has been set.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary-key value, which is the ID column. The schema and
        ''' defaults are set first so LoadByKey has columns to fill. Unlike the blank constructors,
        ''' this one does not call MarkNew itself.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row whose named column equals the given value, for example New
        ''' MaternidadePaternidadeFalta(Columns.IDFalta, 42). Take the column name from the Columns
        ''' structure so its spelling matches the schema, such as "ID" rather than "Id".
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Runs at the start of every constructor and from Schema. It only forwards to
        ''' GetTableSchema, which skips the build once the schema is initialized, so calling it
        ''' repeatedly is cheap.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema Accessor"

        ''' <summary>
        ''' Builds the schema on first use when BaseSchema is still Nothing. Because of this, shared
        ''' callers such as CreateQuery and the typed column properties work before any instance has
        ''' been constructed.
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
        ''' Describes the table column by column and publishes it through BaseSchema and the
        ''' provider. The IsSchemaInitialized guard keeps later calls from building a second schema
        ''' or registering it again.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("MaternidadePaternidadeFaltas", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                ' The order in which columns are added below fixes their index in schema.Columns,
                ' and the Typed Columns properties read them by that position: Funcionario is 0,
                ' ID is 8 and DeletedBy is 14. Inserting or reordering a column here shifts every
                ' later index and makes those properties return the wrong column.
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' Funcionario, like the other integer and date columns, has MaxLength 0. Only the
                ' three string columns further down carry a real length.
                colvarFuncionario.ColumnName = "Funcionario"
                colvarFuncionario.DataType = DbType.Int32
                colvarFuncionario.MaxLength = 0
                colvarFuncionario.AutoIncrement = False
                ' IsNullable True on this column is what lets FuncionarioHasValue store and report
                ' a database null.
                colvarFuncionario.IsNullable = True
                colvarFuncionario.IsPrimaryKey = False
                colvarFuncionario.IsForeignKey = False
                colvarFuncionario.IsReadOnly = False

                schema.Columns.Add(colvarFuncionario)

                Dim colvarIDVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarIDVencimento.ColumnName = "IDVencimento"
                colvarIDVencimento.DataType = DbType.Int32
                colvarIDVencimento.MaxLength = 0
                colvarIDVencimento.AutoIncrement = False
                colvarIDVencimento.IsNullable = True
                colvarIDVencimento.IsPrimaryKey = False
                colvarIDVencimento.IsForeignKey = False
                colvarIDVencimento.IsReadOnly = False

                schema.Columns.Add(colvarIDVencimento)

                Dim colvarIDFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarIDFalta.ColumnName = "IDFalta"
                colvarIDFalta.DataType = DbType.Int32
                colvarIDFalta.MaxLength = 0
                colvarIDFalta.AutoIncrement = False
                colvarIDFalta.IsNullable = True
                colvarIDFalta.IsPrimaryKey = False
                colvarIDFalta.IsForeignKey = False
                colvarIDFalta.IsReadOnly = False

                schema.Columns.Add(colvarIDFalta)

                Dim colvarDataFalta As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDataFalta.ColumnName = "DataFalta"
                ' DataFalta is a nullable DateTime. A null in it reads back as 1 January 1900
                ' through the DataFalta property.
                colvarDataFalta.DataType = DbType.DateTime
                colvarDataFalta.MaxLength = 0
                colvarDataFalta.AutoIncrement = False
                colvarDataFalta.IsNullable = True
                colvarDataFalta.IsPrimaryKey = False
                colvarDataFalta.IsForeignKey = False
                colvarDataFalta.IsReadOnly = False

                schema.Columns.Add(colvarDataFalta)

                Dim colvarAnoVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoVencimento.ColumnName = "AnoVencimento"
                colvarAnoVencimento.DataType = DbType.Int32
                colvarAnoVencimento.MaxLength = 0
                colvarAnoVencimento.AutoIncrement = False
                colvarAnoVencimento.IsNullable = True
                colvarAnoVencimento.IsPrimaryKey = False
                colvarAnoVencimento.IsForeignKey = False
                colvarAnoVencimento.IsReadOnly = False

                schema.Columns.Add(colvarAnoVencimento)

                Dim colvarMesVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarMesVencimento.ColumnName = "MesVencimento"
                colvarMesVencimento.DataType = DbType.Int32
                colvarMesVencimento.MaxLength = 0
                colvarMesVencimento.AutoIncrement = False
                colvarMesVencimento.IsNullable = True
                colvarMesVencimento.IsPrimaryKey = False
                colvarMesVencimento.IsForeignKey = False
                colvarMesVencimento.IsReadOnly = False

                schema.Columns.Add(colvarMesVencimento)

                Dim colvarContada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarContada.ColumnName = "Contada"
                ' Contada is the only Boolean column. A null in it reads back as False through the
                ' Contada property.
                colvarContada.DataType = DbType.Boolean
                colvarContada.MaxLength = 0
                colvarContada.AutoIncrement = False
                colvarContada.IsNullable = True
                colvarContada.IsPrimaryKey = False
                colvarContada.IsForeignKey = False
                colvarContada.IsReadOnly = False

                schema.Columns.Add(colvarContada)

                Dim colvarAnoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarAnoCivil.ColumnName = "AnoCivil"
                colvarAnoCivil.DataType = DbType.Int32
                colvarAnoCivil.MaxLength = 0
                colvarAnoCivil.AutoIncrement = False
                colvarAnoCivil.IsNullable = True
                colvarAnoCivil.IsPrimaryKey = False
                colvarAnoCivil.IsForeignKey = False
                colvarAnoCivil.IsReadOnly = False

                schema.Columns.Add(colvarAnoCivil)

                Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarId.ColumnName = "ID"
                colvarId.DataType = DbType.Int32
                colvarId.MaxLength = 0
                ' ID is the only column that is auto-increment, non-nullable and primary key. The
                ' database supplies its value on insert, and the keyed constructor looks rows up
                ' by it.
                colvarId.AutoIncrement = True
                colvarId.IsNullable = False
                colvarId.IsPrimaryKey = True
                colvarId.IsForeignKey = False
                colvarId.IsReadOnly = False

                schema.Columns.Add(colvarId)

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
                ' CreatedBy, ModifiedBy and DeletedBy are the only string columns. Each is a
                ' non-Unicode AnsiString limited to 100 characters, so longer names will not fit
                ' the column.
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 100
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
                colvarModifiedBy.MaxLength = 100
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False

                schema.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False

                schema.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 100
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False

                schema.Columns.Add(colvarDeletedBy)

                ' Schema checks BaseSchema for Nothing, so once this assignment runs it stops
                ' calling SetSQLProps.
                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("MaternidadePaternidadeFaltas", schema)
            End If
        End Sub

#End Region

#Region "Query Accessor"

        ''' <summary>
        ''' Returns a SubSonic Query bound to this table. Going through Schema makes sure the schema
        ''' is built first, so a query can be created without any instance existing.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Properties"


        ''' <summary>
        ''' Reads Funcionario and returns 0 when the column is null, so a stored 0 and a null look
        ''' the same here; FuncionarioHasValue tells them apart. The setter always stores a non-null
        ''' value.
        ''' </summary>
        <XmlAttribute("Funcionario")> _
        Public Property Funcionario() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Funcionario)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Funcionario, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports whether Funcionario holds a non-null value. XmlIgnore keeps this flag out of XML
        ''' serialization, so only the Funcionario attribute is written.
        ''' </summary>
        <XmlIgnore()> _
        Public Property FuncionarioHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Funcionario).HasValue
            End Get
            Set(value As Boolean)
                ' Setting False writes a null. Setting True writes 0 only when the column is
                ' currently null and leaves an existing value alone, so 17 stays 17.
                Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Funcionario)
                If Not value Then
                    SetColumnValue(Columns.Funcionario, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.Funcionario, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as Funcionario: a null IDVencimento reads as 0, and the setter always
        ''' stores a non-null integer.
        ''' </summary>
        <XmlAttribute("IDVencimento")> _
        Public Property IDVencimento() As Integer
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

        <XmlIgnore()> _
        Public Property IDVencimentoHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento).HasValue
            End Get
            Set(value As Boolean)
                ' False clears IDVencimento to null, and True fills in 0 only if it was null.
                Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
                If Not value Then
                    SetColumnValue(Columns.IDVencimento, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.IDVencimento, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null IDFalta reads as 0. Use IDFaltaHasValue to tell it apart from a real 0.
        ''' </summary>
        <XmlAttribute("IDFalta")> _
        Public Property IDFalta() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFalta)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.IDFalta, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property IDFaltaHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.IDFalta).HasValue
            End Get
            Set(value As Boolean)
                ' False clears IDFalta to null, and True fills in 0 only when no value is stored.
                Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDFalta)
                If Not value Then
                    SetColumnValue(Columns.IDFalta, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.IDFalta, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null DataFalta reads as New Date(1900, 1, 1). Callers comparing dates get that fixed
        ''' value, not an error, unless they check DataFaltaHasValue first.
        ''' </summary>
        <XmlAttribute("DataFalta")> _
        Public Property DataFalta() As Date
            Get
                Dim result As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DataFalta)
                If Not result.HasValue Then
                    Return New Date(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Date)
                SetColumnValue(Columns.DataFalta, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DataFaltaHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Date))(Columns.DataFalta).HasValue
            End Get
            Set(value As Boolean)
                ' Setting True on a null DataFalta stores 1 January 1900 as a real value. From
                ' then on DataFaltaHasValue reports True even though the date equals the null
                ' fallback.
                Dim current As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DataFalta)
                If Not value Then
                    SetColumnValue(Columns.DataFalta, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.DataFalta, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null AnoVencimento reads as 0. No range check is made, so any integer assigned is
        ''' stored as given.
        ''' </summary>
        <XmlAttribute("AnoVencimento")> _
        Public Property AnoVencimento() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoVencimento)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.AnoVencimento, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AnoVencimentoHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.AnoVencimento).HasValue
            End Get
            Set(value As Boolean)
                ' False clears AnoVencimento to null, and True stores 0 only when it is currently
                ' null.
                Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoVencimento)
                If Not value Then
                    SetColumnValue(Columns.AnoVencimento, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.AnoVencimento, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null MesVencimento reads as 0. No range check limits it to 1 through 12, so any
        ''' integer assigned is stored as given.
        ''' </summary>
        <XmlAttribute("MesVencimento")> _
        Public Property MesVencimento() As Integer
            Get
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.MesVencimento)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.MesVencimento, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property MesVencimentoHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.MesVencimento).HasValue
            End Get
            Set(value As Boolean)
                ' False clears MesVencimento to null, and True stores 0 only when it is currently
                ' null.
                Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.MesVencimento)
                If Not value Then
                    SetColumnValue(Columns.MesVencimento, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.MesVencimento, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null Contada reads as False, which cannot be told apart from a stored False without
        ''' ContadaHasValue.
        ''' </summary>
        <XmlAttribute("Contada")> _
        Public Property Contada() As Boolean
            Get
                Dim result As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Contada)
                If Not result.HasValue Then
                    Return False
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Contada, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ContadaHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Boolean))(Columns.Contada).HasValue
            End Get
            Set(value As Boolean)
                ' Setting True on a null Contada stores False, not True. It only makes the column
                ' non-null and does not set the flag itself.
                Dim current As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Contada)
                If Not value Then
                    SetColumnValue(Columns.Contada, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.Contada, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null AnoCivil reads as 0, and the setter stores any integer without a range check.
        ''' </summary>
        <XmlAttribute("AnoCivil")> _
        Public Property AnoCivil() As Integer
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

        <XmlIgnore()> _
        Public Property AnoCivilHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil).HasValue
            End Get
            Set(value As Boolean)
                ' False clears AnoCivil to null, and True stores 0 only when no value is present.
                Dim current As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoCivil)
                If Not value Then
                    SetColumnValue(Columns.AnoCivil, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.AnoCivil, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads the key directly as Integer with no null fallback and no HasValue pair, because ID
        ''' is the one non-nullable column. Set it only when writing to an existing row, as Update
        ''' does.
        ''' </summary>
        <XmlAttribute("Id")> _
        Public Property Id() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Id)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Id, value)
            End Set
        End Property


        ''' <summary>
        ''' A null CreatedOn reads as 1 January 1900, the same fallback used by the other date
        ''' columns.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As Date
            Get
                Dim result As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
                If Not result.HasValue Then
                    Return New Date(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).HasValue
            End Get
            Set(value As Boolean)
                ' False clears CreatedOn to null. True stores 1 January 1900 only when the column
                ' is currently null.
                Dim current As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Returns the stored string with no fallback and has no HasValue pair. The schema caps the
        ''' column at 100 characters.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' A null ModifiedOn reads as 1 January 1900. Check ModifiedOnHasValue to know whether a
        ''' modification date was actually stored.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As Date
            Get
                Dim result As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
                If Not result.HasValue Then
                    Return New Date(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).HasValue
            End Get
            Set(value As Boolean)
                ' False clears ModifiedOn to null. True stores 1 January 1900 only when the column
                ' is currently null.
                Dim current As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' ModifiedBy is passed through unchanged, like CreatedBy, within the 100-character column
        ''' limit.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' A null DeletedOn reads as 1 January 1900. Use DeletedOnHasValue instead of comparing
        ''' against that date to test whether the column is set.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As Date
            Get
                Dim result As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
                If Not result.HasValue Then
                    Return New Date(1900, 1, 1)
                Else
                    Return result.Value
                End If
            End Get
            Set(value As Date)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DeletedOnHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn).HasValue
            End Get
            Set(value As Boolean)
                ' False clears DeletedOn to null. True stores 1 January 1900 only when the column
                ' is currently null.
                Dim current As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DeletedOn)
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And Not current.HasValue Then
                    SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' DeletedBy is passed through unchanged, limited to 100 characters by the schema.
        ''' </summary>
        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy() As String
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
        ''' Builds a new record, assigns every column except ID from the arguments, and saves it,
        ''' letting the database supply ID. Numbers, dates and the Boolean arrive as non-nullable
        ''' values and go through the plain setters, so they are always stored non-null; for
        ''' example, DataFalta becomes 1 January 1900 rather than null if that date is passed. To
        ''' store a null, use an instance and its HasValue properties instead.
        ''' </summary>
        Public Shared Sub Insert(varFuncionario As Integer, varIDVencimento As Integer, varIDFalta As Integer, varDataFalta As Date, varAnoVencimento As Integer, varMesVencimento As Integer, varContada As Boolean, varAnoCivil As Integer, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varDeletedOn As Date, varDeletedBy As String)
            Dim item As MaternidadePaternidadeFalta = New MaternidadePaternidadeFalta()

            item.Funcionario = varFuncionario
            item.IDVencimento = varIDVencimento
            item.IDFalta = varIDFalta
            item.DataFalta = varDataFalta
            item.AnoVencimento = varAnoVencimento
            item.MesVencimento = varMesVencimento
            item.Contada = varContada
            item.AnoCivil = varAnoCivil
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy

            ' The user name handed to Save comes from the web request's user when an HttpContext
            ' exists. Otherwise it comes from the current thread's principal, as in a desktop or
            ' service process.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Writes to an existing row without reading it first. It builds a fresh object, assigns
        ''' every column including Id from the arguments, and saves. Since nothing is loaded, each
        ''' column takes the argument's value, so a caller must pass the current values of any
        ''' columns it does not mean to change. Values such as 0 or 1 January 1900 are stored as
        ''' given.
        ''' </summary>
        Public Shared Sub Update(varFuncionario As Integer, varIDVencimento As Integer, varIDFalta As Integer, varDataFalta As Date, varAnoVencimento As Integer, varMesVencimento As Integer, varContada As Boolean, varAnoCivil As Integer, varId As Integer, varCreatedOn As Date, varCreatedBy As String, varModifiedOn As Date, varModifiedBy As String, varDeletedOn As Date, varDeletedBy As String)
            Dim item As MaternidadePaternidadeFalta = New MaternidadePaternidadeFalta()

            item.Funcionario = varFuncionario
            item.IDVencimento = varIDVencimento
            item.IDFalta = varIDFalta
            item.DataFalta = varDataFalta
            item.AnoVencimento = varAnoVencimento
            item.MesVencimento = varMesVencimento
            item.Contada = varContada
            item.AnoCivil = varAnoCivil
            item.Id = varId
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy
            ' The parameterless constructor called MarkNew, so without resetting IsNew here Save
            ' would insert a new row instead of updating the row whose ID was just assigned.
            item.IsNew = False

            ' As in Insert, the saving user's name comes from the web request when there is one,
            ' otherwise from the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Each typed column property returns Schema.Columns by fixed index, tied to the order of
        ''' the Add calls in GetTableSchema. Going through Schema builds the schema first if needed.
        ''' </summary>
        Public Shared ReadOnly Property FuncionarioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property IDFaltaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property DataFaltaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property AnoVencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property MesVencimentoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ContadaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        ''' <summary>
        ''' IdColumn is index 8, not 0, because ID is added after the eight data columns. Any code
        ''' assuming the key comes first would pick Funcionario instead.
        ''' </summary>
        Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 9 onward are the audit columns, in the order CreatedOn, CreatedBy,
                ' ModifiedOn, ModifiedBy, DeletedOn and DeletedBy.
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

#End Region

#Region "Columns Struct"

        ''' <summary>
        ''' Holds the database column names as shared strings. These are used with GetColumnValue
        ''' and SetColumnValue and with the column-name constructor, so they must match the
        ''' ColumnName values set in GetTableSchema exactly.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer

            Public Shared Funcionario As String = "Funcionario"
            Public Shared IDVencimento As String = "IDVencimento"
            Public Shared IDFalta As String = "IDFalta"
            Public Shared DataFalta As String = "DataFalta"
            Public Shared AnoVencimento As String = "AnoVencimento"
            Public Shared MesVencimento As String = "MesVencimento"
            Public Shared Contada As String = "Contada"
            Public Shared AnoCivil As String = "AnoCivil"
            ''' <summary>
            ''' The property is Id, but the stored name is "ID" to match the schema's ColumnName for
            ''' the key column.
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
End Namespace
