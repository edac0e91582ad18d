' Maps rows of the D_HabilitacoesCEFTipo5e6Notas table to objects through SubSonic's ActiveRecord,
' and provides a list type that can prune its loaded items in memory. The record class builds its
' table schema once, keeps it as the shared base schema and registers it with the named data
' provider; every constructor, query and typed column accessor then reads that same schema. Column
' values are read and written by name through the Columns strings. Each nullable non-string column
' has a value property that reads null as a default, plus a HasValue property that exposes and
' sets the null state. The shared Insert and Update helpers fill every column of a fresh object
' and save it under the current web or thread user name.
Option Infer On

Imports System
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations
Imports InovarMais.Core

Namespace LorroTix.TORMERIO
    ''' <summary>
    ''' Strongly-typed collection for the HabilitacoesCEFTipo5e6Nota class.
    ''' </summary>
    <Serializable()> _
    Public Class HabilitacoesCEFTipo5e6NotaCollection
        Inherits ActiveList(Of HabilitacoesCEFTipo5e6Nota, HabilitacoesCEFTipo5e6NotaCollection)
        ''' <summary>
        ''' Creates an empty collection; no items or where conditions are set here.
        ''' </summary>
        Public Sub New()
        End Sub


        ''' <summary>
        ''' Removes, in place, every loaded item that fails any Equals condition in the inherited
        ''' wheres list, then returns the same instance so calls can be chained. No new query runs;
        ''' only items already in the list are tested. Example: items with Ordem 1, 2 and 3 and one
        ''' condition Ordem Equals 2 leave only the item with Ordem 2.
        ''' </summary>
        Public Function Filter() As HabilitacoesCEFTipo5e6NotaCollection
            ' Walks from the last index down to 0 so that removing the current item never shifts
            ' an item that has not yet been visited.
            For i As Int32 = Me.Count - 1 To 0 Step -1
                Dim item As HabilitacoesCEFTipo5e6Nota = Me(i)
                ' An item is tested against each condition in turn, and the first failing
                ' condition decides its removal.
                For Each whereItem As Where In Me.wheres
                    ' Reset per condition, so a condition that cannot be evaluated does not
                    ' inherit the result of the one before it.
                    Dim remove As Boolean = False
                    ' The case-insensitive lookup lets a condition on the database column name
                    ' "PK_HabilitacoesCEFTipo5e6Notas" find the property
                    ' Pk_HabilitacoesCEFTipo5e6Notas, and "FK_Disciplina" find Fk_Disciplina.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(whereItem.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim Value As Object = pi.GetValue(item, Nothing)
                        ' Only Comparison.Equals is handled; conditions using any other comparison
                        ' never remove an item.
                        Select Case whereItem.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares boxed values including their type. A
                                ' parameter of Long 2 therefore does not equal an Integer column
                                ' value of 2, and that item would be removed.
                                If Not Object.Equals(Value, whereItem.ParameterValue) Then remove = True
                        End Select
                    End If
                    If remove Then
                        Me.Remove(item)
                        ' Stops testing further conditions for an item that is already gone, so it
                        ' is not removed twice.
                        Exit For
                    End If
                Next
            Next
            ' Returns the same list that was modified, not a copy.
            Return Me
        End Function


    End Class

    ''' <summary>
    ''' An ActiveRecord class which wraps the D_HabilitacoesCEFTipo5e6Notas table.
    ''' </summary>
    <Serializable()> _
    Partial Public Class HabilitacoesCEFTipo5e6Nota
        Inherits ActiveRecord(Of HabilitacoesCEFTipo5e6Nota)
#Region " Constructors "

#Region "      Constructors      "

        ''' <summary>
        ''' For a brand-new record: prepares the schema, applies the defaults, and marks the object
        ''' new so a later Save inserts a row.
        ''' </summary>
        Public Sub New()
            MyBase.New()

            SetSQLProps()
            InitSetDefaults()
            MarkNew()

        End Sub
        ''' <summary>
        ''' Like the parameterless constructor, but skips SetDefaults. When asked, it applies the
        ''' database defaults instead through ForceDefaults, and it still marks the record new.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            MyBase.New()

            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If

            MarkNew()

        End Sub
        ''' <summary>
        ''' Single point through which the constructors apply SetDefaults.
        ''' </summary>
        Private Sub InitSetDefaults()

            SetDefaults()

        End Sub

        ''' <summary>
        ''' Loads an existing row by primary key. MarkNew is not called, so the result reflects what
        ''' LoadByKey finds.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            MyBase.New()
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)

        End Sub

        ''' <summary>
        ''' Loads the row matched by one column and value. The column name should be one of the
        ''' Columns strings, for example Columns.Fk_Disciplina.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            MyBase.New()
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)


        End Sub

        ''' <summary>
        ''' Shared, so the Schema property can build the schema before any instance exists.
        ''' </summary>
        Protected Shared Sub SetSQLProps()

            GetTableSchema()

        End Sub

