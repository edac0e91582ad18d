' Maps one row of the dbo.VencRemunVariavelCNO table onto a SubSonic ActiveRecord object with one
' typed property per column. The table schema is built once, stored in BaseSchema and registered
' with the "SubSonicProviderVencimentosP" provider; every constructor and the Schema property go
' through SetSQLProps, so the schema exists before any column is read or written. Column
' properties read and write through GetColumnValue/SetColumnValue using the names in the Columns
' structure. Each nullable column is exposed as a plain value (null becomes 0 or 1900-01-01) plus
' a HasValue flag. The typed column accessors index the schema by position, and the shared Insert
' and Update helpers build an object and save it under the current user's name.
Option Explicit On
Option Strict On

Imports System
Imports System.Xml.Serialization
Imports SubSonic

Namespace LorroTix.DALVENC
''' <summary>
''' This is an ActiveRecord class which wraps the dbo.VencRemunVariavelCNO table.
''' </summary>
<Serializable()> _
Public Class VencRemunVariavelCNO
    Inherits ActiveRecord(Of VencRemunVariavelCNO)

#Region "Constructors"

    ''' <summary>
    ''' Order matters here: the schema must exist before SetDefaults can apply column defaults, and
    ''' MarkNew comes last so a later Save inserts rather than updates.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' Unlike the parameterless constructor, this never calls InitSetDefaults. With True only
    ''' ForceDefaults runs; with False no default step runs at all, so every column starts unset
    ''' until assigned.
    ''' </summary>
    Public Sub New(useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub


    ''' <summary>
    ''' Thin private wrapper so the constructors share one call to the base-class SetDefaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are applied first and LoadByKey runs afterwards, so values read for the key replace
    ''' them. The object is not marked new here, unlike the two constructors above.
    ''' </summary>
    Public Sub New(keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Same as the key constructor, but the row is looked up by an arbitrary column name and value.
    ''' Pass a name from the Columns structure so it matches the schema exactly.
    ''' </summary>
    Public Sub New(columnName As String, columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Single entry point for schema setup, called by every constructor and by Schema. Repeated
    ''' calls are cheap because GetTableSchema checks IsSchemaInitialized first.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    ''' <summary>
    ''' Lazy accessor for the shared table schema. If nothing has built BaseSchema yet, this builds
    ''' it, so static helpers such as CreateQuery and the typed column properties work before any
    ''' instance is created.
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
    ''' Builds the table definition only when IsSchemaInitialized is false. Columns are added in a
    ''' fixed order, and that order is what the positional indexes in the Typed Columns region rely
    ''' on (ID is 0, DeletedBy is 16).
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim tbl As TableSchema.Table = New TableSchema.Table("VencRemunVariavelCNO", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            tbl.Columns = New TableSchema.TableColumnCollection()
            tbl.SchemaName = "dbo"
            'columns
            Dim colvarId As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarId.ColumnName = "ID"
            colvarId.DataType = DbType.Int32
            colvarId.MaxLength = 0
            colvarId.AutoIncrement = True
            colvarId.IsNullable = False
            colvarId.IsPrimaryKey = True
            colvarId.IsForeignKey = False
            colvarId.IsReadOnly = False
            tbl.Columns.Add(colvarId)

            ' IDVencimento, IDFuncionario, AnoCivil and Mes are all nullable Int32 columns. Their
            ' properties below therefore read through Integer? and map null to 0.
            Dim colvarIDVencimento As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarIDVencimento.ColumnName = "IDVencimento"
            colvarIDVencimento.DataType = DbType.Int32
            colvarIDVencimento.MaxLength = 0
            colvarIDVencimento.AutoIncrement = False
            colvarIDVencimento.IsNullable = True
            colvarIDVencimento.IsPrimaryKey = False
            colvarIDVencimento.IsForeignKey = False
            colvarIDVencimento.IsReadOnly = False
            tbl.Columns.Add(colvarIDVencimento)

            Dim colvarIDFuncionario As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarIDFuncionario.ColumnName = "IDFuncionario"
            colvarIDFuncionario.DataType = DbType.Int32
            colvarIDFuncionario.MaxLength = 0
            colvarIDFuncionario.AutoIncrement = False
            colvarIDFuncionario.IsNullable = True
            colvarIDFuncionario.IsPrimaryKey = False
            colvarIDFuncionario.IsForeignKey = False
            colvarIDFuncionario.IsReadOnly = False
            tbl.Columns.Add(colvarIDFuncionario)

            ' The schema puts no range on AnoCivil or Mes; any Int32, including 0 or 13, is
            ' accepted here.
            Dim colvarAnoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarAnoCivil.ColumnName = "AnoCivil"
            colvarAnoCivil.DataType = DbType.Int32
            colvarAnoCivil.MaxLength = 0
            colvarAnoCivil.AutoIncrement = False
            colvarAnoCivil.IsNullable = True
            colvarAnoCivil.IsPrimaryKey = False
            colvarAnoCivil.IsForeignKey = False
            colvarAnoCivil.IsReadOnly = False
            tbl.Columns.Add(colvarAnoCivil)

            Dim colvarMes As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarMes.ColumnName = "Mes"
            colvarMes.DataType = DbType.Int32
            colvarMes.MaxLength = 0
            colvarMes.AutoIncrement = False
            colvarMes.IsNullable = True
            colvarMes.IsPrimaryKey = False
            colvarMes.IsForeignKey = False
            colvarMes.IsReadOnly = False
            tbl.Columns.Add(colvarMes)

            ' NumHoras, ValorHora, Total and their R-suffixed counterparts are nullable Double
            ' columns. Nothing in this class computes Total from NumHoras and ValorHora; each is
            ' stored exactly as assigned.
            Dim colvarNumHoras As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarNumHoras.ColumnName = "NumHoras"
            colvarNumHoras.DataType = DbType.Double
            colvarNumHoras.MaxLength = 0
            colvarNumHoras.AutoIncrement = False
            colvarNumHoras.IsNullable = True
            colvarNumHoras.IsPrimaryKey = False
            colvarNumHoras.IsForeignKey = False
            colvarNumHoras.IsReadOnly = False
            tbl.Columns.Add(colvarNumHoras)

            Dim colvarValorHora As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarValorHora.ColumnName = "ValorHora"
            colvarValorHora.DataType = DbType.Double
            colvarValorHora.MaxLength = 0
            colvarValorHora.AutoIncrement = False
            colvarValorHora.IsNullable = True
            colvarValorHora.IsPrimaryKey = False
            colvarValorHora.IsForeignKey = False
            colvarValorHora.IsReadOnly = False
            tbl.Columns.Add(colvarValorHora)

            Dim colvarTotal As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarTotal.ColumnName = "Total"
            colvarTotal.DataType = DbType.Double
            colvarTotal.MaxLength = 0
            colvarTotal.AutoIncrement = False
            colvarTotal.IsNullable = True
            colvarTotal.IsPrimaryKey = False
            colvarTotal.IsForeignKey = False
            colvarTotal.IsReadOnly = False
            tbl.Columns.Add(colvarTotal)

            ' The R-suffixed columns form a second, independent set of hours, rate and total with
            ' the same type and nullability as the first set.
            Dim colvarNumHorasR As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarNumHorasR.ColumnName = "NumHorasR"
            colvarNumHorasR.DataType = DbType.Double
            colvarNumHorasR.MaxLength = 0
            colvarNumHorasR.AutoIncrement = False
            colvarNumHorasR.IsNullable = True
            colvarNumHorasR.IsPrimaryKey = False
            colvarNumHorasR.IsForeignKey = False
            colvarNumHorasR.IsReadOnly = False
            tbl.Columns.Add(colvarNumHorasR)

            Dim colvarValorHoraR As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarValorHoraR.ColumnName = "ValorHoraR"
            colvarValorHoraR.DataType = DbType.Double
            colvarValorHoraR.MaxLength = 0
            colvarValorHoraR.AutoIncrement = False
            colvarValorHoraR.IsNullable = True
            colvarValorHoraR.IsPrimaryKey = False
            colvarValorHoraR.IsForeignKey = False
            colvarValorHoraR.IsReadOnly = False
            tbl.Columns.Add(colvarValorHoraR)

            Dim colvarTotalR As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarTotalR.ColumnName = "TotalR"
            colvarTotalR.DataType = DbType.Double
            colvarTotalR.MaxLength = 0
            colvarTotalR.AutoIncrement = False
            colvarTotalR.IsNullable = True
            colvarTotalR.IsPrimaryKey = False
            colvarTotalR.IsForeignKey = False
            colvarTotalR.IsReadOnly = False
            tbl.Columns.Add(colvarTotalR)

            ' The audit columns follow: three nullable DateTime columns and three nullable
            ' AnsiString columns, each paired as on/by.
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

            ' AnsiString with MaxLength 100. This class does not truncate or check the length
            ' before saving.
            Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarCreatedBy.ColumnName = "CreatedBy"
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 100
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            tbl.Columns.Add(colvarCreatedBy)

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

            Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 100
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            tbl.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            tbl.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As TableSchema.TableColumn = New TableSchema.TableColumn(tbl)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 100
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            tbl.Columns.Add(colvarDeletedBy)

            ' BaseSchema is assigned before the provider registration on the next line, so Schema
            ' returns this table from here on.
            BaseSchema = tbl
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencRemunVariavelCNO", tbl)
        End If
    End Sub

#End Region

#Region "Columns Struct"
    ''' <summary>
    ''' Each shared field holds the exact database column name used as the key for GetColumnValue
    ''' and SetColumnValue. Changing a string here without changing the matching ColumnName above
    ''' breaks reads and writes for that column.
    ''' </summary>
    Public Structure Columns

        ''' <summary>
        ''' A Visual Basic structure needs at least one instance member; shared fields do not count,
        ''' so this field lets the type compile.
        ''' </summary>
        Dim x As Integer
        Public Shared Id As String = "ID"
        Public Shared IDVencimento As String = "IDVencimento"
        Public Shared IDFuncionario As String = "IDFuncionario"
        Public Shared AnoCivil As String = "AnoCivil"
        Public Shared Mes As String = "Mes"
        Public Shared NumHoras As String = "NumHoras"
        Public Shared ValorHora As String = "ValorHora"
        Public Shared Total As String = "Total"
        Public Shared NumHorasR As String = "NumHorasR"
        Public Shared ValorHoraR As String = "ValorHoraR"
        Public Shared TotalR As String = "TotalR"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"

    End Structure

