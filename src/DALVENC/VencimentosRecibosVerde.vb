' Maps one row of the VencimentosRecibosVerdes table in the dbo schema onto a SubSonic
' ActiveRecord, with typed properties over a shared table schema that is built on demand. Each
' constructor first makes sure the schema exists. It then either applies defaults and marks the
' record new, or loads an existing row. Getters and setters read and write the base class's column
' store through the name strings in the Columns structure. The shared column accessors reach
' schema columns by position, so the order in which GetTableSchema adds columns is part of the
' contract. Insert and Update fill a fresh instance from flat arguments and save it under the
' current user's name.
Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.Web
Imports System.Xml.Serialization

Namespace LorroTix.DALVENC
''' <summary>
''' This is an ActiveRecord class which wraps the VencimentosRecibosVerdes table.
''' </summary>
<Serializable()> _
Public Class VencimentosRecibosVerde
    Inherits ActiveRecord(Of VencimentosRecibosVerde)

#Region ".ctors and Default Settings"

    ''' <summary>
    ''' The schema is set up before defaults are applied, and MarkNew flags the record as new, which
    ''' the Insert helper relies on when it calls Save.
    ''' </summary>
    Public Sub New()
        SetSQLProps()
        InitSetDefaults()
        MarkNew()
    End Sub

    ''' <summary>
    ''' With True the defaults come from ForceDefaults. With False no defaults are applied at all,
    ''' unlike the parameterless constructor, which calls SetDefaults. In both cases the record is
    ''' marked new.
    ''' </summary>
    Public Sub New(ByVal useDatabaseDefaults As Boolean)
        SetSQLProps()
        If useDatabaseDefaults Then
            ForceDefaults()
        End If
        MarkNew()
    End Sub

    ''' <summary>
    ''' Single point through which the parameterless and loading constructors apply defaults.
    ''' </summary>
    Private Sub InitSetDefaults()
        SetDefaults()
    End Sub

    ''' <summary>
    ''' Defaults are applied first, and then LoadByKey fetches the row whose primary key equals
    ''' keyID. Unlike the first two constructors, this one does not call MarkNew.
    ''' </summary>
    Public Sub New(ByVal keyID As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByKey(keyID)
    End Sub

    ''' <summary>
    ''' Same order of steps as the key constructor, but the row is chosen by matching columnName
    ''' against columnValue, so columnName should be one of the strings held in Columns.
    ''' </summary>
    Public Sub New(ByVal columnName As String, ByVal columnValue As Object)
        SetSQLProps()
        InitSetDefaults()
        LoadByParam(columnName, columnValue)
    End Sub

    ''' <summary>
    ''' Each constructor calls this first. It delegates to GetTableSchema, which builds the schema
    ''' only while IsSchemaInitialized is false.
    ''' </summary>
    Protected Shared Sub SetSQLProps()
        GetTableSchema()
    End Sub

#End Region

#Region "Schema and Query Accessor"

    Public Shared ReadOnly Property Schema() As TableSchema.Table
        Get
            ' BaseSchema stays Nothing until GetTableSchema has assigned it, so the first reader
            ' triggers the build and later readers get the stored table.
            If BaseSchema Is Nothing Then
                SetSQLProps()
            End If
            Return BaseSchema
        End Get
    End Property

    ''' <summary>
    ''' Describes the table column by column, stores it in BaseSchema and registers it with the
    ''' provider. Nothing is built when IsSchemaInitialized already reports true.
    ''' </summary>
    Private Shared Sub GetTableSchema()
        If Not IsSchemaInitialized Then
            'Schema declaration
            Dim schemaTable As TableSchema.Table = New TableSchema.Table("VencimentosRecibosVerdes", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
            ' The collection starts empty and each Add appends in order. That order fixes the
            ' indices used by the shared column accessors further down, so inserting or reordering
            ' a column here shifts them.
            schemaTable.Columns = New TableSchema.TableColumnCollection()
            schemaTable.SchemaName = "dbo"
            'columns

            Dim colvarPkVencimentoReciboVerde As New TableSchema.TableColumn(schemaTable)
            ' Primary key: an auto-incremented, non-nullable Int32, so its value on insert is left
            ' to the database.
            colvarPkVencimentoReciboVerde.ColumnName = "PK_VencimentoReciboVerde"
            colvarPkVencimentoReciboVerde.DataType = DbType.Int32
            colvarPkVencimentoReciboVerde.MaxLength = 0
            colvarPkVencimentoReciboVerde.AutoIncrement = True
            colvarPkVencimentoReciboVerde.IsNullable = False
            colvarPkVencimentoReciboVerde.IsPrimaryKey = True
            colvarPkVencimentoReciboVerde.IsForeignKey = False
            colvarPkVencimentoReciboVerde.IsReadOnly = False
            schemaTable.Columns.Add(colvarPkVencimentoReciboVerde)

            Dim colvarFkVencimento As New TableSchema.TableColumn(schemaTable)
            ' From here on every column is nullable. That is why each value-typed property pairs a
            ' getter that returns a placeholder with a HasValue flag.
            colvarFkVencimento.ColumnName = "FK_Vencimento"
            colvarFkVencimento.DataType = DbType.Int32
            colvarFkVencimento.MaxLength = 0
            colvarFkVencimento.AutoIncrement = False
            colvarFkVencimento.IsNullable = True
            colvarFkVencimento.IsPrimaryKey = False
            colvarFkVencimento.IsForeignKey = False
            colvarFkVencimento.IsReadOnly = False
            schemaTable.Columns.Add(colvarFkVencimento)

            Dim colvarNumeroHoras As New TableSchema.TableColumn(schemaTable)
            colvarNumeroHoras.ColumnName = "NumeroHoras"
            ' NumeroHoras, ValorHora, Total, Honorarios, RetencaoFonte and Iva are all Double, so
            ' the matching properties share the same null-to-0 rule.
            colvarNumeroHoras.DataType = DbType.Double
            colvarNumeroHoras.MaxLength = 0
            colvarNumeroHoras.AutoIncrement = False
            colvarNumeroHoras.IsNullable = True
            colvarNumeroHoras.IsPrimaryKey = False
            colvarNumeroHoras.IsForeignKey = False
            colvarNumeroHoras.IsReadOnly = False
            schemaTable.Columns.Add(colvarNumeroHoras)

            Dim colvarValorHora As New TableSchema.TableColumn(schemaTable)
            colvarValorHora.ColumnName = "ValorHora"
            colvarValorHora.DataType = DbType.Double
            colvarValorHora.MaxLength = 0
            colvarValorHora.AutoIncrement = False
            colvarValorHora.IsNullable = True
            colvarValorHora.IsPrimaryKey = False
            colvarValorHora.IsForeignKey = False
            colvarValorHora.IsReadOnly = False
            schemaTable.Columns.Add(colvarValorHora)

            Dim colvarTotal As New TableSchema.TableColumn(schemaTable)
            colvarTotal.ColumnName = "Total"
            colvarTotal.DataType = DbType.Double
            colvarTotal.MaxLength = 0
            colvarTotal.AutoIncrement = False
            colvarTotal.IsNullable = True
            colvarTotal.IsPrimaryKey = False
            colvarTotal.IsForeignKey = False
            colvarTotal.IsReadOnly = False
            schemaTable.Columns.Add(colvarTotal)

            Dim colvarCreatedOn As New TableSchema.TableColumn(schemaTable)
            colvarCreatedOn.ColumnName = "CreatedOn"
            colvarCreatedOn.DataType = DbType.DateTime
            colvarCreatedOn.MaxLength = 0
            colvarCreatedOn.AutoIncrement = False
            colvarCreatedOn.IsNullable = True
            colvarCreatedOn.IsPrimaryKey = False
            colvarCreatedOn.IsForeignKey = False
            colvarCreatedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedOn)

            Dim colvarCreatedBy As New TableSchema.TableColumn(schemaTable)
            colvarCreatedBy.ColumnName = "CreatedBy"
            ' AnsiString limited to 250 characters; ModifiedBy and DeletedBy use the same shape.
            colvarCreatedBy.DataType = DbType.AnsiString
            colvarCreatedBy.MaxLength = 250
            colvarCreatedBy.AutoIncrement = False
            colvarCreatedBy.IsNullable = True
            colvarCreatedBy.IsPrimaryKey = False
            colvarCreatedBy.IsForeignKey = False
            colvarCreatedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarCreatedBy)

            Dim colvarModifiedOn As New TableSchema.TableColumn(schemaTable)
            colvarModifiedOn.ColumnName = "ModifiedOn"
            colvarModifiedOn.DataType = DbType.DateTime
            colvarModifiedOn.MaxLength = 0
            colvarModifiedOn.AutoIncrement = False
            colvarModifiedOn.IsNullable = True
            colvarModifiedOn.IsPrimaryKey = False
            colvarModifiedOn.IsForeignKey = False
            colvarModifiedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedOn)

            Dim colvarModifiedBy As New TableSchema.TableColumn(schemaTable)
            colvarModifiedBy.ColumnName = "ModifiedBy"
            colvarModifiedBy.DataType = DbType.AnsiString
            colvarModifiedBy.MaxLength = 250
            colvarModifiedBy.AutoIncrement = False
            colvarModifiedBy.IsNullable = True
            colvarModifiedBy.IsPrimaryKey = False
            colvarModifiedBy.IsForeignKey = False
            colvarModifiedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarModifiedBy)

            Dim colvarDeletedOn As New TableSchema.TableColumn(schemaTable)
            colvarDeletedOn.ColumnName = "DeletedOn"
            colvarDeletedOn.DataType = DbType.DateTime
            colvarDeletedOn.MaxLength = 0
            colvarDeletedOn.AutoIncrement = False
            colvarDeletedOn.IsNullable = True
            colvarDeletedOn.IsPrimaryKey = False
            colvarDeletedOn.IsForeignKey = False
            colvarDeletedOn.IsReadOnly = False
            schemaTable.Columns.Add(colvarDeletedOn)

            Dim colvarDeletedBy As New TableSchema.TableColumn(schemaTable)
            colvarDeletedBy.ColumnName = "DeletedBy"
            colvarDeletedBy.DataType = DbType.AnsiString
            colvarDeletedBy.MaxLength = 250
            colvarDeletedBy.AutoIncrement = False
            colvarDeletedBy.IsNullable = True
            colvarDeletedBy.IsPrimaryKey = False
            colvarDeletedBy.IsForeignKey = False
            colvarDeletedBy.IsReadOnly = False
            schemaTable.Columns.Add(colvarDeletedBy)

            Dim colvarHonorarios As New TableSchema.TableColumn(schemaTable)
            colvarHonorarios.ColumnName = "Honorarios"
            colvarHonorarios.DataType = DbType.Double
            colvarHonorarios.MaxLength = 0
            colvarHonorarios.AutoIncrement = False
            colvarHonorarios.IsNullable = True
            colvarHonorarios.IsPrimaryKey = False
            colvarHonorarios.IsForeignKey = False
            colvarHonorarios.IsReadOnly = False
            schemaTable.Columns.Add(colvarHonorarios)

            Dim colvarRetencaoFonte As New TableSchema.TableColumn(schemaTable)
            colvarRetencaoFonte.ColumnName = "RetencaoFonte"
            colvarRetencaoFonte.DataType = DbType.Double
            colvarRetencaoFonte.MaxLength = 0
            colvarRetencaoFonte.AutoIncrement = False
            colvarRetencaoFonte.IsNullable = True
            colvarRetencaoFonte.IsPrimaryKey = False
            colvarRetencaoFonte.IsForeignKey = False
            colvarRetencaoFonte.IsReadOnly = False
            schemaTable.Columns.Add(colvarRetencaoFonte)

            Dim colvarIva As New TableSchema.TableColumn(schemaTable)
            colvarIva.ColumnName = "Iva"
            colvarIva.DataType = DbType.Double
            colvarIva.MaxLength = 0
            colvarIva.AutoIncrement = False
            colvarIva.IsNullable = True
            colvarIva.IsPrimaryKey = False
            colvarIva.IsForeignKey = False
            colvarIva.IsReadOnly = False
            schemaTable.Columns.Add(colvarIva)

            ' BaseSchema is assigned before registration, so Schema returns this table from here
            ' on. Adding it to the provider under the table name lets queries built from this
            ' schema be resolved by that provider.
            BaseSchema = schemaTable
            'add this schema to the provider
            'so we can query it later
            DataService.Providers("SubSonicProviderVencimentosP").AddSchema("VencimentosRecibosVerdes", schemaTable)
        End If
    End Sub

    ''' <summary>
    ''' Going through Schema means the table definition is built first if no instance has been
    ''' created yet.
    ''' </summary>
    Public Shared Function CreateQuery() As Query
        Return New Query(Schema)
    End Function

#End Region

#Region "Properties"

    ''' <summary>
    ''' Written to XML as an attribute. Update sets it to choose which row is overwritten.
    ''' </summary>
    <XmlAttribute("Pk_VencimentoReciboVerde")> _
    Public Property Pk_VencimentoReciboVerde() As Integer
        Get
            Return GetColumnValue(Of Integer)(Columns.Pk_VencimentoReciboVerde)
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Pk_VencimentoReciboVerde, value)
        End Set
    End Property

    <XmlAttribute("Fk_Vencimento")> _
    Public Property Fk_Vencimento() As Integer
        Get
            ' A database null arrives as an empty Nullable and is reported as 0. Without
            ' Fk_VencimentoHasValue, a caller cannot tell a null from a stored 0.
            Dim v As Nullable(Of Integer) = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
            If Not v.HasValue Then
                Return 0
            Else
                Return v.Value
            End If
        End Get
        Set(ByVal value As Integer)
            SetColumnValue(Columns.Fk_Vencimento, value)
        End Set
    End Property

    ''' <summary>
    ''' Hidden from XML serialization, so serialized output carries only the getter's value, which
    ''' is 0 for a null. Setting False writes Nothing to the column. Setting True stores 0 only when
    ''' the column is currently null and otherwise keeps the existing value.
    ''' </summary>
    <XmlIgnore()> _
    Public Property Fk_VencimentoHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim v = GetColumnValue(Of Nullable(Of Integer))(Columns.Fk_Vencimento)
            If Not value Then
                SetColumnValue(Columns.Fk_Vencimento, Nothing)
            ElseIf value And Not v.HasValue Then
                SetColumnValue(Columns.Fk_Vencimento, 0)
            End If

        End Set
    End Property

    <XmlAttribute("NumeroHoras")> _
    Public Property NumeroHoras() As Double
        Get
            ' Example: for a row whose NumeroHoras is null, this returns 0 while
            ' NumeroHorasHasValue reads False. After setting NumeroHoras to 7.5, the two read back
            ' 7.5 and True.
            Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.NumeroHoras)
            If Not v.HasValue Then
                Return 0
            Else
                Return v.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.NumeroHoras, value)
        End Set
    End Property

    ''' <summary>
    ''' Example: with the column null, setting this to True stores 0, and the getter then returns 0
    ''' with the flag True. Setting it to False again writes Nothing back.
    ''' </summary>
    <XmlIgnore()> _
    Public Property NumeroHorasHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.NumeroHoras).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim v = GetColumnValue(Of Nullable(Of Double))(Columns.NumeroHoras)
            If Not value Then
                SetColumnValue(Columns.NumeroHoras, Nothing)
            ElseIf value And Not v.HasValue Then
                SetColumnValue(Columns.NumeroHoras, 0)
            End If

        End Set
    End Property

    <XmlAttribute("ValorHora")> _
    Public Property ValorHora() As Double
        Get
            ' Same null-to-0 rule as NumeroHoras, so a null rate looks like a zero rate unless
            ' ValorHoraHasValue is checked.
            Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.ValorHora)
            If Not v.HasValue Then
                Return 0
            Else
                Return v.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.ValorHora, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ValorHoraHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.ValorHora).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim v = GetColumnValue(Of Nullable(Of Double))(Columns.ValorHora)
            If Not value Then
                SetColumnValue(Columns.ValorHora, Nothing)
            ElseIf value And Not v.HasValue Then
                SetColumnValue(Columns.ValorHora, 0)
            End If

        End Set
    End Property

    <XmlAttribute("Total")> _
    Public Property Total() As Double
        Get
            ' Total is stored as given. Nothing in this class derives it from NumeroHoras and
            ' ValorHora, so keeping those values consistent is up to the caller.
            Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Total)
            If Not v.HasValue Then
                Return 0
            Else
                Return v.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Total, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property TotalHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Total).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim v = GetColumnValue(Of Nullable(Of Double))(Columns.Total)
            If Not value Then
                SetColumnValue(Columns.Total, Nothing)
            ElseIf value And Not v.HasValue Then
                SetColumnValue(Columns.Total, 0)
            End If

        End Set
    End Property

    <XmlAttribute("CreatedOn")> _
    Public Property CreatedOn() As DateTime
        Get
            ' A null date reads as 1 January 1900 rather than DateTime.MinValue. Through this
            ' getter alone, a stored 1900-01-01 and a null look the same.
            Dim v As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not v.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return v.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.CreatedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property CreatedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim v = GetColumnValue(Of Nullable(Of DateTime))(Columns.CreatedOn)
            If Not value Then
                SetColumnValue(Columns.CreatedOn, Nothing)
            ElseIf value And Not v.HasValue Then
                ' Forcing the flag True on a null date writes the same 1900-01-01 placeholder the
                ' getter reports, so getter and flag stay consistent.
                SetColumnValue(Columns.CreatedOn, New DateTime(1900, 1, 1))
            End If

        End Set
    End Property

    <XmlAttribute("CreatedBy")> _
    Public Property CreatedBy() As String
        Get
            ' Reference-typed, so there is no HasValue companion and the value passes straight
            ' through GetColumnValue.
            Return GetColumnValue(Of String)(Columns.CreatedBy)
        End Get
        Set(ByVal value As String)
            SetColumnValue(Columns.CreatedBy, value)
        End Set
    End Property

    <XmlAttribute("ModifiedOn")> _
    Public Property ModifiedOn() As DateTime
        Get
            ' Same 1900-01-01 placeholder rule as CreatedOn, with ModifiedOnHasValue as the way to
            ' detect a real null.
            Dim v As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not v.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return v.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.ModifiedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property ModifiedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim v = GetColumnValue(Of Nullable(Of DateTime))(Columns.ModifiedOn)
            If Not value Then
                SetColumnValue(Columns.ModifiedOn, Nothing)
            ElseIf value And Not v.HasValue Then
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
            ' Same placeholder rule again; check DeletedOnHasValue to tell an unset date from one
            ' actually stored as 1900-01-01.
            Dim v As Nullable(Of DateTime) = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not v.HasValue Then
                Return New DateTime(1900, 1, 1)
            Else
                Return v.Value
            End If
        End Get
        Set(ByVal value As DateTime)
            SetColumnValue(Columns.DeletedOn, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property DeletedOnHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim v = GetColumnValue(Of Nullable(Of DateTime))(Columns.DeletedOn)
            If Not value Then
                SetColumnValue(Columns.DeletedOn, Nothing)
            ElseIf value And Not v.HasValue Then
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

    <XmlAttribute("Honorarios")> _
    Public Property Honorarios() As Double
        Get
            ' Null reads as 0 like the other Double columns. HonorariosHasValue tells the two
            ' apart.
            Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Honorarios)
            If Not v.HasValue Then
                Return 0
            Else
                Return v.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Honorarios, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property HonorariosHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Honorarios).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim v = GetColumnValue(Of Nullable(Of Double))(Columns.Honorarios)
            If Not value Then
                SetColumnValue(Columns.Honorarios, Nothing)
            ElseIf value And Not v.HasValue Then
                SetColumnValue(Columns.Honorarios, 0)
            End If

        End Set
    End Property

    <XmlAttribute("RetencaoFonte")> _
    Public Property RetencaoFonte() As Double
        Get
            ' Null reads as 0. RetencaoFonteHasValue tells a missing withholding value from a zero
            ' one.
            Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.RetencaoFonte)
            If Not v.HasValue Then
                Return 0
            Else
                Return v.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.RetencaoFonte, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property RetencaoFonteHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.RetencaoFonte).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim v = GetColumnValue(Of Nullable(Of Double))(Columns.RetencaoFonte)
            If Not value Then
                SetColumnValue(Columns.RetencaoFonte, Nothing)
            ElseIf value And Not v.HasValue Then
                SetColumnValue(Columns.RetencaoFonte, 0)
            End If

        End Set
    End Property

    <XmlAttribute("Iva")> _
    Public Property Iva() As Double
        Get
            ' Null reads as 0. IvaHasValue tells a missing value from a zero one.
            Dim v As Nullable(Of Double) = GetColumnValue(Of Nullable(Of Double))(Columns.Iva)
            If Not v.HasValue Then
                Return 0
            Else
                Return v.Value
            End If
        End Get
        Set(ByVal value As Double)
            SetColumnValue(Columns.Iva, value)
        End Set
    End Property

    <XmlIgnore()> _
    Public Property IvaHasValue() As Boolean
        Get
            Return GetColumnValue(Of Nullable(Of Double))(Columns.Iva).HasValue
        End Get
        Set(ByVal value As Boolean)
            Dim v = GetColumnValue(Of Nullable(Of Double))(Columns.Iva)
            If Not value Then
                SetColumnValue(Columns.Iva, Nothing)
            ElseIf value And Not v.HasValue Then
                SetColumnValue(Columns.Iva, 0)
            End If

        End Set
    End Property

#End Region

#Region "Methods"

#Region "Insert"

    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_Vencimento As Integer, ByVal varNumeroHoras As Double, ByVal varValorHora As Double, ByVal varTotal As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varHonorarios As Double, ByVal varRetencaoFonte As Double, ByVal varIva As Double)
        ' The instance comes from the parameterless constructor, so defaults are set and it is
        ' marked new before each field is overwritten below.
        Dim item As New VencimentosRecibosVerde()

        ' Each value parameter is a non-nullable Integer, Double or DateTime, so this helper never
        ' leaves those columns null. Storing a null needs an instance and its HasValue properties
        ' instead.
        item.Fk_Vencimento = varFk_Vencimento

        item.NumeroHoras = varNumeroHoras

        item.ValorHora = varValorHora

        item.Total = varTotal

        ' Dates are stored as given, so passing 1900-01-01 writes that actual date rather than a
        ' null.
        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        item.Honorarios = varHonorarios

        item.RetencaoFonte = varRetencaoFonte

        item.Iva = varIva

        ' Inside an ASP.NET request, Save receives the web user's name. When HttpContext.Current
        ' is Nothing, as on a background thread, it receives the thread principal's name.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#Region "Update"

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_VencimentoReciboVerde As Integer, ByVal varFk_Vencimento As Integer, ByVal varNumeroHoras As Double, ByVal varValorHora As Double, ByVal varTotal As Double, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String, ByVal varDeletedOn As DateTime, ByVal varDeletedBy As String, ByVal varHonorarios As Double, ByVal varRetencaoFonte As Double, ByVal varIva As Double)
        ' The item is built in memory and never loaded from the database. Every column, including
        ' CreatedOn and CreatedBy, is therefore overwritten with the arguments, and callers must
        ' pass back any existing values they want to keep.
        Dim item As New VencimentosRecibosVerde()

        item.Pk_VencimentoReciboVerde = varPk_VencimentoReciboVerde

        item.Fk_Vencimento = varFk_Vencimento

        item.NumeroHoras = varNumeroHoras

        item.ValorHora = varValorHora

        item.Total = varTotal

        item.CreatedOn = varCreatedOn

        item.CreatedBy = varCreatedBy

        item.ModifiedOn = varModifiedOn

        item.ModifiedBy = varModifiedBy

        item.DeletedOn = varDeletedOn

        item.DeletedBy = varDeletedBy

        item.Honorarios = varHonorarios

        item.RetencaoFonte = varRetencaoFonte

        item.Iva = varIva

        ' The parameterless constructor marked the item new. Clearing IsNew makes Save treat it as
        ' an existing row, identified by varPk_VencimentoReciboVerde, instead of inserting a new
        ' one.
        item.IsNew = False

        ' Same choice of user name as in Insert.
        If HttpContext.Current IsNot Nothing Then
            item.Save(HttpContext.Current.User.Identity.Name)
        Else
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        End If
    End Sub

#End Region

#End Region

#Region "Shared Columns"

    Public Shared ReadOnly Property Pk_VencimentoReciboVerdeColumn() As TableSchema.TableColumn
        Get
            ' The indices mirror the order of the Add calls in GetTableSchema: 0 is the primary
            ' key, and 13, used by IvaColumn, is the fourteenth and last column added.
            Return Schema.Columns(0)
        End Get
    End Property

    Public Shared ReadOnly Property Fk_VencimentoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property

    Public Shared ReadOnly Property NumeroHorasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property

    Public Shared ReadOnly Property ValorHoraColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property

    Public Shared ReadOnly Property TotalColumn() As TableSchema.TableColumn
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
            ' Example: DeletedBy is the eleventh column added, so its index is 10. Adding a column
            ' ahead of it in GetTableSchema would make this return a different column.
            Return Schema.Columns(10)
        End Get
    End Property

    Public Shared ReadOnly Property HonorariosColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(11)
        End Get
    End Property

    Public Shared ReadOnly Property RetencaoFonteColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(12)
        End Get
    End Property

    Public Shared ReadOnly Property IvaColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(13)
        End Get
    End Property

#End Region

#Region "Columns Struct"

    ''' <summary>
    ''' Holds the exact column names used in GetTableSchema, and each property passes these strings
    ''' to GetColumnValue and SetColumnValue. A value here must match its ColumnName, so the key
    ''' columns keep the schema's PK_ and FK_ spelling rather than the property names' Pk_ and Fk_.
    ''' </summary>
    Public Structure Columns
        Public x As Integer
        Public Shared Pk_VencimentoReciboVerde As String = "PK_VencimentoReciboVerde"
        Public Shared Fk_Vencimento As String = "FK_Vencimento"
        Public Shared NumeroHoras As String = "NumeroHoras"
        Public Shared ValorHora As String = "ValorHora"
        Public Shared Total As String = "Total"
        Public Shared CreatedOn As String = "CreatedOn"
        Public Shared CreatedBy As String = "CreatedBy"
        Public Shared ModifiedOn As String = "ModifiedOn"
        Public Shared ModifiedBy As String = "ModifiedBy"
        Public Shared DeletedOn As String = "DeletedOn"
        Public Shared DeletedBy As String = "DeletedBy"
        Public Shared Honorarios As String = "Honorarios"
        Public Shared RetencaoFonte As String = "RetencaoFonte"
        Public Shared Iva As String = "Iva"
    End Structure

#End Region

End Class
End Namespace
