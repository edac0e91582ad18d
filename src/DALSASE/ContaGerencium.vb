' Maps one row of the dbo.C_ContaGerencia table to an object through SubSonic's ActiveRecord base
' class. A shared schema built in GetTableSchema lists nineteen columns in a fixed order. The
' constructors, CreateQuery and the indexed column accessors all reach that schema through Schema
' or SetSQLProps, which build it on first use and register it with the provider. Instance
' properties read and write values by the names held in the Columns structure, and replace stored
' nulls with fixed defaults when read. The shared Insert and Update helpers fill a fresh instance
' from their arguments and save it under the current user's name.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALSASE
    ''' <summary>
    ''' Active record for one row of dbo.C_ContaGerencia on the "SubSonicProviderGallerex" provider.
    ''' The nullable value columns are exposed as plain values, each with a HasValue companion that
    ''' is the only way to tell a stored null from a stored default.
    ''' </summary>
    <Serializable()>
    Public Class ContaGerencium
        Inherits ActiveRecord(Of ContaGerencium)

#Region " Constructors "

        ''' <summary>
        ''' Builds a blank record ready for insertion. SetSQLProps runs first in every constructor,
        ''' so the shared schema exists before defaults are applied or a row is loaded. MarkNew
        ''' flags the record as new, and Update later reverses that flag with IsNew = False.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls SetDefaults. When
        ''' useDatabaseDefaults is True it calls ForceDefaults instead. When it is False no defaults
        ''' step runs at all, and only SetSQLProps and MarkNew happen.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then ForceDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Called by the parameterless, key and column-value constructors. The Boolean constructor
        ''' bypasses it and chooses between ForceDefaults and nothing.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key. Defaults are applied before LoadByKey, so the
        ''' loaded values are written over the defaults and not the other way round. MarkNew is not
        ''' called on this path.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads a row by any single column. columnName must match a ColumnName in the schema, so
        ''' passing one of the Columns strings, such as Columns.NumeroActa, keeps it consistent with
        ''' GetTableSchema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region
