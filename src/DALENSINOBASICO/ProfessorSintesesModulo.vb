' Maps one database table of fifteen columns onto an ActiveRecord entity, and supplies a list type
' of those entities that can drop items in memory. The table schema is built in code the first
' time it is needed, stored as the class's base schema and registered with the data provider.
' Every constructor builds that schema before it touches any column. Each typed property reads and
' writes its column through GetColumnValue and SetColumnValue, keyed by the name strings in the
' nested Columns structure. The shared Insert and Update helpers fill a fresh entity from their
' arguments and save it under the name of the current user.
Imports System.Xml
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Data.SqlClient

Namespace LorroTix.DALENSINOBASICO

    ''' <summary>
    ''' Strongly-typed collection for the ProfessorSintesesModulo class.
    ''' </summary>
    <Serializable()> _
    Public Class ProfessorSintesesModuloCollection
        Inherits ActiveList(Of ProfessorSintesesModulo, ProfessorSintesesModuloCollection)
        ''' <summary>
        ''' Does no work of its own beyond the base-class construction, so a new collection starts
        ''' with nothing added by this class.
        ''' </summary>
        Public Sub New()

        End Sub
        ''' <summary>
        ''' Removes, in place, every item that fails any Equals condition among the collection's
        ''' where clauses, then returns this same instance rather than a filtered copy. Only
        ''' Comparison.Equals is evaluated here; a where with any other comparison never removes an
        ''' item. Example: with wheres FK_Turma = 3 and Periodo = 2, an item with Fk_Turma 3 and
        ''' Periodo 1 passes the first where, fails the second and is removed.
        ''' </summary>
        Public Function Filter() As ProfessorSintesesModuloCollection
            ' Walks from the last index down to 0, so removing the current item shifts only items
            ' already visited. Example: with Count 5, removing the item at index 4 leaves indexes
            ' 0 to 3 untouched for the next passes. An empty list skips the loop entirely.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As ProfessorSintesesModulo = Me(i)
                ' An item survives only if it passes every where; the first failing where removes
                ' it and ends the checks for that item.
                For Each wt As Where In Me.wheres
                    ' The flag is reset for each where, so a where that is skipped never inherits
                    ' an earlier result.
                    Dim bFilterThis As Boolean = False
                    ' The property is looked up by the where's column name, ignoring case, so
                    ' that text has to match a property name on this class apart from case.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(wt.ColumnName, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance)
                    ' A property that cannot be read leaves the flag False, so that where cannot
                    ' cause a removal.
                    If pi.CanRead Then
                        ' The value comes from the typed property getter, not the raw column. A
                        ' NULL integer column therefore reads as 0, and a where comparing with 0
                        ' keeps rows whose column is NULL.
                        Dim val As Object = pi.GetValue(item, Nothing)
                        Select Case wt.Comparison
                            Case Comparison.Equals
                                ' Object.Equals on boxed values compares both type and value. A
                                ' boxed Integer 5 does not equal a boxed Long 5, so ParameterValue
                                ' must have the property's exact type to match.
                                If Not Object.Equals(val, wt.ParameterValue) Then
                                    bFilterThis = True
                                End If
                        End Select
                    End If
                    If bFilterThis Then
                        ' One failing where is enough, so the item is dropped and Exit For moves
                        ' on to the next index.
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            ' Returning Me lets calls be chained, but the caller's list has already been changed.
            Return Me
        End Function

    End Class

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the P_ProfessorSintesesModulos table.
    ''' </summary>
    <Serializable()> _
    Public Class ProfessorSintesesModulo
        Inherits ActiveRecord(Of ProfessorSintesesModulo)

#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds the schema first, then applies the base defaults, then marks the record new, so a
        ''' later Save on this instance inserts a row.
        ''' </summary>
        Public Sub New()
            Me.SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is False, no defaults are applied at all, unlike the
        ''' parameterless constructor. Either way, the record is still marked new.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
            Me.SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' A single place from which the constructors call the inherited SetDefaults.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Loads the row whose primary key equals keyID. The schema has to exist before LoadByKey,
        ''' which is why SetSQLProps comes first.
        ''' </summary>
        Public Sub New(keyID As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by an arbitrary column. columnName should be one of the strings in the Columns
        ''' structure so that it matches the schema's column names.
        ''' </summary>
        Public Sub New(columnName As String, columnValue As Object)
            Me.SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Only builds the schema. Because GetTableSchema checks IsSchemaInitialized, calling this
        ''' from every constructor costs nothing after the first time.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

#End Region

#Region "Schema Accessor"

        ''' <summary>
        ''' A lazy accessor: if the base schema has not been set yet, the first read builds and
        ''' registers it, so shared members such as CreateQuery work before any instance exists.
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
        ''' Builds the column definitions once, guarded by IsSchemaInitialized. The order in which
        ''' columns are added fixes their indexes, and the column accessors further down read
        ''' Schema.Columns by those fixed indexes. Reordering or inserting columns here therefore
        ''' shifts what every accessor returns.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tblSchema As TableSchema.Table = New TableSchema.Table("P_ProfessorSintesesModulos", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                tblSchema.Columns = New TableSchema.TableColumnCollection()
                tblSchema.SchemaName = "dbo"
                'columns

                Dim colvarPk_ProfessorSinteseModulo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' This is the only primary key. AutoIncrement True means the database supplies its
                ' value on insert, which is why Insert never sets it.
                colvarPk_ProfessorSinteseModulo.ColumnName = "PK_ProfessorSinteseModulo"
                colvarPk_ProfessorSinteseModulo.DataType = DbType.Int32
                colvarPk_ProfessorSinteseModulo.MaxLength = 0
                colvarPk_ProfessorSinteseModulo.AutoIncrement = True
                colvarPk_ProfessorSinteseModulo.IsNullable = False
                colvarPk_ProfessorSinteseModulo.IsPrimaryKey = True
                colvarPk_ProfessorSinteseModulo.IsForeignKey = False
                colvarPk_ProfessorSinteseModulo.IsReadOnly = False
                tblSchema.Columns.Add(colvarPk_ProfessorSinteseModulo)

                Dim colvarFk_Professor As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' Declared nullable and with IsForeignKey False, so the schema records no relation
                ' to another table for this column. The same settings are used for the three
                ' columns that follow.
                colvarFk_Professor.ColumnName = "FK_Professor"
                colvarFk_Professor.DataType = DbType.Int32
                colvarFk_Professor.MaxLength = 0
                colvarFk_Professor.AutoIncrement = False
                colvarFk_Professor.IsNullable = True
                colvarFk_Professor.IsPrimaryKey = False
                colvarFk_Professor.IsForeignKey = False
                colvarFk_Professor.IsReadOnly = False
                tblSchema.Columns.Add(colvarFk_Professor)

                Dim colvarFk_Matricula As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarFk_Matricula.ColumnName = "FK_Matricula"
                colvarFk_Matricula.DataType = DbType.Int32
                colvarFk_Matricula.MaxLength = 0
                colvarFk_Matricula.AutoIncrement = False
                colvarFk_Matricula.IsNullable = True
                colvarFk_Matricula.IsPrimaryKey = False
                colvarFk_Matricula.IsForeignKey = False
                colvarFk_Matricula.IsReadOnly = False
                tblSchema.Columns.Add(colvarFk_Matricula)

                Dim colvarFk_Turma As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarFk_Turma.ColumnName = "FK_Turma"
                colvarFk_Turma.DataType = DbType.Int32
                colvarFk_Turma.MaxLength = 0
                colvarFk_Turma.AutoIncrement = False
                colvarFk_Turma.IsNullable = True
                colvarFk_Turma.IsPrimaryKey = False
                colvarFk_Turma.IsForeignKey = False
                colvarFk_Turma.IsReadOnly = False
                tblSchema.Columns.Add(colvarFk_Turma)

                Dim colvarFk_Modulo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarFk_Modulo.ColumnName = "FK_Modulo"
                colvarFk_Modulo.DataType = DbType.Int32
                colvarFk_Modulo.MaxLength = 0
                colvarFk_Modulo.AutoIncrement = False
                colvarFk_Modulo.IsNullable = True
                colvarFk_Modulo.IsPrimaryKey = False
                colvarFk_Modulo.IsForeignKey = False
                colvarFk_Modulo.IsReadOnly = False
                tblSchema.Columns.Add(colvarFk_Modulo)

                Dim colvarPeriodo As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' A nullable integer, handled by the same NULL-to-0 rule in its property as the
                ' FK_ columns.
                colvarPeriodo.ColumnName = "Periodo"
                colvarPeriodo.DataType = DbType.Int32
                colvarPeriodo.MaxLength = 0
                colvarPeriodo.AutoIncrement = False
                colvarPeriodo.IsNullable = True
                colvarPeriodo.IsPrimaryKey = False
                colvarPeriodo.IsForeignKey = False
                colvarPeriodo.IsReadOnly = False
                tblSchema.Columns.Add(colvarPeriodo)

                Dim colvarAreaCurrNaoModular As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' MaxLength Integer.MaxValue marks this text column as unbounded. The other four
                ' free-text columns use the same setting.
                colvarAreaCurrNaoModular.ColumnName = "AreaCurrNaoModular"
                colvarAreaCurrNaoModular.DataType = DbType.AnsiString
                colvarAreaCurrNaoModular.MaxLength = Integer.MaxValue
                colvarAreaCurrNaoModular.AutoIncrement = False
                colvarAreaCurrNaoModular.IsNullable = True
                colvarAreaCurrNaoModular.IsPrimaryKey = False
                colvarAreaCurrNaoModular.IsForeignKey = False
                colvarAreaCurrNaoModular.IsReadOnly = False
                tblSchema.Columns.Add(colvarAreaCurrNaoModular)

                Dim colvarAreaCurrModular As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarAreaCurrModular.ColumnName = "AreaCurrModular"
                colvarAreaCurrModular.DataType = DbType.AnsiString
                colvarAreaCurrModular.MaxLength = Integer.MaxValue
                colvarAreaCurrModular.AutoIncrement = False
                colvarAreaCurrModular.IsNullable = True
                colvarAreaCurrModular.IsPrimaryKey = False
                colvarAreaCurrModular.IsForeignKey = False
                colvarAreaCurrModular.IsReadOnly = False
                tblSchema.Columns.Add(colvarAreaCurrModular)

                Dim colvarEducacaoMoral As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarEducacaoMoral.ColumnName = "EducacaoMoral"
                colvarEducacaoMoral.DataType = DbType.AnsiString
                colvarEducacaoMoral.MaxLength = Integer.MaxValue
                colvarEducacaoMoral.AutoIncrement = False
                colvarEducacaoMoral.IsNullable = True
                colvarEducacaoMoral.IsPrimaryKey = False
                colvarEducacaoMoral.IsForeignKey = False
                colvarEducacaoMoral.IsReadOnly = False
                tblSchema.Columns.Add(colvarEducacaoMoral)

                Dim colvarEnriquecimentoCurricular As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarEnriquecimentoCurricular.ColumnName = "EnriquecimentoCurricular"
                colvarEnriquecimentoCurricular.DataType = DbType.AnsiString
                colvarEnriquecimentoCurricular.MaxLength = Integer.MaxValue
                colvarEnriquecimentoCurricular.AutoIncrement = False
                colvarEnriquecimentoCurricular.IsNullable = True
                colvarEnriquecimentoCurricular.IsPrimaryKey = False
                colvarEnriquecimentoCurricular.IsForeignKey = False
                colvarEnriquecimentoCurricular.IsReadOnly = False
                tblSchema.Columns.Add(colvarEnriquecimentoCurricular)

                Dim colvarApreciacaoGlobal As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                colvarApreciacaoGlobal.ColumnName = "ApreciacaoGlobal"
                colvarApreciacaoGlobal.DataType = DbType.AnsiString
                colvarApreciacaoGlobal.MaxLength = Integer.MaxValue
                colvarApreciacaoGlobal.AutoIncrement = False
                colvarApreciacaoGlobal.IsNullable = True
                colvarApreciacaoGlobal.IsPrimaryKey = False
                colvarApreciacaoGlobal.IsForeignKey = False
                colvarApreciacaoGlobal.IsReadOnly = False
                tblSchema.Columns.Add(colvarApreciacaoGlobal)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tblSchema)
                ' The audit columns are ordinary nullable columns; nothing in this class fills
                ' them automatically.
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
                ' Unlike the free-text columns, the user-name columns are capped at 50 characters.
                colvarCreatedBy.ColumnName = "CreatedBy"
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

                ' The base schema is set before the provider registration, so the Schema accessor
                ' returns this table from now on.
                BaseSchema = tblSchema
                'add this schema to the provider.
                'so we can query it later
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("P_ProfessorSintesesModulos", tblSchema)
            End If
        End Sub

#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Reading Schema here builds the schema if needed, so a query can be created before any
        ''' entity has been constructed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        ''' <summary>
        ''' Reads the key as a non-nullable Integer, and Update writes it before saving.
        ''' </summary>
        <XmlAttribute("Pk_ProfessorSinteseModulo")> _
        Public Property Pk_ProfessorSinteseModulo As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_ProfessorSinteseModulo)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_ProfessorSinteseModulo, value)
            End Set
        End Property

        ''' <summary>
        ''' A NULL column returns Nothing, which for an Integer property becomes 0. The getter
        ''' therefore cannot tell NULL apart from a stored 0; Fk_ProfessorHasValue is the way to
        ''' tell them apart.
        ''' </summary>
        <XmlAttribute("Fk_Professor")> _
        Public Property Fk_Professor As Integer
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Professor) Is Nothing Then
                    Return Nothing
                Else
                    Return GetColumnValue(Of Integer)(Columns.Fk_Professor)
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Professor, value)
            End Set
        End Property

        ''' <summary>
        ''' The getter returns Nothing for NULL, which becomes False for a Boolean, and True
        ''' otherwise. Setting False writes NULL. Setting True writes 0 only if the column is NULL.
        ''' Example: the column holds 7, and setting True leaves 7 unchanged.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ProfessorHasValue As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Professor) Is Nothing Then
                    Return Nothing
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim val = GetColumnValue(Of Integer?)(Columns.Fk_Professor)
                If Not value Then
                    SetColumnValue(Columns.Fk_Professor, Nothing)
                ElseIf value = True And val Is Nothing Then
                    SetColumnValue(Columns.Fk_Professor, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same NULL-reads-as-0 rule as Fk_Professor: 0 here may mean NULL.
        ''' </summary>
        <XmlAttribute("Fk_Matricula")> _
        Public Property Fk_Matricula As Integer
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Matricula) Is Nothing Then
                    Return Nothing
                Else
                    Return GetColumnValue(Of Integer)(Columns.Fk_Matricula)
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Matricula, value)
            End Set
        End Property

        ''' <summary>
        ''' False writes NULL, and True fills a NULL column with 0, just like the other HasValue
        ''' properties.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_MatriculaHasValue As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Matricula) Is Nothing Then
                    Return Nothing
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim val = GetColumnValue(Of Integer?)(Columns.Fk_Matricula)
                If Not value Then
                    SetColumnValue(Columns.Fk_Matricula, Nothing)
                ElseIf value = True And val Is Nothing Then
                    SetColumnValue(Columns.Fk_Matricula, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A NULL FK_Turma also reads as 0; check Fk_TurmaHasValue before relying on 0.
        ''' </summary>
        <XmlAttribute("Fk_Turma")> _
        Public Property Fk_Turma As Integer
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Turma) Is Nothing Then
                    Return Nothing
                Else
                    Return GetColumnValue(Of Integer)(Columns.Fk_Turma)
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Turma, value)
            End Set
        End Property

        ''' <summary>
        ''' Clearing writes NULL, and setting True on a NULL column stores 0.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_TurmaHasValue As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Turma) Is Nothing Then
                    Return Nothing
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim val = GetColumnValue(Of Integer?)(Columns.Fk_Turma)
                If Not value Then
                    SetColumnValue(Columns.Fk_Turma, Nothing)
                ElseIf value = True And val Is Nothing Then
                    SetColumnValue(Columns.Fk_Turma, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A NULL FK_Modulo reads as 0, indistinguishable from a stored 0 without
        ''' Fk_ModuloHasValue.
        ''' </summary>
        <XmlAttribute("Fk_Modulo")> _
        Public Property Fk_Modulo As Integer
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Modulo) Is Nothing Then
                    Return Nothing
                Else
                    Return GetColumnValue(Of Integer)(Columns.Fk_Modulo)
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Modulo, value)
            End Set
        End Property

        ''' <summary>
        ''' False writes NULL, and True writes 0 only when the column is currently NULL.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_ModuloHasValue As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Fk_Modulo) Is Nothing Then
                    Return Nothing
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim val = GetColumnValue(Of Integer?)(Columns.Fk_Modulo)
                If Not value Then
                    SetColumnValue(Columns.Fk_Modulo, Nothing)
                ElseIf value = True And val Is Nothing Then
                    SetColumnValue(Columns.Fk_Modulo, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Periodo follows the same rule: NULL is returned as 0.
        ''' </summary>
        <XmlAttribute("Periodo")> _
        Public Property Periodo As Integer
            Get
                If GetColumnValue(Of Integer?)(Columns.Periodo) Is Nothing Then
                    Return Nothing
                Else
                    Return GetColumnValue(Of Integer)(Columns.Periodo)
                End If
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Periodo, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting PeriodoHasValue to True on a NULL column stores 0 as the period.
        ''' </summary>
        <XmlIgnore()> _
        Public Property PeriodoHasValue As Boolean
            Get
                If GetColumnValue(Of Integer?)(Columns.Periodo) Is Nothing Then
                    Return Nothing
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim val = GetColumnValue(Of Integer?)(Columns.Periodo)
                If Not value Then
                    SetColumnValue(Columns.Periodo, Nothing)
                ElseIf value = True And val Is Nothing Then
                    SetColumnValue(Columns.Periodo, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Text properties pass the column value straight through, with no substitute for NULL.
        ''' </summary>
        <XmlAttribute("AreaCurrNaoModular")> _
        Public Property AreaCurrNaoModular As String
            Get
                Return GetColumnValue(Of String)(Columns.AreaCurrNaoModular)
            End Get
            Set(value As String)
                SetColumnValue(Columns.AreaCurrNaoModular, value)
            End Set
        End Property

        <XmlAttribute("AreaCurrModular")> _
        Public Property AreaCurrModular As String
            Get
                Return GetColumnValue(Of String)(Columns.AreaCurrModular)
            End Get
            Set(value As String)
                SetColumnValue(Columns.AreaCurrModular, value)
            End Set
        End Property

        <XmlAttribute("EducacaoMoral")> _
        Public Property EducacaoMoral As String
            Get
                Return GetColumnValue(Of String)(Columns.EducacaoMoral)
            End Get
            Set(value As String)
                SetColumnValue(Columns.EducacaoMoral, value)
            End Set
        End Property

        <XmlAttribute("EnriquecimentoCurricular")> _
        Public Property EnriquecimentoCurricular As String
            Get
                Return GetColumnValue(Of String)(Columns.EnriquecimentoCurricular)
            End Get
            Set(value As String)
                SetColumnValue(Columns.EnriquecimentoCurricular, value)
            End Set
        End Property

        <XmlAttribute("ApreciacaoGlobal")> _
        Public Property ApreciacaoGlobal As String
            Get
                Return GetColumnValue(Of String)(Columns.ApreciacaoGlobal)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ApreciacaoGlobal, value)
            End Set
        End Property

        ''' <summary>
        ''' A NULL column is read as a fixed constant DateTime rather than raising an error. A
        ''' stored value equal to that constant looks the same as NULL, so use CreatedOnHasValue to
        ''' distinguish them.
        ''' </summary>
        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As DateTime
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return GetColumnValue(Of DateTime)(Columns.CreatedOn)
                End If
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Setting True on a NULL column writes the same constant the getter falls back to, so
        ''' reading back after that gives a consistent value.
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing Then
                    Return Nothing
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim val = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value = True And val Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        ''' <summary>
        ''' CreatedBy is not filled by Insert or Update on their own; it gets only what the caller
        ''' passes in.
        ''' </summary>
        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        ''' <summary>
        ''' ModifiedOn follows the same rule as CreatedOn: NULL is read as the fixed constant
        ''' DateTime.
        ''' </summary>
        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As DateTime
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return GetColumnValue(Of DateTime)(Columns.ModifiedOn)
                End If
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Clearing writes NULL, and setting True on a NULL column stores the getter's fallback
        ''' constant.
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean
            Get
                If GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing Then
                    Return Nothing
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim val = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value = True And val Is Nothing Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("ModifiedBy")> _
        Public Property ModifiedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.ModifiedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.ModifiedBy, value)
            End Set
        End Property


#End Region

#Region "ForeignKey Properties"

#End Region


#Region "Methods"
        ''' <summary>
        ''' Creates a new record and assigns every non-key column from the arguments. Because the
        ''' integer parameters cannot be Nothing, every integer column is written with a value, and
        ''' 0 is stored as 0 rather than NULL. The key is left for the database to assign.
        ''' </summary>
        Public Shared Sub Insert(varFk_Professor As Integer, varFk_Matricula As Integer, varFk_Turma As Integer, varFk_Modulo As Integer, varPeriodo As Integer, varAreaCurrNaoModular As String, varAreaCurrModular As String, varEducacaoMoral As String, varEnriquecimentoCurricular As String, varApreciacaoGlobal As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            Dim item As New ProfessorSintesesModulo()

            item.Fk_Professor = varFk_Professor

            item.Fk_Matricula = varFk_Matricula

            item.Fk_Turma = varFk_Turma

            item.Fk_Modulo = varFk_Modulo

            item.Periodo = varPeriodo

            item.AreaCurrNaoModular = varAreaCurrNaoModular

            item.AreaCurrModular = varAreaCurrModular

            item.EducacaoMoral = varEducacaoMoral

            item.EnriquecimentoCurricular = varEnriquecimentoCurricular

            item.ApreciacaoGlobal = varApreciacaoGlobal

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' Inside a web request, the request user's name is passed to Save. Outside one, the
            ' current thread principal's name is used instead.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub


        ''' <summary>
        ''' Does not load the existing row first. It builds a fresh entity holding every argument
        ''' and saves it as an existing record with the given key. Every column is overwritten, so
        ''' callers must pass the current values for any fields they do not mean to change.
        ''' </summary>
        Public Shared Sub Update(varPk_ProfessorSinteseModulo As Integer, varFk_Professor As Integer, varFk_Matricula As Integer, varFk_Turma As Integer, varFk_Modulo As Integer, varPeriodo As Integer, varAreaCurrNaoModular As String, varAreaCurrModular As String, varEducacaoMoral As String, varEnriquecimentoCurricular As String, varApreciacaoGlobal As String, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String)
            Dim item As New ProfessorSintesesModulo()

            item.Pk_ProfessorSinteseModulo = varPk_ProfessorSinteseModulo

            item.Fk_Professor = varFk_Professor

            item.Fk_Matricula = varFk_Matricula

            item.Fk_Turma = varFk_Turma

            item.Fk_Modulo = varFk_Modulo

            item.Periodo = varPeriodo

            item.AreaCurrNaoModular = varAreaCurrNaoModular

            item.AreaCurrModular = varAreaCurrModular

            item.EducacaoMoral = varEducacaoMoral

            item.EnriquecimentoCurricular = varEnriquecimentoCurricular

            item.ApreciacaoGlobal = varApreciacaoGlobal

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            ' The constructor marked the item new. Without resetting IsNew, Save would insert a
            ' second row instead of updating the row with varPk_ProfessorSinteseModulo.
            item.IsNew = False
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region


#Region "Columns Struct"
        ''' <summary>
        ''' Each accessor returns a column by its position in the schema. Index 0 is the primary key
        ''' because it was the first column added in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_ProfessorSinteseModuloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ProfessorColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_MatriculaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_ModuloColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property PeriodoColumn() As TableSchema.TableColumn
            Get
                ' Index 5 is Periodo because it was the sixth column added. Changing the order in
                ' GetTableSchema would make this return a different column.
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property AreaCurrNaoModularColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property AreaCurrModularColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property EducacaoMoralColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property EnriquecimentoCurricularColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property ApreciacaoGlobalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(10)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Indexes 11 to 14 are the audit columns, in the order CreatedOn, CreatedBy,
                ' ModifiedOn and ModifiedBy, following the order in which they were added.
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

        ''' <summary>
        ''' The name strings here are the keys every property passes to GetColumnValue and
        ''' SetColumnValue. Each must equal the ColumnName set in GetTableSchema; for example,
        ''' Pk_ProfessorSinteseModulo maps to the capitalised name used for the key column.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member, and this field
            ''' is that member.
            ''' </summary>
            Dim x As Integer
            Public Shared Pk_ProfessorSinteseModulo As String = "PK_ProfessorSinteseModulo"
            Public Shared Fk_Professor As String = "FK_Professor"
            Public Shared Fk_Matricula As String = "FK_Matricula"
            Public Shared Fk_Turma As String = "FK_Turma"
            Public Shared Fk_Modulo As String = "FK_Modulo"
            Public Shared Periodo As String = "Periodo"
            Public Shared AreaCurrNaoModular As String = "AreaCurrNaoModular"
            Public Shared AreaCurrModular As String = "AreaCurrModular"
            Public Shared EducacaoMoral As String = "EducacaoMoral"
            Public Shared EnriquecimentoCurricular As String = "EnriquecimentoCurricular"
            Public Shared ApreciacaoGlobal As String = "ApreciacaoGlobal"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
        End Structure
#End Region

    End Class

End Namespace
