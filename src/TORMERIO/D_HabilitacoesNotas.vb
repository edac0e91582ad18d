' Maps the dbo.D_HabilitacoesNotas table through SubSonic: HabilitacoesNota is an ActiveRecord
' whose shared schema is built once, on first use, and registered with a named provider, and
' HabilitacoesNotaCollection is its typed list with an in-memory Filter. Each typed property reads
' and writes through GetColumnValue and SetColumnValue, keyed by the strings in the Columns
' structure, so those strings must match the names given in GetTableSchema. Nullable columns come
' back as plain values, with null read as 0, False or 1900-01-01, and a paired HasValue property
' sees or sets the null. The shared Insert and Update methods save under the current user name.
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Web
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.TORMERIO
''' <summary>
''' Strongly-typed collection for the HabilitacoesNota class.
''' </summary>
<Serializable()> _
Public Class HabilitacoesNotaCollection
    Inherits ActiveList(Of HabilitacoesNota, HabilitacoesNotaCollection)
    Public Sub New()
    End Sub


    ''' <summary>
    ''' Removes, in place, each item that fails any Equals clause in the inherited wheres list, then
    ''' returns this same collection rather than a copy. Clauses with any other comparison remove
    ''' nothing. Object.Equals needs matching runtime types: a clause value of Integer 2 keeps items
    ''' whose Ordem reads 2, but a Long 2 would match none and would remove every item.
    ''' </summary>
    Public Function Filter() As HabilitacoesNotaCollection
        ' Walks from the last index down, so removing an item does not shift the indices still to
        ' be visited.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As HabilitacoesNota = Me(i)
            For Each col As SubSonic.Where In wheres
                Dim remove As Boolean = False
                ' The property is found by the clause's column name, ignoring case, so "ORDEM"
                ' finds Ordem; the value compared is what the getter returns, so a null Ordem
                ' reads as 0 and matches a clause value of 0.
                Dim p As System.Reflection.PropertyInfo = (item).GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If (p.CanRead) Then
                    Dim val As Object = p.GetValue(item, Nothing)
                    Select Case col.Comparison
                        Case Comparison.Equals
                            If Not Object.Equals(val, col.ParameterValue) Then
                                remove = True
                            End If
                        Case Else
                    End Select
                End If
                ' Once one clause fails, the item is gone, so the rest of its clauses are skipped.
                If remove Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the D_HabilitacoesNotas table.
''' </summary>
<Serializable()> _
Public Class HabilitacoesNota
    Inherits ActiveRecord(Of HabilitacoesNota)
    #Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds an unsaved record: the schema is set up first, then defaults are applied, and MarkNew
    ''' flags it as new so a later Save inserts a row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Skips SetDefaults; with True, ForceDefaults runs in its place, and with False neither
    ''' default step runs before the record is marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads the row whose primary key equals keyID; unlike the constructors above, this one does
    ''' not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by matching one column, named by columnName, against columnValue.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared entry point that every constructor and the Schema property call first; the work
    ''' happens only once, inside GetTableSchema.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

    #End Region


    #Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema lazily on first read, so shared members such as CreateQuery or the
    ''' ...Column accessors work before any instance exists.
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
    ''' Runs only while IsSchemaInitialized is false; later calls return at once. The order of the
    ''' Columns.Add calls below fixes the indexes used by the ...Column accessors, so inserting or
    ''' reordering a column here shifts them all.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("D_HabilitacoesNotas", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkHabilitacoesNotas As New TableSchema.TableColumn(schema)
            colvarPkHabilitacoesNotas.ColumnName = "PK_HabilitacoesNotas"
            colvarPkHabilitacoesNotas.DataType = DbType.Int32
            colvarPkHabilitacoesNotas.MaxLength = 0
            colvarPkHabilitacoesNotas.AutoIncrement = True
            colvarPkHabilitacoesNotas.IsNullable = False
            colvarPkHabilitacoesNotas.IsPrimaryKey = True
            colvarPkHabilitacoesNotas.IsForeignKey = False
            colvarPkHabilitacoesNotas.IsReadOnly = False
            schema.Columns.Add(colvarPkHabilitacoesNotas)

            ' Both FK_ columns are nullable Int32 and flagged IsForeignKey = False, so no
            ' related-record members are tied to them.
            Dim colvarFkHabilitacoes As New TableSchema.TableColumn(schema)
            colvarFkHabilitacoes.ColumnName = "FK_Habilitacoes"
            colvarFkHabilitacoes.DataType = DbType.Int32
            colvarFkHabilitacoes.MaxLength = 0
            colvarFkHabilitacoes.AutoIncrement = False
            colvarFkHabilitacoes.IsNullable = True
            colvarFkHabilitacoes.IsPrimaryKey = False
            colvarFkHabilitacoes.IsForeignKey = False
            colvarFkHabilitacoes.IsReadOnly = False
            schema.Columns.Add(colvarFkHabilitacoes)

            Dim colvarFkDisciplina As New TableSchema.TableColumn(schema)
            colvarFkDisciplina.ColumnName = "FK_Disciplina"
            colvarFkDisciplina.DataType = DbType.Int32
            colvarFkDisciplina.MaxLength = 0
            colvarFkDisciplina.AutoIncrement = False
            colvarFkDisciplina.IsNullable = True
            colvarFkDisciplina.IsPrimaryKey = False
            colvarFkDisciplina.IsForeignKey = False
            colvarFkDisciplina.IsReadOnly = False
            schema.Columns.Add(colvarFkDisciplina)

            ' Disciplina holds up to 255 ANSI characters, apart from the FK_Disciplina number.
            Dim colvarDisciplina As New TableSchema.TableColumn(schema)
            colvarDisciplina.ColumnName = "Disciplina"
            colvarDisciplina.DataType = DbType.AnsiString
            colvarDisciplina.MaxLength = 255
            colvarDisciplina.AutoIncrement = False
            colvarDisciplina.IsNullable = True
            colvarDisciplina.IsPrimaryKey = False
            colvarDisciplina.IsForeignKey = False
            colvarDisciplina.IsReadOnly = False
            schema.Columns.Add(colvarDisciplina)

            ' Nota and NotaExame are stored as ANSI text of up to 50 characters, not as numbers,
            ' so they are compared and sorted as strings.
            Dim colvarNota As New TableSchema.TableColumn(schema)
            colvarNota.ColumnName = "Nota"
            colvarNota.DataType = DbType.AnsiString
            colvarNota.MaxLength = 50
            colvarNota.AutoIncrement = False
            colvarNota.IsNullable = True
            colvarNota.IsPrimaryKey = False
            colvarNota.IsForeignKey = False
            colvarNota.IsReadOnly = False
            schema.Columns.Add(colvarNota)

            Dim colvarNotaExame As New TableSchema.TableColumn(schema)
            colvarNotaExame.ColumnName = "NotaExame"
            colvarNotaExame.DataType = DbType.AnsiString
            colvarNotaExame.MaxLength = 50
            colvarNotaExame.AutoIncrement = False
            colvarNotaExame.IsNullable = True
            colvarNotaExame.IsPrimaryKey = False
            colvarNotaExame.IsForeignKey = False
            colvarNotaExame.IsReadOnly = False
            schema.Columns.Add(colvarNotaExame)

            ' RegistoManual is a nullable Boolean, which is why its property has a HasValue
            ' companion.
            Dim colvarRegistoManual As New TableSchema.TableColumn(schema)
            colvarRegistoManual.ColumnName = "RegistoManual"
            colvarRegistoManual.DataType = DbType.Boolean
            colvarRegistoManual.MaxLength = 0
            colvarRegistoManual.AutoIncrement = False
            colvarRegistoManual.IsNullable = True
            colvarRegistoManual.IsPrimaryKey = False
            colvarRegistoManual.IsForeignKey = False
            colvarRegistoManual.IsReadOnly = False
            schema.Columns.Add(colvarRegistoManual)

            Dim colvarOrdem As New TableSchema.TableColumn(schema)
            colvarOrdem.ColumnName = "Ordem"
            colvarOrdem.DataType = DbType.Int32
            colvarOrdem.MaxLength = 0
            colvarOrdem.AutoIncrement = False
            colvarOrdem.IsNullable = True
            colvarOrdem.IsPrimaryKey = False
            colvarOrdem.IsForeignKey = False
            colvarOrdem.IsReadOnly = False
            schema.Columns.Add(colvarOrdem)

            ' The four audit columns are nullable and are written only by what callers put in
            ' them, including through Insert and Update.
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
            colvarCreatedBy.MaxLength = 50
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
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            ' BaseSchema is assigned before the provider registration, so the Schema property has
            ' a value even if AddSchema throws.
            BaseSchema = schema
            ' add this schema to the provider
            ' so we can query it later
            DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_HabilitacoesNotas", schema)
        End If
    End Sub


    ''' <summary>
    ''' Reading Schema here builds the table schema first if it has not been built yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
    #End Region

    #Region "Props"
    ''' <summary>
    ''' Read as a non-nullable Integer, since the key column does not allow nulls.
    ''' </summary>
    <XmlAttribute("Pk_HabilitacoesNotas")> _
    Public Property Pk_HabilitacoesNotas() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_HabilitacoesNotas)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_HabilitacoesNotas, value)
        End Set
    End Property

    ''' <summary>
    ''' Returns 0 when the column is null, so 0 and null cannot be told apart here;
    ''' Fk_HabilitacoesHasValue makes that distinction.
    ''' </summary>
    <XmlAttribute("Fk_Habilitacoes")> _
    Public Property Fk_Habilitacoes() As Integer
        Get
            Dim colvalue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Habilitacoes)
            If Not colvalue.HasValue Then
                Return 0
            Else
                Return colvalue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Habilitacoes, value)
        End Set
    End Property
    ''' <summary>
    ''' Not serialized to XML; it only reports or changes whether the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_HabilitacoesHasValue() As Boolean
        Get
            Dim colvalue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Habilitacoes)
            If Not colvalue.HasValue Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Habilitacoes)
            ' False writes null. True writes 0 only when the column is null and keeps any existing
            ' value: if the column holds 7, setting True leaves 7.
            If Not value Then
                SetColumnValue(Columns.Fk_Habilitacoes, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.Fk_Habilitacoes, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-0 reading as Fk_Habilitacoes; use Fk_DisciplinaHasValue to detect a null.
    ''' </summary>
    <XmlAttribute("Fk_Disciplina")> _
    Public Property Fk_Disciplina() As Integer
        Get
            Dim colvalue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Disciplina)
            If Not colvalue.HasValue Then
                Return 0
            Else
                Return colvalue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Disciplina, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Fk_DisciplinaHasValue() As Boolean
        Get
            Dim colvalue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Disciplina)
            If Not colvalue.HasValue Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Disciplina)
            If Not value Then
                SetColumnValue(Columns.Fk_Disciplina, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.Fk_Disciplina, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Disciplina")> _
    Public Property Disciplina() As String
        Get
            Return GetColumnValue(Of String)(Columns.Disciplina)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Disciplina, value)
        End Set
    End Property

    <XmlAttribute("Nota")> _
    Public Property Nota() As String
        Get
            Return GetColumnValue(Of String)(Columns.Nota)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.Nota, value)
        End Set
    End Property

    <XmlAttribute("NotaExame")> _
    Public Property NotaExame() As String
        Get
            Return GetColumnValue(Of String)(Columns.NotaExame)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.NotaExame, value)
        End Set
    End Property

    ''' <summary>
    ''' Returns False for a null column, so a null and a stored False read the same.
    ''' </summary>
    <XmlAttribute("RegistoManual")> _
    Public Property RegistoManual() As Boolean
        Get
            Dim colvalue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RegistoManual)
            If Not colvalue.HasValue Then
                Return False
            Else
                Return colvalue.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.RegistoManual, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property RegistoManualHasValue() As Boolean
        Get
            Dim colvalue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RegistoManual)
            If Not colvalue.HasValue Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' True fills a null column with False; False writes null.
            Dim val As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.RegistoManual)
            If Not value Then
                SetColumnValue(Columns.RegistoManual, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.RegistoManual, False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null Ordem reads as 0; OrdemHasValue tells a stored 0 from a null.
    ''' </summary>
    <XmlAttribute("Ordem")> _
    Public Property Ordem() As Integer
        Get
            Dim colvalue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem)
            If Not colvalue.HasValue Then
                Return 0
            Else
                Return colvalue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Ordem, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property OrdemHasValue() As Boolean
        Get
            Dim colvalue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem)
            If Not colvalue.HasValue Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Ordem)
            If Not value Then
                SetColumnValue(Columns.Ordem, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.Ordem, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null column reads as 1 January 1900 rather than throwing or returning the Date default.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As Date
        Get
            Dim colvalue As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If Not colvalue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return colvalue.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Dim colvalue As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If Not colvalue.HasValue Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' True fills a null column with 1 January 1900, the same value the getter returns for
            ' null, so the read value does not change.
            Dim val As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not val.HasValue Then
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

    ''' <summary>
    ''' Same null handling as CreatedOn: null reads as 1 January 1900.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As Date
        Get
            Dim colvalue As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If Not colvalue.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return colvalue.Value
            End If
        End Get
        Set(ByVal value As Date)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Dim colvalue As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If Not colvalue.HasValue Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As System.Nullable(Of Date) = GetColumnValue(Of System.Nullable(Of Date))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not val.HasValue Then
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

    #End Region

    #Region "ForeignKey Properties"

    #End Region


    #Region "Columns Struct"
    ''' <summary>
    ''' Column names as the database spells them ("PK_", "FK_" in capitals); the property names keep
    ''' their own casing, and the shared values can be reassigned at run time.
    ''' </summary>
    Public Structure Columns
        ''' <summary>
        ''' Visual Basic requires a Structure to declare at least one instance member; this field
        ''' meets that rule.
        ''' </summary>
        Dim x As Integer
        Public Shared Pk_HabilitacoesNotas As String = "PK_HabilitacoesNotas"
        Public Shared Fk_Habilitacoes As String = "FK_Habilitacoes"
        Public Shared Fk_Disciplina As String = "FK_Disciplina"
        Public Shared Disciplina As String = "Disciplina"
        Public Shared Nota As String = "Nota"
        Public Shared NotaExame As String = "NotaExame"
        Public Shared RegistoManual As String = "RegistoManual"
        Public Shared Ordem As String = "Ordem"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
    End Structure
    #End Region

    #Region "Shared Insert Methods"
    ''' <summary>
    ''' Creates and saves a new row in one call. Every argument is a plain value, so each nullable
    ''' column receives a non-null value: a 0 for Ordem is stored as 0, not null. The key is not set
    ''' and comes from auto-increment.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Habilitacoes As Integer, ByVal varFk_Disciplina As Integer, ByVal varDisciplina As String, ByVal varNota As String, ByVal varNotaExame As String, ByVal varRegistoManual As Boolean, ByVal varOrdem As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
        Dim item As New HabilitacoesNota()
        item.Fk_Habilitacoes = varFk_Habilitacoes
        item.Fk_Disciplina = varFk_Disciplina
        item.Disciplina = varDisciplina
        item.Nota = varNota
        item.NotaExame = varNotaExame
        item.RegistoManual = varRegistoManual
        item.Ordem = varOrdem
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' The save is attributed to the web request's user when a request is in progress,
        ' otherwise to the current thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


    #End Region

    #Region "Shared Update Methods"
    ''' <summary>
    ''' Overwrites the row whose key is varPk_HabilitacoesNotas with all the given values, including
    ''' the Created fields, without loading it first; the nullable columns again receive non-null
    ''' values.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_HabilitacoesNotas As Integer, ByVal varFk_Habilitacoes As Integer, ByVal varFk_Disciplina As Integer, ByVal varDisciplina As String, ByVal varNota As String, ByVal varNotaExame As String, ByVal varRegistoManual As Boolean, ByVal varOrdem As Integer, ByVal varCreatedOn As Date, ByVal varCreatedBy As String, ByVal varModifiedOn As Date, ByVal varModifiedBy As String)
        Dim item As New HabilitacoesNota()
        item.Pk_HabilitacoesNotas = varPk_HabilitacoesNotas
        item.Fk_Habilitacoes = varFk_Habilitacoes
        item.Fk_Disciplina = varFk_Disciplina
        item.Disciplina = varDisciplina
        item.Nota = varNota
        item.NotaExame = varNotaExame
        item.RegistoManual = varRegistoManual
        item.Ordem = varOrdem
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' Clearing IsNew makes Save update the row with this key instead of inserting a new one.
        item.IsNew = False
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub


    #End Region

    #Region "Columns"
    ''' <summary>
    ''' Index 0 matches the first column added in GetTableSchema; each accessor below depends on
    ''' that add order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_HabilitacoesNotasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_HabilitacoesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property DisciplinaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property NotaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property NotaExameColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    ''' <summary>
    ''' Ordem is the eighth column added, so it sits at index 7.
    ''' </summary>
    Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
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

    ''' <summary>
    ''' Index 11 is the last of the twelve columns added in GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    #End Region

End Class
End Namespace
