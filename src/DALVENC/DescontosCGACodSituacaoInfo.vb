' Maps one row of the DescontosCGACodSituacaoInfo table onto a SubSonic ActiveRecord. A shared
' schema of fourteen columns is built once and registered with the provider. Typed properties read
' and write column values through GetColumnValue and SetColumnValue, and the shared Insert and
' Update helpers fill a new instance and save it. Every constructor calls SetSQLProps first, so
' the schema exists before defaults are applied or a row is loaded. Nullable numeric and date
' columns come in pairs: the value property turns a null into 0 or 1 January 1900, and the
' matching HasValue property reports or changes whether the column is null.
Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports LorroTix.DALVENC
Namespace LorroTix.DALVENC
''' <summary>
''' This is an ActiveRecord class which wraps the DescontosCGACodSituacaoInfo table.
''' </summary>
<Serializable()> _
Public Class DescontosCGACodSituacaoInfo
    Inherits ActiveRecord(Of DescontosCGACodSituacaoInfo)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Default constructor for a new row: builds the schema if needed, applies the defaults through
    ''' SetDefaults and marks the record as new, so a later Save issues an insert.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With useDatabaseDefaults False, no defaults are applied at all, because InitSetDefaults is
    ''' skipped. With True, ForceDefaults is used instead of SetDefaults. In both cases the record
    ''' is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Wraps SetDefaults so the constructors share one defaults step.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row through its primary key, which in this schema is the ID column. The
    ''' record is not marked new here, so the load decides its state.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row whose named column equals columnValue. The name should match one of the schema
    ''' column names, such as those in the Columns structure.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Only builds the schema. It must run before any property, query or load touches the columns,
    ''' which is why every constructor calls it first.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
       GetTableSchema()
    End Sub


#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema on first access when BaseSchema is still Nothing, so shared members such
    ''' as CreateQuery and the typed column accessors work without an instance ever being
    ''' constructed.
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
    ''' Runs its body only while IsSchemaInitialized is false, so repeated calls from each
    ''' constructor do not rebuild the column list. Columns are added in a fixed order, and the
    ''' typed column accessors read them back by that position.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("DescontosCGACodSituacaoInfo", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarIdVencimento As New TableSchema.TableColumn(schema)
            colvarIdVencimento.ColumnName = "IDVencimento"
            colvarIdVencimento.DataType = DbType.Int32
            colvarIdVencimento.MaxLength = 0
            colvarIdVencimento.AutoIncrement = False
            colvarIdVencimento.IsNullable = True
            colvarIdVencimento.IsPrimaryKey = False
            colvarIdVencimento.IsForeignKey = False
            colvarIdVencimento.IsReadOnly = False

            schema.Columns.Add(colvarIdVencimento)

            ' IDCodSituacao is a nullable Int32 and not a key, so its value is stored as given
            ' with no relation enforced by this schema.
            Dim colvarIdCodSituacao As New TableSchema.TableColumn(schema)
            colvarIdCodSituacao.ColumnName = "IDCodSituacao"
            colvarIdCodSituacao.DataType = DbType.Int32
            colvarIdCodSituacao.MaxLength = 0
            colvarIdCodSituacao.AutoIncrement = False
            colvarIdCodSituacao.IsNullable = True
            colvarIdCodSituacao.IsPrimaryKey = False
            colvarIdCodSituacao.IsForeignKey = False
            colvarIdCodSituacao.IsReadOnly = False

            schema.Columns.Add(colvarIdCodSituacao)

            ' Remuneracao and NivelRemuneracao are the two Double columns, and both map to Double
            ' properties that read null as 0.
            Dim colvarRemuneracao As New TableSchema.TableColumn(schema)
            colvarRemuneracao.ColumnName = "Remuneracao"
            colvarRemuneracao.DataType = DbType.Double
            colvarRemuneracao.MaxLength = 0
            colvarRemuneracao.AutoIncrement = False
            colvarRemuneracao.IsNullable = True
            colvarRemuneracao.IsPrimaryKey = False
            colvarRemuneracao.IsForeignKey = False
            colvarRemuneracao.IsReadOnly = False

            schema.Columns.Add(colvarRemuneracao)

            Dim colvarDias As New TableSchema.TableColumn(schema)
            colvarDias.ColumnName = "Dias"
            colvarDias.DataType = DbType.Int32
            colvarDias.MaxLength = 0
            colvarDias.AutoIncrement = False
            colvarDias.IsNullable = True
            colvarDias.IsPrimaryKey = False
            colvarDias.IsForeignKey = False
            colvarDias.IsReadOnly = False

            schema.Columns.Add(colvarDias)

            ' Categoria is an ANSI string of at most 25 characters. The property setter does not
            ' trim or check the length, so longer text reaches the database as it is.
            Dim colvarCategoria As New TableSchema.TableColumn(schema)
            colvarCategoria.ColumnName = "Categoria"
            colvarCategoria.DataType = DbType.AnsiString
            colvarCategoria.MaxLength = 25
            colvarCategoria.AutoIncrement = False
            colvarCategoria.IsNullable = True
            colvarCategoria.IsPrimaryKey = False
            colvarCategoria.IsForeignKey = False
            colvarCategoria.IsReadOnly = False

            schema.Columns.Add(colvarCategoria)

            Dim colvarNivelRemuneracao As New TableSchema.TableColumn(schema)
            colvarNivelRemuneracao.ColumnName = "NivelRemuneracao"
            colvarNivelRemuneracao.DataType = DbType.Double
            colvarNivelRemuneracao.MaxLength = 0
            colvarNivelRemuneracao.AutoIncrement = False
            colvarNivelRemuneracao.IsNullable = True
            colvarNivelRemuneracao.IsPrimaryKey = False
            colvarNivelRemuneracao.IsForeignKey = False
            colvarNivelRemuneracao.IsReadOnly = False

            schema.Columns.Add(colvarNivelRemuneracao)

            ' DataEfeito is one of four nullable DateTime columns, all of which read null as 1
            ' January 1900.
            Dim colvarDataEfeito As New TableSchema.TableColumn(schema)
            colvarDataEfeito.ColumnName = "DataEfeito"
            colvarDataEfeito.DataType = DbType.DateTime
            colvarDataEfeito.MaxLength = 0
            colvarDataEfeito.AutoIncrement = False
            colvarDataEfeito.IsNullable = True
            colvarDataEfeito.IsPrimaryKey = False
            colvarDataEfeito.IsForeignKey = False
            colvarDataEfeito.IsReadOnly = False

            schema.Columns.Add(colvarDataEfeito)

            ' ID is the only column that is not nullable, auto-incremented and the primary key.
            ' LoadByKey and Update rely on it, and it is the eighth column added, at index 7.
            Dim colvarId As New TableSchema.TableColumn(schema)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False

            schema.Columns.Add(colvarId)

            ' The audit columns follow, as nullable DateTime and 100-character ANSI string pairs,
            ' all of them stored only as given by the caller in the shown code.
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
            colvarCreatedBy.MaxLength = 100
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
            colvarModifiedBy.MaxLength = 100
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
            colvarDeletedBy.MaxLength = 100
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False

            schema.Columns.Add(colvarDeletedBy)

            ' Publishes the finished schema as the class's shared schema and then registers it
            ' with the same provider under the table name, so the provider can resolve queries
            ' against this table.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("DescontosCGACodSituacaoInfo", schema)
        End If
    End Sub

#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Every query starts from the shared Schema, so calling this first also builds and registers
    ''' the schema if no instance has done so yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' A null column reads as 0, so a stored 0 and a null look the same here. IDVencimentoHasValue
    ''' tells the two apart, for example null gives 0 here and False there.
    ''' </summary>
    <XmlAttribute("IDVencimento")> _
    Public Property IDVencimento() As Integer
        Get
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDVencimento, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False writes Nothing to the column. Setting True on a null column writes 0. Setting
    ''' True when a value is already present keeps that value, so with 42 stored the column stays
    ''' 42.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IDVencimentoHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.IDVencimento, Nothing)
            Else
                If value And (GetColumnValue(Of Nullable(Of Integer))(Columns.IDVencimento) Is Nothing) Then
                    SetColumnValue(Columns.IDVencimento, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' IDCodSituacao follows the same pattern as IDVencimento: a null column reads as 0, and the
    ''' setter always stores a non-null integer.
    ''' </summary>
    <XmlAttribute("IDCodSituacao")> _
    Public Property IDCodSituacao() As Integer
        Get
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.IDCodSituacao)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.IDCodSituacao, value)
        End Set
    End Property
    ''' <summary>
    ''' Only a False assignment can make IDCodSituacao null again. A True assignment never
    ''' overwrites an existing value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IDCodSituacaoHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Nullable(Of Integer))(Columns.IDCodSituacao) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.IDCodSituacao, Nothing)
            Else
                If value And (GetColumnValue(Of Nullable(Of Integer))(Columns.IDCodSituacao) Is Nothing) Then
                    SetColumnValue(Columns.IDCodSituacao, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null Remuneracao reads as 0.0, so the getter cannot be used to check for a missing value.
    ''' RemuneracaoHasValue can.
    ''' </summary>
    <XmlAttribute("Remuneracao")> _
    Public Property Remuneracao() As Double
        Get
            Dim columnValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on a null Remuneracao stores 0 as its value. Setting False clears it to
    ''' Nothing.
    ''' </summary>
    <XmlIgnore()> _
    Public Property RemuneracaoHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Remuneracao, Nothing)
            Else
                If value And (GetColumnValue(Of Nullable(Of Double))(Columns.Remuneracao) Is Nothing) Then
                    SetColumnValue(Columns.Remuneracao, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null Dias reads as 0, so no days and an unset column are the same through this getter.
    ''' </summary>
    <XmlAttribute("Dias")> _
    Public Property Dias() As Integer
        Get
            Dim columnValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Dias)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Dias, value)
        End Set
    End Property
    ''' <summary>
    ''' Same null-tracking rule as the other numeric columns. The sequence False, then True leaves
    ''' Dias at 0, not at its earlier value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DiasHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Nullable(Of Integer))(Columns.Dias) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.Dias, Nothing)
            Else
                If value And (GetColumnValue(Of Nullable(Of Integer))(Columns.Dias) Is Nothing) Then
                    SetColumnValue(Columns.Dias, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' No null substitution is done here: a null Categoria comes back as Nothing, unlike the
    ''' numeric and date properties.
    ''' </summary>
    <XmlAttribute("Categoria")> _
    Public Property Categoria() As String
        Get
            Return GetColumnValue(Of String)(Columns.Categoria)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Categoria, value)
        End Set
    End Property

    ''' <summary>
    ''' A null NivelRemuneracao reads as 0.0. Its HasValue companion below reports whether the
    ''' column is really null.
    ''' </summary>
    <XmlAttribute("NivelRemuneracao")> _
    Public Property NivelRemuneracao() As Double
        Get
            Dim columnValue As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NivelRemuneracao)
            If Not columnValue.HasValue Then
                Return 0
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NivelRemuneracao, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True stores 0 only when NivelRemuneracao is null. Setting False always clears it.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NivelRemuneracaoHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Nullable(Of Double))(Columns.NivelRemuneracao) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.NivelRemuneracao, Nothing)
            Else
                If value And (GetColumnValue(Of Nullable(Of Double))(Columns.NivelRemuneracao) Is Nothing) Then
                    SetColumnValue(Columns.NivelRemuneracao, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null DataEfeito reads as 1 January 1900. Any caller comparing dates should check
    ''' DataEfeitoHasValue first, since that date may also be a real stored value.
    ''' </summary>
    <XmlAttribute("DataEfeito")> _
    Public Property DataEfeito() As DateTime
        Get
            Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEfeito)
            If Not columnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DataEfeito, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting True on a null DataEfeito stores 1 January 1900, the same date the getter returns
    ''' for null, so getter results stay consistent either way.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DataEfeitoHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEfeito) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.DataEfeito, Nothing)
            Else
                If value And (GetColumnValue(Of Nullable(Of DateTime))(Columns.DataEfeito) Is Nothing) Then
                    SetColumnValue(Columns.DataEfeito, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read as a plain Integer with no null handling, matching the non-nullable primary key. On a
    ''' new, unsaved record it holds whatever default the base record gives.
    ''' </summary>
    <XmlAttribute("Id")> _
    Public Property Id() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Id, value)
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not columnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Clearing with False writes Nothing. True fills in 1 January 1900 only when CreatedOn is
    ''' null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value And (GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing) Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' CreatedBy is returned as stored, including Nothing, and is set only by callers in the shown
    ''' code.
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
    ''' A null ModifiedOn reads as 1 January 1900.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not columnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Same null-tracking pattern as CreatedOnHasValue, applied to ModifiedOn.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value And (GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing) Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' ModifiedBy is a plain string column with no null substitution.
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

    ''' <summary>
    ''' A null DeletedOn reads as 1 January 1900, so a row that was never deleted shows that date
    ''' here. DeletedOnHasValue gives the real state.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn() As DateTime
        Get
            Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not columnValue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return columnValue.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    ''' <summary>
    ''' Setting False makes DeletedOn null again. Setting True only fills it when it is empty.
    ''' </summary>
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return Not (GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing)
        End Get
        Set(ByVal value As Boolean)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            Else
                If value And (GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing) Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' DeletedBy is returned as stored, including Nothing.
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


