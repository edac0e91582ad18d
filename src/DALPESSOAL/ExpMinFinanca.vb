' Maps the ExpMinFinancas table in the dbo schema to an ActiveRecord type with an auto-increment
' integer key, three nullable integer columns, a text code and creation, modification and deletion
' stamps, and pairs it with a list type that prunes loaded rows in memory. Constructors build the
' shared schema once and register it with the named provider before defaults are applied or a row
' is loaded. Nullable integer and date columns are exposed as plain values that fall back to 0 or
' 1 January 1900 when null, and each has a companion HasValue property for reading or changing
' whether it is null. Shared Insert and Update helpers set every column and save under the current
' user's name.
Option Strict Off
Option Explicit On 

Imports System
Imports System.Reflection
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the ExpMinFinanca class.
''' </summary>
<Serializable()> _
Public Class ExpMinFinancaCollection
    Inherits ActiveList(Of ExpMinFinanca, ExpMinFinancaCollection)

    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Removes, in place, every loaded item that fails an Equals condition in wheres and returns
    ''' this same list; conditions using other comparisons are skipped without removing anything.
    ''' </summary>
    Public Function Filter() As ExpMinFinancaCollection
        ' Iterates backwards so a removal only shifts items that have already been checked.
        For i As Integer = Count - 1 To 0 Step -1
            Dim item As ExpMinFinanca = Me(i)
            ' An item survives only if it passes all conditions; one failure is enough to drop it.
            For Each col As SubSonic.Where In wheres
                Dim remove As Boolean = False
                ' The condition's column name must match the property name apart from case, since
                ' it is looked up by reflection ignoring case.
                Dim pi As PropertyInfo = item.GetType.GetProperty(col.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                ' Properties backed by nullable columns return 0 or 1 January 1900 rather than
                ' Nothing, so a condition comparing with Nothing never matches Ano, Mes, Fk_Escola
                ' or the date stamps.
                If pi.CanRead Then
                    Dim property_value As Object = pi.GetValue(item, Nothing)
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            ' The comparison is type-sensitive: an Integer property value of 2
                            ' does not equal a Long parameter of 2.
                            If Not Object.Equals(property_value, col.ParameterValue) Then remove = True
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Stops checking further conditions once the item has been removed.
                    Exit For
                End If
            Next
        Next
        Return Me
    End Function

End Class
''' <summary>
''' This is an ActiveRecord class which wraps the ExpMinFinancas table.
''' </summary>
<Serializable()> _
Public Class ExpMinFinanca
    Inherits ActiveRecord(Of ExpMinFinanca)

