' Maps one database table onto an active-record object built on SubSonic, so a row can be created,
' loaded, changed and saved through typed properties. A single shared schema is built from column
' metadata on first use and registered with the data provider. Every constructor and the Schema
' property build that schema first, before defaults or data are touched. Each property reads and
' writes through GetColumnValue/SetColumnValue, keyed by the exact column names held in Columns;
' nullable integer and date columns appear as plain values with a paired HasValue flag, using 0 or
' 1 Jan 1900 as placeholders for NULL. The shared Insert and Update helpers fill a fresh instance
' and save it under the current web or thread user name, and the second class is a typed list that
' can prune its items in memory against its stored Where conditions.
Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data
Imports System.Web
Imports System.Threading
Imports System.Xml.Serialization

Namespace LorroTix.DALPESSOAL

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the FicheiroADM table.
    ''' </summary>
    <Serializable()> _
    Public Class FicheiroADM
        Inherits ActiveRecord(Of FicheiroADM)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Constructor for a brand-new row. The schema is ensured first so that the column
        ''' definitions exist before defaults are applied. MarkNew then flags the object so that a
        ''' later Save inserts a row rather than updating one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is True, ForceDefaults takes the place of SetDefaults. When it
        ''' is False, no defaults are applied at all and every column starts unset. In both cases
        ''' the object is marked new, so Save inserts.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Single point through which the other constructors apply SetDefaults, so they all share
        ''' the same default behaviour.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key. Defaults are set first and are then overwritten by
        ''' whatever LoadByKey reads, so the object is not marked new here.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub


        ''' <summary>
        ''' Loads by matching one column to a value, for example New
        ''' FicheiroADM(FicheiroADM.Columns.Ano, 2020). The column name must be the database
        ''' spelling, which is why the Columns fields are the reliable source for it.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Runs at the start of every constructor and from Schema. Calling it repeatedly costs
        ''' little, because GetTableSchema builds only while IsSchemaInitialized is false.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Builds the schema lazily on first access. This lets the shared members (CreateQuery, the
        ''' column accessors) work before any instance has been constructed.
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
        ''' The order of the Columns.Add calls below fixes each column's index in Schema.Columns.
        ''' The Schema Accessor properties depend on those indexes (0 is the primary key, 16 is
        ''' DeletedBy), so inserting or reordering a column here shifts every index they use.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("FicheiroADM", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
                schema.Columns = New TableSchema.TableColumnCollection()
                ' Queries built from this schema address the table under the dbo schema owner.
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_FicheiroADM As New TableSchema.TableColumn(schema)
                ' Int32 identity primary key. Because AutoIncrement is True, the database
                ' generates the value, which is why Insert never assigns Pk_FicheiroADM.
                colvarPk_FicheiroADM.ColumnName = "PK_FicheiroADM"
                colvarPk_FicheiroADM.DataType = DbType.Int32
                ' MaxLength 0 is used for every non-text column in this table. Only the AnsiString
                ' columns carry a real length.
                colvarPk_FicheiroADM.MaxLength = 0
                colvarPk_FicheiroADM.AutoIncrement = True
                colvarPk_FicheiroADM.IsNullable = False
                colvarPk_FicheiroADM.IsPrimaryKey = True
                colvarPk_FicheiroADM.IsForeignKey = False
                colvarPk_FicheiroADM.IsReadOnly = False
                schema.Columns.Add(colvarPk_FicheiroADM)

                ' Despite its prefix, this column has IsForeignKey False, so no relationship
                ' metadata is declared for it. It is nullable, which is why the property is paired
                ' with Fk_EscolaHasValue.
                Dim colvarFk_Escola As New TableSchema.TableColumn(schema)
                colvarFk_Escola.ColumnName = "FK_Escola"
                colvarFk_Escola.DataType = DbType.Int32
                colvarFk_Escola.MaxLength = 0
                colvarFk_Escola.AutoIncrement = False
                colvarFk_Escola.IsNullable = True
                colvarFk_Escola.IsPrimaryKey = False
                colvarFk_Escola.IsForeignKey = False
                colvarFk_Escola.IsReadOnly = False
                schema.Columns.Add(colvarFk_Escola)

                ' Ano and Mes are plain nullable Int32 columns. Nothing in the schema or in the
                ' properties restricts their range, so any integer is accepted.
                Dim colvarAno As New TableSchema.TableColumn(schema)
                colvarAno.ColumnName = "Ano"
                colvarAno.DataType = DbType.Int32
                colvarAno.MaxLength = 0
                colvarAno.AutoIncrement = False
                colvarAno.IsNullable = True
                colvarAno.IsPrimaryKey = False
                colvarAno.IsForeignKey = False
                colvarAno.IsReadOnly = False
                schema.Columns.Add(colvarAno)

                Dim colvarMes As New TableSchema.TableColumn(schema)
                colvarMes.ColumnName = "Mes"
                colvarMes.DataType = DbType.Int32
                colvarMes.MaxLength = 0
                colvarMes.AutoIncrement = False
                colvarMes.IsNullable = True
                colvarMes.IsPrimaryKey = False
                colvarMes.IsForeignKey = False
                colvarMes.IsReadOnly = False
                schema.Columns.Add(colvarMes)

                Dim colvarTipoDesconto As New TableSchema.TableColumn(schema)
                colvarTipoDesconto.ColumnName = "TipoDesconto"
                ' AnsiString maps to a non-Unicode text column. MaxLength 50 records the declared
                ' width, and the string properties do not trim values against it.
                colvarTipoDesconto.DataType = DbType.AnsiString
                colvarTipoDesconto.MaxLength = 50
                colvarTipoDesconto.AutoIncrement = False
                colvarTipoDesconto.IsNullable = True
                colvarTipoDesconto.IsPrimaryKey = False
                colvarTipoDesconto.IsForeignKey = False
                colvarTipoDesconto.IsReadOnly = False
                schema.Columns.Add(colvarTipoDesconto)

                Dim colvarCodigoServico As New TableSchema.TableColumn(schema)
                colvarCodigoServico.ColumnName = "CodigoServico"
                colvarCodigoServico.DataType = DbType.AnsiString
                colvarCodigoServico.MaxLength = 50
                colvarCodigoServico.AutoIncrement = False
                colvarCodigoServico.IsNullable = True
                colvarCodigoServico.IsPrimaryKey = False
                colvarCodigoServico.IsForeignKey = False
                colvarCodigoServico.IsReadOnly = False
                schema.Columns.Add(colvarCodigoServico)

                Dim colvarNipc As New TableSchema.TableColumn(schema)
                ' The database spelling is upper-case NIPC while the property is called Nipc. The
                ' Columns.Nipc field carries the exact database spelling used for lookups.
                colvarNipc.ColumnName = "NIPC"
                colvarNipc.DataType = DbType.AnsiString
                colvarNipc.MaxLength = 50
                colvarNipc.AutoIncrement = False
                colvarNipc.IsNullable = True
                colvarNipc.IsPrimaryKey = False
                colvarNipc.IsForeignKey = False
                colvarNipc.IsReadOnly = False
                schema.Columns.Add(colvarNipc)

                Dim colvarNome As New TableSchema.TableColumn(schema)
                colvarNome.ColumnName = "Nome"
                colvarNome.DataType = DbType.AnsiString
                ' Nome is the widest text column, at 255, against 50 for the other descriptive
                ' strings.
                colvarNome.MaxLength = 255
                colvarNome.AutoIncrement = False
                colvarNome.IsNullable = True
                colvarNome.IsPrimaryKey = False
                colvarNome.IsForeignKey = False
                colvarNome.IsReadOnly = False
                schema.Columns.Add(colvarNome)

                Dim colvarReferenciaDUC As New TableSchema.TableColumn(schema)
                colvarReferenciaDUC.ColumnName = "ReferenciaDUC"
                colvarReferenciaDUC.DataType = DbType.AnsiString
                colvarReferenciaDUC.MaxLength = 50
                colvarReferenciaDUC.AutoIncrement = False
                colvarReferenciaDUC.IsNullable = True
                colvarReferenciaDUC.IsPrimaryKey = False
                colvarReferenciaDUC.IsForeignKey = False
                colvarReferenciaDUC.IsReadOnly = False
                schema.Columns.Add(colvarReferenciaDUC)

                Dim colvarRetencaoOE As New TableSchema.TableColumn(schema)
                colvarRetencaoOE.ColumnName = "RetencaoOE"
                colvarRetencaoOE.DataType = DbType.AnsiString
                colvarRetencaoOE.MaxLength = 50
                colvarRetencaoOE.AutoIncrement = False
                colvarRetencaoOE.IsNullable = True
                colvarRetencaoOE.IsPrimaryKey = False
                colvarRetencaoOE.IsForeignKey = False
                colvarRetencaoOE.IsReadOnly = False
                schema.Columns.Add(colvarRetencaoOE)

                Dim colvarNumeroFicheiro As New TableSchema.TableColumn(schema)
                colvarNumeroFicheiro.ColumnName = "NumeroFicheiro"
                ' NumeroFicheiro is a nullable Int32, surfaced through the same 0-for-NULL pattern
                ' as Ano and Mes.
                colvarNumeroFicheiro.DataType = DbType.Int32
                colvarNumeroFicheiro.MaxLength = 0
                colvarNumeroFicheiro.AutoIncrement = False
                colvarNumeroFicheiro.IsNullable = True
                colvarNumeroFicheiro.IsPrimaryKey = False
                colvarNumeroFicheiro.IsForeignKey = False
                colvarNumeroFicheiro.IsReadOnly = False
                schema.Columns.Add(colvarNumeroFicheiro)

                ' The six audit columns (Created, Modified, Deleted, each with On and By) are all
                ' nullable. The dates are DateTime, and the By columns are AnsiString up to 250
                ' characters.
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

                Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schema.Columns.Add(colvarCreatedBy)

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

                ' Assigned only after all seventeen columns have been added, so Schema returns the
                ' complete column list.
                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("FicheiroADM", schema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a SubSonic Query over this table. It goes through the Schema property, so it
        ''' also works when no schema has been built yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"
        ''' <summary>
        ''' The primary key is read as a plain Integer with no NULL handling, because the column is
        ''' declared non-nullable. Its setter is what lets Update target an existing row.
        ''' </summary>
        <XmlAttribute("Pk_FicheiroADM")> _
        Public Property Pk_FicheiroADM() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_FicheiroADM)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_FicheiroADM, value)
            End Set
        End Property

        <XmlAttribute("Fk_Escola")> _
        Public Property Fk_Escola() As Integer
            Get
                ' The getter turns database NULL into 0, so a returned 0 can mean either a stored
                ' 0 or no value. Fk_EscolaHasValue tells the two apart.
                Dim theData As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_Escola)
                If Not theData.HasValue Then
                    Return 0
                Else
                    Return theData.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Escola, value)
            End Set
        End Property
        ''' <summary>
        ''' Reading gives True only when the stored value is not NULL. Writing False stores NULL.
        ''' Writing True stores 0 only if the column is currently NULL, so an existing value
        ''' survives: with 7 stored, setting True keeps 7, while setting False and then True leaves
        ''' 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_EscolaHasValue() As Boolean
            Get
                Return Not (GetColumnValue(Of Int32?)(Columns.Fk_Escola) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                Dim theData As Int32? = GetColumnValue(Of Int32?)(Columns.Fk_Escola)
                If Not (value) Then
                    SetColumnValue(Columns.Fk_Escola, Nothing)
                ElseIf value And theData Is Nothing Then
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Ano")> _
        Public Property Ano() As Integer
            Get
                ' Same NULL-to-0 mapping as Fk_Escola. Ano = 0 is therefore ambiguous unless
                ' AnoHasValue is checked.
                Dim theData As Int32? = GetColumnValue(Of Int32?)(Columns.Ano)
                If Not theData.HasValue Then
                    Return 0
                Else
                    Return theData.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Ano, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property AnoHasValue() As Boolean
            Get
                Return Not (GetColumnValue(Of Int32?)(Columns.Ano) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                ' Current value is read first so that setting True does not overwrite a real year
                ' with the 0 placeholder.
                Dim theData As Int32? = GetColumnValue(Of Int32?)(Columns.Ano)
                If Not (value) Then
                    SetColumnValue(Columns.Ano, Nothing)
                ElseIf value And theData Is Nothing Then
                    SetColumnValue(Columns.Ano, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Mes")> _
        Public Property Mes() As Integer
            Get
                ' Month is returned as stored, with no 1–12 check, and NULL reads as 0.
                Dim theData As Int32? = GetColumnValue(Of Int32?)(Columns.Mes)
                If Not theData.HasValue Then
                    Return 0
                Else
                    Return theData.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Mes, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property MesHasValue() As Boolean
            Get
                Return Not (GetColumnValue(Of Int32?)(Columns.Mes) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                ' Same rule as AnoHasValue: False clears to NULL, and True only fills a NULL with
                ' 0.
                Dim theData As Int32? = GetColumnValue(Of Int32?)(Columns.Mes)
                If Not (value) Then
                    SetColumnValue(Columns.Mes, Nothing)
                ElseIf value And theData Is Nothing Then
                    SetColumnValue(Columns.Mes, 0)
                End If
            End Set
        End Property

        <XmlAttribute("TipoDesconto")> _
        Public Property TipoDesconto() As String
            Get
                ' String columns pass through unchanged. Nothing stays Nothing and is stored as
                ' NULL, so no HasValue companion is needed.
                Return GetColumnValue(Of String)(Columns.TipoDesconto)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.TipoDesconto, value)
            End Set
        End Property

        <XmlAttribute("CodigoServico")> _
        Public Property CodigoServico() As String
            Get
                Return GetColumnValue(Of String)(Columns.CodigoServico)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CodigoServico, value)
            End Set
        End Property

        <XmlAttribute("Nipc")> _
        Public Property Nipc() As String
            Get
                ' Reads and writes the column spelled NIPC in the database, through Columns.Nipc.
                Return GetColumnValue(Of String)(Columns.Nipc)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nipc, value)
            End Set
        End Property

        <XmlAttribute("Nome")> _
        Public Property Nome() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nome)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nome, value)
            End Set
        End Property

        <XmlAttribute("ReferenciaDUC")> _
        Public Property ReferenciaDUC() As String
            Get
                Return GetColumnValue(Of String)(Columns.ReferenciaDUC)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ReferenciaDUC, value)
            End Set
        End Property

        <XmlAttribute("RetencaoOE")> _
        Public Property RetencaoOE() As String
            Get
                Return GetColumnValue(Of String)(Columns.RetencaoOE)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.RetencaoOE, value)
            End Set
        End Property

        <XmlAttribute("NumeroFicheiro")> _
        Public Property NumeroFicheiro() As Integer
            Get
                ' NULL reads as 0, the same as the other nullable integers, and
                ' NumeroFicheiroHasValue separates a stored 0 from no value.
                Dim theData As Int32? = GetColumnValue(Of Int32?)(Columns.NumeroFicheiro)
                If Not theData.HasValue Then
                    Return 0
                Else
                    Return theData.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NumeroFicheiro, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property NumeroFicheiroHasValue() As Boolean
            Get
                Return Not (GetColumnValue(Of Int32?)(Columns.NumeroFicheiro) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                ' Setting True on a NULL stores 0. Setting True on an existing number leaves it
                ' unchanged.
                Dim theData As Int32? = GetColumnValue(Of Int32?)(Columns.NumeroFicheiro)
                If Not (value) Then
                    SetColumnValue(Columns.NumeroFicheiro, Nothing)
                ElseIf value And theData Is Nothing Then
                    SetColumnValue(Columns.NumeroFicheiro, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' A NULL date is returned as 1 Jan 1900 rather than DateTime.MinValue. A stored
                ' 1900-01-01 therefore looks the same as NULL unless CreatedOnHasValue is checked.
                Dim result As DateTime
                Dim theData As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not theData.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = theData.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return Not (GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                ' Setting True on a NULL writes the 1 Jan 1900 placeholder, the same value the
                ' getter reports for NULL. Setting True on an existing date leaves it unchanged.
                Dim theData As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not (value) Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And theData Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' Same rule as CreatedOn: NULL becomes 1 Jan 1900.
                Dim result As DateTime
                Dim theData As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not theData.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = theData.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return Not (GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                ' False clears ModifiedOn to NULL, and True fills a NULL with 1 Jan 1900.
                Dim theData As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not (value) Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And theData Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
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

        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                ' Same 1 Jan 1900 placeholder for a NULL DeletedOn. A row with no deletion date
                ' therefore reads as 1900-01-01 here.
                Dim result As DateTime
                Dim theData As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                If Not theData.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = theData.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                Return Not (GetColumnValue(Of DateTime?)(Columns.DeletedOn) Is Nothing)
            End Get
            Set(ByVal value As Boolean)
                ' False clears DeletedOn to NULL, and True fills only a NULL with the placeholder.
                Dim theData As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
                If Not (value) Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And theData Is Nothing Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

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

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the exact database column names used by every property accessor and by
        ''' LoadByParam-style lookups. They are plain Shared fields rather than constants, so each
        ''' accessor reads the current value at call time.
        ''' </summary>
        Public Structure Columns

            Dim x As Integer
            ''' <summary>
            ''' The value is the database spelling PK_FicheiroADM, which differs in case from the
            ''' property name.
            ''' </summary>
            Public Shared Pk_FicheiroADM As String = "PK_FicheiroADM"
            Public Shared Fk_Escola As String = "FK_Escola"
            Public Shared Ano As String = "Ano"
            Public Shared Mes As String = "Mes"
            Public Shared TipoDesconto As String = "TipoDesconto"
            Public Shared CodigoServico As String = "CodigoServico"
            Public Shared Nipc As String = "NIPC"
            Public Shared Nome As String = "Nome"
            Public Shared ReferenciaDUC As String = "ReferenciaDUC"
            Public Shared RetencaoOE As String = "RetencaoOE"
            Public Shared NumeroFicheiro As String = "NumeroFicheiro"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared DeletedOn As String = "DeletedOn"
            Public Shared DeletedBy As String = "DeletedBy"
        End Structure

#End Region
#Region "Shared Query Methods"
        ''' <summary>
        ''' Creates a new instance, which applies defaults and marks it new, copies every argument
        ''' onto it and saves it as an insert. The primary key is not a parameter because the
        ''' database generates it. The integer and date parameters are non-nullable, so this path
        ''' always writes a value to those columns: an unknown month passed as 0 is stored as 0, not
        ''' NULL.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varTipoDesconto As String, ByVal varCodigoServico As String, ByVal varNipc As String, ByVal varNome As String, ByVal varReferenciaDUC As String, ByVal varRetencaoOE As String, ByVal varNumeroFicheiro As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As New FicheiroADM()

            item.Fk_Escola = varFk_Escola

            item.Ano = varAno

            item.Mes = varMes

            item.TipoDesconto = varTipoDesconto

            item.CodigoServico = varCodigoServico

            item.Nipc = varNipc

            item.Nome = varNome

            item.ReferenciaDUC = varReferenciaDUC

            item.RetencaoOE = varRetencaoOE

            item.NumeroFicheiro = varNumeroFicheiro

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' The audit user for Save is the web request's user name when a request context
            ' exists. Otherwise it is the thread principal's name, for example in a service or
            ' batch process.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
        ''' <summary>
        ''' Builds a fresh object instead of loading the row, so every column is overwritten with
        ''' the supplied arguments, including the audit dates and names. There is no partial update:
        ''' an omitted value would be written as 0, Nothing or the supplied date.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_FicheiroADM As Integer, ByVal varFk_Escola As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varTipoDesconto As String, ByVal varCodigoServico As String, ByVal varNipc As String, ByVal varNome As String, ByVal varReferenciaDUC As String, ByVal varRetencaoOE As String, ByVal varNumeroFicheiro As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As New FicheiroADM()

            ' The primary key identifies which existing row the save will overwrite.
            item.Pk_FicheiroADM = varPk_FicheiroADM

            item.Fk_Escola = varFk_Escola

            item.Ano = varAno

            item.Mes = varMes

            item.TipoDesconto = varTipoDesconto

            item.CodigoServico = varCodigoServico

            item.Nipc = varNipc

            item.Nome = varNome

            item.ReferenciaDUC = varReferenciaDUC

            item.RetencaoOE = varRetencaoOE

            item.NumeroFicheiro = varNumeroFicheiro

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' Without this line the object would still be marked new from its constructor, and
            ' Save would insert a second row instead of updating the row whose key was set above.
            item.IsNew = False
            ' The same user-name choice as Insert: the web user when present, otherwise the thread
            ' principal.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region
#Region "Schema Accessor"
        ''' <summary>
        ''' Each accessor returns a column by its position in Schema.Columns. The positions follow
        ''' the Add order in GetTableSchema exactly, starting with the primary key at 0.
        ''' </summary>
        Public Shared ReadOnly Property Pk_FicheiroADMColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
            Get
                ' Index 1 is FK_Escola, the second column added.
                Return Schema.Columns(1)
            End Get
        End Property
        Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        Public Shared ReadOnly Property TipoDescontoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        Public Shared ReadOnly Property CodigoServicoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        Public Shared ReadOnly Property NipcColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property
        Public Shared ReadOnly Property NomeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        Public Shared ReadOnly Property ReferenciaDUCColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        Public Shared ReadOnly Property RetencaoOEColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        Public Shared ReadOnly Property NumeroFicheiroColumn() As TableSchema.TableColumn
            Get
                ' Index 10 is NumeroFicheiro, the last business column before the audit columns.
                Return Schema.Columns(10)
            End Get
        End Property
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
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
                ' Index 16 is the last of the seventeen columns.
                Return Schema.Columns(16)
            End Get
        End Property
#End Region

    End Class

    ''' <summary>
    ''' Strongly-typed collection for the FicheiroADMValore class.
    ''' </summary>
    <Serializable()> _
    Public Class FicheiroADMValoreCollection
        Inherits ActiveList(Of FicheiroADMValore, FicheiroADMValoreCollection)

        ''' <summary>
        ''' Empty constructor; the list starts with no items.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Removes, in place, every item that fails any stored Where condition, then returns the
        ''' same collection. Each condition's column name is matched to a public instance property
        ''' by name, ignoring case. Only Equals comparisons are evaluated, so a condition of any
        ''' other kind never removes an item.
        ''' </summary>
        Public Function Filter() As FicheiroADMValoreCollection
            ' Walking from the last index down means a removal only shifts items that have already
            ' been visited. For example, with three items, removing index 2 leaves indexes 0 and 1
            ' exactly where the loop will look for them next.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As FicheiroADMValore = Me(i)
                For Each w As SubSonic.Where In wheres
                    Dim removeIt As Boolean = False
                    ' IgnoreCase lets a database-style name such as NIPC find the property Nipc.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        ' The property value is read by reflection, so each condition's value is
                        ' compared against the object's current in-memory state, not the database.
                        Dim val As Object = pi.GetValue(item, Nothing)
                        Select Case w.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares the boxed values by type and value. A
                                ' stored parameter of a different numeric type, such as a Long 5
                                ' against an Integer property holding 5, counts as unequal, and
                                ' the item is removed.
                                If Not Object.Equals(val, w.ParameterValue) Then
                                    removeIt = True
                                End If
                        End Select
                    End If
                    If removeIt Then
                        ' Once an item fails one condition it is removed, and Exit For skips the
                        ' remaining conditions, since the item is no longer in the list.
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returning Me lets the call be chained, and no new collection is created.
            Return Me
        End Function

    End Class

End Namespace