#Region " Schema and Query Accessor  "
        ''' <summary>
        ''' Every constructor calls this first. It only forwards to GetTableSchema, whose guard
        ''' skips the build once IsSchemaInitialized is true.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Lazy accessor for the table description. When BaseSchema is still Nothing it builds the
        ''' schema, so shared members such as CreateQuery and the indexed column properties work
        ''' before any instance has been constructed.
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
        ''' Describes the table one column at a time. The order of these blocks fixes the positions
        ''' that the indexed accessors at the end of the class rely on. The finished table is then
        ''' published both to BaseSchema and to the named provider.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then

                'Schema declaration
                Dim schemaTable As New TableSchema.Table("C_ContaGerencia", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                ' The collection starts empty, and each block below appends one column. Insertion
                ' order therefore decides each column's index, from 0 for the key up to 18 for
                ' GerenciaAnteriorDeposito.
                schemaTable.Columns = New TableSchema.TableColumnCollection

                schemaTable.SchemaName = "dbo"

                ' Index 0 is the integer identity key. AutoIncrement is True, which is why Insert
                ' never assigns Pk_ContaGerencia and leaves the value for the database to
                ' generate.
                Dim colvarPkContaGerencia As New TableSchema.TableColumn(schemaTable)
                colvarPkContaGerencia.ColumnName = "PK_ContaGerencia"
                colvarPkContaGerencia.DataType = DbType.Int32
                colvarPkContaGerencia.MaxLength = 0
                colvarPkContaGerencia.AutoIncrement = True
                colvarPkContaGerencia.IsNullable = False
                colvarPkContaGerencia.IsPrimaryKey = True
                colvarPkContaGerencia.IsForeignKey = False
                colvarPkContaGerencia.IsReadOnly = False
                schemaTable.Columns.Add(colvarPkContaGerencia)

                ' Index 1. AnsiString means non-Unicode text, and MaxLength records a width of
                ' 500. The column is nullable, and the matching string property can hold Nothing
                ' directly, so it needs no HasValue companion.
                Dim colvarDescricao As New TableSchema.TableColumn(schemaTable)
                colvarDescricao.ColumnName = "Descricao"
                colvarDescricao.DataType = DbType.AnsiString
                colvarDescricao.MaxLength = 500
                colvarDescricao.AutoIncrement = False
                colvarDescricao.IsNullable = True
                colvarDescricao.IsPrimaryKey = False
                colvarDescricao.IsForeignKey = False
                colvarDescricao.IsReadOnly = False
                schemaTable.Columns.Add(colvarDescricao)

                ' Indexes 2 to 4 are the three nullable dates DataInicio, DataFim and
                ' DataAprovacao. MaxLength 0 is used for every fixed-size type in this schema.
                Dim colvarDataInicio As New TableSchema.TableColumn(schemaTable)
                colvarDataInicio.ColumnName = "DataInicio"
                colvarDataInicio.DataType = DbType.DateTime
                colvarDataInicio.MaxLength = 0
                colvarDataInicio.AutoIncrement = False
                colvarDataInicio.IsNullable = True
                colvarDataInicio.IsPrimaryKey = False
                colvarDataInicio.IsForeignKey = False
                colvarDataInicio.IsReadOnly = False
                schemaTable.Columns.Add(colvarDataInicio)

                Dim colvarDataFim As New TableSchema.TableColumn(schemaTable)
                colvarDataFim.ColumnName = "DataFim"
                colvarDataFim.DataType = DbType.DateTime
                colvarDataFim.MaxLength = 0
                colvarDataFim.AutoIncrement = False
                colvarDataFim.IsNullable = True
                colvarDataFim.IsPrimaryKey = False
                colvarDataFim.IsForeignKey = False
                colvarDataFim.IsReadOnly = False
                schemaTable.Columns.Add(colvarDataFim)

                Dim colvarDataAprovacao As New TableSchema.TableColumn(schemaTable)
                colvarDataAprovacao.ColumnName = "DataAprovacao"
                colvarDataAprovacao.DataType = DbType.DateTime
                colvarDataAprovacao.MaxLength = 0
                colvarDataAprovacao.AutoIncrement = False
                colvarDataAprovacao.IsNullable = True
                colvarDataAprovacao.IsPrimaryKey = False
                colvarDataAprovacao.IsForeignKey = False
                colvarDataAprovacao.IsReadOnly = False
                schemaTable.Columns.Add(colvarDataAprovacao)

                ' Index 5 is a nullable Boolean, so Activa can be stored as True, False or null
                ' even though the plain property can show only two of those states.
                Dim colvarActiva As New TableSchema.TableColumn(schemaTable)
                colvarActiva.ColumnName = "Activa"
                colvarActiva.DataType = DbType.Boolean
                colvarActiva.MaxLength = 0
                colvarActiva.AutoIncrement = False
                colvarActiva.IsNullable = True
                colvarActiva.IsPrimaryKey = False
                colvarActiva.IsForeignKey = False
                colvarActiva.IsReadOnly = False
                schemaTable.Columns.Add(colvarActiva)

                ' Indexes 6 to 9 are the pairs CreatedOn/CreatedBy and ModifiedOn/ModifiedBy. None
                ' is marked read-only, and Insert and Update assign all four from their arguments
                ' like any other column.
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
                colvarCreatedBy.MaxLength = 50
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
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedBy)

                ' Indexes 10 to 12 hold amounts as DbType.Double, a binary floating-point type.
                ' Decimal fractions such as 0.1 are therefore stored approximately, not exactly.
                Dim colvarValorJuros As New TableSchema.TableColumn(schemaTable)
                colvarValorJuros.ColumnName = "ValorJuros"
                colvarValorJuros.DataType = DbType.Double
                colvarValorJuros.MaxLength = 0
                colvarValorJuros.AutoIncrement = False
                colvarValorJuros.IsNullable = True
                colvarValorJuros.IsPrimaryKey = False
                colvarValorJuros.IsForeignKey = False
                colvarValorJuros.IsReadOnly = False
                schemaTable.Columns.Add(colvarValorJuros)

                Dim colvarValorDepositos As New TableSchema.TableColumn(schemaTable)
                colvarValorDepositos.ColumnName = "ValorDepositos"
                colvarValorDepositos.DataType = DbType.Double
                colvarValorDepositos.MaxLength = 0
                colvarValorDepositos.AutoIncrement = False
                colvarValorDepositos.IsNullable = True
                colvarValorDepositos.IsPrimaryKey = False
                colvarValorDepositos.IsForeignKey = False
                colvarValorDepositos.IsReadOnly = False
                schemaTable.Columns.Add(colvarValorDepositos)

                Dim colvarValorCheques As New TableSchema.TableColumn(schemaTable)
                colvarValorCheques.ColumnName = "ValorCheques"
                colvarValorCheques.DataType = DbType.Double
                colvarValorCheques.MaxLength = 0
                colvarValorCheques.AutoIncrement = False
                colvarValorCheques.IsNullable = True
                colvarValorCheques.IsPrimaryKey = False
                colvarValorCheques.IsForeignKey = False
                colvarValorCheques.IsReadOnly = False
                schemaTable.Columns.Add(colvarValorCheques)

                ' Index 13 is a nullable integer. NumeroActaColumn at the end of the class reads
                ' position 13, so this block must stay fourteenth for that accessor to return it.
                Dim colvarNumeroActa As New TableSchema.TableColumn(schemaTable)
                colvarNumeroActa.ColumnName = "NumeroActa"
                colvarNumeroActa.DataType = DbType.Int32
                colvarNumeroActa.MaxLength = 0
                colvarNumeroActa.AutoIncrement = False
                colvarNumeroActa.IsNullable = True
                colvarNumeroActa.IsPrimaryKey = False
                colvarNumeroActa.IsForeignKey = False
                colvarNumeroActa.IsReadOnly = False
                schemaTable.Columns.Add(colvarNumeroActa)

                ' Index 14 is the widest text column, declared with a MaxLength of 5000.
                Dim colvarDescActa As New TableSchema.TableColumn(schemaTable)
                colvarDescActa.ColumnName = "DescActa"
                colvarDescActa.DataType = DbType.AnsiString
                colvarDescActa.MaxLength = 5000
                colvarDescActa.AutoIncrement = False
                colvarDescActa.IsNullable = True
                colvarDescActa.IsPrimaryKey = False
                colvarDescActa.IsForeignKey = False
                colvarDescActa.IsReadOnly = False
                schemaTable.Columns.Add(colvarDescActa)

                ' Indexes 15 to 18 are four more nullable Double amounts: two Seguinte and two
                ' Anterior, each split into Cofre and Deposito.
                Dim colvarGerenciaSeguinteCofre As New TableSchema.TableColumn(schemaTable)
                colvarGerenciaSeguinteCofre.ColumnName = "GerenciaSeguinteCofre"
                colvarGerenciaSeguinteCofre.DataType = DbType.Double
                colvarGerenciaSeguinteCofre.MaxLength = 0
                colvarGerenciaSeguinteCofre.AutoIncrement = False
                colvarGerenciaSeguinteCofre.IsNullable = True
                colvarGerenciaSeguinteCofre.IsPrimaryKey = False
                colvarGerenciaSeguinteCofre.IsForeignKey = False
                colvarGerenciaSeguinteCofre.IsReadOnly = False
                schemaTable.Columns.Add(colvarGerenciaSeguinteCofre)

                Dim colvarGerenciaSeguinteDeposito As New TableSchema.TableColumn(schemaTable)
                colvarGerenciaSeguinteDeposito.ColumnName = "GerenciaSeguinteDeposito"
                colvarGerenciaSeguinteDeposito.DataType = DbType.Double
                colvarGerenciaSeguinteDeposito.MaxLength = 0
                colvarGerenciaSeguinteDeposito.AutoIncrement = False
                colvarGerenciaSeguinteDeposito.IsNullable = True
                colvarGerenciaSeguinteDeposito.IsPrimaryKey = False
                colvarGerenciaSeguinteDeposito.IsForeignKey = False
                colvarGerenciaSeguinteDeposito.IsReadOnly = False
                schemaTable.Columns.Add(colvarGerenciaSeguinteDeposito)

                Dim colvarGerenciaAnteriorCofre As New TableSchema.TableColumn(schemaTable)
                colvarGerenciaAnteriorCofre.ColumnName = "GerenciaAnteriorCofre"
                colvarGerenciaAnteriorCofre.DataType = DbType.Double
                colvarGerenciaAnteriorCofre.MaxLength = 0
                colvarGerenciaAnteriorCofre.AutoIncrement = False
                colvarGerenciaAnteriorCofre.IsNullable = True
                colvarGerenciaAnteriorCofre.IsPrimaryKey = False
                colvarGerenciaAnteriorCofre.IsForeignKey = False
                colvarGerenciaAnteriorCofre.IsReadOnly = False
                schemaTable.Columns.Add(colvarGerenciaAnteriorCofre)

                Dim colvarGerenciaAnteriorDeposito As New TableSchema.TableColumn(schemaTable)
                colvarGerenciaAnteriorDeposito.ColumnName = "GerenciaAnteriorDeposito"
                colvarGerenciaAnteriorDeposito.DataType = DbType.Double
                colvarGerenciaAnteriorDeposito.MaxLength = 0
                colvarGerenciaAnteriorDeposito.AutoIncrement = False
                colvarGerenciaAnteriorDeposito.IsNullable = True
                colvarGerenciaAnteriorDeposito.IsPrimaryKey = False
                colvarGerenciaAnteriorDeposito.IsForeignKey = False
                colvarGerenciaAnteriorDeposito.IsReadOnly = False
                schemaTable.Columns.Add(colvarGerenciaAnteriorDeposito)

                ' Assigned only after all nineteen columns have been added, so code that reads
                ' BaseSchema from here on gets the complete column list.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("C_ContaGerencia", schemaTable)
            End If
        End Sub

