' Gives typed access to rows of the D_TempoLectivoTurma table through a SubSonic ActiveRecord. A
' list type alongside it can narrow an already loaded set in memory. The table has an
' auto-increment key, two nullable integers, start and end text fields and five audit columns, all
' built once into a shared schema that each constructor and the Schema property make sure exists.
' Getters turn NULL in the nullable integer and date columns into 0 or 1 January 1900, and paired
' HasValue properties test for NULL or write it. The shared Insert and Update helpers copy their
' arguments onto a fresh instance and save it under the current user's name.
Option Strict On
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlQuery
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
    '''<summary>
    ''' Strongly-typed collection for the TempoLectivoTurma class.
    ''' </summary>
    <Serializable()> _
    Public Class TempoLectivoTurmaCollection
        Inherits ActiveList(Of TempoLectivoTurma, TempoLectivoTurmaCollection)

        ''' <summary>
        ''' Narrows this same collection in place, using the wheres it holds, and returns Me rather
        ''' than a copy. The loop walks from Count - 1 down to 0 so that a removal only shifts items
        ''' already checked. With three items, removing index 2 leaves indexes 0 and 1 where the
        ''' loop will still find them.
        ''' </summary>
        Public Function Filter() As TempoLectivoTurmaCollection
            For i As Integer = Count - 1 To 0 Step -1
                Dim item As TempoLectivoTurma = Me(i)
                For Each w As SubSonic.Where In Me.wheres
                    ' The flag is reset for each where. The first where an item fails removes it,
                    ' and Exit For then skips the rest, so one item is never removed twice.
                    Dim removeItem As Boolean = False
                    ' The reflection lookup is by property name and ignores case. A where's
                    ' ColumnName may therefore spell a property such as Pk_TempoLectivoTurma, or
                    ' the column PK_TempoLectivoTurma.
                    Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If (pi.CanRead) Then
                        ' The value comes from the property getter, not the raw column. A NULL
                        ' Fk_Turma or Tempo therefore reads as 0, and a where that asks for 0
                        ' keeps those rows.
                        Dim colValue As Object = pi.GetValue(item, Nothing)
                        ' Only Equals is acted on. A where with any other comparison leaves
                        ' removeItem False and never drops an item.
                        Select Case w.Comparison
                            Case SubSonic.Comparison.Equals
                                ' Object.Equals compares boxed values, which must be of the same
                                ' type to match. The getters return Integer, so a where holding
                                ' the Long 5 fails against a stored 5 and that item is removed.
                                If Not Object.Equals(colValue, w.ParameterValue) Then
                                    removeItem = True
                                End If
                        End Select
                    End If
                    If removeItem Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class

    ''' <summary>
    ''' This is an ActiveRecord class which wraps the D_TempoLectivoTurma table.
    ''' </summary>
    <Serializable()> _
    Public Class TempoLectivoTurma
        Inherits ActiveRecord(Of TempoLectivoTurma)

