' Maps rows of the M_TurmaAgrupadaParaMISI table through SubSonic. TurmaAgrupadaParaMISI is one
' row, and TurmaAgrupadaParaMISICollection is a list of rows that can be pruned in memory. Every
' constructor first builds or reuses a shared table schema, which is registered with the
' SubSonicProviderEnsinoBasico provider, and the static column accessors index into that schema by
' position. Typed properties read and write column values through the base record, turning
' database NULL into 0, False or 1 January 1900, and each nullable column has a matching HasValue
' flag. The shared Insert and Update methods fill a fresh record from their arguments and save it
' under the current web or thread user name.
Imports SubSonic
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO
'''<summary>
''' Controller class for M_TurmaAgrupadaParaMISI
''' </summary>
<Serializable()> _
Public Class TurmaAgrupadaParaMISICollection
    Inherits ActiveList(Of TurmaAgrupadaParaMISI, TurmaAgrupadaParaMISICollection)
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Removes in place every item that fails an Equals condition held in the inherited wheres
    ''' list, then returns this same collection rather than a copy; with no conditions, nothing is
    ''' removed.
    ''' </summary>
    Public Function Filter() As TurmaAgrupadaParaMISICollection
        ' Walks from the last index down so that a removal only shifts positions already visited:
        ' with three items the loop reads indexes 2, 1, 0, and removing index 2 leaves 0 and 1
        ' where they were.
        For i As Integer = Me.Count To 1 Step -1
            Dim item As TurmaAgrupadaParaMISI = Me(i - 1)
            ' Conditions combine as AND: an item stays only if it passes every one of them.
            For Each where As Where In Me.wheres
                Dim remove As Boolean = False
                ' The condition's ColumnName is looked up as a property name of the record class,
                ' so it must match that property name, ignoring case, for example "Fk_Escola".
                Dim p As System.Reflection.PropertyInfo = item.GetType().GetProperty(where.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If p.CanRead Then
                    Dim colvalue As Object = p.GetValue(item, Nothing)
                    ' Only Equals comparisons are evaluated; a condition with any other comparison
                    ' leaves remove False, so it never filters anything out.
                    Select Case where.Comparison
                        Case Comparison.Equals
                            ' Object.Equals on boxed values also compares types, so an Integer
                            ' property holding 5 does not equal a Long 5. Nullable columns read as
                            ' 0 through their properties, so a condition value of 0 also keeps
                            ' rows whose column is NULL.
                            If Not Object.Equals(colvalue, where.ParameterValue) Then remove = True
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Leaving the inner loop stops further conditions from being checked against
                    ' an item that is already gone.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
'''<summary>
''' This is an ActiveRecord class which wraps the M_TurmaAgrupadaParaMISI table.
''' </summary>
<Serializable()> _
Public Class TurmaAgrupadaParaMISI
    Inherits ActiveRecord(Of TurmaAgrupadaParaMISI)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' SetSQLProps runs first in every constructor so the shared schema exists before defaults are
    ''' applied or columns are touched; this overload applies the SetDefaults values and marks the
    ''' record as not yet saved.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Skips InitSetDefaults: when useDatabaseDefaults is True, ForceDefaults runs instead, and
    ''' when False no defaults are applied before the record is marked new.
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
    ''' Loads the row whose primary key equals keyID into this record, with the defaults already set
    ''' before the load.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the record by one column and value; columnName is a column name such as one of the
    ''' strings in Columns.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared, so the schema is initialised per type rather than per instance; repeated calls do no
    ''' rebuilding because GetTableSchema checks IsSchemaInitialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Builds the schema lazily on first access, so CreateQuery and the column properties below
    ''' work even before any record has been constructed.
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
    ''' Builds the table description once: eleven columns added in a fixed order, stored in
    ''' BaseSchema, then registered with the provider under the table name.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("M_TurmaAgrupadaParaMISI", TableType.Table, DataService.GetInstance("SubSonicProviderEnsinoBasico"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            ' The primary key is an auto-increment Int32, so the database assigns it on insert,
            ' and Insert below never sets it.
            Dim colvarPkTurmaAgrupadaParaMISI As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPkTurmaAgrupadaParaMISI.ColumnName = "PK_TurmaAgrupadaParaMISI"
            colvarPkTurmaAgrupadaParaMISI.DataType = DbType.Int32
            colvarPkTurmaAgrupadaParaMISI.MaxLength = 0
            colvarPkTurmaAgrupadaParaMISI.AutoIncrement = True
            colvarPkTurmaAgrupadaParaMISI.IsNullable = False
            colvarPkTurmaAgrupadaParaMISI.IsPrimaryKey = True
            colvarPkTurmaAgrupadaParaMISI.IsForeignKey = False
            colvarPkTurmaAgrupadaParaMISI.IsReadOnly = False
            ' The order of these Add calls fixes each column's index; the column properties read
            ' Schema.Columns(0) to (10), so inserting or reordering a column here must be matched
            ' there.
            schema.Columns.Add(colvarPkTurmaAgrupadaParaMISI)
            ' Although named as keys, these three Int32 columns are declared nullable and not
            ' foreign keys, which is why their properties pair with HasValue flags.
            Dim colvarFkEscola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkEscola.ColumnName = "FK_Escola"
            colvarFkEscola.DataType = DbType.Int32
            colvarFkEscola.MaxLength = 0
            colvarFkEscola.AutoIncrement = False
            colvarFkEscola.IsNullable = True
            colvarFkEscola.IsPrimaryKey = False
            colvarFkEscola.IsForeignKey = False
            colvarFkEscola.IsReadOnly = False
            schema.Columns.Add(colvarFkEscola)
            Dim colvarFkTurmaPrincipal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkTurmaPrincipal.ColumnName = "FK_TurmaPrincipal"
            colvarFkTurmaPrincipal.DataType = DbType.Int32
            colvarFkTurmaPrincipal.MaxLength = 0
            colvarFkTurmaPrincipal.AutoIncrement = False
            colvarFkTurmaPrincipal.IsNullable = True
            colvarFkTurmaPrincipal.IsPrimaryKey = False
            colvarFkTurmaPrincipal.IsForeignKey = False
            colvarFkTurmaPrincipal.IsReadOnly = False
            schema.Columns.Add(colvarFkTurmaPrincipal)
            Dim colvarFkTurmaAgrupada As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFkTurmaAgrupada.ColumnName = "FK_TurmaAgrupada"
            colvarFkTurmaAgrupada.DataType = DbType.Int32
            colvarFkTurmaAgrupada.MaxLength = 0
            colvarFkTurmaAgrupada.AutoIncrement = False
            colvarFkTurmaAgrupada.IsNullable = True
            colvarFkTurmaAgrupada.IsPrimaryKey = False
            colvarFkTurmaAgrupada.IsForeignKey = False
            colvarFkTurmaAgrupada.IsReadOnly = False
            schema.Columns.Add(colvarFkTurmaAgrupada)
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
            ' CreatedBy and ModifiedBy are non-Unicode strings of at most 50 characters.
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
            ' The three Boolean flags are nullable as well, so a NULL reads as False through their
            ' properties.
            Dim colvarRegular As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRegular.ColumnName = "Regular"
            colvarRegular.DataType = DbType.Boolean
            colvarRegular.MaxLength = 0
            colvarRegular.AutoIncrement = False
            colvarRegular.IsNullable = True
            colvarRegular.IsPrimaryKey = False
            colvarRegular.IsForeignKey = False
            colvarRegular.IsReadOnly = False
            schema.Columns.Add(colvarRegular)
            Dim colvarProfissional As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarProfissional.ColumnName = "Profissional"
            colvarProfissional.DataType = DbType.Boolean
            colvarProfissional.MaxLength = 0
            colvarProfissional.AutoIncrement = False
            colvarProfissional.IsNullable = True
            colvarProfissional.IsPrimaryKey = False
            colvarProfissional.IsForeignKey = False
            colvarProfissional.IsReadOnly = False
            schema.Columns.Add(colvarProfissional)
            Dim colvarRecorrente As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarRecorrente.ColumnName = "Recorrente"
            colvarRecorrente.DataType = DbType.Boolean
            colvarRecorrente.MaxLength = 0
            colvarRecorrente.AutoIncrement = False
            colvarRecorrente.IsNullable = True
            colvarRecorrente.IsPrimaryKey = False
            colvarRecorrente.IsForeignKey = False
            colvarRecorrente.IsReadOnly = False
            schema.Columns.Add(colvarRecorrente)
            ' BaseSchema is assigned before registration, and both happen inside the
            ' IsSchemaInitialized check.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderEnsinoBasico").AddSchema("M_TurmaAgrupadaParaMISI", schema)
        End If
    End Sub
    ''' <summary>
    ''' Reading Schema here makes sure the table is initialised before the query is built.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    ''' <summary>
    ''' Reads the key straight as Integer with no NULL handling, matching the non-nullable column
    ''' declared in the schema.
    ''' </summary>
    <XmlAttribute("Pk_TurmaAgrupadaParaMISI")> _
    Public Property Pk_TurmaAgrupadaParaMISI() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_TurmaAgrupadaParaMISI)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_TurmaAgrupadaParaMISI, value)
        End Set
    End Property

    ''' <summary>
    ''' Returns 0 for NULL, so a stored 0 cannot be told apart from a missing value here;
    ''' Fk_EscolaHasValue does that. The setter always stores an Integer, never NULL.
    ''' </summary>
    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            Dim realValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
            If realValue.HasValue Then
                Return realValue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting False writes NULL; setting True writes 0 only when the column is NULL and otherwise
    ''' keeps the value. Example: NULL set to True gives 0 with HasValue True; 7 set to True stays
    ''' 7. XmlIgnore keeps this flag out of XML.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colval As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
            If value = False Then
                SetColumnValue(Columns.Fk_Escola, Nothing)
            Else
                If value = True And Not colval.HasValue Then
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same NULL-to-0 mapping as Fk_Escola.
    ''' </summary>
    <XmlAttribute("Fk_TurmaPrincipal")> _
    Public Property Fk_TurmaPrincipal() As Integer
        Get
            Dim realValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TurmaPrincipal)
            If realValue.HasValue Then
                Return realValue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_TurmaPrincipal, value)
        End Set
    End Property

    ''' <summary>
    ''' Uses the same rules as Fk_EscolaHasValue: False clears the column to NULL, and True fills a
    ''' NULL with 0.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_TurmaPrincipalHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TurmaPrincipal).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colval As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TurmaPrincipal)
            If value = False Then
                SetColumnValue(Columns.Fk_TurmaPrincipal, Nothing)
            Else
                If value = True And Not colval.HasValue Then
                    SetColumnValue(Columns.Fk_TurmaPrincipal, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same NULL-to-0 mapping as Fk_Escola.
    ''' </summary>
    <XmlAttribute("Fk_TurmaAgrupada")> _
    Public Property Fk_TurmaAgrupada() As Integer
        Get
            Dim realValue As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TurmaAgrupada)
            If realValue.HasValue Then
                Return realValue.Value
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_TurmaAgrupada, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears the column to NULL; True fills a NULL with 0 and keeps any existing value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_TurmaAgrupadaHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TurmaAgrupada).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colval As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_TurmaAgrupada)
            If value = False Then
                SetColumnValue(Columns.Fk_TurmaAgrupada, Nothing)
            Else
                If value = True And Not colval.HasValue Then
                    SetColumnValue(Columns.Fk_TurmaAgrupada, 0)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns 1 January 1900 for a NULL date, so callers comparing dates should check
    ''' CreatedOnHasValue rather than treat that date as real.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim realValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If realValue.HasValue Then
                Return realValue.Value
            Else
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' True fills a NULL date with 1 January 1900, the same value the getter already falls back to,
    ''' so the getter's result does not change; only the HasValue state does.
    ''' </summary>
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colval As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If value = False Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value = True And Not colval.HasValue Then
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' No fallback is applied here: the stored value is returned as GetColumnValue gives it.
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
    ''' Uses the same 1 January 1900 fallback as CreatedOn; use ModifiedOnHasValue to detect NULL.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim realValue As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If realValue.HasValue Then
                Return realValue.Value
            Else
                Return New DateTime(1900, 1, 1)
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    ''' <summary>
    ''' False writes NULL; True writes 1 January 1900 only when the column is NULL.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colval As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If value = False Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value = True And Not colval.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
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

    ''' <summary>
    ''' NULL reads as False, so Regular alone cannot tell an unset flag from a False one;
    ''' RegularHasValue can.
    ''' </summary>
    <XmlAttribute("Regular")> _
    Public Property Regular() As Boolean
        Get
            Dim realValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Regular)
            If realValue.HasValue Then
                Return realValue.Value
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Regular, value)
        End Set
    End Property

    ''' <summary>
    ''' Setting True on a NULL column stores False, so the getter's result does not change; only the
    ''' HasValue state does.
    ''' </summary>
    <XmlIgnore()> _
    Public Property RegularHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Regular).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colval As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Regular)
            If value = False Then
                SetColumnValue(Columns.Regular, Nothing)
            Else
                If value = True And Not colval.HasValue Then
                    SetColumnValue(Columns.Regular, False)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as False, as with Regular.
    ''' </summary>
    <XmlAttribute("Profissional")> _
    Public Property Profissional() As Boolean
        Get
            Dim realValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Profissional)
            If realValue.HasValue Then
                Return realValue.Value
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Profissional, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears the column to NULL; True fills a NULL with False.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ProfissionalHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Profissional).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colval As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Profissional)
            If value = False Then
                SetColumnValue(Columns.Profissional, Nothing)
            Else
                If value = True And Not colval.HasValue Then
                    SetColumnValue(Columns.Profissional, False)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' NULL reads as False, as with Regular.
    ''' </summary>
    <XmlAttribute("Recorrente")> _
    Public Property Recorrente() As Boolean
        Get
            Dim realValue As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Recorrente)
            If realValue.HasValue Then
                Return realValue.Value
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Recorrente, value)
        End Set
    End Property

    ''' <summary>
    ''' False clears the column to NULL; True fills a NULL with False and keeps an existing value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property RecorrenteHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Recorrente).HasValue Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim colval As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Recorrente)
            If value = False Then
                SetColumnValue(Columns.Recorrente, Nothing)
            Else
                If value = True And Not colval.HasValue Then
                    SetColumnValue(Columns.Recorrente, False)
                End If
            End If
        End Set
    End Property

