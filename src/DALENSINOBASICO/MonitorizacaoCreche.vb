Option Strict Off
Imports System
Imports System.Data
Imports SubSonic
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO

    ''' <summary>
    ''' Tabela Monitorização  Crèche
    ''' </summary>
    <Serializable()> _
    Public Class MonitorizacaoCreche
        Inherits ActiveRecord(Of MonitorizacaoCreche)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Schema setup runs first so the default-setting step below has the column list to work
        ''' from. MarkNew last makes the first Save an insert.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' With useDatabaseDefaults set, ForceDefaults is used instead of SetDefaults. With it
        ''' cleared, neither runs and no defaults are applied. The record is still marked new either
        ''' way.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Called by the parameterless, key and column-value constructors. The Boolean constructor
        ''' does not call it and chooses between ForceDefaults and no defaults instead.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID. Unlike the parameterless constructor, this
        ''' does not call MarkNew, so what Save does afterwards depends on how the load went.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            ' The key arrives as Object and is passed to LoadByKey unchanged. For this table the
            ' key is the Int32 column Pk_MonitorizacaoCreche.
            SetSQLProps()
            InitSetDefaults()
            ' LoadByKey runs after SetDefaults, so the values read from the row replace the
            ' defaults for the columns it fills.
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by matching one column, given by its database name (see Columns), against
        ''' columnValue. It does not call MarkNew either.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            ' Pass one of the Columns fields as columnName, not a property name, so the spelling
            ' matches the schema. For example, Columns.Fk_Descritor holds "FK_Descritor".
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Every constructor calls this first. The schema build below runs its body only once per
        ''' type, so repeated calls are cheap.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            ' This is Shared and takes no arguments, so it can run before any instance exists.
            ' GetTableSchema does all the work.
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' Builds the schema on first access, so static callers such as CreateQuery and the column
        ''' properties work before any instance exists.
        ''' </summary>
        Public Shared ReadOnly Property Schema() As TableSchema.Table
            Get
                ' BaseSchema stays Nothing until GetTableSchema assigns it. The first read of
                ' Schema from any static member therefore triggers the build.
                If BaseSchema Is Nothing Then
                    SetSQLProps()
                End If
                Return BaseSchema
            End Get
        End Property

        ''' <summary>
        ''' Describes the CA_MonitorizacaoCreche table one column at a time, in the order the
        ''' ...Column properties below index into. It then stores the table as BaseSchema and
        ''' registers it with the SubSonicProviderEnsinoBasico provider, the same provider name used
        ''' to create the table.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            ' This guard is what makes the build run once per type. After BaseSchema is assigned,
            ' later calls skip the whole block.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tbl As TableSchema.Table = New TableSchema.Table("CA_MonitorizacaoCreche", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                ' Starts with an empty collection. Each column below is created with tbl as its
                ' table and added in turn, giving indices 0 to 12.
                tbl.Columns = New TableSchema.TableColumnCollection()
                ' Places the table in the dbo database schema.
                tbl.SchemaName = "dbo"
                'columns

                Dim colvarPk_MonitorizacaoCreche As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarPk_MonitorizacaoCreche.ColumnName = "Pk_MonitorizacaoCreche"
                colvarPk_MonitorizacaoCreche.DataType = DbType.Int32
                ' MaxLength 0 is used for every fixed-size column here (Int32 and DateTime). Only
                ' the AnsiString columns carry a length.
                colvarPk_MonitorizacaoCreche.MaxLength = 0
                ' The database assigns this key on insert. Insert therefore never sets it, and
                ' Update needs it to find the row.
                colvarPk_MonitorizacaoCreche.AutoIncrement = True
                ' The key is the only column marked not nullable. Every Integer and Date column
                ' after it accepts null, which is why each of them has a HasValue companion
                ' property.
                colvarPk_MonitorizacaoCreche.IsNullable = False
                colvarPk_MonitorizacaoCreche.IsPrimaryKey = True
                colvarPk_MonitorizacaoCreche.IsForeignKey = False
                colvarPk_MonitorizacaoCreche.IsReadOnly = False

                ' Added first, so it is Columns(0) and Pk_MonitorizacaoCrecheColumn returns it.
                tbl.Columns.Add(colvarPk_MonitorizacaoCreche)

                Dim colvarFk_Aluno As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFk_Aluno.ColumnName = "Fk_Aluno"
                colvarFk_Aluno.DataType = DbType.Int32
                colvarFk_Aluno.MaxLength = 0
                colvarFk_Aluno.AutoIncrement = False
                colvarFk_Aluno.IsNullable = True
                colvarFk_Aluno.IsPrimaryKey = False
                ' The name suggests a link to another table, but IsForeignKey is False for this
                ' and every other Fk_ column. No relation is declared in this schema.
                colvarFk_Aluno.IsForeignKey = False
                colvarFk_Aluno.IsReadOnly = False

                tbl.Columns.Add(colvarFk_Aluno)

                Dim colvarFk_Idade As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFk_Idade.ColumnName = "Fk_Idade"
                colvarFk_Idade.DataType = DbType.Int32
                colvarFk_Idade.MaxLength = 0
                colvarFk_Idade.AutoIncrement = False
                colvarFk_Idade.IsNullable = True
                colvarFk_Idade.IsPrimaryKey = False
                colvarFk_Idade.IsForeignKey = False
                colvarFk_Idade.IsReadOnly = False

                tbl.Columns.Add(colvarFk_Idade)

                Dim colvarFk_Dominio As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFk_Dominio.ColumnName = "Fk_Dominio"
                colvarFk_Dominio.DataType = DbType.Int32
                colvarFk_Dominio.MaxLength = 0
                colvarFk_Dominio.AutoIncrement = False
                colvarFk_Dominio.IsNullable = True
                colvarFk_Dominio.IsPrimaryKey = False
                colvarFk_Dominio.IsForeignKey = False
                colvarFk_Dominio.IsReadOnly = False

                tbl.Columns.Add(colvarFk_Dominio)

                Dim colvarFk_Descritor As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                ' The database column is spelled "FK_Descritor", differing in case from the
                ' property name Fk_Descritor. Columns.Fk_Descritor holds the same spelling, and
                ' the two must stay equal.
                colvarFk_Descritor.ColumnName = "FK_Descritor"
                colvarFk_Descritor.DataType = DbType.Int32
                colvarFk_Descritor.MaxLength = 0
                colvarFk_Descritor.AutoIncrement = False
                colvarFk_Descritor.IsNullable = True
                colvarFk_Descritor.IsPrimaryKey = False
                colvarFk_Descritor.IsForeignKey = False
                colvarFk_Descritor.IsReadOnly = False

                tbl.Columns.Add(colvarFk_Descritor)

                Dim colvarAnoLectivo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarAnoLectivo.ColumnName = "AnoLectivo"
                ' The school year is a plain nullable integer. Nothing here limits its range.
                colvarAnoLectivo.DataType = DbType.Int32
                colvarAnoLectivo.MaxLength = 0
                colvarAnoLectivo.AutoIncrement = False
                colvarAnoLectivo.IsNullable = True
                colvarAnoLectivo.IsPrimaryKey = False
                colvarAnoLectivo.IsForeignKey = False
                colvarAnoLectivo.IsReadOnly = False

                tbl.Columns.Add(colvarAnoLectivo)

                Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarMes.ColumnName = "Mes"
                ' The month is also a plain nullable Int32, with no range declared in the schema.
                colvarMes.DataType = DbType.Int32
                colvarMes.MaxLength = 0
                colvarMes.AutoIncrement = False
                colvarMes.IsNullable = True
                colvarMes.IsPrimaryKey = False
                colvarMes.IsForeignKey = False
                colvarMes.IsReadOnly = False

                tbl.Columns.Add(colvarMes)

                Dim colvarObs As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarObs.ColumnName = "Obs"
                ' Up to 8000 single-byte characters.
                colvarObs.DataType = DbType.AnsiString
                colvarObs.MaxLength = 8000
                colvarObs.AutoIncrement = False
                colvarObs.IsNullable = True
                colvarObs.IsPrimaryKey = False
                colvarObs.IsForeignKey = False
                colvarObs.IsReadOnly = False

                tbl.Columns.Add(colvarObs)

                Dim colvarDataDeTransicao As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarDataDeTransicao.ColumnName = "DataDeTransicao"
                ' The transition date is kept as text of up to 50 characters, not as a DateTime.
                ' No format is enforced or parsed here.
                colvarDataDeTransicao.DataType = DbType.AnsiString
                colvarDataDeTransicao.MaxLength = 50
                colvarDataDeTransicao.AutoIncrement = False
                colvarDataDeTransicao.IsNullable = True
                colvarDataDeTransicao.IsPrimaryKey = False
                colvarDataDeTransicao.IsForeignKey = False
                colvarDataDeTransicao.IsReadOnly = False

                tbl.Columns.Add(colvarDataDeTransicao)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' Stored as a real DateTime, unlike DataDeTransicao. The CreatedOn property reads
                ' a null here as 1900-01-01.
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False

                tbl.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                ' CreatedBy and ModifiedBy share the 50-character AnsiString shape of
                ' DataDeTransicao. The length is recorded in the schema only. This class does not
                ' truncate or check it.
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False

                tbl.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False

                tbl.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False

                tbl.Columns.Add(colvarModifiedBy)

                ' Set before registering so the Schema property returns this table from now on.
                BaseSchema = tbl
                ' add this schema to the provider
                ' so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("CA_MonitorizacaoCreche", tbl)
            End If
        End Sub
        ''' <summary>
        ''' Goes through Schema, so the schema is built and registered before the query uses it.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' Each mapped column is serialized as an XML attribute named after its property. The
        ''' HasValue properties carry XmlIgnore, so whether an Integer or Date column is null is
        ''' never written.
        ''' </summary>
        <XmlAttribute("Pk_MonitorizacaoCreche")> _
        Public Property Pk_MonitorizacaoCreche() As Integer
            Get
                ' Read as a plain Integer with no null handling, since the key column is declared
                ' not nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_MonitorizacaoCreche)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_MonitorizacaoCreche, value)
            End Set
        End Property

        <XmlAttribute("Fk_Aluno")> _
        Public Property Fk_Aluno() As Integer
            Get
                ' The column is read as Integer? so a database null can be detected, and the
                ' getter turns null into 0. Example: a row with Fk_Aluno null and a row with
                ' Fk_Aluno 0 both return 0 here. Only Fk_AlunoHasValue differs, False versus True.
                Dim varFk_Aluno As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
                If varFk_Aluno Is Nothing Then
                    Return 0
                Else
                    Return varFk_Aluno.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Always stores a concrete integer. The only way to write null to this column is
                ' to set Fk_AlunoHasValue to False.
                SetColumnValue(Columns.Fk_Aluno, value)
            End Set
        End Property

        ''' <summary>
        ''' Because this is not serialized, a null Fk_Aluno goes out as 0 under XmlSerializer and
        ''' comes back through the Fk_Aluno setter as 0. After the round trip this property reports
        ''' True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_AlunoHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Aluno) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Setting False clears the column to null. Setting True acts only when the column
                ' is null, storing 0. An existing value such as 7 is left as 7.
                Dim varFk_Aluno As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Aluno)
                If Not value Then
                    SetColumnValue(Columns.Fk_Aluno, Nothing)
                ElseIf value And varFk_Aluno Is Nothing Then
                    ' 0 is what the getter already showed for null, so Fk_Aluno still reads 0
                    ' while this property changes to True.
                    SetColumnValue(Columns.Fk_Aluno, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as Fk_Aluno: null reads as 0. Use Fk_IdadeHasValue to tell a null from a
        ''' stored 0.
        ''' </summary>
        <XmlAttribute("Fk_Idade")> _
        Public Property Fk_Idade() As Integer
            Get
                Dim varFk_Idade As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Idade)
                If varFk_Idade Is Nothing Then
                    Return 0
                Else
                    Return varFk_Idade.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Idade, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_IdadeHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Idade) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varFk_Idade As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Idade)
                If Not value Then
                    SetColumnValue(Columns.Fk_Idade, Nothing)
                ElseIf value And varFk_Idade Is Nothing Then
                    SetColumnValue(Columns.Fk_Idade, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same null-to-0 pattern. Fk_DominioHasValue tells a null apart from a stored 0.
        ''' </summary>
        <XmlAttribute("Fk_Dominio")> _
        Public Property Fk_Dominio() As Integer
            Get
                Dim varFk_Dominio As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Dominio)
                If varFk_Dominio Is Nothing Then
                    Return 0
                Else
                    Return varFk_Dominio.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Dominio, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_DominioHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Dominio) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varFk_Dominio As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Dominio)
                If Not value Then
                    SetColumnValue(Columns.Fk_Dominio, Nothing)
                ElseIf value And varFk_Dominio Is Nothing Then
                    SetColumnValue(Columns.Fk_Dominio, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Descritor")> _
        Public Property Fk_Descritor() As Integer
            Get
                ' Reads through Columns.Fk_Descritor, whose value is the upper-case
                ' "FK_Descritor". The getter and setter therefore hit the same column as the
                ' schema entry.
                Dim varFk_Descritor As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Descritor)
                If varFk_Descritor Is Nothing Then
                    Return 0
                Else
                    Return varFk_Descritor.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Descritor, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_DescritorHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Descritor) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varFk_Descritor As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Descritor)
                If Not value Then
                    SetColumnValue(Columns.Fk_Descritor, Nothing)
                ElseIf value And varFk_Descritor Is Nothing Then
                    ' As with the other Integer columns, setting True on a null column writes 0.
                    ' Setting True on a stored value leaves it unchanged.
                    SetColumnValue(Columns.Fk_Descritor, 0)
                End If
            End Set
        End Property

        <XmlAttribute("AnoLectivo")> _
        Public Property AnoLectivo() As Integer
            Get
                ' A null school year reads as 0. Code that compares or groups by year needs
                ' AnoLectivoHasValue to exclude nulls.
                Dim varAnoLectivo As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
                If varAnoLectivo Is Nothing Then
                    Return 0
                Else
                    Return varAnoLectivo.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLectivo, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property AnoLectivoHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.AnoLectivo) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varAnoLectivo As Integer? = GetColumnValue(Of Integer?)(Columns.AnoLectivo)
                If Not value Then
                    SetColumnValue(Columns.AnoLectivo, Nothing)
                ElseIf value And varAnoLectivo Is Nothing Then
                    SetColumnValue(Columns.AnoLectivo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Mes")> _
        Public Property Mes() As Integer
            Get
                ' A null month reads as 0, which lies outside 1 to 12. This class does not check
                ' the range of values passed to the setter either.
                Dim varMes As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
                If varMes Is Nothing Then
                    Return 0
                Else
                    Return varMes.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Mes, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property MesHasValue() As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Mes) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varMes As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
                If Not value Then
                    SetColumnValue(Columns.Mes, Nothing)
                ElseIf value And varMes Is Nothing Then
                    ' Example: with Mes null, setting MesHasValue to True stores 0. Mes then reads
                    ' 0 and MesHasValue reads True.
                    SetColumnValue(Columns.Mes, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Obs")> _
        Public Property Obs() As String
            Get
                ' String columns have no HasValue companion and no substitute value. The getter
                ' returns whatever GetColumnValue gives, and the setter passes Nothing straight to
                ' the column.
                Return GetColumnValue(Of String)(Columns.Obs)
            End Get
            Set(ByVal value As String)
                ' The 8000-character limit lives only in the schema. A longer string is not
                ' shortened or rejected here.
                SetColumnValue(Columns.Obs, value)
            End Set
        End Property

        <XmlAttribute("DataDeTransicao")> _
        Public Property DataDeTransicao() As String
            Get
                ' Returned as the stored text. Callers that need a date must parse it themselves,
                ' and no particular format can be assumed.
                Return GetColumnValue(Of String)(Columns.DataDeTransicao)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DataDeTransicao, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As Date
            Get
                Dim varCreatedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If varCreatedOn Is Nothing Then
                    ' 1900-01-01 is returned for null. Setting CreatedOnHasValue to True on a null
                    ' column stores that same date, so this getter gives the same date both ways.
                    ' Check CreatedOnHasValue.
                    Return New Date(1900, 1, 1)
                Else
                    Return varCreatedOn.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varCreatedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And varCreatedOn Is Nothing Then
                    ' Example: a new record with CreatedOn null reads 1900-01-01. Setting
                    ' CreatedOnHasValue to True writes 1900-01-01 into the column, so the next
                    ' Save sends that date instead of null.
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                ' Plain pass-through of the audit name. Nothing here fills it in automatically.
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As Date
            Get
                Dim varModifiedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If varModifiedOn Is Nothing Then
                    ' Same 1900-01-01 substitute for null as CreatedOn. Check ModifiedOnHasValue
                    ' before treating this as a real time.
                    Return New Date(1900, 1, 1)
                Else
                    Return varModifiedOn.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim varModifiedOn As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And varModifiedOn Is Nothing Then
                    ' Mirrors the CreatedOnHasValue setter: True on a null column stores
                    ' 1900-01-01, and False clears the column to null.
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

#End Region

#Region "Inserts and Updates"

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Aluno As Integer, ByVal varFk_Idade As Integer, ByVal varFk_Dominio As Integer, ByVal varFk_Descritor As Integer, ByVal varAnoLectivo As Integer, ByVal varMes As Integer, ByVal varObs As String, ByVal varDataDeTransicao As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
            ' The parameterless constructor runs SetDefaults and MarkNew, so the Save below
            ' inserts. Pk_MonitorizacaoCreche is never set here and is left for the database to
            ' assign.
            Dim item As New MonitorizacaoCreche()

            ' Every Integer and Date argument goes through its typed setter, so Insert never
            ' writes null to those columns. A caller passing 0 stores 0, not null.
            item.Fk_Aluno = varFk_Aluno

            item.Fk_Idade = varFk_Idade

            item.Fk_Dominio = varFk_Dominio

            item.Fk_Descritor = varFk_Descritor

            item.AnoLectivo = varAnoLectivo

            item.Mes = varMes

            ' String arguments can still be Nothing, and they reach their columns as null.
            item.Obs = varObs

            item.DataDeTransicao = varDataDeTransicao

            ' A Date argument can't be Nothing, so a caller always stores some date. Passing
            ' 1900-01-01 gives a stored value that the getter shows exactly as it shows null.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Inside a web request the signed-in web user's name is passed to Save. Outside one,
            ' such as in a service or batch job, the current thread principal's name is used.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_MonitorizacaoCreche As Integer, ByVal varFk_Aluno As Integer, ByVal varFk_Idade As Integer, ByVal varFk_Dominio As Integer, ByVal varFk_Descritor As Integer, ByVal varAnoLectivo As Integer, ByVal varMes As Integer, ByVal varObs As String, ByVal varDataDeTransicao As String, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
            ' Nothing is loaded from the database. The record is rebuilt from the arguments alone,
            ' so every column set below, including CreatedOn and CreatedBy, takes the value passed
            ' in.
            Dim item As New MonitorizacaoCreche()

            ' The key is the one argument that picks the row. It must name an existing
            ' Pk_MonitorizacaoCreche value for the update to target a record.
            item.Pk_MonitorizacaoCreche = varPk_MonitorizacaoCreche

            ' As in Insert, Integer arguments can't express null. An Fk_ or date column that was
            ' null in the row becomes 0 or the passed date after this update.
            item.Fk_Aluno = varFk_Aluno

            item.Fk_Idade = varFk_Idade

            item.Fk_Dominio = varFk_Dominio

            item.Fk_Descritor = varFk_Descritor

            item.AnoLectivo = varAnoLectivo

            item.Mes = varMes

            item.Obs = varObs

            item.DataDeTransicao = varDataDeTransicao

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' A fresh instance is marked new by its constructor. Clearing IsNew makes Save update
            ' the row matching varPk_MonitorizacaoCreche instead of inserting a new one.
            item.IsNew = False
            ' The same choice of user name as in Insert: the web user when a request is present,
            ' otherwise the thread principal.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' The indices in these properties depend on the column order in GetTableSchema. Example:
        ''' Fk_Descritor is the fifth column added, so it is Columns(4).
        ''' </summary>
        Public Shared ReadOnly Property Pk_MonitorizacaoCrecheColumn() As TableSchema.TableColumn
            Get
                ' Reading through Schema builds the schema if needed, so this and the properties
                ' below work without an instance.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_IdadeColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DominioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DescritorColumn() As TableSchema.TableColumn
            Get
                ' Index 4 matches the position of the FK_Descritor entry, the fifth column added.
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ObsColumn() As TableSchema.TableColumn
            Get
                ' Index 7 is Obs, the first AnsiString column in the list.
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property DataDeTransicaoColumn() As TableSchema.TableColumn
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
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 12 is ModifiedBy, the last column added. Adding a column anywhere but the
                ' end of GetTableSchema would shift these indices.
                Return Schema.Columns(12)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names used by the property getters and setters. These strings
        ''' must match the ColumnName values set in GetTableSchema.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, and the names
            ''' below are all Shared.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' Each value is the database column name that the property of the same name maps to.
            ''' Getters and setters look values up by these strings, not by index.
            ''' </summary>
            Public Shared Pk_MonitorizacaoCreche As String = "Pk_MonitorizacaoCreche"
            Public Shared Fk_Aluno As String = "Fk_Aluno"
            Public Shared Fk_Idade As String = "Fk_Idade"
            Public Shared Fk_Dominio As String = "Fk_Dominio"
            Public Shared Fk_Descritor As String = "FK_Descritor"
            Public Shared AnoLectivo As String = "AnoLectivo"
            Public Shared Mes As String = "Mes"
            Public Shared Obs As String = "Obs"
            Public Shared DataDeTransicao As String = "DataDeTransicao"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region

    End Class

End Namespace
