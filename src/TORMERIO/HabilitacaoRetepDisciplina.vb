' Maps rows of the dbo.D_HabilitacaoRetepDisciplinas table onto a SubSonic ActiveRecord entity,
' with a typed list of those entities that can filter itself in memory. The table schema is built
' once by GetTableSchema, kept in BaseSchema and registered with the
' "SubSonicProviderIdentificacao" provider. Every constructor, the Schema property, CreateQuery
' and the index-based column accessors rely on that schema. The typed properties read and write
' values through the column-name strings in the Columns structure. Nullable integer and date
' columns come back as 0 or 1900-01-01 when NULL, and have HasValue companions to tell the two
' cases apart. The shared Insert and Update methods fill a fresh instance from their arguments and
' save it under the name of the current web user, or of the thread principal when no web request
' is active.
Imports System.ComponentModel
Imports System.Web
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.TORMERIO

    ''' <summary>
    ''' Strongly-typed collection for the HabilitacaoRetepDisciplina class.
    ''' </summary>
    <Serializable()> _
    Public Class HabilitacaoRetepDisciplinaCollection
        Inherits ActiveList(Of HabilitacaoRetepDisciplina, HabilitacaoRetepDisciplinaCollection)
        Public Sub New()
        End Sub


        ''' <summary>
        ''' Removes, in place, every item that fails one of the collection's Where conditions, and
        ''' returns this same list rather than a copy. Only Comparison.Equals conditions are
        ''' evaluated. Example: with a single condition Fk_Grupo = 3 and items whose Fk_Grupo values
        ''' are 3, 5 and 3, only the item holding 5 is removed.
        ''' </summary>
        Public Function Filter() As HabilitacaoRetepDisciplinaCollection
            ' Walks backward because removing an item shifts only the items after it. Those items
            ' have already been visited, so the next index still points at an item not yet
            ' checked. Example: with three items, removing index 2 leaves indices 0 and 1
            ' unchanged.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As HabilitacaoRetepDisciplina = Me(i)
                For Each w As Where In Me.wheres
                    ' The flag is reset for every condition, so one failing condition is enough to
                    ' remove the item.
                    Dim bRemove As Boolean = False
                    ' IgnoreCase lets a condition written with the database spelling, such as
                    ' "FK_Grupo", match the property Fk_Grupo. Each ColumnName must name a public
                    ' instance property of the item, because the result is used below without a
                    ' check for Nothing.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType.GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        ' The value comes from the typed property, so a NULL integer column
                        ' compares as 0 and a NULL date as 1900-01-01. Object.Equals also compares
                        ' boxed types, so a ParameterValue of Long 3 does not equal an Integer 3.
                        Dim val As Object = pi.GetValue(item, Nothing)
                        ' Any comparison other than Equals leaves bRemove False, so conditions of
                        ' other kinds never remove anything.
                        Select Case w.Comparison
                            Case Comparison.Equals
                                If (Not Object.Equals(val, w.ParameterValue)) Then
                                    bRemove = True
                                End If
                        End Select
                    End If
                    If bRemove Then
                        Me.Remove(item)
                        ' Once an item is removed, its remaining conditions are skipped, so the
                        ' same item is never removed a second time.
                        Exit For
                    End If
                Next
            Next
            ' Returns the same instance that was filtered, so the caller's reference and this
            ' return value see the same reduced list.
            Return Me
        End Function


    End Class
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the D_HabilitacaoRetepDisciplinas table.
    ''' </summary>
    <Serializable()> _
    Public Class HabilitacaoRetepDisciplina
        Inherits ActiveRecord(Of HabilitacaoRetepDisciplina)