#End Region

#End Region

#Region "Schema and Query Accessor"

        ''' <summary>
        ''' Lazily builds the schema on first access. This is the entry point used by CreateQuery
        ''' and by the typed column accessors.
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
        ''' Builds the column list once and publishes it as BaseSchema. The order in which columns
        ''' are added fixes the indexes that the typed column accessors rely on (0 for the primary
        ''' key through 12 for ModifiedBy), so inserting or reordering a column here shifts every
        ''' accessor after it.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            ' Guards against rebuilding and re-registering the schema each time a record is
            ' constructed.
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("D_HabilitacoesCEFTipo5e6Notas", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPkHabilitacoesCEFTipo5e6Notas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPkHabilitacoesCEFTipo5e6Notas.ColumnName = "PK_HabilitacoesCEFTipo5e6Notas"
                colvarPkHabilitacoesCEFTipo5e6Notas.DataType = DbType.Int32
                colvarPkHabilitacoesCEFTipo5e6Notas.MaxLength = 0
                ' Auto-increment is why Insert never assigns the primary key: the database
                ' generates it on save.
                colvarPkHabilitacoesCEFTipo5e6Notas.AutoIncrement = True
                colvarPkHabilitacoesCEFTipo5e6Notas.IsNullable = False
                colvarPkHabilitacoesCEFTipo5e6Notas.IsPrimaryKey = True
                colvarPkHabilitacoesCEFTipo5e6Notas.IsForeignKey = False
                colvarPkHabilitacoesCEFTipo5e6Notas.IsReadOnly = False
                schema.Columns.Add(colvarPkHabilitacoesCEFTipo5e6Notas)

                Dim colvarFkHabilitacoesCEFTipo5e6 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkHabilitacoesCEFTipo5e6.ColumnName = "FK_HabilitacoesCEFTipo5e6"
                colvarFkHabilitacoesCEFTipo5e6.DataType = DbType.Int32
                colvarFkHabilitacoesCEFTipo5e6.MaxLength = 0
                colvarFkHabilitacoesCEFTipo5e6.AutoIncrement = False
                ' This and the later columns are declared nullable, which is why their properties
                ' read through nullable types and have HasValue companions.
                colvarFkHabilitacoesCEFTipo5e6.IsNullable = True
                colvarFkHabilitacoesCEFTipo5e6.IsPrimaryKey = False
                ' Not flagged as a foreign key in the schema despite its name, so no relation is
                ' declared for it here.
                colvarFkHabilitacoesCEFTipo5e6.IsForeignKey = False
                colvarFkHabilitacoesCEFTipo5e6.IsReadOnly = False
                schema.Columns.Add(colvarFkHabilitacoesCEFTipo5e6)

                Dim colvarFkDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFkDisciplina.ColumnName = "FK_Disciplina"
                colvarFkDisciplina.DataType = DbType.Int32
                colvarFkDisciplina.MaxLength = 0
                colvarFkDisciplina.AutoIncrement = False
                colvarFkDisciplina.IsNullable = True
                colvarFkDisciplina.IsPrimaryKey = False
                colvarFkDisciplina.IsForeignKey = False
                colvarFkDisciplina.IsReadOnly = False
                schema.Columns.Add(colvarFkDisciplina)

                Dim colvarNomeDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNomeDisciplina.ColumnName = "NomeDisciplina"
                colvarNomeDisciplina.DataType = DbType.AnsiString
                ' MaxLength caps the stored text length for this AnsiString column at 255;
                ' CreatedBy and ModifiedBy are capped at 50.
                colvarNomeDisciplina.MaxLength = 255
                colvarNomeDisciplina.AutoIncrement = False
                colvarNomeDisciplina.IsNullable = True
                colvarNomeDisciplina.IsPrimaryKey = False
                colvarNomeDisciplina.IsForeignKey = False
                colvarNomeDisciplina.IsReadOnly = False
                schema.Columns.Add(colvarNomeDisciplina)

                Dim colvarNota11Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNota11Ano.ColumnName = "Nota11Ano"
                ' The three grade columns are doubles; their properties use Double? so a null
                ' grade is distinguishable from 0.
                colvarNota11Ano.DataType = DbType.Double
                colvarNota11Ano.MaxLength = 0
                colvarNota11Ano.AutoIncrement = False
                colvarNota11Ano.IsNullable = True
                colvarNota11Ano.IsPrimaryKey = False
                colvarNota11Ano.IsForeignKey = False
                colvarNota11Ano.IsReadOnly = False
                schema.Columns.Add(colvarNota11Ano)

                Dim colvarNota12Ano As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNota12Ano.ColumnName = "Nota12Ano"
                colvarNota12Ano.DataType = DbType.Double
                colvarNota12Ano.MaxLength = 0
                colvarNota12Ano.AutoIncrement = False
                colvarNota12Ano.IsNullable = True
                colvarNota12Ano.IsPrimaryKey = False
                colvarNota12Ano.IsForeignKey = False
                colvarNota12Ano.IsReadOnly = False
                schema.Columns.Add(colvarNota12Ano)

                Dim colvarNotaExame As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNotaExame.ColumnName = "NotaExame"
                colvarNotaExame.DataType = DbType.Double
                colvarNotaExame.MaxLength = 0
                colvarNotaExame.AutoIncrement = False
                colvarNotaExame.IsNullable = True
                colvarNotaExame.IsPrimaryKey = False
                colvarNotaExame.IsForeignKey = False
                colvarNotaExame.IsReadOnly = False
                schema.Columns.Add(colvarNotaExame)

                Dim colvarRegistoManual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarRegistoManual.ColumnName = "RegistoManual"
                colvarRegistoManual.DataType = DbType.Boolean
                colvarRegistoManual.MaxLength = 0
                colvarRegistoManual.AutoIncrement = False
                colvarRegistoManual.IsNullable = True
                colvarRegistoManual.IsPrimaryKey = False
                colvarRegistoManual.IsForeignKey = False
                colvarRegistoManual.IsReadOnly = False
                schema.Columns.Add(colvarRegistoManual)

                Dim colvarOrdem As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarOrdem.ColumnName = "Ordem"
                colvarOrdem.DataType = DbType.Int32
                colvarOrdem.MaxLength = 0
                colvarOrdem.AutoIncrement = False
                colvarOrdem.IsNullable = True
                colvarOrdem.IsPrimaryKey = False
                colvarOrdem.IsForeignKey = False
                colvarOrdem.IsReadOnly = False
                schema.Columns.Add(colvarOrdem)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                schema.Columns.Add(colvarCreatedOn)

                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                schema.Columns.Add(colvarCreatedBy)

                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedOn.ColumnName = "ModifiedOn"
                colvarModifiedOn.DataType = DbType.DateTime
                colvarModifiedOn.MaxLength = 0
                colvarModifiedOn.AutoIncrement = False
                colvarModifiedOn.IsNullable = True
                colvarModifiedOn.IsPrimaryKey = False
                colvarModifiedOn.IsForeignKey = False
                colvarModifiedOn.IsReadOnly = False
                schema.Columns.Add(colvarModifiedOn)

                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarModifiedBy.ColumnName = "ModifiedBy"
                colvarModifiedBy.DataType = DbType.AnsiString
                colvarModifiedBy.MaxLength = 50
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)


                ' Published before provider registration so the Schema property sees the completed
                ' column list.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_HabilitacoesCEFTipo5e6Notas", schema)
            End If


        End Sub

        ''' <summary>
        ''' Starts a SubSonic query against this table, building the schema first if needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function

#End Region

#Region "Props"

        ''' <summary>
        ''' Serialized as an XML attribute. The HasValue companions below are XmlIgnore, so a null
        ''' column is written to XML as its default value.
        ''' </summary>
        <XmlAttribute("Pk_HabilitacoesCEFTipo5e6Notas")> _
        Public Property Pk_HabilitacoesCEFTipo5e6Notas() As Integer
            Get
                ' Read as a plain Integer because the key column is not nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_HabilitacoesCEFTipo5e6Notas)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_HabilitacoesCEFTipo5e6Notas, value)
            End Set
        End Property

        <XmlAttribute("Fk_HabilitacoesCEFTipo5e6")> _
        Public Property Fk_HabilitacoesCEFTipo5e6() As Integer
            Get
                ' A null database value reads as 0; use Fk_HabilitacoesCEFTipo5e6HasValue to tell
                ' null from a stored 0.
                Return If(GetColumnValue(Of Integer?)(Columns.Fk_HabilitacoesCEFTipo5e6), 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_HabilitacoesCEFTipo5e6, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_HabilitacoesCEFTipo5e6HasValue() As Boolean
            Get
                ' True only when the column holds a value, including 0.
                Return Not GetColumnValue(Of Integer?)(Columns.Fk_HabilitacoesCEFTipo5e6) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Setting False stores null. Setting True stores 0 only if the column is currently
                ' null, so an existing value such as 7 is kept.
                Dim colvalue = GetColumnValue(Of Integer?)(Columns.Fk_HabilitacoesCEFTipo5e6)
                If Not value Then
                    SetColumnValue(Columns.Fk_HabilitacoesCEFTipo5e6, Nothing)
                ElseIf value And colvalue Is Nothing Then
                    SetColumnValue(Columns.Fk_HabilitacoesCEFTipo5e6, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Disciplina")> _
        Public Property Fk_Disciplina() As Integer
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Fk_Disciplina), 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Disciplina, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Fk_DisciplinaHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Integer?)(Columns.Fk_Disciplina) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim colvalue = GetColumnValue(Of Integer?)(Columns.Fk_Disciplina)
                If Not value Then
                    SetColumnValue(Columns.Fk_Disciplina, Nothing)
                ElseIf value And colvalue Is Nothing Then
                    SetColumnValue(Columns.Fk_Disciplina, 0)
                End If
            End Set
        End Property

        <XmlAttribute("NomeDisciplina")> _
        Public Property NomeDisciplina() As String
            Get
                ' Strings need no HasValue companion: a null column comes back as Nothing.
                Return GetColumnValue(Of String)(Columns.NomeDisciplina)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.NomeDisciplina, value)
            End Set
        End Property

        <XmlAttribute("Nota11Ano")> _
        Public Property Nota11Ano() As Double
            Get
                ' For example, a null Nota11Ano reads as 0 while Nota11AnoHasValue reads False.
                Return If(GetColumnValue(Of Double?)(Columns.Nota11Ano), 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Nota11Ano, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Nota11AnoHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.Nota11Ano) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim colvalue = GetColumnValue(Of Double?)(Columns.Nota11Ano)
                If Not value Then
                    SetColumnValue(Columns.Nota11Ano, Nothing)
                ElseIf value And colvalue Is Nothing Then
                    ' Only reached when the grade is null, turning it into a stored 0 so
                    ' Nota11AnoHasValue then reads True.
                    SetColumnValue(Columns.Nota11Ano, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Nota12Ano")> _
        Public Property Nota12Ano() As Double
            Get
                Return If(GetColumnValue(Of Double?)(Columns.Nota12Ano), 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.Nota12Ano, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property Nota12AnoHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.Nota12Ano) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim colvalue = GetColumnValue(Of Double?)(Columns.Nota12Ano)
                If Not value Then
                    SetColumnValue(Columns.Nota12Ano, Nothing)
                ElseIf value And colvalue Is Nothing Then
                    SetColumnValue(Columns.Nota12Ano, 0)
                End If
            End Set
        End Property

        <XmlAttribute("NotaExame")> _
        Public Property NotaExame() As Double
            Get
                Return If(GetColumnValue(Of Double?)(Columns.NotaExame), 0)
            End Get
            Set(ByVal value As Double)
                SetColumnValue(Columns.NotaExame, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property NotaExameHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Double?)(Columns.NotaExame) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim colvalue = GetColumnValue(Of Double?)(Columns.NotaExame)
                If Not value Then
                    SetColumnValue(Columns.NotaExame, Nothing)
                ElseIf value And colvalue Is Nothing Then
                    SetColumnValue(Columns.NotaExame, 0)
                End If
            End Set
        End Property

        <XmlAttribute("RegistoManual")> _
        Public Property RegistoManual() As Boolean
            Get
                ' A null flag reads as False, the same as a stored False; RegistoManualHasValue
                ' separates the two.
                Return If(GetColumnValue(Of Boolean?)(Columns.RegistoManual), False)
            End Get
            Set(ByVal value As Boolean)
                SetColumnValue(Columns.RegistoManual, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property RegistoManualHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Boolean?)(Columns.RegistoManual) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim colvalue = GetColumnValue(Of Boolean?)(Columns.RegistoManual)
                If Not value Then
                    SetColumnValue(Columns.RegistoManual, Nothing)
                ElseIf value And colvalue Is Nothing Then
                    SetColumnValue(Columns.RegistoManual, False)
                End If
            End Set
        End Property

        <XmlAttribute("Ordem")> _
        Public Property Ordem() As Integer
            Get
                Return If(GetColumnValue(Of Integer?)(Columns.Ordem), 0)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Ordem, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property OrdemHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of Integer?)(Columns.Ordem) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim colvalue = GetColumnValue(Of Integer?)(Columns.Ordem)
                If Not value Then
                    SetColumnValue(Columns.Ordem, Nothing)
                ElseIf value And colvalue Is Nothing Then
                    SetColumnValue(Columns.Ordem, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                ' A null CreatedOn reads as the fixed placeholder DateTime built here, not as
                ' DateTime.MinValue. Callers comparing against a missing date must use that same
                ' value or CreatedOnHasValue.
                Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn), New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of DateTime?)(Columns.CreatedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim colvalue = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And colvalue Is Nothing Then
                    ' Marking the date present without a value stores the same placeholder
                    ' DateTime that the getter returns for null.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Returned as stored, possibly Nothing, up to the 50-character column length.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                ' Same null placeholder rule as CreatedOn.
                Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn), New DateTime(1900, 1, 1))
            End Get
            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return Not GetColumnValue(Of DateTime?)(Columns.ModifiedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                Dim colvalue = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And colvalue Is Nothing Then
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


        ''' <summary>
        ''' Creates and saves one new row with every non-key column set from the arguments. Because
        ''' the value parameters are not nullable, this path stores 0, False or a given date rather
        ''' than null for those columns; only the string arguments can be Nothing.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_HabilitacoesCEFTipo5e6 As Integer, ByVal varFk_Disciplina As Integer, ByVal varNomeDisciplina As String, ByVal varNota11Ano As Double, ByVal varNota12Ano As Double, ByVal varNotaExame As Double, ByVal varRegistoManual As Boolean, ByVal varOrdem As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' The parameterless constructor applies the defaults and marks the record new, so Save
            ' performs an insert and the key is generated by the database.
            Dim item As New HabilitacoesCEFTipo5e6Nota()

            item.Fk_HabilitacoesCEFTipo5e6 = varFk_HabilitacoesCEFTipo5e6
            item.Fk_Disciplina = varFk_Disciplina
            item.NomeDisciplina = varNomeDisciplina
            item.Nota11Ano = varNota11Ano
            item.Nota12Ano = varNota12Ano
            item.NotaExame = varNotaExame
            item.RegistoManual = varRegistoManual
            item.Ordem = varOrdem
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy

            ' Outside a web request HttpContext.Current is Nothing, so the save falls back to the
            ' thread principal's name as the user recorded by Save.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites the row with the given key using every argument, without loading it first.
        ''' Any column not meant to change must be passed with its current value, or it is
        ''' overwritten.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_HabilitacoesCEFTipo5e6Notas As Integer, ByVal varFk_HabilitacoesCEFTipo5e6 As Integer, ByVal varFk_Disciplina As Integer, ByVal varNomeDisciplina As String, ByVal varNota11Ano As Double, ByVal varNota12Ano As Double, ByVal varNotaExame As Double, ByVal varRegistoManual As Boolean, ByVal varOrdem As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
            ' A fresh object is built rather than loaded, so no database read happens before the
            ' write.
            Dim item As New HabilitacoesCEFTipo5e6Nota()

            ' The key selects which row the update targets.
            item.Pk_HabilitacoesCEFTipo5e6Notas = varPk_HabilitacoesCEFTipo5e6Notas
            item.Fk_HabilitacoesCEFTipo5e6 = varFk_HabilitacoesCEFTipo5e6
            item.Fk_Disciplina = varFk_Disciplina
            item.NomeDisciplina = varNomeDisciplina
            item.Nota11Ano = varNota11Ano
            item.Nota12Ano = varNota12Ano
            item.NotaExame = varNotaExame
            item.RegistoManual = varRegistoManual
            item.Ordem = varOrdem
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            ' Clearing IsNew makes Save update the existing row instead of inserting a new one;
            ' without it this method would insert a duplicate record.
            item.IsNew = False

            ' The user name is chosen the same way as in Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#Region "Typed Columns"

        ''' <summary>
        ''' Each typed accessor returns the schema column by position, matching the order of the Add
        ''' calls in GetTableSchema.
        ''' </summary>
        Public Shared ReadOnly Property Pk_HabilitacoesCEFTipo5e6NotasColumn() As TableSchema.TableColumn
            Get
                ' Index 0 is the primary key, the first column added.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_HabilitacoesCEFTipo5e6Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property NomeDisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property Nota11AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property Nota12AnoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property NotaExameColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property RegistoManualColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property OrdemColumn() As TableSchema.TableColumn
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
                ' Index 12 is ModifiedBy, the last column added; adding a column elsewhere would
                ' shift these indexes.
                Return Schema.Columns(12)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Column name strings used by the property accessors and by the name-based constructor.
        ''' Each must equal the ColumnName set in GetTableSchema, for example
        ''' "PK_HabilitacoesCEFTipo5e6Notas" with the uppercase prefix.
        ''' </summary>
        Public Structure Columns
            Public x As Integer
            ''' <summary>
            ''' Keys use the "PK_" and "FK_" spelling of the database, which differs in case from
            ''' the property names.
            ''' </summary>
            Public Shared Pk_HabilitacoesCEFTipo5e6Notas As String = "PK_HabilitacoesCEFTipo5e6Notas"
            Public Shared Fk_HabilitacoesCEFTipo5e6 As String = "FK_HabilitacoesCEFTipo5e6"
            Public Shared Fk_Disciplina As String = "FK_Disciplina"
            Public Shared NomeDisciplina As String = "NomeDisciplina"
            Public Shared Nota11Ano As String = "Nota11Ano"
            Public Shared Nota12Ano As String = "Nota12Ano"
            Public Shared NotaExame As String = "NotaExame"
            Public Shared RegistoManual As String = "RegistoManual"
            Public Shared Ordem As String = "Ordem"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"

        End Structure

#End Region


    End Class
End Namespace
