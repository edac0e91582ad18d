' Maps one database table to a SubSonic active-record class and a strongly typed list of its rows.
' The table's fourteen-column schema is built once, stored as the class's base schema and
' registered with a named data provider, so queries and saves can find it. Every property reads
' and writes its column through a name string held in the Columns structure. Nullable columns
' appear twice: as a plain value that falls back to a default when the column is null, and as a
' HasValue flag that can test or clear the null. Shared Insert and Update methods fill a fresh
' record from arguments and save it under the current user's name; the list type adds an in-memory
' equality filter over criteria it already holds.
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel
Imports System.Xml.Serialization


Namespace LorroTix.DALPESSOAL
''' <summary>
''' Strongly-typed collection for the VencimentosDescontosADSE class.
''' </summary>
<Serializable()> _
Public Class VencimentosDescontosADSECollection
    Inherits ActiveList(Of VencimentosDescontosADSE, VencimentosDescontosADSECollection)

#Region "Filter"
    ''' <summary>
    ''' Filters an existing collection based on the set criteria. This is an in-memory filter
    ''' </summary>
    ''' <returns>VencimentosDescontosADSECollection</returns>
    Public Function Filter() As VencimentosDescontosADSECollection
        ' Walks from the last index down to zero so that removing the item at index i never shifts
        ' an item not yet visited. For example, with three items whose TipoMovimento values are 2,
        ' 5 and 2, filtered on TipoMovimento Equals 2: index 2 stays, index 1 is removed, and
        ' index 0 is still at index 0 and stays, leaving two items.
        For i As Integer = Me.Count - 1 To 0 Step -1
            Dim item As VencimentosDescontosADSE = Me(i)

            'this collection is an AND collection, so
            'assume the item matches, then prove it doesn't
            For Each _where As Where In wheres
                ' Reset for each criterion; it becomes True only when that criterion rules the
                ' item out.
                Dim breakOut As Boolean = False
                ' The property is looked up by the criterion's column name, ignoring case. Only a
                ' property with that name apart from case is found.
                Dim prop As Reflection.PropertyInfo = item.GetType().GetProperty(_where.ColumnName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)

                ' A property without a getter is skipped, so it can never cause the item to be
                ' removed.
                If prop.CanRead Then
                    Dim value As Object = prop.GetValue(item, Nothing)

                    ' Only the Equals comparison is evaluated here. A criterion with any other
                    ' comparison never sets breakOut, so it never removes an item in this filter.
                    Select Case _where.Comparison
                        Case SubSonic.Comparison.Equals

                            ' Object.Equals compares the boxed values, including their runtime
                            ' types, so an Integer property and a Long parameter holding the same
                            ' number count as unequal. A null column value matches only a
                            ' criterion whose parameter value is also Nothing.
                            If Not Object.Equals(value, _where.ParameterValue) Then
                                breakOut = True
                            End If
                    End Select
                End If


                ' Removal happens as soon as one criterion fails, and Exit For leaves the criteria
                ' loop so the same item is not tested or removed again.
                If breakOut Then
                    Me.Remove(item)
                    Exit For
                End If
            Next
        Next
        ' The same instance is returned after being pruned in place, so the caller's original list
        ' is changed as well as the returned reference.
        Return Me
    End Function
#End Region

End Class


''' <summary>
''' This is an ActiveRecord class which wraps the VencimentosDescontosADSE table.
''' </summary>
<Serializable()> _
Public Class VencimentosDescontosADSE
    Inherits ActiveRecord(Of VencimentosDescontosADSE)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' Makes a new, unsaved record. Schema setup runs first so the later steps have column
    ''' definitions to work from; the code defaults are then applied, and MarkNew flags the record
    ''' so that saving it inserts a row.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Makes a new record like the parameterless constructor, but defaults are applied only when
    ''' useDatabaseDefaults is True, and then ForceDefaults is called instead of SetDefaults. With
    ''' False, no defaults step runs before MarkNew.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Thin wrapper so the loading constructors apply defaults before their data is loaded over
    ''' them.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Loads an existing row by primary key. MarkNew is not called here, so the record's state
    ''' after loading comes from LoadByKey.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Loads a row by matching one named column against a value, after schema setup and defaults,
    ''' as in the key constructor.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Every constructor calls this first; it only forwards to the schema builder, which does
    ''' nothing once the schema is initialized.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region
