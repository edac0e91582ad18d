' Maps one row of the R_RefeicaoDia table in the dbo schema onto a SubSonic ActiveRecord object,
' with a typed property for each of its twenty columns. Every constructor first calls SetSQLProps,
' which builds the table definition once and registers it with the named data provider, so loads,
' saves and queries can find the table by name. Properties read and write the base record's column
' store through the string keys in the Columns structure. They turn database nulls into 0 or 1
' January 1900, and paired HasValue properties expose whether a column is null. The shared Insert
' and Update methods fill a fresh record from their arguments and save it under the current web or
' thread user name. The shared column accessors return schema columns by their position in the
' order GetTableSchema adds them.
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALSASE

    ''' <summary>
    ''' ActiveRecord class which wraps the R_RefeicaoDia table.
    ''' </summary>
    <Serializable()> _
    Partial Public Class RefeicaoDium
        Inherits ActiveRecord(Of RefeicaoDium)

#Region "Constructors"
        ''' <summary>
        ''' Creates an unsaved record. The schema is ensured first because defaults and column
        ''' storage depend on the table definition. SetDefaults then fills the starting values, and
        ''' MarkNew makes a later Save insert a row instead of updating one.
        ''' </summary>
        Public Sub New()
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' New-record constructor that skips SetDefaults. When useDatabaseDefaults is True,
        ''' ForceDefaults applies the column defaults instead. When it is False, the columns keep
        ''' whatever the base class starts them with. In both cases the record is marked new, so
        ''' Save inserts.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            Me.SetSQLProps()
            If useDatabaseDefaults Then
                Me.ForceDefaults()
            End If
            Me.MarkNew()
        End Sub

        ''' <summary>
        ''' Thin wrapper, so the parameterless and loading constructors share one call into the base
        ''' class SetDefaults.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key value. Defaults are applied first and then
        ''' overwritten by whatever LoadByKey reads. MarkNew is not called here, so whether the
        ''' record counts as new afterwards is left to LoadByKey, for instance when no row matches
        ''' keyID.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads the row whose column columnName equals columnValue. Passing one of the Columns
        ''' structure values keeps columnName in line with a column defined in GetTableSchema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            Me.SetSQLProps()
            Me.InitSetDefaults()
            Me.LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Shared entry point used by every constructor and by the Schema property. It makes sure
        ''' the table definition exists before any column value is read or written.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Builds the schema on first access, so shared callers such as CreateQuery and the column
        ''' accessors work even before any instance has been constructed.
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
        ''' Builds the table definition only while the base class reports the schema as
        ''' uninitialized. Later calls do nothing, so the column list and its order are fixed after
        ''' the first run.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim tblSchema As TableSchema.Table = New TableSchema.Table("R_RefeicaoDia", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                tblSchema.Columns = New TableSchema.TableColumnCollection()
                ' Columns are added in a fixed order: position 0 is the key and position 19 is
                ' ModifiedBy. The shared column accessors further down rely on those positions, so
                ' new columns belong at the end, or every index below must change with them.
                tblSchema.SchemaName = "dbo"
                'columns

                Dim colvarPkRefeicaoDia As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Identity key. Because AutoIncrement is True, Insert never assigns it and the
                ' database supplies the value. It is the only column marked non-nullable, which is
                ' why its property reads a plain Integer.
                colvarPkRefeicaoDia.ColumnName = "PK_RefeicaoDia"
                colvarPkRefeicaoDia.DataType = DbType.Int32
                ' MaxLength 0 is used for every numeric and date column here. Only the two
                ' AnsiString audit columns carry a length.
                colvarPkRefeicaoDia.MaxLength = 0
                colvarPkRefeicaoDia.AutoIncrement = True
                colvarPkRefeicaoDia.IsNullable = False
                colvarPkRefeicaoDia.IsPrimaryKey = True
                colvarPkRefeicaoDia.IsForeignKey = False
                colvarPkRefeicaoDia.IsReadOnly = False
                tblSchema.Columns.Add(colvarPkRefeicaoDia)

                Dim colvarFkRefeicao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Every FK_ column sets IsForeignKey False, so this schema records no relationship
                ' between this table and any other.
                colvarFkRefeicao.ColumnName = "FK_Refeicao"
                colvarFkRefeicao.DataType = DbType.Int32
                colvarFkRefeicao.MaxLength = 0
                colvarFkRefeicao.AutoIncrement = False
                ' Nullable in the schema. For that reason its property reads through Nullable(Of
                ' Integer) and has a HasValue companion.
                colvarFkRefeicao.IsNullable = True
                colvarFkRefeicao.IsPrimaryKey = False
                colvarFkRefeicao.IsForeignKey = False
                colvarFkRefeicao.IsReadOnly = False
                tblSchema.Columns.Add(colvarFkRefeicao)

                Dim colvarDiaRefeicao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarDiaRefeicao.ColumnName = "DiaRefeicao"
                ' DateTime column. When it is null, the DiaRefeicao property reports 1 January
                ' 1900.
                colvarDiaRefeicao.DataType = DbType.DateTime
                colvarDiaRefeicao.MaxLength = 0
                colvarDiaRefeicao.AutoIncrement = False
                colvarDiaRefeicao.IsNullable = True
                colvarDiaRefeicao.IsPrimaryKey = False
                colvarDiaRefeicao.IsForeignKey = False
                colvarDiaRefeicao.IsReadOnly = False
                tblSchema.Columns.Add(colvarDiaRefeicao)

                Dim colvarFkTipoRefeicao As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Two more nullable Int32 columns follow, stored at positions 3 and 4.
                colvarFkTipoRefeicao.ColumnName = "FK_TipoRefeicao"
                colvarFkTipoRefeicao.DataType = DbType.Int32
                colvarFkTipoRefeicao.MaxLength = 0
                colvarFkTipoRefeicao.AutoIncrement = False
                colvarFkTipoRefeicao.IsNullable = True
                colvarFkTipoRefeicao.IsPrimaryKey = False
                colvarFkTipoRefeicao.IsForeignKey = False
                colvarFkTipoRefeicao.IsReadOnly = False
                tblSchema.Columns.Add(colvarFkTipoRefeicao)

                Dim colvarFkTipoEmenta As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarFkTipoEmenta.ColumnName = "FK_TipoEmenta"
                colvarFkTipoEmenta.DataType = DbType.Int32
                colvarFkTipoEmenta.MaxLength = 0
                colvarFkTipoEmenta.AutoIncrement = False
                colvarFkTipoEmenta.IsNullable = True
                colvarFkTipoEmenta.IsPrimaryKey = False
                colvarFkTipoEmenta.IsForeignKey = False
                colvarFkTipoEmenta.IsReadOnly = False
                tblSchema.Columns.Add(colvarFkTipoEmenta)

                Dim colvarNumeroRefeicoes As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Int32 column at position 5. Throughout this schema, Int32 columns map to Integer
                ' properties and Double columns map to Double properties.
                colvarNumeroRefeicoes.ColumnName = "NumeroRefeicoes"
                colvarNumeroRefeicoes.DataType = DbType.Int32
                colvarNumeroRefeicoes.MaxLength = 0
                colvarNumeroRefeicoes.AutoIncrement = False
                colvarNumeroRefeicoes.IsNullable = True
                colvarNumeroRefeicoes.IsPrimaryKey = False
                colvarNumeroRefeicoes.IsForeignKey = False
                colvarNumeroRefeicoes.IsReadOnly = False
                tblSchema.Columns.Add(colvarNumeroRefeicoes)

                Dim colvarReceita As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarReceita.ColumnName = "Receita"
                ' Receita, CustoTotal and CustoMedio are DbType.Double, which is binary floating
                ' point. A value such as 0.1 is held approximately, not as an exact decimal.
                colvarReceita.DataType = DbType.Double
                colvarReceita.MaxLength = 0
                colvarReceita.AutoIncrement = False
                colvarReceita.IsNullable = True
                colvarReceita.IsPrimaryKey = False
                colvarReceita.IsForeignKey = False
                colvarReceita.IsReadOnly = False
                tblSchema.Columns.Add(colvarReceita)

                Dim colvarCustoTotal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarCustoTotal.ColumnName = "CustoTotal"
                colvarCustoTotal.DataType = DbType.Double
                colvarCustoTotal.MaxLength = 0
                colvarCustoTotal.AutoIncrement = False
                colvarCustoTotal.IsNullable = True
                colvarCustoTotal.IsPrimaryKey = False
                colvarCustoTotal.IsForeignKey = False
                colvarCustoTotal.IsReadOnly = False
                tblSchema.Columns.Add(colvarCustoTotal)

                Dim colvarCustoMedio As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarCustoMedio.ColumnName = "CustoMedio"
                colvarCustoMedio.DataType = DbType.Double
                colvarCustoMedio.MaxLength = 0
                colvarCustoMedio.AutoIncrement = False
                colvarCustoMedio.IsNullable = True
                colvarCustoMedio.IsPrimaryKey = False
                colvarCustoMedio.IsForeignKey = False
                colvarCustoMedio.IsReadOnly = False
                tblSchema.Columns.Add(colvarCustoMedio)

                ' Position 9 is the last Int32 column before the two groups of three that follow.
                Dim colvarTotalFuncionarios As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarTotalFuncionarios.ColumnName = "TotalFuncionarios"
                colvarTotalFuncionarios.DataType = DbType.Int32
                colvarTotalFuncionarios.MaxLength = 0
                colvarTotalFuncionarios.AutoIncrement = False
                colvarTotalFuncionarios.IsNullable = True
                colvarTotalFuncionarios.IsPrimaryKey = False
                colvarTotalFuncionarios.IsForeignKey = False
                colvarTotalFuncionarios.IsReadOnly = False
                tblSchema.Columns.Add(colvarTotalFuncionarios)

                ' NumeroMultasAlunos, PrecoMultaAlunos and TotalMultasAlunos, at positions 10 to
                ' 12, are each stored as given. Nothing in this class derives one of them from the
                ' others.
                Dim colvarNumeroMultasAlunos As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarNumeroMultasAlunos.ColumnName = "NumeroMultasAlunos"
                colvarNumeroMultasAlunos.DataType = DbType.Int32
                colvarNumeroMultasAlunos.MaxLength = 0
                colvarNumeroMultasAlunos.AutoIncrement = False
                colvarNumeroMultasAlunos.IsNullable = True
                colvarNumeroMultasAlunos.IsPrimaryKey = False
                colvarNumeroMultasAlunos.IsForeignKey = False
                colvarNumeroMultasAlunos.IsReadOnly = False
                tblSchema.Columns.Add(colvarNumeroMultasAlunos)

                Dim colvarPrecoMultaAlunos As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarPrecoMultaAlunos.ColumnName = "PrecoMultaAlunos"
                colvarPrecoMultaAlunos.DataType = DbType.Double
                colvarPrecoMultaAlunos.MaxLength = 0
                colvarPrecoMultaAlunos.AutoIncrement = False
                colvarPrecoMultaAlunos.IsNullable = True
                colvarPrecoMultaAlunos.IsPrimaryKey = False
                colvarPrecoMultaAlunos.IsForeignKey = False
                colvarPrecoMultaAlunos.IsReadOnly = False
                tblSchema.Columns.Add(colvarPrecoMultaAlunos)

                Dim colvarTotalMultasAlunos As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarTotalMultasAlunos.ColumnName = "TotalMultasAlunos"
                colvarTotalMultasAlunos.DataType = DbType.Double
                colvarTotalMultasAlunos.MaxLength = 0
                colvarTotalMultasAlunos.AutoIncrement = False
                colvarTotalMultasAlunos.IsNullable = True
                colvarTotalMultasAlunos.IsPrimaryKey = False
                colvarTotalMultasAlunos.IsForeignKey = False
                colvarTotalMultasAlunos.IsReadOnly = False
                tblSchema.Columns.Add(colvarTotalMultasAlunos)

                ' The same three-column pattern repeats for the Outros values at positions 13 to
                ' 15. These are also stored as given, with no derivation here.
                Dim colvarNumeroMultasOutros As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarNumeroMultasOutros.ColumnName = "NumeroMultasOutros"
                colvarNumeroMultasOutros.DataType = DbType.Int32
                colvarNumeroMultasOutros.MaxLength = 0
                colvarNumeroMultasOutros.AutoIncrement = False
                colvarNumeroMultasOutros.IsNullable = True
                colvarNumeroMultasOutros.IsPrimaryKey = False
                colvarNumeroMultasOutros.IsForeignKey = False
                colvarNumeroMultasOutros.IsReadOnly = False
                tblSchema.Columns.Add(colvarNumeroMultasOutros)

                Dim colvarPrecoMultaOutros As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarPrecoMultaOutros.ColumnName = "PrecoMultaOutros"
                colvarPrecoMultaOutros.DataType = DbType.Double
                colvarPrecoMultaOutros.MaxLength = 0
                colvarPrecoMultaOutros.AutoIncrement = False
                colvarPrecoMultaOutros.IsNullable = True
                colvarPrecoMultaOutros.IsPrimaryKey = False
                colvarPrecoMultaOutros.IsForeignKey = False
                colvarPrecoMultaOutros.IsReadOnly = False
                tblSchema.Columns.Add(colvarPrecoMultaOutros)

                Dim colvarTotalMultasOutros As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarTotalMultasOutros.ColumnName = "TotalMultasOutros"
                colvarTotalMultasOutros.DataType = DbType.Double
                colvarTotalMultasOutros.MaxLength = 0
                colvarTotalMultasOutros.AutoIncrement = False
                colvarTotalMultasOutros.IsNullable = True
                colvarTotalMultasOutros.IsPrimaryKey = False
                colvarTotalMultasOutros.IsForeignKey = False
                colvarTotalMultasOutros.IsReadOnly = False
                tblSchema.Columns.Add(colvarTotalMultasOutros)

                ' Audit columns fill positions 16 to 19. In this class they are written only
                ' through their own properties and the Insert and Update arguments.
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                tblSchema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                ' AnsiString with MaxLength 50 describes a non-Unicode text column. This class
                ' does not trim longer strings passed to CreatedBy or ModifiedBy.
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                tblSchema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                tblSchema.Columns.Add(colvarModifiedBy)

                ' Stores the finished table in the base class's shared slot, which the Schema
                ' property returns from then on.
                BaseSchema = tblSchema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("R_RefeicaoDia", tblSchema)
            End If
        End Sub

        ''' <summary>
        ''' Returns a SubSonic Query rooted at this table. Going through Schema guarantees the
        ''' definition is built first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        ''' <summary>
        ''' The key column is not nullable, so it is read as a plain Integer with no null fallback.
        ''' Insert never sets it, and Update sets it to pick the row to change.
        ''' </summary>
        <XmlAttribute("Pk_RefeicaoDia")> _
        Public Property Pk_RefeicaoDia As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_RefeicaoDia)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_RefeicaoDia, value)
            End Set
        End Property

        ''' <summary>
        ''' Null-aware read: a null column comes back as 0, so a stored 0 and a missing value look
        ''' the same here. Fk_RefeicaoHasValue tells them apart. Assigning any Integer through the
        ''' setter always stores a non-null value.
        ''' </summary>
        <XmlAttribute("Fk_Refeicao")> _
        Public Property Fk_Refeicao As Integer
            Get
                Dim tmpVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Refeicao)
                If tmpVal.HasValue Then
                    Return tmpVal.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Refeicao, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of XML output, so after XML serialization a null column
        ''' and a 0 column cannot be told apart. Reading the flag returns whether the stored value
        ''' is non-null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_RefeicaoHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Refeicao).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' Setting False writes a database null. Setting True fills in 0 only when the
                ' column is currently null and leaves an existing value alone. For example, a
                ' stored 7 stays 7, while a null becomes 0.
                Dim tmpVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Refeicao)
                If value = False Then
                    SetColumnValue(Columns.Fk_Refeicao, Nothing)
                ElseIf value And Not tmpVal.HasValue Then
                    SetColumnValue(Columns.Fk_Refeicao, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null date reads as 1 January 1900 instead of failing. A real stored 1900-01-01 looks
        ''' identical, so callers that need to detect a missing day must use DiaRefeicaoHasValue.
        ''' </summary>
        <XmlAttribute("DiaRefeicao")> _
        Public Property DiaRefeicao As Date
            Get
                Dim tmpVal As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DiaRefeicao)
                If tmpVal.HasValue Then
                    Return tmpVal.Value
                Else
                    Return New Date(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.DiaRefeicao, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property DiaRefeicaoHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Date))(Columns.DiaRefeicao).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' Turning the flag on for a null date stores 1 January 1900, the same value the
                ' getter already reports for null. DiaRefeicao therefore reads the same
                ' afterwards, but the column is no longer null.
                Dim tmpVal As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.DiaRefeicao)
                If value = False Then
                    SetColumnValue(Columns.DiaRefeicao, Nothing)
                ElseIf value And Not tmpVal.HasValue Then
                    SetColumnValue(Columns.DiaRefeicao, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Uses the same null-to-0 reading as Fk_Refeicao. Assigning through the setter always
        ''' makes Fk_TipoRefeicaoHasValue True.
        ''' </summary>
        <XmlAttribute("Fk_TipoRefeicao")> _
        Public Property Fk_TipoRefeicao As Integer
            Get
                Dim tmpVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoRefeicao)
                If tmpVal.HasValue Then
                    Return tmpVal.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_TipoRefeicao, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_TipoRefeicaoHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoRefeicao).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' False clears the column to null. True writes 0 only when nothing is stored yet,
                ' so an existing value survives.
                Dim tmpVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoRefeicao)
                If value = False Then
                    SetColumnValue(Columns.Fk_TipoRefeicao, Nothing)
                ElseIf value And Not tmpVal.HasValue Then
                    SetColumnValue(Columns.Fk_TipoRefeicao, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null reads as 0. Pair this with Fk_TipoEmentaHasValue whenever 0 could also be a real
        ''' stored value.
        ''' </summary>
        <XmlAttribute("Fk_TipoEmenta")> _
        Public Property Fk_TipoEmenta As Integer
            Get
                Dim tmpVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoEmenta)
                If tmpVal.HasValue Then
                    Return tmpVal.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_TipoEmenta, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_TipoEmentaHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoEmenta).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' The current value is read first so that setting True on a non-null column leaves
                ' it unchanged.
                Dim tmpVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_TipoEmenta)
                If value = False Then
                    SetColumnValue(Columns.Fk_TipoEmenta, Nothing)
                ElseIf value And Not tmpVal.HasValue Then
                    SetColumnValue(Columns.Fk_TipoEmenta, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null count reads as 0, so adding NumeroRefeicoes across records treats missing values
        ''' as zero.
        ''' </summary>
        <XmlAttribute("NumeroRefeicoes")> _
        Public Property NumeroRefeicoes As Integer
            Get
                Dim tmpVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroRefeicoes)
                If tmpVal.HasValue Then
                    Return tmpVal.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NumeroRefeicoes, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NumeroRefeicoesHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroRefeicoes).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' Example: with the column null, setting NumeroRefeicoesHasValue True stores 0.
                ' Setting it False afterwards restores null.
                Dim tmpVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroRefeicoes)
                If value = False Then
                    SetColumnValue(Columns.NumeroRefeicoes, Nothing)
                ElseIf value And Not tmpVal.HasValue Then
                    SetColumnValue(Columns.NumeroRefeicoes, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double read that falls back to 0 when the column is null. The literal 0 returned here is
        ''' widened to the Double 0.0.
        ''' </summary>
        <XmlAttribute("Receita")> _
        Public Property Receita As Double
            Get
                Dim tmpVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Receita)
                If tmpVal.HasValue Then
                    Return tmpVal.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Receita, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ReceitaHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.Receita).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' Setting True on a null Receita writes 0, which is then held as a non-null value.
                Dim tmpVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Receita)
                If value = False Then
                    SetColumnValue(Columns.Receita, Nothing)
                ElseIf value And Not tmpVal.HasValue Then
                    SetColumnValue(Columns.Receita, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Uses the same null-to-0 rule as Receita. Assigning a value through the setter leaves
        ''' CustoMedio and the other columns untouched.
        ''' </summary>
        <XmlAttribute("CustoTotal")> _
        Public Property CustoTotal As Double
            Get
                Dim tmpVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CustoTotal)
                If tmpVal.HasValue Then
                    Return tmpVal.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.CustoTotal, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CustoTotalHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.CustoTotal).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' False writes null even when a total is already stored, which discards that
                ' value.
                Dim tmpVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CustoTotal)
                If value = False Then
                    SetColumnValue(Columns.CustoTotal, Nothing)
                ElseIf value And Not tmpVal.HasValue Then
                    SetColumnValue(Columns.CustoTotal, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' CustoMedio is a stored value. No property in this class derives it from CustoTotal or
        ''' any other column.
        ''' </summary>
        <XmlAttribute("CustoMedio")> _
        Public Property CustoMedio As Double
            Get
                Dim tmpVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CustoMedio)
                If tmpVal.HasValue Then
                    Return tmpVal.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.CustoMedio, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CustoMedioHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.CustoMedio).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim tmpVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.CustoMedio)
                If value = False Then
                    SetColumnValue(Columns.CustoMedio, Nothing)
                ElseIf value And Not tmpVal.HasValue Then
                    SetColumnValue(Columns.CustoMedio, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer column read with null mapped to 0.
        ''' </summary>
        <XmlAttribute("TotalFuncionarios")> _
        Public Property TotalFuncionarios As Integer
            Get
                Dim tmpVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TotalFuncionarios)
                If tmpVal.HasValue Then
                    Return tmpVal.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.TotalFuncionarios, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TotalFuncionariosHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.TotalFuncionarios).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' Setting True when the column is null stores 0, and setting False always stores
                ' null.
                Dim tmpVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TotalFuncionarios)
                If value = False Then
                    SetColumnValue(Columns.TotalFuncionarios, Nothing)
                ElseIf value And Not tmpVal.HasValue Then
                    SetColumnValue(Columns.TotalFuncionarios, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reads a null as 0. This column is not linked to the two that follow it.
        ''' </summary>
        <XmlAttribute("NumeroMultasAlunos")> _
        Public Property NumeroMultasAlunos As Integer
            Get
                Dim tmpVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroMultasAlunos)
                If tmpVal.HasValue Then
                    Return tmpVal.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NumeroMultasAlunos, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NumeroMultasAlunosHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroMultasAlunos).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim tmpVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroMultasAlunos)
                If value = False Then
                    SetColumnValue(Columns.NumeroMultasAlunos, Nothing)
                ElseIf value And Not tmpVal.HasValue Then
                    SetColumnValue(Columns.NumeroMultasAlunos, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double read with null mapped to 0. Setting it leaves TotalMultasAlunos untouched,
        ''' because the two columns are independent.
        ''' </summary>
        <XmlAttribute("PrecoMultaAlunos")> _
        Public Property PrecoMultaAlunos As Double
            Get
                Dim tmpVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.PrecoMultaAlunos)
                If tmpVal.HasValue Then
                    Return tmpVal.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.PrecoMultaAlunos, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property PrecoMultaAlunosHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.PrecoMultaAlunos).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim tmpVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.PrecoMultaAlunos)
                If value = False Then
                    SetColumnValue(Columns.PrecoMultaAlunos, Nothing)
                ElseIf value And Not tmpVal.HasValue Then
                    SetColumnValue(Columns.PrecoMultaAlunos, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Returns the stored total as given, not recalculated from NumeroMultasAlunos and
        ''' PrecoMultaAlunos. For example, a count of 3 and a price of 2.5 only yield 7.5 here if
        ''' the caller stored 7.5.
        ''' </summary>
        <XmlAttribute("TotalMultasAlunos")> _
        Public Property TotalMultasAlunos As Double
            Get
                Dim tmpVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalMultasAlunos)
                If tmpVal.HasValue Then
                    Return tmpVal.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TotalMultasAlunos, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TotalMultasAlunosHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.TotalMultasAlunos).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim tmpVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalMultasAlunos)
                If value = False Then
                    SetColumnValue(Columns.TotalMultasAlunos, Nothing)
                ElseIf value And Not tmpVal.HasValue Then
                    SetColumnValue(Columns.TotalMultasAlunos, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer read with null mapped to 0, the same as NumeroMultasAlunos.
        ''' </summary>
        <XmlAttribute("NumeroMultasOutros")> _
        Public Property NumeroMultasOutros As Integer
            Get
                Dim tmpVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroMultasOutros)
                If tmpVal.HasValue Then
                    Return tmpVal.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.NumeroMultasOutros, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NumeroMultasOutrosHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroMultasOutros).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim tmpVal As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.NumeroMultasOutros)
                If value = False Then
                    SetColumnValue(Columns.NumeroMultasOutros, Nothing)
                ElseIf value And Not tmpVal.HasValue Then
                    SetColumnValue(Columns.NumeroMultasOutros, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Double read with null mapped to 0. PrecoMultaOutrosHasValue below reports whether the
        ''' column is actually set.
        ''' </summary>
        <XmlAttribute("PrecoMultaOutros")> _
        Public Property PrecoMultaOutros As Double
            Get
                Dim tmpVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.PrecoMultaOutros)
                If tmpVal.HasValue Then
                    Return tmpVal.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.PrecoMultaOutros, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property PrecoMultaOutrosHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.PrecoMultaOutros).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim tmpVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.PrecoMultaOutros)
                If value = False Then
                    SetColumnValue(Columns.PrecoMultaOutros, Nothing)
                ElseIf value And Not tmpVal.HasValue Then
                    SetColumnValue(Columns.PrecoMultaOutros, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' This is also a stored figure, independent of NumeroMultasOutros and PrecoMultaOutros in
        ''' this class.
        ''' </summary>
        <XmlAttribute("TotalMultasOutros")> _
        Public Property TotalMultasOutros As Double
            Get
                Dim tmpVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalMultasOutros)
                If tmpVal.HasValue Then
                    Return tmpVal.Value
                Else
                    Return 0
                End If
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.TotalMultasOutros, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property TotalMultasOutrosHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Double))(Columns.TotalMultasOutros).HasValue
            End Get
            Set(ByVal value As Boolean)
                Dim tmpVal As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TotalMultasOutros)
                If value = False Then
                    SetColumnValue(Columns.TotalMultasOutros, Nothing)
                ElseIf value And Not tmpVal.HasValue Then
                    SetColumnValue(Columns.TotalMultasOutros, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Audit date read with the same 1 January 1900 fallback used for DiaRefeicao.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As Date
            Get
                Dim tmpVal As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
                If tmpVal.HasValue Then
                    Return tmpVal.Value
                Else
                    Return New Date(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' Enabling the flag on a null CreatedOn writes 1 January 1900 as a placeholder
                ' date.
                Dim tmpVal As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
                If value = False Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And Not tmpVal.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' String columns have no HasValue companion. The getter returns whatever GetColumnValue(Of
        ''' String) yields for the column, and the setter passes the value, Nothing included,
        ''' straight to SetColumnValue.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' Reads a null modification date as 1 January 1900.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As Date
            Get
                Dim tmpVal As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
                If tmpVal.HasValue Then
                    Return tmpVal.Value
                Else
                    Return New Date(1900, 1, 1)
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' Same rule as the other HasValue setters: False stores null, and True fills 1
                ' January 1900 only if the column is empty.
                Dim tmpVal As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
                If value = False Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And Not tmpVal.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New Date(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Stored without any length check in this class, even though the schema declares a length
        ''' of 50.
        ''' </summary>
        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property

#End Region

#Region "Inserts, Updates, and Deletes"

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Refeicao As Integer, ByVal varDiaRefeicao As Date, ByVal varFk_TipoRefeicao As Integer, ByVal varFk_TipoEmenta As Integer, ByVal varNumeroRefeicoes As Integer, ByVal varReceita As Double, ByVal varCustoTotal As Double, ByVal varCustoMedio As Double, ByVal varTotalFuncionarios As Integer, ByVal varNumeroMultasAlunos As Integer, ByVal varPrecoMultaAlunos As Double, ByVal varTotalMultasAlunos As Double, ByVal varNumeroMultasOutros As Integer, ByVal varPrecoMultaOutros As Double, ByVal varTotalMultasOutros As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
            ' The parameterless constructor is used so the record starts with defaults applied and
            ' is marked new. That makes Save perform an insert.
            Dim item As New RefeicaoDium()

            ' Each assignment goes through the typed setter, so after Insert every numeric and
            ' date column holds a non-null value. A caller cannot insert a null into these
            ' columns, and passing 0 or 1900-01-01 stores those values literally.
            item.Fk_Refeicao = varFk_Refeicao

            item.DiaRefeicao = varDiaRefeicao

            item.Fk_TipoRefeicao = varFk_TipoRefeicao

            item.Fk_TipoEmenta = varFk_TipoEmenta

            item.NumeroRefeicoes = varNumeroRefeicoes

            item.Receita = varReceita

            item.CustoTotal = varCustoTotal

            item.CustoMedio = varCustoMedio

            item.TotalFuncionarios = varTotalFuncionarios

            item.NumeroMultasAlunos = varNumeroMultasAlunos

            item.PrecoMultaAlunos = varPrecoMultaAlunos

            item.TotalMultasAlunos = varTotalMultasAlunos

            item.NumeroMultasOutros = varNumeroMultasOutros

            item.PrecoMultaOutros = varPrecoMultaOutros

            item.TotalMultasOutros = varTotalMultasOutros

            ' CreatedOn and ModifiedOn are taken from the arguments, not from the clock.
            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Chooses the user name passed to Save. Under an ASP.NET request it uses the request's
            ' user; otherwise it uses the current thread principal's identity name.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_RefeicaoDia As Integer, ByVal varFk_Refeicao As Integer, ByVal varDiaRefeicao As Date, ByVal varFk_TipoRefeicao As Integer, ByVal varFk_TipoEmenta As Integer, ByVal varNumeroRefeicoes As Integer, ByVal varReceita As Double, ByVal varCustoTotal As Double, ByVal varCustoMedio As Double, ByVal varTotalFuncionarios As Integer, ByVal varNumeroMultasAlunos As Integer, ByVal varPrecoMultaAlunos As Double, ByVal varTotalMultasAlunos As Double, ByVal varNumeroMultasOutros As Integer, ByVal varPrecoMultaOutros As Double, ByVal varTotalMultasOutros As Double, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
            ' Builds an unloaded record instead of fetching the existing row, so current database
            ' values are never read. Every column is overwritten with the arguments, CreatedOn
            ' included.
            Dim item As New RefeicaoDium()

            ' The key decides which row the save affects. It should be an existing PK_RefeicaoDia
            ' value.
            item.Pk_RefeicaoDia = varPk_RefeicaoDia

            item.Fk_Refeicao = varFk_Refeicao

            item.DiaRefeicao = varDiaRefeicao

            item.Fk_TipoRefeicao = varFk_TipoRefeicao

            item.Fk_TipoEmenta = varFk_TipoEmenta

            item.NumeroRefeicoes = varNumeroRefeicoes

            item.Receita = varReceita

            item.CustoTotal = varCustoTotal

            item.CustoMedio = varCustoMedio

            item.TotalFuncionarios = varTotalFuncionarios

            item.NumeroMultasAlunos = varNumeroMultasAlunos

            item.PrecoMultaAlunos = varPrecoMultaAlunos

            item.TotalMultasAlunos = varTotalMultasAlunos

            item.NumeroMultasOutros = varNumeroMultasOutros

            item.PrecoMultaOutros = varPrecoMultaOutros

            item.TotalMultasOutros = varTotalMultasOutros

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Clearing IsNew after the assignments makes Save treat the record as an existing row.
            ' Save then updates the row with the given key instead of inserting a new one.
            item.IsNew = False
            ' Same user-name choice as in Insert: the web request's user if there is one,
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
        ''' Position 0 in the order GetTableSchema adds columns. These accessors look up columns by
        ''' position, not by name.
        ''' </summary>
        Public Shared ReadOnly Property Pk_RefeicaoDiaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        ''' <summary>
        ''' Index 1 matches FK_Refeicao, the second column added.
        ''' </summary>
        Public Shared ReadOnly Property Fk_RefeicaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property DiaRefeicaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        ''' <summary>
        ''' Indexes 3 and 4 are FK_TipoRefeicao and FK_TipoEmenta, following the order in
        ''' GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Fk_TipoRefeicaoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TipoEmentaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property NumeroRefeicoesColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        ''' <summary>
        ''' Index 6 is the first of the three Double columns.
        ''' </summary>
        Public Shared ReadOnly Property ReceitaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property CustoTotalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property CustoMedioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property TotalFuncionariosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        ''' <summary>
        ''' Indexes 10 to 12 cover the Alunos group, in the order it is added.
        ''' </summary>
        Public Shared ReadOnly Property NumeroMultasAlunosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property PrecoMultaAlunosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property

        Public Shared ReadOnly Property TotalMultasAlunosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property

        ''' <summary>
        ''' Indexes 13 to 15 cover the Outros group.
        ''' </summary>
        Public Shared ReadOnly Property NumeroMultasOutrosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property

        Public Shared ReadOnly Property PrecoMultaOutrosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(14)
            End Get
        End Property

        Public Shared ReadOnly Property TotalMultasOutrosColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        ''' <summary>
        ''' Indexes 16 to 19 are the audit columns, which are added last.
        ''' </summary>
        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(16)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(17)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(18)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                ' Index 19 is the final column. A column appended to GetTableSchema would take
                ' index 20.
                Return Schema.Columns(19)
            End Get
        End Property

        ''' <summary>
        ''' String keys passed to GetColumnValue and SetColumnValue. Each value is spelled as the
        ''' matching ColumnName in GetTableSchema; for example, the field Pk_RefeicaoDia holds
        ''' PK_RefeicaoDia.
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            ''' <summary>
            ''' These are Shared fields, not Const. A value assigned at run time changes the key
            ''' used by every property that reads it.
            ''' </summary>
            Public Shared Pk_RefeicaoDia As String = "PK_RefeicaoDia"
            Public Shared Fk_Refeicao As String = "FK_Refeicao"
            Public Shared DiaRefeicao As String = "DiaRefeicao"
            Public Shared Fk_TipoRefeicao As String = "FK_TipoRefeicao"
            Public Shared Fk_TipoEmenta As String = "FK_TipoEmenta"
            Public Shared NumeroRefeicoes As String = "NumeroRefeicoes"
            Public Shared Receita As String = "Receita"
            Public Shared CustoTotal As String = "CustoTotal"
            Public Shared CustoMedio As String = "CustoMedio"
            Public Shared TotalFuncionarios As String = "TotalFuncionarios"
            Public Shared NumeroMultasAlunos As String = "NumeroMultasAlunos"
            Public Shared PrecoMultaAlunos As String = "PrecoMultaAlunos"
            Public Shared TotalMultasAlunos As String = "TotalMultasAlunos"
            Public Shared NumeroMultasOutros As String = "NumeroMultasOutros"
            Public Shared PrecoMultaOutros As String = "PrecoMultaOutros"
            Public Shared TotalMultasOutros As String = "TotalMultasOutros"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure

#End Region

    End Class

End Namespace
