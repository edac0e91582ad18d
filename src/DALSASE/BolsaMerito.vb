' Maps one row of the dbo.S_BolsaMerito table onto a SubSonic ActiveRecord object with typed
' properties for its sixteen columns. The table schema is built once in code, stored in the shared
' base schema and registered with the SubSonicProviderGallerex provider. Every constructor, the
' Schema property and the typed column accessors go through that setup first. Properties read and
' write through the base class column store by the names in the Columns structure. The shared
' Insert and Update build a throwaway instance from their arguments and save it under the current
' web or thread user name.
Option Strict Off
Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlQuery
Imports SubSonic.Utilities
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Namespace LorroTix.DALSASE
    ''' <summary>
    ''' Serializable, with XmlAttribute names on the value properties and XmlIgnore on the HasValue
    ''' companions. An XML round trip therefore carries the plain value but not whether the column
    ''' was null, so a NULL integer column comes back as a stored 0.
    ''' </summary>
    <Serializable()> _
    Public Class BolsaMerito
        Inherits ActiveRecord(Of BolsaMerito)
#Region " Constructors "
        ''' <summary>
        ''' Constructor for a row to be inserted. SetSQLProps runs first so the schema is registered
        ''' before any column value is touched, then defaults are applied, and MarkNew makes a later
        ''' Save insert rather than update.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' With useDatabaseDefaults True, ForceDefaults runs instead of SetDefaults. With False,
        ''' neither runs, so columns start without the defaults the parameterless constructor
        ''' applies. Either way MarkNew makes the next Save an insert.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Wrapper so the default, key and parameter constructors apply SetDefaults in the same
        ''' way, after the schema exists.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID. Defaults are set before loading, so any
        ''' column the load fills overwrites them. MarkNew is not called here, which leaves the new
        ''' or existing state to LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by an arbitrary column and value, for example New(Columns.Fk_Candidatura, 12). The
        ''' name should be one of the strings in Columns so it matches a column registered in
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
        ''' Shared entry point used by the constructors and by Schema. It only delegates; the
        ''' one-time guard lives in GetTableSchema.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' Builds the schema lazily when shared code such as CreateQuery or the typed
                ' column accessors runs before any instance has been constructed.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        Private Shared Sub GetTableSchema()
            ' The IsSchemaInitialized guard keeps the table from being rebuilt and added to the
            ' provider again on every constructor call.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schemaTable As TableSchema.Table = New TableSchema.Table("S_BolsaMerito", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                ' The collection starts empty. The order of the Add calls below fixes each
                ' column's index, 0 to 15, and the accessors in the Typed Columns region read
                ' columns by that position.
                schemaTable.Columns = New TableSchema.TableColumnCollection()
                schemaTable.SchemaName = "dbo"

                'Columns
                Dim colvarPkBolsaMerito As New TableSchema.TableColumn(schemaTable)
                colvarPkBolsaMerito.ColumnName = "PK_BolsaMerito"
                colvarPkBolsaMerito.DataType = DbType.Int32
                colvarPkBolsaMerito.MaxLength = 0
                ' AutoIncrement together with IsPrimaryKey marks PK_BolsaMerito as a value the
                ' database assigns. That is why Insert never sets Pk_BolsaMerito, while Update
                ' needs it to pick the row.
                colvarPkBolsaMerito.AutoIncrement = True
                colvarPkBolsaMerito.IsNullable = False
                colvarPkBolsaMerito.IsPrimaryKey = True
                colvarPkBolsaMerito.IsForeignKey = False
                colvarPkBolsaMerito.IsReadOnly = False

                schemaTable.Columns.Add(colvarPkBolsaMerito)

                Dim colvarFkCandidatura As New TableSchema.TableColumn(schemaTable)
                colvarFkCandidatura.ColumnName = "FK_Candidatura"
                colvarFkCandidatura.DataType = DbType.Int32
                colvarFkCandidatura.MaxLength = 0
                colvarFkCandidatura.AutoIncrement = False
                ' Every column after the primary key is declared nullable. The matching non-string
                ' properties below each pair the value with a HasValue flag so NULL can be read
                ' and written.
                colvarFkCandidatura.IsNullable = True
                colvarFkCandidatura.IsPrimaryKey = False
                colvarFkCandidatura.IsForeignKey = False
                colvarFkCandidatura.IsReadOnly = False

                schemaTable.Columns.Add(colvarFkCandidatura)

                Dim colvarNomeEscolaConclusao As New TableSchema.TableColumn(schemaTable)
                colvarNomeEscolaConclusao.ColumnName = "NomeEscolaConclusao"
                colvarNomeEscolaConclusao.DataType = DbType.AnsiString
                ' AnsiString with MaxLength 255 describes a non-Unicode text column of up to 255
                ' characters. The property for it performs no length check of its own.
                colvarNomeEscolaConclusao.MaxLength = 255
                colvarNomeEscolaConclusao.AutoIncrement = False
                colvarNomeEscolaConclusao.IsNullable = True
                colvarNomeEscolaConclusao.IsPrimaryKey = False
                colvarNomeEscolaConclusao.IsForeignKey = False
                colvarNomeEscolaConclusao.IsReadOnly = False

                schemaTable.Columns.Add(colvarNomeEscolaConclusao)

                Dim colvarAnoLectivoConclusao As New TableSchema.TableColumn(schemaTable)
                colvarAnoLectivoConclusao.ColumnName = "AnoLectivoConclusao"
                colvarAnoLectivoConclusao.DataType = DbType.Int32
                colvarAnoLectivoConclusao.MaxLength = 0
                colvarAnoLectivoConclusao.AutoIncrement = False
                colvarAnoLectivoConclusao.IsNullable = True
                colvarAnoLectivoConclusao.IsPrimaryKey = False
                colvarAnoLectivoConclusao.IsForeignKey = False
                colvarAnoLectivoConclusao.IsReadOnly = False

                schemaTable.Columns.Add(colvarAnoLectivoConclusao)

                Dim colvarFkAnoConclusao As New TableSchema.TableColumn(schemaTable)
                colvarFkAnoConclusao.ColumnName = "FK_AnoConclusao"
                colvarFkAnoConclusao.DataType = DbType.Int32
                colvarFkAnoConclusao.MaxLength = 0
                colvarFkAnoConclusao.AutoIncrement = False
                colvarFkAnoConclusao.IsNullable = True
                colvarFkAnoConclusao.IsPrimaryKey = False
                colvarFkAnoConclusao.IsForeignKey = False
                colvarFkAnoConclusao.IsReadOnly = False

                schemaTable.Columns.Add(colvarFkAnoConclusao)

                Dim colvarMediaConclusao As New TableSchema.TableColumn(schemaTable)
                colvarMediaConclusao.ColumnName = "MediaConclusao"
                ' The only floating-point column. It is read through Double?, so a NULL comes back
                ' as 0.0 from MediaConclusao.
                colvarMediaConclusao.DataType = DbType.Double
                colvarMediaConclusao.MaxLength = 0
                colvarMediaConclusao.AutoIncrement = False
                colvarMediaConclusao.IsNullable = True
                colvarMediaConclusao.IsPrimaryKey = False
                colvarMediaConclusao.IsForeignKey = False
                colvarMediaConclusao.IsReadOnly = False

                schemaTable.Columns.Add(colvarMediaConclusao)

                Dim colvarFkAnoActual As New TableSchema.TableColumn(schemaTable)
                colvarFkAnoActual.ColumnName = "FK_AnoActual"
                colvarFkAnoActual.DataType = DbType.Int32
                colvarFkAnoActual.MaxLength = 0
                colvarFkAnoActual.AutoIncrement = False
                colvarFkAnoActual.IsNullable = True
                colvarFkAnoActual.IsPrimaryKey = False
                colvarFkAnoActual.IsForeignKey = False
                colvarFkAnoActual.IsReadOnly = False

                schemaTable.Columns.Add(colvarFkAnoActual)

                Dim colvarAtribuirBolsa As New TableSchema.TableColumn(schemaTable)
                colvarAtribuirBolsa.ColumnName = "AtribuirBolsa"
                ' A nullable boolean, so the column has three states (True, False, NULL), while
                ' AtribuirBolsa alone exposes only two.
                colvarAtribuirBolsa.DataType = DbType.Boolean
                colvarAtribuirBolsa.MaxLength = 0
                colvarAtribuirBolsa.AutoIncrement = False
                colvarAtribuirBolsa.IsNullable = True
                colvarAtribuirBolsa.IsPrimaryKey = False
                colvarAtribuirBolsa.IsForeignKey = False
                colvarAtribuirBolsa.IsReadOnly = False

                schemaTable.Columns.Add(colvarAtribuirBolsa)

                Dim colvarMotivoNaoAtribuirBolsa As New TableSchema.TableColumn(schemaTable)
                colvarMotivoNaoAtribuirBolsa.ColumnName = "MotivoNaoAtribuirBolsa"
                colvarMotivoNaoAtribuirBolsa.DataType = DbType.AnsiString
                colvarMotivoNaoAtribuirBolsa.MaxLength = 255
                colvarMotivoNaoAtribuirBolsa.AutoIncrement = False
                colvarMotivoNaoAtribuirBolsa.IsNullable = True
                colvarMotivoNaoAtribuirBolsa.IsPrimaryKey = False
                colvarMotivoNaoAtribuirBolsa.IsForeignKey = False
                colvarMotivoNaoAtribuirBolsa.IsReadOnly = False

                schemaTable.Columns.Add(colvarMotivoNaoAtribuirBolsa)

                Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' A nullable DateTime in the schema. The 1900-01-01 value returned for NULL by the
                ' CreatedOn property exists only in this class's code, not in the table
                ' definition.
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
                ' CreatedBy and ModifiedBy hold up to 50 characters. Insert and Update set them
                ' from their arguments and also hand the current identity name to Save.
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

                Dim colvarFkEncargo1P_Unused As New TableSchema.TableColumn(schemaTable)
                ' The database name keeps a lower-case "unused" suffix. The string in Columns must
                ' use that exact spelling, even though the property names capitalize it.
                colvarFkEncargo1P_Unused.ColumnName = "FK_Encargo1P_unused"
                colvarFkEncargo1P_Unused.DataType = DbType.Int32
                colvarFkEncargo1P_Unused.MaxLength = 0
                colvarFkEncargo1P_Unused.AutoIncrement = False
                colvarFkEncargo1P_Unused.IsNullable = True
                colvarFkEncargo1P_Unused.IsPrimaryKey = False
                colvarFkEncargo1P_Unused.IsForeignKey = False
                colvarFkEncargo1P_Unused.IsReadOnly = False

                schemaTable.Columns.Add(colvarFkEncargo1P_Unused)

                Dim colvarFkEncargo2P_Unused As New TableSchema.TableColumn(schemaTable)
                colvarFkEncargo2P_Unused.ColumnName = "FK_Encargo2P_unused"
                colvarFkEncargo2P_Unused.DataType = DbType.Int32
                colvarFkEncargo2P_Unused.MaxLength = 0
                colvarFkEncargo2P_Unused.AutoIncrement = False
                colvarFkEncargo2P_Unused.IsNullable = True
                colvarFkEncargo2P_Unused.IsPrimaryKey = False
                colvarFkEncargo2P_Unused.IsForeignKey = False
                colvarFkEncargo2P_Unused.IsReadOnly = False

                schemaTable.Columns.Add(colvarFkEncargo2P_Unused)

                Dim colvarFkEncargo3P_Unused As New TableSchema.TableColumn(schemaTable)
                colvarFkEncargo3P_Unused.ColumnName = "FK_Encargo3P_unused"
                colvarFkEncargo3P_Unused.DataType = DbType.Int32
                colvarFkEncargo3P_Unused.MaxLength = 0
                colvarFkEncargo3P_Unused.AutoIncrement = False
                colvarFkEncargo3P_Unused.IsNullable = True
                colvarFkEncargo3P_Unused.IsPrimaryKey = False
                colvarFkEncargo3P_Unused.IsForeignKey = False
                colvarFkEncargo3P_Unused.IsReadOnly = False

                schemaTable.Columns.Add(colvarFkEncargo3P_Unused)

                ' Assigned before registration, so Schema returns the same table object that the
                ' provider holds.
                BaseSchema = schemaTable
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("S_BolsaMerito", schemaTable)
            End If
        End Sub

#End Region
#Region "Query Accessor"
        ''' <summary>
        ''' Returns a SubSonic Query over this table. Going through Schema ensures the table is
        ''' built and registered before the query is composed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region " Props "
        ''' <summary>
        ''' The XML attribute name differs in case from the database column PK_BolsaMerito. It
        ''' affects serialization only, because the accessors address the column store through
        ''' Columns.Pk_BolsaMerito.
        ''' </summary>
        <XmlAttribute("Pk_BolsaMerito")> _
        Public Property Pk_BolsaMerito() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_BolsaMerito)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_BolsaMerito, value)
            End Set
        End Property

        <XmlAttribute("Fk_Candidatura")> _
        Public Property Fk_Candidatura() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Candidatura)
                ' Return Nothing from an Integer property yields 0. A NULL FK_Candidatura
                ' therefore reads as 0, indistinguishable from a stored 0; Fk_CandidaturaHasValue
                ' tells the two apart.
                If temp.HasValue Then Return temp.Value Else Return Nothing
            End Get
            Set(ByVal value As Integer)
                ' Assigning any Integer, 0 included, stores a value. The column becomes NULL again
                ' only through Fk_CandidaturaHasValue = False.
                SetColumnValue(Columns.Fk_Candidatura, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_CandidaturaHasValue() As Boolean
            Get
                ' Reads the column as Integer?, so NULL shows here even though the Fk_Candidatura
                ' getter hides it as 0.
                If GetColumnValue(Of Integer?)(Columns.Fk_Candidatura).HasValue Then Return True Else Return False
            End Get
            Set(ByVal value As Boolean)
                Dim truevalue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Candidatura)
                ' False clears the column to Nothing, which saves as NULL. True seeds 0 only when
                ' the column is currently empty, so an existing value is kept. Example: NULL then
                ' HasValue = True gives 0, while 7 then HasValue = True stays 7.
                If Not value Then
                    SetColumnValue(Columns.Fk_Candidatura, Nothing)
                ElseIf value And Not truevalue.HasValue Then
                    SetColumnValue(Columns.Fk_Candidatura, 0)
                End If
            End Set
        End Property

        <XmlAttribute("NomeEscolaConclusao")> _
        Public Property NomeEscolaConclusao() As String
            Get
                Return GetColumnValue(Of String)(Columns.NomeEscolaConclusao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NomeEscolaConclusao, value)
            End Set
        End Property

        <XmlAttribute("AnoLectivoConclusao")> _
        Public Property AnoLectivoConclusao() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivoConclusao)
                ' Same null-to-zero reading as Fk_Candidatura: a missing AnoLectivoConclusao reads
                ' as 0.
                If temp.HasValue Then Return temp.Value Else Return Nothing
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLectivoConclusao, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AnoLectivoConclusaoHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.AnoLectivoConclusao).HasValue Then Return True Else Return False
            End Get
            Set(ByVal value As Boolean)
                Dim truevalue As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivoConclusao)
                If Not value Then
                    SetColumnValue(Columns.AnoLectivoConclusao, Nothing)
                ElseIf value And Not truevalue.HasValue Then
                    ' Reached only when value is True and the column is empty. Since truevalue is
                    ' a Nullable structure, testing HasValue on it is valid even when it holds no
                    ' value.
                    SetColumnValue(Columns.AnoLectivoConclusao, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_AnoConclusao")> _
        Public Property Fk_AnoConclusao() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AnoConclusao)
                ' A NULL FK_AnoConclusao reads as 0. Callers that treat 0 as a real key must check
                ' Fk_AnoConclusaoHasValue first.
                If temp.HasValue Then Return temp.Value Else Return Nothing
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_AnoConclusao, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_AnoConclusaoHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_AnoConclusao).HasValue Then Return True Else Return False
            End Get
            Set(ByVal value As Boolean)
                Dim truevalue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AnoConclusao)
                If Not value Then
                    SetColumnValue(Columns.Fk_AnoConclusao, Nothing)
                ElseIf value And Not truevalue.HasValue Then
                    ' Forcing a value seeds 0, the same number the getter already reported for
                    ' NULL. After this the getter looks unchanged, but the column now saves 0
                    ' instead of NULL.
                    SetColumnValue(Columns.Fk_AnoConclusao, 0)
                End If
            End Set
        End Property

        <XmlAttribute("MediaConclusao")> _
        Public Property MediaConclusao() As Double
            Get
                Dim temp As Double? = GetColumnValue(Of Double?)(Columns.MediaConclusao)
                ' Return Nothing in a Double property gives 0.0, so a NULL MediaConclusao reads as
                ' 0.0. Pair it with MediaConclusaoHasValue before using the number.
                If temp.HasValue Then Return temp.Value Else Return Nothing
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.MediaConclusao, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property MediaConclusaoHasValue() As Boolean
            Get
                ' Reads through Double? to expose whether MediaConclusao is stored or NULL.
                If GetColumnValue(Of Double?)(Columns.MediaConclusao).HasValue Then Return True Else Return False
            End Get
            Set(ByVal value As Boolean)
                Dim truevalue As Double? = GetColumnValue(Of Double?)(Columns.MediaConclusao)
                If Not value Then
                    SetColumnValue(Columns.MediaConclusao, Nothing)
                ElseIf value And Not truevalue.HasValue Then
                    SetColumnValue(Columns.MediaConclusao, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_AnoActual")> _
        Public Property Fk_AnoActual() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AnoActual)
                ' A NULL FK_AnoActual reads as 0, the same convention as the other integer
                ' columns.
                If temp.HasValue Then Return temp.Value Else Return Nothing
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_AnoActual, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_AnoActualHasValue() As Boolean
            Get
                ' Follows the same rules as the other HasValue pairs. Get reports whether
                ' FK_AnoActual is stored; set False clears it, and set True seeds 0 only when it
                ' is empty.
                If GetColumnValue(Of Integer?)(Columns.Fk_AnoActual).HasValue Then Return True Else Return False
            End Get
            Set(ByVal value As Boolean)
                Dim truevalue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_AnoActual)
                If Not value Then
                    SetColumnValue(Columns.Fk_AnoActual, Nothing)
                ElseIf value And Not truevalue.HasValue Then
                    SetColumnValue(Columns.Fk_AnoActual, 0)
                End If
            End Set
        End Property

        <XmlAttribute("AtribuirBolsa")> _
        Public Property AtribuirBolsa() As Boolean
            Get
                Dim temp As Boolean? = GetColumnValue(Of Boolean?)(Columns.AtribuirBolsa)
                ' A NULL AtribuirBolsa reads as False, the same as a stored False.
                ' AtribuirBolsaHasValue distinguishes them.
                If temp.HasValue Then Return temp.Value Else Return Nothing
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.AtribuirBolsa, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AtribuirBolsaHasValue() As Boolean
            Get
                If GetColumnValue(Of Boolean?)(Columns.AtribuirBolsa).HasValue Then Return True Else Return False
            End Get
            Set(ByVal value As Boolean)
                Dim truevalue As Boolean? = GetColumnValue(Of Boolean?)(Columns.AtribuirBolsa)
                If Not value Then
                    SetColumnValue(Columns.AtribuirBolsa, Nothing)
                ElseIf value And Not truevalue.HasValue Then
                    ' Seeds False when forcing a value, so setting AtribuirBolsaHasValue to True
                    ' never makes AtribuirBolsa True on its own.
                    SetColumnValue(Columns.AtribuirBolsa, False)
                End If
            End Set
        End Property

        <XmlAttribute("MotivoNaoAtribuirBolsa")> _
        Public Property MotivoNaoAtribuirBolsa() As String
            Get
                ' String columns have no HasValue companion. The returned reference is the only
                ' way to tell whether MotivoNaoAtribuirBolsa holds text.
                Return GetColumnValue(Of String)(Columns.MotivoNaoAtribuirBolsa)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.MotivoNaoAtribuirBolsa, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                ' Unlike the numeric columns, a NULL date reads as 1900-01-01 rather than
                ' DateTime.MinValue. A stored 1900-01-01 looks the same, so CreatedOnHasValue is
                ' needed to tell the two apart.
                If (Not temp.HasValue) Then Return New DateTime(1900, 1, 1) Else Return temp.Value
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue Then Return True Else Return False
            End Get
            Set(ByVal value As Boolean)
                Dim truevalue As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not truevalue.HasValue Then
                    ' Seeds the same 1900-01-01 placeholder the getter reports for NULL. After
                    ' HasValue = True the getter's result is unchanged, but the column now saves a
                    ' real date.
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
                Dim temp As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                ' Uses the same 1900-01-01 placeholder for NULL as CreatedOn.
                If (Not temp.HasValue) Then Return New DateTime(1900, 1, 1) Else Return temp.Value
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue Then Return True Else Return False
            End Get
            Set(ByVal value As Boolean)
                Dim truevalue As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not truevalue.HasValue Then
                    ' Forcing a value writes 1900-01-01, matching what ModifiedOn already returned
                    ' while the column was NULL.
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

        <XmlAttribute("Fk_Encargo1P_Unused")> _
        Public Property Fk_Encargo1P_Unused() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Encargo1P_Unused)
                ' A NULL value reads as 0, as for the other integer columns.
                If temp.HasValue Then Return temp.Value Else Return Nothing
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Encargo1P_Unused, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_Encargo1P_UnusedHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Encargo1P_Unused).HasValue Then Return True Else Return False
            End Get
            Set(ByVal value As Boolean)
                Dim truevalue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Encargo1P_Unused)
                If Not value Then
                    SetColumnValue(Columns.Fk_Encargo1P_Unused, Nothing)
                ElseIf value And Not truevalue.HasValue Then
                    ' HasValue = True seeds 0 only when FK_Encargo1P_unused is empty, leaving any
                    ' stored number in place.
                    SetColumnValue(Columns.Fk_Encargo1P_Unused, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Encargo2P_Unused")> _
        Public Property Fk_Encargo2P_Unused() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Encargo2P_Unused)
                ' A NULL value reads as 0; Fk_Encargo2P_UnusedHasValue reports whether the column
                ' holds a value.
                If temp.HasValue Then Return temp.Value Else Return Nothing
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Encargo2P_Unused, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_Encargo2P_UnusedHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Encargo2P_Unused).HasValue Then Return True Else Return False
            End Get
            Set(ByVal value As Boolean)
                Dim truevalue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Encargo2P_Unused)
                If Not value Then
                    SetColumnValue(Columns.Fk_Encargo2P_Unused, Nothing)
                ElseIf value And Not truevalue.HasValue Then
                    SetColumnValue(Columns.Fk_Encargo2P_Unused, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Encargo3P_Unused")> _
        Public Property Fk_Encargo3P_Unused() As Integer
            Get
                Dim temp As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Encargo3P_Unused)
                ' A NULL value reads as 0; Fk_Encargo3P_UnusedHasValue reports whether the column
                ' holds a value.
                If temp.HasValue Then Return temp.Value Else Return Nothing
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Encargo3P_Unused, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_Encargo3P_UnusedHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Encargo3P_Unused).HasValue Then Return True Else Return False
            End Get
            Set(ByVal value As Boolean)
                Dim truevalue As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Encargo3P_Unused)
                If Not value Then
                    SetColumnValue(Columns.Fk_Encargo3P_Unused, Nothing)
                ElseIf value And Not truevalue.HasValue Then
                    SetColumnValue(Columns.Fk_Encargo3P_Unused, 0)
                End If
            End Set
        End Property

#End Region

#Region "Shared Insert, Update"
        ''' <summary>
        ''' Creates and saves a new row from scalar arguments. Every non-string column receives a
        ''' value, so none of them can be left NULL through this method: 0 for integers and the
        ''' double, False for AtribuirBolsa, and whatever DateTime the caller passes. Only the
        ''' string columns can be passed as Nothing. The primary key is not a parameter because the
        ''' database assigns it.
        ''' </summary>
        Public Overloads Shared Sub Insert(ByVal varFk_Candidatura As Integer, ByVal varNomeEscolaConclusao As String, ByVal varAnoLectivoConclusao As Integer, ByVal varFk_AnoConclusao As Integer, ByVal varMediaConclusao As Double, ByVal varFk_AnoActual As Integer, ByVal varAtribuirBolsa As Boolean, ByVal varMotivoNaoAtribuirBolsa As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_Encargo1P_Unused As Integer, ByVal varFk_Encargo2P_Unused As Integer, ByVal varFk_Encargo3P_Unused As Integer)
            ' The parameterless constructor applies defaults and marks the item new, so Save below
            ' inserts. The assignments that follow then overwrite every default.
            Dim item As New BolsaMerito()

            item.Fk_Candidatura = varFk_Candidatura
            item.NomeEscolaConclusao = varNomeEscolaConclusao
            item.AnoLectivoConclusao = varAnoLectivoConclusao
            item.Fk_AnoConclusao = varFk_AnoConclusao
            item.MediaConclusao = varMediaConclusao
            item.Fk_AnoActual = varFk_AnoActual
            item.AtribuirBolsa = varAtribuirBolsa
            item.MotivoNaoAtribuirBolsa = varMotivoNaoAtribuirBolsa
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.Fk_Encargo1P_Unused = varFk_Encargo1P_Unused
            item.Fk_Encargo2P_Unused = varFk_Encargo2P_Unused
            item.Fk_Encargo3P_Unused = varFk_Encargo3P_Unused
            ' Inside a web request, the request user's name is passed to Save. Outside one, such
            ' as a background job or test, the current thread principal's name is used instead.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites an existing row identified by varPk_BolsaMerito without loading it first.
        ''' Every column is assigned from the arguments, so a caller changing one field must still
        ''' pass the current values of all the others, or they are replaced.
        ''' </summary>
        Public Overloads Shared Sub Update(ByVal varPk_BolsaMerito As Integer, ByVal varFk_Candidatura As Integer, ByVal varNomeEscolaConclusao As String, ByVal varAnoLectivoConclusao As Integer, ByVal varFk_AnoConclusao As Integer, ByVal varMediaConclusao As Double, ByVal varFk_AnoActual As Integer, ByVal varAtribuirBolsa As Boolean, ByVal varMotivoNaoAtribuirBolsa As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varFk_Encargo1P_Unused As Integer, ByVal varFk_Encargo2P_Unused As Integer, ByVal varFk_Encargo3P_Unused As Integer)
            Dim item As New BolsaMerito()

            ' The key is set on a fresh object rather than loaded. It is the only link between
            ' this instance and the stored row.
            item.Pk_BolsaMerito = varPk_BolsaMerito
            item.Fk_Candidatura = varFk_Candidatura
            item.NomeEscolaConclusao = varNomeEscolaConclusao
            item.AnoLectivoConclusao = varAnoLectivoConclusao
            item.Fk_AnoConclusao = varFk_AnoConclusao
            item.MediaConclusao = varMediaConclusao
            item.Fk_AnoActual = varFk_AnoActual
            item.AtribuirBolsa = varAtribuirBolsa
            item.MotivoNaoAtribuirBolsa = varMotivoNaoAtribuirBolsa
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.Fk_Encargo1P_Unused = varFk_Encargo1P_Unused
            item.Fk_Encargo2P_Unused = varFk_Encargo2P_Unused
            item.Fk_Encargo3P_Unused = varFk_Encargo3P_Unused
            ' The constructor marked the item new, so clearing IsNew is what makes Save issue an
            ' update keyed on Pk_BolsaMerito instead of inserting another row. Without this line
            ' the call would behave like Insert and ignore the key.
            item.IsNew = False
            ' Uses the same user-name choice as Insert: the web request's user when there is an
            ' HTTP context, otherwise the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Typed Columns"
        ''' <summary>
        ''' Returns the column by its position in the collection built in GetTableSchema. Index 0 is
        ''' PK_BolsaMerito because it is the first Add there. Reordering those Add calls shifts
        ''' every accessor in this region without any compile error.
        ''' </summary>
        Public Shared ReadOnly Property Pk_BolsaMeritoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_CandidaturaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property NomeEscolaConclusaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoConclusaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AnoConclusaoColumn() As TableSchema.TableColumn
            Get
                ' Index 4 counts from zero through the Add calls: PK_BolsaMerito 0, FK_Candidatura
                ' 1, NomeEscolaConclusao 2, AnoLectivoConclusao 3, FK_AnoConclusao 4.
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property MediaConclusaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AnoActualColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property AtribuirBolsaColumn() As TableSchema.TableColumn
            Get
                ' Index 7 is the eighth Add: after FK_AnoConclusao 4 come MediaConclusao 5,
                ' FK_AnoActual 6 and AtribuirBolsa 7.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property MotivoNaoAtribuirBolsaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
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
                ' ModifiedOn sits at 11, after MotivoNaoAtribuirBolsa 8, CreatedOn 9 and CreatedBy
                ' 10.
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_Encargo1P_UnusedColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_Encargo2P_UnusedColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_Encargo3P_UnusedColumn() As TableSchema.TableColumn
            Get
                ' Index 15 is the last of the sixteen columns. A column appended at the end of
                ' GetTableSchema would take index 16 and leave these accessors valid.
                Return Schema.Columns(15)
            End Get
        End Property
