' Maps rows of the ArmazenamentoDadosPorAnalogoEscolaAgrup table in schema dbo, reached through
' the SubSonicProviderImagens provider, to SubSonic ActiveRecord objects, and adds a list type
' that can narrow rows already loaded in memory. Every constructor first builds or reuses the
' shared table description, which is created once, kept in BaseSchema and registered with the
' provider. Queries and the positional column accessors both depend on that description. Typed
' properties read and write values by the names in the Columns structure, turn database nulls into
' 0 or 1900-01-01, and report nullness through paired HasValue properties. The shared Insert and
' Update helpers fill a new object from their arguments and save it under the current web or
' thread user name.
Imports SubSonic
Imports System.Xml.Serialization

Namespace LorroTix.DALIMAGENS
'''<summary>
''' Controller class for [dbo.ArmazenamentoDadosPorAnalogoEscolaAgrup]
''' </summary>
<System.Serializable()> _
Public Class ArmazenamentoDadosPorAnalogoEscolaAgrupCollection
    Inherits ActiveList(Of ArmazenamentoDadosPorAnalogoEscolaAgrup, ArmazenamentoDadosPorAnalogoEscolaAgrupCollection)

    Public Sub New()
        'Do nothing
    End Sub

    ''' <summary>
    ''' Applies the conditions in the inherited wheres list to rows already loaded, with no new
    ''' query. It removes every row that fails any Equals condition and returns the same collection,
    ''' so the caller's list is reduced in place. Conditions with any other comparison kind never
    ''' remove a row.
    ''' </summary>
    Public Function Filter() As ArmazenamentoDadosPorAnalogoEscolaAgrupCollection
        ' Walks from the last index down so that removing the current row does not shift rows not
        ' yet visited; walking upward would skip the row after each removal.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As ArmazenamentoDadosPorAnalogoEscolaAgrup = Me(i)
            ' A row is kept only if it passes every condition, because one failing condition is
            ' enough to remove it.
            For Each w As SubSonic.Where In Me.wheres
                Dim removeItem As Boolean = False
                ' Finds the property by the condition's column name ignoring case, so a condition
                ' on column FK_Ano matches property Fk_Ano and PK_ArmazenamentoDadosAnalogoAno
                ' matches Pk_ArmazenamentoDadosAnalogoAno.
                Dim pi As Reflection.PropertyInfo = item.GetType().GetProperty(w.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case w.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Compares the property value, not the raw column value. A null FK_Ano
                            ' reads back as Integer 0, so a condition FK_Ano = 0 keeps rows whose
                            ' column is null. Object.Equals also needs matching types: a boxed
                            ' Long 0 does not equal Integer 0, so the row would be removed.
                            If Not Object.Equals(val, w.ParameterValue) Then
                                removeItem = True
                            End If
                    End Select
                End If
                If removeItem Then
                    Me.Remove(item)
                    ' Leaves the condition loop once the row is gone, so a later failing condition
                    ' cannot try to remove the same row again.
                    Exit For
                End If
            Next
        Next
        ' Returns the same instance that was filtered, not a copy.
        Return Me
    End Function

End Class
'''<summary>
''' This is an ActiveRecord class which wraps the [dbo.ArmazenamentoDadosPorAnalogoEscolaAgrup] table.
'''</summary>
<System.Serializable()> _
Public Class ArmazenamentoDadosPorAnalogoEscolaAgrup
    Inherits ActiveRecord(Of ArmazenamentoDadosPorAnalogoEscolaAgrup)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Prepares a row for insertion. The schema is made ready, defaults are applied through
    ''' InitSetDefaults, and MarkNew flags the object so that Save inserts it.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this one skips SetDefaults. When useDatabaseDefaults
    ''' is True it calls ForceDefaults instead; when False the columns are left as the base class
    ''' leaves them. In both cases the object is marked new.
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
    ''' Applies defaults and then loads the row whose primary key equals keyID. Unlike the first two
    ''' constructors, it does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Works like the key constructor but loads by matching columnName to columnValue. The names in
    ''' the Columns structure are the column names that match the schema.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Called first by every constructor, and by Schema while BaseSchema is empty, so the table
    ''' description exists before any column is touched.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region
#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Builds the schema lazily for shared callers such as CreateQuery and the Column properties,
    ''' which can run before any instance has been constructed.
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
    ''' Builds the table description only while IsSchemaInitialized is False, then keeps it in
    ''' BaseSchema and registers it with the provider. The order in which columns are added fixes
    ''' their indexes, and the Column properties further down read Schema.Columns by those indexes.
    ''' Adding, removing or reordering a column here must be matched there.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tblSchema As New TableSchema.Table("ArmazenamentoDadosPorAnalogoEscolaAgrup", TableType.Table, DataService.GetInstance("SubSonicProviderImagens"))
            tblSchema.Columns = New TableSchema.TableColumnCollection()
            tblSchema.SchemaName = "dbo"
            'columns

            Dim colvarPkArmazenamentoDadosAnalogoAno As New TableSchema.TableColumn(tblSchema)
            colvarPkArmazenamentoDadosAnalogoAno.ColumnName = "PK_ArmazenamentoDadosAnalogoAno"
            colvarPkArmazenamentoDadosAnalogoAno.DataType = DbType.Int32
            colvarPkArmazenamentoDadosAnalogoAno.MaxLength = 0
            ' The key is generated by the database, so Insert never sets it.
            colvarPkArmazenamentoDadosAnalogoAno.AutoIncrement = True
            colvarPkArmazenamentoDadosAnalogoAno.IsNullable = False
            colvarPkArmazenamentoDadosAnalogoAno.IsPrimaryKey = True
            colvarPkArmazenamentoDadosAnalogoAno.IsForeignKey = False
            colvarPkArmazenamentoDadosAnalogoAno.IsReadOnly = False
            tblSchema.Columns.Add(colvarPkArmazenamentoDadosAnalogoAno)

            ' Every column after the key is nullable. That is why their properties read through
            ' Nullable and come with paired HasValue properties.
            Dim colvarFk_Ano As New TableSchema.TableColumn(tblSchema)
            colvarFk_Ano.ColumnName = "FK_Ano"
            colvarFk_Ano.DataType = DbType.Int32
            colvarFk_Ano.MaxLength = 0
            colvarFk_Ano.AutoIncrement = False
            colvarFk_Ano.IsNullable = True
            colvarFk_Ano.IsPrimaryKey = False
            colvarFk_Ano.IsForeignKey = False
            colvarFk_Ano.IsReadOnly = False
            tblSchema.Columns.Add(colvarFk_Ano)

            Dim colvarValor1P As New TableSchema.TableColumn(tblSchema)
            colvarValor1P.ColumnName = "Valor1P"
            colvarValor1P.DataType = DbType.Int32
            colvarValor1P.MaxLength = 0
            colvarValor1P.AutoIncrement = False
            colvarValor1P.IsNullable = True
            colvarValor1P.IsPrimaryKey = False
            colvarValor1P.IsForeignKey = False
            colvarValor1P.IsReadOnly = False
            tblSchema.Columns.Add(colvarValor1P)

            Dim colvarValor2P As New TableSchema.TableColumn(tblSchema)
            colvarValor2P.ColumnName = "Valor2P"
            colvarValor2P.DataType = DbType.Int32
            colvarValor2P.MaxLength = 0
            colvarValor2P.AutoIncrement = False
            colvarValor2P.IsNullable = True
            colvarValor2P.IsPrimaryKey = False
            colvarValor2P.IsForeignKey = False
            colvarValor2P.IsReadOnly = False
            tblSchema.Columns.Add(colvarValor2P)

            Dim colvarValor3P As New TableSchema.TableColumn(tblSchema)
            colvarValor3P.ColumnName = "Valor3P"
            colvarValor3P.DataType = DbType.Int32
            colvarValor3P.MaxLength = 0
            colvarValor3P.AutoIncrement = False
            colvarValor3P.IsNullable = True
            colvarValor3P.IsPrimaryKey = False
            colvarValor3P.IsForeignKey = False
            colvarValor3P.IsReadOnly = False
            tblSchema.Columns.Add(colvarValor3P)

            Dim colvarAnoLectivo As New TableSchema.TableColumn(tblSchema)
            colvarAnoLectivo.ColumnName = "AnoLectivo"
            colvarAnoLectivo.DataType = DbType.Int32
            colvarAnoLectivo.MaxLength = 0
            colvarAnoLectivo.AutoIncrement = False
            colvarAnoLectivo.IsNullable = True
            colvarAnoLectivo.IsPrimaryKey = False
            colvarAnoLectivo.IsForeignKey = False
            colvarAnoLectivo.IsReadOnly = False
            tblSchema.Columns.Add(colvarAnoLectivo)

            Dim colvarFk_Escola As New TableSchema.TableColumn(tblSchema)
            colvarFk_Escola.ColumnName = "FK_Escola"
            colvarFk_Escola.DataType = DbType.Int32
            colvarFk_Escola.MaxLength = 0
            colvarFk_Escola.AutoIncrement = False
            colvarFk_Escola.IsNullable = True
            colvarFk_Escola.IsPrimaryKey = False
            colvarFk_Escola.IsForeignKey = False
            colvarFk_Escola.IsReadOnly = False
            tblSchema.Columns.Add(colvarFk_Escola)

            Dim colvarCreatedOn As New TableSchema.TableColumn(tblSchema)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(tblSchema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            ' CreatedBy and ModifiedBy are the only text columns, each limited to 50 characters in
            ' this description.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 50
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(tblSchema)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(tblSchema)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 50
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tblSchema.Columns.Add(colvarModifiedBy)


            ' BaseSchema is set before registration, so Schema returns the same object the
            ' provider holds.
            BaseSchema = tblSchema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderImagens").AddSchema("ArmazenamentoDadosPorAnalogoEscolaAgrup", tblSchema)
        End If
    End Sub

    ''' <summary>
    ''' Returns a fresh Query over this table on each call.
    ''' </summary>
    Public Shared Function CreateQuery() As Query

        ' Going through Schema rather than BaseSchema builds the table description first if no
        ' instance has done so yet.
        Return New Query(Schema)

    End Function
#End Region
#Region "Props"

    <XmlAttribute("Pk_ArmazenamentoDadosAnalogoAno")> _
    Public Property Pk_ArmazenamentoDadosAnalogoAno() As Integer
        Get
            ' The key column is not nullable, so it is read directly as Integer, with no default
            ' substitution.
            Return GetColumnValue(Of Integer)(Columns.Pk_ArmazenamentoDadosAnalogoAno)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ArmazenamentoDadosAnalogoAno, value)
        End Set
    End Property

    <XmlAttribute("Fk_Ano")> _
    Public Property Fk_Ano() As Integer
        Get
            ' A null column reads as 0, so this getter cannot tell null from a stored zero;
            ' Fk_AnoHasValue makes that distinction.
            Dim value As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano)
            If Not value.HasValue Then
                Return 0
            Else
                Return value.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Ano, value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML, so serialization writes only the value attribute, never a flag for each
    ''' column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_AnoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False clears the column to null. Setting True fills in 0 only when the
            ' column is null, so an existing value survives: with 7 stored, True keeps 7; with
            ' null, True stores 0.
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Ano)
            If Not value Then
                SetColumnValue(Columns.Fk_Ano, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.Fk_Ano, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Valor1P")> _
    Public Property Valor1P() As Integer
        Get
            ' Same null-to-0 rule as Fk_Ano; use Valor1PHasValue to detect a null.
            Dim value As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Valor1P)
            If Not value.HasValue Then
                Return 0
            Else
                Return value.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Valor1P, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Valor1PHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Valor1P) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Same rule as Fk_AnoHasValue: True adds 0 only where there was null, and False clears
            ' the column.
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Valor1P)
            If Not value Then
                SetColumnValue(Columns.Valor1P, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.Valor1P, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Valor2P")> _
    Public Property Valor2P() As Integer
        Get
            ' Null reads as 0 here as well.
            Dim value As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Valor2P)
            If Not value.HasValue Then
                Return 0
            Else
                Return value.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Valor2P, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Valor2PHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Valor2P) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Valor2P)
            If Not value Then
                SetColumnValue(Columns.Valor2P, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.Valor2P, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Valor3P")> _
    Public Property Valor3P() As Integer
        Get
            ' Null reads as 0 here as well.
            Dim value As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Valor3P)
            If Not value.HasValue Then
                Return 0
            Else
                Return value.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Valor3P, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Valor3PHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Valor3P) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Valor3P)
            If Not value Then
                SetColumnValue(Columns.Valor3P, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.Valor3P, 0)
            End If
        End Set
    End Property

    <XmlAttribute("AnoLectivo")> _
    Public Property AnoLectivo() As Integer
        Get
            ' Null reads as 0 here as well, so a missing AnoLectivo and a stored 0 look the same
            ' through this getter.
            Dim value As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
            If Not value.HasValue Then
                Return 0
            Else
                Return value.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoLectivo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoLectivoHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.AnoLectivo)
            If Not value Then
                SetColumnValue(Columns.AnoLectivo, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.AnoLectivo, 0)
            End If
        End Set
    End Property

    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            ' Null reads as 0, the same as for Fk_Ano.
            Dim value As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
            If Not value.HasValue Then
                Return 0
            Else
                Return value.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim val As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Escola)
            If Not value Then
                SetColumnValue(Columns.Fk_Escola, Nothing)
            ElseIf value And Not val.HasValue Then
                SetColumnValue(Columns.Fk_Escola, 0)
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim value As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value.HasValue Then
                ' A database null reads as 1900-01-01 00:00:00. Without CreatedOnHasValue, that
                ' cannot be told apart from a stored value of the same date.
                Return New DateTime(1900, 1, 1, 0, 0, 0)
            Else
                Return value.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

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
            Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not val.HasValue Then
                ' Setting CreatedOnHasValue to True on a null column stores the same 1900-01-01
                ' value that the getter returns for null.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1, 0, 0, 0))
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' Unlike the number and date columns, text columns get no default substitution and no
            ' HasValue pair.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' Same 1900-01-01 substitution as CreatedOn.
            Dim value As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value.HasValue Then
                Return New DateTime(1900, 1, 1, 0, 0, 0)
            Else
                Return value.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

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
            Dim val As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not val.HasValue Then
                ' As with CreatedOn, True stores 1900-01-01 only where the column was null.
                SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1, 0, 0, 0))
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
    ''' Creates and saves a new row in one call. Every argument is a plain Integer or DateTime, so
    ''' the nullable columns are always written with a value: passing 0 for varFk_Ano stores 0, not
    ''' null. The key is left for the database to generate.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Ano As Integer, ByVal varValor1P As Integer, ByVal varValor2P As Integer, ByVal varValor3P As Integer, ByVal varAnoLectivo As Integer, ByVal varFk_Escola As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)

        Dim item As New ArmazenamentoDadosPorAnalogoEscolaAgrup
        item.Fk_Ano = varFk_Ano
        item.Valor1P = varValor1P
        item.Valor2P = varValor2P
        item.Valor3P = varValor3P
        item.AnoLectivo = varAnoLectivo
        item.Fk_Escola = varFk_Escola
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' Inside a web request, Save receives the current request's user name; otherwise it
        ' receives the name of the thread's principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

    ''' <summary>
    ''' Overwrites the row whose key is varPk_ArmazenamentoDadosAnalogoAno with all the given
    ''' values. Nothing is read first, so every column, CreatedOn and CreatedBy included, takes the
    ''' value of its argument.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ArmazenamentoDadosAnalogoAno As Integer, ByVal varFk_Ano As Integer, ByVal varValor1P As Integer, ByVal varValor2P As Integer, ByVal varValor3P As Integer, ByVal varAnoLectivo As Integer, ByVal varFk_Escola As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)

        Dim item As New ArmazenamentoDadosPorAnalogoEscolaAgrup
        item.Pk_ArmazenamentoDadosAnalogoAno = varPk_ArmazenamentoDadosAnalogoAno
        item.Fk_Ano = varFk_Ano
        item.Valor1P = varValor1P
        item.Valor2P = varValor2P
        item.Valor3P = varValor3P
        item.AnoLectivo = varAnoLectivo
        item.Fk_Escola = varFk_Escola
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        ' The parameterless constructor marked the object new. Clearing that here makes Save
        ' update the row with this key; without it, a new row would be inserted.
        item.IsNew = False
        ' Save takes its user name the same way as in Insert.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

#End Region
#Region "Columns Struct"
    Public Shared ReadOnly Property Pk_ArmazenamentoDadosAnalogoAnoColumn() As TableSchema.TableColumn
        Get
            ' Reads by position: index 0 is the key, because it is the first column added in
            ' GetTableSchema.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_AnoColumn() As TableSchema.TableColumn
        Get
            ' Index 1 is FK_Ano, the second column added; each later index follows the same order.
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Valor1PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property Valor2PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property Valor3PColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property AnoLectivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            ' Index 10 is ModifiedBy, the last of the eleven columns added in GetTableSchema.
            Return Schema.Columns(10)
        End Get
    End Property

#End Region
#Region "Columns Struct"
    ''' <summary>
    ''' Holds the column names that the typed properties pass to GetColumnValue and SetColumnValue.
    ''' Each string must equal the ColumnName set in GetTableSchema; for example, field Fk_Ano holds
    ''' FK_Ano.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic Structure needs at least one instance member, and every name below is
        ''' Shared, so this field only meets that requirement.
        ''' </summary>
        Dim x As Integer

        Public Shared Pk_ArmazenamentoDadosAnalogoAno As String = "PK_ArmazenamentoDadosAnalogoAno"
        Public Shared Fk_Ano As String = "FK_Ano"
        Public Shared Valor1P As String = "Valor1P"
        Public Shared Valor2P As String = "Valor2P"
        Public Shared Valor3P As String = "Valor3P"
        Public Shared AnoLectivo As String = "AnoLectivo"
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"

    End Structure

#End Region
End Class
End Namespace