#Region ".ctors and Default Settings"

        ''' <summary>
        ''' Builds the schema first so that the defaults and later column accesses have columns to
        ''' work with. MarkNew then flags the record as new, so a later Save inserts it.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' When useDatabaseDefaults is True the defaults come from ForceDefaults. When it is False
        ''' no defaults are applied at all, unlike the parameterless constructor, which always calls
        ''' SetDefaults.
        ''' </summary>
        Public Sub New(ByVal useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Shared by the parameterless, key and column-value constructors, so all three start from
        ''' the same defaults before anything is loaded.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Defaults are applied first and then overwritten by the loaded row. No MarkNew is called
        ''' here, so whether the record counts as new is left to LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' columnName should be one of the Columns constants, so that it matches a column name
        ''' registered in the schema.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub


        ''' <summary>
        ''' Called at the start of every constructor, and by Schema, so that BaseSchema exists
        ''' before any column value is read or written.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region

#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Builds the schema on first use, so shared members such as CreateQuery and the typed
        ''' column accessors work before any instance has been created.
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
        ''' Guarded by IsSchemaInitialized so the column list is built and registered once. Columns
        ''' are added in a fixed order, index 0 for the key up to index 15 for DeletedBy, and the
        ''' Typed Columns accessors read them back by those indices. Reordering or inserting columns
        ''' here shifts which column each accessor returns.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If (Not IsSchemaInitialized) Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("D_HabilitacaoRetepDisciplinas", TableType.Table, DataService.GetInstance("SubSonicProviderIdentificacao"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_HabilitacaoRetepDisciplinas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                ' The key is an auto-increment, non-nullable Int32 whose value the database
                ' assigns. This is why Insert has no key parameter, while Update needs one.
                colvarPk_HabilitacaoRetepDisciplinas.ColumnName = "PK_HabilitacaoRetepDisciplinas"
                colvarPk_HabilitacaoRetepDisciplinas.DataType = DbType.Int32
                colvarPk_HabilitacaoRetepDisciplinas.MaxLength = 0
                colvarPk_HabilitacaoRetepDisciplinas.AutoIncrement = True
                colvarPk_HabilitacaoRetepDisciplinas.IsNullable = False
                colvarPk_HabilitacaoRetepDisciplinas.IsPrimaryKey = True
                colvarPk_HabilitacaoRetepDisciplinas.IsForeignKey = False
                colvarPk_HabilitacaoRetepDisciplinas.IsReadOnly = False
                schema.Columns.Add(colvarPk_HabilitacaoRetepDisciplinas)

                ' The three FK_ integer columns are nullable and not flagged as foreign keys.
                ' Their nullability is why their properties have HasValue companions that
                ' distinguish NULL from 0.
                Dim colvarFk_HabilitacaoRetep As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_HabilitacaoRetep.ColumnName = "FK_HabilitacaoRetep"
                colvarFk_HabilitacaoRetep.DataType = DbType.Int32
                colvarFk_HabilitacaoRetep.MaxLength = 0
                colvarFk_HabilitacaoRetep.AutoIncrement = False
                colvarFk_HabilitacaoRetep.IsNullable = True
                colvarFk_HabilitacaoRetep.IsPrimaryKey = False
                colvarFk_HabilitacaoRetep.IsForeignKey = False
                colvarFk_HabilitacaoRetep.IsReadOnly = False
                schema.Columns.Add(colvarFk_HabilitacaoRetep)

                Dim colvarFk_Disciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Disciplina.ColumnName = "FK_Disciplina"
                colvarFk_Disciplina.DataType = DbType.Int32
                colvarFk_Disciplina.MaxLength = 0
                colvarFk_Disciplina.AutoIncrement = False
                colvarFk_Disciplina.IsNullable = True
                colvarFk_Disciplina.IsPrimaryKey = False
                colvarFk_Disciplina.IsForeignKey = False
                colvarFk_Disciplina.IsReadOnly = False
                schema.Columns.Add(colvarFk_Disciplina)

                Dim colvarFk_Grupo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Grupo.ColumnName = "FK_Grupo"
                colvarFk_Grupo.DataType = DbType.Int32
                colvarFk_Grupo.MaxLength = 0
                colvarFk_Grupo.AutoIncrement = False
                colvarFk_Grupo.IsNullable = True
                colvarFk_Grupo.IsPrimaryKey = False
                colvarFk_Grupo.IsForeignKey = False
                colvarFk_Grupo.IsReadOnly = False
                schema.Columns.Add(colvarFk_Grupo)

                ' Disciplina and Componente are AnsiString columns of length 500. Nota10, Nota11,
                ' Nota12 and Final are AnsiString columns of length 50, so their properties carry
                ' strings, not numbers.
                Dim colvarDisciplina As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDisciplina.ColumnName = "Disciplina"
                colvarDisciplina.DataType = DbType.AnsiString
                colvarDisciplina.MaxLength = 500
                colvarDisciplina.AutoIncrement = False
                colvarDisciplina.IsNullable = True
                colvarDisciplina.IsPrimaryKey = False
                colvarDisciplina.IsForeignKey = False
                colvarDisciplina.IsReadOnly = False
                schema.Columns.Add(colvarDisciplina)

                Dim colvarNota10 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNota10.ColumnName = "Nota10"
                colvarNota10.DataType = DbType.AnsiString
                colvarNota10.MaxLength = 50
                colvarNota10.AutoIncrement = False
                colvarNota10.IsNullable = True
                colvarNota10.IsPrimaryKey = False
                colvarNota10.IsForeignKey = False
                colvarNota10.IsReadOnly = False
                schema.Columns.Add(colvarNota10)

                Dim colvarNota11 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNota11.ColumnName = "Nota11"
                colvarNota11.DataType = DbType.AnsiString
                colvarNota11.MaxLength = 50
                colvarNota11.AutoIncrement = False
                colvarNota11.IsNullable = True
                colvarNota11.IsPrimaryKey = False
                colvarNota11.IsForeignKey = False
                colvarNota11.IsReadOnly = False
                schema.Columns.Add(colvarNota11)

                Dim colvarNota12 As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarNota12.ColumnName = "Nota12"
                colvarNota12.DataType = DbType.AnsiString
                colvarNota12.MaxLength = 50
                colvarNota12.AutoIncrement = False
                colvarNota12.IsNullable = True
                colvarNota12.IsPrimaryKey = False
                colvarNota12.IsForeignKey = False
                colvarNota12.IsReadOnly = False
                schema.Columns.Add(colvarNota12)

                Dim colvarFinal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFinal.ColumnName = "Final"
                colvarFinal.DataType = DbType.AnsiString
                colvarFinal.MaxLength = 50
                colvarFinal.AutoIncrement = False
                colvarFinal.IsNullable = True
                colvarFinal.IsPrimaryKey = False
                colvarFinal.IsForeignKey = False
                colvarFinal.IsReadOnly = False
                schema.Columns.Add(colvarFinal)

                Dim colvarComponente As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarComponente.ColumnName = "Componente"
                colvarComponente.DataType = DbType.AnsiString
                colvarComponente.MaxLength = 500
                colvarComponente.AutoIncrement = False
                colvarComponente.IsNullable = True
                colvarComponente.IsPrimaryKey = False
                colvarComponente.IsForeignKey = False
                colvarComponente.IsReadOnly = False
                schema.Columns.Add(colvarComponente)

                ' Each of the three audit pairs holds a nullable DateTime and a 250-character
                ' AnsiString name.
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
                colvarCreatedBy.MaxLength = 250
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
                colvarModifiedBy.MaxLength = 250
                colvarModifiedBy.AutoIncrement = False
                colvarModifiedBy.IsNullable = True
                colvarModifiedBy.IsPrimaryKey = False
                colvarModifiedBy.IsForeignKey = False
                colvarModifiedBy.IsReadOnly = False
                schema.Columns.Add(colvarModifiedBy)

                Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDeletedOn.ColumnName = "DeletedOn"
                colvarDeletedOn.DataType = DbType.DateTime
                colvarDeletedOn.MaxLength = 0
                colvarDeletedOn.AutoIncrement = False
                colvarDeletedOn.IsNullable = True
                colvarDeletedOn.IsPrimaryKey = False
                colvarDeletedOn.IsForeignKey = False
                colvarDeletedOn.IsReadOnly = False
                schema.Columns.Add(colvarDeletedOn)

                Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDeletedBy.ColumnName = "DeletedBy"
                colvarDeletedBy.DataType = DbType.AnsiString
                colvarDeletedBy.MaxLength = 250
                colvarDeletedBy.AutoIncrement = False
                colvarDeletedBy.IsNullable = True
                colvarDeletedBy.IsPrimaryKey = False
                colvarDeletedBy.IsForeignKey = False
                colvarDeletedBy.IsReadOnly = False
                schema.Columns.Add(colvarDeletedBy)

                ' The finished schema is stored in BaseSchema before it is registered, so this
                ' instance and the provider hold the same table definition.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderIdentificacao").AddSchema("D_HabilitacaoRetepDisciplinas", schema)
            End If
        End Sub
#End Region

#Region "Query Accessor"
        ''' <summary>
        ''' Reads Schema rather than BaseSchema, so calling this before any instance exists still
        ''' builds the schema first.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        <XmlAttribute("Pk_HabilitacaoRetepDisciplinas")> _
        Public Property Pk_HabilitacaoRetepDisciplinas() As Integer
            Get
                ' Read directly as Integer with no NULL handling, since the schema declares the
                ' key non-nullable.
                Return GetColumnValue(Of Integer)(Columns.Pk_HabilitacaoRetepDisciplinas)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_HabilitacaoRetepDisciplinas, value)
            End Set
        End Property

        <XmlAttribute("Fk_HabilitacaoRetep")> _
        Public Property Fk_HabilitacaoRetep() As Integer
            Get
                ' A NULL value is reported as 0, so 0 cannot distinguish a stored 0 from NULL. Use
                ' Fk_HabilitacaoRetepHasValue for that. The setter always stores the given
                ' integer, so assigning 0 writes 0, not NULL.
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_HabilitacaoRetep)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_HabilitacaoRetep, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [Fk_HabilitacaoRetepHasValue]() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_HabilitacaoRetep) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Setting False writes Nothing to make the column NULL. Setting True writes 0 only
                ' when the column is currently NULL, so an existing value such as 7 is kept.
                If Not value Then
                    SetColumnValue(Columns.Fk_HabilitacaoRetep, Nothing)
                ElseIf value And GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_HabilitacaoRetep) Is Nothing Then
                    SetColumnValue(Columns.Fk_HabilitacaoRetep, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Disciplina")> _
        Public Property Fk_Disciplina() As Integer
            Get
                ' Same mapping as Fk_HabilitacaoRetep: NULL reads as 0, and Fk_DisciplinaHasValue
                ' tells the two apart.
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Disciplina, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [Fk_DisciplinaHasValue]() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Setting False clears the column to NULL. Setting True fills in 0 only if it is
                ' currently NULL.
                If Not value Then
                    SetColumnValue(Columns.Fk_Disciplina, Nothing)
                ElseIf value And GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Disciplina) Is Nothing Then
                    SetColumnValue(Columns.Fk_Disciplina, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Fk_Grupo")> _
        Public Property Fk_Grupo() As Integer
            Get
                ' NULL reads as 0. Check Fk_GrupoHasValue when a real 0 and a missing group must
                ' be told apart.
                Dim result As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Grupo)
                If Not result.HasValue Then
                    Return 0
                Else
                    Return result.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Fk_Grupo, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [Fk_GrupoHasValue]() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Grupo) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Setting False clears the column to NULL. Setting True writes 0 only when no
                ' value is present.
                If Not value Then
                    SetColumnValue(Columns.Fk_Grupo, Nothing)
                ElseIf value And GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Grupo) Is Nothing Then
                    SetColumnValue(Columns.Fk_Grupo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Disciplina")> _
        Public Property Disciplina() As String
            Get
                ' String columns pass straight through, with no substitute value for NULL, unlike
                ' the integer and date properties.
                Return GetColumnValue(Of String)(Columns.Disciplina)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Disciplina, value)
            End Set
        End Property

        <XmlAttribute("Nota10")> _
        Public Property Nota10() As String
            Get
                ' Holds text of up to 50 characters, as declared in the schema. Nothing is parsed
                ' or validated here.
                Return GetColumnValue(Of String)(Columns.Nota10)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nota10, value)
            End Set
        End Property

        <XmlAttribute("Nota11")> _
        Public Property Nota11() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nota11)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nota11, value)
            End Set
        End Property

        <XmlAttribute("Nota12")> _
        Public Property Nota12() As String
            Get
                Return GetColumnValue(Of String)(Columns.Nota12)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Nota12, value)
            End Set
        End Property

        <XmlAttribute("Final")> _
        Public Property Final() As String
            Get
                ' Stored as a 50-character string like the Nota columns.
                Return GetColumnValue(Of String)(Columns.Final)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Final, value)
            End Set
        End Property

        <XmlAttribute("Componente")> _
        Public Property Componente() As String
            Get
                ' Passed through as a string of up to 500 characters, as declared in the schema.
                Return GetColumnValue(Of String)(Columns.Componente)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.Componente, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As DateTime
            Get
                Dim result As DateTime
                ' A NULL value is reported as 1 January 1900, so callers should check
                ' CreatedOnHasValue before treating this as a real date.
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If Not columnValue.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = columnValue.Value
                End If
                Return result
            End Get

            Set(ByVal value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [CreatedOnHasValue]() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Setting True on a NULL column writes the same 1900-01-01 value that the getter
                ' substitutes. Example: the column is NULL, HasValue is set to True, and CreatedOn
                ' then reads 1900-01-01 while CreatedOnHasValue reads True.
                If Not value Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy() As String
            Get
                ' Free text of up to 250 characters. The property does not fill it from the saving
                ' user; Insert and Update copy whatever they are given.
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn() As DateTime
            Get
                Dim result As DateTime
                ' NULL is reported as 1900-01-01, the same substitute used for CreatedOn and
                ' DeletedOn.
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If Not columnValue.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = columnValue.Value
                End If
                Return result
            End Get

            Set(ByVal value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [ModifiedOnHasValue]() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Setting False makes the column NULL. Setting True fills in 1900-01-01 only when
                ' the column is currently NULL.
                If Not value Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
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

        <XmlAttribute("DeletedOn")> _
        Public Property DeletedOn() As DateTime
            Get
                Dim result As DateTime
                ' NULL reads as 1900-01-01. DeletedOnHasValue tells whether a date is actually
                ' stored.
                Dim columnValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
                If Not columnValue.HasValue Then
                    result = New DateTime(1900, 1, 1)
                Else
                    result = columnValue.Value
                End If
                Return result
            End Get

            Set(ByVal value As DateTime)
                SetColumnValue(Columns.DeletedOn, value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property [DeletedOnHasValue]() As Boolean
            Get
                Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing
            End Get
            Set(ByVal value As Boolean)
                ' Setting False clears the column. Setting True writes 1900-01-01 only when it is
                ' NULL, leaving an existing date alone.
                If Not value Then
                    SetColumnValue(Columns.DeletedOn, Nothing)
                ElseIf value And GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing Then
                    SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("DeletedBy")> _
        Public Property DeletedBy() As String
            Get
                ' Plain string column of up to 250 characters, with no substitute for NULL.
                Return GetColumnValue(Of String)(Columns.DeletedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.DeletedBy, value)
            End Set
        End Property

#End Region

#Region "Inserts"

        ''' <summary>
        ''' Creates a new record and copies every argument into it before saving. The integer and
        ''' date parameters are not nullable, so this path can never store NULL in those columns. A
        ''' 0 is written as 0, and every date as given.
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_HabilitacaoRetep As Integer, ByVal varFk_Disciplina As Integer, ByVal varFk_Grupo As Integer, ByVal varDisciplina As String, ByVal varNota10 As String, ByVal varNota11 As String, ByVal varNota12 As String, ByVal varFinal As String, ByVal varComponente As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            ' The parameterless constructor marks the record new, so Save below inserts a row and
            ' the database assigns the key.
            Dim item As New HabilitacaoRetepDisciplina()

            item.Fk_HabilitacaoRetep = varFk_HabilitacaoRetep
            item.Fk_Disciplina = varFk_Disciplina
            item.Fk_Grupo = varFk_Grupo
            item.Disciplina = varDisciplina
            item.Nota10 = varNota10
            item.Nota11 = varNota11
            item.Nota12 = varNota12
            item.Final = varFinal
            item.Componente = varComponente
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy

            ' The name passed to Save comes from the web request's user while a request is active.
            ' Otherwise it comes from the current thread's principal, so this also works outside a
            ' web request.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Updates"

        ''' <summary>
        ''' Overwrites the row with the given key using every argument. The existing row is never
        ''' read, so any column the caller wants to keep must be passed back with its current value.
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_HabilitacaoRetepDisciplinas As Integer, ByVal varFk_HabilitacaoRetep As Integer, ByVal varFk_Disciplina As Integer, ByVal varFk_Grupo As Integer, ByVal varDisciplina As String, ByVal varNota10 As String, ByVal varNota11 As String, ByVal varNota12 As String, ByVal varFinal As String, ByVal varComponente As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
            Dim item As New HabilitacaoRetepDisciplina()

            ' The key picks the row to change, so it has to be set before Save.
            item.Pk_HabilitacaoRetepDisciplinas = varPk_HabilitacaoRetepDisciplinas
            item.Fk_HabilitacaoRetep = varFk_HabilitacaoRetep
            item.Fk_Disciplina = varFk_Disciplina
            item.Fk_Grupo = varFk_Grupo
            item.Disciplina = varDisciplina
            item.Nota10 = varNota10
            item.Nota11 = varNota11
            item.Nota12 = varNota12
            item.Final = varFinal
            item.Componente = varComponente
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.DeletedOn = varDeletedOn
            item.DeletedBy = varDeletedBy

            ' Cleared after construction because the parameterless constructor marked the record
            ' new. Without this, Save would insert instead of updating the row with this key.
            item.IsNew = False

            ' The name passed to Save comes from the same source as in Insert: the web user when a
            ' request is active, otherwise the thread principal.
            If HttpContext.Current IsNot Nothing Then
                item.Save(HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region "Typed Columns"

        Public Shared ReadOnly Property Pk_HabilitacaoRetepDisciplinasColumn() As TableSchema.TableColumn
            Get
                ' Index 0 is valid only because GetTableSchema adds the key column first. Each
                ' accessor below relies on that same insertion order.
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_HabilitacaoRetepColumn() As TableSchema.TableColumn
            Get
                ' Index 1, the second column added in GetTableSchema.
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_DisciplinaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_GrupoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property DisciplinaColumn() As TableSchema.TableColumn
            Get
                ' Index 4 corresponds to Disciplina, the first string column added after the three
                ' FK_ integers.
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property Nota10Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property Nota11Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property Nota12Column() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property FinalColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ComponenteColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                ' Index 10 is where the audit columns begin. They run in the order CreatedOn,
                ' CreatedBy, ModifiedOn, ModifiedBy, DeletedOn, DeletedBy.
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

        Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
            Get
                ' Index 15 is the last column added, so Schema.Columns holds sixteen entries.
                Return Schema.Columns(15)
            End Get
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names that the properties pass to GetColumnValue and
        ''' SetColumnValue. The instance field x is there because a Visual Basic Structure must
        ''' declare at least one instance member.
        ''' </summary>
        Public Structure Columns
            Dim x As Integer

            ''' <summary>
            ''' The string values keep the database spelling, such as "PK_", while the field names
            ''' use "Pk_". The values must match the ColumnName strings set in GetTableSchema.
            ''' </summary>
            Public Shared Pk_HabilitacaoRetepDisciplinas As String = "PK_HabilitacaoRetepDisciplinas"
            Public Shared Fk_HabilitacaoRetep As String = "FK_HabilitacaoRetep"
            Public Shared Fk_Disciplina As String = "FK_Disciplina"
            Public Shared Fk_Grupo As String = "FK_Grupo"

            Public Shared Disciplina As String = "Disciplina"
            Public Shared Nota10 As String = "Nota10"
            Public Shared Nota11 As String = "Nota11"
            Public Shared Nota12 As String = "Nota12"
            Public Shared Final As String = "Final"
            Public Shared Componente As String = "Componente"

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