#Region " Constructors "

        ''' <summary>
        ''' Builds an unsaved record: the schema first so the defaults have columns to fill, then
        ''' the defaults, then MarkNew so a later Save inserts.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Skips SetDefaults. ForceDefaults runs only when the flag is True, so passing False
        ''' leaves every column unset until it is assigned.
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
        ''' Loads an existing row by primary key after the defaults are applied. MarkNew is not
        ''' called, so the state after loading comes from LoadByKey.
        ''' </summary>
        Public Sub New(ByVal keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Loads by one column and value pair, with the column named as in the Columns structure,
        ''' for example Columns.Fk_Turma.
        ''' </summary>
        Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

#End Region

#Region " Schema and Query Accessor  "

        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub

        ''' <summary>
        ''' The first reader that finds BaseSchema empty builds it. Every later caller shares that
        ''' single table object.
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
        ''' Guarded by IsSchemaInitialized, so only the first of the many calls from constructors
        ''' and Schema builds the table and registers it.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim tbl As TableSchema.Table = New TableSchema.Table("D_TempoLectivoTurma", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
                tbl.Columns = New TableSchema.TableColumnCollection()
                tbl.SchemaName = "dbo"
                '[PK_TempoLectivoTurma]
                Dim colvarPkTempoLectivoTurma As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarPkTempoLectivoTurma.ColumnName = "PK_TempoLectivoTurma"
                colvarPkTempoLectivoTurma.DataType = DbType.Int32
                colvarPkTempoLectivoTurma.MaxLength = 0
                colvarPkTempoLectivoTurma.AutoIncrement = True
                colvarPkTempoLectivoTurma.IsNullable = False
                colvarPkTempoLectivoTurma.IsPrimaryKey = True
                colvarPkTempoLectivoTurma.IsForeignKey = False
                colvarPkTempoLectivoTurma.IsReadOnly = False
                ' The order of the Add calls sets the indexes 0 to 9 read by the column accessors
                ' below. Reordering or inserting a column here shifts every accessor after it.
                tbl.Columns.Add(colvarPkTempoLectivoTurma)
                '[FK_Turma]
                Dim colvarFkTurma As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarFkTurma.ColumnName = "FK_Turma"
                colvarFkTurma.DataType = DbType.Int32
                colvarFkTurma.MaxLength = 0
                colvarFkTurma.AutoIncrement = False
                colvarFkTurma.IsNullable = True
                colvarFkTurma.IsPrimaryKey = False
                colvarFkTurma.IsForeignKey = False
                colvarFkTurma.IsReadOnly = False
                tbl.Columns.Add(colvarFkTurma)
                '[Tempo]
                Dim colvarTempo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarTempo.ColumnName = "Tempo"
                colvarTempo.DataType = DbType.Int32
                colvarTempo.MaxLength = 0
                colvarTempo.AutoIncrement = False
                colvarTempo.IsNullable = True
                colvarTempo.IsPrimaryKey = False
                colvarTempo.IsForeignKey = False
                colvarTempo.IsReadOnly = False
                tbl.Columns.Add(colvarTempo)
                '[HoraInicio]
                Dim colvarHoraInicio As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                ' HoraInicio and HoraTermo are text of up to 50 characters. Nothing in this class
                ' parses them or checks them as times, so any string that fits is accepted.
                colvarHoraInicio.ColumnName = "HoraInicio"
                colvarHoraInicio.DataType = DbType.AnsiString
                colvarHoraInicio.MaxLength = 50
                colvarHoraInicio.AutoIncrement = False
                colvarHoraInicio.IsNullable = True
                colvarHoraInicio.IsPrimaryKey = False
                colvarHoraInicio.IsForeignKey = False
                colvarHoraInicio.IsReadOnly = False
                tbl.Columns.Add(colvarHoraInicio)
                '[HoraTermo]
                Dim colvarHoraTermo As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarHoraTermo.ColumnName = "HoraTermo"
                colvarHoraTermo.DataType = DbType.AnsiString
                colvarHoraTermo.MaxLength = 50
                colvarHoraTermo.AutoIncrement = False
                colvarHoraTermo.IsNullable = True
                colvarHoraTermo.IsPrimaryKey = False
                colvarHoraTermo.IsForeignKey = False
                colvarHoraTermo.IsReadOnly = False
                tbl.Columns.Add(colvarHoraTermo)
                '[CreatedOn]
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarCreatedOn.ColumnName = "CreatedOn"
                colvarCreatedOn.DataType = DbType.DateTime
                colvarCreatedOn.MaxLength = 0
                colvarCreatedOn.AutoIncrement = False
                colvarCreatedOn.IsNullable = True
                colvarCreatedOn.IsPrimaryKey = False
                colvarCreatedOn.IsForeignKey = False
                colvarCreatedOn.IsReadOnly = False
                tbl.Columns.Add(colvarCreatedOn)
                '[CreatedBy]
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarCreatedBy.ColumnName = "CreatedBy"
                colvarCreatedBy.DataType = DbType.AnsiString
                colvarCreatedBy.MaxLength = 50
                colvarCreatedBy.AutoIncrement = False
                colvarCreatedBy.IsNullable = True
                colvarCreatedBy.IsPrimaryKey = False
                colvarCreatedBy.IsForeignKey = False
                colvarCreatedBy.IsReadOnly = False
                tbl.Columns.Add(colvarCreatedBy)
                '[ModifiedOn]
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
                '[ModifiedBy]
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
                '[ExecutedBy]
                Dim colvarExecutedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
                colvarExecutedBy.ColumnName = "ExecutedBy"
                colvarExecutedBy.DataType = DbType.AnsiString
                ' ExecutedBy allows up to 200 characters, four times the length of the other text
                ' columns.
                colvarExecutedBy.MaxLength = 200
                colvarExecutedBy.AutoIncrement = False
                colvarExecutedBy.IsNullable = True
                colvarExecutedBy.IsPrimaryKey = False
                colvarExecutedBy.IsForeignKey = False
                colvarExecutedBy.IsReadOnly = False
                tbl.Columns.Add(colvarExecutedBy)

                ' BaseSchema is set before the table is registered with the provider, so the
                ' Schema property sees it from this point on.
                BaseSchema = tbl
                'Add this TableSchema to the Master
                DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("D_TempoLectivoTurma", tbl)
            End If
        End Sub

        ''' <summary>
        ''' Goes through Schema, so a query can be made before any instance exists and the table is
        ''' still built.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(TempoLectivoTurma.Schema)
        End Function

#End Region

#Region " Props "

        <XmlAttribute("Pk_TempoLectivoTurma")> _
        Public Property Pk_TempoLectivoTurma() As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_TempoLectivoTurma)
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Pk_TempoLectivoTurma, value)
            End Set
        End Property

        <XmlAttribute("Fk_Turma")> _
        Public Property Fk_Turma() As Integer
            Get
                ' Returns 0 when the column is NULL, so 0 cannot be told apart from NULL here. Use
                ' Fk_TurmaHasValue when that difference matters.
                Dim originalValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
                If Not originalValue.HasValue Then
                    Return 0
                Else
                    Return originalValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                ' Always stores a number. Writing NULL is possible only through Fk_TurmaHasValue =
                ' False.
                SetColumnValue(Columns.Fk_Turma, value)
            End Set
        End Property

        ''' <summary>
        ''' Returns true if the Fk_Turma is not NULL
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_TurmaHasValue() As Boolean
            Get
                ' Reads the raw nullable value, not the getter, which would already have turned
                ' NULL into 0.
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' If the value is False, the column is set to NULL. If it is True and the column
                ' is NULL, the column becomes 0. If it is True and the column already holds a
                ' number, that number is kept, so a stored 7 stays 7.
                Dim column As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Turma)
                If (Not value) Then
                    SetColumnValue(Columns.Fk_Turma, Nothing)
                ElseIf (value And Not column.HasValue) Then
                    SetColumnValue(Columns.Fk_Turma, 0)
                End If
            End Set
        End Property

        <XmlAttribute("Tempo")> _
        Public Property Tempo() As Integer
            Get
                ' Same rule as Fk_Turma: a NULL Tempo reads as 0, and TempoHasValue tells the two
                ' apart.
                Dim originalValue As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Tempo)
                If Not originalValue.HasValue Then
                    Return 0
                Else
                    Return originalValue.Value
                End If
            End Get
            Set(ByVal value As Integer)
                SetColumnValue(Columns.Tempo, value)
            End Set
        End Property

        ''' <summary>
        ''' Returns true if the Tempo is not NULL
        ''' </summary>
        <XmlIgnore()> _
        Public Property TempoHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Integer))(Columns.Tempo).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' False writes NULL, and True on a NULL column writes 0. True on an existing Tempo
                ' leaves it unchanged.
                Dim column As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Tempo)
                If (Not value) Then
                    SetColumnValue(Columns.Tempo, Nothing)
                ElseIf (value And Not column.HasValue) Then
                    SetColumnValue(Columns.Tempo, 0)
                End If
            End Set
        End Property

        <XmlAttribute("HoraInicio")> _
        Public Property HoraInicio() As String
            Get
                Return GetColumnValue(Of String)(Columns.HoraInicio)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.HoraInicio, value)
            End Set
        End Property

        <XmlAttribute("HoraTermo")> _
        Public Property HoraTermo() As String
            Get
                Return GetColumnValue(Of String)(Columns.HoraTermo)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.HoraTermo, value)
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn() As Date
            Get
                ' Returns 1 January 1900 when the column is NULL, so a row that truly stores that
                ' date reads the same as one with no date.
                Dim originalValue As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
                If Not originalValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return originalValue.Value
                End If
            End Get
            Set(ByVal value As Date)
                ' A Date parameter cannot carry NULL, so this setter always stores a date. Clear
                ' the column through CreatedOnHasValue instead.
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Returns true if the CreatedOn is not NULL
        ''' </summary>
        <XmlIgnore()> _
        Public Property CreatedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' False writes NULL. True on a NULL column writes 1 January 1900, the same value
                ' the getter uses for NULL. True on an existing date changes nothing.
                Dim column As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.CreatedOn)
                If (Not value) Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf (value And Not column.HasValue) Then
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
        Public Property ModifiedOn() As Date
            Get
                ' Same fallback as CreatedOn: a NULL column reads as 1 January 1900.
                Dim originalValue As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
                If Not originalValue.HasValue Then
                    Return New DateTime(1900, 1, 1)
                Else
                    Return originalValue.Value
                End If
            End Get
            Set(ByVal value As Date)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property

        ''' <summary>
        ''' Returns true if the ModifiedOn is not NULL
        ''' </summary>
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue() As Boolean
            Get
                Return GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn).HasValue
            End Get
            Set(ByVal value As Boolean)
                ' Mirrors CreatedOnHasValue: False clears the column, and True fills only a NULL
                ' column with 1 January 1900.
                Dim column As Nullable(Of Date) = GetColumnValue(Of Nullable(Of Date))(Columns.ModifiedOn)
                If (Not value) Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf (value And Not column.HasValue) Then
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

        <XmlAttribute("ExecutedBy")> _
        Public Property ExecutedBy() As String
            Get
                Return GetColumnValue(Of String)(Columns.ExecutedBy)
            End Get
            Set(ByVal value As String)
                SetColumnValue(Columns.ExecutedBy, value)
            End Set
        End Property

