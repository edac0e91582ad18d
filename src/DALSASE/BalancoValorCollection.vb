' Maps rows of the E_BalancoValor table, reached through the SubSonicProviderGallerex provider,
' onto a SubSonic ActiveRecord type and a matching list type. BalancoValor builds its table schema
' once, on first construction or first Schema access, keeps it on the type and registers it with
' the provider. Constructors, typed properties, the shared Insert and Update helpers and the
' positional column accessors all depend on that schema. Nullable numeric and date columns each
' pair with a HasValue flag, because their getters turn null into 0 or 1 January 1900.
' BalancoValorCollection holds loaded records and can narrow itself in memory by its stored Where
' clauses through Filter.
Imports System
Imports System.Data
Imports System.Xml.Serialization
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALSASE
    ''' <summary>
    ''' Collection class.
    ''' </summary>
    <Serializable()> _
    Public Class BalancoValorCollection
        Inherits ActiveList(Of BalancoValor, BalancoValorCollection)
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Narrows the list in place and returns the same instance, so calls can be chained. Each
        ''' stored clause is tested against each record in turn. Only Equals clauses can remove a
        ''' record; a clause with any other comparison leaves the record in the list. A record is
        ''' dropped as soon as one Equals clause fails, so the clauses combine as AND. With no
        ''' clauses stored, nothing is removed.
        ''' </summary>
        Public Function Filter() As BalancoValorCollection
            ' Walks from the last index down to zero, so removing the current item shifts only
            ' items already visited. A forward loop would skip the item after each removal.
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim BalancoValor As BalancoValor = Me(i)
                ' Simulate Where clause
                For Each wh As Where In wheres
                    Dim remove As Boolean = False
                    Dim val As Object = Nothing
                    ' The clause column name is looked up through reflection as a property name,
                    ' and the lookup ignores case. It has to match a property of BalancoValor
                    ' apart from case; it is not looked up as a database column name.
                    Dim prop As System.Reflection.PropertyInfo = BalancoValor.[GetType]().GetProperty(wh.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    ' GetProperty returns Nothing when no property matches the clause column name,
                    ' and reading CanRead then throws NullReferenceException, so one clause on an
                    ' unknown name aborts the whole call. A property that cannot be read leaves
                    ' remove False, and the record stays.
                    If prop.CanRead Then
                        val = prop.GetValue(BalancoValor, Nothing)

                        Select Case wh.Comparison
                            Case Comparison.Equals
                                ' Object.Equals compares the boxed values by type as well as
                                ' value. Example: Total is 12.5 and the clause value is 10.0, so
                                ' Equals is False and the record is removed. Because the getters
                                ' return 0 for null numeric columns, a clause Total = 0.0 keeps
                                ' records whose Total is null. A clause value of Integer 0 never
                                ' equals the Double Total, so that clause removes every record.
                                If Not Object.Equals(val, wh.ParameterValue) Then
                                    remove = True
                                End If
                        End Select
                    End If

                    ' Exit For stops testing further clauses once the record is gone; without it a
                    ' later failing clause would call Remove again for the same object.
                    If remove Then
                        Me.Remove(BalancoValor)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function

    End Class
    ''' <summary>
    ''' This is an ActiveRecord class which wraps the E_BalancoValor table.
    ''' </summary>
    <Serializable()> _
    Public Class BalancoValor
        Inherits ActiveRecord(Of BalancoValor)
#Region "Default Settings"
        ''' <summary>
        ''' Builds a new, unsaved record. The schema must exist before defaults are applied, so
        ''' SetSQLProps runs first. MarkNew makes a later Save insert a row rather than update one.
        ''' </summary>
        Public Sub New()
            SetSQLProps()
            InitSetDefaults()
            MarkNew()
        End Sub

        ''' <summary>
        ''' Unlike the parameterless constructor, this skips SetDefaults. With True it calls
        ''' ForceDefaults; with False the column values stay unset until assigned. Either way the
        ''' record is marked new.
        ''' </summary>
        Public Sub New(useDatabaseDefaults As Boolean)
            SetSQLProps()
            If useDatabaseDefaults Then
                ForceDefaults()
            End If
            MarkNew()
        End Sub

        ''' <summary>
        ''' Used by the loading constructors as well, so defaults are set first and the values read
        ''' from the database then replace them.
        ''' </summary>
        Private Sub InitSetDefaults()
            SetDefaults()
        End Sub

        ''' <summary>
        ''' Applies defaults, then loads the row whose primary key equals keyID; the loaded values
        ''' replace the defaults. This constructor does not call MarkNew.
        ''' </summary>
        Public Sub New(keyID As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByKey(keyID)
        End Sub

        ''' <summary>
        ''' Same order as the key constructor, but the row is found by a column name and value.
        ''' columnName is a table column name, such as the strings in the Columns structure, not a
        ''' property name.
        ''' </summary>
        Public Sub New(columnName As String, columnValue As Object)
            SetSQLProps()
            InitSetDefaults()
            LoadByParam(columnName, columnValue)
        End Sub

        ''' <summary>
        ''' Every constructor calls this first, and Schema calls it while BaseSchema is still
        ''' Nothing.
        ''' </summary>
        Protected Shared Sub SetSQLProps()
            GetTableSchema()
        End Sub
#End Region
#Region "Schema and Query Accessor"
        ''' <summary>
        ''' Builds the schema on first access, so shared members such as CreateQuery and the
        ''' positional column accessors work before any record has been constructed.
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
        ''' Describes the fifteen columns of E_BalancoValor once per type, guarded by
        ''' IsSchemaInitialized. The order of the Columns.Add calls fixes each column's index, and
        ''' the positional accessors at the end of the class rely on it: PK_BalancoValor is index 0
        ''' and PrecoUnitario is index 14. Adding or moving a column here means renumbering those
        ''' accessors.
        ''' </summary>
        Private Shared Sub GetTableSchema()
            If Not IsSchemaInitialized Then
                'Schema declaration
                Dim schema As TableSchema.Table = New TableSchema.Table("E_BalancoValor", TableType.Table, DataService.GetInstance("SubSonicProviderGallerex"))
                schema.Columns = New TableSchema.TableColumnCollection()
                schema.SchemaName = "dbo"
                'columns

                Dim colvarPk_BalancoValor As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPk_BalancoValor.ColumnName = "PK_BalancoValor"
                colvarPk_BalancoValor.DataType = DbType.Int32
                colvarPk_BalancoValor.MaxLength = 0
                ' The key is an auto-increment integer and the only non-nullable column, so Insert
                ' never assigns it and leaves its value to the database.
                colvarPk_BalancoValor.AutoIncrement = True
                colvarPk_BalancoValor.IsNullable = False
                colvarPk_BalancoValor.IsPrimaryKey = True
                colvarPk_BalancoValor.IsForeignKey = False
                colvarPk_BalancoValor.IsReadOnly = False
                schema.Columns.Add(colvarPk_BalancoValor)

                Dim colvarFk_Balanco As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarFk_Balanco.ColumnName = "FK_Balanco"
                colvarFk_Balanco.DataType = DbType.Int32
                colvarFk_Balanco.MaxLength = 0
                colvarFk_Balanco.AutoIncrement = False
                colvarFk_Balanco.IsNullable = True
                colvarFk_Balanco.IsPrimaryKey = False
                ' FK_Balanco is declared with IsForeignKey False, so the schema records no link
                ' from this column to another table.
                colvarFk_Balanco.IsForeignKey = False
                colvarFk_Balanco.IsReadOnly = False
                schema.Columns.Add(colvarFk_Balanco)

                Dim colvarTipoLinha As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTipoLinha.ColumnName = "TipoLinha"
                colvarTipoLinha.DataType = DbType.Int32
                colvarTipoLinha.MaxLength = 0
                colvarTipoLinha.AutoIncrement = False
                colvarTipoLinha.IsNullable = True
                colvarTipoLinha.IsPrimaryKey = False
                colvarTipoLinha.IsForeignKey = False
                colvarTipoLinha.IsReadOnly = False
                schema.Columns.Add(colvarTipoLinha)

                Dim colvarDescricaoLinha As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarDescricaoLinha.ColumnName = "DescricaoLinha"
                colvarDescricaoLinha.DataType = DbType.AnsiString
                ' AnsiString with MaxLength 255 describes a non-Unicode text column of up to 255
                ' characters.
                colvarDescricaoLinha.MaxLength = 255
                colvarDescricaoLinha.AutoIncrement = False
                colvarDescricaoLinha.IsNullable = True
                colvarDescricaoLinha.IsPrimaryKey = False
                colvarDescricaoLinha.IsForeignKey = False
                colvarDescricaoLinha.IsReadOnly = False
                schema.Columns.Add(colvarDescricaoLinha)

                Dim colvarTrimestreAnterior As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTrimestreAnterior.ColumnName = "TrimestreAnterior"
                ' The value columns from here on use DbType.Double, and their properties report a
                ' null as 0.
                colvarTrimestreAnterior.DataType = DbType.Double
                colvarTrimestreAnterior.MaxLength = 0
                colvarTrimestreAnterior.AutoIncrement = False
                colvarTrimestreAnterior.IsNullable = True
                colvarTrimestreAnterior.IsPrimaryKey = False
                colvarTrimestreAnterior.IsForeignKey = False
                colvarTrimestreAnterior.IsReadOnly = False
                schema.Columns.Add(colvarTrimestreAnterior)

                Dim colvarTrimestreActual As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTrimestreActual.ColumnName = "TrimestreActual"
                colvarTrimestreActual.DataType = DbType.Double
                colvarTrimestreActual.MaxLength = 0
                colvarTrimestreActual.AutoIncrement = False
                colvarTrimestreActual.IsNullable = True
                colvarTrimestreActual.IsPrimaryKey = False
                colvarTrimestreActual.IsForeignKey = False
                colvarTrimestreActual.IsReadOnly = False
                schema.Columns.Add(colvarTrimestreActual)

                Dim colvarTotal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarTotal.ColumnName = "Total"
                colvarTotal.DataType = DbType.Double
                colvarTotal.MaxLength = 0
                colvarTotal.AutoIncrement = False
                colvarTotal.IsNullable = True
                colvarTotal.IsPrimaryKey = False
                colvarTotal.IsForeignKey = False
                colvarTotal.IsReadOnly = False
                schema.Columns.Add(colvarTotal)

                Dim colvarSaidasVendas As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarSaidasVendas.ColumnName = "SaidasVendas"
                colvarSaidasVendas.DataType = DbType.Double
                colvarSaidasVendas.MaxLength = 0
                colvarSaidasVendas.AutoIncrement = False
                colvarSaidasVendas.IsNullable = True
                colvarSaidasVendas.IsPrimaryKey = False
                colvarSaidasVendas.IsForeignKey = False
                colvarSaidasVendas.IsReadOnly = False
                schema.Columns.Add(colvarSaidasVendas)

                Dim colvarPerdasDanos As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPerdasDanos.ColumnName = "PerdasDanos"
                colvarPerdasDanos.DataType = DbType.Double
                colvarPerdasDanos.MaxLength = 0
                colvarPerdasDanos.AutoIncrement = False
                colvarPerdasDanos.IsNullable = True
                colvarPerdasDanos.IsPrimaryKey = False
                colvarPerdasDanos.IsForeignKey = False
                colvarPerdasDanos.IsReadOnly = False
                schema.Columns.Add(colvarPerdasDanos)

                Dim colvarExistenciaFinal As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarExistenciaFinal.ColumnName = "ExistenciaFinal"
                colvarExistenciaFinal.DataType = DbType.Double
                colvarExistenciaFinal.MaxLength = 0
                colvarExistenciaFinal.AutoIncrement = False
                colvarExistenciaFinal.IsNullable = True
                colvarExistenciaFinal.IsPrimaryKey = False
                colvarExistenciaFinal.IsForeignKey = False
                colvarExistenciaFinal.IsReadOnly = False
                schema.Columns.Add(colvarExistenciaFinal)

                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarCreatedOn.ColumnName = "CreatedOn"
                ' A DateTime column. Its property reports a null as 1 January 1900.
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
                ' CreatedBy and ModifiedBy are limited to 50 characters.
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

                Dim colvarPrecoUnitario As TableSchema.TableColumn = New TableSchema.TableColumn(schema)
                colvarPrecoUnitario.ColumnName = "PrecoUnitario"
                colvarPrecoUnitario.DataType = DbType.Double
                colvarPrecoUnitario.MaxLength = 0
                colvarPrecoUnitario.AutoIncrement = False
                colvarPrecoUnitario.IsNullable = True
                colvarPrecoUnitario.IsPrimaryKey = False
                colvarPrecoUnitario.IsForeignKey = False
                colvarPrecoUnitario.IsReadOnly = False
                schema.Columns.Add(colvarPrecoUnitario)

                ' The schema is kept on the type and also registered with the SubSonicProviderGallerex
                ' provider under E_BalancoValor. Queries that name the table rather than the type
                ' can then find it.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderGallerex").AddSchema("E_BalancoValor", schema)
            End If
        End Sub
        ''' <summary>
        ''' Returns a query bound to this table's schema; going through Schema builds the schema
        ''' first if needed.
        ''' </summary>
        Public Shared Function CreateQuery() As Query
            Return New Query(Schema)
        End Function
#End Region

#Region "Props"

        ''' <summary>
        ''' Reads the key as a plain Integer rather than a nullable one, unlike the other integer
        ''' column.
        ''' </summary>
        <XmlAttribute("Pk_BalancoValor")> _
        Public Property Pk_BalancoValor As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Pk_BalancoValor)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Pk_BalancoValor, value)
            End Set
        End Property

        <XmlAttribute("Fk_Balanco")> _
        Public Property Fk_Balanco As Integer
            Get
                Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Balanco)
                ' A null FK_Balanco reads as 0, which cannot be told apart from a stored 0;
                ' Fk_BalancoHasValue makes the difference visible.
                Return If(ret IsNot Nothing, ret.Value, 0)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_Balanco, value)
            End Set
        End Property
        ''' <summary>
        ''' Reports whether FK_Balanco holds a value and lets callers clear it. Setting False stores
        ''' null. Setting True stores 0 only while the column is null and otherwise leaves the value
        ''' alone. Example: with FK_Balanco null, True makes it 0; with FK_Balanco 42, True keeps
        ''' 42.
        ''' </summary>
        <XmlIgnore()> _
        Public Property Fk_BalancoHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Balanco) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim onCreateDefault As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Balanco)
                If value = False Then
                    SetColumnValue(Columns.Fk_Balanco, Nothing)
                ElseIf value And onCreateDefault Is Nothing Then
                    SetColumnValue(Columns.Fk_Balanco, 0)
                End If
            End Set
        End Property

        <XmlAttribute("TipoLinha")> _
        Public Property TipoLinha As Integer
            Get
                Dim ret As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoLinha)
                Return If(ret IsNot Nothing, ret.Value, 0)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.TipoLinha, value)
            End Set
        End Property
        ''' <summary>
        ''' XmlIgnore keeps this flag out of XML, so a serialized record carries no marker that
        ''' TipoLinha was null; only the 0 from the getter is written.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TipoLinhaHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Integer))(Columns.TipoLinha) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim onCreateDefault As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.TipoLinha)
                If value = False Then
                    SetColumnValue(Columns.TipoLinha, Nothing)
                ElseIf value And onCreateDefault Is Nothing Then
                    SetColumnValue(Columns.TipoLinha, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The text columns have no HasValue companion; the getter returns the stored value with no
        ''' substitute.
        ''' </summary>
        <XmlAttribute("DescricaoLinha")> _
        Public Property DescricaoLinha As String
            Get
                Return GetColumnValue(Of String)(Columns.DescricaoLinha)
            End Get
            Set(value As String)
                SetColumnValue(Columns.DescricaoLinha, value)
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer writes what the getter returns and the HasValue flag is ignored, so a null
        ''' TrimestreAnterior is written as 0.
        ''' </summary>
        <XmlAttribute("TrimestreAnterior")> _
        Public Property TrimestreAnterior As Double
            Get
                Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TrimestreAnterior)
                Return If(ret IsNot Nothing, ret.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.TrimestreAnterior, value)
            End Set
        End Property
        ''' <summary>
        ''' Setting True on a null column stores 0, the same number the getter already reports. The
        ''' visible value does not change, but the column is no longer null.
        ''' </summary>
        <XmlIgnore()> _
        Public Property TrimestreAnteriorHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.TrimestreAnterior) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim onCreateDefault As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TrimestreAnterior)
                If value = False Then
                    SetColumnValue(Columns.TrimestreAnterior, Nothing)
                ElseIf value And onCreateDefault Is Nothing Then
                    SetColumnValue(Columns.TrimestreAnterior, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Stored as given; no code in this class derives one value column from another.
        ''' </summary>
        <XmlAttribute("TrimestreActual")> _
        Public Property TrimestreActual As Double
            Get
                Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TrimestreActual)
                Return If(ret IsNot Nothing, ret.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.TrimestreActual, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TrimestreActualHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.TrimestreActual) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim onCreateDefault As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.TrimestreActual)
                If value = False Then
                    SetColumnValue(Columns.TrimestreActual, Nothing)
                ElseIf value And onCreateDefault Is Nothing Then
                    SetColumnValue(Columns.TrimestreActual, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Total is written straight through by its setter and is not computed from the quarter
        ''' columns here.
        ''' </summary>
        <XmlAttribute("Total")> _
        Public Property Total As Double
            Get
                Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Total)
                Return If(ret IsNot Nothing, ret.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.Total, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property TotalHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.Total) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                ' Example: Total is null, so TotalHasValue = True stores 0. Total is 7.5, so True
                ' changes nothing, and False stores null.
                Dim onCreateDefault As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Total)
                If value = False Then
                    SetColumnValue(Columns.Total, Nothing)
                ElseIf value And onCreateDefault Is Nothing Then
                    SetColumnValue(Columns.Total, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same nullable Double pattern as the other value columns, with null read as 0.
        ''' </summary>
        <XmlAttribute("SaidasVendas")> _
        Public Property SaidasVendas As Double
            Get
                Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.SaidasVendas)
                Return If(ret IsNot Nothing, ret.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.SaidasVendas, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property SaidasVendasHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.SaidasVendas) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim onCreateDefault As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.SaidasVendas)
                If value = False Then
                    SetColumnValue(Columns.SaidasVendas, Nothing)
                ElseIf value And onCreateDefault Is Nothing Then
                    SetColumnValue(Columns.SaidasVendas, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' A null PerdasDanos reads as 0; PerdasDanosHasValue tells a real 0 from a missing value.
        ''' </summary>
        <XmlAttribute("PerdasDanos")> _
        Public Property PerdasDanos As Double
            Get
                Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.PerdasDanos)
                Return If(ret IsNot Nothing, ret.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.PerdasDanos, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property PerdasDanosHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.PerdasDanos) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim onCreateDefault As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.PerdasDanos)
                If value = False Then
                    SetColumnValue(Columns.PerdasDanos, Nothing)
                ElseIf value And onCreateDefault Is Nothing Then
                    SetColumnValue(Columns.PerdasDanos, 0)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Null reads as 0, as for the other Double columns.
        ''' </summary>
        <XmlAttribute("ExistenciaFinal")> _
        Public Property ExistenciaFinal As Double
            Get
                Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ExistenciaFinal)
                Return If(ret IsNot Nothing, ret.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.ExistenciaFinal, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ExistenciaFinalHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.ExistenciaFinal) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim onCreateDefault As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ExistenciaFinal)
                If value = False Then
                    SetColumnValue(Columns.ExistenciaFinal, Nothing)
                ElseIf value And onCreateDefault Is Nothing Then
                    SetColumnValue(Columns.ExistenciaFinal, 0)
                End If
            End Set
        End Property

        <XmlAttribute("CreatedOn")> _
        Public Property CreatedOn As DateTime
            Get
                Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                ' A null CreatedOn reads as 1 January 1900; check CreatedOnHasValue before
                ' treating that date as real.
                Return If(ret IsNot Nothing, ret.Value, New DateTime(1900, 1, 1))
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.CreatedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property CreatedOnHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim onCreateDefault As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
                If value = False Then
                    SetColumnValue(Columns.CreatedOn, Nothing)
                ElseIf value And onCreateDefault Is Nothing Then
                    ' Setting True on a null CreatedOn stores 1 January 1900, the same date the
                    ' getter reports for null, so the visible value does not change.
                    SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
                End If
            End Set
        End Property

        <XmlAttribute("CreatedBy")> _
        Public Property CreatedBy As String
            Get
                Return GetColumnValue(Of String)(Columns.CreatedBy)
            End Get
            Set(value As String)
                SetColumnValue(Columns.CreatedBy, value)
            End Set
        End Property

        <XmlAttribute("ModifiedOn")> _
        Public Property ModifiedOn As DateTime
            Get
                Dim ret As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                ' A null ModifiedOn also reads as 1 January 1900.
                Return If(ret IsNot Nothing, ret.Value, New DateTime(1900, 1, 1))
            End Get
            Set(value As DateTime)
                SetColumnValue(Columns.ModifiedOn, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property ModifiedOnHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim onCreateDefault As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
                If value = False Then
                    SetColumnValue(Columns.ModifiedOn, Nothing)
                ElseIf value And onCreateDefault Is Nothing Then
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

        ''' <summary>
        ''' PrecoUnitario is the last column added to the schema, so PrecoUnitarioColumn reads index
        ''' 14.
        ''' </summary>
        <XmlAttribute("PrecoUnitario")> _
        Public Property PrecoUnitario As Double
            Get
                Dim ret As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.PrecoUnitario)
                Return If(ret IsNot Nothing, ret.Value, 0)
            End Get
            Set(value As Double)
                SetColumnValue(Columns.PrecoUnitario, value)
            End Set
        End Property
        <XmlIgnore()> _
        Public Property PrecoUnitarioHasValue As Boolean
            Get
                If GetColumnValue(Of Nullable(Of Double))(Columns.PrecoUnitario) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(value As Boolean)
                Dim onCreateDefault As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.PrecoUnitario)
                If value = False Then
                    SetColumnValue(Columns.PrecoUnitario, Nothing)
                ElseIf value And onCreateDefault Is Nothing Then
                    SetColumnValue(Columns.PrecoUnitario, 0)
                End If
            End Set
        End Property

#End Region

#Region "Columns Struct"
        ''' <summary>
        ''' Holds the database column names used by every property getter and setter. The spelling
        ''' follows the table, so PK_BalancoValor and FK_Balanco are upper-case here even though the
        ''' property names are not.
        ''' </summary>
        Public Structure Columns
            ''' <summary>
            ''' A Visual Basic structure must declare at least one instance member; this field meets
            ''' that rule and is never read.
            ''' </summary>
            Dim x As Integer
            ''' <summary>
            ''' Each name must equal the ColumnName set in GetTableSchema, because GetColumnValue
            ''' and SetColumnValue find columns by these strings.
            ''' </summary>
            Public Shared Pk_BalancoValor As String = "PK_BalancoValor"
            Public Shared Fk_Balanco As String = "FK_Balanco"
            Public Shared TipoLinha As String = "TipoLinha"
            Public Shared DescricaoLinha As String = "DescricaoLinha"
            Public Shared TrimestreAnterior As String = "TrimestreAnterior"
            Public Shared TrimestreActual As String = "TrimestreActual"
            Public Shared Total As String = "Total"
            Public Shared SaidasVendas As String = "SaidasVendas"
            Public Shared PerdasDanos As String = "PerdasDanos"
            Public Shared ExistenciaFinal As String = "ExistenciaFinal"
            Public Shared CreatedOn As String = "CreatedOn"
            Public Shared CreatedBy As String = "CreatedBy"
            Public Shared ModifiedOn As String = "ModifiedOn"
            Public Shared ModifiedBy As String = "ModifiedBy"
            Public Shared PrecoUnitario As String = "PrecoUnitario"
        End Structure
