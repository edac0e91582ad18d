' Maps rows of the D_LogUpdateEscalaoPeloSIGA table, reached through the
' SubSonicProviderIdentificacao provider, onto objects built on SubSonic's ActiveRecord base.
' Every constructor first calls SetSQLProps. That builds the sixteen-column table definition when
' it is not yet initialized, stores it in the shared BaseSchema and registers it with the
' provider, so loads, saves and CreateQuery queries all work from that one definition. Typed
' properties read and write column values by the names held in the Columns structure, turning NULL
' into 0, False or 1 January 1900. Companion HasValue properties report and change the NULL state.
' The shared Insert and Update helpers fill a fresh instance from their arguments and save it
' under the current web or thread user name. The ...Column accessors return schema columns by
' their position in the definition.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports System.Xml.Serialization
Namespace LorroTix.TORMERIO
    ''' <summary>
    ''' ActiveRecord class which wraps the D_LogUpdateEscalaoPeloSIGA table.
    ''' </summary>
    <Serializable()> _
    Public Class LogUpdateEscalaoPeloSIGA
        Inherits ActiveRecord(Of LogUpdateEscalaoPeloSIGA)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Used for a brand-new row. SetSQLProps runs first so the shared schema is in place before
        ''' defaults are applied, and MarkNew flags the instance so that a later Save inserts a row.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this one never calls InitSetDefaults. With False
        ''' the instance starts without any defaults applied, and with True ForceDefaults is used
        ''' instead. Either way the instance ends up marked new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Single wrapper around the base SetDefaults, shared by the parameterless, key and
        ''' column-value constructors.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads an existing row by its primary key value. Defaults are applied first and then
        ''' overwritten by whatever LoadByKey reads. MarkNew is not called here, so the instance's
        ''' new-or-existing state is left to LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Same sequence as the key constructor, but it matches on any column. Pass a name from the
        ''' Columns structure: Columns.Fk_Aluno, for example, holds the database spelling FK_Aluno
        ''' that the lookup needs.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor goes through here first. Being Protected Shared, it also lets the
        ''' Schema property build the definition without an instance.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Lazy accessor. The first read from any caller builds the schema when BaseSchema is still
        ''' Nothing, so CreateQuery and the ...Column properties work before any instance has been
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
        ''' Builds the definition only when IsSchemaInitialized says it has not been built, so later
        ''' constructions skip the work. Column order matters here: the ...Column accessors read
        ''' Schema.Columns by index 0 to 15, in exactly the order the Add calls below run. Inserting
        ''' or reordering a column shifts every later index.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tableDef As New TableSchema.Table("D_LogUpdateEscalaoPeloSIGA", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                ' Starts an empty collection; each column below is appended to it in turn.
                tableDef.Columns = New TableSchema.TableColumnCollection
                ' The table is qualified by the dbo schema name when SubSonic addresses it.
                tableDef.SchemaName = "dbo"
                'columns

                Dim colvarPkLogUpdateEscalaoPeloSIGA As New TableSchema.TableColumn(tableDef)
                ' The key is the only column that is non-nullable, auto-incremented and marked
                ' primary key. Its value is produced by the database on insert, which is why
                ' Insert never assigns it.
                colvarPkLogUpdateEscalaoPeloSIGA.ColumnName = "PK_LogUpdateEscalaoPeloSIGA"
                colvarPkLogUpdateEscalaoPeloSIGA.DataType = DbType.Int32
                ' Every non-string column uses MaxLength 0. Only the five AnsiString columns carry
                ' a length: 50 for the two tier texts and 250 for the three audit user names.
                colvarPkLogUpdateEscalaoPeloSIGA.MaxLength = 0
                colvarPkLogUpdateEscalaoPeloSIGA.AutoIncrement = True
                colvarPkLogUpdateEscalaoPeloSIGA.IsNullable = False
                colvarPkLogUpdateEscalaoPeloSIGA.IsPrimaryKey = True
                colvarPkLogUpdateEscalaoPeloSIGA.IsForeignKey = False
                colvarPkLogUpdateEscalaoPeloSIGA.IsReadOnly = False
                
                tableDef.Columns.Add(colvarPkLogUpdateEscalaoPeloSIGA)
                
                ' Every column from here on is nullable. That is why each integer, boolean and
                ' date property has a HasValue companion, while the string properties simply
                ' return Nothing.
                Dim colvarAnoLetivo As New TableSchema.TableColumn(tableDef)
                colvarAnoLetivo.ColumnName = "AnoLetivo"
                colvarAnoLetivo.DataType = DbType.Int32
                colvarAnoLetivo.MaxLength = 0
                colvarAnoLetivo.AutoIncrement = False
                colvarAnoLetivo.IsNullable = True
                colvarAnoLetivo.IsPrimaryKey = False
                colvarAnoLetivo.IsForeignKey = False
                colvarAnoLetivo.IsReadOnly = False
                
                tableDef.Columns.Add(colvarAnoLetivo)
                
                ' Despite the FK_ prefix, IsForeignKey is False for this column and for every
                ' other FK_ column. The definition therefore declares no relationship to any other
                ' table.
                Dim colvarFk_Aluno As New TableSchema.TableColumn(tableDef)
                colvarFk_Aluno.ColumnName = "FK_Aluno"
                colvarFk_Aluno.DataType = DbType.Int32
                colvarFk_Aluno.MaxLength = 0
                colvarFk_Aluno.AutoIncrement = False
                colvarFk_Aluno.IsNullable = True
                colvarFk_Aluno.IsPrimaryKey = False
                colvarFk_Aluno.IsForeignKey = False
                colvarFk_Aluno.IsReadOnly = False
                
                tableDef.Columns.Add(colvarFk_Aluno)
                
                ' Nullable integer like FK_Aluno. Its property reads NULL as 0.
                Dim colvarFk_MatriculaRegular As New TableSchema.TableColumn(tableDef)
                colvarFk_MatriculaRegular.ColumnName = "FK_MatriculaRegular"
                colvarFk_MatriculaRegular.DataType = DbType.Int32
                colvarFk_MatriculaRegular.MaxLength = 0
                colvarFk_MatriculaRegular.AutoIncrement = False
                colvarFk_MatriculaRegular.IsNullable = True
                colvarFk_MatriculaRegular.IsPrimaryKey = False
                colvarFk_MatriculaRegular.IsForeignKey = False
                colvarFk_MatriculaRegular.IsReadOnly = False
                
                tableDef.Columns.Add(colvarFk_MatriculaRegular)
                
                ' Same nullable integer shape as FK_MatriculaRegular.
                Dim colvarFk_MatriculaProfissional As New TableSchema.TableColumn(tableDef)
                colvarFk_MatriculaProfissional.ColumnName = "FK_MatriculaProfissional"
                colvarFk_MatriculaProfissional.DataType = DbType.Int32
                colvarFk_MatriculaProfissional.MaxLength = 0
                colvarFk_MatriculaProfissional.AutoIncrement = False
                colvarFk_MatriculaProfissional.IsNullable = True
                colvarFk_MatriculaProfissional.IsPrimaryKey = False
                colvarFk_MatriculaProfissional.IsForeignKey = False
                colvarFk_MatriculaProfissional.IsReadOnly = False
                
                tableDef.Columns.Add(colvarFk_MatriculaProfissional)
                
                ' Nullable integer. Its property has the same NULL-as-0 reading, which the
                ' existing comment on the getter explains.
                Dim colvarFk_CandidaturaGallerex As New TableSchema.TableColumn(tableDef)
                colvarFk_CandidaturaGallerex.ColumnName = "FK_CandidaturaGallerex"
                colvarFk_CandidaturaGallerex.DataType = DbType.Int32
                colvarFk_CandidaturaGallerex.MaxLength = 0
                colvarFk_CandidaturaGallerex.AutoIncrement = False
                colvarFk_CandidaturaGallerex.IsNullable = True
                colvarFk_CandidaturaGallerex.IsPrimaryKey = False
                colvarFk_CandidaturaGallerex.IsForeignKey = False
                colvarFk_CandidaturaGallerex.IsReadOnly = False
                
                tableDef.Columns.Add(colvarFk_CandidaturaGallerex)
                
                ' AnsiString is the non-Unicode DbType. The definition records a 50-character
                ' length for the initial tier text.
                Dim colvarEscalaoInicial As New TableSchema.TableColumn(tableDef)
                colvarEscalaoInicial.ColumnName = "EscalaoInicial"
                colvarEscalaoInicial.DataType = DbType.AnsiString
                colvarEscalaoInicial.MaxLength = 50
                colvarEscalaoInicial.AutoIncrement = False
                colvarEscalaoInicial.IsNullable = True
                colvarEscalaoInicial.IsPrimaryKey = False
                colvarEscalaoInicial.IsForeignKey = False
                colvarEscalaoInicial.IsReadOnly = False
                
                tableDef.Columns.Add(colvarEscalaoInicial)
                
                ' Nullable integer holding the initial tier reference. It sits between the two
                ' text columns, so its accessor index is 7.
                Dim colvarFk_EscalaoGallerexInicial As New TableSchema.TableColumn(tableDef)
                colvarFk_EscalaoGallerexInicial.ColumnName = "FK_EscalaoGallerexInicial"
                colvarFk_EscalaoGallerexInicial.DataType = DbType.Int32
                colvarFk_EscalaoGallerexInicial.MaxLength = 0
                colvarFk_EscalaoGallerexInicial.AutoIncrement = False
                colvarFk_EscalaoGallerexInicial.IsNullable = True
                colvarFk_EscalaoGallerexInicial.IsPrimaryKey = False
                colvarFk_EscalaoGallerexInicial.IsForeignKey = False
                colvarFk_EscalaoGallerexInicial.IsReadOnly = False
                
                tableDef.Columns.Add(colvarFk_EscalaoGallerexInicial)
                
                ' Same 50-character AnsiString shape as EscalaoInicial.
                Dim colvarEscalaoSIGA As New TableSchema.TableColumn(tableDef)
                colvarEscalaoSIGA.ColumnName = "EscalaoSIGA"
                colvarEscalaoSIGA.DataType = DbType.AnsiString
                colvarEscalaoSIGA.MaxLength = 50
                colvarEscalaoSIGA.AutoIncrement = False
                colvarEscalaoSIGA.IsNullable = True
                colvarEscalaoSIGA.IsPrimaryKey = False
                colvarEscalaoSIGA.IsForeignKey = False
                colvarEscalaoSIGA.IsReadOnly = False
                
                tableDef.Columns.Add(colvarEscalaoSIGA)
                
                ' Nullable Boolean with three stored states (NULL, false, true). The
                ' EscalaoNEESIGA getter collapses them to two.
                Dim colvarEscalaoNEESIGA As New TableSchema.TableColumn(tableDef)
                colvarEscalaoNEESIGA.ColumnName = "EscalaoNEESIGA"
                colvarEscalaoNEESIGA.DataType = DbType.Boolean
                colvarEscalaoNEESIGA.MaxLength = 0
                colvarEscalaoNEESIGA.AutoIncrement = False
                colvarEscalaoNEESIGA.IsNullable = True
                colvarEscalaoNEESIGA.IsPrimaryKey = False
                colvarEscalaoNEESIGA.IsForeignKey = False
                colvarEscalaoNEESIGA.IsReadOnly = False
                
                tableDef.Columns.Add(colvarEscalaoNEESIGA)
                
                ' First of six audit columns: three nullable DateTime columns, each paired with a
                ' 250-character AnsiString for the user name.
                Dim colvarCreatedOn As New TableSchema.TableColumn(tableDef)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                
                tableDef.Columns.Add(colvarCreatedOn)
                
                ' User-name column of 250 characters. The same length applies to ModifiedBy and
                ' DeletedBy.
                Dim colvarCreatedBy As New TableSchema.TableColumn(tableDef)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 250
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                
                tableDef.Columns.Add(colvarCreatedBy)
                
                ' Nullable DateTime. Its property reads NULL as 1 January 1900, like CreatedOn.
                Dim colvarModifiedOn As New TableSchema.TableColumn(tableDef)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                
                tableDef.Columns.Add(colvarModifiedOn)
                
                Dim colvarModifiedBy As New TableSchema.TableColumn(tableDef)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                
                tableDef.Columns.Add(colvarModifiedBy)
                
                ' Nullable DateTime. A NULL here reads as 1 January 1900 through DeletedOn, so
                ' DeletedOnHasValue is the only way to tell an unset date apart.
                Dim colvarDeletedOn As New TableSchema.TableColumn(tableDef)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                
                tableDef.Columns.Add(colvarDeletedOn)
                
                Dim colvarDeletedBy As New TableSchema.TableColumn(tableDef)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                
                tableDef.Columns.Add(colvarDeletedBy)
                
                ' Stored in the shared BaseSchema before registration, so the Schema property
                ' returns it from now on without rebuilding. The registration that follows files
                ' it under the table name with the provider.
                BaseSchema = tableDef
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_LogUpdateEscalaoPeloSIGA", tableDef)
            End If
        End Sub

        ''' <summary>
        ''' Starts a SubSonic query over this table. Reading Schema makes sure the definition is
        ''' built and registered with the provider before the Query uses it.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' Primary key, read straight as Integer with no NULL handling, since the column is
        ''' declared non-nullable. The XML attribute uses the property spelling Pk_, not the column
        ''' spelling PK_.
        ''' </summary>
        <XmlAttribute("Pk_LogUpdateEscalaoPeloSIGA")> _
        Public Property Pk_LogUpdateEscalaoPeloSIGA() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_LogUpdateEscalaoPeloSIGA)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_LogUpdateEscalaoPeloSIGA, value)
            End Set
        End Property

        ''' <summary>
        ''' NULL reads as 0, so a stored 0 and a missing year look the same here, and
        ''' AnoLetivoHasValue is what tells them apart. The setter always writes a value and never
        ''' writes NULL.
        ''' </summary>
        <XmlAttribute("AnoLetivo")> _
        Public Property AnoLetivo() As Integer
            Get
                Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLetivo)
                If Not prop.HasValue Then
                    Return 0
                Else
                    Return prop.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.AnoLetivo, value)
            End Set
        End Property

        ''' <summary>
        ''' Setter rules: False stores NULL; True on a NULL column stores 0; True on a column that
        ''' already has a value leaves it unchanged. Example: from NULL, setting True makes
        ''' AnoLetivo read 0 and this flag read True. Because of XmlIgnore the flag is left out of
        ''' XML, so a NULL year serializes as 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property AnoLetivoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Int32))(Columns.AnoLetivo) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of Int32))(Columns.AnoLetivo)
                If (Not value) Then
                    SetColumnValue(Columns.AnoLetivo, Nothing)
                ElseIf (value And val Is Nothing) Then
                    SetColumnValue(Columns.AnoLetivo, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same NULL-as-0 reading as AnoLetivo. A missing student link reads 0 unless
        ''' Fk_AlunoHasValue is checked.
        ''' </summary>
        <XmlAttribute("Fk_Aluno")> _
        Public Property Fk_Aluno() As Integer
            Get
                Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Aluno)
                If Not prop.HasValue Then
                    Return 0
                Else
                    Return prop.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Aluno, value)
            End Set
        End Property

        ''' <summary>
        ''' Same three-way setter rule as AnoLetivoHasValue: False clears to NULL, and True only
        ''' fills a NULL with 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_AlunoHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Aluno) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Aluno)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_Aluno, Nothing)
                ElseIf (value And val Is Nothing) Then
                    SetColumnValue(Columns.Fk_Aluno, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' NULL reads as 0; use Fk_MatriculaRegularHasValue to tell an absent link from a stored 0.
        ''' </summary>
        <XmlAttribute("Fk_MatriculaRegular")> _
        Public Property Fk_MatriculaRegular() As Integer
            Get
                Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MatriculaRegular)
                If Not prop.HasValue Then
                    Return 0
                Else
                    Return prop.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_MatriculaRegular, value)
            End Set
        End Property

        ''' <summary>
        ''' False clears the column to NULL. True stores 0 only when it was NULL and otherwise keeps
        ''' the existing value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_MatriculaRegularHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_MatriculaRegular) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_MatriculaRegular)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_MatriculaRegular, Nothing)
                ElseIf (value And val Is Nothing) Then
                    SetColumnValue(Columns.Fk_MatriculaRegular, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' NULL reads as 0, the same as the other integer link properties.
        ''' </summary>
        <XmlAttribute("Fk_MatriculaProfissional")> _
        Public Property Fk_MatriculaProfissional() As Integer
            Get
                Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_MatriculaProfissional)
                If Not prop.HasValue Then
                    Return 0
                Else
                    Return prop.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_MatriculaProfissional, value)
            End Set
        End Property

        ''' <summary>
        ''' Same setter rule: clear to NULL on False, and fill a NULL with 0 on True.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_MatriculaProfissionalHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_MatriculaProfissional) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_MatriculaProfissional)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_MatriculaProfissional, Nothing)
                ElseIf (value And val Is Nothing) Then
                    SetColumnValue(Columns.Fk_MatriculaProfissional, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_CandidaturaGallerex")> _
        Public Property Fk_CandidaturaGallerex() As Integer
            Get
                ' NULL reads as 0. Fk_CandidaturaGallerexHasValue distinguishes an absent link from a
                ' stored 0.
                Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_CandidaturaGallerex)
                If Not prop.HasValue Then
                    Return 0
                Else
                    Return prop.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_CandidaturaGallerex, value)
            End Set
        End Property

        ''' <summary>
        ''' Same NULL-or-fill setter rule as the other integer HasValue properties.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_CandidaturaGallerexHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_CandidaturaGallerex) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_CandidaturaGallerex)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_CandidaturaGallerex, Nothing)
                ElseIf (value And val Is Nothing) Then
                    SetColumnValue(Columns.Fk_CandidaturaGallerex, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Strings pass NULL through as Nothing, so no HasValue companion is needed. The definition
        ''' records a 50-character length for this column.
        ''' </summary>
        <XmlAttribute("EscalaoInicial")> _
        Public Property EscalaoInicial() As String
            Get
                Return GetColumnValue(Of String)(Columns.EscalaoInicial)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.EscalaoInicial, value)
            End Set
        End Property

        <XmlAttribute("Fk_EscalaoGallerexInicial")> _
        Public Property Fk_EscalaoGallerexInicial() As Integer
            Get
                ' NULL reads as 0, so check Fk_EscalaoGallerexInicialHasValue before treating 0 as a
                ' real initial tier.
                Dim prop As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_EscalaoGallerexInicial)
                If Not prop.HasValue Then
                    Return 0
                Else
                    Return prop.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_EscalaoGallerexInicial, value)
            End Set
        End Property

        ''' <summary>
        ''' True on a NULL column stores 0, which the getter then returns, so this flag is the only
        ''' sign the column is set.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_EscalaoGallerexInicialHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_EscalaoGallerexInicial) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_EscalaoGallerexInicial)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_EscalaoGallerexInicial, Nothing)
                ElseIf (value And val Is Nothing) Then
                    SetColumnValue(Columns.Fk_EscalaoGallerexInicial, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain string pass-through; NULL comes back as Nothing.
        ''' </summary>
        <XmlAttribute("EscalaoSIGA")> _
        Public Property EscalaoSIGA() As String
            Get
                Return GetColumnValue(Of String)(Columns.EscalaoSIGA)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.EscalaoSIGA, value)
            End Set
        End Property

        ''' <summary>
        ''' NULL reads as False, so a stored False and an unset flag look alike. Check
        ''' EscalaoNEESIGAHasValue when the difference matters.
        ''' </summary>
        <XmlAttribute("EscalaoNEESIGA")> _
        Public Property EscalaoNEESIGA() As Boolean
            Get
                Dim prop As Nullable(Of Boolean) = GetColumnValue(Of Nullable(Of Boolean))(Columns.EscalaoNEESIGA)
                If Not prop.HasValue Then
                    Return False
                Else
                    Return prop.Value
                End If
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.EscalaoNEESIGA, value)
            End Set
        End Property

        ''' <summary>
        ''' Filling a NULL through this setter stores False, not True. Only the NULL state changes;
        ''' to store True, set EscalaoNEESIGA itself.
        ''' </summary>
        <XmlIgnore()> _
        Public Property EscalaoNEESIGAHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Boolean))(Columns.EscalaoNEESIGA) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of Boolean))(Columns.EscalaoNEESIGA)
                If (Not value) Then
                    SetColumnValue(Columns.EscalaoNEESIGA, Nothing)
                ElseIf (value And val Is Nothing) Then
                    SetColumnValue(Columns.EscalaoNEESIGA, False)
                End If
            End Set
        End Property

        ''' <summary>
        ''' NULL reads as 1 January 1900 rather than DateTime.MinValue. Callers comparing against a
        ''' real date should check CreatedOnHasValue first.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As DateTime
                Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not prop.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = prop.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Filling a NULL stores the same 1 January 1900 that the getter uses as its placeholder.
        ''' After setting True the value read is unchanged, but the column is no longer NULL and
        ''' will be saved as that date.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If (Not value) Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf (value And val Is Nothing) Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain string pass-through for the creating user name; NULL comes back as Nothing.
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
        ''' Same 1 January 1900 placeholder for NULL as CreatedOn.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim result As DateTime
                Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not prop.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = prop.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' False clears to NULL. True fills a NULL with 1 January 1900 and leaves an existing date
        ''' untouched.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If (Not value) Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf (value And val Is Nothing) Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain string pass-through; NULL comes back as Nothing.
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
        ''' NULL reads as 1 January 1900, so a row without a deletion date still returns a date
        ''' here.
        ''' </summary>
        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim result As DateTime
                Dim prop As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not prop.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = prop.Value
                End If
                Return result
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Same rule as the other date flags: False clears, and True fills a NULL with 1 January
        ''' 1900.
        ''' </summary>
        <XmlIgnore()> _
        Public Property DeletedOnHasValue() As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim val = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If (Not value) Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf (value And val Is Nothing) Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' Plain string pass-through for the deleting user name.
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

#Region "Inserts and Updates"
        ''' <summary>
        ''' Builds a new row from its arguments and saves it, leaving the key to the database's
        ''' auto-increment. Every numeric, boolean and date argument is non-nullable and goes
        ''' straight to its property, so this helper never stores NULL in those columns. Passing 0
        ''' for varFk_Aluno stores 0, and each date column gets whatever DateTime is passed. To
        ''' leave such a column NULL, build an instance and use the HasValue setters instead.
        ''' </summary>
        Public Shared Sub Insert(ByVal varAnoLetivo As Integer, ByVal varFk_Aluno As Integer, ByVal varFk_MatriculaRegular As Integer, ByVal varFk_MatriculaProfissional As Integer, ByVal varFk_CandidaturaGallerex As Integer, ByVal varEscalaoInicial As String, ByVal varFk_EscalaoGallerexInicial As Integer, ByVal varEscalaoSIGA As String, ByVal varEscalaoNEESIGA As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            ' The parameterless constructor marks the item new, so the Save below inserts.
            Dim item As New LogUpdateEscalaoPeloSIGA()

            item.AnoLetivo = varAnoLetivo

            item.Fk_Aluno = varFk_Aluno

            item.Fk_MatriculaRegular = varFk_MatriculaRegular

            item.Fk_MatriculaProfissional = varFk_MatriculaProfissional

            item.Fk_CandidaturaGallerex = varFk_CandidaturaGallerex

            item.EscalaoInicial = varEscalaoInicial

            item.Fk_EscalaoGallerexInicial = varFk_EscalaoGallerexInicial

            item.EscalaoSIGA = varEscalaoSIGA

            item.EscalaoNEESIGA = varEscalaoNEESIGA

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' The user name handed to Save comes from the current web request when there is one;
            ' otherwise it comes from the thread's principal.
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                'event sources that are calling this may not be
                'doing it in context of an HttpContext.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


        ''' <summary>
        ''' Writes every column of the row with the given key from the arguments. Nothing is read
        ''' from the existing row first, so any value a caller wants to keep must be passed in
        ''' again. As with Insert, this helper cannot store NULL in the integer, boolean or date
        ''' columns.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_LogUpdateEscalaoPeloSIGA As Integer, ByVal varAnoLetivo As Integer, ByVal varFk_Aluno As Integer, ByVal varFk_MatriculaRegular As Integer, ByVal varFk_MatriculaProfissional As Integer, ByVal varFk_CandidaturaGallerex As Integer, ByVal varEscalaoInicial As String, ByVal varFk_EscalaoGallerexInicial As Integer, ByVal varEscalaoSIGA As String, ByVal varEscalaoNEESIGA As Boolean, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            ' Starts as a new instance, because the parameterless constructor marks it new. IsNew
            ' is switched off further down.
            Dim item As New LogUpdateEscalaoPeloSIGA()

            ' The key picks which row is updated; it is the only argument Insert has no
            ' counterpart for.
            item.Pk_LogUpdateEscalaoPeloSIGA = varPk_LogUpdateEscalaoPeloSIGA

            item.AnoLetivo = varAnoLetivo

            item.Fk_Aluno = varFk_Aluno

            item.Fk_MatriculaRegular = varFk_MatriculaRegular

            item.Fk_MatriculaProfissional = varFk_MatriculaProfissional

            item.Fk_CandidaturaGallerex = varFk_CandidaturaGallerex

            item.EscalaoInicial = varEscalaoInicial

            item.Fk_EscalaoGallerexInicial = varFk_EscalaoGallerexInicial

            item.EscalaoSIGA = varEscalaoSIGA

            item.EscalaoNEESIGA = varEscalaoNEESIGA

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.DeletedOn = varDeletedOn

            item.DeletedBy = varDeletedBy

            ' Clearing IsNew after the columns are set makes Save update the row keyed by
            ' Pk_LogUpdateEscalaoPeloSIGA instead of inserting a new one.
            item.IsNew = False

            ' Same user-name source as Insert: the web request when present, otherwise the thread
            ' principal.
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                'event sources that are calling this may not be
                'doing it in context of an HttpContext.
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Index 0 matches the first Add in GetTableSchema, and each accessor below depends on that
        ''' order. Reading Schema builds the definition if needed.
        ''' </summary>
        Public Shared ReadOnly Property Pk_LogUpdateEscalaoPeloSIGAColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        ''' <summary>
        ''' Index 1, AnoLetivo, the second column added.
        ''' </summary>
        Public Shared ReadOnly Property AnoLetivoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_AlunoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_MatriculaRegularColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_MatriculaProfissionalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        ''' <summary>
        ''' Index 5, FK_CandidaturaGallerex. The accessor indexes run 0 to 15 without gaps, one for
        ''' each Add.
        ''' </summary>
        Public Shared ReadOnly Property Fk_CandidaturaGallerexColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property EscalaoInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_EscalaoGallerexInicialColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property EscalaoSIGAColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        ''' <summary>
        ''' Index 9, the nullable Boolean column.
        ''' </summary>
        Public Shared ReadOnly Property EscalaoNEESIGAColumn() As TableSchema.TableColumn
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
        ''' Index 15, the last of the sixteen columns added.
        ''' </summary>
        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(15)
            End Get
        End Property

        ''' <summary>
        ''' Holds the database column names used by every property getter and setter and by
        ''' LoadByParam callers. Member names differ in case from the stored strings (Pk_ and Fk_
        ''' against PK_ and FK_), and the strings are what get matched against the schema.
        ''' </summary>
        Public Structure Columns

            ''' <summary>
            ''' A Visual Basic Structure must declare at least one instance member; x fills that
            ''' role and holds no data.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' Each string is the exact column name given in GetTableSchema; the member name is the
            ''' spelling the properties use.
            ''' </summary>
            Public Shared Pk_LogUpdateEscalaoPeloSIGA As String = "PK_LogUpdateEscalaoPeloSIGA"
            Public Shared AnoLetivo As String = "AnoLetivo"
            Public Shared Fk_Aluno As String = "FK_Aluno"
            Public Shared Fk_MatriculaRegular As String = "FK_MatriculaRegular"
            Public Shared Fk_MatriculaProfissional As String = "FK_MatriculaProfissional"
            Public Shared Fk_CandidaturaGallerex As String = "FK_CandidaturaGallerex"
            Public Shared EscalaoInicial As String = "EscalaoInicial"
            Public Shared Fk_EscalaoGallerexInicial As String = "FK_EscalaoGallerexInicial"
            Public Shared EscalaoSIGA As String = "EscalaoSIGA"
            Public Shared EscalaoNEESIGA As String = "EscalaoNEESIGA"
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