#End Region

#Region "Objetos Ativos"

#End Region

#Region "ForeignKey Properties"

#End Region

#Region "Foreign Keys"

#End Region

#Region "Shared Query Helpers"
#End Region

#Region "Shared DB Post Methods"
    ''' <summary>
    ''' Creates and saves a new row from the arguments. Every nullable column receives a concrete
    ''' value (0, a date or False), so this method cannot store NULL. The key is left unset because
    ''' the column auto-increments.
    ''' </summary>
    Public Shared Sub Insert(varFk_Escola As Integer, varFk_TurmaPrincipal As Integer, varFk_TurmaAgrupada As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varRegular As Boolean, varProfissional As Boolean, varRecorrente As Boolean)
        Dim item As New TurmaAgrupadaParaMISI()
        item.Fk_Escola = varFk_Escola
        item.Fk_TurmaPrincipal = varFk_TurmaPrincipal
        item.Fk_TurmaAgrupada = varFk_TurmaAgrupada
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.Regular = varRegular
        item.Profissional = varProfissional
        item.Recorrente = varRecorrente
        ' Inside an ASP.NET request, the request's user name is passed to Save; outside one, the
        ' current thread principal's name is used.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every column of the row with the given key from the arguments without reading the
    ''' stored values first, so any argument passed as 0 or False replaces what was there.
    ''' </summary>
    Public Shared Sub Update(varPk_TurmaAgrupadaParaMISI As Integer, varFk_Escola As Integer, varFk_TurmaPrincipal As Integer, varFk_TurmaAgrupada As Integer, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varRegular As Boolean, varProfissional As Boolean, varRecorrente As Boolean)
        Dim item As New TurmaAgrupadaParaMISI()
        item.Pk_TurmaAgrupadaParaMISI = varPk_TurmaAgrupadaParaMISI
        item.Fk_Escola = varFk_Escola
        item.Fk_TurmaPrincipal = varFk_TurmaPrincipal
        item.Fk_TurmaAgrupada = varFk_TurmaAgrupada
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy
        item.Regular = varRegular
        item.Profissional = varProfissional
        item.Recorrente = varRecorrente
        ' Marking the record as not new makes Save update the existing row with this key instead
        ' of inserting one.
        item.IsNew = False
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Returns the column by position, so it depends on the Add order in GetTableSchema: index 0 is
    ''' the primary key.
    ''' </summary>
    Public Shared ReadOnly Property Pk_TurmaAgrupadaParaMISIColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_TurmaPrincipalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    ''' <summary>
    ''' Index 3 is FK_TurmaAgrupada only while GetTableSchema keeps its present order.
    ''' </summary>
    Public Shared ReadOnly Property Fk_TurmaAgrupadaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property RegularColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property

    Public Shared ReadOnly Property ProfissionalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property

    Public Shared ReadOnly Property RecorrenteColumn() As TableSchema.TableColumn
        Get
            ' Index 10 is the last column added; positions run from 0 to 10 in the same order as
            ' GetTableSchema.
            Return Schema.Columns(10)
        End Get
    End Property

    ''' <summary>
    ''' Holds the database column names used by the property accessors. They differ from the
    ''' property names only in letter case (PK_ versus Pk_), so the case-insensitive property lookup
    ''' in Filter still accepts them.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        Public Shared Pk_TurmaAgrupadaParaMISI As String = "PK_TurmaAgrupadaParaMISI"
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared Fk_TurmaPrincipal As String = "FK_TurmaPrincipal"
        Public Shared Fk_TurmaAgrupada As String = "FK_TurmaAgrupada"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared Regular As String = "Regular"
        Public Shared Profissional As String = "Profissional"
        Public Shared Recorrente As String = "Recorrente"
    End Structure

#End Region
End Class
End Namespace