#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names as shared strings. The properties and Insert and Update
        ''' use them to address the column store, so each must match the ColumnName given in
        ''' GetTableSchema character for character.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure needs at least one instance member. This field fills that
            ''' requirement, and the structure is otherwise read only through its shared fields.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' The capitalization here is the database's PK_BolsaMerito, not the property name
            ''' Pk_BolsaMerito used for the field.
            ''' </summary>
            Public Shared Pk_BolsaMerito As String = "PK_BolsaMerito"
            Public Shared Fk_Candidatura As String = "FK_Candidatura"
            Public Shared NomeEscolaConclusao As String = "NomeEscolaConclusao"
            Public Shared AnoLectivoConclusao As String = "AnoLectivoConclusao"
            Public Shared Fk_AnoConclusao As String = "FK_AnoConclusao"
            Public Shared MediaConclusao As String = "MediaConclusao"
            Public Shared Fk_AnoActual As String = "FK_AnoActual"
            Public Shared AtribuirBolsa As String = "AtribuirBolsa"
            Public Shared MotivoNaoAtribuirBolsa As String = "MotivoNaoAtribuirBolsa"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            ''' <summary>
            ''' Matches the lower-case "unused" database spelling, which differs from the field's
            ''' own name.
            ''' </summary>
            Public Shared Fk_Encargo1P_Unused As String = "FK_Encargo1P_unused"
            Public Shared Fk_Encargo2P_Unused As String = "FK_Encargo2P_unused"
            Public Shared Fk_Encargo3P_Unused As String = "FK_Encargo3P_unused"
        End Structure
#End Region
    End Class
End Namespace
