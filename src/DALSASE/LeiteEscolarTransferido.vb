' Maps one row of the LE_LeiteEscolarTransferido table onto a SubSonic ActiveRecord, holding the
' date, the two school keys, the transferred amount and audit columns. The first use of the record
' or its Schema property builds the table schema once and registers it with the
' "SubSonicProviderGallerex" provider. Each property reads and writes the base class's column
' store through the names in Columns. Shared Insert and Update build a fresh record, copy every
' argument into it and save it under the current user's identity name. The typed column accessors
' return schema columns by position, so they depend on the order in which the columns are added.
Option Explicit On 
Option Strict On

Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Xml.Serialization




Namespace LorroTix.DALSASE
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the LE_LeiteEscolarTransferido table.
    ''' </summary>
    <Serializable()> _
    Public Class LeiteEscolarTransferido
        Inherits ActiveRecord(Of LeiteEscolarTransferido)
#Region " Constructors "

        ''' <summary>
        ''' Builds an unsaved record: the schema is ensured first so SetDefaults has columns to work
        ''' on, then MarkNew makes the next Save an insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub


        ''' <summary>
        ''' With False, no defaults at all are applied, unlike the parameterless constructor; with
        ''' True, ForceDefaults runs in place of SetDefaults.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Kept separate so the constructors share one defaults step that runs after the schema is
        ''' in place.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the existing row whose primary key equals keyID; MarkNew is not called here, so
        ''' saving this record is meant to update that row.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row matched by one column's value, e.g. ("Fk_EscolaDadora", 3); the column
        ''' name must be one of the Columns names.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region " Schema and Query Accessor "

        ''' <summary>
        ''' Every constructor calls this before touching column values, because values are stored
        ''' against the schema's columns.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema on first access from shared code, so CreateQuery and the typed columns
        ''' work even before any instance is constructed.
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
        ''' Runs its body only while IsSchemaInitialized is False, so repeated constructor calls
        ''' reuse the schema already built.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As New TableSchema.Table("LE_LeiteEscolarTransferido", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns
                Dim colvarPkLeiteEscolarTransferido As New TableSchema.TableColumn(schema)
                colvarPkLeiteEscolarTransferido.ColumnName = "Pk_LeiteEscolarTransferido"
                colvarPkLeiteEscolarTransferido.DataType = DbType.Int32
                ' A MaxLength of 0 is set on every non-text column here; only the two AnsiString
                ' columns carry a length of 255.
                colvarPkLeiteEscolarTransferido.MaxLength = 0
                ' The database assigns this key on insert, which is why the shared Insert never
                ' sets it.
                colvarPkLeiteEscolarTransferido.AutoIncrement = True
                colvarPkLeiteEscolarTransferido.IsNullable = False
                colvarPkLeiteEscolarTransferido.IsPrimaryKey = True
                colvarPkLeiteEscolarTransferido.IsForeignKey = False
                colvarPkLeiteEscolarTransferido.IsReadOnly = False
                schema.Columns.Add(colvarPkLeiteEscolarTransferido)

                Dim colvarData As New TableSchema.TableColumn(schema)
                colvarData.ColumnName = "Data"
                colvarData.DataType = DbType.DateTime
                colvarData.MaxLength = 0
                colvarData.AutoIncrement = False
                colvarData.IsNullable = False
                colvarData.IsPrimaryKey = False
                colvarData.IsForeignKey = False
                colvarData.IsReadOnly = False
                schema.Columns.Add(colvarData)

                Dim colvarFkEscolaDadora As New TableSchema.TableColumn(schema)
                colvarFkEscolaDadora.ColumnName = "Fk_EscolaDadora"
                colvarFkEscolaDadora.DataType = DbType.Int32
                colvarFkEscolaDadora.MaxLength = 0
                colvarFkEscolaDadora.AutoIncrement = False
                colvarFkEscolaDadora.IsNullable = False
                colvarFkEscolaDadora.IsPrimaryKey = False
                colvarFkEscolaDadora.IsForeignKey = False
                colvarFkEscolaDadora.IsReadOnly = False
                schema.Columns.Add(colvarFkEscolaDadora)

                Dim colvarFkEscolaReceptora As New TableSchema.TableColumn(schema)
                colvarFkEscolaReceptora.ColumnName = "Fk_EscolaReceptora"
                colvarFkEscolaReceptora.DataType = DbType.Int32
                colvarFkEscolaReceptora.MaxLength = 0
                colvarFkEscolaReceptora.AutoIncrement = False
                colvarFkEscolaReceptora.IsNullable = False
                colvarFkEscolaReceptora.IsPrimaryKey = False
                colvarFkEscolaReceptora.IsForeignKey = False
                colvarFkEscolaReceptora.IsReadOnly = False
                schema.Columns.Add(colvarFkEscolaReceptora)

                Dim colvarLeiteTransferido As New TableSchema.TableColumn(schema)
                colvarLeiteTransferido.ColumnName = "LeiteTransferido"
                colvarLeiteTransferido.DataType = DbType.Int32
                colvarLeiteTransferido.MaxLength = 0
                colvarLeiteTransferido.AutoIncrement = False
                colvarLeiteTransferido.IsNullable = False
                colvarLeiteTransferido.IsPrimaryKey = False
                colvarLeiteTransferido.IsForeignKey = False
                colvarLeiteTransferido.IsReadOnly = False

                ' Records the database default expression for this column as text; it is stored in
                ' the schema, not evaluated here.
                colvarLeiteTransferido.DefaultSetting = "((0))"
                schema.Columns.Add(colvarLeiteTransferido)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = False
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False

                ' Both CreatedOn and ModifiedOn carry the server-side current-date default, yet
                ' Insert and Update still write explicit values for them.
                colvarCreatedOn.DefaultSetting = "(getdate())"
                schema.Columns.Add(colvarCreatedOn)

                Dim colvarModifiedOn As New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = False
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False

                colvarModifiedOn.DefaultSetting = "(getdate())"
                schema.Columns.Add(colvarModifiedOn)

                Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 255
                colvarCreatedBy.AutoIncrement = False
                ' Only CreatedBy and ModifiedBy are nullable, so they are the only columns that
                ' can hold Nothing.
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 255
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                ' Set before registration so the Schema property stops rebuilding once this block
                ' has run.
                BaseSchema = schema
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("LE_LeiteEscolarTransferido", schema)
            End If
        End Sub

#End Region
#Region " Query Accessor "
        ''' <summary>
        ''' Returns a query bound to this table's schema, triggering the schema build if it has not
        ''' happened yet.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region " Props "

        ''' <summary>
        ''' Each property's XML attribute name matches its column name, so serialized records carry
        ''' the database column names.
        ''' </summary>
        <XmlAttribute("Pk_LeiteEscolarTransferido")> _
        Public Property Pk_LeiteEscolarTransferido() As Integer
            Get
                ' Values come from the base class's column store keyed by the Columns name
                ' strings, so a mismatch between a name string and the schema would break the
                ' read.
                Return GetColumnValue(Of Integer)(Columns.Pk_LeiteEscolarTransferido)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_LeiteEscolarTransferido, value)
            End Set
        End Property

        <XmlAttribute("Data")> _
        Public Property Data() As Date
            Get
                Return GetColumnValue(Of Date)(Columns.Data)
            End Get
            Set(ByVal value As Date)
                ' Only the date portion is not separated; the full Date value, including time, is
                ' stored.
                SetColumnValue(Columns.Data, value)
            End Set
        End Property

        <XmlAttribute("Fk_EscolaDadora")> _
        Public Property Fk_EscolaDadora() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_EscolaDadora)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_EscolaDadora, value)
            End Set
        End Property

        <XmlAttribute("Fk_EscolaReceptora")> _
        Public Property Fk_EscolaReceptora() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_EscolaReceptora)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_EscolaReceptora, value)
            End Set
        End Property

        <XmlAttribute("LeiteTransferido")> _
        Public Property LeiteTransferido() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.LeiteTransferido)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.LeiteTransferido, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As Date
            Get
                Return GetColumnValue(Of Date)(Columns.CreatedOn)
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As Date
            Get
                Return GetColumnValue(Of Date)(Columns.ModifiedOn)
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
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

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region


#Region " Columns Struct "
        ''' <summary>
        ''' Holds the column names as shared strings so property code and callers refer to columns
        ''' without repeating literals.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, which is why
            ''' this field exists alongside the shared names.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_LeiteEscolarTransferido As String = "Pk_LeiteEscolarTransferido"
            Public Shared Data As String = "Data"
            Public Shared Fk_EscolaDadora As String = "Fk_EscolaDadora"
            Public Shared Fk_EscolaReceptora As String = "Fk_EscolaReceptora"
            Public Shared LeiteTransferido As String = "LeiteTransferido"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure
#End Region


#Region " Shared Insert when auto-inc primary "
        ''' <summary>
        ''' Omits the primary key because the column is auto-incremented; the parameterless
        ''' constructor has already applied defaults and marked the record new, so Save inserts.
        ''' </summary>
        Public Shared Sub Insert(ByVal varData As Date, ByVal varFk_EscolaDadora As Integer, ByVal varFk_EscolaReceptora As Integer, ByVal varLeiteTransferido As Integer, ByVal varCreatedOn As Date, ByVal varModifiedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedBy As String)
            Dim item As New LeiteEscolarTransferido()

            item.Data = varData
            item.Fk_EscolaDadora = varFk_EscolaDadora
            item.Fk_EscolaReceptora = varFk_EscolaReceptora
            item.LeiteTransferido = varLeiteTransferido
            item.CreatedOn = varCreatedOn
            item.ModifiedOn = varModifiedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedBy = varModifiedBy

            ' Inside a web request the request user's name is passed to Save; outside one, such as
            ' in a service or test, the thread's principal supplies it.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save((System.Web.HttpContext.Current.User.Identity.Name))
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region


#Region " Shared Update "
        ''' <summary>
        ''' Writes every column of the row identified by varPk_LeiteEscolarTransferido without
        ''' loading it first, so CreatedOn and CreatedBy are overwritten with whatever the caller
        ''' passes.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_LeiteEscolarTransferido As Integer, ByVal varData As Date, ByVal varFk_EscolaDadora As Integer, ByVal varFk_EscolaReceptora As Integer, ByVal varLeiteTransferido As Integer, ByVal varCreatedOn As Date, ByVal varModifiedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedBy As String)
            Dim item As New LeiteEscolarTransferido()

            item.Pk_LeiteEscolarTransferido = varPk_LeiteEscolarTransferido
            item.Data = varData
            item.Fk_EscolaDadora = varFk_EscolaDadora
            item.Fk_EscolaReceptora = varFk_EscolaReceptora
            item.LeiteTransferido = varLeiteTransferido
            item.CreatedOn = varCreatedOn
            item.ModifiedOn = varModifiedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedBy = varModifiedBy

            ' Clearing IsNew is what makes Save issue an update for the given key instead of an
            ' insert.
            item.IsNew = False

            ' The user name is chosen the same way as in Insert, preferring the web request's user
            ' when one exists.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save((System.Web.HttpContext.Current.User.Identity.Name))
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region " Typed Columns "


        ''' <summary>
        ''' The indexes 0 to 8 follow the order of the Columns.Add calls in GetTableSchema;
        ''' inserting or reordering a column there shifts every accessor below.
        ''' </summary>
        Public Shared ReadOnly Property Pk_LeiteEscolarTransferidoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property DataColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EscolaDadoraColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EscolaReceptoraColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property LeiteTransferidoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        ''' <summary>
        ''' Index 8 is the last column added, ModifiedBy.
        ''' </summary>
        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property


#End Region


    End Class

End Namespace
