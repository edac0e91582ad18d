' Maps one row of the dbo.PessoalDescendentes table to an object through SubSonic's ActiveRecord
' base class. A shared column description is built once, when first needed, and registered with
' the SubSonicProviderInovarPessoal provider. The constructors, CreateQuery, the typed column
' accessors and the row properties all reach it through Schema. Each property reads or writes one
' named column using the strings kept in Columns. The shared Insert and Update helpers fill a
' fresh record from their arguments and save it under the current user's name.
Option Strict On
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Odbc

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the PessoalDescendentes table.
    ''' </summary>
    <Serializable()> _
    Public Class PessoalDescendente
        Inherits ActiveRecord(Of PessoalDescendente)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds a blank record: schema first so column values have somewhere to live, then
        ''' defaults, then marked new so a later Save inserts a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Passing True forces the database column defaults. Passing False leaves the record with
        ''' no defaults at all, because unlike the parameterless constructor this one never runs
        ''' SetDefaults.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' The one place the constructors go through to apply SetDefaults.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID. Defaults are set first and are then
        ''' replaced by whatever the load reads.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by matching one column against a value, e.g. Columns.Sexo with a given value.
        ''' columnName should be one of the names in Columns so it matches the schema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor calls this before touching values. The work only happens once, because
        ''' GetTableSchema checks IsSchemaInitialized.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema Accessor"

        ''' <summary>
        ''' Lazy accessor: if BaseSchema has not been built yet it is built here. This lets
        ''' CreateQuery and the typed column properties work before any instance exists.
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
        ''' Describes the eleven columns in a fixed order and then publishes the table to BaseSchema
        ''' and to the provider. The typed column properties below fetch columns by that position,
        ''' so the order of the Add calls is part of the contract.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            ' Keeps the schema from being built and registered with the provider more than once.
            If Not IsSchemaInitialized Then
                Dim schema As TableSchema.Table = New TableSchema.Table("PessoalDescendentes", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"

                Dim Pk_PessoalDescendentes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                Pk_PessoalDescendentes.ColumnName = "PK_PessoalDescendentes"
                Pk_PessoalDescendentes.DataType = DbType.Int32
                Pk_PessoalDescendentes.MaxLength = 0
                ' The database assigns the key on insert, which is why Insert never sets
                ' Pk_PessoalDescendentes.
                Pk_PessoalDescendentes.AutoIncrement = True
                Pk_PessoalDescendentes.IsNullable = False
                Pk_PessoalDescendentes.IsPrimaryKey = True
                Pk_PessoalDescendentes.IsForeignKey = False
                Pk_PessoalDescendentes.IsReadOnly = False
                schema.Columns.Add(Pk_PessoalDescendentes)

                Dim Fk_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                Fk_Pessoal.ColumnName = "FK_Pessoal"
                Fk_Pessoal.DataType = DbType.Int32
                Fk_Pessoal.MaxLength = 0
                Fk_Pessoal.AutoIncrement = False
                ' Nullable in the table, but the Fk_Pessoal property reads null as 0, so only
                ' Fk_PessoalHasValue tells a null apart from a stored 0.
                Fk_Pessoal.IsNullable = True
                Fk_Pessoal.IsPrimaryKey = False
                Fk_Pessoal.IsForeignKey = False
                Fk_Pessoal.IsReadOnly = False
                schema.Columns.Add(Fk_Pessoal)

                Dim NomeDescendente As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                NomeDescendente.ColumnName = "NomeDescendente"
                NomeDescendente.DataType = DbType.AnsiString
                ' NomeDescendente allows 255 characters, while the other text columns (Sexo,
                ' CreatedBy, ModifiedBy) allow 50.
                NomeDescendente.MaxLength = 255
                NomeDescendente.AutoIncrement = False
                NomeDescendente.IsNullable = True
                NomeDescendente.IsPrimaryKey = False
                NomeDescendente.IsForeignKey = False
                NomeDescendente.IsReadOnly = False
                schema.Columns.Add(NomeDescendente)

                Dim Sexo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                Sexo.ColumnName = "Sexo"
                Sexo.DataType = DbType.AnsiString
                Sexo.MaxLength = 50
                Sexo.AutoIncrement = False
                Sexo.IsNullable = True
                Sexo.IsPrimaryKey = False
                Sexo.IsForeignKey = False
                Sexo.IsReadOnly = False
                schema.Columns.Add(Sexo)

                Dim DataNascimento As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                DataNascimento.ColumnName = "DataNascimento"
                ' Like CreatedOn and ModifiedOn, this date column is nullable, and its property
                ' reports null as 1 January 1900.
                DataNascimento.DataType = DbType.DateTime
                DataNascimento.MaxLength = 0
                DataNascimento.AutoIncrement = False
                DataNascimento.IsNullable = True
                DataNascimento.IsPrimaryKey = False
                DataNascimento.IsForeignKey = False
                DataNascimento.IsReadOnly = False
                schema.Columns.Add(DataNascimento)

                Dim CreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                CreatedOn.ColumnName = "CreatedOn"
                CreatedOn.DataType = DbType.DateTime
                CreatedOn.MaxLength = 0
                CreatedOn.AutoIncrement = False
                CreatedOn.IsNullable = True
                CreatedOn.IsPrimaryKey = False
                CreatedOn.IsForeignKey = False
                CreatedOn.IsReadOnly = False
                schema.Columns.Add(CreatedOn)

                Dim CreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                CreatedBy.ColumnName = "CreatedBy"
                CreatedBy.DataType = DbType.AnsiString
                CreatedBy.MaxLength = 50
                CreatedBy.AutoIncrement = False
                CreatedBy.IsNullable = True
                CreatedBy.IsPrimaryKey = False
                CreatedBy.IsForeignKey = False
                CreatedBy.IsReadOnly = False
                schema.Columns.Add(CreatedBy)

                Dim ModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ModifiedOn.ColumnName = "ModifiedOn"
                ModifiedOn.DataType = DbType.DateTime
                ModifiedOn.MaxLength = 0
                ModifiedOn.AutoIncrement = False
                ModifiedOn.IsNullable = True
                ModifiedOn.IsPrimaryKey = False
                ModifiedOn.IsForeignKey = False
                ModifiedOn.IsReadOnly = False
                schema.Columns.Add(ModifiedOn)

                Dim ModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ModifiedBy.ColumnName = "ModifiedBy"
                ModifiedBy.DataType = DbType.AnsiString
                ModifiedBy.MaxLength = 50
                ModifiedBy.AutoIncrement = False
                ModifiedBy.IsNullable = True
                ModifiedBy.IsPrimaryKey = False
                ModifiedBy.IsForeignKey = False
                ModifiedBy.IsReadOnly = False
                schema.Columns.Add(ModifiedBy)

                Dim AbonoFamilia As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                AbonoFamilia.ColumnName = "AbonoFamilia"
                ' Nullable boolean: null, False and True are three distinct stored states, even
                ' though the property shows only two.
                AbonoFamilia.DataType = DbType.Boolean
                AbonoFamilia.MaxLength = 0
                AbonoFamilia.AutoIncrement = False
                AbonoFamilia.IsNullable = True
                AbonoFamilia.IsPrimaryKey = False
                AbonoFamilia.IsForeignKey = False
                AbonoFamilia.IsReadOnly = False
                schema.Columns.Add(AbonoFamilia)

                Dim Deficiente As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                Deficiente.ColumnName = "Deficiente"
                Deficiente.DataType = DbType.Boolean
                Deficiente.MaxLength = 0
                Deficiente.AutoIncrement = False
                Deficiente.IsNullable = True
                Deficiente.IsPrimaryKey = False
                Deficiente.IsForeignKey = False
                Deficiente.IsReadOnly = False
                schema.Columns.Add(Deficiente)

                ' Assigned before registration so that Schema returns this table from now on.
                BaseSchema = schema
                ' Registers the table under its name with the same provider it was created
                ' against, so provider-level lookups of PessoalDescendentes find it.
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("PessoalDescendentes", schema)
            End If

        End Sub
#End Region
#Region "Query Accessor"

        ''' <summary>
        ''' Returns a SubSonic Query over this table, building the schema first if it is still
        ''' missing.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Properties"

        <XmlAttribute("Pk_PessoalDescendentes")> _
        Public Property Pk_PessoalDescendentes() As Integer
            Get
                ' The key column is not nullable, so it is read straight as Integer with no null
                ' fallback.
                Return GetColumnValue(Of Integer)(Columns.Pk_PessoalDescendentes)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_PessoalDescendentes, value)
            End Set
        End Property

        <XmlAttribute("Fk_Pessoal")> _
        Public Property Fk_Pessoal() As Integer
            Get
                ' Reads as a nullable Integer and turns null into 0. The setter always writes a
                ' concrete integer, so a null can only be put back through Fk_PessoalHasValue.
                Dim OutputVal = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
                If OutputVal.HasValue Then
                    Return OutputVal.Value
                Else
                    Return 0
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Pessoal, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False clears the column to null. Setting True keeps any existing value and
        ''' writes 0 only when the column was null. E.g. null, then True, gives 0 with HasValue
        ''' True; 7, then True, stays 7.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [Fk_PessoalHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Integer?)(Columns.Fk_Pessoal).HasValue
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.Fk_Pessoal, Nothing)
                Else
                    Dim v = GetColumnValue(Of Integer?)(Columns.Fk_Pessoal)
                    ' The outer branch already fixed value as True, so only the null check decides
                    ' whether the placeholder is written.
                    If value And Not v.HasValue Then
                        SetColumnValue(Columns.Fk_Pessoal, 0)
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("NomeDescendente")> _
        Public Property NomeDescendente() As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeDescendente)
            End Get
            Set(value As String)
                SetColumnValue(Columns.NomeDescendente, value)
            End Set
        End Property

        <XmlAttribute("Sexo")> _
        Public Property Sexo() As String
            Get
                Return GetColumnValue(Of String)(Columns.Sexo)
            End Get
            Set(value As String)
                SetColumnValue(Columns.Sexo, value)
            End Set
        End Property

        ''' <summary>
        ''' A null birth date reads back as 1 January 1900, so a real stored 1900-01-01 looks the
        ''' same. DataNascimentoHasValue is the only way to tell them apart.
        ''' </summary>
        <XmlAttribute("DataNascimento")> _
        Public Property DataNascimento() As DateTime
            Get
                Dim OutputVal = GetColumnValue(Of DateTime?)(Columns.DataNascimento)
                If OutputVal.HasValue Then
                    Return OutputVal.Value
                Else
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.DataNascimento, value)
            End Set
        End Property
        ''' <summary>
        ''' Same rule as Fk_PessoalHasValue: False clears the date, and True fills 1 January 1900
        ''' only if the date was null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [DataNascimentoHasValue]() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.DataNascimento).HasValue
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.DataNascimento, Nothing)
                Else
                    Dim v = GetColumnValue(Of DateTime?)(Columns.DataNascimento)
                    If value And Not v.HasValue Then
                        SetColumnValue(Columns.DataNascimento, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same null-to-1900-01-01 rule as DataNascimento; check CreatedOnHasValue before trusting
        ''' the date.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim OutputVal = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If OutputVal.HasValue Then
                    Return OutputVal.Value
                Else
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False nulls CreatedOn. Setting True writes 1900-01-01 only when the column had
        ''' no value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [CreatedOnHasValue]() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                Else
                    Dim v = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                    If value And Not v.HasValue Then
                        SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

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
        ''' Same null-to-1900-01-01 rule as DataNascimento; check ModifiedOnHasValue before trusting
        ''' the date.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim OutputVal = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If OutputVal.HasValue Then
                    Return OutputVal.Value
                Else
                    Return New DateTime(1900, 1, 1)
                End If
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False nulls ModifiedOn. Setting True writes 1900-01-01 only when the column had
        ''' no value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [ModifiedOnHasValue]() As Boolean
            Get
                Return GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                Else
                    Dim v = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                    If value And Not v.HasValue Then
                        SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

        <XmlAttribute("AbonoFamilia")> _
        Public Property AbonoFamilia() As Boolean
            Get
                ' A null reads as False, so a stored False and a null look alike here.
                ' AbonoFamiliaHasValue separates them.
                Dim OutputVal = GetColumnValue(Of Boolean?)(Columns.AbonoFamilia)
                If OutputVal.HasValue Then
                    Return OutputVal.Value
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.AbonoFamilia, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False nulls the flag. Setting True writes False only when the column was null,
        ''' so it never flips a stored True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [AbonoFamiliaHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Boolean?)(Columns.AbonoFamilia).HasValue
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.AbonoFamilia, Nothing)
                Else
                    Dim v = GetColumnValue(Of Boolean?)(Columns.AbonoFamilia)
                    If value And Not v.HasValue Then
                        SetColumnValue(Columns.AbonoFamilia, False)
                    End If
                End If
            End Set
        End Property

        <XmlAttribute("Deficiente")> _
        Public Property Deficiente() As Boolean
            Get
                ' A null reads as False. Check DeficienteHasValue when null and False must be
                ' handled differently.
                Dim OutputVal = GetColumnValue(Of Boolean?)(Columns.Deficiente)
                If OutputVal.HasValue Then
                    Return OutputVal.Value
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                SetColumnValue(Columns.Deficiente, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting False nulls the flag. Setting True writes False only when the column was null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property [DeficienteHasValue]() As Boolean
            Get
                Return GetColumnValue(Of Boolean?)(Columns.Deficiente).HasValue
            End Get
            Set(ByVal value As Boolean)
                If Not value Then
                    SetColumnValue(Columns.Deficiente, Nothing)
                Else
                    Dim v = GetColumnValue(Of Boolean?)(Columns.Deficiente)
                    If value And Not v.HasValue Then
                        SetColumnValue(Columns.Deficiente, False)
                    End If
                End If
            End Set
        End Property

#End Region

#Region "Methods"
#Region "Shared Insert Methods"
        ''' <summary>
        ''' Creates and saves a new row in one call. No key is passed because the database generates
        ''' it. Every nullable column receives a concrete value, since the property setters have no
        ''' null path; e.g. a missing birth date must be sent as some DateTime.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Pessoal As Integer, ByVal varNomeDescendente As String, ByVal varSexo As String, ByVal varDataNascimento As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varAbonoFamilia As Boolean, ByVal varDeficiente As Boolean)
            Dim item As PessoalDescendente = New PessoalDescendente()

            item.Fk_Pessoal = varFk_Pessoal
            item.NomeDescendente = varNomeDescendente
            item.Sexo = varSexo
            item.DataNascimento = varDataNascimento
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.AbonoFamilia = varAbonoFamilia
            item.Deficiente = varDeficiente

            ' Inside a web request, the web user's name is passed to Save. Otherwise the current
            ' thread principal's name is passed, so that principal needs an identity when this
            ' runs outside a web request.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Shared Update Methods"
        ''' <summary>
        ''' Overwrites every column of the row with the given key, including CreatedOn and
        ''' CreatedBy, without loading the row first. Values not passed again are not kept from the
        ''' stored row.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_PessoalDescendentes As Integer, ByVal varFk_Pessoal As Integer, ByVal varNomeDescendente As String, ByVal varSexo As String, ByVal varDataNascimento As DateTime, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varAbonoFamilia As Boolean, ByVal varDeficiente As Boolean)
            ' The parameterless constructor marks the record new, which the flag change below
            ' undoes.
            Dim item As PessoalDescendente = New PessoalDescendente()

            item.Pk_PessoalDescendentes = varPk_PessoalDescendentes
            item.Fk_Pessoal = varFk_Pessoal
            item.NomeDescendente = varNomeDescendente
            item.Sexo = varSexo
            item.DataNascimento = varDataNascimento
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.AbonoFamilia = varAbonoFamilia
            item.Deficiente = varDeficiente

            ' Marks the record as existing, so Save updates the row with this key instead of
            ' inserting a new one.
            item.IsNew = False

            ' Same choice of user name as in Insert: the web user when a request is active,
            ' otherwise the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#End Region

#Region "Typed Columns"
        ''' <summary>
        ''' Columns are fetched by position, matching the Add order in GetTableSchema: index 0 is
        ''' the key and index 10 is Deficiente. Reordering those Add calls would make these
        ''' properties return the wrong column.
        ''' </summary>
        Public Shared ReadOnly Property Pk_PessoalDescendentesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_PessoalColumn() As TableSchema.TableColumn
            Get
                ' Position 1 is FK_Pessoal, the second column added.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property NomeDescendenteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property SexoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property DataNascimentoColumn() As TableSchema.TableColumn
            Get
                ' Position 4 is DataNascimento, the fifth column added.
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

        Public Shared ReadOnly Property AbonoFamiliaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property DeficienteColumn() As TableSchema.TableColumn
            Get
                ' Position 10 is the last column added, Deficiente.
                Return Schema.Columns(10)
            End Get
        End Property
#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Shared column-name strings used by every property accessor. Each must equal the
        ''' ColumnName set in GetTableSchema, or reads and writes will miss the column.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance field, and this is the
            ''' only role of this field.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_PessoalDescendentes As String = "PK_PessoalDescendentes"
            Public Shared Fk_Pessoal As String = "FK_Pessoal"
            Public Shared NomeDescendente As String = "NomeDescendente"
            Public Shared Sexo As String = "Sexo"
            Public Shared DataNascimento As String = "DataNascimento"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared AbonoFamilia As String = "AbonoFamilia"
            Public Shared Deficiente As String = "Deficiente"

        End Structure
#End Region
    End Class
End Namespace