#Region ".ctors and Default Settings"
    ''' <summary>
    ''' Creates a new <see cref="ExpMinFinanca"/> instance.
    ''' </summary>
    Public Sub New()
        ' Builds the schema, applies defaults and marks the record new, in that order, so defaults
        ' apply to a known column set.
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub
    ''' <summary>
    ''' Passing False skips both SetDefaults and ForceDefaults; passing True applies ForceDefaults
    ''' only.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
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
    ''' Loads the row with the given primary key after defaults are applied; the record is not
    ''' marked new here.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()

        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads the row whose named column equals the given value, using the same schema-then-defaults
    ''' order as the key constructor.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()

        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    Protected Shared Sub SetSQLProps()
        GetTableSchema()

    End Sub

#End Region

#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Creates the schema lazily, so shared members work even before any instance has been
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

    Private Shared Sub GetTableSchema()

        ' The schema is built only while IsSchemaInitialized is false; afterwards the stored
        ' BaseSchema is reused.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("ExpMinFinancas", TableType.Table, DataService.GetInstance("SubSonicProviderGalmelioPessoal"))
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPk_ExpMinFinancas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_ExpMinFinancas.ColumnName = "PK_ExpMinFinancas"
            colvarPk_ExpMinFinancas.DataType = DbType.Int32
            colvarPk_ExpMinFinancas.MaxLength = 0
            ' The key is produced by the database, which is why Insert takes no key argument.
            colvarPk_ExpMinFinancas.AutoIncrement = True
            colvarPk_ExpMinFinancas.IsNullable = False
            colvarPk_ExpMinFinancas.IsPrimaryKey = True
            colvarPk_ExpMinFinancas.IsForeignKey = False
            colvarPk_ExpMinFinancas.IsReadOnly = False
            schema.Columns.Add(colvarPk_ExpMinFinancas)

            ' FK_Escola is declared nullable and is not flagged as a foreign key in this schema.
            Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Escola.ColumnName = "FK_Escola"
            colvarFk_Escola.DataType = DbType.Int32
            colvarFk_Escola.MaxLength = 0
            colvarFk_Escola.AutoIncrement = False
            colvarFk_Escola.IsNullable = True
            colvarFk_Escola.IsPrimaryKey = False
            colvarFk_Escola.IsForeignKey = False
            colvarFk_Escola.IsReadOnly = False
            schema.Columns.Add(colvarFk_Escola)

            Dim colvarAno As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarAno.ColumnName = "Ano"
            colvarAno.DataType = DbType.Int32
            colvarAno.MaxLength = 0
            colvarAno.AutoIncrement = False
            colvarAno.IsNullable = True
            colvarAno.IsPrimaryKey = False
            colvarAno.IsForeignKey = False
            colvarAno.IsReadOnly = False
            schema.Columns.Add(colvarAno)

            Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False
            schema.Columns.Add(colvarMes)

            ' CodigoSIOE holds up to 50 ANSI characters and may be null.
            Dim colvarCodigoSIOE As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarCodigoSIOE.ColumnName = "CodigoSIOE"
            colvarCodigoSIOE.DataType = DbType.AnsiString
            colvarCodigoSIOE.MaxLength = 50
            colvarCodigoSIOE.AutoIncrement = False
            colvarCodigoSIOE.IsNullable = True
            colvarCodigoSIOE.IsPrimaryKey = False
            colvarCodigoSIOE.IsForeignKey = False
            colvarCodigoSIOE.IsReadOnly = False
            schema.Columns.Add(colvarCodigoSIOE)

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

            ' The user-name columns hold up to 250 ANSI characters each and may be null.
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

            ' Keeps the finished schema for this type and registers it with the provider under the
            ' table name so later queries can find it.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGalmelioPessoal").AddSchema("ExpMinFinancas", schema)
        End If
    End Sub

    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    <XmlAttribute("Pk_ExpMinFinancas")> _
    Public Property Pk_ExpMinFinancas() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_ExpMinFinancas)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_ExpMinFinancas, value)
        End Set
    End Property
    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            ' A null column reads as 0, so a stored 0 and a null look the same here;
            ' Fk_EscolaHasValue tells them apart.
            Dim currentValue As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Escola)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property
    ''' <summary>
    ''' Kept out of XML serialization so only the value attribute is written.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Escola) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Reads the current value first so that turning HasValue on does not overwrite an
            ' existing number.
            Dim CurrentFKIsNull As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Fk_Escola)

            ' False writes Nothing into the column; True writes 0 only when the column is
            ' currently null, and leaves a value such as 7 unchanged.
            If value = False Then
                SetColumnValue(Columns.Fk_Escola, Nothing)
            ElseIf value And Not CurrentFKIsNull.HasValue Then
                SetColumnValue(Columns.Fk_Escola, 0)
            End If
        End Set
    End Property
    <XmlAttribute("Ano")> _
    Public Property Ano() As Integer
        Get
            ' Returns 0 when Ano is null; check AnoHasValue to distinguish a null year from a
            ' stored 0.
            Dim currentValue As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Ano)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Ano, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property AnoHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Int32))(Columns.Ano) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Same rule as for Fk_Escola: False clears the column, True fills a null column with 0
            ' and keeps any existing year.
            Dim CurrentFKIsNull As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Ano)

            If value = False Then
                SetColumnValue(Columns.Ano, Nothing)
            ElseIf value And Not CurrentFKIsNull.HasValue Then
                SetColumnValue(Columns.Ano, 0)
            End If
        End Set
    End Property
    <XmlAttribute("Mes")> _
    Public Property Mes() As Integer
        Get
            ' Returns 0 when Mes is null; MesHasValue distinguishes that case.
            Dim currentValue As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Mes)
            If Not currentValue.HasValue Then
                Return 0
            Else
                Return currentValue.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property MesHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of Int32))(Columns.Mes) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' False clears Mes; True sets it to 0 only if it is currently null.
            Dim CurrentFKIsNull As Nullable(Of Int32) = GetColumnValue(Of Nullable(Of Int32))(Columns.Mes)

            If value = False Then
                SetColumnValue(Columns.Mes, Nothing)
            ElseIf value And Not CurrentFKIsNull.HasValue Then
                SetColumnValue(Columns.Mes, 0)
            End If
        End Set
    End Property
    <XmlAttribute("CodigoSIOE")> _
    Public Property CodigoSIOE() As String
        Get
            Return GetColumnValue(Of String)(Columns.CodigoSIOE)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CodigoSIOE, value)
        End Set
    End Property
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim result As DateTime
            ' A null CreatedOn reads as 1 January 1900, so a stored date of that day and a null
            ' one look the same; CreatedOnHasValue tells them apart.
            Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not currentValue.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = currentValue.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            ' Reads the current date so that turning HasValue on keeps an existing date and only
            ' fills a null one.
            Dim CurrentFKIsNull As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)

            If value = False Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not CurrentFKIsNull.HasValue Then
                ' Fills a null CreatedOn with 1 January 1900, the same value the getter reports
                ' for null.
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
    Public Property ModifiedOn() As DateTime
        Get
            Dim result As DateTime
            ' Returns 1 January 1900 when ModifiedOn is null.
            Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not currentValue.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = currentValue.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim CurrentFKIsNull As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)

            ' False clears ModifiedOn; True writes 1 January 1900 only when it is currently null.
            If value = False Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not CurrentFKIsNull.HasValue Then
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
            ' Returns 1 January 1900 when DeletedOn is null; DeletedOnHasValue reports whether a
            ' date is actually stored.
            Dim currentValue As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not currentValue.HasValue Then
                result = New DateTime(1900, 1, 1)
            Else
                result = currentValue.Value
            End If
            Return result
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property
    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return Not GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn) Is Nothing
        End Get
        Set(ByVal value As Boolean)
            Dim CurrentFKIsNull As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)

            ' False clears DeletedOn; True writes 1 January 1900 only into a null column.
            If value = False Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not CurrentFKIsNull.HasValue Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property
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


#Region "Website Helpers"

#Region "Inserts and Updates"
    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Escola As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varCodigoSIOE As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' The parameterless constructor applies defaults and marks the record new before every
        ' column is assigned.
        Dim new_record As New ExpMinFinanca
        With new_record
            ' Integer and date arguments are not nullable, so these assignments always store a
            ' value; passing 0 stores 0 rather than null.
            .Fk_Escola = varFk_Escola
            .Ano = varAno
            .Mes = varMes
            .CodigoSIOE = varCodigoSIOE
            .CreatedOn = varCreatedOn
            .CreatedBy = varCreatedBy
            .ModifiedOn = varModifiedOn
            .ModifiedBy = varModifiedBy
            .DeletedOn = varDeletedOn
            .DeletedBy = varDeletedBy

            ' Uses the web request's user name inside an HTTP request and the thread principal's
            ' name otherwise.
            If Not System.Web.HttpContext.Current Is Nothing Then
                .Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                .Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_ExpMinFinancas As Integer, ByVal varFk_Escola As Integer, ByVal varAno As Integer, ByVal varMes As Integer, ByVal varCodigoSIOE As String, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String)
        ' Builds a fresh record rather than loading the existing row, so every column is taken
        ' from the arguments.
        Dim new_record As New ExpMinFinanca

        With new_record
            .Pk_ExpMinFinancas = varPk_ExpMinFinancas
            .Fk_Escola = varFk_Escola
            .Ano = varAno
            .Mes = varMes
            .CodigoSIOE = varCodigoSIOE
            .CreatedOn = varCreatedOn
            .CreatedBy = varCreatedBy
            .ModifiedOn = varModifiedOn
            .ModifiedBy = varModifiedBy
            .DeletedOn = varDeletedOn
            .DeletedBy = varDeletedBy
            ' Marking the record as not new makes Save update the row whose key is
            ' varPk_ExpMinFinancas instead of inserting one.
            .IsNew = False

            If Not System.Web.HttpContext.Current Is Nothing Then
                .Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                .Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End With
    End Sub

#End Region

#Region "Shared Fetchers"


#End Region

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Column names used by the property accessors; each must match the ColumnName given to the
    ''' schema in GetTableSchema.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        Public Shared Pk_ExpMinFinancas As String = "PK_ExpMinFinancas"
        Public Shared Fk_Escola As String = "FK_Escola"
        Public Shared Ano As String = "Ano"
        Public Shared Mes As String = "Mes"
        Public Shared CodigoSIOE As String = "CodigoSIOE"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
    End Structure


    ''' <summary>
    ''' Returns the column by position, so each of these accessors depends on the add order used in
    ''' GetTableSchema.
    ''' </summary>
    Public Shared ReadOnly Property Pk_ExpMinFinancasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property


    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property


    Public Shared ReadOnly Property AnoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property


    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property


    Public Shared ReadOnly Property CodigoSIOEColumn() As TableSchema.TableColumn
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


    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property


    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            ' DeletedBy is the eleventh column added, hence index 10.
            Return Schema.Columns(10)
        End Get
    End Property


#End Region

End Class
End Namespace