#End Region
#Region " Query Accessor "
        ''' <summary>
        ''' Starts a query against this table. It goes through the Schema property, so the schema is
        ''' built on demand and this can be called before any instance exists.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region
#Region " Props "

        ''' <summary>
        ''' Key property. The XML attribute is spelled Pk_ContaGerencia, but the database name comes
        ''' from Columns.Pk_ContaGerencia, which is "PK_ContaGerencia". Update sets this value to
        ''' choose which row is written.
        ''' </summary>
        <XmlAttribute("Pk_ContaGerencia")>
        Public Property Pk_ContaGerencia As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_ContaGerencia)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_ContaGerencia, value)
            End Set
        End Property

        ''' <summary>
        ''' Returns the stored text or Nothing. Unlike the value columns below, no default is
        ''' substituted for a null.
        ''' </summary>
        <XmlAttribute("Descricao")>
        Public Property Descricao As String
            Get
                Return GetColumnValue(Of String)(Columns.Descricao)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Descricao, value)
            End Set
        End Property

        ''' <summary>
        ''' Reads the column as Nullable(Of DateTime) and checks HasValue before unwrapping it, so a
        ''' null never raises. A null column reads as 1900-01-01 00:00:00, exactly like a row that
        ''' really stores that date.
        ''' </summary>
        <XmlAttribute("DataInicio")>
        Public Property DataInicio As DateTime
            Get
                Dim propValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataInicio)
                Return If(propValue.HasValue, propValue.Value, New DateTime(1900, 1, 1, 0, 0, 0))
            End Get
            Set(value As DateTime)
                ' Assigning here always stores a non-null date. This setter can never clear the
                ' column; only DataInicioHasValue = False can.
                SetColumnValue(Columns.DataInicio, value)
            End Set
        End Property

        ''' <summary>
        ''' The getter tests the raw nullable value for Nothing. The setter has three outcomes.
        ''' False writes null even if a date was present. True on a null column stores 1900-01-01.
        ''' True on a column that already has a date changes nothing. XmlIgnore keeps this property
        ''' out of serialized XML, which carries only the plain date.
        ''' </summary>
        <XmlIgnore()>
        Public Property DataInicioHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.DataInicio) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                ' The current value is read before any write, so the True branch can tell whether
                ' the column is null and needs the default filled in.
                Dim oriValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataInicio)

                ' Is it an attempt to set to false on a nullable type?
                If value = False Then
                    SetColumnValue(Columns.DataInicio, Nothing)
                ElseIf value = True And (Not oriValue.HasValue) Then
                    ' Are we setting to true and the source is null? Force set it.
                    SetColumnValue(Columns.DataInicio, New DateTime(1900, 1, 1, 0, 0, 0))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Follows the same null-to-1900 rule as DataInicio. Comparing DataFim with DataInicio on a
        ''' row where both are null gives two equal dates rather than an error, so check both
        ''' HasValue flags before treating the comparison as meaningful.
        ''' </summary>
        <XmlAttribute("DataFim")>
        Public Property DataFim As DateTime
            Get
                Dim propValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFim)
                Return If(propValue.HasValue, propValue.Value, New DateTime(1900, 1, 1, 0, 0, 0))
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.DataFim, value)
            End Set
        End Property

        ''' <summary>
        ''' Worked example: on a row where DataFim is null, DataFimHasValue reads False. Setting it
        ''' to True stores 1900-01-01, and DataFim then reads that date. Setting it to False
        ''' afterwards writes null back.
        ''' </summary>
        <XmlIgnore()>
        Public Property DataFimHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFim) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim oriValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataFim)

                ' Is it an attempt to set to false on a nullable type?
                If value = False Then
                    SetColumnValue(Columns.DataFim, Nothing)
                ElseIf value = True And (Not oriValue.HasValue) Then
                    ' Are we setting to true and the source is null? Force set it.
                    SetColumnValue(Columns.DataFim, New DateTime(1900, 1, 1, 0, 0, 0))
                End If
            End Set
        End Property

        ''' <summary>
        ''' An unset approval date comes back as midnight on 1 January 1900, never as an exception.
        ''' The setter stores whatever date it is given, including that same 1900 value.
        ''' </summary>
        <XmlAttribute("DataAprovacao")>
        Public Property DataAprovacao As DateTime
            Get
                Dim propValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataAprovacao)
                Return If(propValue.HasValue, propValue.Value, New DateTime(1900, 1, 1, 0, 0, 0))
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.DataAprovacao, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting False on an approved row erases its approval date outright. This class keeps no
        ''' copy of the previous value.
        ''' </summary>
        <XmlIgnore()>
        Public Property DataAprovacaoHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.DataAprovacao) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim oriValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataAprovacao)

                ' Is it an attempt to set to false on a nullable type?
                If value = False Then
                    SetColumnValue(Columns.DataAprovacao, Nothing)
                ElseIf value = True And (Not oriValue.HasValue) Then
                    ' Are we setting to true and the source is null? Force set it.
                    SetColumnValue(Columns.DataAprovacao, New DateTime(1900, 1, 1, 0, 0, 0))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads as False, so an inactive row and a row with no recorded state look identical
        ''' through this property. For example, a null Activa makes Activa return False while
        ''' ActivaHasValue also returns False.
        ''' </summary>
        <XmlAttribute("Activa")>
        Public Property Activa As Boolean
            Get
                Dim propValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Activa)
                Return If(propValue.HasValue, propValue.Value, False)
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Activa, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a null column stores False, not True. After ActivaHasValue = True, a
        ''' previously null row still reads Activa as False. Assign Activa itself to mark the row
        ''' active.
        ''' </summary>
        <XmlIgnore()>
        Public Property ActivaHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Boolean))(Columns.Activa) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim oriValue As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.Activa)

                ' Is it an attempt to set to false on a nullable type?
                If value = False Then
                    SetColumnValue(Columns.Activa, Nothing)
                ElseIf value = True And (Not oriValue.HasValue) Then
                    ' Are we setting to true and the source is null? Force set it.
                    SetColumnValue(Columns.Activa, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A record made with New() and never loaded holds whatever SetDefaults left in this
        ''' column. If that is null, CreatedOn reads 1900-01-01 until it is assigned.
        ''' </summary>
        <XmlAttribute("CreatedOn")>
        Public Property CreatedOn As DateTime
            Get
                Dim propValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                Return If(propValue.HasValue, propValue.Value, New DateTime(1900, 1, 1, 0, 0, 0))
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Lets callers spot a row with no creation time, which CreatedOn alone would report as
        ''' 1900-01-01. Setting False writes null into the record.
        ''' </summary>
        <XmlIgnore()>
        Public Property CreatedOnHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim oriValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)

                ' Is it an attempt to set to false on a nullable type?
                If value = False Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value = True And (Not oriValue.HasValue) Then
                    ' Are we setting to true and the source is null? Force set it.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1, 0, 0, 0))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Text column with a width of 50 in the schema. The getter returns Nothing for a null
        ''' column, with no substitution.
        ''' </summary>
        <XmlAttribute("CreatedBy")>
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Checks HasValue before unwrapping, so a null column never raises. The fallback is the
        ''' same midnight on 1 January 1900 used by every date property here.
        ''' </summary>
        <XmlAttribute("ModifiedOn")>
        Public Property ModifiedOn As DateTime
            Get
                Dim propValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                Return If(propValue.HasValue, propValue.Value, New DateTime(1900, 1, 1, 0, 0, 0))
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True when a date is already present does nothing, so this property cannot reset
        ''' ModifiedOn to the default date. Only the False branch changes a populated column.
        ''' </summary>
        <XmlIgnore()>
        Public Property ModifiedOnHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim oriValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)

                ' Is it an attempt to set to false on a nullable type?
                If value = False Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value = True And (Not oriValue.HasValue) Then
                    ' Are we setting to true and the source is null? Force set it.
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1, 0, 0, 0))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Like CreatedBy, a 50-character text column read and written directly, with no default
        ''' for null.
        ''' </summary>
        <XmlAttribute("ModifiedBy")>
        Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Null reads as 0.0, so summing ValorJuros over several rows silently counts missing
        ''' values as zero. Check ValorJurosHasValue to leave those rows out.
        ''' </summary>
        <XmlAttribute("ValorJuros")>
        Public Property ValorJuros As Double
            Get
                Dim propValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorJuros)
                Return If(propValue.HasValue, propValue.Value, 0.0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorJuros, value)
            End Set
        End Property

        ''' <summary>
        ''' Worked example: on a null column, setting ValorJurosHasValue = True stores zero.
        ''' ValorJuros then reads 0.0 and ValorJurosHasValue reads True.
        ''' </summary>
        <XmlIgnore()>
        Public Property ValorJurosHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Double))(Columns.ValorJuros) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim oriValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorJuros)

                ' Is it an attempt to set to false on a nullable type?
                If value = False Then
                    SetColumnValue(Columns.ValorJuros, Nothing)
                ElseIf value = True And (Not oriValue.HasValue) Then
                    ' Are we setting to true and the source is null? Force set it.
                    SetColumnValue(Columns.ValorJuros, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Zero is both the null fallback and a valid stored amount. A 0.0 read here does not, on
        ''' its own, show whether deposits were recorded.
        ''' </summary>
        <XmlAttribute("ValorDepositos")>
        Public Property ValorDepositos As Double
            Get
                Dim propValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDepositos)
                Return If(propValue.HasValue, propValue.Value, 0.0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorDepositos, value)
            End Set
        End Property

        ''' <summary>
        ''' False clears the stored amount to null, after which ValorDepositos reads 0.0 again
        ''' through its fallback.
        ''' </summary>
        <XmlIgnore()>
        Public Property ValorDepositosHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Double))(Columns.ValorDepositos) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim oriValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorDepositos)

                ' Is it an attempt to set to false on a nullable type?
                If value = False Then
                    SetColumnValue(Columns.ValorDepositos, Nothing)
                ElseIf value = True And (Not oriValue.HasValue) Then
                    ' Are we setting to true and the source is null? Force set it.
                    SetColumnValue(Columns.ValorDepositos, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as the other amounts: HasValue is checked before Value, with 0.0 returned
        ''' for null.
        ''' </summary>
        <XmlAttribute("ValorCheques")>
        Public Property ValorCheques As Double
            Get
                Dim propValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorCheques)
                Return If(propValue.HasValue, propValue.Value, 0.0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ValorCheques, value)
            End Set
        End Property

        ''' <summary>
        ''' True fills a null column with zero, and False writes null. A column that already has an
        ''' amount keeps it when True is assigned.
        ''' </summary>
        <XmlIgnore()>
        Public Property ValorChequesHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Double))(Columns.ValorCheques) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim oriValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorCheques)

                ' Is it an attempt to set to false on a nullable type?
                If value = False Then
                    SetColumnValue(Columns.ValorCheques, Nothing)
                ElseIf value = True And (Not oriValue.HasValue) Then
                    ' Are we setting to true and the source is null? Force set it.
                    SetColumnValue(Columns.ValorCheques, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer with 0 as the null fallback. For example, a row without NumeroActa reads 0,
        ''' which is also the value the HasValue True branch stores.
        ''' </summary>
        <XmlAttribute("NumeroActa")>
        Public Property NumeroActa As Integer
            Get
                Dim propValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroActa)
                Return If(propValue.HasValue, propValue.Value, 0)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.NumeroActa, value)
            End Set
        End Property

        ''' <summary>
        ''' This is the only way in this class to write null to NumeroActa, because the NumeroActa
        ''' setter takes a non-nullable Integer.
        ''' </summary>
        <XmlIgnore()>
        Public Property NumeroActaHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroActa) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim oriValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroActa)

                ' Is it an attempt to set to false on a nullable type?
                If value = False Then
                    SetColumnValue(Columns.NumeroActa, Nothing)
                ElseIf value = True And (Not oriValue.HasValue) Then
                    ' Are we setting to true and the source is null? Force set it.
                    SetColumnValue(Columns.NumeroActa, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Long text of up to 5000 characters, returned exactly as stored, including Nothing.
        ''' </summary>
        <XmlAttribute("DescActa")>
        Public Property DescActa As String
            Get
                Return GetColumnValue(Of String)(Columns.DescActa)
            End Get
            Set(value As String)
                SetColumnValue(Columns.DescActa, value)
            End Set
        End Property

        ''' <summary>
        ''' Null reads as 0.0, which is the same as a stored zero. Its HasValue companion tells the
        ''' two apart.
        ''' </summary>
        <XmlAttribute("GerenciaSeguinteCofre")>
        Public Property GerenciaSeguinteCofre As Double
            Get
                Dim propValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.GerenciaSeguinteCofre)
                Return If(propValue.HasValue, propValue.Value, 0.0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.GerenciaSeguinteCofre, value)
            End Set
        End Property

        ''' <summary>
        ''' Same three-way setter as the other amounts: False writes null, True on null stores zero,
        ''' and True on a present value leaves it unchanged.
        ''' </summary>
        <XmlIgnore()>
        Public Property GerenciaSeguinteCofreHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Double))(Columns.GerenciaSeguinteCofre) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim oriValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.GerenciaSeguinteCofre)

                ' Is it an attempt to set to false on a nullable type?
                If value = False Then
                    SetColumnValue(Columns.GerenciaSeguinteCofre, Nothing)
                ElseIf value = True And (Not oriValue.HasValue) Then
                    ' Are we setting to true and the source is null? Force set it.
                    SetColumnValue(Columns.GerenciaSeguinteCofre, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads with a 0.0 fallback. The setter always writes a concrete number, so it cannot
        ''' restore null.
        ''' </summary>
        <XmlAttribute("GerenciaSeguinteDeposito")>
        Public Property GerenciaSeguinteDeposito As Double
            Get
                Dim propValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.GerenciaSeguinteDeposito)
                Return If(propValue.HasValue, propValue.Value, 0.0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.GerenciaSeguinteDeposito, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports whether a deposit figure is stored at all. Assigning False is the way to clear
        ''' it.
        ''' </summary>
        <XmlIgnore()>
        Public Property GerenciaSeguinteDepositoHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Double))(Columns.GerenciaSeguinteDeposito) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim oriValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.GerenciaSeguinteDeposito)

                ' Is it an attempt to set to false on a nullable type?
                If value = False Then
                    SetColumnValue(Columns.GerenciaSeguinteDeposito, Nothing)
                ElseIf value = True And (Not oriValue.HasValue) Then
                    ' Are we setting to true and the source is null? Force set it.
                    SetColumnValue(Columns.GerenciaSeguinteDeposito, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same read rule as the Seguinte amounts: the value when present, otherwise 0.0.
        ''' </summary>
        <XmlAttribute("GerenciaAnteriorCofre")>
        Public Property GerenciaAnteriorCofre As Double
            Get
                Dim propValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.GerenciaAnteriorCofre)
                Return If(propValue.HasValue, propValue.Value, 0.0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.GerenciaAnteriorCofre, value)
            End Set
        End Property

        ''' <summary>
        ''' Worked example: a stored 250.0 keeps that value when True is assigned. False replaces it
        ''' with null, and the value property then reads 0.0.
        ''' </summary>
        <XmlIgnore()>
        Public Property GerenciaAnteriorCofreHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Double))(Columns.GerenciaAnteriorCofre) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim oriValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.GerenciaAnteriorCofre)

                ' Is it an attempt to set to false on a nullable type?
                If value = False Then
                    SetColumnValue(Columns.GerenciaAnteriorCofre, Nothing)
                ElseIf value = True And (Not oriValue.HasValue) Then
                    ' Are we setting to true and the source is null? Force set it.
                    SetColumnValue(Columns.GerenciaAnteriorCofre, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The last value column in the schema, read with the same 0.0 fallback.
        ''' </summary>
        <XmlAttribute("GerenciaAnteriorDeposito")>
        Public Property GerenciaAnteriorDeposito As Double
            Get
                Dim propValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.GerenciaAnteriorDeposito)
                Return If(propValue.HasValue, propValue.Value, 0.0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.GerenciaAnteriorDeposito, value)
            End Set
        End Property

        ''' <summary>
        ''' Follows the same rules as every other HasValue setter in this class, applied to index
        ''' 18.
        ''' </summary>
        <XmlIgnore()>
        Public Property GerenciaAnteriorDepositoHasValue As Boolean
            Get
                Return If(GetColumnValue(Of Nullable(Of Double))(Columns.GerenciaAnteriorDeposito) Is Nothing, False, True)
            End Get
            Set(value As Boolean)
                Dim oriValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.GerenciaAnteriorDeposito)

                ' Is it an attempt to set to false on a nullable type?
                If value = False Then
                    SetColumnValue(Columns.GerenciaAnteriorDeposito, Nothing)
                ElseIf value = True And (Not oriValue.HasValue) Then
                    ' Are we setting to true and the source is null? Force set it.
                    SetColumnValue(Columns.GerenciaAnteriorDeposito, 0)
                End If
            End Set
        End Property