#Region "Shared Methods"

    ''' <summary>
    ''' All numeric and date parameters are value types, so every such column is written non-null.
    ''' For example, passing a default DateTime for varDeletedOn stores that date rather than a
    ''' null. ID is not set, so it is left to the auto-increment. To keep a column null, use an
    ''' instance and its HasValue property instead.
    ''' </summary>
    Public Shared Sub Insert(ByVal varIDVencimento As Integer, _
                             ByVal varIDCodSituacao As Integer, _
                             ByVal varRemuneracao As Double, _
                             ByVal varDias As Integer, _
                             ByVal varCategoria As String, _
                             ByVal varNivelRemuneracao As Double, _
                             ByVal varDataEfeito As DateTime, _
                             ByVal varCreatedOn As DateTime, _
                             ByVal varCreatedBy As String, _
                             ByVal varModifiedOn As DateTime, _
                             ByVal varModifiedBy As String, _
                             ByVal varDeletedOn As DateTime, _
                             ByVal varDeletedBy As String)
        Dim item As New DescontosCGACodSituacaoInfo()

        item.IDVencimento = varIDVencimento
        item.IDCodSituacao = varIDCodSituacao
        item.Remuneracao = varRemuneracao
        item.Dias = varDias
        item.Categoria = varCategoria
        item.NivelRemuneracao = varNivelRemuneracao
        item.DataEfeito = varDataEfeito
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' Inside a web request the user name passed to Save comes from the request's user.
        ' Otherwise it comes from the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row whose ID equals varId with the given values, because the
    ''' instance is built fresh rather than loaded. Any column not meant to change must still be
    ''' passed its current value.
    ''' </summary>
    Public Shared Sub Update(ByVal varIDVencimento As Integer, _
                             ByVal varIDCodSituacao As Integer, _
                             ByVal varRemuneracao As Double, _
                             ByVal varDias As Integer, _
                             ByVal varCategoria As String, _
                             ByVal varNivelRemuneracao As Double, _
                             ByVal varDataEfeito As DateTime, _
                             ByVal varId As Integer, _
                             ByVal varCreatedOn As DateTime, _
                             ByVal varCreatedBy As String, _
                             ByVal varModifiedOn As DateTime, _
                             ByVal varModifiedBy As String, _
                             ByVal varDeletedOn As DateTime, _
                             ByVal varDeletedBy As String)
        Dim item As New DescontosCGACodSituacaoInfo()

        item.IDVencimento = varIDVencimento
        item.IDCodSituacao = varIDCodSituacao
        item.Remuneracao = varRemuneracao
        item.Dias = varDias
        item.Categoria = varCategoria
        item.NivelRemuneracao = varNivelRemuneracao
        item.DataEfeito = varDataEfeito
        item.Id = varId
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.DeletedOn = varDeletedOn
        item.DeletedBy = varDeletedBy

        ' The default constructor called MarkNew, so IsNew must be reset here. Without this step
        ' Save would try an insert instead of an update keyed by ID.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each typed accessor reads the schema by position, not by name. Index 0 is IDVencimento only
    ''' because it is added first in GetTableSchema, and reordering the Adds there would silently
    ''' remap all fourteen accessors.
    ''' </summary>
    Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property IDCodSituacaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property RemuneracaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property DiasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CategoriaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property NivelRemuneracaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property DataEfeitoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    ''' <summary>
    ''' Index 7 is the primary key ID, the eighth column added.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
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
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    ''' <summary>
    ''' Index 13 is DeletedBy, the last of the fourteen columns added.
    ''' </summary>
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names that every property passes to GetColumnValue and SetColumnValue. Each
    ''' value must equal a ColumnName set in GetTableSchema.
    ''' </summary>
    Public Structure Columns

        Dim x As Integer

        Public Shared IDVencimento As String = "IDVencimento"
        Public Shared IDCodSituacao As String = "IDCodSituacao"
        Public Shared Remuneracao As String = "Remuneracao"
        Public Shared Dias As String = "Dias"
        Public Shared Categoria As String = "Categoria"
        Public Shared NivelRemuneracao As String = "NivelRemuneracao"
        Public Shared DataEfeito As String = "DataEfeito"
        ''' <summary>
        ''' The property is Id but the column name is the upper-case ID, matching the schema
        ''' definition.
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