#End Region

#Region "Query Accessor"

    ''' <summary>
    ''' Returns a SubSonic Query bound to this table's schema. Going through Schema builds the
    ''' schema first if needed.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Public methods"


#End Region

#Region "Columns"

    ''' <summary>
    ''' ID is read as a non-nullable Integer because the column is declared not nullable.
    ''' </summary>
    <XmlAttribute("Id")> _
    Public Property Id As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Id)
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Id, value)
        End Set
    End Property

    ''' <summary>
    ''' A null column reads as 0. For example, a row with IDVencimento NULL returns 0 here, the same
    ''' as a stored 0; use IDVencimentoHasValue to tell them apart.
    ''' </summary>
    <XmlAttribute("IDVencimento")> _
    Public Property IDVencimento As Integer
        Get
            Dim tmpResult As Integer? = GetColumnValue(Of Integer?)(Columns.IDVencimento)
            Return If(tmpResult.HasValue, tmpResult.Value, CInt(0))
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.IDVencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' Excluded from XML serialization. Setting False stores Nothing (SQL NULL). Setting True
    ''' stores 0 only when the column is currently null; an existing value such as 42 is left
    ''' untouched. Getting it reports whether the stored value is non-null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IDVencimentoHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.IDVencimento).HasValue, True, False)
        End Get
        Set(cvalue As Boolean)
            Dim tmpValue = GetColumnValue(Of Integer?)(Columns.IDVencimento)
            If Not cvalue Then
                SetColumnValue(Columns.IDVencimento, Nothing)
            ElseIf cvalue And Not tmpValue.HasValue Then
                SetColumnValue(Columns.IDVencimento, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-0 read as IDVencimento. Assigning any Integer, 0 included, makes the column
    ''' non-null.
    ''' </summary>
    <XmlAttribute("IDFuncionario")> _
    Public Property IDFuncionario As Integer
        Get
            Dim tmpResult As Integer? = GetColumnValue(Of Integer?)(Columns.IDFuncionario)
            Return If(tmpResult.HasValue, tmpResult.Value, CInt(0))
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.IDFuncionario, value)
        End Set
    End Property

    ''' <summary>
    ''' Same tri-state handling as IDVencimentoHasValue: False clears to NULL, and True fills in 0
    ''' only when the column is null.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IDFuncionarioHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.IDFuncionario).HasValue, True, False)
        End Get
        Set(cvalue As Boolean)
            Dim tmpValue = GetColumnValue(Of Integer?)(Columns.IDFuncionario)
            If Not cvalue Then
                SetColumnValue(Columns.IDFuncionario, Nothing)
            ElseIf cvalue And Not tmpValue.HasValue Then
                SetColumnValue(Columns.IDFuncionario, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL year reads as 0, so callers comparing AnoCivil against a real year should check
    ''' AnoCivilHasValue first.
    ''' </summary>
    <XmlAttribute("AnoCivil")> _
    Public Property AnoCivil As Integer
        Get
            Dim tmpResult As Integer? = GetColumnValue(Of Integer?)(Columns.AnoCivil)
            Return If(tmpResult.HasValue, tmpResult.Value, CInt(0))
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.AnoCivil, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property AnoCivilHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.AnoCivil).HasValue, True, False)
        End Get
        Set(cvalue As Boolean)
            Dim tmpValue = GetColumnValue(Of Integer?)(Columns.AnoCivil)
            If Not cvalue Then
                SetColumnValue(Columns.AnoCivil, Nothing)
            ElseIf cvalue And Not tmpValue.HasValue Then
                SetColumnValue(Columns.AnoCivil, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Month is stored as a plain Int32 with no range check; a NULL month also reads as 0.
    ''' </summary>
    <XmlAttribute("Mes")> _
    Public Property Mes As Integer
        Get
            Dim tmpResult As Integer? = GetColumnValue(Of Integer?)(Columns.Mes)
            Return If(tmpResult.HasValue, tmpResult.Value, CInt(0))
        End Get
        Set(value As Integer)
            SetColumnValue(Columns.Mes, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property MesHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Integer?)(Columns.Mes).HasValue, True, False)
        End Get
        Set(cvalue As Boolean)
            Dim tmpValue = GetColumnValue(Of Integer?)(Columns.Mes)
            If Not cvalue Then
                SetColumnValue(Columns.Mes, Nothing)
            ElseIf cvalue And Not tmpValue.HasValue Then
                SetColumnValue(Columns.Mes, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A null double reads as 0.0. For example, NumHoras NULL with ValorHora 12.5 gives 0.0 and
    ''' 12.5 here, with no error.
    ''' </summary>
    <XmlAttribute("NumHoras")> _
    Public Property NumHoras As Double
        Get
            Dim tmpResult As Double? = GetColumnValue(Of Double?)(Columns.NumHoras)
            Return If(tmpResult.HasValue, tmpResult.Value, CDbl(0))
        End Get
        Set(value As Double)
            SetColumnValue(Columns.NumHoras, value)
        End Set
    End Property

    ''' <summary>
    ''' True on a null NumHoras stores 0 (Integer), which SetColumnValue receives as an Object for a
    ''' Double column.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumHorasHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.NumHoras).HasValue, True, False)
        End Get
        Set(cvalue As Boolean)
            Dim tmpValue = GetColumnValue(Of Double?)(Columns.NumHoras)
            If Not cvalue Then
                SetColumnValue(Columns.NumHoras, Nothing)
            ElseIf cvalue And Not tmpValue.HasValue Then
                SetColumnValue(Columns.NumHoras, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ValorHora")> _
    Public Property ValorHora As Double
        Get
            Dim tmpResult As Double? = GetColumnValue(Of Double?)(Columns.ValorHora)
            Return If(tmpResult.HasValue, tmpResult.Value, CDbl(0))
        End Get
        Set(value As Double)
            SetColumnValue(Columns.ValorHora, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorHoraHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.ValorHora).HasValue, True, False)
        End Get
        Set(cvalue As Boolean)
            Dim tmpValue = GetColumnValue(Of Double?)(Columns.ValorHora)
            If Not cvalue Then
                SetColumnValue(Columns.ValorHora, Nothing)
            ElseIf cvalue And Not tmpValue.HasValue Then
                SetColumnValue(Columns.ValorHora, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Total is stored independently. If NumHoras is 8 and ValorHora is 10, Total stays whatever
    ''' was assigned unless the caller sets it to 80.
    ''' </summary>
    <XmlAttribute("Total")> _
    Public Property Total As Double
        Get
            Dim tmpResult As Double? = GetColumnValue(Of Double?)(Columns.Total)
            Return If(tmpResult.HasValue, tmpResult.Value, CDbl(0))
        End Get
        Set(value As Double)
            SetColumnValue(Columns.Total, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TotalHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.Total).HasValue, True, False)
        End Get
        Set(cvalue As Boolean)
            Dim tmpValue = GetColumnValue(Of Double?)(Columns.Total)
            If Not cvalue Then
                SetColumnValue(Columns.Total, Nothing)
            ElseIf cvalue And Not tmpValue.HasValue Then
                SetColumnValue(Columns.Total, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same null-to-0.0 rule as NumHoras, on the R-suffixed column.
    ''' </summary>
    <XmlAttribute("NumHorasR")> _
    Public Property NumHorasR As Double
        Get
            Dim tmpResult As Double? = GetColumnValue(Of Double?)(Columns.NumHorasR)
            Return If(tmpResult.HasValue, tmpResult.Value, CDbl(0))
        End Get
        Set(value As Double)
            SetColumnValue(Columns.NumHorasR, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property NumHorasRHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.NumHorasR).HasValue, True, False)
        End Get
        Set(cvalue As Boolean)
            Dim tmpValue = GetColumnValue(Of Double?)(Columns.NumHorasR)
            If Not cvalue Then
                SetColumnValue(Columns.NumHorasR, Nothing)
            ElseIf cvalue And Not tmpValue.HasValue Then
                SetColumnValue(Columns.NumHorasR, 0)
            End If
        End Set
    End Property

    <XmlAttribute("ValorHoraR")> _
    Public Property ValorHoraR As Double
        Get
            Dim tmpResult As Double? = GetColumnValue(Of Double?)(Columns.ValorHoraR)
            Return If(tmpResult.HasValue, tmpResult.Value, CDbl(0))
        End Get
        Set(value As Double)
            SetColumnValue(Columns.ValorHoraR, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorHoraRHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.ValorHoraR).HasValue, True, False)
        End Get
        Set(cvalue As Boolean)
            Dim tmpValue = GetColumnValue(Of Double?)(Columns.ValorHoraR)
            If Not cvalue Then
                SetColumnValue(Columns.ValorHoraR, Nothing)
            ElseIf cvalue And Not tmpValue.HasValue Then
                SetColumnValue(Columns.ValorHoraR, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like Total, TotalR is never derived from NumHorasR and ValorHoraR inside this class.
    ''' </summary>
    <XmlAttribute("TotalR")> _
    Public Property TotalR As Double
        Get
            Dim tmpResult As Double? = GetColumnValue(Of Double?)(Columns.TotalR)
            Return If(tmpResult.HasValue, tmpResult.Value, CDbl(0))
        End Get
        Set(value As Double)
            SetColumnValue(Columns.TotalR, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TotalRHasValue As Boolean
        Get
            Return If(GetColumnValue(Of Double?)(Columns.TotalR).HasValue, True, False)
        End Get
        Set(cvalue As Boolean)
            Dim tmpValue = GetColumnValue(Of Double?)(Columns.TotalR)
            If Not cvalue Then
                SetColumnValue(Columns.TotalR, Nothing)
            ElseIf cvalue And Not tmpValue.HasValue Then
                SetColumnValue(Columns.TotalR, 0)
            End If
        End Set
    End Property

    ''' <summary>
    ''' A NULL CreatedOn reads as 1900-01-01 rather than DateTime.MinValue. A stored 1900-01-01
    ''' looks the same, so CreatedOnHasValue is the only way to detect NULL.
    ''' </summary>
    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn As DateTime
        Get
            Dim tmpResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            Return If(tmpResult.HasValue, tmpResult.Value, New DateTime(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.CreatedOn).HasValue, True, False)
        End Get
        Set(cvalue As Boolean)
            Dim tmpValue = GetColumnValue(Of DateTime?)(Columns.CreatedOn)
            If Not cvalue Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf cvalue And Not tmpValue.HasValue Then
                ' Marking the value present on a null column writes the same 1900-01-01 sentinel
                ' that the getter returns for NULL.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns have no HasValue companion; a NULL CreatedBy comes back as Nothing instead of
    ''' being mapped to a default.
    ''' </summary>
    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    ''' <summary>
    ''' Same 1900-01-01 fallback as CreatedOn.
    ''' </summary>
    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn As DateTime
        Get
            Dim tmpResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            Return If(tmpResult.HasValue, tmpResult.Value, New DateTime(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.ModifiedOn).HasValue, True, False)
        End Get
        Set(cvalue As Boolean)
            Dim tmpValue = GetColumnValue(Of DateTime?)(Columns.ModifiedOn)
            If Not cvalue Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf cvalue And Not tmpValue.HasValue Then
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
    ''' A row that has never been deleted, with DeletedOn NULL, reads as 1900-01-01 here. Test
    ''' DeletedOnHasValue rather than comparing dates.
    ''' </summary>
    <XmlAttribute("DeletedOn")> _
    Public Property DeletedOn As DateTime
        Get
            Dim tmpResult As DateTime? = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            Return If(tmpResult.HasValue, tmpResult.Value, New DateTime(1900, 1, 1))
        End Get
        Set(value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue As Boolean
        Get
            Return If(GetColumnValue(Of DateTime?)(Columns.DeletedOn).HasValue, True, False)
        End Get
        Set(cvalue As Boolean)
            Dim tmpValue = GetColumnValue(Of DateTime?)(Columns.DeletedOn)
            If Not cvalue Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf cvalue And Not tmpValue.HasValue Then
                SetColumnValue(Columns.DeletedOn, New DateTime(1900, 1, 1))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returned as stored; Nothing when the column is NULL.
    ''' </summary>
    <XmlAttribute("DeletedBy")> _
    Public Property DeletedBy As String
        Get
            Return GetColumnValue(Of String)(Columns.DeletedBy)
        End Get
        Set(value As String)
            SetColumnValue(Columns.DeletedBy, value)
        End Set
    End Property

#End Region

#Region "Typed Columns"

    ''' <summary>
    ''' The typed column accessors return schema columns by position, which must match the Add order
    ''' in GetTableSchema. Inserting a new column in the middle would shift every later index.
    ''' </summary>
    Public Shared ReadOnly Property IdColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(0)
        End Get
    End Property


    Public Shared ReadOnly Property IDVencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property


    Public Shared ReadOnly Property IDFuncionarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property


    Public Shared ReadOnly Property AnoCivilColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property


    Public Shared ReadOnly Property MesColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property


    ''' <summary>
    ''' Index 5 is NumHoras because it was the sixth column added.
    ''' </summary>
    Public Shared ReadOnly Property NumHorasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property


    Public Shared ReadOnly Property ValorHoraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property


    Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property


    Public Shared ReadOnly Property NumHorasRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(8)
        End Get
    End Property


    Public Shared ReadOnly Property ValorHoraRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(9)
        End Get
    End Property


    ''' <summary>
    ''' Index 10 is TotalR, the last of the numeric columns; the audit columns take 11 to 16.
    ''' </summary>
    Public Shared ReadOnly Property TotalRColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(10)
        End Get
    End Property


    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property


    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property


    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property


    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(14)
        End Get
    End Property


    Public Shared ReadOnly Property DeletedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(15)
        End Get
    End Property


    ''' <summary>
    ''' Index 16 is the last column added, DeletedBy.
    ''' </summary>
    Public Shared ReadOnly Property DeletedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(16)
        End Get
    End Property

#End Region

#Region "JOINs"


#End Region

#Region "Insert and Update"

    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(varIDVencimento As Integer, varIDFuncionario As Integer, varAnoCivil As Integer, varMes As Integer, varNumHoras As Double, varValorHora As Double, varTotal As Double, varNumHorasR As Double, varValorHoraR As Double, varTotalR As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
        ' The default constructor applies defaults and marks the object new, so Save below
        ' performs an insert and the database assigns ID.
        Dim item As New VencRemunVariavelCNO()

        ' Every column is assigned from a non-nullable parameter, so an insert through this helper
        ' never stores NULL in a numeric or date column. For example, passing 0 for
        ' varIDVencimento stores 0, not NULL, and DeletedOn always gets a date.
        item.IDVencimento = varIDVencimento

        item.IDFuncionario = varIDFuncionario

        item.AnoCivil = varAnoCivil

        item.Mes = varMes

        item.NumHoras = varNumHoras

        item.ValorHora = varValorHora

        item.Total = varTotal

        item.NumHorasR = varNumHorasR

        item.ValorHoraR = varValorHoraR

        item.TotalR = varTotalR

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' The audit user name comes from the web request's user when an HTTP context exists, and
        ' otherwise from the current thread's principal, so the helper works both inside and
        ' outside ASP.NET.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub


    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(varId As Integer, varIDVencimento As Integer, varIDFuncionario As Integer, varAnoCivil As Integer, varMes As Integer, varNumHoras As Double, varValorHora As Double, varTotal As Double, varNumHorasR As Double, varValorHoraR As Double, varTotalR As Double, varCreatedOn As DateTime, varCreatedBy As String, varModifiedOn As DateTime, varModifiedBy As String, varDeletedOn As DateTime, varDeletedBy As String)
        ' The object is built fresh and never loaded from the database; every column value in the
        ' update comes from these parameters, including the audit columns.
        Dim item As New VencRemunVariavelCNO()

        ' ID identifies which row the save targets, because the object was never loaded by key.
        item.Id = varId

        item.IDVencimento = varIDVencimento

        item.IDFuncionario = varIDFuncionario

        item.AnoCivil = varAnoCivil

        item.Mes = varMes

        item.NumHoras = varNumHoras

        item.ValorHora = varValorHora

        item.Total = varTotal

        item.NumHorasR = varNumHorasR

        item.ValorHoraR = varValorHoraR

        item.TotalR = varTotalR

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        ' Clearing IsNew after MarkNew ran in the constructor makes Save treat this as an existing
        ' row to update instead of inserting a duplicate with a new ID.
        item.IsNew = False

        ' Same choice of user name as in Insert: the HTTP user when in a request, otherwise the
        ' thread principal.
        If System.Web.HttpContext.Current IsNot Nothing Then
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If

    End Sub

#End Region

End Class
End Namespace