#End Region
#Region " ForeignKey Properties "

#End Region
#Region " Helpers "
        ''' <summary>
        ''' Builds a record through New(), so SetDefaults and MarkNew have already run. It copies
        ''' every argument in and saves the record. The key is not a parameter because the database
        ''' generates it. Each value column receives a non-null value here, so Insert cannot create
        ''' a row with null dates or amounts. Only the text arguments can carry Nothing.
        ''' </summary>
        Public Shared Sub Insert(varDescricao As String, varDataInicio As DateTime, varDataFim As DateTime, varDataAprovacao As DateTime, varActiva As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varValorJuros As Double, varValorDepositos As Double, varValorCheques As Double, varNumeroActa As Integer, varDescActa As String, varGerenciaSeguinteCofre As Double, varGerenciaSeguinteDeposito As Double, varGerenciaAnteriorCofre As Double, varGerenciaAnteriorDeposito As Double)
            Dim item As New ContaGerencium()

            item.Descricao = varDescricao
            item.DataInicio = varDataInicio
            item.DataFim = varDataFim
            item.DataAprovacao = varDataAprovacao
            item.Activa = varActiva
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.ValorJuros = varValorJuros
            item.ValorDepositos = varValorDepositos
            item.ValorCheques = varValorCheques
            item.NumeroActa = varNumeroActa
            item.DescActa = varDescActa
            item.GerenciaSeguinteCofre = varGerenciaSeguinteCofre
            item.GerenciaSeguinteDeposito = varGerenciaSeguinteDeposito
            item.GerenciaAnteriorCofre = varGerenciaAnteriorCofre
            item.GerenciaAnteriorDeposito = varGerenciaAnteriorDeposito

            ' The user name passed to Save comes from the web request's user inside an ASP.NET
            ' request. Outside one, such as in a service or a test, it comes from the current
            ' thread's principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Writes a full row without loading it first. A fresh record is filled from the arguments,
        ''' keyed by varPk_ContaGerencia, and saved as existing. Every column is overwritten, so
        ''' callers must pass the current values of fields they do not mean to change. As with
        ''' Insert, no value column can be set to null here.
        ''' </summary>
        Public Shared Sub Update(varPk_ContaGerencia As Integer, varDescricao As String, varDataInicio As DateTime, varDataFim As DateTime, varDataAprovacao As DateTime, varActiva As Boolean, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varValorJuros As Double, varValorDepositos As Double, varValorCheques As Double, varNumeroActa As Integer, varDescActa As String, varGerenciaSeguinteCofre As Double, varGerenciaSeguinteDeposito As Double, varGerenciaAnteriorCofre As Double, varGerenciaAnteriorDeposito As Double)
            Dim item As New ContaGerencium()

            ' The key decides which existing row Save writes to.
            item.Pk_ContaGerencia = varPk_ContaGerencia

            item.Descricao = varDescricao
            item.DataInicio = varDataInicio
            item.DataFim = varDataFim
            item.DataAprovacao = varDataAprovacao
            item.Activa = varActiva
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.ValorJuros = varValorJuros
            item.ValorDepositos = varValorDepositos
            item.ValorCheques = varValorCheques
            item.NumeroActa = varNumeroActa
            item.DescActa = varDescActa
            item.GerenciaSeguinteCofre = varGerenciaSeguinteCofre
            item.GerenciaSeguinteDeposito = varGerenciaSeguinteDeposito
            item.GerenciaAnteriorCofre = varGerenciaAnteriorCofre
            item.GerenciaAnteriorDeposito = varGerenciaAnteriorDeposito

            ' New() marked the record as new. Setting IsNew to False makes Save treat it as an
            ' existing row identified by Pk_ContaGerencia instead of inserting a second copy.
            item.IsNew = False

            ' Uses the same choice of user name as Insert: the request's user when a web context
            ' exists, otherwise the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub


#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names as shared strings, used by every GetColumnValue and
        ''' SetColumnValue call above. Each string must equal the ColumnName given in
        ''' GetTableSchema. For example, Pk_ContaGerencia holds "PK_ContaGerencia", with the
        ''' uppercase prefix the schema uses.
        ''' </summary>
        Public Structure Columns

            Dim x As Integer
            Public Shared Pk_ContaGerencia As String = "PK_ContaGerencia"
            Public Shared Descricao As String = "Descricao"
            Public Shared DataInicio As String = "DataInicio"
            Public Shared DataFim As String = "DataFim"
            Public Shared DataAprovacao As String = "DataAprovacao"
            Public Shared Activa As String = "Activa"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared ValorJuros As String = "ValorJuros"
            Public Shared ValorDepositos As String = "ValorDepositos"
            Public Shared ValorCheques As String = "ValorCheques"
            Public Shared NumeroActa As String = "NumeroActa"
            Public Shared DescActa As String = "DescActa"
            Public Shared GerenciaSeguinteCofre As String = "GerenciaSeguinteCofre"
            Public Shared GerenciaSeguinteDeposito As String = "GerenciaSeguinteDeposito"
            Public Shared GerenciaAnteriorCofre As String = "GerenciaAnteriorCofre"
            Public Shared GerenciaAnteriorDeposito As String = "GerenciaAnteriorDeposito"
        End Structure
