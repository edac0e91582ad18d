' Maps the D_AnoEconomico table in the dbo schema to a SubSonic ActiveRecord class and a matching
' list class. The class builds its table schema once, either on first construction or on the first
' read of Schema, and registers it with the SubSonicProviderGallerex provider. Constructors,
' CreateQuery and the typed column accessors all rely on that one shared schema. Each property
' reads and writes a column through GetColumnValue and SetColumnValue by the names in the Columns
' structure, and each nullable non-string column has a HasValue companion. The shared Insert and
' Update fill a fresh record from their arguments and save it under the current user name, while
' the collection's Filter trims an already loaded list in memory.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web

Namespace LorroTix.DALSASE
''' <summary>
''' Strongly-typed collection for the AnoEconomico class.
''' </summary>
<Serializable()> _
Public Class AnoEconomicoCollection
    Inherits ActiveList(Of AnoEconomico, AnoEconomicoCollection)
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Applies the list's where clauses again, in memory, to the items the list already holds. It
    ''' removes in place each item that fails any Equals where and returns the same list, not a
    ''' copy. A where with any other comparison never removes an item.
    ''' </summary>
    Public Function Filter() As AnoEconomicoCollection
        ' Walks from the last index down so that removing the item at i leaves the indices still
        ' to be visited unchanged. A forward loop would skip the element that slides into the
        ' freed slot.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As AnoEconomico = Me(i)
            ' wheres holds the conditions the list was built with; when it is empty, the inner
            ' loop never runs and every item stays.
            For Each col As SubSonic.Where In Me.wheres
                Dim remove As Boolean = False
                ' The lookup is by .NET property name and ignores case. Each where's column
                ' name must therefore match a public property of this class apart from case, so
                ' "Pk_AnoEconomico" and the column name "PK_AnoEconomico" both match.
                Dim pi As System.Reflection.PropertyInfo = item.GetType().GetProperty(col.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                ' A column named like its class, such as AnoEconomico, is the property AnoEconomicoX.
                If pi Is Nothing Then pi = item.GetType().GetProperty(col.ColumnName & "X", System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                If pi.CanRead Then
                    ' A nullable column is read through its non-nullable property, so a null
                    ' Activo reads as False and a null FK_Escola as 0. A where of Fk_Escola = 0
                    ' therefore keeps rows whose FK_Escola is null.
                    Dim val As Object = pi.GetValue(item, Nothing)
                    Select Case col.Comparison
                        Case SubSonic.Comparison.Equals
                            ' Object.Equals compares boxed values by type as well as value, so the
                            ' where's value must have the property's type. An Integer property
                            ' holding 2020 doesn't equal a Long 2020 or the string "2020", and
                            ' such an item is removed.
                            If Not Object.Equals(val, col.ParameterValue) Then
                                remove = True
                            End If
                    End Select
                End If
                If remove Then
                    Me.Remove(item)
                    ' Once an item is removed, the remaining wheres are skipped for it, because
                    ' one failing Equals where is enough.
                    Exit For
                End If
            Next
        Next
        ' Returns the instance it was called on, so a caller holding the list already sees the
        ' removals.
        Return Me
    End Function

End Class

''' <summary>
''' This is an ActiveRecord class which wraps the D_AnoEconomico table.
''' </summary>
<Serializable()> _
Public Class AnoEconomico
    Inherits ActiveRecord(Of AnoEconomico)
#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Builds a new, unsaved record. The defaults are applied first, and MarkNew comes last so that
    ''' Save inserts a row rather than updating one.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        ' SetSQLProps runs first in every constructor, so the schema exists before any default is
        ' set or any row is loaded.
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Skips SetDefaults. With True it calls ForceDefaults instead; with False the record starts
    ''' with neither before being marked new.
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
    ''' Loads the row whose PK_AnoEconomico equals keyID. Unlike the parameterless constructor, it
    ''' never calls MarkNew, so the record's new or existing state is left to LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads by one column given by its database name, as held in the Columns structure, so
    ''' "AnoEconomico" is used here rather than the property name AnoEconomicoX.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Shared, so both the constructors and the Schema property go through one entry point for
    ''' building the table schema. After the first build it only checks the initialized flag.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"
    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' Builds the schema on first read when no constructor has run yet. This lets shared
            ' members such as CreateQuery and the typed column properties work without an
            ' instance.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    Private Shared Sub GetTableSchema()
        ' The body runs only while IsSchemaInitialized is False. The built table becomes
        ' BaseSchema and is also registered with the provider under the table name.
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As TableSchema.Table = New TableSchema.Table("D_AnoEconomico", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
            ' Columns are added in a fixed order, and the typed column properties below read them
            ' back by position, from 0 for PK_AnoEconomico to 12 for SaldoInicialCredito.
            ' Inserting or reordering a column here shifts every later index.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns

            Dim colvarPk_AnoEconomico As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarPk_AnoEconomico.ColumnName = "PK_AnoEconomico"
            colvarPk_AnoEconomico.DataType = DbType.Int32
            colvarPk_AnoEconomico.MaxLength = 0
            ' The key is generated by the database on insert, which is why Insert takes no key
            ' argument and only Update sets Pk_AnoEconomico.
            colvarPk_AnoEconomico.AutoIncrement = True
            colvarPk_AnoEconomico.IsNullable = False
            colvarPk_AnoEconomico.IsPrimaryKey = True
            colvarPk_AnoEconomico.IsForeignKey = False
            colvarPk_AnoEconomico.IsReadOnly = False

            schema.Columns.Add(colvarPk_AnoEconomico)

            Dim colvarFk_Escola As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarFk_Escola.ColumnName = "FK_Escola"
            colvarFk_Escola.DataType = DbType.Int32
            colvarFk_Escola.MaxLength = 0
            colvarFk_Escola.AutoIncrement = False
            ' Every column except the key accepts null. The numeric, Boolean and date columns get
            ' a HasValue companion below, while the two string columns simply return Nothing.
            colvarFk_Escola.IsNullable = True
            colvarFk_Escola.IsPrimaryKey = False
            colvarFk_Escola.IsForeignKey = False
            colvarFk_Escola.IsReadOnly = False

            schema.Columns.Add(colvarFk_Escola)

            Dim colvarAnoEconomico As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            ' This column shares its name with the class. In code it is the AnoEconomicoX
            ' property, and Columns.AnoEconomicoX holds this database name.
            colvarAnoEconomico.ColumnName = "AnoEconomico"
            colvarAnoEconomico.DataType = DbType.Int32
            colvarAnoEconomico.MaxLength = 0
            colvarAnoEconomico.AutoIncrement = False
            colvarAnoEconomico.IsNullable = True
            colvarAnoEconomico.IsPrimaryKey = False
            colvarAnoEconomico.IsForeignKey = False
            colvarAnoEconomico.IsReadOnly = False

            schema.Columns.Add(colvarAnoEconomico)

            Dim colvarActivo As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarActivo.ColumnName = "Activo"
            colvarActivo.DataType = DbType.Boolean
            colvarActivo.MaxLength = 0
            colvarActivo.AutoIncrement = False
            colvarActivo.IsNullable = True
            colvarActivo.IsPrimaryKey = False
            colvarActivo.IsForeignKey = False
            colvarActivo.IsReadOnly = False

            schema.Columns.Add(colvarActivo)

            Dim colvarSaldoInicialDeposito As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarSaldoInicialDeposito.ColumnName = "SaldoInicialDeposito"
            colvarSaldoInicialDeposito.DataType = DbType.Double
            colvarSaldoInicialDeposito.MaxLength = 0
            colvarSaldoInicialDeposito.AutoIncrement = False
            colvarSaldoInicialDeposito.IsNullable = True
            colvarSaldoInicialDeposito.IsPrimaryKey = False
            colvarSaldoInicialDeposito.IsForeignKey = False
            colvarSaldoInicialDeposito.IsReadOnly = False

            schema.Columns.Add(colvarSaldoInicialDeposito)

            Dim colvarSaldoInicialNumerario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarSaldoInicialNumerario.ColumnName = "SaldoInicialNumerario"
            colvarSaldoInicialNumerario.DataType = DbType.Double
            colvarSaldoInicialNumerario.MaxLength = 0
            colvarSaldoInicialNumerario.AutoIncrement = False
            colvarSaldoInicialNumerario.IsNullable = True
            colvarSaldoInicialNumerario.IsPrimaryKey = False
            colvarSaldoInicialNumerario.IsForeignKey = False
            colvarSaldoInicialNumerario.IsReadOnly = False

            schema.Columns.Add(colvarSaldoInicialNumerario)

            Dim colvarSaldoInicialTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarSaldoInicialTotal.ColumnName = "SaldoInicialTotal"
            colvarSaldoInicialTotal.DataType = DbType.Double
            colvarSaldoInicialTotal.MaxLength = 0
            colvarSaldoInicialTotal.AutoIncrement = False
            colvarSaldoInicialTotal.IsNullable = True
            colvarSaldoInicialTotal.IsPrimaryKey = False
            colvarSaldoInicialTotal.IsForeignKey = False
            colvarSaldoInicialTotal.IsReadOnly = False

            schema.Columns.Add(colvarSaldoInicialTotal)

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
            ' Non-Unicode text of at most 50 characters, the same limit as ModifiedBy.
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

            Dim colvarSaldoInicialDebito As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarSaldoInicialDebito.ColumnName = "SaldoInicialDebito"
            colvarSaldoInicialDebito.DataType = DbType.Double
            colvarSaldoInicialDebito.MaxLength = 0
            colvarSaldoInicialDebito.AutoIncrement = False
            colvarSaldoInicialDebito.IsNullable = True
            colvarSaldoInicialDebito.IsPrimaryKey = False
            colvarSaldoInicialDebito.IsForeignKey = False
            colvarSaldoInicialDebito.IsReadOnly = False

            schema.Columns.Add(colvarSaldoInicialDebito)

            Dim colvarSaldoInicialCredito As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
            colvarSaldoInicialCredito.ColumnName = "SaldoInicialCredito"
            colvarSaldoInicialCredito.DataType = DbType.Double
            colvarSaldoInicialCredito.MaxLength = 0
            colvarSaldoInicialCredito.AutoIncrement = False
            colvarSaldoInicialCredito.IsNullable = True
            colvarSaldoInicialCredito.IsPrimaryKey = False
            colvarSaldoInicialCredito.IsForeignKey = False
            colvarSaldoInicialCredito.IsReadOnly = False

            schema.Columns.Add(colvarSaldoInicialCredito)

            ' BaseSchema is assigned before registration, so from here on Schema returns this
            ' table without rebuilding it.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderGallerex").AddSchema("D_AnoEconomico", schema)
        End If
    End Sub
#End Region

#Region "Query Accessor"
    ''' <summary>
    ''' Starts a SubSonic Query over this table. Reading Schema builds the schema if needed, so no
    ''' instance has to exist first.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function
#End Region

#Region "Props"

    <XmlAttribute("Pk_AnoEconomico")> _
    Public Property Pk_AnoEconomico() As Integer
        Get
            ' Read as a plain Integer with no null handling, since the key is the only column
            ' declared not nullable.
            Return GetColumnValue(Of Integer)(Columns.Pk_AnoEconomico)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_AnoEconomico, value)
        End Set
    End Property

    <XmlAttribute("Fk_Escola")> _
    Public Property Fk_Escola() As Integer
        Get
            ' Nullable columns are read as Nullable(Of Integer), and a null becomes 0. A 0 here
            ' can therefore mean either null or a stored zero; Fk_EscolaHasValue tells them apart.
            Dim prop As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            ' Assigning through this property always stores a value; the only way to write null is
            ' Fk_EscolaHasValue = False.
            SetColumnValue(Columns.Fk_Escola, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Fk_EscolaHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Setting False writes null. Setting True writes 0 only when the column is currently
            ' null, so an existing value such as 7 stays 7.
            Dim prop As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.Fk_Escola)
            If Not value Then
                SetColumnValue(Columns.Fk_Escola, Nothing)
            Else
                If value And Not prop.HasValue Then
                    SetColumnValue(Columns.Fk_Escola, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("AnoEconomicoX")> _
    Public Property AnoEconomicoX() As Integer
        Get
            ' Reads the AnoEconomico column. For example, a row with AnoEconomico = 2021 gives
            ' 2021 here, and a null gives 0.
            Dim prop As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoEconomicoX)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoEconomicoX, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoEconomicoXHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoEconomicoX) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As System.Nullable(Of Integer) = GetColumnValue(Of System.Nullable(Of Integer))(Columns.AnoEconomicoX)
            If Not value Then
                SetColumnValue(Columns.AnoEconomicoX, Nothing)
            Else
                If value And Not prop.HasValue Then
                    SetColumnValue(Columns.AnoEconomicoX, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("Activo")> _
    Public Property Activo() As Boolean
        Get
            ' A null Activo reads as False, the same as a stored False; ActivoHasValue
            ' distinguishes the two.
            Dim prop As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Activo)
            If Not prop.HasValue Then
                Return False
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.Activo, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ActivoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Activo) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As System.Nullable(Of Boolean) = GetColumnValue(Of System.Nullable(Of Boolean))(Columns.Activo)
            If Not value Then
                SetColumnValue(Columns.Activo, Nothing)
            Else
                If value And Not prop.HasValue Then
                    ' Turning the flag on for a null Activo stores False, the Boolean counterpart
                    ' of the 0 used by the numeric columns.
                    SetColumnValue(Columns.Activo, False)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("SaldoInicialDeposito")> _
    Public Property SaldoInicialDeposito() As Double
        Get
            ' A null balance reads as 0.0, so a missing deposit balance and a zero one look alike
            ' unless SaldoInicialDepositoHasValue is checked.
            Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoInicialDeposito)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.SaldoInicialDeposito, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property SaldoInicialDepositoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoInicialDeposito) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' Same rule as the other HasValue setters: True stores 0 only over a null, and False
            ' clears the balance to null.
            Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoInicialDeposito)
            If Not value Then
                SetColumnValue(Columns.SaldoInicialDeposito, Nothing)
            Else
                If value And Not prop.HasValue Then
                    SetColumnValue(Columns.SaldoInicialDeposito, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("SaldoInicialNumerario")> _
    Public Property SaldoInicialNumerario() As Double
        Get
            Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoInicialNumerario)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.SaldoInicialNumerario, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property SaldoInicialNumerarioHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoInicialNumerario) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoInicialNumerario)
            If Not value Then
                SetColumnValue(Columns.SaldoInicialNumerario, Nothing)
            Else
                If value And Not prop.HasValue Then
                    SetColumnValue(Columns.SaldoInicialNumerario, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("SaldoInicialTotal")> _
    Public Property SaldoInicialTotal() As Double
        Get
            ' The total is read from its own column; nothing here derives it from the deposit,
            ' cash, debit or credit balances.
            Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoInicialTotal)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.SaldoInicialTotal, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property SaldoInicialTotalHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoInicialTotal) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoInicialTotal)
            If Not value Then
                SetColumnValue(Columns.SaldoInicialTotal, Nothing)
            Else
                If value And Not prop.HasValue Then
                    SetColumnValue(Columns.SaldoInicialTotal, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim result As DateTime
            Dim prop As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Not prop.HasValue Then
                ' A null CreatedOn reads as the fixed DateTime built here rather than
                ' DateTime.MinValue. A date check must therefore treat that date as a possible
                ' null, or use CreatedOnHasValue.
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

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            Else
                If value And Not prop.HasValue Then
                    ' Turning the flag on for a null date stores that same fixed date. Afterwards
                    ' the getter returns the same value as before, but HasValue is True.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' Strings need no null mapping: a null column comes back as Nothing, and there is no
            ' HasValue companion.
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
            Dim prop As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not prop.HasValue Then
                ' Same fallback as CreatedOn, so a missing modification date and an unset creation
                ' date read as the same value.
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

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As System.Nullable(Of DateTime) = GetColumnValue(Of System.Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            Else
                If value And Not prop.HasValue Then
                    SetColumnValue(Columns.ModifiedOn, New DateTime(1900, 1, 1))
                End If
            End If
        End Set
    End Property

    <XmlAttribute("ModifiedBy")> _
    Public Property ModifiedBy() As String
        Get
            ' Returns Nothing for a null column, like CreatedBy.
            Return GetColumnValue(Of String)(Columns.ModifiedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.ModifiedBy, value)
        End Set
    End Property

    <XmlAttribute("SaldoInicialDebito")> _
    Public Property SaldoInicialDebito() As Double
        Get
            ' Null reads as 0, like the other balances; SaldoInicialDebitoHasValue tells the two
            ' cases apart.
            Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoInicialDebito)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.SaldoInicialDebito, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property SaldoInicialDebitoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoInicialDebito) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoInicialDebito)
            If Not value Then
                SetColumnValue(Columns.SaldoInicialDebito, Nothing)
            Else
                If value And Not prop.HasValue Then
                    SetColumnValue(Columns.SaldoInicialDebito, 0)
                End If
            End If
        End Set
    End Property

    <XmlAttribute("SaldoInicialCredito")> _
    Public Property SaldoInicialCredito() As Double
        Get
            ' Null reads as 0. This is the last of the thirteen columns, at schema index 12.
            Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoInicialCredito)
            If Not prop.HasValue Then
                Return 0
            Else
                Return prop.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.SaldoInicialCredito, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property SaldoInicialCreditoHasValue() As Boolean
        Get
            If GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoInicialCredito) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            Dim prop As System.Nullable(Of Double) = GetColumnValue(Of System.Nullable(Of Double))(Columns.SaldoInicialCredito)
            If Not value Then
                SetColumnValue(Columns.SaldoInicialCredito, Nothing)
            Else
                If value And Not prop.HasValue Then
                    SetColumnValue(Columns.SaldoInicialCredito, 0)
                End If
            End If
        End Set
    End Property
