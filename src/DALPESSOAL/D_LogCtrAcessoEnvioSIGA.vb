' Maps one row of the D_LogCtrAcessoEnvioSIGA table to a SubSonic ActiveRecord object, built on a
' table schema that is created once and shared. Every constructor and static accessor first makes
' sure the shared schema exists. The 16 columns are registered in a fixed order, and the Typed
' Columns region reads them back by that position. Property getters and setters read and write
' column values by the names held in the Columns structure. For nullable numbers and dates, the
' getters turn null into a placeholder value, and a paired HasValue property tells a real value
' from a null. The static Insert and Update methods fill a new instance from their arguments and
' save it under the identity name of the current caller.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the D_LogCtrAcessoEnvioSIGA table.
    ''' </summary>
    <Serializable()> _
    Public Class D_LogCtrAcessoEnvioSIGA
        Inherits ActiveRecord(Of D_LogCtrAcessoEnvioSIGA)

#Region "Constructors"

        ''' <summary>
        ''' Creates an unsaved record with the defaults applied by SetDefaults. The schema must be
        ''' built first, because the defaults and MarkNew work against the column list that
        ''' SetSQLProps prepares.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Builds the schema and marks the record new, but skips SetDefaults. When
        ''' useDatabaseDefaults is True, ForceDefaults applies the database-side defaults instead.
        ''' When it is False, no defaults are applied at all.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' A private wrapper around SetDefaults. It is shared by the parameterless, key and
        ''' column/value constructors, so all three start from the same defaults before anything
        ''' else runs.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Applies defaults, then fills the record from the row whose primary key matches keyID.
        ''' Loaded values overwrite the defaults because LoadByKey runs last.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Same order as the key constructor, but the row is looked up by the named column and
        ''' value. Pass a database column name, such as a value from the Columns structure.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub


#End Region


#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Entry point every constructor uses to make sure the shared table schema is available
        ''' before the record touches any column.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema lazily on first access, so the static members (CreateQuery and the
        ''' typed column properties) work before any instance has been constructed.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema is only assigned at the end of GetTableSchema, so a Nothing here
                ' means the schema has not been built yet.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Builds the column metadata once and stores it in BaseSchema. It also registers the
        ''' schema with the named data provider. The order of the Columns.Add calls defines the
        ''' column indexes 0 to 15 that the Typed Columns properties rely on.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            ' Guard so repeated calls from constructors and from the Schema property do not
            ' rebuild or register the table twice.
            If Not IsSchemaInitialized Then
                ' The table is bound to the provider named "SubSonicProviderGalmelioPessoal". The
                ' same name is used again below when the schema is registered, and the two must
                ' stay identical.
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("D_LogCtrAcessoEnvioSIGA", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                ' Qualifies the table with the dbo schema, so generated SQL targets
                ' dbo.D_LogCtrAcessoEnvioSIGA.
                schemaTable.SchemaName = "dbo"


                ' Index 0, the primary key. The database name is "PK_LogCtrAcessoEnvioSIGA", while
                ' the property is spelled Pk_LogCtrAcessoEnvioSIGA. The Columns structure maps the
                ' property to the exact database name.
                Dim colvarPkLogCtrAcessoEnvioSigA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarPkLogCtrAcessoEnvioSigA.ColumnName = "PK_LogCtrAcessoEnvioSIGA"
                colvarPkLogCtrAcessoEnvioSigA.DataType = DbType.Int32
                colvarPkLogCtrAcessoEnvioSigA.MaxLength = 0
                ' AutoIncrement marks the key as database-generated, so on insert the value comes
                ' from the database rather than from the Pk property.
                colvarPkLogCtrAcessoEnvioSigA.AutoIncrement = True
                colvarPkLogCtrAcessoEnvioSigA.IsNullable = False
                colvarPkLogCtrAcessoEnvioSigA.IsPrimaryKey = True
                colvarPkLogCtrAcessoEnvioSigA.IsForeignKey = False
                colvarPkLogCtrAcessoEnvioSigA.IsReadOnly = False
                schemaTable.Columns.Add(colvarPkLogCtrAcessoEnvioSigA)

                ' Index 1, a nullable Int32. MaxLength is 0 for all non-string columns, because a
                ' length only applies to the AnsiString columns.
                Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarAno.ColumnName = "Ano"
                colvarAno.DataType = DbType.Int32
                colvarAno.MaxLength = 0
                colvarAno.AutoIncrement = False
                colvarAno.IsNullable = True
                colvarAno.IsPrimaryKey = False
                colvarAno.IsForeignKey = False
                colvarAno.IsReadOnly = False
                schemaTable.Columns.Add(colvarAno)

                ' Indexes 2 and 3 are nullable Int64 columns. IsForeignKey is False for both, so
                ' no relationship is declared for them in this schema even though their names
                ' start with FK.
                Dim colvarFKSIGEEnviado As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFKSIGEEnviado.ColumnName = "FKSIGEEnviado"
                colvarFKSIGEEnviado.DataType = DbType.Int64
                colvarFKSIGEEnviado.MaxLength = 0
                colvarFKSIGEEnviado.AutoIncrement = False
                colvarFKSIGEEnviado.IsNullable = True
                colvarFKSIGEEnviado.IsPrimaryKey = False
                colvarFKSIGEEnviado.IsForeignKey = False
                colvarFKSIGEEnviado.IsReadOnly = False
                schemaTable.Columns.Add(colvarFKSIGEEnviado)

                Dim colvarFKSIGEValidadoSIGA As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarFKSIGEValidadoSIGA.ColumnName = "FKSIGEValidadoSIGA"
                colvarFKSIGEValidadoSIGA.DataType = DbType.Int64
                colvarFKSIGEValidadoSIGA.MaxLength = 0
                colvarFKSIGEValidadoSIGA.AutoIncrement = False
                colvarFKSIGEValidadoSIGA.IsNullable = True
                colvarFKSIGEValidadoSIGA.IsPrimaryKey = False
                colvarFKSIGEValidadoSIGA.IsForeignKey = False
                colvarFKSIGEValidadoSIGA.IsReadOnly = False
                schemaTable.Columns.Add(colvarFKSIGEValidadoSIGA)

                ' Index 4. The database column is spelled "NIF" in upper case, and Columns.Nif
                ' holds that spelling.
                Dim colvarNif As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarNif.ColumnName = "NIF"
                ' AnsiString maps to a non-Unicode varchar. The MaxLength values set here are 50,
                ' 100, 10 and 250, depending on the column.
                colvarNif.DataType = DbType.AnsiString
                colvarNif.MaxLength = 50
                colvarNif.AutoIncrement = False
                colvarNif.IsNullable = True
                colvarNif.IsPrimaryKey = False
                colvarNif.IsForeignKey = False
                colvarNif.IsReadOnly = False
                schemaTable.Columns.Add(colvarNif)

                ' Index 5, a nullable DateTime. The DiaHora getter turns a database null into 1
                ' January 1900.
                Dim colvarDiaHora As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDiaHora.ColumnName = "DiaHora"
                colvarDiaHora.DataType = DbType.DateTime
                colvarDiaHora.MaxLength = 0
                colvarDiaHora.AutoIncrement = False
                colvarDiaHora.IsNullable = True
                colvarDiaHora.IsPrimaryKey = False
                colvarDiaHora.IsForeignKey = False
                colvarDiaHora.IsReadOnly = False
                schemaTable.Columns.Add(colvarDiaHora)

                Dim colvarPontoAcesso As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarPontoAcesso.ColumnName = "PontoAcesso"
                colvarPontoAcesso.DataType = DbType.AnsiString
                colvarPontoAcesso.MaxLength = 100
                colvarPontoAcesso.AutoIncrement = False
                colvarPontoAcesso.IsNullable = True
                colvarPontoAcesso.IsPrimaryKey = False
                colvarPontoAcesso.IsForeignKey = False
                colvarPontoAcesso.IsReadOnly = False
                schemaTable.Columns.Add(colvarPontoAcesso)

                Dim colvarResultado As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarResultado.ColumnName = "Resultado"
                colvarResultado.DataType = DbType.AnsiString
                colvarResultado.MaxLength = 100
                colvarResultado.AutoIncrement = False
                colvarResultado.IsNullable = True
                colvarResultado.IsPrimaryKey = False
                colvarResultado.IsForeignKey = False
                colvarResultado.IsReadOnly = False
                schemaTable.Columns.Add(colvarResultado)

                Dim colvarSentido As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarSentido.ColumnName = "Sentido"
                colvarSentido.DataType = DbType.AnsiString
                colvarSentido.MaxLength = 100
                colvarSentido.AutoIncrement = False
                colvarSentido.IsNullable = True
                colvarSentido.IsPrimaryKey = False
                colvarSentido.IsForeignKey = False
                colvarSentido.IsReadOnly = False
                schemaTable.Columns.Add(colvarSentido)

                Dim colvarCodEscolaMisi As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarCodEscolaMisi.ColumnName = "CodEscolaMisi"
                colvarCodEscolaMisi.DataType = DbType.AnsiString
                colvarCodEscolaMisi.MaxLength = 10
                colvarCodEscolaMisi.AutoIncrement = False
                colvarCodEscolaMisi.IsNullable = True
                colvarCodEscolaMisi.IsPrimaryKey = False
                colvarCodEscolaMisi.IsForeignKey = False
                colvarCodEscolaMisi.IsReadOnly = False
                schemaTable.Columns.Add(colvarCodEscolaMisi)

                ' Indexes 10 to 15 hold the created, modified and deleted audit pairs: a DateTime
                ' followed by an AnsiString(250) name. All of them are nullable.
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
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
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
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                schemaTable.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schemaTable)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                schemaTable.Columns.Add(colvarDeletedBy)

                ' BaseSchema is assigned before the provider registration, so the Schema property
                ' sees the finished table even if AddSchema throws.
                BaseSchema = schemaTable
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("D_LogCtrAcessoEnvioSIGA", schemaTable)
            End If
        End Sub

        ''' <summary>
        ''' Returns a SubSonic Query bound to this table's schema. Reading Schema first builds the
        ''' schema if needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' Returns the key as a plain Integer. For a new record whose database-generated key has
        ''' not been filled in yet, the value depends on the default SetDefaults gave this column.
        ''' </summary>
        <XmlAttribute("Pk_LogCtrAcessoEnvioSIGA")> _
        Public Property Pk_LogCtrAcessoEnvioSIGA() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_LogCtrAcessoEnvioSIGA)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_LogCtrAcessoEnvioSIGA, value)
            End Set
        End Property


        ''' <summary>
        ''' A database null reads as 0, so 0 alone cannot tell "no year" from a stored 0. Check
        ''' AnoHasValue to tell them apart. The setter always stores a non-null Integer.
        ''' </summary>
        <XmlAttribute("Ano")> _
        Public Property Ano() As Integer
            Get
                Dim ColumnValue As System.Nullable(Of Integer)
                ColumnValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)
                ' A Nullable with no value is how a database null comes back through
                ' GetColumnValue.
                If Not ColumnValue.HasValue Then
                    Return 0
                Else
                    Return ColumnValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Ano, value)
            End Set
        End Property

        ''' <summary>
        ''' Reports and controls whether Ano is null. Serialisation excludes it through XmlIgnore,
        ''' so only the Ano attribute is written.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AnoHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim ColumnValue As System.Nullable(Of Integer)
                ColumnValue = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ano)

                ' Setting False stores Nothing, which makes the column null. Setting True only
                ' acts when the column is currently null, and then it writes 0. For example, a
                ' null Ano becomes 0, while an Ano of 2021 stays 2021.
                If value = False Then
                    SetColumnValue(Columns.Ano, Nothing)
                ElseIf value = True And Not ColumnValue.HasValue Then
                    SetColumnValue(Columns.Ano, 0)
                End If

            End Set
        End Property

        ''' <summary>
        ''' Same pattern as Ano, with Int64. A null reads as 0, and writing any Long makes the
        ''' column non-null.
        ''' </summary>
        <XmlAttribute("FKSIGEEnviado")> _
        Public Property FKSIGEEnviado() As Long
            Get
                Dim ColumnValue As System.Nullable(Of Long)
                ColumnValue = GetColumnValue(Of System.Nullable(Of Long))(Columns.FKSIGEEnviado)
                If Not ColumnValue.HasValue Then
                    Return 0
                Else
                    Return ColumnValue.Value
                End If
            End Get
            Set(ByVal value As Long)
                SetColumnValue(Columns.FKSIGEEnviado, value)
            End Set
        End Property

        ''' <summary>
        ''' Null control for FKSIGEEnviado. True on a null column writes 0, True on an existing
        ''' value leaves it unchanged, and False clears the column to null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property FKSIGEEnviadoHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Long))(Columns.FKSIGEEnviado).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim ColumnValue As System.Nullable(Of Long)
                ColumnValue = GetColumnValue(Of System.Nullable(Of Long))(Columns.FKSIGEEnviado)

                If value = False Then
                    SetColumnValue(Columns.FKSIGEEnviado, Nothing)
                ElseIf value = True And Not ColumnValue.HasValue Then
                    SetColumnValue(Columns.FKSIGEEnviado, 0)
                End If

            End Set
        End Property

        ''' <summary>
        ''' Same null-to-0 mapping as FKSIGEEnviado, for the second Int64 column.
        ''' </summary>
        <XmlAttribute("FKSIGEValidadoSIGA")> _
        Public Property FKSIGEValidadoSIGA() As Long
            Get
                Dim ColumnValue As System.Nullable(Of Long)
                ColumnValue = GetColumnValue(Of System.Nullable(Of Long))(Columns.FKSIGEValidadoSIGA)
                If Not ColumnValue.HasValue Then
                    Return 0
                Else
                    Return ColumnValue.Value
                End If
            End Get
            Set(ByVal value As Long)
                SetColumnValue(Columns.FKSIGEValidadoSIGA, value)
            End Set
        End Property

        ''' <summary>
        ''' Null control for FKSIGEValidadoSIGA, with the same rules as the other HasValue
        ''' properties.
        ''' </summary>
        <XmlIgnore()> _
        Public Property FKSIGEValidadoSIGAHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Long))(Columns.FKSIGEValidadoSIGA).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim ColumnValue As System.Nullable(Of Long)
                ColumnValue = GetColumnValue(Of System.Nullable(Of Long))(Columns.FKSIGEValidadoSIGA)

                If value = False Then
                    SetColumnValue(Columns.FKSIGEValidadoSIGA, Nothing)
                ElseIf value = True And Not ColumnValue.HasValue Then
                    SetColumnValue(Columns.FKSIGEValidadoSIGA, 0)
                End If

            End Set
        End Property

        ''' <summary>
        ''' Strings need no HasValue partner, because a database null comes back as Nothing
        ''' directly.
        ''' </summary>
        <XmlAttribute("Nif")> _
        Public Property Nif() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nif)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nif, value)
            End Set
        End Property


        ''' <summary>
        ''' Dates cannot be Nothing as Date values, so a null column reads as 1 January 1900. Any
        ''' real value equal to that date looks the same as a null here, and only DiaHoraHasValue
        ''' can tell them apart.
        ''' </summary>
        <XmlAttribute("DiaHora")> _
        Public Property DiaHora() As Date
            Get
                Dim ColumnValue As System.Nullable(Of Date)
                ColumnValue = GetColumnValue(Of System.Nullable(Of Date))(Columns.DiaHora)
                ' The 1900-01-01 placeholder is shared by every nullable date getter and by every
                ' HasValue setter in this class.
                If Not ColumnValue.HasValue Then
                    Return New Date(1900, 1, 1)
                Else
                    Return ColumnValue.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DiaHora, value)
            End Set
        End Property

        ''' <summary>
        ''' Null control for DiaHora. Setting True on a null column stores 1 January 1900, the same
        ''' placeholder the getter returns.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DiaHoraHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Date))(Columns.DiaHora).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim ColumnValue As System.Nullable(Of Date)
                ColumnValue = GetColumnValue(Of System.Nullable(Of Date))(Columns.DiaHora)

                If value = False Then
                    SetColumnValue(Columns.DiaHora, Nothing)
                ElseIf value = True And Not ColumnValue.HasValue Then
                    ' Writes the placeholder as a real value. After this the column is no longer
                    ' null, and DiaHoraHasValue reads True.
                    SetColumnValue(Columns.DiaHora, New Date(1900, 1, 1))
                End If

            End Set
        End Property

        ''' <summary>
        ''' Plain string column, up to 100 ANSI characters by the schema. Nothing returned here
        ''' means the column is null.
        ''' </summary>
        <XmlAttribute("PontoAcesso")> _
        Public Property PontoAcesso() As String
            Get
                Return GetColumnValue(Of String)(Columns.PontoAcesso)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.PontoAcesso, value)
            End Set
        End Property


        <XmlAttribute("Resultado")> _
        Public Property Resultado() As String
            Get
                Return GetColumnValue(Of String)(Columns.Resultado)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Resultado, value)
            End Set
        End Property


        <XmlAttribute("Sentido")> _
        Public Property Sentido() As String
            Get
                Return GetColumnValue(Of String)(Columns.Sentido)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Sentido, value)
            End Set
        End Property


        <XmlAttribute("CodEscolaMisi")> _
        Public Property CodEscolaMisi() As String
            Get
                Return GetColumnValue(Of String)(Columns.CodEscolaMisi)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CodEscolaMisi, value)
            End Set
        End Property


        ''' <summary>
        ''' Audit date with the same 1900-01-01 null placeholder. Insert and Update always write it,
        ''' because their Date parameters cannot carry a null.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As Date
            Get
                Dim ColumnValue As System.Nullable(Of Date)
                ColumnValue = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
                If Not ColumnValue.HasValue Then
                    Return New Date(1900, 1, 1)
                Else
                    Return ColumnValue.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Null control for CreatedOn. This is the only way to clear the column through this class.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim ColumnValue As System.Nullable(Of Date)
                ColumnValue = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)

                If value = False Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value = True And Not ColumnValue.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If

            End Set
        End Property

        ''' <summary>
        ''' Audit name column, up to 250 characters. Insert and Update only set it from their
        ''' varCreatedBy argument.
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
        ''' Same placeholder rule as CreatedOn. Reading 1900-01-01 with ModifiedOnHasValue False
        ''' means the column is null.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As Date
            Get
                Dim ColumnValue As System.Nullable(Of Date)
                ColumnValue = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
                If Not ColumnValue.HasValue Then
                    Return New Date(1900, 1, 1)
                Else
                    Return ColumnValue.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim ColumnValue As System.Nullable(Of Date)
                ColumnValue = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)

                If value = False Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value = True And Not ColumnValue.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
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


        ''' <summary>
        ''' Same placeholder rule as the other dates. Through Insert or Update a Date is always
        ''' written, so DeletedOn only stays null when it is set through DeletedOnHasValue on an
        ''' instance.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As Date
            Get
                Dim ColumnValue As System.Nullable(Of Date)
                ColumnValue = GetColumnValue(Of System.Nullable(Of Date))(Columns.DeletedOn)
                If Not ColumnValue.HasValue Then
                    Return New Date(1900, 1, 1)
                Else
                    Return ColumnValue.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Null control for DeletedOn. Setting False stores Nothing, and setting True stores
        ''' 1900-01-01 only when the column is currently null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of System.Nullable(Of Date))(Columns.DeletedOn).HasValue Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim ColumnValue As System.Nullable(Of Date)
                ColumnValue = GetColumnValue(Of System.Nullable(Of Date))(Columns.DeletedOn)

                If value = False Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value = True And Not ColumnValue.HasValue Then
                    SetColumnValue(Columns.DeletedOn, New Date(1900, 1, 1))
                End If

            End Set
        End Property

        ''' <summary>
        ''' Last mapped column. Its name string must match the schema entry at index 15.
        ''' </summary>
        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property


#End Region


#Region "Inserts"

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varAno As Integer, ByVal varFKSIGEEnviado As Long, ByVal varFKSIGEValidadoSIGA As Long, ByVal varNif As String, ByVal varDiaHora As Date, ByVal varPontoAcesso As String, ByVal varResultado As String, ByVal varSentido As String, ByVal varCodEscolaMisi As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
            ' The parameterless constructor applies the defaults and marks the record new, so Save
            ' performs an insert. The key is not set, because the database generates it.
            Dim item As New D_LogCtrAcessoEnvioSIGA()

            ' Each numeric and date column is assigned through its non-nullable property, so every
            ' one of them is saved with a value and never as null. For example, varAno = 0 stores
            ' 0, not null.
            item.Ano = varAno
            item.FKSIGEEnviado = varFKSIGEEnviado
            item.FKSIGEValidadoSIGA = varFKSIGEValidadoSIGA
            item.Nif = varNif
            ' A Date argument left at its default stores that default value, not the 1900-01-01
            ' placeholder and not null.
            item.DiaHora = varDiaHora
            item.PontoAcesso = varPontoAcesso
            item.Resultado = varResultado
            item.Sentido = varSentido
            item.CodEscolaMisi = varCodEscolaMisi
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy

            ' Outside a web request there is no HttpContext, so the thread principal's identity
            ' name is passed to Save instead. Inside a request, the request user's name is used.
            If System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            Else
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            End If
        End Sub

#End Region

#Region "Updates"

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_LogCtrAcessoEnvioSIGA As Integer, ByVal varAno As Integer, ByVal varFKSIGEEnviado As Long, ByVal varFKSIGEValidadoSIGA As Long, ByVal varNif As String, ByVal varDiaHora As Date, ByVal varPontoAcesso As String, ByVal varResultado As String, ByVal varSentido As String, ByVal varCodEscolaMisi As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String, ByVal varDeletedOn As Date, ByVal varDeletedBy As String)
            ' The record is not loaded from the database first. It is rebuilt entirely from the
            ' arguments, so every column of the target row gets the value passed in, including the
            ' audit columns.
            Dim item As New D_LogCtrAcessoEnvioSIGA()

            ' The key selects which row the save targets. It must be an existing key for the save
            ' to affect a row.
            item.Pk_LogCtrAcessoEnvioSIGA = varPk_LogCtrAcessoEnvioSIGA
            item.Ano = varAno
            item.FKSIGEEnviado = varFKSIGEEnviado
            item.FKSIGEValidadoSIGA = varFKSIGEValidadoSIGA
            item.Nif = varNif
            item.DiaHora = varDiaHora
            item.PontoAcesso = varPontoAcesso
            item.Resultado = varResultado
            item.Sentido = varSentido
            item.CodEscolaMisi = varCodEscolaMisi
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy
            ' Marking the record as not new makes Save issue an update for the given key instead
            ' of an insert. The constructor had marked it new.
            item.IsNew = False

            ' Same identity choice as Insert: the request user when an HttpContext exists,
            ' otherwise the thread principal's name.
            If System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            Else
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        ''' <summary>
        ''' Each typed column property returns the schema column at a fixed index. The indexes are
        ''' only valid while GetTableSchema keeps adding columns in the same order. Reordering the
        ''' Add calls would silently return the wrong column.
        ''' </summary>
        Public Shared ReadOnly Property Pk_LogCtrAcessoEnvioSIGAColumn() As TableSchema.TableColumn
            Get
                ' Index 0 is the primary key column, because it is the first one added in
                ' GetTableSchema.
                Return Schema.Columns(0)
            End Get
        End Property

        ''' <summary>
        ''' Index 1 matches the second Add call, which registers Ano.
        ''' </summary>
        Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property FKSIGEEnviadoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property FKSIGEValidadoSIGAColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property NifColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property DiaHoraColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property PontoAcessoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ResultadoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property SentidoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property CodEscolaMisiColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        ''' <summary>
        ''' Index 15 is the last column added, DeletedBy. Schema.Columns holds exactly 16 entries,
        ''' so indexes 0 to 15 are the valid range.
        ''' </summary>
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property


#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names used by every GetColumnValue and SetColumnValue call.
        ''' Each string must exactly match the ColumnName given in GetTableSchema.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member. This field
            ''' satisfies that rule, and the Shared name fields below do not count toward it.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' The database spelling "PK_" is kept here even though the property name uses "Pk_".
            ''' </summary>
            Public Shared Pk_LogCtrAcessoEnvioSIGA As String = "PK_LogCtrAcessoEnvioSIGA"
            Public Shared Ano As String = "Ano"
            Public Shared FKSIGEEnviado As String = "FKSIGEEnviado"
            Public Shared FKSIGEValidadoSIGA As String = "FKSIGEValidadoSIGA"
            ''' <summary>
            ''' Holds the upper-case "NIF", matching the schema, while the member itself is named
            ''' Nif.
            ''' </summary>
            Public Shared Nif As String = "NIF"
            Public Shared DiaHora As String = "DiaHora"
            Public Shared PontoAcesso As String = "PontoAcesso"
            Public Shared Resultado As String = "Resultado"
            Public Shared Sentido As String = "Sentido"
            Public Shared CodEscolaMisi As String = "CodEscolaMisi"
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