#End Region
#Region "Columns"
        ''' <summary>
        ''' These accessors return schema columns by position, which follows the order of the
        ''' Columns.Add calls in GetTableSchema. Inserting or moving a column there shifts every
        ''' index after it, and these properties would then return the wrong column. This one is
        ''' position 0, the key.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ContaGerenciaColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        ''' <summary>
        ''' Position 1, the second column added in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property DescricaoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        ''' <summary>
        ''' Position 2, the first of the three date blocks.
        ''' </summary>
        Public Shared ReadOnly Property DataInicioColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        ''' <summary>
        ''' Position 3.
        ''' </summary>
        Public Shared ReadOnly Property DataFimColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        ''' <summary>
        ''' Position 4, the last of the three nullable dates.
        ''' </summary>
        Public Shared ReadOnly Property DataAprovacaoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        ''' <summary>
        ''' Position 5, the Boolean column.
        ''' </summary>
        Public Shared ReadOnly Property ActivaColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        ''' <summary>
        ''' Position 6, the first of the four columns that Insert and Update fill with dates and
        ''' user names.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        ''' <summary>
        ''' Position 7.
        ''' </summary>
        Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        ''' <summary>
        ''' Position 8.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        ''' <summary>
        ''' Position 9, the last text column before the amounts.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        ''' <summary>
        ''' Position 10, the first Double amount.
        ''' </summary>
        Public Shared ReadOnly Property ValorJurosColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        ''' <summary>
        ''' Position 11.
        ''' </summary>
        Public Shared ReadOnly Property ValorDepositosColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        ''' <summary>
        ''' Position 12.
        ''' </summary>
        Public Shared ReadOnly Property ValorChequesColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        ''' <summary>
        ''' Position 13, the only nullable integer besides the key's non-null integer.
        ''' </summary>
        Public Shared ReadOnly Property NumeroActaColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        ''' <summary>
        ''' Position 14, the 5000-character text column.
        ''' </summary>
        Public Shared ReadOnly Property DescActaColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        ''' <summary>
        ''' Position 15, the first of the four trailing Double amounts.
        ''' </summary>
        Public Shared ReadOnly Property GerenciaSeguinteCofreColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        ''' <summary>
        ''' Position 16.
        ''' </summary>
        Public Shared ReadOnly Property GerenciaSeguinteDepositoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        ''' <summary>
        ''' Position 17.
        ''' </summary>
        Public Shared ReadOnly Property GerenciaAnteriorCofreColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        ''' <summary>
        ''' Position 18, the last of the nineteen columns. No column is built at position 19 or
        ''' higher.
        ''' </summary>
        Public Shared ReadOnly Property GerenciaAnteriorDepositoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

#End Region
    End Class
End Namespace