#End Region

#Region "IActiveRecord Methods"
        ''' <summary>
        ''' Creates and saves a row in one call. Every column except the key is assigned from the
        ''' arguments. The numeric and date parameters are not nullable, so rows written this way
        ''' never store null in those columns; only the string arguments can carry Nothing. The
        ''' auto-increment key is left unassigned.
        ''' </summary>
        Public Overloads Shared Sub Insert(varFk_Balanco As Integer, varTipoLinha As Integer, varDescricaoLinha As String, varTrimestreAnterior As Double, varTrimestreActual As Double, varTotal As Double, varSaidasVendas As Double, varPerdasDanos As Double, varExistenciaFinal As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varPrecoUnitario As Double)
            ' The parameterless constructor applies defaults and marks the record new, so the Save
            ' below inserts.
            Dim item As New BalancoValor()

            item.Fk_Balanco = varFk_Balanco

            item.TipoLinha = varTipoLinha

            item.DescricaoLinha = varDescricaoLinha

            item.TrimestreAnterior = varTrimestreAnterior

            item.TrimestreActual = varTrimestreActual

            item.Total = varTotal

            item.SaidasVendas = varSaidasVendas

            item.PerdasDanos = varPerdasDanos

            item.ExistenciaFinal = varExistenciaFinal

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.PrecoUnitario = varPrecoUnitario

            ' Save receives the current user name: the web request's user when an HttpContext
            ' exists, otherwise the thread principal. The same call therefore works in web and
            ' non-web hosts.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub

        ''' <summary>
        ''' Overwrites an existing row without reading it first. A fresh record is filled from the
        ''' arguments and every column is written, so a column the caller does not mean to change
        ''' must still be passed with its current value. varPk_BalancoValor selects the row.
        ''' </summary>
        Public Overloads Shared Sub Update(varPk_BalancoValor As Integer, varFk_Balanco As Integer, varTipoLinha As Integer, varDescricaoLinha As String, varTrimestreAnterior As Double, varTrimestreActual As Double, varTotal As Double, varSaidasVendas As Double, varPerdasDanos As Double, varExistenciaFinal As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varPrecoUnitario As Double)
            Dim item As New BalancoValor()

            item.Pk_BalancoValor = varPk_BalancoValor

            item.Fk_Balanco = varFk_Balanco

            item.TipoLinha = varTipoLinha

            item.DescricaoLinha = varDescricaoLinha

            item.TrimestreAnterior = varTrimestreAnterior

            item.TrimestreActual = varTrimestreActual

            item.Total = varTotal

            item.SaidasVendas = varSaidasVendas

            item.PerdasDanos = varPerdasDanos

            item.ExistenciaFinal = varExistenciaFinal

            item.CreatedOn = varCreatedOn

            item.CreatedBy = varCreatedBy

            item.ModifiedOn = varModifiedOn

            item.ModifiedBy = varModifiedBy

            item.PrecoUnitario = varPrecoUnitario

            ' The constructor marked the record new; clearing IsNew makes Save update the row
            ' keyed by Pk_BalancoValor. Without this the call would insert a new row.
            item.IsNew = False

            ' Same choice of user name as in Insert.
            If System.Web.HttpContext.Current IsNot Nothing Then
                item.Save(System.Web.HttpContext.Current.User.Identity.Name)
            Else
                item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
            End If
        End Sub
#End Region

#Region "Helpers"
        ''' <summary>
        ''' Looks the column up by position, so index 0 relies on PK_BalancoValor being added first
        ''' in GetTableSchema. Going through Schema builds the schema if it does not exist yet.
        ''' </summary>
        Public Shared ReadOnly Property Pk_BalancoValorColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(0)
            End Get
        End Property
        Public Shared ReadOnly Property Fk_BalancoColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(1)
            End Get
        End Property
        Public Shared ReadOnly Property TipoLinhaColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(2)
            End Get
        End Property
        Public Shared ReadOnly Property DescricaoLinhaColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(3)
            End Get
        End Property
        Public Shared ReadOnly Property TrimestreAnteriorColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(4)
            End Get
        End Property
        Public Shared ReadOnly Property TrimestreActualColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(5)
            End Get
        End Property
        Public Shared ReadOnly Property TotalColumn As TableSchema.TableColumn
            Get
                ' Index 6 matches Total being the seventh column added in GetTableSchema.
                Return Schema.Columns(6)
            End Get
        End Property
        Public Shared ReadOnly Property SaidasVendasColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(7)
            End Get
        End Property
        Public Shared ReadOnly Property PerdasDanosColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(8)
            End Get
        End Property
        Public Shared ReadOnly Property ExistenciaFinalColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(9)
            End Get
        End Property
        Public Shared ReadOnly Property CreatedOnColumn As TableSchema.TableColumn
            Get
                ' Index 10 is CreatedOn, the first of the four date and user columns added after
                ' ExistenciaFinal.
                Return Schema.Columns(10)
            End Get
        End Property
        Public Shared ReadOnly Property CreatedByColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(11)
            End Get
        End Property
        Public Shared ReadOnly Property ModifiedOnColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(12)
            End Get
        End Property
        Public Shared ReadOnly Property ModifiedByColumn As TableSchema.TableColumn
            Get
                Return Schema.Columns(13)
            End Get
        End Property
        Public Shared ReadOnly Property PrecoUnitarioColumn As TableSchema.TableColumn
            Get
                ' Index 14 is the last entry. A column added after PrecoUnitario in GetTableSchema
                ' would take index 15.
                Return Schema.Columns(14)
            End Get
        End Property

#End Region
    End Class
End Namespace