#End Region

#Region "Inserted and Updated records"

    ''' <summary>
    ''' Creates the record with the parameterless constructor, so it is marked new and Save inserts
    ''' a row, with PK_AnoEconomico left for the database to assign. Every nullable non-string
    ''' column receives a concrete value from the arguments, so none of those is stored as null.
    ''' </summary>
    Public Overloads Shared Sub Insert(ByVal varFk_Escola As Int32, ByVal varAnoEconomicoX As Int32, ByVal varActivo As Boolean, ByVal varSaldoInicialDeposito As Double, ByVal varSaldoInicialNumerario As Double, ByVal varSaldoInicialTotal As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varSaldoInicialDebito As Double, ByVal varSaldoInicialCredito As Double)
        Dim item As New AnoEconomico()

        item.Fk_Escola = varFk_Escola

        item.AnoEconomicoX = varAnoEconomicoX

        item.Activo = varActivo

        item.SaldoInicialDeposito = varSaldoInicialDeposito

        item.SaldoInicialNumerario = varSaldoInicialNumerario

        item.SaldoInicialTotal = varSaldoInicialTotal

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.SaldoInicialDebito = varSaldoInicialDebito

        item.SaldoInicialCredito = varSaldoInicialCredito


        ' Inside an ASP.NET request, the name comes from the request's user. Outside one, it comes
        ' from the current thread's principal. Either name is passed to Save.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Writes every column of the row with the given key without loading it first. Each column that
    ''' isn't meant to change must still be passed its current value, and passing 0 for Fk_Escola
    ''' stores 0, not null.
    ''' </summary>
    Public Overloads Shared Sub Update(ByVal varPk_AnoEconomico As Int32, ByVal varFk_Escola As Int32, ByVal varAnoEconomicoX As Int32, ByVal varActivo As Boolean, ByVal varSaldoInicialDeposito As Double, ByVal varSaldoInicialNumerario As Double, ByVal varSaldoInicialTotal As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varSaldoInicialDebito As Double, ByVal varSaldoInicialCredito As Double)
        Dim item As New AnoEconomico()

        item.Pk_AnoEconomico = varPk_AnoEconomico

        item.Fk_Escola = varFk_Escola

        item.AnoEconomicoX = varAnoEconomicoX

        item.Activo = varActivo

        item.SaldoInicialDeposito = varSaldoInicialDeposito

        item.SaldoInicialNumerario = varSaldoInicialNumerario

        item.SaldoInicialTotal = varSaldoInicialTotal

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.SaldoInicialDebito = varSaldoInicialDebito

        item.SaldoInicialCredito = varSaldoInicialCredito

        ' Marks the record as existing, so Save updates the row keyed by Pk_AnoEconomico instead
        ' of inserting one. Without this, the constructor's MarkNew would make Save insert.
        item.IsNew = False

        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Typed Columns"

    Public Shared ReadOnly Property Pk_AnoEconomicoColumn() As TableSchema.TableColumn
        Get
            ' Each typed column is fetched by its position in the schema, which must match the
            ' order of the Add calls in GetTableSchema. The key is 0 because it was added first.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_EscolaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property AnoEconomicoXColumn() As TableSchema.TableColumn
        Get
            ' Index 2 is the AnoEconomico column, the third one added.
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property ActivoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property SaldoInicialDepositoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property SaldoInicialNumerarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property SaldoInicialTotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            ' Index 7 follows the five value columns and the key, in the order they were added.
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
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property SaldoInicialDebitoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property SaldoInicialCreditoColumn() As TableSchema.TableColumn
        Get
            ' Index 12, the last of the thirteen columns added.
            Return Schema.Columns(12)
        End Get
    End Property