#End Region

#Region " ForeignKey Properties "


#End Region

#Region " ForeignKey Setters "


#End Region

#Region " ForeignKey Getters "


#End Region

#Region " Foreign key Setter "


#End Region

#Region " Foreign Key Getter "


#End Region

#Region " Many To Many Helpers "


#End Region

#Region " ObjectDataSource support "

        ''' <summary>
        ''' Inserts a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Insert(ByVal varFk_Turma As Integer, ByVal varTempo As Integer, ByVal varHoraInicio As String, ByVal varHoraTermo As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varExecutedBy As String)
            ' The Integer and DateTime parameters cannot carry NULL, so rows inserted here always
            ' have numbers and dates in those columns. A caller with no value must pass a
            ' placeholder of its own, such as 0.
            Dim item As New TempoLectivoTurma()

            item.Fk_Turma = varFk_Turma
            item.Tempo = varTempo
            item.HoraInicio = varHoraInicio
            item.HoraTermo = varHoraTermo
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.ExecutedBy = varExecutedBy

            ' Saves under the web request's user name when there is an HTTP context, and under the
            ' thread principal's name in other hosts.
            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If

        End Sub

        ''' <summary>
        ''' Updates a record, can be used with the Object Data Source
        ''' </summary>
        Public Shared Sub Update(ByVal varPk_TempoLectivoTurma As Integer, ByVal varFk_Turma As Integer, ByVal varTempo As Integer, ByVal varHoraInicio As String, ByVal varHoraTermo As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varExecutedBy As String)
            ' Builds the row from the arguments alone. Every column is assigned from a parameter,
            ' and none is read from the stored row first, so the caller must supply every field,
            ' including the audit fields.
            Dim item As New TempoLectivoTurma()

            item.Pk_TempoLectivoTurma = varPk_TempoLectivoTurma
            item.Fk_Turma = varFk_Turma
            item.Tempo = varTempo
            item.HoraInicio = varHoraInicio
            item.HoraTermo = varHoraTermo
            item.CreatedOn = varCreatedOn
            item.CreatedBy = varCreatedBy
            item.ModifiedOn = varModifiedOn
            item.ModifiedBy = varModifiedBy
            item.ExecutedBy = varExecutedBy
            ' Marking the blank instance as not new makes Save update the row whose key is
            ' varPk_TempoLectivoTurma instead of inserting a new one.
            item.IsNew = False

            If Not System.Web.HttpContext.Current Is Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

#End Region

#Region " Columns Struct "
        ''' <summary>
        ''' Each index below depends on the order of the Add calls in GetTableSchema: 0 for the key,
        ''' 1 for FK_Turma, and so on up to 9 for ExecutedBy.
        ''' </summary>
        Public Shared ReadOnly Property Pk_TempoLectivoTurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property

        Public Shared ReadOnly Property Fk_TurmaColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property

        Public Shared ReadOnly Property TempoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property

        Public Shared ReadOnly Property HoraInicioColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property

        Public Shared ReadOnly Property HoraTermoColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property

        Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(6)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property

        Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property

        Public Shared ReadOnly Property ExecutedByColumn() As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property

        ''' <summary>
        ''' These strings use the database spellings, such as "FK_Turma", and the property getters
        ''' and setters pass them to the column store. Filter looks them up as property names
        ''' ignoring case, so they resolve to properties such as Fk_Turma.
        ''' </summary>
        Public Structure Columns
            Public Shared Pk_TempoLectivoTurma As String = "PK_TempoLectivoTurma"
            Public Shared Fk_Turma As String = "FK_Turma"
            Public Shared Tempo As String = "Tempo"
            Public Shared HoraInicio As String = "HoraInicio"
            Public Shared HoraTermo As String = "HoraTermo"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared ExecutedBy As String = "ExecutedBy"

            Public x As Integer
        End Structure

#End Region


    End Class
End Namespace
