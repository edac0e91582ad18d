Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALSASE
''' <summary>
''' Active record for one row of dbo.E_SubsidiosEstudo, read and written through the
''' "SubSonicProviderGallerex" provider. All columns except the key are nullable in the schema built
''' below.
''' </summary>
<Serializable()> _
Public Class SubsidiosEstudo
    Inherits ActiveRecord(Of SubsidiosEstudo)

#Region " Constructors "

    ''' <summary>
    ''' Builds an unsaved record. The schema is ensured first so the column list exists, then
    ''' SetDefaults runs, and MarkNew makes a later Save insert the row rather than update it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With useDatabaseDefaults False, no default step runs at all, so every column starts empty
    ''' until it is assigned. With True, ForceDefaults is used instead of the SetDefaults path taken
    ''' by the parameterless constructor. Both cases still mark the record new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Kept as the single entry point to SetDefaults for the constructors that take no flag.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key value. MarkNew is not called here, so state after
    ''' loading comes from LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads through a single column/value match, such as Columns.AnoMisi with 2010, instead of the
    ''' key.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Runs first in every constructor and in Schema, so the shared schema is in place before
    ''' defaults, loading or typed column access. Repeat calls are cheap because GetTableSchema is
    ''' guarded.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region " Schema and Query Accessor  "

    ''' <summary>
    ''' Builds the schema lazily, so shared members such as CreateQuery and the ...Column accessors
    ''' work before any instance has been constructed.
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
        ' The guard means the column list is built and registered with the provider once per
        ' process. Without it, each new instance would rebuild the table and register it again.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("E_SubsidiosEstudo", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPk_SubsidiosEstudo As New TableSchema.TableColumn(schema)
            ' The constant Columns.Pk_SubsidiosEstudo holds this same upper-case database
            ' spelling, which differs from the property name Pk_SubsidiosEstudo.
            colvarPk_SubsidiosEstudo.ColumnName = "PK_SubsidiosEstudo"
            colvarPk_SubsidiosEstudo.DataType = DbType.Int32
            colvarPk_SubsidiosEstudo.MaxLength = 0
            ' Auto-increment means the database assigns the key on insert, which is why Insert
            ' never sets Pk_SubsidiosEstudo.
            colvarPk_SubsidiosEstudo.AutoIncrement = True
            colvarPk_SubsidiosEstudo.IsNullable = False
            colvarPk_SubsidiosEstudo.IsPrimaryKey = True
            colvarPk_SubsidiosEstudo.IsForeignKey = False
            colvarPk_SubsidiosEstudo.IsReadOnly = False
            ' The order of these Add calls fixes each column's index. The key is index 0 and
            ' ModifiedBy is index 11, which the typed ...Column accessors below rely on, so a
            ' reorder here must be mirrored there.
            schema.Columns.Add(colvarPk_SubsidiosEstudo)
            '
            Dim colvarFk_Exportacao As New TableSchema.TableColumn(schema)
            colvarFk_Exportacao.ColumnName = "FK_Exportacao"
            colvarFk_Exportacao.DataType = DbType.Int32
            colvarFk_Exportacao.MaxLength = 0
            colvarFk_Exportacao.AutoIncrement = False
            colvarFk_Exportacao.IsNullable = True
            colvarFk_Exportacao.IsPrimaryKey = False
            colvarFk_Exportacao.IsForeignKey = False
            colvarFk_Exportacao.IsReadOnly = False
            schema.Columns.Add(colvarFk_Exportacao)
            '
            Dim colvarAnoMisi As New TableSchema.TableColumn(schema)
            colvarAnoMisi.ColumnName = "AnoMisi"
            colvarAnoMisi.DataType = DbType.Int32
            colvarAnoMisi.MaxLength = 0
            colvarAnoMisi.AutoIncrement = False
            colvarAnoMisi.IsNullable = True
            colvarAnoMisi.IsPrimaryKey = False
            colvarAnoMisi.IsForeignKey = False
            colvarAnoMisi.IsReadOnly = False
            schema.Columns.Add(colvarAnoMisi)
            '
            Dim colvarEscalaoMisi As New TableSchema.TableColumn(schema)
            colvarEscalaoMisi.ColumnName = "EscalaoMisi"
            colvarEscalaoMisi.DataType = DbType.Int32
            colvarEscalaoMisi.MaxLength = 0
            colvarEscalaoMisi.AutoIncrement = False
            colvarEscalaoMisi.IsNullable = True
            colvarEscalaoMisi.IsPrimaryKey = False
            colvarEscalaoMisi.IsForeignKey = False
            colvarEscalaoMisi.IsReadOnly = False
            schema.Columns.Add(colvarEscalaoMisi)
            '
            Dim colvarAlunosAlojamento As New TableSchema.TableColumn(schema)
            colvarAlunosAlojamento.ColumnName = "AlunosAlojamento"
            colvarAlunosAlojamento.DataType = DbType.Int32
            colvarAlunosAlojamento.MaxLength = 0
            colvarAlunosAlojamento.AutoIncrement = False
            colvarAlunosAlojamento.IsNullable = True
            colvarAlunosAlojamento.IsPrimaryKey = False
            colvarAlunosAlojamento.IsForeignKey = False
            colvarAlunosAlojamento.IsReadOnly = False
            schema.Columns.Add(colvarAlunosAlojamento)
            '
            Dim colvarAlunosLivros As New TableSchema.TableColumn(schema)
            colvarAlunosLivros.ColumnName = "AlunosLivros"
            colvarAlunosLivros.DataType = DbType.Int32
            colvarAlunosLivros.MaxLength = 0
            colvarAlunosLivros.AutoIncrement = False
            colvarAlunosLivros.IsNullable = True
            colvarAlunosLivros.IsPrimaryKey = False
            colvarAlunosLivros.IsForeignKey = False
            colvarAlunosLivros.IsReadOnly = False
            schema.Columns.Add(colvarAlunosLivros)
            '
            Dim colvarAlunosMaterial As New TableSchema.TableColumn(schema)
            colvarAlunosMaterial.ColumnName = "AlunosMaterial"
            colvarAlunosMaterial.DataType = DbType.Int32
            colvarAlunosMaterial.MaxLength = 0
            colvarAlunosMaterial.AutoIncrement = False
            colvarAlunosMaterial.IsNullable = True
            colvarAlunosMaterial.IsPrimaryKey = False
            colvarAlunosMaterial.IsForeignKey = False
            colvarAlunosMaterial.IsReadOnly = False
            schema.Columns.Add(colvarAlunosMaterial)
            '
            Dim colvarAlunosComplementoCurricular As New TableSchema.TableColumn(schema)
            colvarAlunosComplementoCurricular.ColumnName = "AlunosComplementoCurricular"
            colvarAlunosComplementoCurricular.DataType = DbType.Int32
            colvarAlunosComplementoCurricular.MaxLength = 0
            colvarAlunosComplementoCurricular.AutoIncrement = False
            colvarAlunosComplementoCurricular.IsNullable = True
            colvarAlunosComplementoCurricular.IsPrimaryKey = False
            colvarAlunosComplementoCurricular.IsForeignKey = False
            colvarAlunosComplementoCurricular.IsReadOnly = False
            schema.Columns.Add(colvarAlunosComplementoCurricular)
            '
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
            '
            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            ' CreatedBy and ModifiedBy are the only text columns, both non-Unicode and capped at
            ' 50 characters. All other columns use MaxLength 0 because they are numbers or dates.
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schema.Columns.Add(colvarCreatedBy)
            '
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
            '
            Dim colvarModifiedBy As New TableSchema.TableColumn(schema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            ' After this Add the collection holds twelve columns: the key, seven integers, two
            ' dates and two strings. The schema is then published as BaseSchema and registered
            ' with the provider under the table name.
            schema.Columns.Add(colvarModifiedBy)
            '
            BaseSchema = schema
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("E_SubsidiosEstudo", schema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a SubSonic Query bound to this table's schema, so callers can build WHERE clauses
    ''' using the Columns constants.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region " Props "

    ''' <summary>
    ''' The key is the one non-nullable column, so it is read directly as Integer without a null
    ''' check.
    ''' </summary>
    <XmlAttribute("Pk_SubsidiosEstudo")> _
    Public Property Pk_SubsidiosEstudo() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_SubsidiosEstudo)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_SubsidiosEstudo, value)
        End Set
    End Property

    ''' <summary>
    ''' A NULL in the column reads back as 0, so a stored 0 and a missing value look the same here.
    ''' Check Fk_ExportacaoHasValue to tell them apart.
    ''' </summary>
    <XmlAttribute("Fk_Exportacao")> _
    Public Property Fk_Exportacao() As Integer
        Get
            Dim tempResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Exportacao)
            If tempResult Is Nothing Then
                Return 0
            Else
                Return tempResult.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Always stores a concrete number. This setter cannot write NULL; use
            ' Fk_ExportacaoHasValue = False for that.
            SetColumnValue(Columns.Fk_Exportacao, value)
        End Set
    End Property

    ''' <summary>
    ''' Kept out of XML serialization because it only reports or changes null-ness of the same
    ''' column and holds no data of its own.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_ExportacaoHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Exportacao) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Exportacao)
            ' False writes NULL. True writes 0 only when the column is currently NULL, so an
            ' existing value such as 7 is left at 7.
            If Not value Then
                SetColumnValue(Columns.Fk_Exportacao, Nothing)
            Else
                If value And Not tempValue.HasValue Then
                    SetColumnValue(Columns.Fk_Exportacao, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-0 rule as Fk_Exportacao. A NULL AnoMisi reads as 0, not as an error.
    ''' </summary>
    <XmlAttribute("AnoMisi")> _
    Public Property AnoMisi() As Integer
        Get
            Dim tempResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoMisi)
            If tempResult Is Nothing Then
                Return 0
            Else
                Return tempResult.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoMisi, value)
        End Set
    End Property

    ''' <summary>
    ''' Trace: the column holds NULL, so AnoMisi reads 0 and this reads False. Setting this to True
    ''' stores 0, after which it reads True while AnoMisi still reads 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AnoMisiHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoMisi) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoMisi)
            If Not value Then
                SetColumnValue(Columns.AnoMisi, Nothing)
            Else
                If value And Not tempValue.HasValue Then
                    SetColumnValue(Columns.AnoMisi, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0. Use EscalaoMisiHasValue to tell it from a stored 0.
    ''' </summary>
    <XmlAttribute("EscalaoMisi")> _
    Public Property EscalaoMisi() As Integer
        Get
            Dim tempResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.EscalaoMisi)
            If tempResult Is Nothing Then
                Return 0
            Else
                Return tempResult.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.EscalaoMisi, value)
        End Set
    End Property

    ''' <summary>
    ''' Same rules as the other ...HasValue setters: False clears to NULL, and True fills 0 only
    ''' into an empty column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EscalaoMisiHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.EscalaoMisi) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.EscalaoMisi)
            If Not value Then
                SetColumnValue(Columns.EscalaoMisi, Nothing)
            Else
                If value And Not tempValue.HasValue Then
                    SetColumnValue(Columns.EscalaoMisi, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0, so summing this across records treats missing counts as zero.
    ''' </summary>
    <XmlAttribute("AlunosAlojamento")> _
    Public Property AlunosAlojamento() As Integer
        Get
            Dim tempResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AlunosAlojamento)
            If tempResult Is Nothing Then
                Return 0
            Else
                Return tempResult.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AlunosAlojamento, value)
        End Set
    End Property

    ''' <summary>
    ''' True on an already-filled column changes nothing.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AlunosAlojamentoHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.AlunosAlojamento) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AlunosAlojamento)
            If Not value Then
                SetColumnValue(Columns.AlunosAlojamento, Nothing)
            Else
                If value And Not tempValue.HasValue Then
                    SetColumnValue(Columns.AlunosAlojamento, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0. Use AlunosLivrosHasValue to tell it from a stored 0.
    ''' </summary>
    <XmlAttribute("AlunosLivros")> _
    Public Property AlunosLivros() As Integer
        Get
            Dim tempResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AlunosLivros)
            If tempResult Is Nothing Then
                Return 0
            Else
                Return tempResult.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AlunosLivros, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears the column to NULL. True fills in 0 only if it is empty.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AlunosLivrosHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.AlunosLivros) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AlunosLivros)
            If Not value Then
                SetColumnValue(Columns.AlunosLivros, Nothing)
            Else
                If value And Not tempValue.HasValue Then
                    SetColumnValue(Columns.AlunosLivros, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0.
    ''' </summary>
    <XmlAttribute("AlunosMaterial")> _
    Public Property AlunosMaterial() As Integer
        Get
            Dim tempResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AlunosMaterial)
            If tempResult Is Nothing Then
                Return 0
            Else
                Return tempResult.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AlunosMaterial, value)
        End Set
    End Property

    ''' <summary>
    ''' Follows the same set/clear rules as the other ...HasValue properties.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AlunosMaterialHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.AlunosMaterial) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AlunosMaterial)
            If Not value Then
                SetColumnValue(Columns.AlunosMaterial, Nothing)
            Else
                If value And Not tempValue.HasValue Then
                    SetColumnValue(Columns.AlunosMaterial, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as 0.
    ''' </summary>
    <XmlAttribute("AlunosComplementoCurricular")> _
    Public Property AlunosComplementoCurricular() As Integer
        Get
            Dim tempResult As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AlunosComplementoCurricular)
            If tempResult Is Nothing Then
                Return 0
            Else
                Return tempResult.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AlunosComplementoCurricular, value)
        End Set
    End Property

    ''' <summary>
    ''' Follows the same set/clear rules as the other ...HasValue properties.
    ''' </summary>
    <XmlIgnore()> _
    Public Property AlunosComplementoCurricularHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Integer))(Columns.AlunosComplementoCurricular) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AlunosComplementoCurricular)
            If Not value Then
                SetColumnValue(Columns.AlunosComplementoCurricular, Nothing)
            Else
                If value And Not tempValue.HasValue Then
                    SetColumnValue(Columns.AlunosComplementoCurricular, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL date reads back as 1 January 1900 rather than Date's own default. A real stored
    ''' 1900-01-01 is therefore indistinguishable without CreatedOnHasValue.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            Dim tempResult As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If tempResult Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                ' The Nullable(Of Date) is converted to Date on return. Its value is known to be
                ' present because the Nothing case returned above.
                Return tempResult
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on an empty column stores 1 January 1900, the same value the getter reports for
    ''' NULL, so reads stay unchanged.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value And Not tempValue.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Text columns have no HasValue companion. The value goes to and from the column without
    ''' conversion.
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

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            Dim tempResult As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If tempResult Is Nothing Then
                Return New DateTime(1900, 1, 1)
            Else
                Return tempResult
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' Same rules as CreatedOnHasValue: False clears the column, and True fills 1 January 1900 only
    ''' into an empty column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim tempValue As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value And Not tempValue.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Passed to and from the column as-is, like CreatedBy.
    ''' </summary>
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

#Region " Inserts and Updates "

    ''' <summary>
    '''  Inserta una nueva instancia de la clase  SubsidiosEstudo
    ''' ALGUNAS veces es necesario especificar explicitamente los parametros
    ''' ****Esta funcion usa el usario del ASP.NET Membership logueado en ***Context.User.Identity.Name****
    ''' </summary>
    ''' <param name="varFk_Exportacao">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varAnoMisi">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varEscalaoMisi">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varAlunosAlojamento">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varAlunosLivros">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varAlunosMaterial">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varAlunosComplementoCurricular">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varCreatedOn">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varCreatedBy">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varModifiedOn">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varModifiedBy">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    Public Shared Sub Insert(ByVal varFk_Exportacao As Integer, ByVal varAnoMisi As Integer, ByVal varEscalaoMisi As Integer, ByVal varAlunosAlojamento As Integer, ByVal varAlunosLivros As Integer, ByVal varAlunosMaterial As Integer, ByVal varAlunosComplementoCurricular As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
        ' The parameterless constructor applies defaults and marks the record new, so the Save
        ' below inserts a row.
        Dim item As New SubsidiosEstudo()

        ' Every integer and date parameter is non-nullable, so this method always writes concrete
        ' values. A caller cannot store NULL in those columns through Insert, for example 0 is
        ' written rather than left empty. Only the two strings can carry Nothing.
        item.Fk_Exportacao = varFk_Exportacao

        item.AnoMisi = varAnoMisi

        item.EscalaoMisi = varEscalaoMisi

        item.AlunosAlojamento = varAlunosAlojamento

        item.AlunosLivros = varAlunosLivros

        item.AlunosMaterial = varAlunosMaterial

        item.AlunosComplementoCurricular = varAlunosComplementoCurricular

        ' The audit fields CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are taken from the
        ' caller as given; nothing here fills them automatically.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Outside a web request HttpContext.Current is Nothing, so the user name falls back to the
        ' thread's principal. That lets the method run from background or non-web code.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    '''  Actualiza un registro existente en la Tabla de SubsidiosEstudo
    ''' ALGUNAS veces es necesario especificar explicitamente los parametros
    ''' ****Esta funcion usa el usario del ASP.NET Membership logueado en ***Context.User.Identity.Name****
    ''' </summary>
    ''' <param name="varPk_SubsidiosEstudo">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varFk_Exportacao">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varAnoMisi">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varEscalaoMisi">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varAlunosAlojamento">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varAlunosLivros">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varAlunosMaterial">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varAlunosComplementoCurricular">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varCreatedOn">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varCreatedBy">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varModifiedOn">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    ''' <param name="varModifiedBy">Este parámetro no puede estar vacío ó los valores por defecto usados</param>
    Public Shared Sub Update(ByVal varPk_SubsidiosEstudo As Integer, ByVal varFk_Exportacao As Integer, ByVal varAnoMisi As Integer, ByVal varEscalaoMisi As Integer, ByVal varAlunosAlojamento As Integer, ByVal varAlunosLivros As Integer, ByVal varAlunosMaterial As Integer, ByVal varAlunosComplementoCurricular As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
        ' Builds a fresh object rather than loading the row, so every column is overwritten with
        ' the arguments, including the Created... fields.
        Dim item As New SubsidiosEstudo()

        ' The key chooses which existing row is written. Unlike Insert, here it must be supplied.
        item.Pk_SubsidiosEstudo = varPk_SubsidiosEstudo

        item.Fk_Exportacao = varFk_Exportacao

        item.AnoMisi = varAnoMisi

        item.EscalaoMisi = varEscalaoMisi

        item.AlunosAlojamento = varAlunosAlojamento

        item.AlunosLivros = varAlunosLivros

        item.AlunosMaterial = varAlunosMaterial

        item.AlunosComplementoCurricular = varAlunosComplementoCurricular

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        ' Clearing IsNew after the constructor's MarkNew makes Save update the existing row with
        ' this key instead of inserting a new one.
        item.IsNew = False
        ' Same web-or-thread choice of user name as in Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region " Typed Columns "

    ''' <summary>
    ''' Each accessor returns a column by fixed index, so it depends on the Add order in
    ''' GetTableSchema. Going through Schema builds the schema first if needed.
    ''' </summary>
    Public Shared ReadOnly Property Pk_SubsidiosEstudoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_ExportacaoColumn() As TableSchema.TableColumn
        Get
            ' Index 1 is FK_Exportacao, the second column added.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property AnoMisiColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property EscalaoMisiColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property AlunosAlojamentoColumn() As TableSchema.TableColumn
        Get
            ' Index 4 is AlunosAlojamento.
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property AlunosLivrosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property AlunosMaterialColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property AlunosComplementoCurricularColumn() As TableSchema.TableColumn
        Get
            ' Index 7 is AlunosComplementoCurricular, the last integer column.
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Indexes 8 to 11 are the four audit columns, in the order they were added.
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 11 is the last column, so the schema must hold all twelve for this lookup to
            ' succeed.
            Return Schema.Columns(11)
        End Get
    End Property



#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' These shared strings are the database column names. GetColumnValue and SetColumnValue use
    ''' them, and callers can use them for filters.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance member, so this field exists
        ''' only to let the structure compile next to the shared constants.
        ''' </summary>
        Dim x As Integer
        ''' <summary>
        ''' Note the upper-case "PK_" and "FK_" spelling, which matches the database columns rather
        ''' than the Pk_/Fk_ property names.
        ''' </summary>
        Public Shared Pk_SubsidiosEstudo As String = "PK_SubsidiosEstudo"
        Public Shared Fk_Exportacao As String = "FK_Exportacao"
        Public Shared AnoMisi As String = "AnoMisi"
        Public Shared EscalaoMisi As String = "EscalaoMisi"
        Public Shared AlunosAlojamento As String = "AlunosAlojamento"
        Public Shared AlunosLivros As String = "AlunosLivros"
        Public Shared AlunosMaterial As String = "AlunosMaterial"
        Public Shared AlunosComplementoCurricular As String = "AlunosComplementoCurricular"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region
End Class
End Namespace