#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names used as keys by GetColumnValue and SetColumnValue. The field
    ''' names follow the properties, so AnoEconomicoX maps to "AnoEconomico" and Pk_AnoEconomico to
    ''' "PK_AnoEconomico".
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic structure must declare at least one instance field or event, and Shared
        ''' fields don't count, so this field is what lets the structure compile.
        ''' </summary>
        Dim x As Integer

        Public Shared Pk_AnoEconomico As String = "PK_AnoEconomico"
        Public Shared Fk_Escola As String = "FK_Escola"
        ''' <summary>
        ''' The only field whose value differs from its name beyond letter case. LoadByParam and
        ''' query wheres need the value "AnoEconomico", not the field name.
        ''' </summary>
        Public Shared AnoEconomicoX As String = "AnoEconomico"
        Public Shared Activo As String = "Activo"
        Public Shared SaldoInicialDeposito As String = "SaldoInicialDeposito"
        Public Shared SaldoInicialNumerario As String = "SaldoInicialNumerario"
        Public Shared SaldoInicialTotal As String = "SaldoInicialTotal"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared SaldoInicialDebito As String = "SaldoInicialDebito"
        Public Shared SaldoInicialCredito As String = "SaldoInicialCredito"

    End Structure
#End Region

End Class
End Namespace