#Region "Schema and Query Accessor"
    ''' <summary>
    ''' Lazily builds the schema on first access, so shared members such as CreateQuery and the
    ''' typed column accessors work before any instance has been created.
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
    ''' Builds the column list only while IsSchemaInitialized is False. The order in which columns
    ''' are added is significant: the typed column properties further down fetch columns by index 0
    ''' to 13 in exactly this order.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schema As New TableSchema.Table("VencimentosDescontosADSE", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
            ' A fresh, empty collection is attached before any column is added to it.
            schema.Columns = New TableSchema.TableColumnCollection()
            schema.SchemaName = "dbo"
            'columns
            Dim colvarPkVencimentoDescontoADSE As New TableSchema.TableColumn(schema)
            ' Index 0. The primary key is auto-incremented, so Insert never supplies it and the
            ' database assigns it when a new row is saved.
            colvarPkVencimentoDescontoADSE.ColumnName = "PK_VencimentoDescontoADSE"
            colvarPkVencimentoDescontoADSE.DataType = DbType.Int32
            colvarPkVencimentoDescontoADSE.MaxLength = 0
            colvarPkVencimentoDescontoADSE.AutoIncrement = True
            colvarPkVencimentoDescontoADSE.IsNullable = False
            colvarPkVencimentoDescontoADSE.IsPrimaryKey = True
            colvarPkVencimentoDescontoADSE.IsForeignKey = False
            colvarPkVencimentoDescontoADSE.IsReadOnly = False
            schema.Columns.Add(colvarPkVencimentoDescontoADSE)

            ' Index 1. Declared nullable, which is why its property pairs a plain value with a
            ' HasValue flag.
            Dim colvarFkVencimento As New TableSchema.TableColumn(schema)
            colvarFkVencimento.ColumnName = "FK_Vencimento"
            colvarFkVencimento.DataType = DbType.Int32
            colvarFkVencimento.MaxLength = 0
            colvarFkVencimento.AutoIncrement = False
            colvarFkVencimento.IsNullable = True
            colvarFkVencimento.IsPrimaryKey = False
            colvarFkVencimento.IsForeignKey = False
            colvarFkVencimento.IsReadOnly = False
            schema.Columns.Add(colvarFkVencimento)

            ' Index 2, the only Boolean column; a null here reads back as False through its
            ' property.
            Dim colvarAdseFacultativa As New TableSchema.TableColumn(schema)
            colvarAdseFacultativa.ColumnName = "ADSEFacultativa"
            colvarAdseFacultativa.DataType = DbType.Boolean
            colvarAdseFacultativa.MaxLength = 0
            colvarAdseFacultativa.AutoIncrement = False
            colvarAdseFacultativa.IsNullable = True
            colvarAdseFacultativa.IsPrimaryKey = False
            colvarAdseFacultativa.IsForeignKey = False
            colvarAdseFacultativa.IsReadOnly = False
            schema.Columns.Add(colvarAdseFacultativa)

            Dim colvarTipoMovimento As New TableSchema.TableColumn(schema)
            colvarTipoMovimento.ColumnName = "TipoMovimento"
            colvarTipoMovimento.DataType = DbType.Int32
            colvarTipoMovimento.MaxLength = 0
            colvarTipoMovimento.AutoIncrement = False
            colvarTipoMovimento.IsNullable = True
            colvarTipoMovimento.IsPrimaryKey = False
            colvarTipoMovimento.IsForeignKey = False
            colvarTipoMovimento.IsReadOnly = False
            schema.Columns.Add(colvarTipoMovimento)

            Dim colvarAnoDesconto As New TableSchema.TableColumn(schema)
            colvarAnoDesconto.ColumnName = "AnoDesconto"
            colvarAnoDesconto.DataType = DbType.Int32
            colvarAnoDesconto.MaxLength = 0
            colvarAnoDesconto.AutoIncrement = False
            colvarAnoDesconto.IsNullable = True
            colvarAnoDesconto.IsPrimaryKey = False
            colvarAnoDesconto.IsForeignKey = False
            colvarAnoDesconto.IsReadOnly = False
            schema.Columns.Add(colvarAnoDesconto)

            Dim colvarMesDesconto As New TableSchema.TableColumn(schema)
            colvarMesDesconto.ColumnName = "MesDesconto"
            colvarMesDesconto.DataType = DbType.Int32
            colvarMesDesconto.MaxLength = 0
            colvarMesDesconto.AutoIncrement = False
            colvarMesDesconto.IsNullable = True
            colvarMesDesconto.IsPrimaryKey = False
            colvarMesDesconto.IsForeignKey = False
            colvarMesDesconto.IsReadOnly = False
            schema.Columns.Add(colvarMesDesconto)

            ' Indexes 6, 7, 8 and 13 are Double columns; each reads back as 0 when null.
            Dim colvarRemuneracao As New TableSchema.TableColumn(schema)
            colvarRemuneracao.ColumnName = "Remuneracao"
            colvarRemuneracao.DataType = DbType.Double
            colvarRemuneracao.MaxLength = 0
            colvarRemuneracao.AutoIncrement = False
            colvarRemuneracao.IsNullable = True
            colvarRemuneracao.IsPrimaryKey = False
            colvarRemuneracao.IsForeignKey = False
            colvarRemuneracao.IsReadOnly = False
            schema.Columns.Add(colvarRemuneracao)

            Dim colvarValorDesconto As New TableSchema.TableColumn(schema)
            colvarValorDesconto.ColumnName = "ValorDesconto"
            colvarValorDesconto.DataType = DbType.Double
            colvarValorDesconto.MaxLength = 0
            colvarValorDesconto.AutoIncrement = False
            colvarValorDesconto.IsNullable = True
            colvarValorDesconto.IsPrimaryKey = False
            colvarValorDesconto.IsForeignKey = False
            colvarValorDesconto.IsReadOnly = False
            schema.Columns.Add(colvarValorDesconto)

            Dim colvarValorEntidade As New TableSchema.TableColumn(schema)
            colvarValorEntidade.ColumnName = "ValorEntidade"
            colvarValorEntidade.DataType = DbType.Double
            colvarValorEntidade.MaxLength = 0
            colvarValorEntidade.AutoIncrement = False
            colvarValorEntidade.IsNullable = True
            colvarValorEntidade.IsPrimaryKey = False
            colvarValorEntidade.IsForeignKey = False
            colvarValorEntidade.IsReadOnly = False
            schema.Columns.Add(colvarValorEntidade)

            ' Indexes 9 and 11 are DateTime columns; when null, their properties return a fixed
            ' fallback date instead of DateTime.MinValue.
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

            ' Indexes 10 and 12 are the only text columns, declared as AnsiString with a maximum
            ' length of 255; all other columns declare a maximum length of 0.
            Dim colvarCreatedBy As New TableSchema.TableColumn(schema)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 255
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
            colvarModifiedBy.MaxLength = 255
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schema.Columns.Add(colvarModifiedBy)

            ' Index 13, the last column, although it appears after the audit columns rather than
            ' next to the other amount columns.
            Dim colvarRemuneracaoEntidade As New TableSchema.TableColumn(schema)
            colvarRemuneracaoEntidade.ColumnName = "RemuneracaoEntidade"
            colvarRemuneracaoEntidade.DataType = DbType.Double
            colvarRemuneracaoEntidade.MaxLength = 0
            colvarRemuneracaoEntidade.AutoIncrement = False
            colvarRemuneracaoEntidade.IsNullable = True
            colvarRemuneracaoEntidade.IsPrimaryKey = False
            colvarRemuneracaoEntidade.IsForeignKey = False
            colvarRemuneracaoEntidade.IsReadOnly = False
            schema.Columns.Add(colvarRemuneracaoEntidade)

            ' The schema is stored before it is registered, so the Schema property returns it from
            ' now on, and the provider can resolve the table by name for later queries.
            BaseSchema = schema
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("VencimentosDescontosADSE", schema)
        End If
    End Sub
    ''' <summary>
    ''' Returns a query bound to this table's schema; reading Schema builds the schema first if it
    ''' is missing.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function


#End Region

#Region "Properties"

    ''' <summary>
    ''' Unlike the nullable columns, the key is read as a plain Integer with no null fallback and
    ''' has no HasValue companion.
    ''' </summary>
    <XmlAttribute("Pk_VencimentoDescontoADSE")> _
    Public Property Pk_VencimentoDescontoADSE() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoDescontoADSE)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_VencimentoDescontoADSE, value)
        End Set
    End Property

    ''' <summary>
    ''' Returns 0 when the column is null, so a stored 0 and a null read the same here;
    ''' Fk_VencimentoHasValue tells the two apart.
    ''' </summary>
    <XmlAttribute("Fk_Vencimento")> _
    Public Property Fk_Vencimento() As Integer
        Get
            Dim Result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
            If Not Result.HasValue Then
                Return 0
            Else
                Return Result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Vencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' True exactly when the column holds a non-null value. Setting it is a way to write or clear
    ''' the null without touching an existing value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_VencimentoHasValue() As Boolean
        Get
            Dim Result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
            If Result.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(ByVal value As Boolean)
            ' asked to null the value - clear it
            Dim Result As Integer? = GetColumnValue(Of Integer?)(Columns.Fk_Vencimento)
            ' False always clears the column to Nothing, whatever it held.
            If Not value Then
                SetColumnValue(Columns.Fk_Vencimento, Nothing)
                ' asked to set to "true" with no value - set with default
            ElseIf value And Not Result.HasValue Then
                ' True on a null column stores the getter's fallback 0. True on a column that
                ' already has a value leaves that value unchanged, for example 7 stays 7.
                SetColumnValue(Columns.Fk_Vencimento, CType(0, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null column and a stored False both read as False here; ADSEFacultativaHasValue
    ''' distinguishes them.
    ''' </summary>
    <XmlAttribute("ADSEFacultativa")> _
    Public Property ADSEFacultativa() As Boolean
        Get
            Dim Result As Boolean? = GetColumnValue(Of Boolean?)(Columns.ADSEFacultativa)
            If Not Result.HasValue Then
                Return False
            Else
                Return Result.Value
            End If
        End Get
        Set(ByVal value As Boolean)
            SetColumnValue(Columns.ADSEFacultativa, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ADSEFacultativaHasValue() As Boolean
        Get
            Dim Result As Boolean? = GetColumnValue(Of Boolean?)(Columns.ADSEFacultativa)
            If Result.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(ByVal value As Boolean)
            ' asked to null the value - clear it
            Dim Result As Boolean? = GetColumnValue(Of Boolean?)(Columns.ADSEFacultativa)
            If Not value Then
                SetColumnValue(Columns.ADSEFacultativa, Nothing)
                ' asked to set to "true" with no value - set with default
            ElseIf value And Not Result.HasValue Then
                ' The default written for a True flag on a null column is False, matching the
                ' getter's fallback.
                SetColumnValue(Columns.ADSEFacultativa, CType(False, Boolean))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as Fk_Vencimento: null reads as 0, and TipoMovimentoHasValue exposes the null.
    ''' </summary>
    <XmlAttribute("TipoMovimento")> _
    Public Property TipoMovimento() As Integer
        Get
            Dim Result As Integer? = GetColumnValue(Of Integer?)(Columns.TipoMovimento)
            If Not Result.HasValue Then
                Return 0
            Else
                Return Result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.TipoMovimento, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TipoMovimentoHasValue() As Boolean
        Get
            Dim Result As Integer? = GetColumnValue(Of Integer?)(Columns.TipoMovimento)
            If Result.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(ByVal value As Boolean)
            ' asked to null the value - clear it
            Dim Result As Integer? = GetColumnValue(Of Integer?)(Columns.TipoMovimento)
            If Not value Then
                SetColumnValue(Columns.TipoMovimento, Nothing)
                ' asked to set to "true" with no value - set with default
            ElseIf value And Not Result.HasValue Then
                SetColumnValue(Columns.TipoMovimento, CType(0, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0, so a missing year cannot be told from a year of 0 without
    ''' AnoDescontoHasValue.
    ''' </summary>
    <XmlAttribute("AnoDesconto")> _
    Public Property AnoDesconto() As Integer
        Get
            Dim Result As Integer? = GetColumnValue(Of Integer?)(Columns.AnoDesconto)
            If Not Result.HasValue Then
                Return 0
            Else
                Return Result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.AnoDesconto, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoDescontoHasValue() As Boolean
        Get
            Dim Result As Integer? = GetColumnValue(Of Integer?)(Columns.AnoDesconto)
            If Result.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(ByVal value As Boolean)
            ' asked to null the value - clear it
            Dim Result As Integer? = GetColumnValue(Of Integer?)(Columns.AnoDesconto)
            If Not value Then
                SetColumnValue(Columns.AnoDesconto, Nothing)
                ' asked to set to "true" with no value - set with default
            ElseIf value And Not Result.HasValue Then
                SetColumnValue(Columns.AnoDesconto, CType(0, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0; no range is enforced here, so any Integer is stored as given.
    ''' </summary>
    <XmlAttribute("MesDesconto")> _
    Public Property MesDesconto() As Integer
        Get
            Dim Result As Integer? = GetColumnValue(Of Integer?)(Columns.MesDesconto)
            If Not Result.HasValue Then
                Return 0
            Else
                Return Result.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.MesDesconto, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property MesDescontoHasValue() As Boolean
        Get
            Dim Result As Integer? = GetColumnValue(Of Integer?)(Columns.MesDesconto)
            If Result.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(ByVal value As Boolean)
            ' asked to null the value - clear it
            Dim Result As Integer? = GetColumnValue(Of Integer?)(Columns.MesDesconto)
            If Not value Then
                SetColumnValue(Columns.MesDesconto, Nothing)
                ' asked to set to "true" with no value - set with default
            ElseIf value And Not Result.HasValue Then
                SetColumnValue(Columns.MesDesconto, CType(0, Integer))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0; the HasValue pair below writes the literal 0 as its default.
    ''' </summary>
    <XmlAttribute("Remuneracao")> _
    Public Property Remuneracao() As Double
        Get
            Dim Result As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao)
            If Not Result.HasValue Then
                Return 0
            Else
                Return Result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Remuneracao, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RemuneracaoHasValue() As Boolean
        Get
            Dim Result As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao)
            If Result.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(ByVal value As Boolean)
            ' asked to null the value - clear it
            Dim Result As Double? = GetColumnValue(Of Double?)(Columns.Remuneracao)
            If Not value Then
                SetColumnValue(Columns.Remuneracao, Nothing)
                ' asked to set to "true" with no value - set with default
            ElseIf value And Not Result.HasValue Then
                ' Stores 0 only when the column was null and True was requested; an existing
                ' amount is kept.
                SetColumnValue(Columns.Remuneracao, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0, the same fallback used by the other Double columns.
    ''' </summary>
    <XmlAttribute("ValorDesconto")> _
    Public Property ValorDesconto() As Double
        Get
            Dim Result As Double? = GetColumnValue(Of Double?)(Columns.ValorDesconto)
            If Not Result.HasValue Then
                Return 0
            Else
                Return Result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorDesconto, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorDescontoHasValue() As Boolean
        Get
            Dim Result As Double? = GetColumnValue(Of Double?)(Columns.ValorDesconto)
            If Result.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(ByVal value As Boolean)
            ' asked to null the value - clear it
            Dim Result As Double? = GetColumnValue(Of Double?)(Columns.ValorDesconto)
            If Not value Then
                SetColumnValue(Columns.ValorDesconto, Nothing)
                ' asked to set to "true" with no value - set with default
            ElseIf value And Not Result.HasValue Then
                SetColumnValue(Columns.ValorDesconto, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null reads as 0; ValorEntidadeHasValue tells a stored 0 from a null.
    ''' </summary>
    <XmlAttribute("ValorEntidade")> _
    Public Property ValorEntidade() As Double
        Get
            Dim Result As Double? = GetColumnValue(Of Double?)(Columns.ValorEntidade)
            If Not Result.HasValue Then
                Return 0
            Else
                Return Result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorEntidade, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorEntidadeHasValue() As Boolean
        Get
            Dim Result As Double? = GetColumnValue(Of Double?)(Columns.ValorEntidade)
            If Result.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(ByVal value As Boolean)
            ' asked to null the value - clear it
            Dim Result As Double? = GetColumnValue(Of Double?)(Columns.ValorEntidade)
            If Not value Then
                SetColumnValue(Columns.ValorEntidade, Nothing)
                ' asked to set to "true" with no value - set with default
            ElseIf value And Not Result.HasValue Then
                SetColumnValue(Columns.ValorEntidade, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null column returns the fixed fallback date built here rather than DateTime.MinValue, and
    ''' CreatedOnHasValue reports whether a real value is stored.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            Dim Result As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not Result.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return Result.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Dim Result As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Result.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(ByVal value As Boolean)
            ' asked to null the value - clear it
            Dim Result As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
                ' asked to set to "true" with no value - set with default
            ElseIf value And Not Result.HasValue Then
                ' Setting the flag to True on a null column stores that same fallback date, so the
                ' getter's result is unchanged but the column is no longer null.
                SetColumnValue(Columns.CreatedOn, CType(New DateTime(1900, 1, 1), DateTime))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Text columns have no HasValue pair; a null column comes back as whatever GetColumnValue
    ''' gives for a null String, with no fallback substituted.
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
    ''' Same fallback-date behaviour as CreatedOn; ModifiedOnHasValue reports whether the column
    ''' holds a real value.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            Dim Result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not Result.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return Result.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Dim Result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Result.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(ByVal value As Boolean)
            ' asked to null the value - clear it
            Dim Result As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
                ' asked to set to "true" with no value - set with default
            ElseIf value And Not Result.HasValue Then
                SetColumnValue(Columns.ModifiedOn, CType(New DateTime(1900, 1, 1), DateTime))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returned as stored, like CreatedBy, with no fallback and no HasValue companion.
    ''' </summary>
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
    ''' Null reads as 0; the HasValue pair below writes 0 when a null is switched on.
    ''' </summary>
    <XmlAttribute("RemuneracaoEntidade")> _
    Public Property RemuneracaoEntidade() As Double
        Get
            Dim Result As Double? = GetColumnValue(Of Double?)(Columns.RemuneracaoEntidade)
            If Not Result.HasValue Then
                Return 0
            Else
                Return Result.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.RemuneracaoEntidade, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RemuneracaoEntidadeHasValue() As Boolean
        Get
            Dim Result As Double? = GetColumnValue(Of Double?)(Columns.RemuneracaoEntidade)
            If Result.HasValue Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(ByVal value As Boolean)
            ' asked to null the value - clear it
            Dim Result As Double? = GetColumnValue(Of Double?)(Columns.RemuneracaoEntidade)
            If Not value Then
                SetColumnValue(Columns.RemuneracaoEntidade, Nothing)
                ' asked to set to "true" with no value - set with default
            ElseIf value And Not Result.HasValue Then
                SetColumnValue(Columns.RemuneracaoEntidade, 0)
            End If
        End Set
    End Property

#End Region


#Region "Public Methods"

    ''' <summary>
    ''' Creates a new record, assigns every column except the auto-incremented key, and saves it as
    ''' an insert. Because the parameters are non-nullable, this method cannot store null in any
    ''' nullable column except by passing Nothing to the two text ones.
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, ByVal varADSEFacultativa As Boolean, ByVal varTipoMovimento As Integer, ByVal varAnoDesconto As Integer, ByVal varMesDesconto As Integer, ByVal varRemuneracao As Double, ByVal varValorDesconto As Double, ByVal varValorEntidade As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varRemuneracaoEntidade As Double)
        Dim item As New VencimentosDescontosADSE()

        item.Fk_Vencimento = varFk_Vencimento

        item.ADSEFacultativa = varADSEFacultativa

        item.TipoMovimento = varTipoMovimento

        item.AnoDesconto = varAnoDesconto

        item.MesDesconto = varMesDesconto

        item.Remuneracao = varRemuneracao

        item.ValorDesconto = varValorDesconto

        item.ValorEntidade = varValorEntidade

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.RemuneracaoEntidade = varRemuneracaoEntidade

        ' The name passed to Save comes from the web request's user when a current HttpContext
        ' exists, and from the current thread's principal otherwise.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Builds a detached record instead of loading the existing row, assigns the key and all other
    ''' columns, and saves it. Every column, including CreatedOn and CreatedBy, is overwritten with
    ''' the arguments, so callers must pass the values they want kept.
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_VencimentoDescontoADSE As Integer, ByVal varFk_Vencimento As Integer, ByVal varADSEFacultativa As Boolean, ByVal varTipoMovimento As Integer, ByVal varAnoDesconto As Integer, ByVal varMesDesconto As Integer, ByVal varRemuneracao As Double, ByVal varValorDesconto As Double, ByVal varValorEntidade As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varRemuneracaoEntidade As Double)
        Dim item As New VencimentosDescontosADSE()

        item.Pk_VencimentoDescontoADSE = varPk_VencimentoDescontoADSE

        item.Fk_Vencimento = varFk_Vencimento

        item.ADSEFacultativa = varADSEFacultativa

        item.TipoMovimento = varTipoMovimento

        item.AnoDesconto = varAnoDesconto

        item.MesDesconto = varMesDesconto

        item.Remuneracao = varRemuneracao

        item.ValorDesconto = varValorDesconto

        item.ValorEntidade = varValorEntidade

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.RemuneracaoEntidade = varRemuneracaoEntidade

        ' Clearing IsNew makes Save treat the record as an existing row identified by the key set
        ' above, rather than inserting a new one.
        item.IsNew = False

        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub
#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' Each typed column accessor picks a column by position, so these indexes stay correct only
    ''' while GetTableSchema adds the columns in its current order.
    ''' </summary>
    Public Shared ReadOnly Property Pk_VencimentoDescontoADSEColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property ADSEFacultativaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property TipoMovimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property AnoDescontoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property

    Public Shared ReadOnly Property MesDescontoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property

    Public Shared ReadOnly Property RemuneracaoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property

    Public Shared ReadOnly Property ValorDescontoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property

    Public Shared ReadOnly Property ValorEntidadeColumn() As TableSchema.TableColumn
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
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property RemuneracaoEntidadeColumn() As TableSchema.TableColumn
        Get
            ' Index 13 is the last column added, RemuneracaoEntidade.
            Return Schema.Columns(13)
        End Get
    End Property

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Holds the database column names that every property passes to GetColumnValue and
    ''' SetColumnValue. They are Shared fields rather than constants and are read on each property
    ''' call.
    ''' </summary>
    Public Structure Columns
        Dim x As Integer

        ''' <summary>
        ''' The prefix is upper-case "PK_" here, while the property is spelled "Pk_". Code that
        ''' matches names exactly sees them as different names.
        ''' </summary>
        Public Shared Pk_VencimentoDescontoADSE As String = "PK_VencimentoDescontoADSE"

        ''' <summary>
        ''' Upper-case FK_ matches the database column name set in GetTableSchema, not the Fk_
        ''' spelling of the property.
        ''' </summary>
        Public Shared Fk_Vencimento As String = "FK_Vencimento"

        Public Shared ADSEFacultativa As String = "ADSEFacultativa"

        Public Shared TipoMovimento As String = "TipoMovimento"

        Public Shared AnoDesconto As String = "AnoDesconto"

        Public Shared MesDesconto As String = "MesDesconto"

        Public Shared Remuneracao As String = "Remuneracao"

        Public Shared ValorDesconto As String = "ValorDesconto"

        Public Shared ValorEntidade As String = "ValorEntidade"

        Public Shared CreatedOn As String = "CreatedOn"

        Public Shared CreatedBy As String = "CreatedBy"

        Public Shared ModifiedOn As String = "ModifiedOn"

        Public Shared ModifiedBy As String = "ModifiedBy"

        ''' <summary>
        ''' Must match the ColumnName given to the last column in GetTableSchema, or reads and
        ''' writes of RemuneracaoEntidade will not find that column.
        ''' </summary>
        Public Shared RemuneracaoEntidade As String = "RemuneracaoEntidade"

    End Structure
#End Region

End Class
End Namespace
